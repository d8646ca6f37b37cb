' Loads an XML file for XPath querying and flattens the nodes a query selects into a DataTable,
' which ReadDataset returns inside a DataSet. Open parses the file into an XPathDocument and also
' scans its raw lines for namespace declarations to register in a namespace manager. Query depends
' on both, so Open must succeed first. Query recurses through getChildren and getAttributes, which
' share the tree-position field and the row being filled. Failures are caught and stored for
' ErrorMessage, and the method returns False instead of throwing.
Imports System
Imports System.Xml
Imports System.Xml.Schema
Imports System.Xml.XPath
Imports System.Data.OleDb
Imports System.IO

<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseXML

    ''' <summary>
    ''' Set by Open and read by Query; a Query before a successful Open fails inside its Try and
    ''' reports through ErrorMessage.
    ''' </summary>
    Private xDOC As XPathDocument
    Private xNAV As XPathNavigator
    Private xITT As XPathNodeIterator
    Private xMAN As XmlNamespaceManager
    ''' <summary>
    ''' Dotted position of the node being written, e.g. "2.1.3" for the third child of the first
    ''' child of the second selected node; getAttributes reads whatever value was written here last.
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
    ''' <summary>
    ''' Milliseconds taken by the last Open or XPath Query; reset to 0 at their start, so a failed
    ''' call reports 0.
    ''' </summary>
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean
    ''' <summary>
    ''' Chooses the output layout and persists across queries until HorizontalOutput or a QUERY
    ''' directive changes it.
    ''' </summary>
    Private lHorizontal As Boolean

    Public WriteOnly Property HorizontalOutput As Boolean
        Set(ByVal value As Boolean)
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
    ''' Returns a new empty table on each read.
    ''' </summary>
    Public ReadOnly Property SchemaTables As DataTable
        Get
            Return New DataTable
        End Get
    End Property
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            Return New DataTable
        End Get
    End Property
    Public WriteOnly Property XMLfile As String
        Set(ByVal value As String)
            lXMLfile = value
        End Set
    End Property
    Public ReadOnly Property isOpen As Boolean
        Get
            Return lOpen
        End Get
    End Property
    Public WriteOnly Property ConnectionTimeout As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property
    Public WriteOnly Property QueryTimeout As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' Only raises the flag; Open clears it again, as do Commit and Rollback.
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
        ' Cleared after the Try, so the flag resets even when an error was recorded.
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
    ''' Reads the file twice, once as a parsed document and once as plain lines, and sets isOpen
    ''' from the outcome; bSilent suppresses the namespace log messages.
    ''' </summary>
    Public Function Open(Optional ByVal bSilent As Boolean = False) As Boolean
        Dim initTime As DateTime
        Try
            lTransaction = False
            lLastTimeDuration = 0
            initTime = Now
            ''' READ FILE INTO XPATH DOCUMENT
            xDOC = New XPathDocument(lXMLfile)
            xNAV = xDOC.CreateNavigator()
            ' Built on the navigator's name table so prefixes added below resolve during Select.
            xMAN = New XmlNamespaceManager(xNAV.NameTable)
            ''' READ FILE LINE BY LINE
            Dim lContent As String
            Dim lNamespace As String
            Dim lNamespaceURI As String
            ' Each line is matched on its own, so a declaration split across lines is not picked
            ' up.
            Dim lArray() As String = System.IO.File.ReadAllLines(lXMLfile)
            For Each onelineread As String In lArray
                lContent = onelineread
                ''' FIRST --IF HAS NAMESPACE, READ IT
                If Text.RegularExpressions.Regex.IsMatch(lContent, "(?<=(XMLNS_)).*?(?==)", System.Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                    '''ADD NAMESPACE TO NAMESPACE MANAGER
                    xMAN.AddNamespace("NS", Text.RegularExpressions.Regex.Match(lContent, "(?<=(XMLNS_NS_)).*?(?===)").Value)
                    If Not bSilent Then LogMessage("Added Namespace NS with content " & Text.RegularExpressions.Regex.Replace(lContent, "(?<=(XMLNS_)).*?(?==)", ""), LogMessageEnum.eNormal, gAutoLog, False)
                    ' Only the local copy of the line changes; the parsed document is untouched.
                    lContent = Text.RegularExpressions.Regex.Replace(lContent, "xmlns.*?(?="" = "")", "")
                End If
                ''' NEXT --IF CONTAINS $PREFIX_START$ THEN LOOK FOR NAMESPACE SCHEMA
                If lContent.Contains("$prefix_start$") Then
                    ' Each pass removes one marker occurrence, so the loop ends after as many
                    ' passes as the line has markers.
                    While lContent.Contains("$prefix_start$")
                        ' The prefix is the run of word characters after XMLNS_, and the URI is
                        ' the whole line with the text between XMLNS_ and = removed.
                        If Text.RegularExpressions.Regex.IsMatch(lContent, "(?<=(XMLNS_))\w*\:{0}") Then
                            lNamespace = Text.RegularExpressions.Regex.Match(lContent, "(?<=(XMLNS_))\w*\:{0}").Value
                            lNamespaceURI = Text.RegularExpressions.Regex.Replace(lContent, "(?<=(XMLNS_)).*?(?==)", "")
                            '''ADD NAMESPACE TO NAMESPACE MANAGER
                            xMAN.AddNamespace(lNamespace, lNamespaceURI)
                            If Not bSilent Then LogMessage("Added Namespace " & lNamespace & " with content " & lNamespaceURI, LogMessageEnum.eNormal, gAutoLog, False)
                            ' Strips the lowercase xmlns_ declaration so a later pass on the same
                            ' line does not register it again.
                            lContent = Text.RegularExpressions.Regex.Replace(lContent, "xmlns_[a-z_A-Z]*=.+?(?="">)", "")
                        End If
                        If lContent.Contains("$prefix_start$") Then
                            lContent = lContent.Remove(lContent.IndexOf("$prefix_start$"), "$prefix_start$".Length)
                        End If
                    End While
                End If
            Next
            With Now.Subtract(initTime)
                ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
                lLastTimeDuration = CInt(.TotalMilliseconds)
            End With
        Catch ex As Exception
            lErrorMessage = "XML file error " & ex.Message
            lOpen = False
            Return False
        End Try
        lOpen = True
        Return True
    End Function
    ''' <summary>
    ''' Input that contains a newline, then "QUERY ", then text up to "=" is a layout directive: it
    ''' only changes lHorizontal and returns True, leaving the dataset as it was. Any other input is
    ''' an XPath expression evaluated with the registered prefixes.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "(?<=(\nQUERY\s)).*?(?==)") Then
                Dim lExpression As String = System.Text.RegularExpressions.Regex.Match(sqlQuery, "(?<=(\nQUERY\s)).*?(?==)").Value.Trim.ToLower
                ' The text is trimmed and lowercased, so "\nQUERY Horizontal =" selects
                ' horizontal; "xml" and "horizontal" choose horizontal, and everything else
                ' chooses vertical.
                Select Case lExpression
                    Case "xml", "horizontal"
                        lHorizontal = True
                    Case "horizontal-xml", "horizontal_xml"
                        lHorizontal = False
                    Case Else
                        lHorizontal = False
                End Select
                Dim strMessage As String = "Horizontal set to " & lHorizontal.ToString
                LogMessage(strMessage, LogMessageEnum.eNormal, gAutoLog, False)
            Else
                lLastTimeDuration = 0
                Dim initTime As DateTime = Now
                lIsNonquery = False
                lAffectedRecords = 0
                Dim n As Integer = 1
                ' An invalid expression throws here, before the dataset is replaced, so
                ' ReadDataset still returns the previous result.
                xITT = xNAV.Select(sqlQuery, xMAN)
                dbDataset = New DataSet
                Dim lDataTable As New DataTable("listTable")
                Dim lRow As DataRow

                'SET COLUMNS
                If Not lHorizontal Then
                    lDataTable.Columns.Add(New DataColumn("Nivel"))           '0
                    lDataTable.Columns.Add(New DataColumn("Tree Position"))   '1
                    lDataTable.Columns.Add(New DataColumn("VALUE"))           '2
                    lDataTable.Columns.Add(New DataColumn("Name"))            '3
                    lDataTable.Columns.Add(New DataColumn("LocalName"))       '4
                    lDataTable.Columns.Add(New DataColumn("Prefix"))          '5
                    lDataTable.Columns.Add(New DataColumn("InnerXML"))        '6
                    lDataTable.Columns.Add(New DataColumn("OuterXML"))        '7
                    lDataTable.Columns.Add(New DataColumn("BaseURI"))         '8
                    lDataTable.Columns.Add(New DataColumn("NamespaceURI"))    '9
                End If
                While xITT.MoveNext()
                    ' Selected nodes are numbered from 1; this number is the root of each Tree
                    ' Position.
                    lTreeInfo = n.ToString
                    lRow = lDataTable.NewRow()

                    ' Vertical mode adds the Main row before recursing, so it comes before its
                    ' attribute and child rows.
                    If Not lHorizontal Then
                        lRow("Nivel") = "Main"
                        lRow("Tree Position") = lTreeInfo
                        lRow("VALUE") = xITT.Current.Value
                        lRow("Name") = xITT.Current.Name
                        lRow("LocalName") = xITT.Current.LocalName
                        lRow("Prefix") = xITT.Current.Prefix
                        lRow("InnerXML") = xITT.Current.InnerXml
                        lRow("OuterXML") = xITT.Current.OuterXml
                        lRow("BaseURI") = xITT.Current.BaseURI
                        lRow("NamespaceURI") = xITT.Current.NamespaceURI
                    Else
                        ' In horizontal mode a repeated name reuses its column, so a later node
                        ' overwrites an earlier value in the same row.
                        If lDataTable.Columns.IndexOf("ROOT." & xITT.Current.Name) < 0 Then
                            lDataTable.Columns.Add(New DataColumn("ROOT." & xITT.Current.Name))
                        End If
                        lRow("ROOT." & xITT.Current.Name) = xITT.Current.Value
                    End If
                    If Not lHorizontal Then
                        lDataTable.Rows.Add(lRow)
                    End If
                    If xITT.Current.HasAttributes Then
                        ' A helper failure aborts the query and keeps the helper's message; the
                        ' partial table is never added.
                        If Not getAttributes(xITT, lDataTable, lRow) Then
                            Return False
                        End If
                    End If
                    If xITT.Current.HasChildren Then
                        If Not getChildren(xITT, lDataTable, lTreeInfo, lRow) Then Return False
                    End If
                    ' Horizontal rows are added only after attributes and descendants have filled
                    ' them.
                    If lHorizontal Then
                        lDataTable.Rows.Add(lRow)
                    End If
                    n += 1
                End While
                dbDataset.Tables.Add(lDataTable)
                ' Counts rows, not nodes: an element with one attribute and one text child gives
                ' three rows vertically but one row horizontally.
                lAffectedRecords = lDataTable.Rows.Count
                If lAffectedRecords < 0 Then lAffectedRecords = 0
                With Now.Subtract(initTime)
                    lLastTimeDuration = CInt(.TotalMilliseconds)
                End With
            End If
            Return True
        Catch ex As Exception
            lErrorMessage = "Query error " & ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Always returns False with the message; there is no XML output in this mode.
    ''' </summary>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "You can not uses this function in this data mode."
        Return False
    End Function
    ''' <summary>
    ''' Depth-first walk over every child node kind, appending the child index to the parent
    ''' position, so child 2 of "1.3" becomes "1.3.2". Vertical mode adds a Child row per child;
    ''' horizontal mode writes every descendant into lRow, the selected node's row, so the whole
    ''' subtree collapses into one row.
    ''' </summary>
    Private Function getChildren(ByRef myItt As XPathNodeIterator, ByRef lDataTable As DataTable, ByVal strTreeInfo As String, ByRef lRow As DataRow) As Boolean
        Try
            Dim lItt As XPathNodeIterator = myItt.Current.SelectChildren(XPathNodeType.All)
            Dim n As Integer = 1
            While lItt.MoveNext
                lTreeInfo = strTreeInfo & "." & n.ToString
                If lItt.Current.HasAttributes Then
                    If Not getAttributes(lItt, lDataTable, lRow) Then Return False
                End If
                ' Children with an empty Value get no row but are still recursed into below. An
                ' element's Value includes its descendants' text, so nested text appears in
                ' several rows.
                If lItt.Current.Value <> "" Then
                    If lHorizontal Then
                        If lDataTable.Columns.IndexOf("ROOT." & lItt.Current.Name) < 0 Then
                            lDataTable.Columns.Add(New DataColumn("ROOT." & lItt.Current.Name))
                        End If
                        ' A text node's Name is empty, so its value goes into a column named just
                        ' "ROOT.".
                        lRow("ROOT." & lItt.Current.Name) = lItt.Current.Value
                    Else
                        Dim lRow2 As DataRow
                        lRow2 = lDataTable.NewRow()
                        lRow2("Nivel") = "Child"
                        lRow2("Tree Position") = lTreeInfo
                        lRow2("VALUE") = lItt.Current.Value
                        lRow2("Name") = lItt.Current.Name
                        lRow2("LocalName") = lItt.Current.LocalName
                        lRow2("Prefix") = lItt.Current.Prefix
                        lRow2("InnerXML") = lItt.Current.InnerXml
                        lRow2("OuterXML") = lItt.Current.OuterXml
                        lRow2("BaseURI") = lItt.Current.BaseURI
                        lRow2("NamespaceURI") = lItt.Current.NamespaceURI
                        lDataTable.Rows.Add(lRow2)
                    End If
                End If
                If lItt.Current.HasChildren Then
                    If Not getChildren(lItt, lDataTable, lTreeInfo, lRow) Then Return False
                End If
                n += 1
            End While
            Return True
        Catch ex As Exception
            lErrorMessage = "Get Children error " & ex.Message
            Return False
        End Try
    End Function
    Private Function getAttributes(ByRef myItt As XPathNodeIterator, ByRef lDataTable As DataTable, ByRef lRow As DataRow) As Boolean
        Try
            ' Works on a clone so moving onto attributes leaves the caller's iterator on its
            ' element.
            Dim lPos As XPathNodeIterator = myItt.Clone()
            Dim lRow2 As DataRow
            If lPos.Current.MoveToFirstAttribute() Then
                ' The body runs once for the first attribute, then once for each further
                ' attribute.
                Do
                    If Not lHorizontal Then
                        lRow2 = lDataTable.NewRow()
                        lRow2("Nivel") = "Attribute"
                        lRow2("Tree Position") = lTreeInfo
                        lRow2("VALUE") = lPos.Current.Value
                        lRow2("Name") = lPos.Current.Name
                        lRow2("LocalName") = lPos.Current.LocalName
                        lRow2("Prefix") = lPos.Current.Prefix
                        lRow2("InnerXML") = lPos.Current.InnerXml
                        lRow2("OuterXML") = lPos.Current.OuterXml
                        lRow2("BaseURI") = lPos.Current.BaseURI
                        lRow2("NamespaceURI") = lPos.Current.NamespaceURI
                        lDataTable.Rows.Add(lRow2)
                    Else
                        If lDataTable.Columns.IndexOf("ROOT." & lPos.Current.Name) < 0 Then
                            lDataTable.Columns.Add(New DataColumn("ROOT." & lPos.Current.Name))
                        End If
                        lRow("ROOT." & lPos.Current.Name) = lPos.Current.Value
                    End If
                Loop While lPos.Current.MoveToNextAttribute()
            End If
            Return True
        Catch ex As Exception
            lErrorMessage = "Get Attributes error " & ex.Message
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns Nothing before the first XPath query; it keeps the last dataset when a directive or
    ''' a failed Select runs.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function
    ''' <summary>
    ''' Always returns False with the message; the arguments are not read.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName As String(), ByVal colType As String(), ByVal colSize As String(), ByVal colValue As String(), ByVal colDirection As String(), ByVal colVariable As String()) As Boolean
        lErrorMessage = "You can not uses this function in this data mode."
        Return False
    End Function
End Class
