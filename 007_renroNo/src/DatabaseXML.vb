' Treats an XML file as a queryable data source with the interface of a database connection. Open
' loads the file into an XPath document and registers namespaces by scanning the raw text. Query
' evaluates an XPath expression with those namespaces and flattens the matched nodes into one
' "header" DataTable, which ReadDataset returns. getChildren and getAttributes walk each match
' recursively and share the lHorizontal layout flag and the lTreeInfo path string. Query needs a
' successful Open first, since it reads the navigator and namespace manager that Open builds.
Imports Oracle.DataAccess
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports System.Xml


<ComVisible(False)> Friend Class DatabaseXML


    'XML variables
    Dim xDOC As XPath.XPathDocument
    Dim xNAV As XPath.XPathNavigator
    Dim xITT As XPath.XPathNodeIterator
    ''' <summary>
    ''' Filled by Open and passed to every XPath Select, so prefixes used in queries resolve only if
    ''' Open registered them.
    ''' </summary>
    Dim xMAN As Xml.XmlNamespaceManager

    'Variables
    Dim lTreeInfo As String
    Dim dbConnectTimeout As Integer
    Dim dbQueryTimeout As Integer
    Dim lXMLfile As String
    Dim dbDataset As DataSet
    Dim lOpen As Boolean
    ''' <summary>
    ''' Holds the text of the last failure; successful calls do not clear it, so it is only
    ''' meaningful right after a call returned False.
    ''' </summary>
    Dim lErrorMessage As String
    Dim lAffectedRecords As Integer
    Dim lIsNonquery As Boolean
    Dim lLastTimeDuration As Integer
    Dim lTransaction As Boolean
    ''' <summary>
    ''' Chooses the table layout for Query: False gives one row per node with fixed metadata
    ''' columns, True gives one row per match with a column per node or attribute name.
    ''' </summary>
    Dim lHorizontal As Boolean

    WriteOnly Property HorizontalOutput() As Boolean
        Set(value As Boolean)
            lHorizontal = value
        End Set
    End Property

    ReadOnly Property LastDuration() As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property

    ReadOnly Property isNonQuery() As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property

    ReadOnly Property AffectedRecords() As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property

    ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    ''' <summary>
    ''' Each call returns a new DataTable with no columns or rows.
    ''' </summary>
    ReadOnly Property SchemaTables() As DataTable
        Get
            Return New DataTable()
        End Get

    End Property

    ''' <summary>
    ''' tableName is not consulted; the result is always a new empty DataTable.
    ''' </summary>
    ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            Return New DataTable()
        End Get
    End Property

    WriteOnly Property XMLfile() As String

        Set(value As String)
            lXMLfile = value
        End Set
    End Property

    ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property

    WriteOnly Property ConnectionTimeout() As Integer

        Set(value As Integer)
            dbConnectTimeout = value
        End Set

    End Property


    WriteOnly Property QueryTimeout() As Integer

        Set(value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' Only records that a transaction was started; Open resets the flag and CommitTransaction or
    ''' RollbackTransaction clear it.
    ''' </summary>
    Sub BeginTransaction()
        Try

            lTransaction = True

        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub

    Sub CommitTransaction()
        Try

        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

    Sub RollbackTransaction()
        Try

        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

    ''' <summary>
    ''' Returns True and sets isOpen on success; on any exception it stores the message prefixed
    ''' with "Open -&gt;" and returns False. bSilent suppresses only the namespace log lines.
    ''' </summary>
    Function Open(Optional ByVal bSilent As Boolean = False) As Boolean
        Dim startTime As Date
        Dim xmlLine As String
        Dim nsPrefix As String
        Dim nsUri As String
        Dim lineIndex As Integer
        Dim xmlLines() As String
        Try

            lTransaction = False

            lLastTimeDuration = 0
            startTime = Now

            'Create document
            xDOC = New XPath.XPathDocument(lXMLfile)

            'Create navigator
            xNAV = xDOC.CreateNavigator

            'Create namespace manager
            xMAN = New Xml.XmlNamespaceManager(xNAV.NameTable)

            ' The file is read a second time as plain text so that namespace declarations can be
            ' picked out line by line and registered under prefixes usable in XPath.
            xmlLines = IO.File.ReadAllLines(lXMLfile)

            For lineIndex = 0 To xmlLines.Length - 1

                xmlLine = xmlLines(lineIndex)

                ' XPath 1.0 has no default namespace, so a default xmlns is registered under the
                ' prefix "defaultNS"; for a line containing xmlns="urn:a", queries must then write
                ' defaultNS:tag to match its elements.
                If Regex.IsMatch(xmlLine, "xmlns\s*=\s*[""'][^""']*[""']", RegexOptions.IgnoreCase) Then
                    xMAN.AddNamespace("defaultNS", Regex.Replace(xmlLine, "^.*xmlns\s*=\s*[""']([^""']*)[""'].*$", "$1", RegexOptions.IgnoreCase))
                    If bSilent = False Then LogMessage("Output Namespace added:" + Regex.Replace(xmlLine, "^.*xmlns\s*=\s*[""']([^""']*)[""'].*$", "$1", RegexOptions.IgnoreCase), LogMessageEnum.eNormal, gAutoLog, False)

                    xmlLine = Regex.Replace(xmlLine, "xmlns\S+?=.+?(\s)", "$1")

                End If

                ' Prefixed declarations are read only from lines that also contain "<!-".
                If xmlLine.Contains("<!-") Then
                    Do While xmlLine.Contains("xmlns:")

                        If Regex.IsMatch(xmlLine, "xmlns:") Then

                            ' Greedy matching keeps only the last declaration on the line: for <a
                            ' xmlns:p="u" xmlns:q="v"> the prefix is q and the URI read on the
                            ' next line is v.
                            nsPrefix = Regex.Replace(xmlLine, "<.+xmlns:(.+)=.+", "$1")
                            nsUri = Regex.Replace(xmlLine, "^.*<.+xmlns:[^\s=]+\s*=\s*[""']([^""']*)[""'].*$", "$1")

                            xMAN.AddNamespace(nsPrefix, nsUri)

                            If bSilent = False Then LogMessage("Namespace added:" + nsPrefix + " = " + nsUri, LogMessageEnum.eNormal, gAutoLog, False)

                            ' The optional group means every "xmlns:" occurrence is removed, so
                            ' the While condition fails after a single pass and any other
                            ' declarations on the line are dropped.
                            xmlLine = Regex.Replace(xmlLine, "xmlns:(?:[^\s=]*\s*=\s*\S+?(?=\s|>|$))?", "")

                        End If

                    Loop
                End If

            Next

            Dim tFinish As TimeSpan = Now.Subtract(startTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.345 s gives 62345.
            lLastTimeDuration = CInt(tFinish.TotalMilliseconds)

            lOpen = True

            Return True

        Catch ex As Exception
            lErrorMessage = "Open ->" + ex.Message
            lOpen = False
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs an XPath expression, not SQL. It replaces dbDataset with a new DataSet holding one
    ''' table named "header", sets AffectedRecords and LastDuration, and returns False with the
    ''' message on failure.
    ''' </summary>
    Function Query(ByVal sqlQuery As String) As Boolean

        Dim startTime As Date
        Dim dtHeader As DataTable
        Dim matchNumber As Integer
        Dim tFinish As TimeSpan
        Dim xRow As DataRow
        Dim modeWord As String

        Try
            ' A query containing this marker only sets the layout mode for later calls and returns
            ' True without touching the document or the dataset.
            If Regex.IsMatch(sqlQuery, "------XXXX------") Then

                ' The first whitespace-delimited word, lowercased, picks the mode: "Horizontal
                ' ------XXXX------" gives "horizontal" and sets lHorizontal True; with no
                ' whitespace after the word the whole string is kept and falls to Case Else.
                modeWord = Regex.Replace(sqlQuery, "^\s*(\S+)\s+.*$", "$1").ToLower
                Select Case modeWord

                    Case "horizontal", "<xsl:for-each"
                        lHorizontal = True
                    Case "select", "vertical"
                        lHorizontal = False

                    Case Else
                        lHorizontal = False

                End Select

                LogMessage("lHorizontal:" + lHorizontal.ToString, LogMessageEnum.eNormal, gAutoLog, False)
                Return True

            End If

            lLastTimeDuration = 0
            startTime = Now

            lIsNonquery = False
            lAffectedRecords = 0
            ' Numbers matches from 1; the number is the first part of every TreeInfo path built
            ' for that match.
            matchNumber = 1

            'Create iterator
            xITT = xNAV.Select(sqlQuery, xMAN)

            'Generar dataset
            dbDataset = New DataSet

            'Create datatable
            dtHeader = New DataTable("header")

            ' In the vertical layout the columns are fixed; in the horizontal layout they are
            ' created on demand as node and attribute names appear.
            If lHorizontal = False Then
                'Add values
                dtHeader.Columns.Add(New DataColumn("type"))
                dtHeader.Columns.Add(New DataColumn("Treeinfo"))
                dtHeader.Columns.Add(New DataColumn("Value"))
                dtHeader.Columns.Add(New DataColumn("Name"))
                dtHeader.Columns.Add(New DataColumn("local name"))
                dtHeader.Columns.Add(New DataColumn("prefix"))
                dtHeader.Columns.Add(New DataColumn("inner XML"))
                dtHeader.Columns.Add(New DataColumn("outer XML"))
                dtHeader.Columns.Add(New DataColumn("base URI"))
                dtHeader.Columns.Add(New DataColumn("namespace URI"))
            End If
            'Iterar
            While xITT.MoveNext

                'Assignamos TreeInfo
                lTreeInfo = matchNumber.ToString

                'Generar nueva linea de valor
                xRow = dtHeader.NewRow

                If Not lHorizontal Then

                    'Parse the XML values
                    xRow("type") = "element"
                    ' DataRow column lookups ignore case when the name is unique, so "treeinfo"
                    ' and "value" reach the "Treeinfo" and "Value" columns.
                    xRow("treeinfo") = lTreeInfo
                    xRow("value") = xITT.Current.Value
                    xRow("Name") = xITT.Current.Name
                    xRow("local name") = xITT.Current.LocalName
                    xRow("prefix") = xITT.Current.Prefix
                    xRow("inner XML") = xITT.Current.InnerXml
                    xRow("outer XML") = xITT.Current.OuterXml
                    xRow("base URI") = xITT.Current.BaseURI
                    xRow("namespace URI") = xITT.Current.NamespaceURI

                Else
                    ' Each distinct node name becomes one column shared by all rows; rows from
                    ' matches that lack that node leave the column as DBNull.
                    If dtHeader.Columns.IndexOf("node " + xITT.Current.Name) < 0 Then
                        dtHeader.Columns.Add(New DataColumn("node " + xITT.Current.Name))
                    End If
                    xRow("node " + xITT.Current.Name) = xITT.Current.Value

                End If

                If Not lHorizontal Then

                    'Generar nueva linea de valor
                    dtHeader.Rows.Add(xRow)

                End If

                ' In the vertical layout the element row has already been added, so its attribute
                ' rows follow it.
                If xITT.Current.HasAttributes Then
                    'Run SubRutine
                    If Not getAttributes(xITT, dtHeader, xRow) Then
                        Return False
                    End If
                End If

                If xITT.Current.HasChildren Then
                    If Not getChildren(xITT, dtHeader, lTreeInfo, xRow) Then Return False
                End If

                ' The horizontal row is added only after attributes and descendants have filled
                ' its columns.
                If lHorizontal Then
                    dtHeader.Rows.Add(xRow)
                End If

                'Aumentamos el contador
                matchNumber += 1

            End While

            dbDataset.Tables.Add(dtHeader)
            ' Vertical layout counts element and attribute rows across all depths; horizontal
            ' layout counts one row per match.
            lAffectedRecords = dtHeader.Rows.Count

            If lAffectedRecords < 0 Then lAffectedRecords = 0

            tFinish = Now.Subtract(startTime)
            lLastTimeDuration = CInt(tFinish.TotalMilliseconds)

            Return True

        Catch ex As Exception
            lErrorMessage = "Query -> " + ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Unsupported for XML sources: always sets the message and returns False.
    ''' </summary>
    Function XMLoutput(ByVal XMLfile As String) As Boolean

        lErrorMessage = "This method is not available in this connection mode."

        Return False
    End Function


    ''' <summary>
    ''' Recursively visits every child of the iterator's current node. Each child's TreeInfo is the
    ''' parent path plus its 1-based position, so the second child of match 3 is "3,2". Returns
    ''' False as soon as any nested call fails.
    ''' </summary>
    Private Function getChildren(ByRef myItt As XPath.XPathNodeIterator, ByRef lDataTable As DataTable, ByVal strTreeInfo As String, ByRef lRow As DataRow) As Boolean
        Dim childItt As XPath.XPathNodeIterator
        Dim iCont As Integer
        Dim xRow As DataRow

        Try
            ' XPathNodeType.All includes text and comment nodes, so they take up positions in the
            ' numbering too: in <a>hi<b/></a> the text is position 1 and b becomes "1,2".
            childItt = myItt.Current.SelectChildren(Xml.XPath.XPathNodeType.All)

            iCont = 1

            While childItt.MoveNext

                lTreeInfo = strTreeInfo + "," + iCont.ToString

                'Treat attributtes if exists
                If childItt.Current.HasAttributes Then
                    ' Here attributes are read before the child's own row is added, so in the
                    ' vertical layout a child's attribute rows come before its element row.
                    If Not getAttributes(childItt, lDataTable, lRow) Then Return False
                End If

                ' Text nodes have an empty Name, so they produce no row or column, though their
                ' position still counts.
                If childItt.Current.Name <> "" Then
                    If lHorizontal Then
                        If lDataTable.Columns.IndexOf("node " + childItt.Current.Name) < 0 Then
                            lDataTable.Columns.Add(New DataColumn("node " + childItt.Current.Name))
                        End If
                        ' All descendants write into the match's single row; when a name occurs
                        ' more than once, the last value visited is kept.
                        lRow("node " + childItt.Current.Name) = childItt.Current.Value
                    Else
                        'Generar nueva linea de valor
                        xRow = lDataTable.NewRow
                        xRow("type") = "element"
                        xRow("treeinfo") = lTreeInfo
                        xRow("value") = childItt.Current.Value
                        xRow("Name") = childItt.Current.Name
                        xRow("local name") = childItt.Current.LocalName
                        xRow("prefix") = childItt.Current.Prefix
                        xRow("inner XML") = childItt.Current.InnerXml
                        xRow("outer XML") = childItt.Current.OuterXml
                        xRow("base URI") = childItt.Current.BaseURI
                        xRow("namespace URI") = childItt.Current.NamespaceURI
                        'Anyadirlo a la tabla
                        lDataTable.Rows.Add(xRow)
                    End If
                End If

                If childItt.Current.HasChildren Then
                    ' lTreeInfo is passed as the new parent path; the next sibling rebuilds its
                    ' path from strTreeInfo, so deeper values do not leak across siblings.
                    If Not getChildren(childItt, lDataTable, lTreeInfo, lRow) Then Return False
                End If

                iCont += 1

            End While


            Return True

        Catch ex As Exception
            lErrorMessage = "GetChildren error:" + ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes every attribute of the iterator's current node either as "attribute &lt;name&gt;"
    ''' columns on lRow (horizontal) or as separate rows of type "attribute" (vertical).
    ''' </summary>
    Private Function getAttributes(ByRef myItt As XPath.XPathNodeIterator, ByRef lDataTable As DataTable, ByRef lRow As DataRow) As Boolean
        Dim attrItt As XPath.XPathNodeIterator
        Dim xRow As DataRow
        Dim lRet As Boolean

        Try
            'Crear interador
            attrItt = myItt.Clone

            lRet = attrItt.Current.MoveToFirstAttribute

            'Bucle con el interador
            Do While lRet

                If lHorizontal Then
                    Select Case lDataTable.Columns.IndexOf("attribute " + attrItt.Current.Name)
                        Case Is < 0
                            'Create the column in the dataset
                            lDataTable.Columns.Add(New DataColumn("attribute " + attrItt.Current.Name))
                    End Select
                    lRow("attribute " + attrItt.Current.Name) = attrItt.Current.Value
                Else

                    'Generar nnueva linea de valor
                    xRow = lDataTable.NewRow
                    xRow("type") = "attribute"
                    ' Attribute rows carry the TreeInfo of their owning element, set by the caller
                    ' just before this call.
                    xRow("treeinfo") = lTreeInfo
                    xRow("value") = attrItt.Current.Value
                    xRow("Name") = attrItt.Current.Name
                    xRow("local name") = attrItt.Current.LocalName
                    xRow("prefix") = attrItt.Current.Prefix
                    xRow("inner XML") = attrItt.Current.InnerXml
                    xRow("outer XML") = attrItt.Current.OuterXml
                    xRow("base URI") = attrItt.Current.BaseURI
                    xRow("namespace URI") = attrItt.Current.NamespaceURI

                    'Anyadirlo a la table
                    lDataTable.Rows.Add(xRow)

                End If

                lRet = attrItt.Current.MoveToNextAttribute

            Loop

            Return True

        Catch ex As Exception
            lErrorMessage = "GetAttributes error:" & ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Returns Nothing before the first Query. After a failed Query it may hold the earlier result
    ''' or a new DataSet with no table, depending on where the failure happened.
    ''' </summary>
    Function ReadDataset() As DataSet
        Return dbDataset
    End Function

    ''' <summary>
    ''' Unsupported for XML sources: ignores all arguments, sets the message and returns False.
    ''' </summary>
    Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        lErrorMessage = "This method is not available in this connection mode"
        Return False
    End Function

End Class
