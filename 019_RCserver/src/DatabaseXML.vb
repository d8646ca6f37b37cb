' Presents an XML file as a queryable data source. Open parses the file into an in-memory XPath
' document, builds a navigator and registers namespaces it finds by scanning the raw text lines.
' Query either switches the output layout or evaluates an XPath expression against that navigator,
' turning the matches into one DataTable inside a fresh DataSet that ReadDataset hands back.
' getChildren and getAttributes walk each match recursively and share lTreeInfo and lHorizontal
' with Query. Open has to succeed before Query, which relies on xNAV and xMAN. Failures are caught
' and reported through ErrorMessage and a False return.
Imports System.Xml
Imports System.Xml.XPath
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Runtime.InteropServices

<ComVisible(False)>
Friend Class DatabaseXML

    'Internal variables
    Private xDOC As XPath.XPathDocument
    ''' <summary>
    ''' Navigator over the whole document, set by Open; each Query selects from it, so expressions
    ''' are evaluated from the document root.
    ''' </summary>
    Private xNAV As XPath.XPathNavigator
    ''' <summary>
    ''' Iterator over the current query's matches; the helpers read its current node and leave its
    ''' position unchanged.
    ''' </summary>
    Private xITT As XPath.XPathNodeIterator
    ''' <summary>
    ''' Filled by Open and passed to every Select, so prefixed names in an XPath expression resolve
    ''' only against prefixes registered here.
    ''' </summary>
    Private xMAN As XmlNamespaceManager
    ''' <summary>
    ''' Dotted position of the node being written within its match. The second match is "2", its
    ''' first child "2.1", and that child's third child "2.1.3". Query and getChildren set it, and
    ''' getAttributes copies it into attribute rows.
    ''' </summary>
    Private lTreeInfo As String

    'Database variables
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lXMLfile As String
    ''' <summary>
    ''' Replaced by a new DataSet on each XPath query, so earlier results are dropped; it is Nothing
    ''' until the first one.
    ''' </summary>
    Private dbDataset As DataSet
    Private lOpen As Boolean
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean

    ''' <summary>
    ''' Milliseconds taken by the last Open or XPath query.
    ''' </summary>
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean
    ''' <summary>
    ''' Chooses the result layout: vertical gives one row per node or attribute with fixed metadata
    ''' columns, horizontal gives one row per match with a column per name.
    ''' </summary>
    Private lHorizontal As Boolean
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


    Public ReadOnly Property SchemaTables As DataTable
        Get
            Return New DataTable
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional tableName As String = "") As DataTable
        Get
            Return New DataTable
        End Get
    End Property
    Public WriteOnly Property XMLfile() As String
        Set(value As String)
            lXMLfile = value
        End Set
    End Property
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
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
    ''' Resets the transaction flag and parses lXMLfile completely. The reader is disposed as soon
    ''' as the XPathDocument is built, because the document keeps its own copy of the data. On
    ''' failure the message gets an "Unable to connect" prefix and isOpen becomes False.
    ''' </summary>
    Public Function Open() As Boolean
        Try
            Dim tempTime As Date
            Dim diffTime As TimeSpan
            Dim tempString As String
            Dim xline As Integer
            Dim xlines As String()

            lTransaction = False

            ' Open
            lLastTimeDuration = 0
            ' Last cummulative time
            tempTime = Now

            'Connect to XML file
            Dim readerSettings As New XmlReaderSettings
            readerSettings.DtdProcessing = DtdProcessing.Parse
            ' With no resolver, resources referenced from a DTD are not fetched, though
            ' declarations inside the file are still parsed.
            readerSettings.XmlResolver = Nothing
            Using fileReader As XmlReader = XmlReader.Create(lXMLfile, readerSettings)
                xDOC = New XPath.XPathDocument(fileReader)
            End Using

            'Create navigator
            xNAV = xDOC.CreateNavigator()

            ' Create namespace manager
            xMAN = New XmlNamespaceManager(xNAV.NameTable)

            'Naopse all namespaces
            xlines = File.ReadAllLines(lXMLfile)
            ' Namespaces are taken from the text of each line rather than from the parsed tree, so
            ' a declaration counts only if its whole xmlns part is on one line.
            xline = 0
            Do While xline < xlines.Length
                tempString = xlines(xline)
                ' Every prefixed declaration is registered under the prefix xx, whatever prefix
                ' the file uses. The URI is what remains after the regex strips the run of allowed
                ' characters that ends in xmlns:name=, so characters outside that class, such as
                ' quotes and angle brackets, stay in the value.
                If Regex.IsMatch(tempString, "xmlns:[\w]+=", RegexOptions.IgnoreCase) Then
                    xMAN.AddNamespace("xx",
                                      Regex.Replace(tempString, "[:a-zA-Z0-9_;\.\s\(\)\%\$\@\!\\+\-]*xmlns:[\w]+=", ""))
                    LogMessage("Declare namespace xx=" & Regex.Replace(tempString, "[:a-zA-Z0-9_;\.\s\(\)\%\$\@\!\\+\-]*xmlns:[\w]+=", ""), LogMessageEnum.eNormal, gAutoLog)
                    ' Removes the prefixed declarations so that only default declarations are left
                    ' for the check below.
                    tempString = Regex.Replace(tempString, "xmlns:[\w]+=", "")
                End If
                If tempString.Contains("xmlns=") Then
                    Do While tempString.Contains("xmlns=")
                        ' The leading run may be empty, so this matches whenever the text contains
                        ' xmlns=. The replace below removes every occurrence, so the loop makes
                        ' one pass per line.
                        If Regex.IsMatch(tempString, "[:a-zA-Z0-9_\./\(\)\%\$\@\!\\+\-]*xmlns=") Then
                            ' The prefix is the line text with the declaration run replaced by xx,
                            ' and the URI is the same text with that run removed.
                            Dim tempNS As String = Regex.Replace(tempString, "[:a-zA-Z0-9_;\.\s\(\)\%\$\@\!\\+\-]*xmlns=", "xx")
                            Dim tempUrl As String = Regex.Replace(tempString, "[:a-zA-Z0-9_;\.\s\(\)\%\$\@\!\\+\-]*xmlns=", "")
                            xMAN.AddNamespace(tempNS, tempUrl)
                            LogMessage("Declare namespace " & tempNS & "=" & tempUrl, LogMessageEnum.eNormal, gAutoLog)
                            tempString = Regex.Replace(tempString, "xmlns=", "")
                        End If
                    Loop
                End If
                xline += 1
            Loop

            ' Last time duration
            diffTime = Now.Subtract(tempTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(diffTime.TotalMilliseconds)

            ' Set only after both parsing and the namespace scan succeed, so a failed scan leaves
            ' the source closed.
            lOpen = True
            Return True
        Catch ex As Exception
            lErrorMessage = "Unable to connect " & ex.Message
            lOpen = False

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Handles one statement, which is either an output command or an XPath expression. On success
    ''' the results come from ReadDataset and the row count from AffectedRecords; on failure the
    ''' message starts with "Unable to execute query".
    ''' </summary>
    Public Function Query(sqlQuery As String) As Boolean
        Try
            Dim command As String
            Dim matchNumber As Integer
            Dim tempDataTable As DataTable
            Dim tempTime As Date
            Dim diffTime As TimeSpan
            Dim tempRow As DataRow

            'if is an output command
            If Regex.IsMatch(sqlQuery, "^\s*(horizontal|vertical)(_output)?\s*;?\s*$", RegexOptions.IgnoreCase) Then
                ' Stripping non-word characters keeps the underscore, so " Horizontal_Output ; "
                ' becomes "horizontal_output".
                command = Regex.Replace(sqlQuery, "[^\w]", "").ToLower
                If command = "horizontal" OrElse command = "horizontal_output" Then
                    lHorizontal = True
                ElseIf command = "vertical_output" OrElse command = "vertical" Then
                    lHorizontal = False
                Else
                    lHorizontal = False
                End If
                LogMessage("Horizontal output " & lHorizontal.ToString, LogMessageEnum.eNormal, gAutoLog)

                ' Returns before any timing or dataset work, so the previous results,
                ' AffectedRecords and LastDuration stay in place.
                Return True
            Else
                lLastTimeDuration = 0
                tempTime = Now
                lIsNonquery = False
                lAffectedRecords = 0

                ' Loop on children
                matchNumber = 1
                ' An invalid expression, or a call made before a successful Open, throws here and
                ' ends in the catch below.
                xITT = xNAV.Select(sqlQuery, xMAN)
                ' Create new dataset
                dbDataset = New DataSet
                tempDataTable = New DataTable
                ' Vertical output has fixed columns. In horizontal output, columns are added as
                ' names appear, each named "@" plus the node or attribute name.
                If Not lHorizontal Then
                    ' Vertical
                    tempDataTable.Columns.Add(New DataColumn("@row"))
                    tempDataTable.Columns.Add(New DataColumn("@tree_info"))
                    tempDataTable.Columns.Add(New DataColumn("@value"))
                    tempDataTable.Columns.Add(New DataColumn("@name"))
                    tempDataTable.Columns.Add(New DataColumn("@localname"))
                    tempDataTable.Columns.Add(New DataColumn("@prefix"))
                    tempDataTable.Columns.Add(New DataColumn("@innerxml"))
                    tempDataTable.Columns.Add(New DataColumn("@outerxml"))
                    tempDataTable.Columns.Add(New DataColumn("@baseuri"))
                    tempDataTable.Columns.Add(New DataColumn("@namespaceuri"))
                End If

                Do While xITT.MoveNext
                    lTreeInfo = matchNumber.ToString

                    ' Loop on attributes
                    tempRow = tempDataTable.NewRow
                    ' For an element, Value is the concatenated text of all its descendants.
                    If Not lHorizontal Then
                        tempRow("@row") = "vertical"
                        tempRow("@tree_info") = lTreeInfo
                        tempRow("@value") = xITT.Current.Value
                        tempRow("@name") = xITT.Current.Name
                        tempRow("@localname") = xITT.Current.LocalName
                        tempRow("@prefix") = xITT.Current.Prefix
                        tempRow("@innerxml") = xITT.Current.InnerXml
                        tempRow("@outerxml") = xITT.Current.OuterXml
                        tempRow("@baseuri") = xITT.Current.BaseURI
                        tempRow("@namespaceuri") = xITT.Current.NamespaceURI
                    Else
                        ' Add Column
                        If tempDataTable.Columns.IndexOf("@" & xITT.Current.Name) < 0 Then
                            tempDataTable.Columns.Add(New DataColumn("@" & xITT.Current.Name))
                        End If
                        tempRow("@" & xITT.Current.Name) = xITT.Current.Value
                    End If

                    ' Add Row
                    If Not lHorizontal Then
                        tempDataTable.Rows.Add(tempRow)
                    End If

                    ' Loop on attributes
                    If xITT.Current.HasAttributes Then
                        ' A failing helper leaves its own message, and the partly built table is
                        ' never added, so ReadDataset returns an empty DataSet and AffectedRecords
                        ' stays 0.
                        If Not getAttributes(xITT, tempDataTable, tempRow) Then
                            Return False
                        End If
                    End If
                    ' In horizontal mode, descendants with the same name share one column, so the
                    ' last value wins. A match with two item children keeps only the second item's
                    ' value.
                    If xITT.Current.HasChildren Then
                        If Not getChildren(xITT, tempDataTable, lTreeInfo, tempRow) Then
                            Return False
                        End If
                    End If
                    If lHorizontal Then
                        tempDataTable.Rows.Add(tempRow)
                    End If
                    matchNumber += 1
                Loop
                dbDataset.Tables.Add(tempDataTable)

                'Value affected records
                lAffectedRecords = tempDataTable.Rows.Count
            End If

            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If

            ' Last time duration
            diffTime = Now.Subtract(tempTime)
            lLastTimeDuration = CInt(diffTime.TotalMilliseconds)

            Return True
        Catch ex As Exception
            lErrorMessage = "Unable to execute query " & ex.Message

        End Try
        Return False
    End Function
    Public Function XMLoutput(XMLfile As String) As Boolean
        lErrorMessage = "XMLoutput not supported for this datasource"
        Return False
    End Function
    ''' <summary>
    ''' Walks all child nodes of the iterator's current node depth first. Nodes without a name, such
    ''' as text nodes, get no row or column of their own; their text reaches the parent's Value
    ''' instead. In horizontal mode every descendant writes into lRow, the row of the match.
    ''' </summary>
    Private Function getChildren(ByRef myItt As XPath.XPathNodeIterator, ByRef lDataTable As DataTable, strTreeInfo As String, ByRef lRow As DataRow) As Boolean
        Try
            Dim x As Integer
            Dim tempRow As DataRow
            ' SelectChildren returns a separate iterator, so the caller's position is not moved.
            Dim xitt2 = myItt.Current.SelectChildren(Xml.XPath.XPathNodeType.All)

            ' Loop though children
            x = 1
            Do While xitt2.MoveNext
                ' Set before the attributes are read, so each attribute row carries the path of
                ' the child that owns it.
                lTreeInfo = strTreeInfo & "." & x.ToString

                ' Loop though attributes
                If xitt2.Current.HasAttributes Then
                    ' In vertical mode, a child's attribute rows come before the child's own row.
                    If Not getAttributes(xitt2, lDataTable, lRow) Then
                        Return False
                    End If
                End If

                ' Build node
                If xitt2.Current.Name <> "" Then
                    If lHorizontal Then
                        If lDataTable.Columns.IndexOf("@" & xitt2.Current.Name) < 0 Then
                            lDataTable.Columns.Add(New DataColumn("@" & xitt2.Current.Name))
                        End If
                        lRow("@" & xitt2.Current.Name) = xitt2.Current.Value
                    Else
                        tempRow = lDataTable.NewRow
                        tempRow("@row") = "vertical"
                        tempRow("@tree_info") = lTreeInfo
                        tempRow("@value") = xitt2.Current.Value
                        tempRow("@name") = xitt2.Current.Name
                        tempRow("@localname") = xitt2.Current.LocalName
                        tempRow("@prefix") = xitt2.Current.Prefix
                        tempRow("@innerxml") = xitt2.Current.InnerXml
                        tempRow("@outerxml") = xitt2.Current.OuterXml
                        tempRow("@baseuri") = xitt2.Current.BaseURI
                        tempRow("@namespaceuri") = xitt2.Current.NamespaceURI
                        lDataTable.Rows.Add(tempRow)
                    End If
                End If

                ' Loop though children
                If xitt2.Current.HasChildren Then
                    ' This child's path becomes the parent path for the next level. The next
                    ' iteration resets lTreeInfo, so paths written by deeper levels do not leak
                    ' into later siblings.
                    If Not getChildren(xitt2, lDataTable, lTreeInfo, lRow) Then
                        Return False
                    End If
                End If

                x += 1
            Loop

            Return True
        Catch ex As Exception
            lErrorMessage = "Unable to read XML " & ex.Message
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Adds the attributes of the iterator's current node, either as vertical rows tagged with
    ''' lTreeInfo or as values in lRow. It works on a clone so that moving onto the attributes
    ''' leaves the caller's iterator on its node.
    ''' </summary>
    Private Function getAttributes(ByRef myItt As XPath.XPathNodeIterator, ByRef lDataTable As DataTable, ByRef lRow As DataRow) As Boolean
        Dim tempRow As DataRow
        Try
            Dim onAttribute As Boolean
            Dim xitt As XPath.XPathNodeIterator = myItt.Clone

            ' Add attributes
            onAttribute = xitt.Current.MoveToFirstAttribute()
            Do While onAttribute
                If Not lHorizontal Then
                    ' Add Row
                    tempRow = lDataTable.NewRow
                    tempRow("@row") = "vertical"
                    tempRow("@tree_info") = lTreeInfo

                    tempRow("@value") = xitt.Current.Value
                    tempRow("@name") = xitt.Current.Name
                    tempRow("@localname") = xitt.Current.LocalName
                    tempRow("@prefix") = xitt.Current.Prefix

                    tempRow("@innerxml") = xitt.Current.InnerXml
                    tempRow("@outerxml") = xitt.Current.OuterXml
                    tempRow("@baseuri") = xitt.Current.BaseURI
                    tempRow("@namespaceuri") = xitt.Current.NamespaceURI

                    lDataTable.Rows.Add(tempRow)
                Else
                    ' An attribute and an element with the same name share a single "@" column in
                    ' horizontal mode, so whichever is written later overwrites the other.
                    If lDataTable.Columns.IndexOf("@" & xitt.Current.Name) < 0 Then
                        lDataTable.Columns.Add(New DataColumn("@" & xitt.Current.Name))
                    End If
                    lRow("@" & xitt.Current.Name) = xitt.Current.Value
                End If

                ' Returns False after the last attribute, which ends the loop. Namespace
                ' declarations are not attributes in the XPath model, so they never appear here.
                onAttribute = xitt.Current.MoveToNextAttribute()
            Loop
            Return True
        Catch ex As Exception
            lErrorMessage = "Unable to read XML " & ex.Message
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Returns Nothing before the first XPath query, and the latest query's DataSet after that.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function

    Public Function RunStoredProcedure(colSPname As String, colName() As String, colType() As String, colSize() As String, colValue() As String, colDirection() As String, colVariable() As String) As Boolean
        lErrorMessage = "Stored procedures not supported for this datasource"
        Return False
    End Function

End Class
