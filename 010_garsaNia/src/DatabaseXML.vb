Option Explicit On
Option Strict On
Imports System.Xml
Imports System.Xml.XPath
Imports System.Text.RegularExpressions
Imports System.Data.OleDb
Imports System.IO


<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseXML

    'Private Member Variables
#Region "Private member variables"

    'XML variables
    Private xDOC As XPathDocument
    Private xNAV As XPathNavigator
    Private xITT As XPathNodeIterator
    Private xMAN As XmlNamespaceManager

    Private lTreeInfo As String


    'filled when connection is open
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    Private lXMLfile As String

    'filled when Query is called
    Private dbDataset As DataSet
    Private lOpen As Boolean

    'Used to store error messages
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean  'Whether we are in a transaction or not.
    Private lHorizontal As Boolean

#End Region


    'if you set horizontal output
    Public WriteOnly Property HorizontalOutput() As Boolean
        Set(ByVal value As Boolean)
            lHorizontal = value
        End Set
    End Property

    'Property containing the # of milliseconds it took to fetch the data
    Public ReadOnly Property LastDuration() As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property

    'Did the last query return a record set or not.
    Public ReadOnly Property isNonQuery() As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property

    'How many records the last query returned
    Public ReadOnly Property AffectedRecords() As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property

    'Return any error messages that have occured in the object
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    'Schema information is not available for XML files
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' Each call returns a new table with no columns and no rows.
            Dim lDatatable As New DataTable

            Return lDatatable

        End Get
    End Property

    'Schema information is not available for XML files
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            Dim lDatatable As New DataTable

            Return lDatatable

        End Get
    End Property

    'Which XML file you want to work with
    Public WriteOnly Property XMLfile() As String
        Set(ByVal value As String)
            lXMLfile = value
        End Set
    End Property

    'Returns if the file has been opened
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property

    'Set the connection timeout (in seconds, per MS spec)
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    'Set the Query timeout (in seconds, per MS spec)
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property


#Region "Database functions"

#Region "Transaction Functions"
    'start a transaction
    Public Sub BeginTransaction()
        Try
            ' Only a flag is set here, and Commit and Rollback just clear it again, so queries run
            ' the same inside or outside a transaction.
            lTransaction = True


        Catch ex As Exception
            lErrorMessage = ex.Message

            lTransaction = False


        End Try

    End Sub

    'end a transaction
    'change the flag we are in a transaction
    Public Sub CommitTransaction()
        Try


        Catch ex As Exception
            lErrorMessage = ex.Message

        End Try


        lTransaction = False

    End Sub


    'end a transaction
    'change the flag we are in a transaction
    Public Sub RollbackTransaction()

        Try


        Catch ex As Exception
            lErrorMessage = ex.Message

        End Try

        lTransaction = False
    End Sub
#End Region

    'if you want to open a connection
    Public Function Open(Optional ByVal bSilent As Boolean = False) As Boolean

        Try

            'start afresh, we are not in a transaction (yet)
            lTransaction = False

            'reset timeout counter
            lLastTimeDuration = 0
            Dim lStarttime As System.DateTime = Now

            'Connect to the XML file
            xDOC = New XPathDocument(lXMLfile)
            xNAV = xDOC.CreateNavigator()
            ' The prefixes collected below go into this manager, which Query passes to every
            ' Select. A query that uses an undeclared prefix throws there and ends in Query's
            ' Catch.
            xMAN = New XmlNamespaceManager(xNAV.NameTable)

            'And inspect the lines of the file, to deduce the namespace prefix(es)
            Dim arrlines As String() = System.IO.File.ReadAllLines(lXMLfile)
            Dim lCount As Integer = 0
            Dim lLine As String

            ' The file is scanned line by line, so a declaration is only found when it is written
            ' whole on one line.
            While lCount < arrlines.Length

                lLine = arrlines(lCount)

                'First we try to find the default namespace....
                If Regex.IsMatch(lLine, "xmlns=""[^\<\>]+""", RegexOptions.IgnoreCase) Then

                    Dim lData As String = Regex.Replace(lLine, "^.*?xmlns=""(?<defaultNamespace>[^\<\>\""]+)"".*?$", "${defaultNamespace}")

                    'A doc should not have 2 default NS, so knowing this, no worries here
                    xMAN.AddNamespace("", lData)

                    If Not bSilent Then
                        LogMessage("Standard namespace (xmlns) declared as:" & Regex.Replace(lLine, "^\s*(?<DeclaredNS>.+?)\s*$", "/${DeclaredNS}/"), LogMessageEnum.eNormal, gAutoLog, False)
                    End If


                    'Remove the declaration so it does not disturb the second kind of declaration
                    lLine = Regex.Replace(lLine, "\s*xmlns=""[^\<\>\""]+""", "")

                End If

                ' The default declaration has already been stripped, so whatever "xmlns" text
                ' remains is read as prefixed declarations. Each pass removes the one it has just
                ' read. If "xmlns" is still present but no declaration matches, the line is
                ' cleared, which ends the loop.
                If lLine.Contains("xmlns") Then
                    'We are seeing a namespace declaration, try to interpret it.

                    While lLine.Contains("xmlns")
                        'Now try finding NS declarations with a prefix!
                        If Regex.IsMatch(lLine, "\s*xmlns\:[^\<\>]+?=""[^\<\>\""]+""") Then

                            ' Both patterns start with a lazy ^.*?, so they pick the first
                            ' prefixed declaration on the line, and that same one is then removed.
                            ' For example, xmlns:p="u1" xmlns:q="u2" maps p to u1 on the first
                            ' pass and q to u2 on the second.
                            Dim lPrefix As String = Regex.Replace(lLine, "^.*?xmlns\:(?<prefix>[^\<\>]+?)=""([^\<\>\""]+)"".*?$", "${prefix}")
                            Dim lFullNS As String = Regex.Replace(lLine, "^.*?xmlns\:([^\<\>]+?)=""(?<fullNS>[^\<\>\""]+)"".*?$", "${fullNS}")

                            xMAN.AddNamespace(lPrefix, lFullNS)

                            If Not bSilent Then
                                LogMessage("Namespace prefix (xmlns:" & lPrefix & "): " & lFullNS, LogMessageEnum.eNormal, gAutoLog, False)
                            End If


                            lLine = Regex.Replace(lLine, "\s*xmlns\:[^\<\>]+?=""[^\<\>\""]+""", "")

                        Else
                            'Need to break out the loop...
                            lLine = ""

                        End If
                    End While
                End If


                lCount += 1

            End While

            Dim lDuration As TimeSpan = Now.Subtract(lStarttime)
            ' Elapsed time in whole milliseconds, hours included; 2 min 3.004 s gives 123004.
            lLastTimeDuration = CInt(lDuration.TotalMilliseconds)


            'all done fine
            lOpen = True
            Open = True


        Catch ex As Exception

            lOpen = False
            lErrorMessage = "Error while opening connection: " & ex.Message
            Open = False


        End Try

    End Function

    'If you want to do a query
    Public Function Query(ByVal sqlQuery As String) As Boolean

        Try

            Dim lStarttime As System.DateTime
            Dim dt As DataTable
            Dim itt As Integer
            Dim dr As DataRow

            'User Option command can set the output layout: row based or column based
            If Regex.IsMatch(sqlQuery, "^\s*set output \w+\s*$") Then

                Dim lLayout As String = Regex.Replace(sqlQuery, "^\s*set output (?<layout>\w+)\s*$", "${layout}").ToLower()

                ' Only "h" or "horizontal" switches to horizontal output. Any other word,
                ' including "v" or "vertical", sets vertical. The word is lowercased, but "set
                ' output" itself must be lowercase to match.
                If lLayout = "h" OrElse lLayout = "horizontal" Then
                    lHorizontal = True
                ElseIf lLayout = "v" OrElse lLayout = "vertical" Then
                    lHorizontal = False
                Else
                    lHorizontal = False
                End If

                LogMessage("XML horizontal output: " & lHorizontal.ToString, LogMessageEnum.eNormal, gAutoLog, False)

                ' The dataset is left unchanged, so ReadDataset still returns the previous result.
                Return True

            End If

            lLastTimeDuration = 0
            lStarttime = Now
            lIsNonquery = False
            lAffectedRecords = 0
            itt = 1

            ' An invalid expression throws here, before dbDataset is replaced, so the previous
            ' result stays readable. A failure after this point leaves a new dataset with no table
            ' in it.
            xITT = xNAV.Select(sqlQuery, xMAN)

            'Create an empty dataset
            dbDataset = New DataSet
            dt = New DataTable("XMLResult")

            ' In horizontal output, no columns exist up front. One column is added per distinct
            ' node, child or attribute name as it is met, and rows that lack a name keep DBNull in
            ' that column.
            If Not lHorizontal Then
                'Vertical output: every node gets its own row with fixed columns
                dt.Columns.Add(New DataColumn("_NodeType"))
                dt.Columns.Add(New DataColumn("_CurrentLine"))
                dt.Columns.Add(New DataColumn("_Value"))
                dt.Columns.Add(New DataColumn("_Name"))
                dt.Columns.Add(New DataColumn("_LocalName"))
                dt.Columns.Add(New DataColumn("_Prefix"))
                dt.Columns.Add(New DataColumn("_InnerXML"))
                dt.Columns.Add(New DataColumn("_OuterXML"))
                dt.Columns.Add(New DataColumn("_BaseURI"))
                dt.Columns.Add(New DataColumn("_Namespace"))
            End If

            'move through contents
            While xITT.MoveNext()

                'Keep track of the tree-position in the file
                lTreeInfo = itt.ToString

                dr = dt.NewRow

                If lHorizontal Then
                    'Add the necessary columns
                    'NOTE, WE ONLY NEED TO ADD UNIQUE COLUMNS!
                    If Not dt.Columns.IndexOf("_Node=" & xITT.Current.Name) >= 0 Then
                        dt.Columns.Add(New DataColumn("_Node=" & xITT.Current.Name))
                    End If

                    ' If a name repeats inside one node's subtree, the later value overwrites the
                    ' earlier one in the same column.
                    dr("_Node=" & xITT.Current.Name) = xITT.Current.Value

                Else
                    dr("_NodeType") = "Node"
                    dr("_CurrentLine") = lTreeInfo
                    dr("_Value") = xITT.Current.Value
                    dr("_Name") = xITT.Current.Name
                    dr("_LocalName") = xITT.Current.LocalName
                    dr("_Prefix") = xITT.Current.Prefix
                    dr("_InnerXML") = xITT.Current.InnerXml
                    dr("_OuterXML") = xITT.Current.OuterXml
                    dr("_BaseURI") = xITT.Current.BaseURI
                    dr("_Namespace") = xITT.Current.NamespaceURI
                End If

                ' In vertical output, the node's row is added before its attribute and child rows,
                ' so it comes first in the table.
                If Not lHorizontal Then
                    dt.Rows.Add(dr)
                End If

                If xITT.Current.HasAttributes Then
                    If Not getAttributes(xITT, dt, dr) Then
                        ' The helper has already set lErrorMessage. Rows built so far are never
                        ' added to the dataset.
                        Return False
                    End If
                End If

                If xITT.Current.HasChildren Then
                    ' The node's own row and its position go down to the children. The second
                    ' child of the third match gets "3|2", and that child's first child gets
                    ' "3|2|1".
                    If Not getChildren(xITT, dt, lTreeInfo, dr) Then
                        Return False
                    End If
                End If

                ' In horizontal output, the row is added only after getAttributes and getChildren
                ' have written into it, so one matched node and its whole subtree end up on one
                ' row.
                If lHorizontal Then
                    dt.Rows.Add(dr)
                End If

                itt = itt + 1

            End While

            ' The dataset always holds a single table named "XMLResult".
            dbDataset.Tables.Add(dt)
            lAffectedRecords = dt.Rows.Count


            If Not lAffectedRecords >= 0 Then
                lAffectedRecords = 0
            End If

            Dim lDuration As TimeSpan = Now.Subtract(lStarttime)
            lLastTimeDuration = CInt(lDuration.TotalMilliseconds)

        Catch ex As Exception

            lErrorMessage = "Error while getting the Nodes: " & ex.Message
            Return False


        End Try

        Return True

    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean

        lErrorMessage = "Not supported in this provider"

        Return False

    End Function

    'Function to retrieve the children of a certain node
    Private Function getChildren(ByRef myItt As XPathNodeIterator, ByRef lDataTable As DataTable, ByVal strTreeInfo As String, ByRef lRow As DataRow) As Boolean

        Try

            ' All node types are returned, including text and comments. Nodes with an empty Name,
            ' such as text, get no row or column of their own, but their subtree is still walked.
            Dim childItt As XPathNodeIterator = myItt.Current.SelectChildren(XPathNodeType.All)

            'Expand tree depth
            Dim x As Integer = 1


            ' Now, loop through all the children
            While childItt.MoveNext

                'continue parsing down the children
                'Note, the next node can be a *complete* new row, as the same element can exist more than once in the list
                'of children.....
                lTreeInfo = strTreeInfo & "|" & x.ToString


                'Ok, first of all, does the actual node have attributes? If so; fetch those first
                If childItt.Current.HasAttributes Then
                    ' A child's attributes are read before the child's own row is added, so in
                    ' vertical output its attribute rows come before its element row. In
                    ' horizontal output, they land in the same "_ParentAttribute=" columns as the
                    ' matched node's attributes.
                    If Not getAttributes(childItt, lDataTable, lRow) Then
                        Return False
                    End If
                End If

                'do not add this info here
                If childItt.Current.Name = "" Then

                ElseIf lHorizontal Then
                    'Add the value to the right column, IF we are adding horizontally
                    If Not lDataTable.Columns.IndexOf("_ChildName=" & childItt.Current.Name) >= 0 Then

                        lDataTable.Columns.Add(New DataColumn("_ChildName=" & childItt.Current.Name))

                    End If

                    'Try loading stuff directly into the rows
                    lRow("_ChildName=" & childItt.Current.Name) = childItt.Current.Value

                Else

                    'create a new row
                    Dim nrow As DataRow
                    nrow = lDataTable.NewRow

                    nrow("_NodeType") = "Child"
                    nrow("_CurrentLine") = lTreeInfo
                    nrow("_Value") = childItt.Current.Value
                    nrow("_Name") = childItt.Current.Name
                    nrow("_LocalName") = childItt.Current.LocalName
                    nrow("_Prefix") = childItt.Current.Prefix
                    nrow("_InnerXML") = childItt.Current.InnerXml
                    nrow("_OuterXML") = childItt.Current.OuterXml
                    nrow("_BaseURI") = childItt.Current.BaseURI
                    nrow("_Namespace") = childItt.Current.NamespaceURI

                    'this is a viable node, add it to the dataTable
                    lDataTable.Rows.Add(nrow)

                End If

                ' Recursion depth follows the XML depth, and each level adds "|n" to the position.
                If childItt.Current.HasChildren Then
                    If Not getChildren(childItt, lDataTable, lTreeInfo, lRow) Then
                        'Ok, we must return false and thus stop working!
                        Return False
                    End If
                End If


                'Finally, add another level to the tree
                x = x + 1


            End While


            Return True


        Catch ex As Exception

            lErrorMessage = "Error while getting next tree depth: " & ex.Message
            Return False

        End Try


    End Function

    Private Function getAttributes(ByRef myItt As XPathNodeIterator, ByRef lDataTable As DataTable, ByRef lRow As DataRow) As Boolean

        Try


            Dim xitt As XPathNodeIterator
            ' The iterator is cloned because MoveToFirstAttribute moves the navigator itself.
            ' Without the clone, the caller's Current would be left on the last attribute, and its
            ' later HasChildren, Name and Value checks would read that attribute instead of the
            ' element.
            xitt = myItt.Clone
            Dim retval As Boolean
            Dim actualRow As DataRow

            retval = xitt.Current.MoveToFirstAttribute

            While retval

                If lHorizontal Then
                    'we sit HORIZONTALLY
                    If Not lDataTable.Columns.IndexOf("_ParentAttribute=" & xitt.Current.Name) >= 0 Then
                        lDataTable.Columns.Add(New DataColumn("_ParentAttribute=" & xitt.Current.Name))

                    End If

                    lRow("_ParentAttribute=" & xitt.Current.Name) = xitt.Current.Value

                Else
                    'we sit VERTICALLY
                    'create a new row
                    actualRow = lDataTable.NewRow

                    actualRow("_NodeType") = "Attribute"
                    ' lTreeInfo is the field, so attribute rows carry the position of the element
                    ' currently being walked.
                    actualRow("_CurrentLine") = lTreeInfo
                    actualRow("_Value") = xitt.Current.Value
                    actualRow("_Name") = xitt.Current.Name
                    actualRow("_LocalName") = xitt.Current.LocalName
                    actualRow("_Prefix") = xitt.Current.Prefix
                    actualRow("_InnerXML") = xitt.Current.InnerXml
                    actualRow("_OuterXML") = xitt.Current.OuterXml
                    actualRow("_BaseURI") = xitt.Current.BaseURI
                    actualRow("_Namespace") = xitt.Current.NamespaceURI

                    'add it to the datatable
                    lDataTable.Rows.Add(actualRow)

                End If

                retval = xitt.Current.MoveToNextAttribute

            End While

            Return True

        Catch ex As Exception

            lErrorMessage = "Error while getting attributes: " & ex.Message
            Return False

        End Try


    End Function

    'Reads data from the lastly generated dataSet
    Public Function ReadDataset() As DataSet

        Return dbDataset

    End Function

    'Stored procedures do not exist for XML files
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean

        lErrorMessage = "Stored procedures not supported!"

        Return False

    End Function

#End Region

End Class
