' Loads an XML file into an XPath document and builds a namespace table by scanning the file's
' text line by line. Query then runs an XPath expression against that document and flattens each
' matched node, its attributes and all its descendants into a single DataTable inside a new
' DataSet. Open must succeed before Query, because Query relies on the navigator and namespace
' manager that Open creates. The layout depends on the horizontal flag, which is set by
' HorizontalOutput or by a special "//xml/" query. Callers read the results through ReadDataset,
' AffectedRecords, LastDuration and ErrorMessage.
Imports System
Imports System.Xml
Imports System.Xml.XPath
Imports System.Data

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseXML

    ''' <summary>
    ''' The document, navigator and namespace manager are created together by Open and are reused by
    ''' every later Query until Open is called again.
    ''' </summary>
    Dim xDOC As XPathDocument
    Dim xNAV As xPathNavigator
    Dim xITT As xPathNodeIterator
    Dim xMAN As XmlNamespaceManager
    ''' <summary>
    ''' Holds the slash-separated position of the node being processed, such as "2/1/3". Query and
    ''' getChildren set it, and getAttributes copies it into attribute rows, so its value depends on
    ''' the order in which those methods are called.
    ''' </summary>
    Dim lTreeInfo As String

    Dim dbConnectTimeout As Integer
    Dim dbQueryTimeout As Integer

    Dim lXMLfile As String

    ''' <summary>
    ''' Replaced by a new DataSet on each Query that reaches the XPath selection; it is Nothing
    ''' before the first such query.
    ''' </summary>
    Dim dbDataset As DataSet

    Dim lOpen As Boolean

    Dim lErrorMessage As String
    Dim lAffectedRecords As Integer

    Dim lIsNonquery As Boolean
    Dim lLastTimeDuration As Integer

    Dim lTransaction As Boolean

    ''' <summary>
    ''' False gives one row per node or attribute with fixed columns. True gives one row per matched
    ''' node, with one "Qa-"-prefixed column per distinct name met beneath it.
    ''' </summary>
    Dim lHorizontal As Boolean

    '// Transactions
    Public Sub BeginTransaction()
        Try
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub
    ''' <summary>
    ''' Commit and rollback only clear the flag that BeginTransaction sets, and Open clears it too;
    ''' the file and the loaded document are not touched.
    ''' </summary>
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
    ''' Returns True and sets isOpen only when both the XPath load and the namespace scan finish.
    ''' Any exception, such as a missing file, is caught and reported through ErrorMessage. bSilent
    ''' only suppresses the log lines.
    ''' </summary>
    Public Function Open(Optional ByVal bSilent As Boolean = False) As Boolean
        Try
            lTransaction = False

            Dim sConnection As String = "", XMLnameSpaceName As String = "", XMLnameSpaceURL As String = ""
            Dim Fcontent() As String

            Dim tmpLine As String

            lLastTimeDuration = 0
            Dim tmpStart As Date = Now

            ' DTDs are skipped and no external resources are resolved while the document is
            ' parsed.
            Dim xSettings As New XmlReaderSettings
            xSettings.DtdProcessing = DtdProcessing.Ignore
            xSettings.XmlResolver = Nothing
            Using xReader As XmlReader = XmlReader.Create(lXMLfile, xSettings)
                xDOC = New XPathDocument(xReader)
            End Using
            xNAV = xDOC.CreateNavigator
            xMAN = New XmlNamespaceManager(xNAV.NameTable)

            'get XML namespaces if any
            Fcontent = System.IO.File.ReadAllLines(lXMLfile)
            ' The file is read a second time as plain text, so namespace declarations are found by
            ' pattern matching rather than by the parser. A declaration split across lines is
            ' handled only as far as each single line matches.
            For i As Integer = 0 To Fcontent.Length - 1

                tmpLine = Fcontent(i)
                If System.Text.RegularExpressions.Regex.IsMatch(tmpLine, "xmlns", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                    ' The default namespace is always registered under the prefix "ixvolor",
                    ' so XPath queries must use "ixvolor:" to reach unprefixed elements.
                    xMAN.AddNamespace("ixvolor", System.Text.RegularExpressions.Regex.Replace(tmpLine, ".*xmlns=(.*)", "$1"))
                    If Not bSilent Then LogMessage("xMan add: " & System.Text.RegularExpressions.Regex.Replace(tmpLine, "^(.*)xmlns=[^>]*$", "$1"), LogMessageEnum.eNormal, gAutoLog, False)
                    ' Removes the default declaration from the line, so the prefixed-namespace
                    ' loop below does not see it.
                    tmpLine = System.Text.RegularExpressions.Regex.Replace(tmpLine, "xmlns=[^ ]*", "")
                End If

                If tmpLine.Contains("xmlns:") Then
                    ' Each pass registers one prefix and then strips that declaration from the
                    ' line, so the next pass finds the following declaration on the same line.
                    While tmpLine.Contains("xmlns:")
                        If System.Text.RegularExpressions.Regex.IsMatch(tmpLine, "xmlns:[^=]*=") Then
                            XMLnameSpaceName = System.Text.RegularExpressions.Regex.Replace(tmpLine, "xmlns:([^=]*)=.*", "$1")
                            XMLnameSpaceURL = System.Text.RegularExpressions.Regex.Replace(tmpLine, "xmlns:[^=]*=(.*)", "$1")
                            xMAN.AddNamespace(XMLnameSpaceName, XMLnameSpaceURL)

                            If Not bSilent Then LogMessage("xMan add: " & XMLnameSpaceName & "-" & XMLnameSpaceURL, LogMessageEnum.eNormal, gAutoLog, False)

                            'maybe this is not the best way to solve namespace issues but it is what is working now
                            tmpLine = System.Text.RegularExpressions.Regex.Replace(tmpLine, "xmlns:[^=]*=[^ ]*", "")
                        End If
                    End While
                End If
            Next

            Dim tmpDuration As TimeSpan = Now.Subtract(tmpStart)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(tmpDuration.TotalMilliseconds)

            Open = True

            lOpen = True

        Catch ex As Exception
            lErrorMessage = "[XML::Open] " & ex.Message

            ' lOpen turns False on failure, and ErrorMessage holds the reason.
            lOpen = False
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True on success, with the result available through ReadDataset. On failure it
    ''' returns False and sets ErrorMessage, including when Open has not run and xNAV is Nothing, or
    ''' when the XPath is invalid or uses an unregistered prefix.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean

        Try
            Dim tmpStart As Date

            ' A query containing "//xml/" is a settings command and not an XPath. It only switches
            ' the layout and leaves the previous DataSet and duration as they were.
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "//xml/") Then

                ' Example: "//xml/H]" gives "h", so the horizontal layout is chosen. Without a
                ' closing "]" the pattern does not match, so the whole lowercased query falls to
                ' Case Else and the vertical layout is chosen.
                Select Case System.Text.RegularExpressions.Regex.Replace(sqlQuery, "^//xml/([^\]]*)\].*$", "$1").ToLower
                    Case "h", "horiz"
                        lHorizontal = True
                    Case "v", "vert"
                        lHorizontal = False
                    Case Else
                        lHorizontal = False
                End Select
                LogMessage("Horizontal output: " & lHorizontal.ToString, LogMessageEnum.eNormal, gAutoLog, False)
                Return True
            Else
                lLastTimeDuration = 0
            End If

            tmpStart = Now

            lIsNonquery = False
            lAffectedRecords = 0

            xITT = xNAV.Select(sqlQuery, xMAN)

            Dim newSet As New DataSet
            Dim newTable As Data.DataTable = New Data.DataTable("Table 1")
            Dim newRow As DataRow

            ' The set is published before its table is filled. A failure part-way leaves
            ' ReadDataset returning an empty DataSet with no tables.
            dbDataset = newSet


            Dim x As Integer = 1

            'rows must be added one by one and organized by table/subtable
            'add the header data if desired
            If Not lHorizontal Then
                ' Column order in the vertical layout: the row kind ("n-" matched node, "c-"
                ' descendant, "a-" attribute), the tree path, and then the navigator's properties
                ' for that node.
                newTable.Columns.Add(New DataColumn("Qa-serialNo"))
                newTable.Columns.Add(New DataColumn("Nxml-tree"))
                newTable.Columns.Add(New DataColumn("Qa-name"))
                newTable.Columns.Add(New DataColumn("Qa-value"))
                newTable.Columns.Add(New DataColumn("Qa-localName"))
                newTable.Columns.Add(New DataColumn("Qa-prefix"))
                newTable.Columns.Add(New DataColumn("Qa-innerXml"))
                newTable.Columns.Add(New DataColumn("Qa-outerXml"))
                newTable.Columns.Add(New DataColumn("Qa-baseURI"))
                newTable.Columns.Add(New DataColumn("Qa-namespaceURI"))
            End If
            ' Matched nodes are numbered from 1 in document order. The third match gets path "3",
            ' and its descendants get paths that start with "3/".
            While xITT.MoveNext
                lTreeInfo = x.ToString
                newRow = newTable.NewRow
                If Not lHorizontal Then
                    newRow("Qa-serialNo") = "n-"
                    newRow("Nxml-tree") = lTreeInfo
                    newRow("Qa-value") = xITT.Current.Value
                    newRow("Qa-name") = xITT.Current.Name
                    newRow("Qa-localName") = xITT.Current.LocalName
                    newRow("Qa-prefix") = xITT.Current.Prefix
                    newRow("Qa-innerXml") = xITT.Current.InnerXml
                    newRow("Qa-outerXml") = xITT.Current.OuterXml
                    newRow("Qa-baseURI") = xITT.Current.BaseURI
                    newRow("Qa-namespaceURI") = xITT.Current.NamespaceURI
                Else
                    ' Columns are created the first time a name is seen. A later node or attribute
                    ' with the same name overwrites that cell in the same row.
                    If newTable.Columns.IndexOf("Qa-" & xITT.Current.Name) < 0 Then newTable.Columns.Add(New DataColumn("Qa-" & xITT.Current.Name))
                    newRow("Qa-" & xITT.Current.Name) = xITT.Current.Value

                End If
                ' In the vertical layout the node's row goes in before its attributes and
                ' children, so rows read as node, its attributes, then its subtree. In the
                ' horizontal layout the row is added only after the recursion below has filled its
                ' columns.
                If Not lHorizontal Then newTable.Rows.Add(newRow)

                If xITT.Current.HasAttributes Then
                    If Not getAttributes(xITT, newTable, newRow) Then Return False
                End If

                If xITT.Current.HasChildren Then
                    If Not getChildren(xITT, newTable, lTreeInfo, newRow) Then Return False
                End If

                If lHorizontal Then newTable.Rows.Add(newRow)

                x += 1
            End While

            ' Every row, whether matched, descendant or attribute, counts toward AffectedRecords.
            dbDataset.Tables.Add(newTable)

            lAffectedRecords = newTable.Rows.Count

            If lAffectedRecords < 0 Then lAffectedRecords = 0
            Dim tmpDuration As TimeSpan = Now.Subtract(tmpStart)
            lLastTimeDuration = CInt(tmpDuration.TotalMilliseconds)

            Return True

        Catch ex As Exception
            lErrorMessage = "[XML::Query Dataset] " & ex.Message

            Return False
        End Try

    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "to be implemented"
        Return False
    End Function

    WriteOnly Property HorizontalOutput() As Boolean
        Set(ByVal value As Boolean)
            lHorizontal = value
        End Set
    End Property


    ''' <summary>
    ''' Walks the subtree depth first, numbering children from 1 at each level and appending the
    ''' number to strTreeInfo. For example, the second child of the first child of match 4 gets
    ''' "4/1/2". In the horizontal layout every descendant writes into lRow, the matched node's row.
    ''' </summary>
    Private Function getChildren(ByRef myItt As System.Xml.XPath.XPathNodeIterator, ByRef lDataTable As DataTable, ByVal strTreeInfo As String, ByRef lRow As DataRow) As Boolean
        'getting the children for the given node
        Try
            Dim childItt As xPathNodeIterator

            'get nodes from children
            childItt = myItt.Current.SelectChildren(XPathNodeType.All)

            Dim newRow As DataRow
            Dim x As Integer
            x = 1

            While childItt.MoveNext
                lTreeInfo = strTreeInfo & "/" & x.ToString

                'add also attributes
                If childItt.Current.HasAttributes Then
                    If Not getAttributes(childItt, lDataTable, lRow) Then Return False
                End If

                ' Unnamed nodes, such as text nodes, get no row or column of their own. Their text
                ' is already part of the enclosing element's Value.
                If childItt.Current.Name <> "" Then
                    If lHorizontal Then
                        If lDataTable.Columns.IndexOf("Qa-" & childItt.Current.Name) < 0 Then lDataTable.Columns.Add(New DataColumn("Qa-" & childItt.Current.Name))
                        lRow("Qa-" & childItt.Current.Name) = childItt.Current.Value
                    Else
                        newRow = lDataTable.NewRow

                        newRow("Qa-serialNo") = "c-"
                        newRow("Nxml-tree") = lTreeInfo
                        newRow("Qa-value") = childItt.Current.Value
                        newRow("Qa-name") = childItt.Current.Name
                        newRow("Qa-localName") = childItt.Current.LocalName
                        newRow("Qa-prefix") = childItt.Current.Prefix
                        newRow("Qa-innerXml") = childItt.Current.InnerXml
                        newRow("Qa-outerXml") = childItt.Current.OuterXml
                        newRow("Qa-baseURI") = childItt.Current.BaseURI
                        newRow("Qa-namespaceURI") = childItt.Current.NamespaceURI

                        lDataTable.Rows.Add(newRow)
                    End If
                End If

                'check if additional children
                If childItt.Current.HasChildren Then
                    ' Recursion passes the child's own path down. It is only one level deeper per
                    ' call, so its depth follows the nesting depth of the document.
                    If Not getChildren(childItt, lDataTable, lTreeInfo, lRow) Then Return False
                End If

                x += 1
            End While

            Return True

        Catch ex As Exception
            lErrorMessage = "[Children getting] " & ex.Message

            Return False
        End Try
    End Function

    ''' <summary>
    ''' Adds one row per attribute in the vertical layout, or one cell in lRow in the horizontal
    ''' layout. Attribute rows take the current lTreeInfo, which is the path of the element that
    ''' owns them.
    ''' </summary>
    Private Function getAttributes(ByRef myItt As System.Xml.XPath.XPathNodeIterator, ByRef lDataTable As DataTable, ByRef lRow As DataRow) As Boolean
        Try
            Dim newRow As DataRow

            Dim attrItt As xPathNodeIterator

            ' Moving to the attributes happens on the copy, so the caller's iterator can still go
            ' on to the element's children afterwards.
            attrItt = myItt.Clone

            Dim onAttribute As Boolean

            'get all attributes of the given node
            onAttribute = attrItt.Current.MoveToFirstAttribute

            While onAttribute
                If lHorizontal Then 'if  horizontal, current line should be already present
                    If lDataTable.Columns.IndexOf("Qa-" & attrItt.Current.Name) < 0 Then lDataTable.Columns.Add(New DataColumn("Qa-" & attrItt.Current.Name))
                    lRow("Qa-" & attrItt.Current.Name) = attrItt.Current.Value
                Else
                    newRow = lDataTable.NewRow
                    newRow("Qa-serialNo") = "a-"
                    newRow("Nxml-tree") = lTreeInfo
                    newRow("Qa-value") = attrItt.Current.Value
                    newRow("Qa-name") = attrItt.Current.Name
                    newRow("Qa-localName") = attrItt.Current.LocalName
                    newRow("Qa-prefix") = attrItt.Current.Prefix
                    newRow("Qa-innerXml") = attrItt.Current.InnerXml

                    newRow("Qa-outerXml") = attrItt.Current.OuterXml
                    newRow("Qa-baseURI") = attrItt.Current.BaseURI
                    newRow("Qa-namespaceURI") = attrItt.Current.NamespaceURI

                    lDataTable.Rows.Add(newRow)
                End If
                onAttribute = attrItt.Current.MoveToNextAttribute
            End While

            Return True

        Catch ex As Exception
            lErrorMessage = "[Attribute getting] " & ex.Message

            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns the same DataSet object that the last Query built.
    ''' </summary>
    Public Function ReadDataset() As DataSet

        Return dbDataset

    End Function


    WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property
    WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property
    WriteOnly Property XMLfile() As String
        Set(ByVal Value As String)
            lXMLfile = Value
        End Set
    End Property
    ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property
    Public ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property


    ReadOnly Property AffectedRecords() As Integer
        Get
            AffectedRecords = lAffectedRecords
        End Get
    End Property
    ''' <summary>
    ''' Both schema properties return a new empty DataTable with no columns.
    ''' </summary>
    ReadOnly Property SchemaTables() As DataTable
        Get
            Return New DataTable

        End Get
    End Property
    ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            Return New DataTable

        End Get
    End Property
    ReadOnly Property isNonQuery() As Boolean
        Get
            isNonQuery = lIsNonquery
        End Get
    End Property
    ''' <summary>
    ''' Milliseconds taken by the last Open or Query. It is reset to 0 when an XPath query starts,
    ''' so a failed query can leave 0.
    ''' </summary>
    ReadOnly Property LastDuration() As Integer
        Get
            LastDuration = lLastTimeDuration
        End Get
    End Property
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        lErrorMessage = "Function to be implemented"
        Return False

    End Function


End Class
