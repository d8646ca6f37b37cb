' Loads one XML file and answers XPath queries over it, returning each result as a DataTable
' inside a DataSet, alongside timeout, transaction, schema and stored-procedure members. Open must
' run first. It parses the document, creates the navigator, and registers namespace prefixes that
' it finds by scanning the file's text line by line. Query then selects nodes and, through the
' recursive getChildren and getAttributes, flattens each match into a table. In vertical mode
' there is one row per node, attribute and descendant, each with a tree path. In horizontal mode
' there is one row per match, with a column per name. Error text, timing and row counts are kept
' in fields and read through properties.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports System.Xml
Imports System.Xml.XPath

''' <summary>
''' Hides the class from COM callers even if the assembly is COM-visible.
''' </summary>
<ComVisible(False)> _
Friend Class DatabaseXML

    Private xDOC As XPathDocument
    Private xNAV As XPathNavigator
    Private xITT As XPathNodeIterator
    ''' <summary>
    ''' Built in Open and passed to every Select in Query, so prefixed names in queries resolve only
    ''' after a successful Open.
    ''' </summary>
    Private xMAN As XmlNamespaceManager
    ''' <summary>
    ''' Shared by the recursion: Query and getChildren write it, and getAttributes reads it, so
    ''' attribute rows take the path of the node most recently visited.
    ''' </summary>
    Private lTreeInfo As String  ' value to preserve the tree position

    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lXMLfile As String
    Private dbDataset As DataSet
    Private lOpen As Boolean

    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean

    Private lLastTimeDuration As Integer

    Private lTransaction As Boolean
    ''' <summary>
    ''' Chooses the table layout; it is set through HorizontalOutput or by an xpath(...) directive
    ''' passed to Query.
    ''' </summary>
    Private lHorizontal As Boolean

    Public WriteOnly Property HorizontalOutput() As Boolean
        Set(value As Boolean)
            lHorizontal = value
        End Set
    End Property

    ''' <summary>
    ''' Milliseconds measured by the last Open or Query that ran; both reset it to 0 first, so a
    ''' call that fails leaves 0.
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
    ''' In vertical mode this counts attribute and descendant rows too, not only the matched nodes.
    ''' </summary>
    Public ReadOnly Property AffectedRecords() As Integer
        Get
            Return (lAffectedRecords)
        End Get
    End Property

    ''' <summary>
    ''' Never cleared, so its text is meaningful only right after a call has returned False.
    ''' </summary>
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return (lErrorMessage)
        End Get
    End Property

    ''' <summary>
    ''' Returns a new empty table on every call.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return (New DataTable)
        End Get
    End Property

    ''' <summary>
    ''' tableName is not read; the result is always a new empty table.
    ''' </summary>
    Public ReadOnly Property SchemaColumns(Optional tableName As String = "") As DataTable
        Get
            Return (New DataTable)
        End Get
    End Property

    ''' <summary>
    ''' Used by Open both in XmlReader.Create and in File.ReadAllLines, so it must name a file that
    ''' can also be read as plain text.
    ''' </summary>
    Public WriteOnly Property XMLfile() As String
        Set(value As String)
            lXMLfile = value
        End Set
    End Property

    Public ReadOnly Property isOpen() As Boolean
        Get
            Return (lOpen)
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

    Public Sub BeginTransaction()
        Try
            '############################### Start Database calls ##############################################
            lTransaction = True

            '############################### End Database calls ################################################

        Catch e As Exception
            lErrorMessage = e.Message
            lTransaction = False
        End Try
    End Sub

    ''' <summary>
    ''' The flag is cleared after the Try block, whether or not it raised.
    ''' </summary>
    Public Sub CommitTransaction()
        Try
            '############################### Start Database calls ##############################################

            '############################### End Database calls ################################################
        Catch e As Exception
            lErrorMessage = e.Message
        End Try

        lTransaction = False
    End Sub

    Public Sub RollbackTransaction()
        Try
            '############################### Start Database calls ##############################################

            '############################### End Database calls ################################################
        Catch e As Exception
            lErrorMessage = e.Message
        End Try

        lTransaction = False
    End Sub

    ''' <summary>
    ''' Parses the file, prepares the navigator and namespace manager, and times the whole step;
    ''' returns False with ErrorMessage set on any failure.
    ''' </summary>
    Public Function Open() As Boolean
        Dim lPreTime As DateTime
        Dim lPostTime As DateTime
        Dim xlinestr As String
        Dim i As Integer
        Dim xlines() As String

        Try
            '############################### Start Database calls ##############################################
            lTransaction = False

            lLastTimeDuration = 0
            lPreTime = Now

            ' DTDs are ignored and no resolver is set, so no external entity or schema is fetched
            ' while parsing.
            Using lReader As XmlReader = XmlReader.Create(lXMLfile, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Ignore, .XmlResolver = Nothing})
                xDOC = New XPathDocument(lReader)
            End Using
            xNAV = xDOC.CreateNavigator
            xMAN = New XmlNamespaceManager(xNAV.NameTable)

            ' The prefixes come from this plain-text pass, not from the parsed document, so only
            ' declarations written as xmlns:prefix="uri" with double quotes are registered.
            xlines = File.ReadAllLines(lXMLfile)

            For i = 0 To xlines.Length - 1
                xlinestr = xlines(i)
                ' A line that begins with an xmlns: declaration is bound to its own prefix and also
                ' to the fixed prefix "sp". The declaration is then cut from the line so the loop
                ' below does not register it a second time.
                If Regex.IsMatch(xlinestr, "^xmlns:.+=.*$", RegexOptions.IgnoreCase) Then
                    ' For the line xmlns:a="urn:x" other="1", this yields urn:x, and the next
                    ' replace yields prefix a.
                    Dim lLineNamespace As String = Regex.Replace(xlinestr, "^xmlns:[^\s=]+\s*=\s*""([^""]*)"".*$", "$1", RegexOptions.IgnoreCase)
                    xMAN.AddNamespace("sp", lLineNamespace)
                    xMAN.AddNamespace(Regex.Replace(xlinestr, "^xmlns:([^\s=]+)\s*=.*$", "$1", RegexOptions.IgnoreCase), lLineNamespace)
                    LogMessage("XML namespace added: " & Regex.Replace(xlinestr, ":(.+)=(.*)", ":$1"), modCommonAll.LogMessageEnum.eNormal, gAutoLog)
                    xlinestr = Regex.Replace(xlinestr, "^xmlns:[^=]+=\s*""[^""]*""", "")
                End If

                ' Example: for <root xmlns:a="urn:x" xmlns:b="urn:y">, the first pass registers
                ' a=urn:x, cuts it, and the second pass registers b=urn:y.
                If xlinestr.Contains("xmlns:") Then
                    Do While xlinestr.Contains("xmlns:")
                        If Regex.IsMatch(xlinestr, "xmlns:[^\s=]+\s*=\s*""[^""]*""") Then
                            ' The lazy .*? makes both this replace and the next one pick the first
                            ' declaration left on the line.
                            Dim lPrefix As String = Regex.Replace(xlinestr, "^.*?xmlns:([^\s=]+)\s*=\s*""([^""]*)"".*$", "$1")
                            Dim lNamespace As String = Regex.Replace(xlinestr, "^.*?xmlns:([^\s=]+)\s*=\s*""([^""]*)"".*$", "$2")
                            xMAN.AddNamespace(lPrefix, lNamespace)
                            LogMessage("XML namespace added: " & lPrefix & " = " & lNamespace, modCommonAll.LogMessageEnum.eNormal, gAutoLog)
                            ' Removes only that first declaration and keeps the text before it, so
                            ' each pass reaches the next one.
                            xlinestr = Regex.Replace(xlinestr, "^(.*?)xmlns:[^\s=]+\s*=\s*""[^""]*""", "$1")
                        Else
                            ' Without this exit the loop would never end, since a line with xmlns:
                            ' but no double-quoted declaration would never change.
                            Exit Do
                        End If
                    Loop
                End If
            Next

            lPostTime = Now
            '############################### End Database calls ################################################

            Dim lsDuration As TimeSpan = lPostTime.Subtract(lPreTime)
            ' Example: 1 min 2.5 s gives 62500 ms; hours are included.
            lLastTimeDuration = CInt(lsDuration.TotalMilliseconds)

        Catch e As Exception
            ' A missing file or malformed XML lands here and leaves isOpen False.
            lErrorMessage = "XML open failed: " & e.Message
            lOpen = False
            Return (False)
        End Try

        lOpen = True
        Return (True)
    End Function

    ''' <summary>
    ''' Runs an XPath selection, or handles an xpath(...) layout directive, and stores the result
    ''' table in a new DataSet for ReadDataset.
    ''' </summary>
    Public Function Query(sqlQuery As String) As Boolean
        Dim lPreTime As DateTime
        Dim lTable As DataTable
        Dim lTreeChildNum As Integer
        Dim lTempRow As DataRow

        Try
            ' The lookahead requires "(" right after the keyword: "  XPath(h)" is a directive, but
            ' "xpath (h)" is run as a normal query.
            If Regex.IsMatch(sqlQuery, "^(\s*|^)[xX][pP][aA][tT][hH](?=\()") Then
                Select Case Regex.Replace(sqlQuery, "^(\s*|^)[xX][pP][aA][tT][hH]\((.*)\)\s*$", "$2").ToLower
                    Case "horizontal", "h"
                        lHorizontal = True
                    Case "vertical", "v"
                        lHorizontal = False
                    Case Else
                        ' Any other argument, such as xpath(x), falls back to vertical.
                        lHorizontal = False
                End Select
                LogMessage("XML horizontal output: " & lHorizontal.ToString, modCommonAll.LogMessageEnum.eNormal, gAutoLog)
                ' A directive runs no selection and leaves the previous DataSet, counts and
                ' duration as they were.
                Return (True)
            End If

            lLastTimeDuration = 0
            lPreTime = Now
            lIsNonquery = False
            lAffectedRecords = 0

            ' Matches are numbered from 1, and this number starts each dbPath: the third match
            ' gives 3, and its second child gives 3/2.
            lTreeChildNum = 1

            ' A prefix that Open did not register makes Select throw; the Catch below turns that
            ' into ErrorMessage.
            xITT = xNAV.Select(sqlQuery, xMAN)

            ' Start by preparing columns and tables
            dbDataset = New DataSet
            lTable = New DataTable

            ' Vertical mode uses these ten fixed columns; horizontal columns are added on demand
            ' as NS_ plus a node name.
            If Not lHorizontal Then
                lTable.Columns.Add(New DataColumn("dbSource"))
                lTable.Columns.Add(New DataColumn("dbPath"))
                lTable.Columns.Add(New DataColumn("NameLocal"))
                lTable.Columns.Add(New DataColumn("NameSpace"))
                lTable.Columns.Add(New DataColumn("namerawLN"))
                lTable.Columns.Add(New DataColumn("regprefix"))
                lTable.Columns.Add(New DataColumn("rawinner"))
                lTable.Columns.Add(New DataColumn("rawouter"))
                lTable.Columns.Add(New DataColumn("r_bsURI"))
                lTable.Columns.Add(New DataColumn("r_nsURI"))
            End If

            ' get the information from the query until we completely retrieved it
            Do While xITT.MoveNext

                lTreeInfo = lTreeChildNum.ToString
                lTempRow = lTable.NewRow
                If Not lHorizontal Then
                    lTempRow("dbSource") = "N/A"
                    lTempRow("dbPath") = lTreeInfo
                    ' For an element this string value is the concatenated text of all its
                    ' descendants.
                    lTempRow("NameLocal") = xITT.Current.Value
                    lTempRow("NameSpace") = xITT.Current.Name
                    lTempRow("namerawLN") = xITT.Current.LocalName
                    lTempRow("regprefix") = xITT.Current.Prefix
                    lTempRow("rawinner") = xITT.Current.InnerXml
                    lTempRow("rawouter") = xITT.Current.OuterXml
                    lTempRow("r_bsURI") = xITT.Current.BaseURI
                    lTempRow("r_nsURI") = xITT.Current.NamespaceURI
                    ' end of information row
                Else
                    ' The first node with a given name creates its column, and later matches reuse
                    ' it, so values from different matches line up.
                    If lTable.Columns.IndexOf("NS_" & xITT.Current.Name) < 0 Then
                        lTable.Columns.Add(New DataColumn("NS_" & xITT.Current.Name))
                    End If
                    lTempRow("NS_" & xITT.Current.Name) = xITT.Current.Value
                End If

                If Not lHorizontal Then
                    ' The match row goes in before its attribute and child rows, so those follow
                    ' it in the table.
                    lTable.Rows.Add(lTempRow)
                End If

                If xITT.Current.HasAttributes Then
                    If Not getAttributes(xITT, lTable, lTempRow) Then GoTo exitError
                End If

                If xITT.Current.HasChildren Then
                    ' The match's path is passed as the parent path; getChildren appends /1, /2
                    ' and so on for each child.
                    If Not getChildren(xITT, lTable, lTreeInfo, lTempRow) Then GoTo exitError
                End If

                If lHorizontal Then
                    ' In horizontal mode the row is added only after its attributes and
                    ' descendants have filled its cells.
                    lTable.Rows.Add(lTempRow)
                End If

                lTreeChildNum = lTreeChildNum + 1
            Loop

            dbDataset.Tables.Add(lTable)

            lAffectedRecords = lTable.Rows.Count
            If lAffectedRecords < 0 Then lAffectedRecords = 0

            ' CInt rounds the milliseconds, so a query taking 0.4 ms reports 0.
            Dim lsDuration As TimeSpan = Now.Subtract(lPreTime)
            lLastTimeDuration = CInt(lsDuration.TotalMilliseconds)

            Return (True)
        Catch e As Exception
            lErrorMessage = "XML query failed: " & e.Message
            Return (False)
        End Try
' Reached when a helper returned False; that helper has already set ErrorMessage.
exitError:
        Return (False)

    End Function

    ''' <summary>
    ''' Always fails and sets ErrorMessage; the parameter is not read.
    ''' </summary>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean

        lErrorMessage = "XML not yet supported"
        Return (False)
    End Function

    ''' <summary>
    ''' Walks every child of the iterator's current node depth-first, adding rows in vertical mode
    ''' or filling lRow in horizontal mode, and recurses into children that have children.
    ''' </summary>
    Private Function getChildren(ByRef myItt As XPathNodeIterator, ByRef lDataTable As DataTable, ByVal strTreeInfo As String, ByRef lRow As DataRow) As Boolean
        Dim lchildcontrolitt As XPathNodeIterator
        Dim lcount As Integer
        Dim lTempRow As DataRow

        ' assume the node has children, because otherwise this function wouldn't be launched

        Try
            lchildcontrolitt = myItt.Current.SelectChildren(XPathNodeType.All) 'XPathNodeType.All returns all children, including text, whitespace, and comments
            lcount = 1
            Do While lchildcontrolitt.MoveNext
                ' Stored in the shared field so the getAttributes call next labels this child's
                ' attribute rows with its path.
                lTreeInfo = strTreeInfo & "/" & lcount.ToString

                If lchildcontrolitt.Current.HasAttributes Then
                    ' In horizontal mode a child's attributes are written into the match row lRow,
                    ' not a row of their own.
                    If Not getAttributes(lchildcontrolitt, lDataTable, lRow) Then
                        Return (False)
                    End If
                End If

                If lchildcontrolitt.Current.Name <> "" Then
                    If lHorizontal Then
                        If lDataTable.Columns.IndexOf("NS_" & lchildcontrolitt.Current.Name) < 0 Then
                            lDataTable.Columns.Add(New DataColumn("NS_" & lchildcontrolitt.Current.Name))
                        End If
                        ' Every descendant writes into the one match row, so a later descendant
                        ' with the same name overwrites an earlier value.
                        lRow("NS_" & lchildcontrolitt.Current.Name) = lchildcontrolitt.Current.Value

                    Else
                        lTempRow = lDataTable.NewRow

                        '#############################################################################################
                        lTempRow("dbSource") = "N/A"

                        lTempRow("dbPath") = lTreeInfo
                        lTempRow("NameLocal") = (lchildcontrolitt.Current.Value)
                        lTempRow("NameSpace") = (lchildcontrolitt.Current.Name)
                        lTempRow("namerawLN") = lchildcontrolitt.Current.LocalName
                        lTempRow("regprefix") = lchildcontrolitt.Current.Prefix
                        lTempRow("rawinner") = lchildcontrolitt.Current.InnerXml
                        lTempRow("rawouter") = lchildcontrolitt.Current.OuterXml
                        lTempRow("r_bsURI") = lchildcontrolitt.Current.BaseURI
                        lTempRow("r_nsURI") = lchildcontrolitt.Current.NamespaceURI
                        ' end of information row
                        lDataTable.Rows.Add(lTempRow)
                    End If
                End If

                If lchildcontrolitt.Current.HasChildren Then
                    ' lRow is passed down unchanged, so all levels of the recursion write into the
                    ' same horizontal row.
                    If Not getChildren(lchildcontrolitt, lDataTable, lTreeInfo, lRow) Then
                        Return (False)
                    End If
                End If
                ' Text, whitespace and comment nodes have an empty Name and add no row, but they
                ' still advance the counter, so path numbers count every child node.
                lcount = lcount + 1
            Loop
        Catch e As Exception
            lErrorMessage = "XML child read failed: " & e.Message
            Return (False)
        End Try

        Return (True)
    End Function
    '##################################################################################################################################
    Private Function getAttributes(ByRef myItt As XPathNodeIterator, ByRef lDataTable As DataTable, ByRef lRow As DataRow) As Boolean
        Dim lTempRow As DataRow

        ' retrieve attributes for a table
        Try
            ' The walk runs on a clone, because the caller reads HasChildren from its own Current
            ' right after this, and that navigator must stay on the element.
            Dim lattitt As XPathNodeIterator = myItt.Clone
            Dim lHasMore As Boolean

            ' False when the node has no attributes, in which case nothing is added; namespace
            ' declarations are not visited as attributes.
            lHasMore = lattitt.Current.MoveToFirstAttribute()
            Do While lHasMore
                If lHorizontal Then
                    '########### Start add another attribute child row ##########################################################
                    If lDataTable.Columns.IndexOf("NS_" & lattitt.Current.Name) < 0 Then
                        lDataTable.Columns.Add(New DataColumn("NS_" & lattitt.Current.Name))
                    End If
                    lRow("NS_" & lattitt.Current.Name) = lattitt.Current.Value
                    ' Jumps past the vertical-row code to the move to the next attribute.
                    GoTo skip
                End If

                ' add an attribute row and copy the text back
                lTempRow = lDataTable.NewRow
                '#############################################################################################
                lTempRow("dbSource") = "N/A"

                ' This is the path of the node that owns these attributes, set just before the
                ' call.
                lTempRow("dbPath") = lTreeInfo
                lTempRow("NameLocal") = (lattitt.Current.Value)
                lTempRow("NameSpace") = (lattitt.Current.Name)
                lTempRow("namerawLN") = lattitt.Current.LocalName
                lTempRow("regprefix") = lattitt.Current.Prefix
                lTempRow("rawinner") = lattitt.Current.InnerXml
                lTempRow("rawouter") = lattitt.Current.OuterXml
                lTempRow("r_bsURI") = lattitt.Current.BaseURI
                lTempRow("r_nsURI") = lattitt.Current.NamespaceURI

                lDataTable.Rows.Add(lTempRow)

skip:
                ' do we have more attributes?
                lHasMore = lattitt.Current.MoveToNextAttribute
            Loop

            Return (True)
        Catch e As Exception
            lErrorMessage = "XML attribute read failed: " & e.Message
            Return (False)
        End Try
    End Function


    ''' <summary>
    ''' Holds Nothing before the first selection; after a failed one it may hold a set with no
    ''' table, since the table is added only at the end of Query.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        Return (dbDataset)

    End Function

    ''' <summary>
    ''' Always fails and sets ErrorMessage; none of the arguments are read.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean

        lErrorMessage = "XML not yet supported"
        Return (False)
    End Function


End Class
