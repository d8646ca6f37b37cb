' Loads an XML file into an XPath document and evaluates XPath expressions against it, exposing
' the matches through a database-style interface of Open, Query, ReadDataset and status
' properties. The expected order is to set XMLfile, call Open, then Query, then read the result
' with ReadDataset. Query flattens the matched nodes into one DataTable in one of two layouts. The
' vertical layout gives one row per node, attribute or descendant, with fixed columns. The
' horizontal layout gives one row per matched node, with a column added for each name met.
' getAttributes and the recursive getChildren fill that table. Failures are caught and reported
' through ErrorMessage and a False return rather than thrown.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Data
Imports System.Xml
Imports System.IO
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseXML
    ''' <summary>
    ''' Open builds xDOC, xNAV and xMAN, and Query reads them, so calling Query before a successful
    ''' Open fails inside its Try and returns False.
    ''' </summary>
    Private xDOC As System.Xml.XPath.XPathDocument
    Private xNAV As System.Xml.XPath.XPathNavigator
    Private xITT As System.Xml.XPath.XPathNodeIterator
    Private xMAN As System.Xml.XmlNamespaceManager
    ''' <summary>
    ''' TreeInfo of the node being processed, shared across methods: Query and getChildren assign it
    ''' before calling getAttributes, which stamps it on every attribute row it creates.
    ''' </summary>
    Private lTreeInfo As String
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
    ''' Chooses between the two table layouts; it is set through HorizontalOutput or by an openxml
    ''' command passed to Query, and it defaults to vertical.
    ''' </summary>
    Private lHorizontal As Boolean

    WriteOnly Property HorizontalOutput() As Boolean
        Set(Horizontal As Boolean)
            lHorizontal = Horizontal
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


    ''' <summary>
    ''' A new empty table is returned on every read.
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

    WriteOnly Property XMLfile() As String
        Set(ByVal FileXML As String)
            lXMLfile = FileXML
        End Set
    End Property


    ReadOnly Property isOpen() As Boolean
        Get
            isOpen = lOpen
        End Get
    End Property


    WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal Seconds As Integer)
            dbConnectTimeout = Seconds
        End Set
    End Property

    WriteOnly Property QueryTimeout() As Integer
        Set(ByVal Seconds As Integer)
            dbQueryTimeout = Seconds
        End Set
    End Property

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
    ''' Parses the file and then scans its raw text for namespace declarations to register, timing
    ''' both steps together.
    ''' </summary>
    Public Function Open() As Boolean
        Dim lNow As Date
        Dim lLines() As String
        Dim lErrRow As String
        Dim xCounter As Integer
        Dim lPrefix As String
        Dim lUri As String
        Dim lTimeInterval As TimeSpan

        Try
            lTransaction = False
            ' Reset first so that a failed Open reports a duration of zero.
            lLastTimeDuration = 0
            lNow = Now
            xDOC = New System.Xml.XPath.XPathDocument(lXMLfile)
            xNAV = xDOC.CreateNavigator
            xMAN = New XmlNamespaceManager(xNAV.NameTable)

            ' The file is read a second time as plain lines because the namespace prefixes are
            ' taken from the text rather than from the parsed document.
            lLines = IO.File.ReadAllLines(lXMLfile)
            For xCounter = 0 To lLines.Length - 1
                lErrRow = lLines(xCounter)
                ' A line containing xmlns: in any case registers the prefix myns, bound to the
                ' line text with leading blanks and xmlns:myns= removed; XPath queries then refer
                ' to that namespace as myns:.
                If System.Text.RegularExpressions.Regex.IsMatch(lErrRow, "xmlns:", RegexOptions.IgnoreCase) Then
                    xMAN.AddNamespace("myns", System.Text.RegularExpressions.Regex.Replace(lErrRow, "[ \t]*xmlns:myns=", ""))
                    LogMessage("Namespace: " & System.Text.RegularExpressions.Regex.Replace(lErrRow, "[ \t]*xmlns:", ""), modCommonAll.LogMessageEnum.eNormal, gAutoLog)
                    lErrRow = System.Text.RegularExpressions.Regex.Replace(lErrRow, "", "")
                End If
                If lErrRow.Contains("") Then
                    While lErrRow.Contains("")
                        If System.Text.RegularExpressions.Regex.IsMatch(lErrRow, "") Then
                            lPrefix = System.Text.RegularExpressions.Regex.Replace(lErrRow, "", "")
                            lUri = System.Text.RegularExpressions.Regex.Replace(lErrRow, "", "")
                            xMAN.AddNamespace(lPrefix, lUri)
                            LogMessage("" & lPrefix & "" & lUri, modCommonAll.LogMessageEnum.eNormal, gAutoLog)
                            lErrRow = System.Text.RegularExpressions.Regex.Replace(lErrRow, "", "")
                        End If
                    End While
                End If
            Next
            lTimeInterval = Now.Subtract(lNow)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(lTimeInterval.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Open: " & ex.Message
            lOpen = False
            Return False
        End Try
        ' lOpen is set only on success, and a failed Open sets it back to False.
        lOpen = True
        Return True
    End Function

    ''' <summary>
    ''' Runs one XPath expression, or an openxml output-mode command, and replaces dbDataset with a
    ''' single table of the results; AffectedRecords and LastDuration describe the last real query.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim xNow As Date
        Dim xCounter As Integer
        Dim strOutputOption As String
        Dim lDataTable As DataTable
        Dim lRow As DataRow
        Dim lTimeInterval As TimeSpan

        Try
            'Non-query
            If Regex.IsMatch(sqlQuery, "^[ \t]*openxml") Then
                strOutputOption = Regex.Replace(sqlQuery, "^[ \t]*<SET[ \t]+OUTPUT=(HORIZONTAL|VERTICAL)", "$1").ToLower
                ' Text that does not reduce to horizontal/h or vertical/v falls to the Else
                ' branch, so any unrecognised option gives vertical output.
                If strOutputOption = "horizontal" OrElse strOutputOption = "h" Then
                    lHorizontal = True
                ElseIf strOutputOption = "vertical" OrElse strOutputOption = "v" Then
                    lHorizontal = False
                Else
                    lHorizontal = False
                End If

                LogMessage("Horizontal output: " & lHorizontal.ToString, modCommonAll.LogMessageEnum.eNormal, gAutoLog)

                Return True
            End If

            lLastTimeDuration = 0
            xNow = Now
            lIsNonquery = False
            lAffectedRecords = 0

            'Query normale con select
            xCounter = 1
            ' An invalid XPath expression or an unregistered prefix throws here; the previous
            ' dbDataset is then left in place and the message starts with "Query: ".
            xITT = CType(xNAV.Select(sqlQuery, xMAN), XPath.XPathNodeIterator)
            ' Created before the loop but filled only at the end, so a failure during the loop
            ' leaves ReadDataset returning a DataSet with no tables.
            dbDataset = New DataSet()

            lDataTable = New DataTable
            ' Only the vertical layout has fixed columns; in the horizontal layout every column
            ' comes from node, attribute or child names.
            If Not lHorizontal Then
                'definizione delle colonne obbligatorie
                lDataTable.Columns.Add(New DataColumn("NodeType"))
                lDataTable.Columns.Add(New DataColumn("TreeInfo"))
                lDataTable.Columns.Add(New DataColumn("NodeValue"))
                lDataTable.Columns.Add(New DataColumn("NodeName"))
                lDataTable.Columns.Add(New DataColumn("Local_name"))
                lDataTable.Columns.Add(New DataColumn("Prefix"))
                lDataTable.Columns.Add(New DataColumn("InnerXml"))
                lDataTable.Columns.Add(New DataColumn("OuterXml"))
                lDataTable.Columns.Add(New DataColumn("BaseUri"))
                lDataTable.Columns.Add(New DataColumn("Namespace_URI"))
            End If

            ' xCounter is the 1-based position of the match, and it becomes the TreeInfo root for
            ' the match and all rows derived from it.
            Do While xITT.MoveNext
                lTreeInfo = xCounter.ToString
                lRow = lDataTable.NewRow
                If lHorizontal Then
                    If lDataTable.Columns.IndexOf("" & xITT.Current.Name) < 0 Then
                        lDataTable.Columns.Add(New DataColumn("" & xITT.Current.Name))
                    End If
                    ' In the horizontal layout the column is named after the matched node itself,
                    ' so matches with different names spread across different columns of the same
                    ' table.
                    lRow.Item("" & xITT.Current.Name) = xITT.Current.Value
                Else
                    lRow.Item("NodeType") = "Main"
                    lRow.Item("TreeInfo") = lTreeInfo
                    lRow.Item("NodeValue") = xITT.Current.Value
                    lRow.Item("NodeName") = xITT.Current.Name
                    lRow.Item("Local_name") = xITT.Current.LocalName
                    lRow.Item("Prefix") = xITT.Current.Prefix
                    lRow.Item("InnerXml") = xITT.Current.InnerXml
                    lRow.Item("OuterXml") = xITT.Current.OuterXml
                    lRow.Item("BaseUri") = xITT.Current.BaseURI
                    lRow.Item("Namespace_URI") = xITT.Current.NamespaceURI
                End If
                ' The vertical layout adds the main row before its attributes and children, so the
                ' table reads the node, then its attribute rows, then its descendant rows.
                If Not lHorizontal Then
                    'inserimento riga
                    lDataTable.Rows.Add(lRow)
                End If

                If xITT.Current.HasAttributes Then
                    If Not getAttributes(xITT, lDataTable, lRow) Then Return False
                End If
                If xITT.Current.HasChildren Then
                    If Not getChildren(xITT, lDataTable, lTreeInfo, lRow) Then Return False
                End If
                ' The horizontal layout adds the row only after getAttributes and getChildren have
                ' written their Attr. and Child. columns into it.
                If lHorizontal Then
                    'inserimento riga
                    lDataTable.Rows.Add(lRow)
                End If
                xCounter = xCounter + 1
            Loop

            ' Rows are counted after the loop; in vertical mode this counts node, attribute and
            ' child rows, and in horizontal mode only one row for each match.
            dbDataset.Tables.Add(lDataTable)

            lAffectedRecords = lDataTable.Rows.Count
            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If
            lTimeInterval = Now.Subtract(xNow)
            lLastTimeDuration = CInt(lTimeInterval.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Query: " & ex.Message
            Return False
        End Try
        Return True
    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "XMLoutput: operation not supported in this class."
        Return False

    End Function


    ''' <summary>
    ''' Walks every child node of the iterator's current node depth-first. In vertical mode it adds
    ''' a "Child" row per named node; in horizontal mode it writes Child.&lt;name&gt; columns into
    ''' the caller's lRow. It returns False on any failure in itself or in a nested call.
    ''' </summary>
    Private Function getChildren(ByRef myItt As XPath.XPathNodeIterator, ByRef lDataTable As DataTable, _
            ByVal strTreeInfo As String, ByRef lRow As DataRow) As Boolean
        Dim myNewItt As XPath.XPathNodeIterator
        Dim xCounter As Integer
        Dim lNewRow As DataRow

        Try
            ' A separate iterator is needed because the caller's iterator must stay on the parent
            ' node for its own loop to continue.
            myNewItt = myItt.Current.SelectChildren(XPath.XPathNodeType.All)
            xCounter = 1

            'ho bisogno di 2 nodi quindi creo un secondo iterator da cui prendere i
            'figli del nodo principale: sono gli "elementi set" VERI E PROPRI!!!!
            Do While myNewItt.MoveNext
                ' Each child's TreeInfo extends the parent's with its 1-based position among its
                ' siblings, and it is stored in the shared field before getAttributes reads it.
                lTreeInfo = strTreeInfo & "" & xCounter.ToString
                If myNewItt.Current.HasAttributes Then
                    If Not getAttributes(myNewItt, lDataTable, lRow) Then GoTo Exit_getChildren
                End If
                'at the moment the iterator takes everything and you get rows for blank values in childless main nodes
                'the best approach would be skipping processing for main nodes that don't lead to an actual child (having an actual name); however
                'the name wouldn't be required as a column anyway
                If myNewItt.Current.Name = "" Then GoTo Successive
                If lHorizontal Then
                    If Not lDataTable.Columns.IndexOf("Child." & myNewItt.Current.Name) >= 0 Then
                        lDataTable.Columns.Add(New DataColumn("Child." & myNewItt.Current.Name))
                    End If
                    ' All descendants at every depth write into the same row, so a later node with
                    ' the same name overwrites the value of an earlier one.
                    lRow.Item("Child." & myNewItt.Current.Name) = myNewItt.Current.Value
                Else
                    lNewRow = lDataTable.NewRow

                    lNewRow.Item("NodeType") = "Child"
                    lNewRow.Item("TreeInfo") = lTreeInfo
                    lNewRow.Item("NodeValue") = myNewItt.Current.Value
                    lNewRow.Item("NodeName") = myNewItt.Current.Name
                    lNewRow.Item("Local_name") = myNewItt.Current.LocalName
                    lNewRow.Item("Prefix") = myNewItt.Current.Prefix
                    lNewRow.Item("InnerXml") = myNewItt.Current.InnerXml
                    lNewRow.Item("OuterXml") = myNewItt.Current.OuterXml
                    lNewRow.Item("BaseUri") = myNewItt.Current.BaseURI
                    lNewRow.Item("Namespace_URI") = myNewItt.Current.NamespaceURI
                End If

                'inserimento riga
                If Not lHorizontal Then
                    lDataTable.Rows.Add(lNewRow)
                End If

' Unnamed nodes skip row creation but still reach this point, so their children would still be
' walked.
Successive:
                If myNewItt.Current.HasChildren Then
                    ' On a nested failure the jump to Exit_getChildren keeps the ErrorMessage
                    ' already set by the deeper call.
                    If Not getChildren(myNewItt, lDataTable, lTreeInfo, lRow) Then
                        GoTo Exit_getChildren
                    End If
                End If
                xCounter = xCounter + 1
            Loop


            ' The success path returns here so that execution never reaches the Exit_getChildren
            ' label.
            Return True

        Catch ex As Exception
            lErrorMessage = "getChildren: " & ex.Message
            getChildren = False
        End Try

' Reached from the GoTo statements and by falling out of the Catch block, so every failure path
' returns False.
Exit_getChildren:
        Return False


    End Function

    ''' <summary>
    ''' Reads every attribute of the iterator's current node. In vertical mode each attribute
    ''' becomes an "Attribute" row tagged with the shared lTreeInfo; in horizontal mode it fills an
    ''' Attr.&lt;name&gt; column of lRow, and repeated names overwrite earlier values.
    ''' </summary>
    Private Function getAttributes(ByRef myItt As XPath.XPathNodeIterator, ByRef lDataTable As DataTable, ByRef lRow As DataRow) As Boolean
        Dim tmpItt As XPath.XPathNodeIterator
        Dim bOnAttribute As Boolean
        Dim lNewRow As DataRow

        Try
            ' Working on a clone keeps the caller's iterator positioned on the element while this
            ' navigator is moved onto its attributes.
            tmpItt = myItt.Clone

            bOnAttribute = tmpItt.Current.MoveToFirstAttribute

            ' MoveToFirstAttribute and MoveToNextAttribute return False when no attribute is left,
            ' so a node without attributes adds nothing and still returns True.
            While bOnAttribute
                If lHorizontal Then
                    If lDataTable.Columns.IndexOf("Attr." & tmpItt.Current.Name) < 0 Then
                        lDataTable.Columns.Add(New DataColumn("Attr." & tmpItt.Current.Name))
                    End If
                    lRow.Item("Attr." & tmpItt.Current.Name) = tmpItt.Current.Value
                Else
                    lNewRow = lDataTable.NewRow


                    lNewRow.Item("NodeType") = "Attribute"
                    lNewRow.Item("TreeInfo") = lTreeInfo
                    lNewRow.Item("NodeValue") = tmpItt.Current.Value
                    lNewRow.Item("NodeName") = tmpItt.Current.Name
                    lNewRow.Item("Local_name") = tmpItt.Current.LocalName
                    lNewRow.Item("Prefix") = tmpItt.Current.Prefix
                    lNewRow.Item("InnerXml") = tmpItt.Current.InnerXml
                    lNewRow.Item("OuterXml") = tmpItt.Current.OuterXml
                    lNewRow.Item("BaseUri") = tmpItt.Current.BaseURI
                    lNewRow.Item("Namespace_URI") = tmpItt.Current.NamespaceURI
                    'inserimento riga
                    lDataTable.Rows.Add(lNewRow)
                End If

                bOnAttribute = tmpItt.Current.MoveToNextAttribute
            End While


            Return True

        Catch ex As Exception
            lErrorMessage = "getAttributes: " & ex.Message
            getAttributes = False
        End Try

        Return False

    End Function


    ''' <summary>
    ''' Returns the DataSet built by the most recent Query that got past the XPath select, or
    ''' Nothing before any such Query.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        Return dbDataset

    End Function

    'in this class method doesn't make any sense
    Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, _
        ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, _
        ByVal colDirection() As String, ByVal colVariable() As String) As Boolean

        ' This method always fails, and ErrorMessage then carries this fixed text.
        lErrorMessage = "Querying with managed query class is not yet supported"
        Return False
    End Function

End Class
