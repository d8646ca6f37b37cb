''' <summary>
''' Exposes an XML file through open, query and read members of the kind a database wrapper offers,
''' with XPath expressions in place of SQL. Open loads the file into an XPathDocument and scans its
''' raw lines for xmlns declarations to fill a namespace manager, which Query passes to every XPath
''' selection. Query walks each selected node, and the mutually recursive getChildren and
''' getAttributes walk its attributes and all descendants, building one DataTable that ReadDataset
''' returns inside a DataSet. The shared lHorizontal flag picks the table layout and lTreeInfo
''' carries the dotted tree position between the helpers, so Open must succeed before Query, and
''' Query before ReadDataset.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Class DatabaseXML
    Private xDOC As System.Xml.XPath.XPathDocument
    Private xNAV As System.Xml.XPath.XPathNavigator
    Private xITT As System.Xml.XPath.XPathNodeIterator
    Private xMAN As System.Xml.XmlNamespaceManager
    ''' <summary>
    ''' Dotted position of the node being written, such as "2.1.3". Query and getChildren set it
    ''' before each getAttributes call, and getAttributes reads it instead of taking a parameter.
    ''' </summary>
    Private lTreeInfo As String
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lXMLfile As String
    ''' <summary>
    ''' Replaced by each Query that evaluates XPath, and holds one table. It stays Nothing until the
    ''' first such call.
    ''' </summary>
    Private dbDataset As DataSet
    Private lOpen As Boolean
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean 'if the last query was an non-query
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean
    ''' <summary>
    ''' True gives one row per selected node with n_, a_ and c_ columns. False gives one row per
    ''' node, attribute and named child in fixed columns.
    ''' </summary>
    Private lHorizontal As Boolean 'horizonatal Or vertical output
    ''' <summary>
    ''' Also overwritten by Query when the text matches the command-word pattern, so the last of the
    ''' two calls wins.
    ''' </summary>
    WriteOnly Property HorizontalOutput() As Boolean
        Set(value As Boolean)
            lHorizontal = value
        End Set
    End Property
    ReadOnly Property LastDuration() As Integer
        Get
            LastDuration = lLastTimeDuration
        End Get
    End Property

    ReadOnly Property isNonQuery() As Boolean
        Get
            isNonQuery = lIsNonquery
        End Get
    End Property

    ReadOnly Property AffectedRecords() As Integer
        Get
            AffectedRecords = lAffectedRecords
        End Get
    End Property

    ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property

    ReadOnly Property SchemaTables() As DataTable
        Get
            SchemaTables = New DataTable
        End Get
    End Property

    ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            SchemaColumns = New DataTable
        End Get
    End Property

    WriteOnly Property XMLfile() As String
        Set(ByVal value As String)
            lXMLfile = value
        End Set
    End Property

    ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property

    WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' Only sets the flag; the XML document is not touched.
    ''' </summary>
    Sub BeginTransaction()
        Try
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub

    ''' <summary>
    ''' Clears the flag set by BeginTransaction; nothing is written back to the file.
    ''' </summary>
    Sub CommitTransaction()
        Try
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

    Sub RollbackTransaction()
        Try
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

    ''' <summary>
    ''' Returns False and fills ErrorMessage if the file is missing, unreadable or not well-formed
    ''' XML, because the XPathDocument constructor throws into the Catch.
    ''' </summary>
    Function Open() As Boolean
        Try
            Dim mStartTime As Date
            Dim mDuration As TimeSpan

            ' Each Open starts with the flag cleared and a zero duration, even when the load then
            ' fails.
            lTransaction = False
            lLastTimeDuration = 0
            mStartTime = Now()
            'preview the file for namespaces declaration
            xDOC = New System.Xml.XPath.XPathDocument(lXMLfile)
            xNAV = xDOC.CreateNavigator
            xMAN = New System.Xml.XmlNamespaceManager(xNAV.NameTable)
            'namespaces dectet method 1
            Dim sline() As String = IO.File.ReadAllLines(lXMLfile)
            Dim i As Integer
            For i = 0 To sline.Length - 1
                Dim hline As String = sline(i)
                'default namespace
                If System.Text.RegularExpressions.Regex.IsMatch(hline, "xmlns=""", Text.RegularExpressions.RegexOptions.IgnoreCase) = True Then
                    ' XPath 1.0 has no default namespace, so the default URI is bound to the
                    ' prefix "ns". A file declaring xmlns="urn:a" on its root must then be queried
                    ' as /ns:root/ns:item.
                    xMAN.AddNamespace("ns", System.Text.RegularExpressions.Regex.Replace(hline, "^.*?xmlns=""([^""]*)"".*$", "$1"))
                    Call modCommon.LogMessage("default namespace 'ns' reference '" & System.Text.RegularExpressions.Regex.Replace(hline, "^.*?xmlns=""([^""]*)"".*$", "$1"), LogMessageEnum.eNormal, gAutoLog)
                    ' Removes every default declaration from the working copy of the line before
                    ' the prefix pass runs.
                    hline = System.Text.RegularExpressions.Regex.Replace(hline, "xmlns=""[^""]*""", "")
                End If
                'namespaces with a prefix
                If hline.Contains("xmlns") Then
                    ' With <a xmlns:x="u1" xmlns:y="u2">, the first pass adds x=u1 and turns the
                    ' line into <a x="u1" xmlns:y="u2">. The second pass adds y=u2, and the loop
                    ' ends once no "xmlns:" is left.
                    While hline.Contains("xmlns:")
                        If System.Text.RegularExpressions.Regex.IsMatch(hline, "xmlns:\S*") = True Then
                            Dim suffix As String = System.Text.RegularExpressions.Regex.Replace(hline, "^.*?xmlns:([^=\s]*).*$", "$1")
                            Dim nameSpaceUri As String = System.Text.RegularExpressions.Regex.Replace(hline, "^.*?xmlns:[^=\s]*=[""']([^""']*)[""'].*$", "$1")
                            xMAN.AddNamespace(suffix, nameSpaceUri)
                            Call modCommon.LogMessage("namespace '" & suffix & "' reference '" & nameSpaceUri, LogMessageEnum.eNormal, gAutoLog)
                            ' Deletes only the first "xmlns:" text, so the next pass's non-greedy
                            ' match reaches the following declaration.
                            hline = System.Text.RegularExpressions.Regex.Replace(hline, "^(.*?)xmlns:", "$1")
                        End If
                    End While
                End If
            Next

            mDuration = Now.Subtract(mStartTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2 s 500 ms gives 62500.
            lLastTimeDuration = CInt(mDuration.TotalMilliseconds)
            lOpen = True
            Open = True
            Exit Function
        Catch ex As Exception
            lErrorMessage = "Connection problem. " & ex.Message
            lOpen = False
            Open = False
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Needs a successful Open first; otherwise xNAV is Nothing and the Select call throws into the
    ''' Catch, which returns False.
    ''' </summary>
    Function Query(ByVal sqlQuery As String) As Boolean
        Try
            Dim mStartTime As Date

            ' This match is case-sensitive and finds the words only where they stand alone between
            ' whitespace or the ends of the text. Matching text
            ' is never run as XPath. It only sets the output mode from its first word and returns
            ' True, leaving the previous dataset and counters as they were.
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "(^|\s)(update|delete|insert|alter|create)(\s|$)") = True Then
                Dim firstWord As String
                'chek if the first word is a command selecting many fields 
                firstWord = System.Text.RegularExpressions.Regex.Replace(sqlQuery, "[ ].*", "").ToLower

                Select Case firstWord
                    Case "detail", "info"
                        lHorizontal = True 'columns output
                    Case Else
                        lHorizontal = False 'vertical output
                End Select
                Call modCommon.LogMessage("Output is in Horizontal mode: " & lHorizontal.ToString, LogMessageEnum.eNormal, gAutoLog)

                Return True
            Else
                Dim mDuration As TimeSpan
                Dim i As Integer
                Dim myRow As DataRow
                Dim lDataTable As DataTable

                ' The counters are reset only on the XPath path. The command-word branch above
                ' leaves them from the previous call.
                lLastTimeDuration = 0
                mStartTime = Now()
                lIsNonquery = False
                lAffectedRecords = 0

                i = 1
                ' An invalid XPath expression or an unknown prefix throws here and is reported
                ' through the Catch.
                xITT = xNAV.Select(sqlQuery, xMAN)
                dbDataset = New DataSet
                lDataTable = New DataTable
                ' Vertical layout has ten fixed columns that node, attribute and child rows share,
                ' told apart by Type.
                If lHorizontal = False Then
                    lDataTable.Columns.Add(New DataColumn("Type"))
                    lDataTable.Columns.Add(New DataColumn("TreeInfo"))
                    lDataTable.Columns.Add(New DataColumn("Value"))
                    lDataTable.Columns.Add(New DataColumn("Name"))
                    lDataTable.Columns.Add(New DataColumn("LocalName"))
                    lDataTable.Columns.Add(New DataColumn("Prefix"))
                    lDataTable.Columns.Add(New DataColumn("InnerXml"))
                    lDataTable.Columns.Add(New DataColumn("OuterXml"))
                    lDataTable.Columns.Add(New DataColumn("BaseURI"))
                    lDataTable.Columns.Add(New DataColumn("NamespaceURI"))
                End If

                While xITT.MoveNext
                    ' Top-level nodes are numbered from 1 in selection order. getChildren extends
                    ' this number with .1, .2 and so on.
                    lTreeInfo = i.ToString
                    myRow = lDataTable.NewRow
                    If lHorizontal = False Then
                        myRow("Type") = "node"
                        myRow("TreeInfo") = lTreeInfo
                        myRow("Value") = xITT.Current.Value
                        myRow("Name") = xITT.Current.Name
                        myRow("LocalName") = xITT.Current.LocalName
                        myRow("Prefix") = xITT.Current.Prefix
                        myRow("InnerXml") = xITT.Current.InnerXml
                        myRow("OuterXml") = xITT.Current.OuterXml
                        myRow("BaseURI") = xITT.Current.BaseURI
                        myRow("NamespaceURI") = xITT.Current.NamespaceURI
                    Else
                        ' Columns are created the first time a name appears. Rows added earlier
                        ' keep no value in columns added later.
                        If lDataTable.Columns.IndexOf("n_" & xITT.Current.Name) < 0 Then
                            lDataTable.Columns.Add(New DataColumn("n_" & xITT.Current.Name))
                        End If
                        myRow("n_" & xITT.Current.Name) = xITT.Current.Value
                    End If

                    ' The vertical row goes in before the helpers run, so rows come out as node,
                    ' then its attributes, then its children depth first.
                    If lHorizontal = False Then
                        lDataTable.Rows.Add(myRow)
                    End If
                    If xITT.Current.HasAttributes AndAlso getAttributes(xITT, lDataTable, myRow) = False Then
                        Query = False
                        Exit Function
                    End If
                    If xITT.Current.HasChildren AndAlso getChildren(xITT, lDataTable, lTreeInfo, myRow) = False Then
                        Query = False
                        Exit Function
                    End If
                    ' The horizontal row goes in only after the helpers have filled its a_ and c_
                    ' columns.
                    If lHorizontal = True Then
                        lDataTable.Rows.Add(myRow)
                    End If
                    i = i + 1
                End While

                dbDataset.Tables.Add(lDataTable)
                ' For <item id="7"><title>A</title></item>, vertical mode gives 3 rows: item, id
                ' at "1" and title at "1.1". Horizontal mode gives 1 row with n_item="A", a_id="7"
                ' and c_title="A".
                lAffectedRecords = lDataTable.Rows.Count
                If lAffectedRecords < 0 Then
                    lAffectedRecords = 0
                End If
                ' Measured like Open, so it covers the XPath selection and the table building.
                mDuration = Now.Subtract(mStartTime)
                lLastTimeDuration = CInt(mDuration.TotalMilliseconds)
                Return True
            End If
        Catch ex As Exception
            lErrorMessage = "Error in executing the query. " & ex.Message
            Query = False
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Always returns False with a message; callers must read ErrorMessage.
    ''' </summary>
    Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "This method is not implemented."
        XMLoutput = False
    End Function

    ''' <summary>
    ''' Recurses through every descendant of the iterator's current node. lRow is the horizontal row
    ''' that collects c_ and a_ values from all depths.
    ''' </summary>
    Private Function getChildren(ByRef myItt As System.Xml.XPath.XPathNodeIterator, ByRef lDataTable As DataTable, ByVal strTreeInfo As String, ByRef lRow As System.Data.DataRow) As Boolean
        Try
            Dim targetItt As System.Xml.XPath.XPathNodeIterator

            ' All includes text and comment nodes, whose empty Name keeps them out of the table
            ' below.
            targetItt = myItt.Current.SelectChildren(System.Xml.XPath.XPathNodeType.All)
            Dim myRow As DataRow
            Dim i As Integer

            i = 1
            While targetItt.MoveNext
                ' Child i of a node at "1.2" gets "1.2.i". lTreeInfo is set before getAttributes
                ' runs so the child's attributes carry the child's path.
                lTreeInfo = strTreeInfo & "." & i.ToString
                If targetItt.Current.HasAttributes AndAlso getAttributes(targetItt, lDataTable, lRow) = False Then
                    getChildren = False
                    Exit Function
                End If
                If targetItt.Current.Name <> "" Then
                    If lHorizontal = True Then
                        If lDataTable.Columns.IndexOf("c_" & targetItt.Current.Name) < 0 Then
                            lDataTable.Columns.Add(New DataColumn("c_" & targetItt.Current.Name))
                        End If
                        ' Descendants sharing a name overwrite the same c_ cell, so the row keeps
                        ' the last value met.
                        lRow("c_" & targetItt.Current.Name) = targetItt.Current.Value
                    Else
                        myRow = lDataTable.NewRow
                        myRow("Type") = "child"
                        myRow("TreeInfo") = lTreeInfo
                        myRow("Value") = targetItt.Current.Value
                        myRow("Name") = targetItt.Current.Name
                        myRow("LocalName") = targetItt.Current.LocalName
                        myRow("Prefix") = targetItt.Current.Prefix
                        myRow("InnerXml") = targetItt.Current.InnerXml
                        myRow("OuterXml") = targetItt.Current.OuterXml
                        myRow("BaseURI") = targetItt.Current.BaseURI
                        myRow("NamespaceURI") = targetItt.Current.NamespaceURI
                        lDataTable.Rows.Add(myRow)
                    End If
                End If
                ' The recursion passes this child's path and the same horizontal row down, so
                ' grandchildren become "1.2.i.j".
                If targetItt.Current.HasChildren AndAlso getChildren(targetItt, lDataTable, lTreeInfo, lRow) = False Then
                    getChildren = False
                    Exit Function
                End If
                i = i + 1
            End While
            getChildren = True
        Catch ex As Exception
            lErrorMessage = "Error on reading the Children nodes from XML. " & ex.Message
            getChildren = False
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Adds one row or cell per attribute of the iterator's current node, tagged with the caller's
    ''' lTreeInfo.
    ''' </summary>
    Private Function getAttributes(ByRef myItt As System.Xml.XPath.XPathNodeIterator, ByRef lDataTable As DataTable, ByRef lRow As System.Data.DataRow) As Boolean
        Try
            Dim hasAttribute As Boolean
            ' The attribute walk moves the clone's current navigator, not the caller's iterator.
            Dim myTempNav As System.Xml.XPath.XPathNodeIterator = myItt.Clone
            Dim myRow As DataRow

            ' MoveToFirstAttribute returns False when there are no attributes, so the loop body
            ' never runs.
            hasAttribute = myTempNav.Current.MoveToFirstAttribute
            While hasAttribute
                If lHorizontal = True Then
                    If lDataTable.Columns.IndexOf("a_" & myTempNav.Current.Name) < 0 Then
                        lDataTable.Columns.Add(New DataColumn("a_" & myTempNav.Current.Name))
                    End If
                    ' Same-named attributes on different descendants share one a_ column, and the
                    ' later one overwrites the earlier.
                    lRow("a_" & myTempNav.Current.Name) = myTempNav.Current.Value
                Else
                    myRow = lDataTable.NewRow
                    myRow("Type") = "attribute"
                    myRow("TreeInfo") = lTreeInfo
                    myRow("Value") = myTempNav.Current.Value
                    myRow("Name") = myTempNav.Current.Name
                    myRow("LocalName") = myTempNav.Current.LocalName
                    myRow("Prefix") = myTempNav.Current.Prefix
                    myRow("InnerXml") = myTempNav.Current.InnerXml
                    myRow("OuterXml") = myTempNav.Current.OuterXml
                    myRow("BaseURI") = myTempNav.Current.BaseURI
                    myRow("NamespaceURI") = myTempNav.Current.NamespaceURI
                    lDataTable.Rows.Add(myRow)
                End If
                ' Returns False after the last attribute, which ends the loop.
                hasAttribute = myTempNav.Current.MoveToNextAttribute
            End While

            getAttributes = True
        Catch ex As Exception
            lErrorMessage = "Error on reading the Attributes nodes from XML. " & ex.Message
            getAttributes = False
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Returns the set built by the last Query that evaluated XPath, with one table.
    ''' </summary>
    Function ReadDataset() As DataSet
        ReadDataset = dbDataset
        Exit Function
    End Function

    ''' <summary>
    ''' Always returns False with a message, whatever arguments are given.
    ''' </summary>
    Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        lErrorMessage = "Working with SP using XML files is not possible."
        RunStoredProcedure = False
    End Function

End Class
