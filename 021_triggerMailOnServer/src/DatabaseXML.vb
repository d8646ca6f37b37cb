' Presents an XML file through a database-connector style interface. Open parses the file named by
' XMLfile into an XPath document and registers namespace prefixes found by scanning the file's raw
' lines. Query then runs XPath expressions against it and flattens each match into one DataTable
' of a new DataSet, which ReadDataset returns. Query, getChildren and getAttributes share the
' navigator, the namespace manager, the output mode and the current depth path through fields,
' recursing from each matched node into its attributes and descendants. XMLfile must be set before
' Open, and Open must succeed before Query, since the navigator and namespace manager only exist
' after Open. Transaction calls only toggle a flag, the schema properties return empty tables, and
' stored procedures and XML output always return False with a message.
Imports System
Imports System.Data
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml.XPath
Imports System.Xml
''' <summary>
''' Keeps navigator, namespace manager, last result and output mode between calls, so one instance
''' serves one file at a time.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseXML
    ''' <summary>
    ''' Parsed document, replaced on every successful Open.
    ''' </summary>
    Private xDOC As XPathDocument
    Private xNAV As XPathNavigator
    ''' <summary>
    ''' Iterator over the matches of the latest XPath query.
    ''' </summary>
    Private xITT As XPathNodeIterator
    ''' <summary>
    ''' Prefix-to-URI map that Open fills and Query passes to every XPath Select, so prefixed
    ''' queries only resolve prefixes registered during Open.
    ''' </summary>
    Private xMAN As XmlNamespaceManager
    ''' <summary>
    ''' Dotted position path of the node being written, such as 2.3.1. Query and getChildren set it
    ''' before calling getAttributes, which copies it into the Depth column of attribute rows.
    ''' </summary>
    Private lTreeInfo As String
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lXMLfile As String
    ''' <summary>
    ''' Replaced with a new DataSet by each XPath query, even one that later fails.
    ''' </summary>
    Private dbDataset As DataSet
    Private lOpen As Boolean           'is connection open
    Private lErrorMessage As String    'latest error message
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean
    ''' <summary>
    ''' True writes one wide row per matched node with a column per name; False writes one row per
    ''' node or attribute in fixed columns.
    ''' </summary>
    Private lHorizontal As Boolean
    Public WriteOnly Property HorizontalOutput As Boolean
        Set(value As Boolean)
            lHorizontal = value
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
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' A new empty table on every call; the XML connector exposes no schema.
            SchemaTables = New DataTable()
        End Get
    End Property
    Public ReadOnly Property SchemaColumns(Optional tableName As String = "") As DataTable
        Get
            ' tableName is ignored; the result is always an empty table.
            SchemaColumns = New DataTable()

        End Get
    End Property
    Public WriteOnly Property XMLfile() As String
        Set(value As String)
            lXMLfile = value
        End Set
    End Property
    Public ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property
    
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout() As Integer
        Set(value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' Only sets the flag; nothing is buffered, so there is nothing to commit or roll back later.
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
        ' Cleared outside the Try, so the flag is reset even if the block fails.
        lTransaction = False
    End Sub

    Public Sub RollbackTransaction()
        Try

        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        ' Nothing written earlier is undone; only the flag is reset.
        lTransaction = False
    End Sub
    ''' <summary>
    ''' Returns False and keeps the exception text in ErrorMessage if the file cannot be read or
    ''' parsed. isOpen is then False.
    ''' </summary>
    Public Function Open() As Boolean
        Dim tStart As DateTime
        Try
            ' Any earlier transaction flag is dropped when the file is reopened.
            lTransaction = False
            Dim allText() As String
            Dim intRow As Integer
            Dim strString As String
            Dim lPrefix As String
            Dim lNamespaceUri As String
            Dim tSpan As TimeSpan
            ' Reset first, so a failed Open leaves 0 as LastDuration.
            lLastTimeDuration = 0
            tStart = Now()
            ' load XML as xpath and create the internal xmlnamespacemanager
            xDOC = New XPathDocument(lXMLfile)
            xNAV = xDOC.CreateNavigator()
            xMAN = New XmlNamespaceManager(xNAV.NameTable)
            ' The file is read a second time as plain lines, because namespace declarations are
            ' picked out by text matching rather than from the parsed tree.
            allText = System.IO.File.ReadAllLines(lXMLfile)
            intRow = 0
            Do While intRow < allText.Length
                strString = allText(intRow)
                ' remove namespace identifier and replaces with XMLDataSet
                If Regex.IsMatch(strString, "<\?xml-namespaces(.*?)\?>", RegexOptions.IgnoreCase) Then
                    ' Every xml-namespaces processing-instruction line is registered under the
                    ' same prefix xds, so queries use xds: for that namespace.
                    xMAN.AddNamespace("xds", Regex.Replace(strString, "<\?xml-namespaces name=(.*?) uri=", ""))
                    LogMessage("nsxmlXMLAdded namespace: " & Regex.Replace(strString, "<\?xml-namespaces(.*?)\?>", ""), LogMessageEnum.eNormal, gAutoLog)
                    ' Removed from the working line so the xmlns scan below does not see this
                    ' instruction.
                    strString = Regex.Replace(strString, "<\?xml-namespaces(.*?)\?>", "")
                End If

                ' changes namespace format and adds them to internal control
                If strString.Contains("xmlns") Then
                    ' Repeats as long as the line still contains xmlns:, so each pass depends on
                    ' the replacement at the end of the block shortening the line.
                    Do While strString.Contains("xmlns:")
                        If Regex.IsMatch(strString, " xmlns:.*?=") Then
                            lPrefix = Regex.Replace(strString, " xmlns:| =.*?$", "")
                            lNamespaceUri = Regex.Replace(strString, " xmlns:("","""")*?$", """")
                            xMAN.AddNamespace(lPrefix, lNamespaceUri)
                            LogMessage("nsxmlXMLAdded namespace: " & lPrefix & " with URI:" & lNamespaceUri, LogMessageEnum.eNormal, gAutoLog)
                            strString = Regex.Replace(strString, " xmlns:("","""")*(.*?=("","""")(.*?)" & Chr(34), "")
                        End If
                    Loop
                End If
                intRow += 1
            Loop

            tSpan = Now.Subtract(tStart)
            ' Elapsed milliseconds, hours included, e.g. 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(tSpan.TotalMilliseconds)

        Catch ex As Exception
            lErrorMessage = "nsxmlXMLread - exception: " & ex.Message
            lOpen = False
            Return False
        End Try
        ' Reached only when parsing and the namespace scan finished without an exception.
        lOpen = True
        Return True
    End Function
    ''' <summary>
    ''' A string holding "select" or "SELECT" as a word of its own only sets the output mode from
    ''' its first word and runs nothing. The previous dataset is kept. Any other string is run as
    ''' XPath against the registered namespaces.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim tStart As DateTime
        Dim r As Integer   'row pointing
        Try
            ' Only the lowercase or uppercase word select, bounded by whitespace or the string
            ' ends, switches to mode setting; a mixed-case Select is run as XPath.
            If Regex.IsMatch(sqlQuery, "(^|\s)(select|SELECT)(\s|$)") Then
                'nonquery running
                Select Case (Regex.Replace(sqlQuery, "[ ].*", "")).ToLower()
                Case "horizontal", "vertical"
                    lHorizontal = True
                Case "group", "untied"
                    lHorizontal = False
                Case Else
                    lHorizontal = False
                End Select
                LogMessage("Query - horizontal output: " & lHorizontal.ToString(), LogMessageEnum.eNormal, gAutoLog)
            Else
                Dim tSpan As TimeSpan
                Dim xDT As DataTable
                Dim lRow As DataRow

                lLastTimeDuration = 0
                tStart = Now()
                lIsNonquery = False
                lAffectedRecords = 0
                ' Matches are numbered from 1 in iteration order; this number becomes the Depth of
                ' the matched node and the root of its children's paths.
                r = 1
                xITT = xNAV.Select(sqlQuery, xMAN)
                dbDataset = New DataSet()
                xDT = New DataTable()
                ' In horizontal mode the table starts with no columns; each distinct node or
                ' attribute name adds a column named Key plus that name when first seen.
                If lHorizontal Then
                Else
                    xDT.Columns.Add(New System.Data.DataColumn("Key"))
                    xDT.Columns.Add(New System.Data.DataColumn("Value"))
                    xDT.Columns.Add(New DataColumn("Depth"))
                    xDT.Columns.Add(New DataColumn("Name"))
                    xDT.Columns.Add(New DataColumn("LocalName"))
                    xDT.Columns.Add(New DataColumn("Prefix"))
                    xDT.Columns.Add(New DataColumn("Raw"))
                    xDT.Columns.Add(New DataColumn("RawOuterXml"))
                    xDT.Columns.Add(New DataColumn("BaseURI"))
                    xDT.Columns.Add(New DataColumn("NamespaceURI"))

                End If
                Do While xITT.MoveNext
                    lTreeInfo = r.ToString()
                    lRow = xDT.NewRow()
                    If lHorizontal Then
                        ' A match whose name was seen before reuses its column, so all matches of
                        ' one name line up in the same column on separate rows.
                        If xDT.Columns.IndexOf("Key" & xITT.Current.Name) < 0 Then
                            xDT.Columns.Add(New DataColumn("Key" & xITT.Current.Name))
                        End If
                        lRow("Key" & xITT.Current.Name) = xITT.Current.Value
                    Else
                        lRow("Key") = "Node"
                        lRow("Depth") = lTreeInfo
                        lRow("Value") = xITT.Current.Value
                        lRow("Name") = xITT.Current.Name
                        lRow("LocalName") = xITT.Current.LocalName
                        lRow("Prefix") = xITT.Current.Prefix
                        lRow("Raw") = xITT.Current.InnerXml
                        lRow("RawOuterXml") = xITT.Current.OuterXml
                        lRow("BaseURI") = xITT.Current.BaseURI
                        lRow("NamespaceURI") = xITT.Current.NamespaceURI
                    End If
                    ' In vertical mode the node's row is added before its attribute and descendant
                    ' rows, so those follow it in the table.
                    If Not lHorizontal Then
                        xDT.Rows.Add(lRow)
                    End If
                    If xITT.Current.HasAttributes Then
                        ' On failure the helper has already stored its own message in
                        ' ErrorMessage, and the new, still empty DataSet is left for ReadDataset.
                        If getAttributes(xITT, xDT, lRow) Then
                        Else
                            Query = False
                            Exit Function
                        End If
                    End If
                    If xITT.Current.HasChildren Then
                        ' navigate children
                        If getChildren(xITT, xDT, lTreeInfo, lRow) Then
                            'It is a child node, so we are going to add our column values into the parent row

                        Else
                            Query = False
                            Exit Function
                        End If
                    End If
                    If lHorizontal Then
                        ' In horizontal mode the row is added only after attributes and
                        ' descendants have filled it.
                        xDT.Rows.Add(lRow)
                    End If
                    r += 1
                Loop
                dbDataset.Tables.Add(xDT)
                ' Vertical mode counts node, attribute and descendant rows; horizontal mode counts
                ' matched nodes only.
                lAffectedRecords = xDT.Rows.Count
                If lAffectedRecords < 0 Then lAffectedRecords = 0
                tSpan = Now.Subtract(tStart)
                lLastTimeDuration = CInt(tSpan.TotalMilliseconds)
            End If
            Return True

        Catch ex As Exception
            lErrorMessage = "read - exception: " & ex.Message
            Query = False
        End Try

    End Function
    ''' <summary>
    ''' Always fails: stores the message and returns False without using the given file name.
    ''' </summary>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "XMPoutput - feature not avalaible for XML file connector"
        XMLoutput = False
    End Function
    Private Function getChildren(ByRef myItt As XPathNodeIterator, ByRef lDataTable As DataTable, strTreeInfo As String, ByRef lRow As DataRow) As Boolean
        Dim kids As XPathNodeIterator
        Dim KidsRow As DataRow
        Try
            ' Attributes and namespace nodes are not children in the XPath model, so they reach
            ' the table only through getAttributes.
            kids = myItt.Current.SelectChildren(XPathNodeType.All)
            Dim i As Integer = 1
            Do While kids.MoveNext()
                ' Extends the parent's path with the child's position, e.g. third child of match 2
                ' gives 2.3 and its first child 2.3.1. Unnamed children such as text nodes still
                ' take a position number.
                lTreeInfo = strTreeInfo + "." + i.ToString()
                If kids.Current.HasAttributes Then
                    If getAttributes(kids, lDataTable, lRow) Then
                    Else
                        Return False
                    End If
                End If
                ' Text and other unnamed nodes get no row or column; their text already appears in
                ' the Value of the enclosing element.
                If kids.Current.Name = "" Then
                    'doing nothing adding collumn
                Else
                    If lHorizontal Then
                        If lDataTable.Columns.IndexOf("Key" + kids.Current.Name) < 0 Then
                            lDataTable.Columns.Add(New DataColumn("Key" + kids.Current.Name))
                        End If
                        ' If two descendants or an attribute share a name, the later one
                        ' overwrites the earlier value in this row.
                        lRow("Key" + kids.Current.Name) = kids.Current.Value
                    Else
                        KidsRow = lDataTable.NewRow()
                        KidsRow("Key") = "Horizontal"
                        KidsRow("Depth") = lTreeInfo
                        KidsRow("Value") = kids.Current.Value
                        KidsRow("Name") = kids.Current.Name
                        KidsRow("LocalName") = kids.Current.LocalName
                        KidsRow("Prefix") = kids.Current.Prefix
                        KidsRow("Raw") = kids.Current.InnerXml
                        KidsRow("RawOuterXml") = kids.Current.OuterXml
                        KidsRow("BaseURI") = kids.Current.BaseURI
                        KidsRow("NamespaceURI") = kids.Current.NamespaceURI
                        lDataTable.Rows.Add(KidsRow)
                    End If
                End If
                If kids.Current.HasChildren Then
                    ' Passes the current path and the same row, so deeper levels extend the path
                    ' and keep filling the matched node's row.
                    If getChildren(kids, lDataTable, lTreeInfo, lRow) Then
                        'It is a child node, so we are going to add our column values into the parent row
                    Else
                        Return False
                    End If
                End If
                i += 1
            Loop
            Return True
        Catch ex As Exception
            lErrorMessage = "nsxmlXMLgetChildren - exception: " & ex.Message
            Return False
        End Try

    End Function
    Private Function getAttributes(ByRef myItt As XPathNodeIterator, ByRef lDataTable As DataTable, ByRef lRow As DataRow) As Boolean
        Dim CurrentITT As XPathNodeIterator
        Dim dtRow As DataRow
        Dim AtBoolean As Boolean
        Try
            ' Works on a clone so moving its navigator onto attributes leaves the caller's
            ' iterator on the element for its HasChildren check and child walk.
            CurrentITT = myItt.Clone()
            ' False when the node has no attributes, so the loop body never runs.
            AtBoolean = CurrentITT.Current.MoveToFirstAttribute()
            Do While AtBoolean

                If lHorizontal Then
                    If lDataTable.Columns.IndexOf("Key" + CurrentITT.Current.Name) < 0 Then
                        lDataTable.Columns.Add(New DataColumn("Key" + CurrentITT.Current.Name))
                    End If
                    lRow("Key" + CurrentITT.Current.Name) = CurrentITT.Current.Value
                Else
                    dtRow = lDataTable.NewRow()
                    dtRow("Key") = "AttributeHoriz"
                    ' Attributes share the Depth path of the node that owns them rather than
                    ' getting their own position number.
                    dtRow("Depth") = lTreeInfo
                    dtRow("Value") = CurrentITT.Current.Value
                    dtRow("Name") = CurrentITT.Current.Name
                    dtRow("LocalName") = CurrentITT.Current.LocalName
                    dtRow("Prefix") = CurrentITT.Current.Prefix
                    dtRow("Raw") = CurrentITT.Current.InnerXml
                    dtRow("RawOuterXml") = CurrentITT.Current.OuterXml
                    dtRow("BaseURI") = CurrentITT.Current.BaseURI
                    dtRow("NamespaceURI") = CurrentITT.Current.NamespaceURI
                    lDataTable.Rows.Add(dtRow)
                End If
                ' Returns False after the last attribute, ending the loop.
                AtBoolean = CurrentITT.Current.MoveToNextAttribute()
            Loop
            Return True
        Catch ex As Exception
            lErrorMessage = "nsxmlXMLgetAttributes - exception: " & ex.Message
            Return False
        End Try

    End Function
    Public Function ReadDataset() As DataSet
        ' Returns the set from the latest XPath query; a mode-setting select call leaves it
        ' unchanged, and before any query it is Nothing.
        Return dbDataset
    End Function
    ''' <summary>
    ''' Always fails with a message; none of the parameters are read.
    ''' </summary>
    Public Function RunStoredProcedure(colSPname As String, colName() As String, colType() As String, colSize() As String, _
                             colValue() As String, colDirection() As String, colVariable() As String) As Boolean
        lErrorMessage = "looping dataset - feature not avalaible for XML file connector"
        Return False
    End Function
End Class
