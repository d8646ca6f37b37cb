' Exposes an XML file through a database-style interface, where XPath expressions take the place
' of SQL and results come back as a DataTable. Open loads the file into an XPathDocument and
' registers every namespace declaration it finds, line by line, in a namespace manager. Query
' evaluates an XPath against that navigator and walks each match, its attributes and its
' descendants through getAttributes and getChildren, which fill one shared table and dotted path
' field. ReadDataset hands the table back, so the call order is: set XMLfile, Open, Query, then
' ReadDataset. Transactions, stored procedures and XMLoutput are kept only so the interface stays
' complete.
Imports System.IO
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseXML
    Dim xDOC As Xml.XPath.XPathDocument
    Dim xNAV As Xml.XPath.XPathNavigator
    Dim xITT As Xml.XPath.XPathNodeIterator
    ''' <summary>
    ''' Namespace manager built on the navigator's name table in Open and passed to every XPath
    ''' Select in Query, so prefixes used in queries must have been declared somewhere in the file.
    ''' </summary>
    Dim xMAN As Xml.XmlNamespaceManager
    ''' <summary>
    ''' Dotted position of the node being written, such as "3.2" for the second child of the third
    ''' match; Query, getChildren and getAttributes all read and overwrite it, so attribute rows
    ''' take whatever path was set just before them.
    ''' </summary>
    Dim lTreeInfo As String
    Dim dbConnectTimeout As Integer
    Dim dbQueryTimeout As Integer
    Dim lXMLfile As String
    ''' <summary>
    ''' Stays Nothing until a Query gets past its XPath Select; every query after that replaces it
    ''' with a new DataSet holding one table named "data".
    ''' </summary>
    Dim dbDataset As DataSet
    ''' <summary>
    ''' Set only by Open: True after a successful load, False after a failed one.
    ''' </summary>
    Dim lOpen As Boolean
    Dim lErrorMessage As String
    Dim lAffectedRecords As Integer
    Dim lIsNonquery As Boolean
    ''' <summary>
    ''' Milliseconds taken by the last Open or Query; reset to 0 at their start, so a call that
    ''' fails early reports 0.
    ''' </summary>
    Dim lLastTimeDuration As Integer
    Dim lTransaction As Boolean
    ''' <summary>
    ''' False gives the vertical layout (one row per node or attribute, fixed columns); True gives
    ''' one row per XPath match, with columns added by name.
    ''' </summary>
    Dim lHorizontal As Boolean

    Public WriteOnly Property HorizontalOutput() As Boolean
        Set(ByVal value As Boolean)
            lHorizontal = value
        End Set
    End Property
    'reading only
    Public ReadOnly Property LastDuration() As Integer
        Get
            LastDuration = lLastTimeDuration
        End Get
    End Property
    'reading only
    Public ReadOnly Property isNonQuery() As Boolean
        Get
            isNonQuery = lIsNonquery
        End Get
    End Property
    'reading only
    Public ReadOnly Property AffectedRecords() As Integer
        Get
            AffectedRecords = lAffectedRecords
        End Get
    End Property
    'reading only
    Public ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property
    'reading only
    Public ReadOnly Property SchemaTables() As Data.DataTable
        Get
            ' Returns a new table with no columns and no rows, since an XML file has no schema
            ' catalogue here.
            SchemaTables = New DataTable
        End Get
    End Property
    'reading only
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As Data.DataTable
        Get
            ' Ignores tableName and returns an empty table, as SchemaTables does.
            SchemaColumns = New DataTable
        End Get
    End Property
    'writing only
    Public WriteOnly Property XMLfile() As String
        Set(ByVal value As String)
            ' Path handed to both XPathDocument and File.ReadAllLines in Open, so it must be set
            ' before Open is called.
            lXMLfile = value
        End Set
    End Property
    'reading only
    Public ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property

    'writing only
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property
    'writing only
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property


    ''' <summary>
    ''' Only raises a flag; Query never writes to the file, so there is nothing to buffer.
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
        ' Clears the flag whether or not the empty Try raised anything; RollbackTransaction
        ' behaves the same way.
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
    ''' Returns True once the document is parsed and the namespaces are registered; any exception,
    ''' such as a missing file or malformed XML, is stored with an "Open: " prefix, and the call
    ''' returns False with isOpen False.
    ''' </summary>
    Public Function Open(Optional ByVal bSilent As Boolean = False) As Boolean
        Try
            Dim xsQuery As String
            Dim splits() As String
            Dim sStartTime As Date
            Dim sPrefix, sSpace As String
            Dim sStopTime As TimeSpan

            lTransaction = False
            lLastTimeDuration = 0
            sStartTime = Now

            ' The parsed document is read-only; all later queries go through the navigator created
            ' from it.
            xDOC = New Xml.XPath.XPathDocument(lXMLfile)
            xNAV = xDOC.CreateNavigator
            xMAN = New Xml.XmlNamespaceManager(xNAV.NameTable)
            ' Namespaces are taken from the raw text lines rather than from the parsed tree, so a
            ' declaration anywhere in the file, on any element, becomes usable in queries.
            splits = File.ReadAllLines(lXMLfile)

            For Each xsQuery In splits
                'default namespace
                '-----------------
                If Regex.IsMatch(xsQuery, "xmlns=""[^""]+""", RegexOptions.IgnoreCase) Then
                    ' Registers the URI from the first xmlns="..." on the line under the empty
                    ' prefix.
                    xMAN.AddNamespace("", Regex.Replace(xsQuery, ".*xmlns=""([^""]+)"".*", "$1"))
                    If Not bSilent Then LogMessage("Execute: " & Regex.Replace(xsQuery, "open\[$0.+", ""), LogMessageEnum.eNormal, gAutoLog, False)
                    xsQuery = Regex.Replace(xsQuery, "open\.(.+$)", "")
                End If

                'mendapatkan XNamespaceManager
                '-----------------------------
                If xsQuery.Contains("xmlns:") Then
                    ' One line can hold several prefixed declarations; for example, xmlns:a="u1"
                    ' xmlns:b="u2" adds a→u1 on the first pass and b→u2 on the second.
                    Do While xsQuery.Contains("xmlns:")
                        If Regex.IsMatch(xsQuery, "xmlns:([^=]+[^ =]+=""[^"" ]+"")") Then
                            sPrefix = Regex.Match(xsQuery, "xmlns:([^=]+[^ =]+)=""([^"" ]+)""").Groups(1).Value
                            sSpace = Regex.Match(xsQuery, "xmlns:([^=]+[^ =]+)=""([^"" ]+)""").Groups(2).Value
                            xMAN.AddNamespace(sPrefix, sSpace)
                            If Not bSilent Then LogMessage("Add: sNameSpacePrefix=" & sPrefix & " sNameSpaceURI=" & sSpace, LogMessageEnum.eNormal, gAutoLog, False)
                            ' Removes only the first declaration, the one just registered, so the
                            ' next pass matches the following one.
                            xsQuery = New Regex("xmlns:[^=]+[^ =]+=""[^"" ]+""").Replace(xsQuery, "", 1)
                        Else
                            ' Leaves the loop when "xmlns:" appears in a form the pattern rejects;
                            ' without this, the Contains test would stay true forever.
                            Exit Do
                        End If
                    Loop
                End If
            Next

            '-- menentukan waktu yang diperlukan untuk perintah query
            sStopTime = Now.Subtract(sStartTime)
            'catat lama eksekusi
            lLastTimeDuration = CInt(sStopTime.TotalMilliseconds)
            '------------------------------------------------------
            lOpen = True
            Return True
        Catch ex As Exception
            lErrorMessage = "Open: " & ex.Message
            lOpen = False
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs an XPath expression, or the pseudo-command "set horizontal = value". It returns False
    ''' with a message on any failure, including a call made before Open, when the navigator is
    ''' still Nothing.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            ' The "set" prefix is matched case-sensitively at the start of the text; anything else
            ' is treated as XPath.
            If Regex.IsMatch(sqlQuery, "^set\s+horizontal\s*=") Then
                'set horizontal output
                '---------------------
                Dim sValue As String
                sValue = Regex.Replace(sqlQuery, "^set\s+horizontal\s*=\s*", "").ToLower
                Select Case sValue
                    Case "1", "true"
                        lHorizontal = True
                    Case "0", "false"
                        lHorizontal = False
                    ' Any value other than 1/true/0/false, such as "yes", switches horizontal
                    ' output off.
                    Case Else
                        lHorizontal = False
                End Select
                LogMessage("Horizontal output = " & lHorizontal.ToString, LogMessageEnum.eNormal, gAutoLog, False)
                Return True
            Else
                Dim sStartTime As Date
                Dim i As Integer
                Dim sCommand As DataTable
                Dim sLine As DataRow

                ' Counters are reset before the Select, so a query that throws reports 0 records
                ' and 0 ms.
                lLastTimeDuration = 0
                sStartTime = Now
                lIsNonquery = False

                'the cycle
                '---------

                lAffectedRecords = 0
                '---------
                i = 1
                xITT = xNAV.Select(sqlQuery, xMAN)
                ' Created after the Select, so an invalid XPath leaves the previous result in
                ' place for ReadDataset.
                dbDataset = New DataSet
                'create new DataTable
                '-----------------
                sCommand = New DataTable("data")
                ' Vertical mode fixes its ten columns in advance; horizontal mode starts with none
                ' and adds them as names are met.
                If Not lHorizontal Then
                    sCommand.Columns.Add(New DataColumn("type"))
                    sCommand.Columns.Add(New DataColumn("path"))
                    sCommand.Columns.Add(New DataColumn("name"))
                    sCommand.Columns.Add(New DataColumn("value"))
                    sCommand.Columns.Add(New DataColumn("localname"))
                    sCommand.Columns.Add(New DataColumn("prefix"))
                    sCommand.Columns.Add(New DataColumn("innerxml"))
                    sCommand.Columns.Add(New DataColumn("outerxml"))
                    sCommand.Columns.Add(New DataColumn("baseuri"))
                    sCommand.Columns.Add(New DataColumn("uri"))
                End If

                Do While xITT.MoveNext
                    ' Matches are numbered from 1 in document-selection order, and this number is
                    ' the root of every path written for the match and its descendants.
                    lTreeInfo = i.ToString
                    sLine = sCommand.NewRow

                    If Not lHorizontal Then
                        'horizontal output will not have <type>, <path>, <value>, <name>, <localname>, <prefix>, <innerxml>, <outerxml>, uri columns
                        sLine("type") = "node"
                        sLine("path") = lTreeInfo
                        sLine("value") = xITT.Current.Value
                        sLine("name") = xITT.Current.Name
                        sLine("localname") = xITT.Current.LocalName
                        sLine("prefix") = xITT.Current.Prefix
                        sLine("innerxml") = xITT.Current.InnerXml
                        sLine("outerxml") = xITT.Current.OuterXml
                        sLine("baseuri") = xITT.Current.BaseURI
                        sLine("uri") = xITT.Current.NamespaceURI
                    Else
                        'additional row by row column addition
                        If sCommand.Columns.IndexOf("path." & xITT.Current.Name) < 0 Then
                            ' Column names are "path." plus the node's qualified name, so matches
                            ' with different names fill different columns and leave the others
                            ' empty.
                            sCommand.Columns.Add(New DataColumn("path." & xITT.Current.Name))
                        End If
                        sLine("path." & xITT.Current.Name) = xITT.Current.Value
                    End If
                    ' In vertical mode the node's own row is added before its attribute and child
                    ' rows, so the table reads in document order.
                    If Not lHorizontal Then
                        sCommand.Rows.Add(sLine)
                    End If

                    If xITT.Current.HasAttributes Then
                        If Not getAttributes(xITT, sCommand, sLine) Then
                            Return False
                        End If
                    End If
                    If xITT.Current.HasChildren Then
                        If Not getChildren(xITT, sCommand, lTreeInfo, sLine) Then
                            Return False
                        End If
                    End If

                    ' In horizontal mode the row is added only after attributes and children have
                    ' written their columns into it.
                    If lHorizontal Then
                        sCommand.Rows.Add(sLine)
                    End If
                    i += 1
                Loop

                dbDataset.Tables.Add(sCommand)

                ' Vertical mode counts nodes plus attributes; horizontal mode counts one row per
                ' match.
                lAffectedRecords = sCommand.Rows.Count
                If lAffectedRecords < 0 Then lAffectedRecords = 0

                '-- menentukan waktu yang diperlukan untuk perintah query
                Dim sStopTime As TimeSpan
                sStopTime = Now.Subtract(sStartTime)
                'catat lama eksekusi
                lLastTimeDuration = CInt(sStopTime.TotalMilliseconds)
                '------------------------------------------------------
                Query = True
            End If
        Catch ex As Exception
            ' Failures inside getAttributes or getChildren return False directly and keep their
            ' own message prefix; only exceptions raised here get "Query: ".
            lErrorMessage = "Query: " & ex.Message
            Return False
        End Try
    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        ' Always fails; this source is query-only.
        lErrorMessage = "Nonquery not allowed."
        Return False
    End Function
    ''' <summary>
    ''' Recursively writes every descendant of the iterator's current node. In vertical mode each
    ''' named descendant gets its own row; in horizontal mode values are written into lRow under
    ''' "value." columns. It returns False, with a "getChildren: " message, on the first failure at
    ''' any depth.
    ''' </summary>
    Private Function getChildren(ByRef myItt As Xml.XPath.XPathNodeIterator, ByRef lDataTable As DataTable, ByVal strTreeInfo As String, ByRef lRow As DataRow) As Boolean
        Try
            Dim xChild As Xml.XPath.XPathNodeIterator
            Dim i As Integer
            Dim xRow As DataRow
            With myItt
                ' XPathNodeType.All also yields text and comment nodes, which then count toward
                ' the child index.
                xChild = .Current.SelectChildren(Xml.XPath.XPathNodeType.All)
                i = 1
                Do While xChild.MoveNext
                    ' The index counts unnamed children too, so if whitespace text comes first,
                    ' the first element child can get "1.2" rather than "1.1".
                    lTreeInfo = strTreeInfo & "." & i.ToString

                    ' Children with an empty Name, such as text nodes, produce no row or column,
                    ' but they are still searched for attributes and children below.
                    If xChild.Current.Name <> "" Then
                        If lHorizontal Then
                            If lDataTable.Columns.IndexOf("value." & xChild.Current.Name) < 0 Then
                                lDataTable.Columns.Add(New DataColumn("value." & xChild.Current.Name))
                            End If
                            ' Children that share a name write to the same column, so in one match
                            ' the last such child's value is kept.
                            lRow("value." & xChild.Current.Name) = xChild.Current.Value
                        Else
                            xRow = lDataTable.NewRow
                            xRow("type") = "node"
                            xRow("path") = lTreeInfo
                            xRow("value") = xChild.Current.Value
                            xRow("name") = xChild.Current.Name
                            xRow("localname") = xChild.Current.LocalName
                            xRow("prefix") = xChild.Current.Prefix
                            xRow("innerxml") = xChild.Current.InnerXml
                            xRow("outerxml") = xChild.Current.OuterXml
                            xRow("baseuri") = xChild.Current.BaseURI
                            xRow("uri") = xChild.Current.NamespaceURI

                            lDataTable.Rows.Add(xRow)
                        End If
                    End If

                    If xChild.Current.HasAttributes Then
                        ' Attributes of descendants go into the match's row in horizontal mode,
                        ' again keyed only by name.
                        If Not getAttributes(xChild, lDataTable, lRow) Then
                            Return False
                        End If
                    End If

                    If xChild.Current.HasChildren Then
                        If Not getChildren(xChild, lDataTable, lTreeInfo, lRow) Then
                            Return False
                        End If
                    End If

                    i += 1
                Loop
            End With
            Return True
        Catch ex As Exception
            lErrorMessage = "getChildren: " & ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes each attribute of the iterator's current node, either as "attribute" rows tagged with
    ''' the current lTreeInfo, or as "path." columns in lRow. It returns False, with a
    ''' "getAttributes: " message, on failure.
    ''' </summary>
    Private Function getAttributes(ByRef myItt As Xml.XPath.XPathNodeIterator, ByRef lDataTable As DataTable, ByRef lRow As DataRow) As Boolean
        Try
            Dim xTemp As Xml.XPath.XPathNodeIterator
            Dim xRow As DataRow
            Dim xMore As Boolean
            ' Works on a clone so that moving Current onto the attributes does not move the
            ' caller's iterator off the element it is still walking.
            xTemp = myItt.Clone
            With xTemp
                xMore = .Current.MoveToFirstAttribute
                While xMore
                    If Not lHorizontal Then
                        '--------------------------------
                        xRow = lDataTable.NewRow()
                        xRow("type") = "attribute"
                        xRow("path") = lTreeInfo
                        xRow("value") = .Current.Value
                        xRow("name") = .Current.Name
                        xRow("localname") = .Current.LocalName
                        xRow("prefix") = .Current.Prefix
                        xRow("innerxml") = .Current.InnerXml
                        xRow("outerxml") = .Current.OuterXml
                        xRow("baseuri") = .Current.BaseURI
                        xRow("uri") = .Current.NamespaceURI
                        lDataTable.Rows.Add(xRow)
                    Else
                        'additional row by row column addition
                        '--------------------------------
                        If lDataTable.Columns.IndexOf("path." & .Current.Name) < 0 Then
                            lDataTable.Columns.Add(New DataColumn("path." & .Current.Name))
                        End If
                        lRow("path." & .Current.Name) = .Current.Value
                    End If

                    ' The loop ends when MoveToNextAttribute reports no further attribute; an
                    ' element without attributes never enters it, because MoveToFirstAttribute
                    ' returns False.
                    xMore = .Current.MoveToNextAttribute
                End While
            End With
            Return True
        Catch ex As Exception
            lErrorMessage = "getAttributes: " & ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns Nothing if no query has reached its XPath Select yet.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        'Result data
        'Hasil query yang berbentuk DataTable dikumpulkan dulu dalam DataSet,
        'baru kemudian method ini akan carry back hasil ke caller.
        Return dbDataset
    End Function
    Public Function RunStoredProcedure(ByVal colSPname As String, _
                                       ByVal colName() As String, _
                                       ByVal colType() As String, _
                                       ByVal colSize() As String, _
                                       ByVal colValue() As String, _
                                       ByVal colDirection() As String, _
                                       ByVal colVariable() As String) As Boolean
        ' Always fails; an XML file has no procedures to run, and the arguments are ignored.
        lErrorMessage = "Stored Procedures not allowed for XML database."
        Return False
    End Function
End Class
