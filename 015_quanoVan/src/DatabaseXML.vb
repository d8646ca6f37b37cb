' Exposes an XML file through the same open, query and read-dataset calls as a database
' connection, with XPath expressions as the query text. Open parses the file into an
' XPathDocument, builds the navigator and namespace manager, and scans the raw text for xmlns
' declarations so queries can use the document's prefixes. Query needs a successful Open first. It
' runs the XPath against the shared navigator and flattens matched nodes, their attributes and,
' recursively, their descendants into one DataTable: either one row per node (vertical) or one row
' per matched node with a column per element or attribute name (horizontal). Callers then fetch
' the result with ReadDataset and check ErrorMessage, AffectedRecords and LastDuration.
Option Explicit On
Option Strict On

Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml
Imports System.Xml.XPath

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseXML
    ''' <summary>
    ''' Document, navigator and namespace manager are built by Open and reused by every data Query;
    ''' xITT holds the current query's result iterator.
    ''' </summary>
    Dim xDOC As XPathDocument
    Dim xNAV As XPathNavigator
    Dim xITT As XPathNodeIterator
    Dim xMAN As XmlNamespaceManager
    ''' <summary>
    ''' Dotted position label of the node being written, e.g. "3.2" for the second child of the
    ''' third match; set by Query and getChildren and read by getAttributes for attribute rows.
    ''' </summary>
    Dim lTreeInfo As String
    Dim dbConnectTimeout As Integer
    Dim dbQueryTimeout As Integer
    Dim lXMLfile As String
    ''' <summary>
    ''' Replaced with a new DataSet on each data query and handed out by ReadDataset.
    ''' </summary>
    Dim dbDataset As DataSet
    Dim lOpen As Boolean
    Dim lErrorMessage As String
    Dim lAffectedRecords As Integer
    Dim lIsNonquery As Boolean 'if it's a query or nonquery
    Dim lLastTimeDuration As Integer 'in ms.
    Dim lTransaction As Boolean

    ''' <summary>
    ''' Chooses the output layout; set through HorizontalOutput or by a "select property=" query.
    ''' </summary>
    Dim lHorizontal As Boolean

    Public WriteOnly Property HorizontalOutput() As Boolean
        Set(ByVal Value As Boolean)
            lHorizontal = Value
        End Set
    End Property

    Public ReadOnly Property LastDuration() As Integer
        Get
            LastDuration = lLastTimeDuration
        End Get
    End Property

    Public ReadOnly Property isNonQuery() As Boolean
        Get
            isNonQuery = lIsNonquery
        End Get
    End Property

    Public ReadOnly Property AffectedRecords() As Integer
        Get
            AffectedRecords = lAffectedRecords
        End Get
    End Property

    Public ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property

    ''' <summary>
    ''' Each call returns a new, empty DataTable.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Dim dTable As New DataTable
            SchemaTables = dTable
        End Get
    End Property

    ''' <summary>
    ''' tableName is not used; each call returns a new, empty DataTable.
    ''' </summary>
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            Dim dTable As New DataTable
            SchemaColumns = dTable
        End Get
    End Property

    Public WriteOnly Property XMLfile() As String
        Set(ByVal Value As String)
            lXMLfile = Value
        End Set
    End Property

    Public ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property

    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Value As Integer)
            dbConnectTimeout = Value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Value As Integer)
            dbQueryTimeout = Value
        End Set
    End Property

    ''' <summary>
    ''' Only sets the flag; Commit and Rollback below both just clear it again.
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
    ''' Loads the file and namespace map; on failure it returns False, leaves isOpen False and puts
    ''' the exception text, prefixed "dbOpen: ", in ErrorMessage.
    ''' </summary>
    Public Function Open(Optional ByVal bSilent As Boolean = False) As Boolean
        'If you pass True, the message won't be logged.
        lTransaction = False
        Try
            Dim dtm As DateTime
            Dim dur As TimeSpan

            lLastTimeDuration = 0

            ' Open file and prepare information for navigation
            dtm = Now()

            ' XPathDocument parses the whole file, so a missing or malformed file throws here.
            xDOC = New XPathDocument(lXMLfile)
            xNAV = xDOC.CreateNavigator
            xMAN = New XmlNamespaceManager(xNAV.NameTable)

            'Modify namespaces
            Dim chunk As String
            Dim curNSprefix As String
            Dim curNSvalue As String
            Dim myXMLdoc As String()
            Dim line As Integer
            ' The file is read a second time as plain text lines because the namespace scan works
            ' on raw text; a declaration counts only if its prefix, equals sign and quoted value
            ' lie on one line.
            myXMLdoc = File.ReadAllLines(lXMLfile)
            For line = 0 To myXMLdoc.Length - 1
                chunk = myXMLdoc(line)
                If Regex.IsMatch(chunk, "(?:<\?xml\s*)?(xmlns:[a-zA-Z0-9]+)\s*=\s*\""([^\""])*\""", RegexOptions.IgnoreCase) Then
                    ' When a line carries a prefixed declaration, the first URI on it is also
                    ' registered under the fixed prefix xyz, so queries can write xyz: without
                    ' knowing the document's own prefix.
                    xMAN.AddNamespace("xyz", Regex.Match(chunk, "(?:<\?xml\s*)?xmlns:[a-zA-Z0-9]+\s*=\s*\""([^\""]*)\""").Groups(1).Value)
                    If Not bSilent Then
                        LogMessage("Using namespace " & Regex.Replace(chunk, "(?:<\?xml\s*)?(xmlns:[a-zA-Z0-9]+)\s*=\s*\""([^\""])*\""", "$1"), LogMessageEnum.eNormal, gAutoLog, False)
                    End If
                    ' Drops any text before the first "<" on the line before the per-prefix loop
                    ' runs.
                    chunk = Regex.Replace(chunk, "^.*?<", "<")
                End If

                'loop through everything and select all namespaces - necessary for xPath
                If chunk.Contains("xmlns") Then
                    ' Each pass registers the first declaration and then cuts it out; e.g. <r
                    ' xmlns:a="u1" xmlns:b="u2"> adds a=u1, then b=u2, then exits with <r  >.
                    While chunk.Contains("xmlns:")
                        If Regex.IsMatch(chunk, "xmlns:[a-zA-Z0-9_\-\.]+\s*=\s*""[^""]*""") Then
                            curNSprefix = Regex.Replace(chunk, "^.*?xmlns:([a-zA-Z0-9_\-\.]+)\s*=\s*""([^""]*)"".*$", "$1")
                            curNSvalue = Regex.Replace(chunk, "^.*?xmlns:([a-zA-Z0-9_\-\.]+)\s*=\s*""([^""]*)"".*$", "$2")
                            xMAN.AddNamespace(curNSprefix, curNSvalue)
                            If Not bSilent Then
                                LogMessage("Added namespace " & curNSprefix & " = " & curNSvalue, LogMessageEnum.eNormal, gAutoLog, False)
                            End If
                            chunk = Regex.Replace(chunk, "^(.*?)xmlns:[a-zA-Z0-9_\-\.]+\s*=\s*""[^""]*""", "$1")
                        Else
                            ' Leaving when no complete declaration matches stops a stray "xmlns:"
                            ' text from looping forever, since nothing would be removed.
                            Exit While
                        End If
                    End While
                End If
            Next

            dur = Now.Subtract(dtm)
            ' Elapsed time in whole milliseconds, hours included; 2 min 3 s 45 ms gives 123045.
            lLastTimeDuration = CInt(dur.TotalMilliseconds) ' convert to ms.

        Catch ex As Exception
            lErrorMessage = "dbOpen: " & ex.Message
            lOpen = False
            Open = False
            Exit Function
        End Try
        ' isOpen turns True only after the document and all namespace lines were processed.
        lOpen = True
        Open = True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            ' Any text containing "select property=" and a word character is treated as a layout
            ' command, not XPath; e.g. "select property=H" gives "h" and turns horizontal output
            ' on, while any unknown name selects vertical.
            If Regex.IsMatch(sqlQuery, "select property=\w") Then
                Dim property_name As String

                property_name = Regex.Replace(sqlQuery, "(?:select property=)([a-zA-Z0-9]+)(?:\s.*)?", "$1").ToLower()

                If property_name = "h" OrElse property_name = "horizontal" Then
                    lHorizontal = True
                ElseIf property_name = "v" OrElse property_name = "vertical" Then
                    lHorizontal = False
                Else
                    lHorizontal = False
                End If

                LogMessage("Horizontal output: " & lHorizontal.ToString(), LogMessageEnum.eNormal, gAutoLog, False)
                ' Returns without touching dbDataset, AffectedRecords or LastDuration, so
                ' ReadDataset still gives the previous result.
                Return True
            Else
                Dim dur As TimeSpan
                Dim dtm As DateTime
                Dim dTable As DataTable
                Dim dRow As DataRow
                Dim counter As Integer

                lLastTimeDuration = 0
                dtm = Now()

                'Execute nonquery / particular query
                lIsNonquery = False
                lAffectedRecords = 0
                counter = 1

                ' Compiled with xMAN so prefixes registered by Open resolve; an invalid expression
                ' or a Query before Open throws here and Query returns False with "dbQuery: ".
                xITT = xNAV.Select(sqlQuery, xMAN)

                dbDataset = New DataSet()
                ' Vertical mode uses ten fixed columns; horizontal mode starts with none and gains
                ' an EL- or ATT- column the first time each name appears.
                dTable = New DataTable("VOID")

                'Decide if structure is horizontal or vertical
                If Not lHorizontal Then
                    dTable.Columns.Add(New DataColumn("TreeInfo"))
                    dTable.Columns.Add(New DataColumn("TreeLabel"))
                    dTable.Columns.Add(New DataColumn("Name"))
                    dTable.Columns.Add(New DataColumn("Value"))
                    dTable.Columns.Add(New DataColumn("LocalName"))
                    dTable.Columns.Add(New DataColumn("Prefix"))
                    dTable.Columns.Add(New DataColumn("InnerXml"))
                    dTable.Columns.Add(New DataColumn("OuterXml"))
                    dTable.Columns.Add(New DataColumn("BaseURI"))
                    dTable.Columns.Add(New DataColumn("NamespaceURI"))
                End If

                ' Process information
                While xITT.MoveNext
                    ' Matches are numbered from 1, giving the root of each matched subtree its
                    ' label.
                    lTreeInfo = counter.ToString
                    dRow = dTable.NewRow

                    If lHorizontal Then
                        If dTable.Columns.IndexOf("EL-" & xITT.Current.Name) < 0 Then
                            dTable.Columns.Add(New DataColumn("EL-" & xITT.Current.Name))
                        End If
                        dRow("EL-" & xITT.Current.Name) = xITT.Current.Value
                    Else
                        dRow("TreeInfo") = "Top element"
                        dRow("TreeLabel") = lTreeInfo
                        dRow("Value") = xITT.Current.Value
                        dRow("Name") = xITT.Current.Name
                        dRow("LocalName") = xITT.Current.LocalName
                        dRow("Prefix") = xITT.Current.Prefix
                        dRow("InnerXml") = xITT.Current.InnerXml
                        dRow("OuterXml") = xITT.Current.OuterXml
                        dRow("BaseURI") = xITT.Current.BaseURI
                        dRow("NamespaceURI") = xITT.Current.NamespaceURI
                    End If

                    ' Vertical rows are added before descending so each node's row comes before
                    ' its attribute and descendant rows.
                    If Not lHorizontal Then dTable.Rows.Add(dRow)

                    ' A failing helper aborts the query with that helper's message; the partly
                    ' built table is never added to dbDataset.
                    If xITT.Current.HasAttributes AndAlso Not getAttributes(xITT, dTable, dRow) Then Return False

                    If xITT.Current.HasChildren AndAlso Not getChildren(xITT, dTable, lTreeInfo, dRow) Then Return False

                    ' Horizontal rows are added only after attributes and descendants have filled
                    ' their columns.
                    If lHorizontal Then dTable.Rows.Add(dRow)

                    counter += 1
                End While

                dbDataset.Tables.Add(dTable)
                ' In horizontal mode this is one row per matched node; in vertical mode it also
                ' counts every attribute and named descendant row.
                lAffectedRecords = dTable.Rows.Count

                If (lAffectedRecords < 0) Then lAffectedRecords = 0

                dur = Now.Subtract(dtm)
                lLastTimeDuration = CInt(dur.TotalMilliseconds) ' convert to ms.
            End If
        Catch ex As Exception
            lErrorMessage = "dbQuery: " & ex.Message
            Return False
        End Try

        Return True
    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        ' Always fails, leaving this fixed text in ErrorMessage.
        Dim chunk As String = "Method obsolete."
        lErrorMessage = chunk
        Return False
    End Function

    ''' <summary>
    ''' Walks every child of myItt's current node, writing rows or columns for named ones and
    ''' recursing into attributes and children; returns False with a "getChildren: " message on any
    ''' exception.
    ''' </summary>
    Private Function getChildren(ByRef myItt As XPathNodeIterator, ByRef lDataTable As DataTable, ByVal strTreeInfo As String, ByRef lRow As DataRow) As Boolean
        Dim childItt As XPathNodeIterator
        Dim childDRow As DataRow
        Dim counter As Integer
        Dim result As Boolean

        Try
            'Read children on subordinate levels of iterator.
            childItt = myItt.Current.SelectChildren(XPathNodeType.All)
            counter = 1
            While childItt.MoveNext
                ' counter advances for every child, text nodes included, so a named element after
                ' a text node is labelled e.g. "1.2", not "1.1".
                lTreeInfo = strTreeInfo & "." & counter.ToString()

                ' Children with an empty Name, such as text, get no row or column, though their
                ' text still shows in the parent's Value and InnerXml.
                If childItt.Current.Name <> "" Then
                    If lHorizontal Then
                        ' on same level
                        If lDataTable.Columns.IndexOf("EL-" & childItt.Current.Name) < 0 Then
                            lDataTable.Columns.Add(New DataColumn("EL-" & childItt.Current.Name))
                        End If
                        ' Every depth writes into the matched node's row, so two descendants named
                        ' item leave only the later value in EL-item.
                        lRow("EL-" & childItt.Current.Name) = childItt.Current.Value
                    Else
                        'Build vertical tree on a new level
                        childDRow = lDataTable.NewRow
                        childDRow("TreeInfo") = "Element"
                        childDRow("TreeLabel") = lTreeInfo
                        childDRow("Value") = childItt.Current.Value
                        childDRow("Name") = childItt.Current.Name
                        childDRow("LocalName") = childItt.Current.LocalName
                        childDRow("Prefix") = childItt.Current.Prefix
                        childDRow("InnerXml") = childItt.Current.InnerXml
                        childDRow("OuterXml") = childItt.Current.OuterXml
                        childDRow("BaseURI") = childItt.Current.BaseURI
                        childDRow("NamespaceURI") = childItt.Current.NamespaceURI
                        lDataTable.Rows.Add(childDRow)
                    End If
                End If

                'Attributes of the child level
                If childItt.Current.HasAttributes AndAlso Not getAttributes(childItt, lDataTable, lRow) Then
                    Return False
                End If

                '...then get children of CHILD LEVEL
                If childItt.Current.HasChildren AndAlso Not getChildren(childItt, lDataTable, lTreeInfo, lRow) Then
                    Return False
                End If
                ' Continue on same level
                counter += 1
            End While
            result = True
        Catch ex As Exception
            lErrorMessage = "getChildren: " & ex.Message
            result = False

        End Try
        Return result
    End Function

    ''' <summary>
    ''' Emits one row per attribute (vertical) or one ATT- column value in lRow (horizontal) for
    ''' myItt's current node; returns False with a "getAttributes: " message on any exception.
    ''' </summary>
    Private Function getAttributes(ByRef myItt As XPathNodeIterator, ByRef lDataTable As DataTable, ByRef lRow As DataRow) As Boolean
        Dim attItt As XPathNodeIterator
        Dim attDRow As DataRow
        Dim keepWorking As Boolean
        Try
            ' The attribute walk moves the Current of a cloned iterator, not of myItt itself.
            attItt = myItt.Clone
            ' MoveToFirstAttribute returns False when there are no attributes, so the loop body is
            ' skipped; MoveToNextAttribute ends it after the last one.
            keepWorking = attItt.Current.MoveToFirstAttribute

            While keepWorking
                If lHorizontal Then
                    'add new column if necessary
                    If lDataTable.Columns.IndexOf("ATT-" & attItt.Current.Name) < 0 Then _
                        lDataTable.Columns.Add(New DataColumn("ATT-" & attItt.Current.Name))

                    ' Add data
                    lRow("ATT-" & attItt.Current.Name) = attItt.Current.Value
                Else
                    attDRow = lDataTable.NewRow
                    attDRow("TreeInfo") = "Attribute"
                    attDRow("TreeLabel") = lTreeInfo
                    attDRow("Value") = attItt.Current.Value
                    attDRow("Name") = attItt.Current.Name
                    attDRow("LocalName") = attItt.Current.LocalName
                    attDRow("Prefix") = attItt.Current.Prefix
                    attDRow("InnerXml") = attItt.Current.InnerXml
                    attDRow("OuterXml") = attItt.Current.OuterXml
                    attDRow("BaseURI") = attItt.Current.BaseURI
                    attDRow("NamespaceURI") = attItt.Current.NamespaceURI
                    lDataTable.Rows.Add(attDRow)
                End If

                keepWorking = attItt.Current.MoveToNextAttribute
            End While
            getAttributes = True

        Catch ex As Exception
            lErrorMessage = "getAttributes: " & ex.Message
            getAttributes = False
        End Try

        Return getAttributes
    End Function

    Public Function ReadDataset() As DataSet
        ' Gives the dataset from the latest data query, or Nothing before the first one.
        ReadDataset = dbDataset
    End Function

    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName As String(), ByVal colType As String(),
                                       ByVal colSize As String(), ByVal colValue As String(),
                                       ByVal colDirection As String(), ByVal colVariable As String()) As Boolean
        ' Always returns False; callers read the reason from ErrorMessage.
        lErrorMessage = "RunStoredProcedure not implemented for XML files"
        Return False
    End Function

End Class
