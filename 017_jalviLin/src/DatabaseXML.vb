' Exposes an XML file through a database-like interface. Open parses the file into an
' XPathDocument and scans its raw text for namespace prefixes. Query then runs an XPath expression
' with those prefixes and flattens the matched nodes, their attributes and their descendants into
' one DataTable, which ReadDataset returns. Query also accepts output-mode commands that switch
' between one row per node (vertical) and one row per matched node with a column per name
' (horizontal). Open must succeed before Query, because Query reads the navigator and namespace
' manager that Open builds. Failures return False and leave the cause in ErrorMessage.
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.Xml
Imports System.Xml.XPath
Imports System.Runtime.InteropServices
''' <summary>
''' ComVisible(False) keeps this class hidden from COM clients even if the assembly is COM-visible.
''' </summary>
<ComVisible(False)> Friend Class DatabaseXML

#Region "XML Navigation"
    ' xml declarations
    Private xDOC As XPathDocument
    ''' <summary>
    ''' Built by Open and read by every Query; Nothing until Open has succeeded, so a Query before
    ''' that lands in Query's Catch.
    ''' </summary>
    Private xNAV As XPathNavigator
    ''' <summary>
    ''' Holds the node set of the last XPath query; the recursive helpers receive it and step
    ''' through the current node from it.
    ''' </summary>
    Private xITT As XPathNodeIterator
    ''' <summary>
    ''' Carries the prefixes Open registered, so prefixed names in XPath expressions resolve; a
    ''' prefix not registered here makes Select throw.
    ''' </summary>
    Private xMAN As XmlNamespaceManager


#End Region

#Region "Internal Variables"
    ' internal variables
    Private lTreeInfo As String
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lXMLfile As String
    ''' <summary>
    ''' Replaced by each XPath query; output-mode commands leave it untouched.
    ''' </summary>
    Private dbDataset As DataSet
#End Region

#Region "Other class variables"
    ' other class variables
    Private lOpen As Boolean
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean
    ''' <summary>
    ''' Chooses the row layout in Query, getChildren and getAttributes; set through HorizontalOutput
    ''' or by a Query output-mode command.
    ''' </summary>
    Private lHorizontal As Boolean

#End Region
    Public WriteOnly Property HorizontalOutput As Boolean
        Set(value As Boolean)
            lHorizontal = value
        End Set
    End Property
    Public ReadOnly Property LastDuration As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property
    Public ReadOnly Property isNonQuery As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property
    Public ReadOnly Property AffectedRecords As Integer
        Get
            Return lAffectedRecords
        End Get

    End Property
    Public ReadOnly Property ErrorMessage As String
        Get
            Return lErrorMessage
        End Get
    End Property
    ''' <summary>
    ''' Each call returns a new, empty table with no columns.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return New DataTable
        End Get

    End Property
    ''' <summary>
    ''' The tableName argument is ignored and an empty table is returned.
    ''' </summary>
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            Return New DataTable
        End Get
    End Property


    Public WriteOnly Property XMLfile() As String
        Set(ByVal Value As String)
            lXMLfile = Value
        End Set
    End Property
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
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
    ''' The transaction members only set or clear lTreeInfo's neighbour flag lTransaction; Open also
    ''' clears it.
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
    ''' On failure the Catch sets isOpen False, so a failed reopen also closes a previously opened
    ''' file.
    ''' </summary>
    Public Function Open(Optional ByVal bSilent As Boolean = False) As Boolean
        Try
            lTransaction = False

            Dim dTime As DateTime
            Dim lLINE As String
            Dim lnum As Integer
            Dim lLines() As String
            Dim sPrefix As String
            Dim sNamespace As String
            Dim bRootFound As Boolean = False


            lLastTimeDuration = 0
            dTime = Now

            ' external entities are not resolved
            Dim xSettings As New XmlReaderSettings
            ' Parse lets files with a DOCTYPE load, since the reader's default setting rejects
            ' them with an exception.
            xSettings.DtdProcessing = DtdProcessing.Parse
            xSettings.XmlResolver = Nothing
            Using xReader As XmlReader = XmlReader.Create(lXMLfile, xSettings)
                xDOC = New XPathDocument(xReader)
            End Using
            ' The navigator's NameTable is shared with the manager, so prefixes added here match
            ' names in the parsed tree.
            xNAV = xDOC.CreateNavigator
            xMAN = New XmlNamespaceManager(xNAV.NameTable)

            ' reading lines to search for namespaces
            lLines = File.ReadAllLines(lXMLfile)
            ' The file is read a second time as plain text because XPath needs every prefix
            ' registered explicitly, and the lines are scanned for declarations. Prefixes declared
            ' on nested elements are registered the same as root ones.
            For lnum = 0 To lLines.Length - 1
                lLINE = lLines(lnum)
                ' get namespaces
                If Not bRootFound AndAlso Regex.IsMatch(lLINE, "<w(p|[a-z]*):[a-z].*", RegexOptions.IgnoreCase) Then
                    xMAN.AddNamespace(cString.sToken, Regex.Replace(lLINE, cString.sToken & "(p|[a-z]*)=|""|>", ""))
                    bRootFound = True
                    If bSilent = False Then
                        modCommon.LogMessage("XML root element: " & Regex.Replace(lLINE, "<|>", ""), modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog, False)
                    End If
                    ' Drops the leading tag name from that line, so the xmlns scan below sees only
                    ' the attributes that follow it.
                    lLINE = Regex.Replace(lLINE, "^ *<[^ >]*", "")
                End If
                ' reading further namespace declarations
                If lLINE.Contains("xmlns:") Then
                    ' Each pass removes the first "xmlns:" (see the Replace at the end of the
                    ' pass), so the loop runs once per occurrence. For <r xmlns:a="u1"
                    ' xmlns:b="u2">, pass 1 adds a=u1, the line becomes <r a="u1" xmlns:b="u2">,
                    ' and pass 2 adds b=u2.
                    Do While lLINE.Contains("xmlns:")
                        If Regex.IsMatch(lLINE, "xmlns:") Then
                            sPrefix = Regex.Replace(lLINE, "^.*?xmlns:([^=]*)=.*$", "$1")
                            ' Only double-quoted values match; otherwise Replace returns the line
                            ' unchanged and the whole line is registered.
                            sNamespace = Regex.Replace(lLINE, "^.*?xmlns:[^=]*=""([^""]*)"".*$", "$1")
                            xMAN.AddNamespace(sPrefix, sNamespace)
                            If bSilent = False Then
                                modCommon.LogMessage("XML namespace added: " & sPrefix & " = " & sNamespace, modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog, False)
                            End If
                            lLINE = Regex.Replace(lLINE, "^(.*?)xmlns:", "$1")
                        End If
                    Loop
                End If
            Next

            ' computing duration
            Dim elapsed As TimeSpan
            ' CInt throws on values above Integer.MaxValue, about 24.8 days in milliseconds; the
            ' Catch turns that into a failed Open.
            elapsed = Now.Subtract(dTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(elapsed.TotalMilliseconds)

        Catch ex As Exception
            lErrorMessage = "ERROR opening XML file: " & ex.Message
            lOpen = False
            Return False
        End Try

        ' Reached only after a successful parse and scan. On failure, isOpen is False and
        ' ErrorMessage holds the cause.
        lOpen = True
        Return True
    End Function
    ''' <summary>
    ''' Dispatches on cXML.xSELECT. Text that does not match it is run as an XPath expression. Text
    ''' that matches it is treated as an output-mode command, which only switches lHorizontal and
    ''' returns True.
    ''' </summary>
    Public Function Query(sqlQuery As String) As Boolean

        Try
            ' normal query procedure
            If Not Regex.IsMatch(sqlQuery, cXML.xSELECT) Then
                Dim dData As DataTable
                Dim lTreeCounter As Integer
                Dim lRow As DataRow
                Dim dTime As DateTime

                lLastTimeDuration = 0
                dTime = Now

                ' Reset before selecting. If a helper fails, Query returns False with
                ' AffectedRecords 0 and LastDuration 0, and the helper's message is in
                ' ErrorMessage.
                lIsNonquery = False
                lAffectedRecords = 0
                lTreeCounter = 1

                ' selecting all nodes from base xpath
                xITT = xNAV.Select(sqlQuery, xMAN)

                ' init dataset
                dbDataset = New DataSet
                dData = New DataTable("DataResult") ' add data table
                ' horizontal adds columns by xname
                If lHorizontal Then
                Else
                    dData.Columns.Add(New DataColumn(cString.cNode))
                    dData.Columns.Add(New DataColumn(cString.cTreeInfo))
                    dData.Columns.Add(New DataColumn(cString.cName))
                    dData.Columns.Add(New DataColumn(cString.cLocalName))
                    dData.Columns.Add(New DataColumn(cString.cPrefix))

                    dData.Columns.Add(New DataColumn(cString.cValue))
                    dData.Columns.Add(New DataColumn(cString.cInnerXml))
                    dData.Columns.Add(New DataColumn(cString.cOuterXml))
                    dData.Columns.Add(New DataColumn(cString.cBaseURI))

                    dData.Columns.Add(New DataColumn(cString.cNameSpace))
                End If

                ' iterating in the data
                Do While xITT.MoveNext
                    ' The matched node's tree path is its 1-based position in the result set. The
                    ' shared field is set here because getAttributes reads it for attribute rows.
                    lTreeInfo = lTreeCounter.ToString
                    lRow = dData.NewRow
                    If lHorizontal Then
                        ' horizontal reading
                        If dData.Columns.IndexOf(cString.sToken & xITT.Current.Name) < 0 Then
                            dData.Columns.Add(New DataColumn(cString.sToken & xITT.Current.Name))
                        End If
                        ' The Value of an element is the concatenated text of all its descendants.
                        lRow(cString.sToken & xITT.Current.Name) = xITT.Current.Value
                    Else
                        ' adding standard row fields
                        lRow(cString.cNode) = cString.cNodeType
                        lRow(cString.cTreeInfo) = lTreeInfo

                        ' extracting standards from Nav
                        lRow(cString.cValue) = xITT.Current.Value
                        lRow(cString.cName) = xITT.Current.Name
                        lRow(cString.cLocalName) = xITT.Current.LocalName
                        lRow(cString.cPrefix) = xITT.Current.Prefix
                        lRow(cString.cInnerXml) = xITT.Current.InnerXml
                        lRow(cString.cOuterXml) = xITT.Current.OuterXml
                        lRow(cString.cBaseURI) = xITT.Current.BaseURI
                        lRow(cString.cNameSpace) = xITT.Current.NamespaceURI
                    End If

                    ' Vertical adds the row now so it precedes its attribute and descendant rows.
                    ' Horizontal waits until the helpers have filled this same row and created its
                    ' columns.
                    If lHorizontal Then
                    Else
                        dData.Rows.Add(lRow)
                    End If
                    ' evaluate its attributes and children
                    If xITT.Current.HasAttributes Then
                        If getAttributes(xITT, dData, lRow) = False Then Return False
                    End If
                    If xITT.Current.HasChildren Then
                        If getChildren(xITT, dData, lTreeInfo, lRow) = False Then Return False
                    End If
                    ' reads all data in a single row
                    If lHorizontal Then
                        dData.Rows.Add(lRow)
                    End If
                    ' Vertical example: a matched <a x="1" y="2"><b>t</b></a> yields 4 rows (a, x,
                    ' y, b); the text node t has no name and gets no row. Horizontal yields 1 row.
                    lTreeCounter = lTreeCounter + 1
                Loop
                dbDataset.Tables.Add(dData)

                ' counting affected records
                lAffectedRecords = dData.Rows.Count
                If lAffectedRecords < 0 Then lAffectedRecords = 0

                Dim elapsed As TimeSpan
                elapsed = Now.Subtract(dTime)
                lLastTimeDuration = CInt(elapsed.TotalMilliseconds)

            Else
                ' output mode command
                Dim sCommand As String
                ' All spaces are removed and the text is lower-cased before comparing, so spacing
                ' and case do not matter.
                sCommand = Regex.Replace(sqlQuery, " *", "").ToLower
                Select Case sCommand

                    Case cXML.XMLrow, cString.sSlash & cXML.XMLrow
                        lHorizontal = True
                    Case cXML.XMLDoc, cString.sSlash & cXML.XMLDoc
                        lHorizontal = False
                    ' An unrecognised command falls back to vertical output without an error.
                    Case Else
                        lHorizontal = False
                End Select
                modCommon.LogMessage("XML horizontal output: " & lHorizontal.ToString, modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog, False)
            End If

        Catch ex As Exception
            lErrorMessage = "ERROR: " & ex.Message
            Return False
        End Try
        Return True
    End Function

    Public Function XMLoutput(XMLfile As String) As Boolean
        ' dummy code
        lErrorMessage = "Not ready"
        Return False

    End Function

    ''' <summary>
    ''' Walks the subtree depth-first, adding rows or columns in document order and recursing with
    ''' the child's path as the new prefix. In horizontal mode every descendant writes into the
    ''' caller's single row, so when a name repeats, the last one in document order wins.
    ''' </summary>
    Private Function getChildren(ByRef myItt As XPathNodeIterator, ByRef lDataTable As DataTable, strTreeInfo As String, ByRef lRow As DataRow) As Boolean

        Try
            Dim myItt2 As XPathNodeIterator
            Dim lTreeItem As Integer
            ' All includes text, whitespace and comment nodes, and each of them uses up a position
            ' in lTreeItem.
            myItt2 = myItt.Current.SelectChildren(XPathNodeType.All)

            lTreeItem = 1
            Do While myItt2.MoveNext
                ' Example: the third child of matched node 2 gets "2" & cString.sToken & "3". In
                ' <a>text<b/></a>, b is child 2 because the text node took 1.
                lTreeInfo = strTreeInfo & cString.sToken & lTreeItem.ToString
                ' Attributes are handled before the child's own row, so in vertical mode they come
                ' before it.
                If myItt2.Current.HasAttributes Then
                    If getAttributes(myItt2, lDataTable, lRow) = False Then Return False
                End If
                ' Nodes with an empty Name, such as text nodes, get no row or column.
                If myItt2.Current.Name = "" Then
                ElseIf lHorizontal Then
                    If Not lDataTable.Columns.IndexOf(cString.sToken & myItt2.Current.Name) >= 0 Then
                        lDataTable.Columns.Add(New DataColumn(cString.sToken & myItt2.Current.Name))
                    End If
                    lRow.Item(cString.sToken & myItt2.Current.Name) = myItt2.Current.Value
                Else
                    Dim nRow As DataRow
                    nRow = lDataTable.NewRow
                    nRow.Item(cString.cNode) = cString.cNodeType
                    nRow.Item(cString.cTreeInfo) = lTreeInfo
                    nRow.Item(cString.cValue) = myItt2.Current.Value
                    nRow.Item(cString.cName) = myItt2.Current.Name
                    nRow.Item(cString.cLocalName) = myItt2.Current.LocalName
                    nRow.Item(cString.cPrefix) = myItt2.Current.Prefix

                    nRow.Item(cString.cInnerXml) = myItt2.Current.InnerXml
                    nRow.Item(cString.cOuterXml) = myItt2.Current.OuterXml
                    nRow.Item(cString.cBaseURI) = myItt2.Current.BaseURI
                    nRow.Item(cString.cNameSpace) = myItt2.Current.NamespaceURI

                    lDataTable.Rows.Add(nRow)
                End If
                If myItt2.Current.HasChildren Then
                    ' Passes the child's path so the grandchildren extend it. lTreeInfo is
                    ' overwritten meanwhile, which is why the next sibling sets it again at the
                    ' top of the loop.
                    If getChildren(myItt2, lDataTable, lTreeInfo, lRow) = False Then Return False
                End If
                lTreeItem = lTreeItem + 1
            Loop

        Catch ex As Exception
            lErrorMessage = "ERROR getting children: " & ex.Message
            Return False
        End Try
        Return True

    End Function

    ''' <summary>
    ''' In horizontal mode each attribute becomes a column in the owner's row. In vertical mode each
    ''' attribute becomes its own row with the owner's tree path.
    ''' </summary>
    Private Function getAttributes(ByRef myItt As XPathNodeIterator, ByRef lDataTable As DataTable, ByRef lRow As DataRow) As Boolean

        Try
            ' getting attributes from
            Dim myItt2 As XPathNodeIterator
            Dim lCounter As Integer
            Dim aRow As DataRow
            Dim lMove As Boolean

            ' Moving to attributes repositions the navigator. The clone leaves the caller's
            ' iterator on the element, whose HasChildren and Name are read after this returns.
            myItt2 = myItt.Clone

            lCounter = 0
            ' moving to first
            lMove = myItt2.Current.MoveToFirstAttribute
            ' while moving
            Do While lMove
                If lHorizontal Then
                    '   	columns
                    If Not lDataTable.Columns.IndexOf(cString.sToken & myItt2.Current.Name) >= 0 Then
                        lDataTable.Columns.Add(New DataColumn(cString.sToken & myItt2.Current.Name))
                    End If
                    ' adding 
                    lRow.Item(cString.sToken & myItt2.Current.Name) = myItt2.Current.Value

                Else ' add multiple rows

                    aRow = lDataTable.NewRow
                    aRow.Item(cString.cNode) = cString.cNodeType
                    ' lTreeInfo still holds the owning element's path as set by the caller, so
                    ' attribute rows share it.
                    aRow.Item(cString.cTreeInfo) = lTreeInfo
                    aRow.Item(cString.cValue) = myItt2.Current.Value
                    aRow.Item(cString.cName) = myItt2.Current.Name
                    aRow.Item(cString.cLocalName) = myItt2.Current.LocalName
                    aRow.Item(cString.cPrefix) = myItt2.Current.Prefix

                    aRow.Item(cString.cInnerXml) = myItt2.Current.InnerXml
                    aRow.Item(cString.cOuterXml) = myItt2.Current.OuterXml
                    aRow.Item(cString.cBaseURI) = myItt2.Current.BaseURI
                    aRow.Item(cString.cNameSpace) = myItt2.Current.NamespaceURI

                    lDataTable.Rows.Add(aRow)
                End If
                ' MOVE TO NEXT
                lMove = myItt2.Current.MoveToNextAttribute
            Loop

        Catch ex As Exception
            lErrorMessage = "ERROR getting children: " & ex.Message
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Nothing until the first XPath query; after that, the DataSet from the most recent XPath
    ''' query.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function

    ''' <summary>
    ''' Always returns False and sets ErrorMessage; none of the arguments are read.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        ' dummy
        lErrorMessage = "XML databases does not supports stored procedure"
        Return False
    End Function

End Class
