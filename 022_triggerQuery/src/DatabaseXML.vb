''' <summary>
''' Exposes an XML file through a query-style interface: Open parses the file named by XMLfile into
''' an XPath document and registers namespace prefixes found in its raw text lines, then Query runs
''' an XPath expression and fills one DataTable in a new DataSet that ReadDataset returns. Matched
''' nodes are expanded by getAttributes and the recursive getChildren, which share the lTreeInfo
''' position string and the lHorizontal flag with Query. In vertical mode each node and attribute
''' becomes its own row with fixed columns. In horizontal mode each match becomes one row whose
''' "A:"-prefixed columns are added as new names appear. Query relies on a successful Open, because
''' it uses the navigator and namespace manager that Open creates.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseXML
    Private xDOC As System.Xml.XPath.XPathDocument
    Private xNAV As System.Xml.XPath.XPathNavigator
    Private xITT As System.Xml.XPath.XPathNodeIterator
    Private xMAN As System.Xml.XmlNamespaceManager

    ''' <summary>
    ''' Colon-separated position of the node being written, for example "2:3" for the third child of
    ''' the second match. Query and getChildren set it, and getAttributes reads it for attribute
    ''' rows.
    ''' </summary>
    Private lTreeInfo As String

    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lXMLfile As String

    ''' <summary>
    ''' Replaced by each Query call that runs an XPath expression, and handed out as is by
    ''' ReadDataset, which gives Nothing before the first such query.
    ''' </summary>
    Private dbDataset As DataSet
    Private lOpen As Boolean
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Milliseconds taken by the last Open or Query, reset to 0 at the start of each.
    ''' </summary>
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean
    ''' <summary>
    ''' Chooses the result layout. It is set by HorizontalOutput or by a dashed directive passed to
    ''' Query, and it stays in force for all later queries.
    ''' </summary>
    Private lHorizontal As Boolean

    Public WriteOnly Property HorizontalOutput As Boolean
        Set(value As Boolean)
            lHorizontal = value
        End Set
    End Property
    Public ReadOnly Property LastDuration() As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property
    Public ReadOnly Property isNonQuery() As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property
    Public ReadOnly Property AffectedRecords As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property
    ''' <summary>
    ''' Each read returns a new DataTable with no columns or rows.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return New DataTable
        End Get
    End Property
    ''' <summary>
    ''' tableName is not used; the result is always a new, empty DataTable.
    ''' </summary>
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            Return New DataTable
        End Get
    End Property

    Public WriteOnly Property XMLfile() As String
        Set(ByVal value As String)
            lXMLfile = value
        End Set
    End Property

    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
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

    ''' <summary>
    ''' Only raises the lTransaction flag. CommitTransaction, RollbackTransaction and Open clear it
    ''' again, and Query does not read it.
    ''' </summary>
    Public Sub BeginTransaction()
        Try
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub
    Public Sub CommitTransaction()
        Try

        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub
    Public Sub RollbackTransaction()
        Try

        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

    ''' <summary>
    ''' Returns True and sets isOpen only if parsing and the namespace scan both finish. Otherwise
    ''' it returns False and puts the exception text in ErrorMessage.
    ''' </summary>
    Public Function Open() As Boolean
        Dim lStartTime As DateTime
        Dim lCurrentLine As String 'The line contents
        Dim lLine As Integer = 0  'Each result line begins with ^:linenumber
        Dim lArrLine() As String
        Dim TSduration As TimeSpan
        Try
            lTransaction = False

            lLastTimeDuration = 0
            lStartTime = Now
            ' Loads and parses the whole file at once, so malformed XML or a missing path raises
            ' here and lands in the Catch.
            xDOC = New System.Xml.XPath.XPathDocument(lXMLfile)
            xNAV = xDOC.CreateNavigator
            ' The manager is built on the navigator's name table so that the prefixes registered
            ' below resolve in the expressions Query passes to Select.
            xMAN = New System.Xml.XmlNamespaceManager(xNAV.NameTable)

            ' Reads the file a second time as plain text to scan for namespace hints line by line.
            ' A hint split across lines is not recognised.
            lArrLine = System.IO.File.ReadAllLines(lXMLfile)
            Do While lLine < lArrLine.Length
                lCurrentLine = lArrLine(lLine)
                'Check for a namespace imports
                If System.Text.RegularExpressions.Regex.IsMatch(lCurrentLine, "<!--nmspace:", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                    ' A line such as <!--nmspace:URI--> loses both comment markers, and what
                    ' remains is registered as the URI for prefix "aa". Queries then address
                    ' elements as aa:name.
                    lCurrentLine = System.Text.RegularExpressions.Regex.Replace(lCurrentLine, "-->", "")
                    xMAN.AddNamespace("aa", System.Text.RegularExpressions.Regex.Replace(lCurrentLine, "<!--nmspace:", ""))
                    modCommon.LogMessage("Namespace found: " & System.Text.RegularExpressions.Regex.Replace(lCurrentLine, "<!--nmspace:", ""), modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
                End If
                ' Only lines that hold an aa: element and also a comment are scanned for extra
                ' prefix declarations.
                If lCurrentLine.Contains("<aa:") Then
                    While lCurrentLine.Contains("<!--")
                        'Check for a namespace imports
                        If System.Text.RegularExpressions.Regex.IsMatch(lCurrentLine, "<[^>]+ [^>]+:[^>]+=[^>]+>") Then
                            ' Replace leaves only the text captured before the colon inside the
                            ' tag, and that text becomes the prefix. Any text outside the tag
                            ' stays in the result.
                            Dim ns As String = System.Text.RegularExpressions.Regex.Replace(lCurrentLine, "<[^>]+ ([^:>]+):[^>]+>", "$1")
                            ' The URI is the run of characters between the quote that follows "="
                            ' and the next quote.
                            Dim uri As String = System.Text.RegularExpressions.Regex.Replace(lCurrentLine, "<[^>]+ [^>]+:[^>]+=.([^""']+).[^>]+>", "$1")
                            xMAN.AddNamespace(ns, uri)
                            modCommon.LogMessage("custom Namespace: " & ns & " imported with uri: " & uri, modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
                            ' Removing every comment from the line lets the While condition fail,
                            ' so each line is handled at most once in the normal case.
                            lCurrentLine = System.Text.RegularExpressions.Regex.Replace(lCurrentLine, "<!--.*?(-->|$)", "")
                        Else
                            Exit While
                        End If
                    End While
                End If
                lLine += 1
            Loop

            TSduration = Now.Subtract(lStartTime)
            ' Elapsed time in whole milliseconds, hours included; a run of 1 min 2.345 s gives 62345.
            lLastTimeDuration = CInt(TSduration.TotalMilliseconds)

            lOpen = True
            Return True
        Catch ex As Exception
            lErrorMessage = "Error while opening xml file: " & ex.Message
            lOpen = False
            Return False
        End Try
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            ' Text with "--" not directly after a quote counts as a layout directive rather than
            ' XPath. The part before the dashes, lower-cased, picks the mode: "horizontalresult--"
            ' or a bare "--" selects horizontal, and anything else selects vertical.
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "(^|[^'])--.*$") Then 'Comments start with --
                Dim strCommand As String = System.Text.RegularExpressions.Regex.Replace(sqlQuery, "--.*$", "").ToLower
                Select Case strCommand
                    Case "horizontalresult", ""
                        Me.lHorizontal = True
                    Case "union", "verticalresult"
                        Me.lHorizontal = False
                    Case Else
                        Me.lHorizontal = False
                End Select
                modCommon.LogMessage("Setting Horizontal to: " & lHorizontal.ToString, modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
            Else
                lLastTimeDuration = 0
                Dim lStartTime As DateTime = Now
                ' Assigning Nothing to these value types gives False and 0.
                lIsNonquery = Nothing
                lAffectedRecords = Nothing
                Dim lRowNumber As Integer = 1

                ' Throws if Open has not run, because xNAV is Nothing. The Catch then reports it
                ' as a query error.
                xITT = xNAV.Select(sqlQuery, xMAN)
                dbDataset = New DataSet

                Dim lDatableResult As DataTable = New DataTable

                ' The vertical layout has fixed columns. In horizontal mode the table starts with
                ' none and gains them from node and attribute names.
                If Not Me.lHorizontal Then
                    lDatableResult.Columns.Add(New DataColumn("Result"))
                    lDatableResult.Columns.Add(New DataColumn("Position"))
                    lDatableResult.Columns.Add(New DataColumn("Value"))
                    lDatableResult.Columns.Add(New DataColumn("Name"))
                    lDatableResult.Columns.Add(New DataColumn("LocalName"))
                    lDatableResult.Columns.Add(New DataColumn("Prefix"))
                    lDatableResult.Columns.Add(New DataColumn("InnerXML"))
                    lDatableResult.Columns.Add(New DataColumn("OuterXML"))
                    lDatableResult.Columns.Add(New DataColumn("BaseURI"))
                    lDatableResult.Columns.Add(New DataColumn("NamespaceURI"))
                End If

                Dim lRow As DataRow
                ' lRowNumber numbers the matches from 1. That number becomes the root of each
                ' Position value, for example "1", then "1:1" for its first child.
                Do While xITT.MoveNext
                    lTreeInfo = lRowNumber.ToString

                    lRow = lDatableResult.NewRow
                    If Not Me.lHorizontal Then
                        lRow.Item("Result") = "Value"
                        lRow.Item("Position") = lTreeInfo
                        lRow.Item("Value") = xITT.Current.Value
                        lRow.Item("Name") = xITT.Current.Name
                        lRow.Item("LocalName") = xITT.Current.LocalName
                        lRow.Item("Prefix") = xITT.Current.Prefix
                        lRow.Item("InnerXML") = xITT.Current.InnerXml
                        lRow.Item("OuterXML") = xITT.Current.OuterXml
                        lRow.Item("BaseURI") = xITT.Current.BaseURI
                        lRow.Item("NamespaceURI") = xITT.Current.NamespaceURI
                    Else
                        ' Column names carry an "A:" prefix. A name that repeats overwrites the
                        ' earlier value in the same row, so the last one wins.
                        If lDatableResult.Columns.IndexOf("A:" & xITT.Current.Name) < 0 Then
                            lDatableResult.Columns.Add(New DataColumn("A:" & xITT.Current.Name))
                        End If
                        lRow.Item("A:" & xITT.Current.Name) = xITT.Current.Value
                    End If


                    ' In vertical mode the node's row is added first, so it comes before its
                    ' attribute rows and descendant rows. In horizontal mode the row is added only
                    ' after all its columns are filled.
                    If Not Me.lHorizontal Then lDatableResult.Rows.Add(lRow)
                    ' A failure in either helper ends Query with False. The helper has already
                    ' stored its message, and no DataSet table is added.
                    If xITT.Current.HasAttributes AndAlso
                       getAttributes(xITT, lDatableResult, lRow) = False Then
                        Return False
                    End If
                    If xITT.Current.HasChildren AndAlso
                       getChildren(xITT, lDatableResult, lTreeInfo, lRow) = False Then
                        Return False
                    End If
                    If Me.lHorizontal Then
                        lDatableResult.Rows.Add(lRow)
                    End If
                    lRowNumber += 1
                Loop

                dbDataset.Tables.Add(lDatableResult)
                lAffectedRecords = lDatableResult.Rows.Count
                ' Tracing <p id="1"><n>x</n></p> selected by "/p" gives 3 vertical rows: p at "1",
                ' attribute id at "1", and n at "1:1". The horizontal layout gives 1 row with A:p,
                ' A:id and A:n.
                If lAffectedRecords < 0 Then lAffectedRecords = 0
                Dim TSduration As TimeSpan = Now.Subtract(lStartTime)
                ' Same millisecond formula as in Open.
                lLastTimeDuration = CInt(TSduration.TotalMilliseconds)
            End If
            Return True
        Catch ex As Exception
            lErrorMessage = "Error while executing query: " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Always returns False and leaves an explanatory message in ErrorMessage.
    ''' </summary>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "Function not applicapable for XML data retrieval"
        Return False
    End Function

    ''' <summary>
    ''' Walks every child of the iterator's current node depth-first, and recurses with the child's
    ''' own position string. In horizontal mode every descendant writes into the single row passed
    ''' in. In vertical mode each named descendant adds its own row.
    ''' </summary>
    Private Function getChildren(ByRef myItt As System.Xml.XPath.XPathNodeIterator, ByRef lDataTable As System.Data.DataTable, ByVal strTreeInfo As String, ByRef lRow As DataRow) As Boolean
        Try
            ' XPathNodeType.All includes text, comment and processing-instruction children as well
            ' as elements.
            Dim lChildITT As System.Xml.XPath.XPathNodeIterator = myItt.Current.SelectChildren(System.Xml.XPath.XPathNodeType.All)
            Dim lRowNumber As Integer = 1
            Dim lRowChildRow As DataRow
            Do While lChildITT.MoveNext
                ' The child's position is the parent's position plus ":" and its 1-based index
                ' among the children, for example "1:2:3".
                lTreeInfo = strTreeInfo & ":" & lRowNumber.ToString
                If lChildITT.Current.HasAttributes Then
                    If getAttributes(lChildITT, lDataTable, lRow) = False Then
                        Return False
                    End If
                End If
                ' Text nodes have an empty Name, so they add no row or column. Their text already
                ' shows in the parent's Value.
                If lChildITT.Current.Name <> "" Then
                    If Me.lHorizontal Then
                        If lDataTable.Columns.IndexOf("A:" & lChildITT.Current.Name) < 0 Then
                            lDataTable.Columns.Add(New DataColumn("A:" & lChildITT.Current.Name))
                        End If
                        ' Uses the child's string value, which joins all of its descendant text.
                        lRow("A:" & lChildITT.Current.Name) = lChildITT.Current.Value
                    Else
                        lRowChildRow = lDataTable.NewRow
                        lRowChildRow.Item("Result") = "Value"
                        lRowChildRow.Item("Position") = lTreeInfo
                        lRowChildRow.Item("Value") = lChildITT.Current.Value
                        lRowChildRow.Item("Name") = lChildITT.Current.Name
                        lRowChildRow.Item("LocalName") = lChildITT.Current.LocalName
                        lRowChildRow.Item("Prefix") = lChildITT.Current.Prefix
                        lRowChildRow.Item("InnerXML") = lChildITT.Current.InnerXml
                        lRowChildRow.Item("OuterXML") = lChildITT.Current.OuterXml
                        lRowChildRow.Item("BaseURI") = lChildITT.Current.BaseURI
                        lRowChildRow.Item("NamespaceURI") = lChildITT.Current.NamespaceURI
                        lDataTable.Rows.Add(lRowChildRow)
                    End If
                End If
                If lChildITT.Current.HasChildren Then
                    If getChildren(lChildITT, lDataTable, lTreeInfo, lRow) = False Then
                        Return False
                    End If
                End If

                lRowNumber += 1
            Loop
            Return True
        Catch ex As Exception
            lErrorMessage = "Error while executing getChildren: " & ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds the current node's attributes, either as "Attribute" rows in vertical mode or as "A:"
    ''' columns in the given row in horizontal mode.
    ''' </summary>
    Private Function getAttributes(ByRef myItt As System.Xml.XPath.XPathNodeIterator, ByRef lDataTable As System.Data.DataTable, ByRef lRow As DataRow) As Boolean
        Try
            Dim lMoveAttr As Boolean
            ' Works on a clone of the caller's iterator and steps that clone's current navigator
            ' from attribute to attribute.
            Dim lChildITT As System.Xml.XPath.XPathNodeIterator = myItt.Clone
            Dim lRowAttribute As DataRow
            lMoveAttr = lChildITT.Current.MoveToFirstAttribute
            Do While lMoveAttr
                If Me.lHorizontal Then
                    If lDataTable.Columns.IndexOf("A:" & lChildITT.Current.Name) < 0 Then
                        lDataTable.Columns.Add(New DataColumn("A:" & lChildITT.Current.Name))
                    End If
                    lRow("A:" & lChildITT.Current.Name) = lChildITT.Current.Value
                Else
                    lRowAttribute = lDataTable.NewRow
                    lRowAttribute.Item("Result") = "Attribute"
                    ' Attribute rows carry the owning node's position taken from lTreeInfo, so
                    ' each attribute shares its element's Position value.
                    lRowAttribute.Item("Position") = lTreeInfo
                    lRowAttribute.Item("Value") = lChildITT.Current.Value
                    lRowAttribute.Item("Name") = lChildITT.Current.Name
                    lRowAttribute.Item("LocalName") = lChildITT.Current.LocalName
                    lRowAttribute.Item("Prefix") = lChildITT.Current.Prefix
                    lRowAttribute.Item("InnerXML") = lChildITT.Current.InnerXml
                    lRowAttribute.Item("OuterXML") = lChildITT.Current.OuterXml
                    lRowAttribute.Item("BaseURI") = lChildITT.Current.BaseURI
                    lRowAttribute.Item("NamespaceURI") = lChildITT.Current.NamespaceURI
                    lDataTable.Rows.Add(lRowAttribute)
                End If
                ' The loop ends when MoveToNextAttribute returns False after the last attribute.
                lMoveAttr = lChildITT.Current.MoveToNextAttribute
            Loop
            Return True
        Catch ex As Exception
            lErrorMessage = "Error while executing getAttrivutes: " & ex.Message
            Return False
        End Try
    End Function

    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function

    ''' <summary>
    ''' All parameters are ignored, and the function always returns False with a message in
    ''' ErrorMessage.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String,
                                       ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        lErrorMessage = "Not applicapable for XML type database querie"
        Return False
    End Function

End Class
