' Exposes an XML file through a database-style interface. Open loads the file into an
' XPathDocument and registers namespace prefixes found by scanning the raw text. Query then runs
' an XPath expression against that document and flattens the matched nodes into a DataTable, which
' ReadDataset hands back inside a DataSet. The lHorizontal flag picks the result shape: vertical
' gives one row per node or attribute with fixed descriptive columns, while horizontal gives one
' row per matched node with a "Col_" column for each element or attribute name. Query, getChildren
' and getAttributes share the navigator, the shape flag and the lTreeInfo path string, so Open
' must succeed before Query. Failures are reported through ErrorMessage and a False return instead
' of exceptions.
Imports System.Xml
Imports System.Xml.XPath

<System.Runtime.InteropServices.ComVisible(False)> Class DatabaseXML

    ''' <summary>
    ''' The document, navigator and namespace manager are built once by Open and reused by every
    ''' later Query; xITT holds the iterator of the latest query.
    ''' </summary>
    Dim xDOC As XPathDocument
    Dim xNAV As XPathNavigator
    Dim xITT As XPathNodeIterator
    Dim xMAN As XmlNamespaceManager
    ''' <summary>
    ''' Dotted position path of the node being written, such as "2.1.3". Query and getChildren set
    ''' it, and getAttributes reads it for the attribute rows it adds, so attribute rows take the
    ''' path most recently set.
    ''' </summary>
    Dim lTreeInfo As String
    Dim dbConnectTimeout As Integer
    Dim dbQueryTimeout As Integer
    Dim lXMLfile As String
    ''' <summary>
    ''' Replaced with a new DataSet on each XPath query, holding at most one table.
    ''' </summary>
    Dim dbDataset As DataSet
    Private lOpen As Boolean
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean
    ''' <summary>
    ''' False by default, which gives vertical output. It can be set through HorizontalOutput or by
    ''' a "return:" pseudo-query passed to Query.
    ''' </summary>
    Private lHorizontal As Boolean

    ''' <summary>
    ''' Takes effect on the next Query that runs an XPath expression.
    ''' </summary>
    Public WriteOnly Property HorizontalOutput() As Boolean
        Set(ByVal value As Boolean)
            lHorizontal = value
        End Set
    End Property

    ''' <summary>
    ''' Milliseconds taken by the last Open or XPath Query. It is reset to 0 when those start, so a
    ''' call that fails partway leaves it at 0.
    ''' </summary>
    Public ReadOnly Property LastDuration() As Integer
        Get
            Return (lLastTimeDuration)
        End Get
    End Property

    Public ReadOnly Property isNonQuery() As Boolean
        Get
            Return (lIsNonquery)
        End Get
    End Property

    ''' <summary>
    ''' Row count of the last result table. In horizontal mode this equals the number of matched
    ''' nodes; in vertical mode it also counts descendant and attribute rows.
    ''' </summary>
    Public ReadOnly Property AffectedRecords() As Integer
        Get
            Return (lAffectedRecords)
        End Get
    End Property

    ''' <summary>
    ''' Nothing in the class clears this on success, so it keeps the text of the last failure.
    ''' </summary>
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return (lErrorMessage)
        End Get
    End Property
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return (New DataTable)
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            Return (New DataTable)
        End Get
    End Property

    ''' <summary>
    ''' Open reads this path twice, once as the XPathDocument and once as raw text lines, so set it
    ''' before calling Open.
    ''' </summary>
    Public WriteOnly Property XMLfile() As String
        Set(ByVal value As String)
            lXMLfile = value
        End Set
    End Property
    ''' <summary>
    ''' True only after Open has run to completion; a failed Open sets it back to False.
    ''' </summary>
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return (lOpen)
        End Get
    End Property
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    Public Sub BeginTransaction()
        Try
            lTransaction = True
        Catch ex As Exception
            'handle exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub

    Public Sub CommitTransaction()
        Try
        Catch ex As Exception
            'handle exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

    Public Sub RollbackTransaction()
        Try
        Catch ex As Exception
            'handle exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

    ''' <summary>
    ''' Must succeed before Query, which needs the navigator and namespace manager built here. On
    ''' failure ErrorMessage is set and isOpen turns False.
    ''' </summary>
    Public Function Open() As Boolean
        Dim lStartTime As DateTime
        Dim lLine As String
        Dim lLineIndex As Integer
        Dim lLines() As String
        Dim lPrefix As String
        Dim lNamespaceUri As String
        Dim lSpan As TimeSpan

        Try
            ' Reset first so that a failure below leaves the duration at 0.
            lTransaction = False
            lLastTimeDuration = 0
            'get start time stamp
            lStartTime = Now
            'open the xml file
            xDOC = New XPathDocument(lXMLfile)
            xNAV = xDOC.CreateNavigator()
            ' Built on the navigator's own name table so registered prefixes resolve against the
            ' same atomized names the XPath engine uses.
            xMAN = New XmlNamespaceManager(xNAV.NameTable)

            'Read the entire file to redefine the name spaces
            lLines = IO.File.ReadAllLines(lXMLfile)
            'read each line
            For lLineIndex = 0 To lLines.Length - 1
                ' Namespaces are found by matching text line by line, so only declarations whose
                ' full xmlns="..." or xmlns:p="..." text sits on a single line are registered.
                lLine = lLines(lLineIndex)
                'is this a default namespace line?
                If System.Text.RegularExpressions.Regex.IsMatch(lLine, "xmlns[ ]*?=[ ]*?""[^""]+""", Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                    xMAN.AddNamespace("df", System.Text.RegularExpressions.Regex.Replace(lLine, "^.*?xmlns[ ]*?=[ ]*?""([^""]+)"".*$", "$1"))
                    LogMessage("Default Namespace Variable: df = " & System.Text.RegularExpressions.Regex.Replace(lLine, "^.*?xmlns[ ]*?=[ ]*?""([^""]+)"".*$", "$1"), LogMessageEnum.eNormal, gAutoLog)
                    'remove the default namespace from this line
                    lLine = System.Text.RegularExpressions.Regex.Replace(lLine, "xmlns[ ]*?=[ ]*?""[^""]+""", "")
                End If
                'is this a namespace line?
                If lLine.Contains("xmlns:") Then
                    ' Handles several prefixed declarations on one line. Each pass extracts the
                    ' first xmlns:p="uri" (the lazy ^.*? stops at the first one), registers it,
                    ' and deletes it so the next pass sees the next one. For example, <r
                    ' xmlns:a="u1" xmlns:b="u2"> registers a and then b. The Exit While stops the
                    ' loop when "xmlns:" appears in text that does not fit the pattern, because
                    ' that text would never be removed and the loop would never end.
                    While lLine.Contains("xmlns:")
                        If System.Text.RegularExpressions.Regex.IsMatch(lLine, "xmlns:[ ]*?[\w]+?[ ]*?=[ ]*?""[^""]+""") Then
                            'isolate the namespace variable and the namespace string
                            lPrefix = System.Text.RegularExpressions.Regex.Replace(lLine, "^.*?xmlns:[ ]*?([\w]+?)[ ]*?=[ ]*?""[^""]+"".*$", "$1")
                            lNamespaceUri = System.Text.RegularExpressions.Regex.Replace(lLine, "^.*?xmlns:[ ]*?[\w]+?[ ]*?=[ ]*?""([^""]+)"".*$", "$1")
                            xMAN.AddNamespace(lPrefix, lNamespaceUri)
                            LogMessage("Namespace Variable: " & lPrefix & " = " & lNamespaceUri, LogMessageEnum.eNormal, gAutoLog)
                            'remove the variable from this line so it is not read again by the XPath engine
                            lLine = System.Text.RegularExpressions.Regex.Replace(lLine, "^(.*?)xmlns:[ ]*?[\w]+?[ ]*?=[ ]*?""[^""]+""", "$1")
                        Else
                            Exit While
                        End If
                    End While
                End If
            Next
            'calculate the LastTimeDuration
            lSpan = Now.Subtract(lStartTime)
            ' CInt rounds the fractional milliseconds to the nearest whole number.
            lLastTimeDuration = CInt(lSpan.TotalMilliseconds)

            'file opened succesfully
            lOpen = True
            Return True
        Catch ex As Exception
            ' Any failure lands here, including a missing file or malformed XML rejected by
            ' XPathDocument.
            lErrorMessage = "doh '" & ex.Message
            lOpen = False
            Return False
        End Try


    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim sPrepTerm As String
        Try
            ' A "return:<mode>" pseudo-query with no further colon only switches the output shape.
            ' It does not touch dbDataset, so ReadDataset still returns the previous result. For
            ' example, "return:HORZ" becomes "horz" and selects horizontal output, while anything
            ' unrecognised, such as "return:table", selects vertical. Trailing spaces survive the
            ' replace, so "return:horz " also selects vertical.
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "^[ ]*return:[^:\n]+$") Then
                'check for returnmode settings

                'strip out the return:[stuff]  return!
                sPrepTerm = System.Text.RegularExpressions.Regex.Replace(sqlQuery, "^[ ]*return:([^:]+)$", "$1").ToLower

                If sPrepTerm = "horizontal" OrElse sPrepTerm = "horz" Then
                    lHorizontal = True
                ElseIf sPrepTerm = "vertical" OrElse sPrepTerm = "vert" Then
                    lHorizontal = False
                Else
                    lHorizontal = False
                End If
                LogMessage("Setting return type to " & lHorizontal.ToString, LogMessageEnum.eNormal, gAutoLog)
                Return (True)
            Else
                Dim drw As DataRow
                Dim iCount As Integer
                Dim lDataTable As DataTable

                'reset last time duration
                lLastTimeDuration = 0
                Dim lStartTime As DateTime = Now

                'stub for Non query sql
                lIsNonquery = False
                lAffectedRecords = 0

                'query the file
                iCount = 1
                ' This needs the navigator and namespace manager from Open. An invalid expression
                ' or an unregistered prefix throws here and is reported as a Query Error.
                xITT = xNAV.Select(sqlQuery, xMAN)
                dbDataset = New DataSet
                lDataTable = New DataTable
                ' Vertical columns are fixed up front. Horizontal columns are added on demand, one
                ' per distinct node or attribute name met.
                If Not (lHorizontal) Then
                    lDataTable.Columns.Add(New DataColumn("TreeLevel"))
                    lDataTable.Columns.Add(New DataColumn("TreeInfo"))
                    lDataTable.Columns.Add(New DataColumn("Value"))
                    lDataTable.Columns.Add(New DataColumn("NodeName"))
                    lDataTable.Columns.Add(New DataColumn("LocalName"))
                    lDataTable.Columns.Add(New DataColumn("Prefix"))
                    lDataTable.Columns.Add(New DataColumn("InnerXML"))
                    lDataTable.Columns.Add(New DataColumn("OuterXML"))
                    lDataTable.Columns.Add(New DataColumn("BaseURI"))
                    lDataTable.Columns.Add(New DataColumn("NamespaceURI"))
                End If

                While xITT.MoveNext
                    ' 1-based position of the match among the results. getChildren extends it with
                    ' ".n" for each level down.
                    lTreeInfo = iCount.ToString
                    drw = lDataTable.NewRow
                    ' In horizontal mode one row collects the node, its attributes and its whole
                    ' subtree, and is added only after both helpers finish (see below). In
                    ' vertical mode the row is added at once, so the matched node comes before its
                    ' attribute and descendant rows.
                    If lHorizontal Then
                        'add the column if necessary
                        If lDataTable.Columns.IndexOf("Col_" & xITT.Current.Name) < 0 Then
                            lDataTable.Columns.Add(New DataColumn("Col_" & xITT.Current.Name))
                        End If
                        ' A repeated name overwrites the same cell. For example, two <item>
                        ' children of one match leave only the last item's value in Col_item.
                        drw("Col_" & xITT.Current.Name) = xITT.Current.Value
                    Else
                        'vertical output
                        'build the columns
                        drw("TreeLevel") = "1"
                        drw("TreeInfo") = lTreeInfo
                        drw("Value") = xITT.Current.Value
                        drw("NodeName") = xITT.Current.Name
                        drw("LocalName") = xITT.Current.LocalName
                        drw("Prefix") = xITT.Current.Prefix
                        drw("InnerXML") = xITT.Current.InnerXml
                        drw("OuterXML") = xITT.Current.OuterXml
                        drw("BaseURI") = xITT.Current.BaseURI
                        drw("NamespaceURI") = xITT.Current.NamespaceURI
                    End If
                    If Not lHorizontal Then  'if vertical add the row to the datatable - (aka insert row)
                        lDataTable.Rows.Add(drw)
                    End If

                    'build the attributes datatable if any
                    If xITT.Current.HasAttributes AndAlso Not getAttributes(xITT, lDataTable, drw) Then
                        ' On a helper failure the new DataSet has no table yet, so ReadDataset
                        ' returns an empty DataSet; the helper has already set ErrorMessage.
                        Return (False)
                    End If
                    'build the children datatable if any
                    If xITT.Current.HasChildren AndAlso Not getChildren(xITT, lDataTable, lTreeInfo, drw) Then
                        Return (False)
                    End If
                    If lHorizontal Then
                        lDataTable.Rows.Add(drw)
                    End If
                    iCount = iCount + 1
                End While

                dbDataset.Tables.Add(lDataTable)
                lAffectedRecords = lDataTable.Rows.Count
                If lAffectedRecords < 0 Then
                    lAffectedRecords = 0
                End If

                'calculate the LastTimeDuration
                Dim lSpan As TimeSpan = Now.Subtract(lStartTime)
                lLastTimeDuration = CInt(lSpan.TotalMilliseconds)
            End If
            'thank you come again!
            Return (True)

        Catch ex As Exception
            lErrorMessage = "Query Error: " & ex.Message
            Return (False)
        End Try

    End Function


    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "XML output not yet implimented for databaseXML"
        Return (False)
    End Function

    ''' <summary>
    ''' Walks the children depth-first, including unnamed ones such as text nodes, and numbers each
    ''' "parent.n". Unnamed children still consume a number but produce no row or column. For
    ''' example, with &lt;a&gt;x&lt;b/&gt;&lt;/a&gt; as match 1, the text gets 1.1 and no row, and b
    ''' gets 1.2. In horizontal mode every descendant writes into lRow, so a whole subtree collapses
    ''' into a single row.
    ''' </summary>
    Private Function getChildren(ByRef myItt As XPathNodeIterator, ByRef lDataTable As DataTable, ByVal strTreeInfo As String, ByRef lRow As DataRow) As Boolean
        Try
            ' SelectChildren returns a separate iterator, so walking the children leaves the
            ' caller's iterator position unchanged.
            Dim childItt As XPathNodeIterator = myItt.Current.SelectChildren(XPathNodeType.All)
            Dim iCount As Integer
            Dim drw As DataRow

            iCount = 1
            While childItt.MoveNext
                'fix the treeinfo to match the current parent node
                lTreeInfo = strTreeInfo & "." & iCount.ToString
                'build the attributes datatable if any
                If childItt.Current.HasAttributes AndAlso Not getAttributes(childItt, lDataTable, lRow) Then
                    Return (False)
                End If
                If childItt.Current.Name <> "" Then
                    If lHorizontal Then
                        'fix the column data for horizontal output
                        If lDataTable.Columns.IndexOf("Col_" & childItt.Current.Name) < 0 Then
                            lDataTable.Columns.Add(New DataColumn("Col_" & childItt.Current.Name))
                        End If
                        lRow("Col_" & childItt.Current.Name) = childItt.Current.Value
                    Else
                        drw = lDataTable.NewRow
                        'build the columns
                        drw("TreeLevel") = "1"
                        drw("TreeInfo") = lTreeInfo
                        ' An element's Value is the concatenated text of all its descendants.
                        drw("Value") = childItt.Current.Value
                        drw("NodeName") = childItt.Current.Name
                        drw("LocalName") = childItt.Current.LocalName
                        drw("Prefix") = childItt.Current.Prefix
                        drw("InnerXML") = childItt.Current.InnerXml
                        drw("OuterXML") = childItt.Current.OuterXml
                        drw("BaseURI") = childItt.Current.BaseURI
                        drw("NamespaceURI") = childItt.Current.NamespaceURI
                        'insert row to the datatable
                        lDataTable.Rows.Add(drw)
                    End If
                End If
                'recursive call to itself
                If childItt.Current.HasChildren Then
                    ' Passes this child's path as the prefix. The deeper calls leave lTreeInfo on
                    ' a longer path, but the next loop pass resets it.
                    If Not getChildren(childItt, lDataTable, lTreeInfo, lRow) Then
                        Return (False)
                    End If
                End If
                'bump child node counter
                iCount = iCount + 1
            End While
            Return (True)
        Catch ex As Exception
            lErrorMessage = "Error reading children: " & ex.Message
            Return (False)
        End Try

    End Function

    ''' <summary>
    ''' Works on a clone so that the attribute moves happen on the clone's navigator and not on the
    ''' caller's current node. Attribute rows use whatever lTreeInfo holds at the time of the call.
    ''' </summary>
    Private Function getAttributes(ByRef myItt As XPathNodeIterator, ByRef lDataTable As DataTable, ByRef lRow As DataRow) As Boolean
        Try
            Dim attributeItt As XPathNodeIterator = myItt.Clone
            Dim onAttribute As Boolean
            Dim drw As DataRow

            ' Returns False when there are no attributes, so the loop body never runs. Namespace
            ' declarations are not attributes in the XPath model, so they never become rows or
            ' columns.
            onAttribute = attributeItt.Current.MoveToFirstAttribute
            Do While onAttribute
                If lHorizontal Then
                    'fix the column data for horizontal output
                    If lDataTable.Columns.IndexOf("Col_" & attributeItt.Current.Name) < 0 Then
                        lDataTable.Columns.Add(New DataColumn("Col_" & attributeItt.Current.Name))
                    End If
                    ' Attributes and elements share the same "Col_" columns. An attribute id and a
                    ' child element id both land in Col_id, and the later write wins.
                    lRow("Col_" & attributeItt.Current.Name) = attributeItt.Current.Value
                Else
                    'build the DataTable
                    drw = lDataTable.NewRow
                    'build the columns
                    drw("TreeLevel") = "1"
                    drw("TreeInfo") = lTreeInfo
                    drw("Value") = attributeItt.Current.Value
                    drw("NodeName") = attributeItt.Current.Name
                    drw("LocalName") = attributeItt.Current.LocalName
                    drw("Prefix") = attributeItt.Current.Prefix
                    drw("InnerXML") = attributeItt.Current.InnerXml
                    drw("OuterXML") = attributeItt.Current.OuterXml
                    drw("BaseURI") = attributeItt.Current.BaseURI
                    drw("NamespaceURI") = attributeItt.Current.NamespaceURI
                    lDataTable.Rows.Add(drw)
                End If
                onAttribute = attributeItt.Current.MoveToNextAttribute
            Loop
            'return true
            Return (True)

        Catch ex As Exception
            lErrorMessage = "Error reading attributes: " & ex.Message
            Return (False)
        End Try
    End Function

    ''' <summary>
    ''' Returns the result of the last XPath Query, or Nothing if none has run.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        Return (dbDataset)
    End Function


    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        lErrorMessage = "Stored procedure execution not yet implimented for databaseXML"
        Return (False)
    End Function

End Class
