' Runs XPath expressions against an XML file and returns each result as a DataSet. The calls mimic
' a database interface: Open loads the document and registers namespaces, Query fills one table,
' and ReadDataset hands it back. Open must succeed before Query, because Query selects through the
' navigator and namespace manager that Open creates. Query can lay results out in two ways. In
' vertical mode each node, attribute and child gets its own row under fixed columns. In horizontal
' mode each matched node is one row, and its element and attribute names become columns.
' getChildren and getAttributes fill the table recursively and share the lTreeInfo field and the
' horizontal flag.
Imports System.Xml
Imports System.Xml.XPath
Imports System.Text.RegularExpressions


<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseXML
    Private xDOC As XPath.XPathDocument
    Private xNAV As XPath.XPathNavigator
    Private xITT As XPath.XPathNodeIterator
    ''' <summary>
    ''' Holds the prefix-to-URI pairs that Open finds in the file; Query passes it to Select so
    ''' prefixed XPath names resolve.
    ''' </summary>
    Private xMAN As Xml.XmlNamespaceManager
    ''' <summary>
    ''' Dotted position of the node being written, such as "2.3.1" for the first child of the third
    ''' child of the second matched node. It is shared across the recursive calls and reset at each
    ''' loop step.
    ''' </summary>
    Private lTreeInfo As String = ""
    Private dbConnectTimeout As Integer = 30
    Private dbQueryTimeout As Integer = 300
    Private lXMLfile As String = ""
    ''' <summary>
    ''' Until the first Query it is an empty DataSet, so ReadDataset never returns Nothing.
    ''' </summary>
    Private dbDataset As DataSet = New DataSet
    Private lOpen As Boolean = False
    Private lErrorMessage As String = ""
    Private lAffectedRecords As Integer = 0
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean = False
    ''' <summary>
    ''' Chooses the table layout in Query and its helpers. A header query inside Query can overwrite
    ''' what HorizontalOutput set.
    ''' </summary>
    Private lHorizontal As Boolean = False
    '
    Public WriteOnly Property HorizontalOutput() As Boolean
        Set(ByVal value As Boolean)
            lHorizontal = value
        End Set
    End Property
    Public ReadOnly Property LastDuration() As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property
    Public ReadOnly Property isNonQuery() As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property
    Public ReadOnly Property AffectedRecords() As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property
    ''' <summary>
    ''' Each call returns a new empty table with no columns.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            'Not available
            Return New DataTable
        End Get
    End Property
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            'Not available
            Return New DataTable
        End Get
    End Property
    Public WriteOnly Property XMLfile() As String
        Set(ByVal value As String)
            lXMLfile = value
        End Set
    End Property
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property
    '
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property
    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property
    '
    Public Sub BeginTransaction()
        ' Only a flag is set here, and nothing in these methods reads it, so the transaction calls
        ' have no effect on queries.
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
    '
    ' la connessione al DB
    Public Function Open(Optional ByVal bSilent As Boolean = False) As Boolean
        ' Open parses the file into an XPathDocument and then reads it a second time as raw text
        ' lines to find namespace declarations, so the file must be readable both ways.
        Dim I As Integer, strSource As String
        Dim dtmStartTime As Date, tsTimeSpan As TimeSpan
        Dim xNamespace As String, xPrefix As String
        Dim xLines() As String

        Try
            '
            lTransaction = False
            '
            lLastTimeDuration = 0
            dtmStartTime = Now
            '
            ' faccio leggere al DOM l'XML
            xDOC = New XPath.XPathDocument(lXMLfile)
            ' A new navigator and namespace manager replace earlier ones, so each Open discards
            ' namespaces registered by a previous Open.
            xNAV = xDOC.CreateNavigator
            xMAN = New Xml.XmlNamespaceManager(xNAV.NameTable)
            '
            ' leggo il file
            xLines = IO.File.ReadAllLines(lXMLfile)
            '
            For I = 0 To xLines.Length - 1
                ' Declarations are found line by line, so a declaration split across lines is not
                ' picked up.
                strSource = xLines(I)
                '
                If Regex.IsMatch(strSource, "xmlns=", RegexOptions.IgnoreCase) Then
                    ' il namespace senza nome causa problemi con .Net, quindi gli assegno un prefisso
                    ' ATTENZIONE: posso togliere questo namespace perchè non lo verifico. Questa cosa
                    ' va fatta se e solo se io verifico ed autorizzo la richiesta di una procedura
                    xMAN.AddNamespace("def", Regex.Replace(strSource, ".*xmlns=""([^""]*)"".*", "$1"))
                    '
                    If Not bSilent Then
                        ' The default namespace is registered under the prefix "def". XPath 1.0
                        ' has no default namespace, so queries must write def:name for elements in
                        ' it.
                        LogMessage("Found default namespace " & Regex.Replace(strSource, ".*xmlns=""([^""]*)"".*", "$1"), LogMessageEnum.eNormal, gAutoLog, False)
                    End If
                    '
                    strSource = Regex.Replace(strSource, "xmlns=""([^:]*)""", "")
                End If
                '
                If strSource.Contains("xmlns:") Then
                    ' Each matched declaration is cut out of the line after it is registered,
                    ' which is what lets the While loop move on to the next one.
                    Do While strSource.Contains("xmlns:")
                        If Regex.IsMatch(strSource, "xmlns:[^=]*=""[^""]*""") Then
                            ' mi segno il namespace e lo prefisso
                            xNamespace = Regex.Replace(strSource, ".*xmlns:(.*)=.*", "$1")
                            xPrefix = Regex.Replace(strSource, "[^=]*""(.*)"">", "$1")
                            ' inserisco il namespace
                            xMAN.AddNamespace(xNamespace, xPrefix)
                            '
                            If Not bSilent Then
                                LogMessage("Found namespace for name """ & xNamespace & """ with prefix " & xPrefix, LogMessageEnum.eNormal, gAutoLog, False)
                            End If
                            '
                            strSource = Regex.Replace(strSource, "xmlns:[^=]*=""[^""]*""", "")
                        End If
                    Loop
                End If
                '
            Next I
            '
            tsTimeSpan = Now.Subtract(dtmStartTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.345 s gives 62345.
            lLastTimeDuration = CInt(tsTimeSpan.TotalMilliseconds)
            '
        Catch ex As Exception
            ' On failure lOpen turns False, and namespaces registered before the
            ' error stay in xMAN.
            lErrorMessage = "There was an error opening the database connection: " & ex.Message
            ' Callers should check ErrorMessage, since a failed Open still leaves Query able to
            ' run on an earlier navigator if one exists.
            lOpen = False
            Return False
        End Try
        '
        lOpen = True
        Return True
        '
    End Function
    ' la query dal DB
    Public Function Query(ByVal sqlQuery As String) As Boolean
        ' Query returns False on any failure with ErrorMessage set. Without a successful Open, the
        ' Select call throws and is caught.
        Dim I As Integer, myDR As DataRow
        Dim dtmStartTime As Date, tsTimeSpan As TimeSpan, MyTable As DataTable

        Try
            '
            If Regex.IsMatch(sqlQuery, "xer:HeaderTransmission") Then
                ' Reads the ConcurrentFunction attribute value, lower-cased. "eblockinfo" and
                ' "ereblock" turn horizontal output on, and any other value, including text that
                ' did not match, turns it off.
                Select Case Regex.Replace(sqlQuery, ".*ConcurrentFunction=""(.*)"".*", "$1").ToLower
                    Case "eblockinfo", "ereblock"
                        lHorizontal = True
                    Case "edestbind", "eremoveblock"
                        lHorizontal = False
                    Case Else
                        lHorizontal = False
                End Select
                '
                LogMessage("Horizontal output is " & lHorizontal.ToString, LogMessageEnum.eNormal, gAutoLog, False)
                ' A header query only switches the layout. The dataset, timing and record count
                ' keep their previous values.
                Return True
                '
            End If
            '
            lLastTimeDuration = 0
            dtmStartTime = Now
            lIsNonquery = False
            '
            lAffectedRecords = 0
            I = 1
            ' mi sposto sull'iteratore
            xITT = xNAV.Select(sqlQuery, xMAN)
            '
            dbDataset = New DataSet
            ' The table is rebuilt on every query, so horizontal columns from an earlier query do
            ' not carry over.
            MyTable = New DataTable("tableRead")
            ' In horizontal mode the table starts with no columns, and they are added as names are
            ' met.
            If Not lHorizontal Then
                MyTable.Columns.Add(New DataColumn("xpathName"))
                MyTable.Columns.Add(New DataColumn("treeInfo"))
                MyTable.Columns.Add(New DataColumn("value"))
                MyTable.Columns.Add(New DataColumn("name"))
                MyTable.Columns.Add(New DataColumn("localName"))
                MyTable.Columns.Add(New DataColumn("prefix"))
                MyTable.Columns.Add(New DataColumn("innerXml"))
                MyTable.Columns.Add(New DataColumn("outerXml"))
                MyTable.Columns.Add(New DataColumn("baseURI"))
                MyTable.Columns.Add(New DataColumn("namespaceURI"))
            End If
            '
            Do While xITT.MoveNext
                '
                lTreeInfo = I.ToString
                myDR = MyTable.NewRow()
                '
                If lHorizontal Then
                    ' Columns are named "e_" plus the element name. A node that repeats a name
                    ' already seen in the same row overwrites that cell.
                    If MyTable.Columns.IndexOf("e_" & xITT.Current.Name) < 0 Then
                        MyTable.Columns.Add(New DataColumn("e_" & xITT.Current.Name))
                    End If
                    myDR("e_" & xITT.Current.Name) = xITT.Current.Value
                Else
                    myDR("xpathName") = "root"
                    myDR("treeInfo") = lTreeInfo
                    myDR("value") = xITT.Current.Value
                    myDR("name") = xITT.Current.Name
                    myDR("localName") = xITT.Current.LocalName
                    myDR("prefix") = xITT.Current.Prefix
                    myDR("innerXml") = xITT.Current.InnerXml
                    myDR("outerXml") = xITT.Current.OuterXml
                    myDR("baseURI") = xITT.Current.BaseURI
                    myDR("namespaceURI") = xITT.Current.NamespaceURI
                End If
                '
                If Not lHorizontal Then
                    ' In vertical mode the node row is added before its attribute and child rows,
                    ' so rows appear in document order with the parent first.
                    MyTable.Rows.Add(myDR)
                End If
                '
                If xITT.Current.HasAttributes AndAlso Not getAttributes(xITT, MyTable, myDR) Then
                    ' Returning early leaves dbDataset as the new DataSet from above with no table
                    ' added.
                    Return False
                End If
                If xITT.Current.HasChildren AndAlso Not getChildren(xITT, MyTable, lTreeInfo, myDR) Then
                    Return False
                End If
                '
                If lHorizontal Then
                    ' In horizontal mode the row is added only after the helpers have filled
                    ' columns from all descendants into it.
                    MyTable.Rows.Add(myDR)
                End If
                '
                I = I + 1
            Loop
            '
            dbDataset.Tables.Add(MyTable)
            ' Vertical mode counts node, attribute and child rows together; horizontal mode counts
            ' matched nodes only.
            lAffectedRecords = MyTable.Rows.Count
            If lAffectedRecords < 0 Then lAffectedRecords = 0
            tsTimeSpan = Now.Subtract(dtmStartTime)
            lLastTimeDuration = CInt(tsTimeSpan.TotalMilliseconds)
            '
        Catch ex As Exception
            lErrorMessage = "There was an error reading the database: " & ex.Message
            Return False
        End Try
        '
        Return True
        '
    End Function
    ''' <summary>
    ''' Always fails with "Not Implemented".
    ''' </summary>
    Public Function XMLoutput(XMLfile As String) As Boolean

        ' non implementata qui
        lErrorMessage = "Not Implemented"
        Return False

    End Function
    ' la funzione mi spacca dei nodes in output XML rispettando la gerarchia di ogni singolo XMLfile e valore
    Private Function getChildren(ByRef myItt As System.Xml.XPath.XPathNodeIterator, _
     ByRef lDataTable As DataTable, strTreeInfo As String, ByRef lRow As DataRow) As Boolean

        ' Walks every child node of the iterator's current node, depth first. In vertical mode it
        ' writes one row per named child. In horizontal mode it writes into lRow, the row of the
        ' top-level match.
        Dim myIttC As System.Xml.XPath.XPathNodeIterator
        Dim myDR As DataRow
        Dim lChildrenID As Integer
        '
        Try
            '
            myIttC = myItt.Current.SelectChildren(Xml.XPath.XPathNodeType.All)
            ' Children are numbered from 1 within each parent, and the number is appended to the
            ' parent's treeInfo.
            lChildrenID = 1
            '
            Do While (myIttC.MoveNext())
                '
                lTreeInfo = strTreeInfo & "." & lChildrenID.ToString
                '
                If myIttC.Current.HasAttributes AndAlso Not getAttributes(myIttC, lDataTable, lRow) Then
                    ' lTreeInfo is already set to this child's position, so the child's attribute
                    ' rows carry the child's treeInfo.
                    Return False
                End If
                '
                ' se contiene qualcosa allora lo metto
                If myIttC.Current.Name <> "" Then
                    ' Text, comment and whitespace nodes have an empty Name and get no row or
                    ' column, but their text still shows in the parent's Value.
                    If lHorizontal Then
                        If lDataTable.Columns.IndexOf("e_" & myIttC.Current.Name) < 0 Then
                            lDataTable.Columns.Add(New DataColumn("e_" & myIttC.Current.Name))
                        End If
                        ' An element's Value is the joined text of all its descendants. Deeper
                        ' elements with the same name overwrite this cell later in the walk.
                        lRow("e_" & myIttC.Current.Name) = myIttC.Current.Value
                    Else
                        myDR = lDataTable.NewRow
                        myDR("xpathName") = "node"
                        myDR("treeInfo") = lTreeInfo
                        myDR("value") = myIttC.Current.Value
                        myDR("name") = myIttC.Current.Name
                        myDR("localName") = myIttC.Current.LocalName
                        myDR("prefix") = myIttC.Current.Prefix
                        myDR("innerXml") = myIttC.Current.InnerXml
                        myDR("outerXml") = myIttC.Current.OuterXml
                        myDR("baseURI") = myIttC.Current.BaseURI
                        myDR("namespaceURI") = myIttC.Current.NamespaceURI
                        '
                        lDataTable.Rows.Add(myDR)
                    End If
                End If
                '
                ' se ho figli li scansiono tutti 
                If myIttC.Current.HasChildren AndAlso Not getChildren(myIttC, lDataTable, lTreeInfo, lRow) Then
                    ' Recursion passes this child's treeInfo down, so grandchildren get three-part
                    ' numbers such as "1.2.1".
                    Return False
                End If
                '
                ' vado avanti
                lChildrenID = lChildrenID + 1
                '
            Loop
            '
            Return True
            '
        Catch ex As Exception
            lErrorMessage = "Get children error: " & ex.Message
            Return False
        End Try
        '
    End Function
    ' la funzione mi spacca gli attributi nei campi il risultato di ritorno
    Private Function getAttributes(ByRef myItt As System.Xml.XPath.XPathNodeIterator, _
     ByRef lDataTable As DataTable, ByRef lRow As DataRow) As Boolean

        ' Adds one row per attribute in vertical mode, or "a_" columns on lRow in horizontal mode.
        ' lRow is used only in horizontal mode.
        Dim myIttA As System.Xml.XPath.XPathNodeIterator
        Dim ExecRet As Boolean
        Dim myDR As DataRow
        '
        Try
            '
            ' mi clono l'iteratore attuale perchè poi mi cambia le cose!
            myIttA = myItt.Clone
            '
            ' se ci sono attributi allora scansiono la lista fino in fondo
            ExecRet = myIttA.Current.MoveToFirstAttribute
            ' MoveToFirstAttribute returns False when the node has no attributes, so the loop body
            ' does not run.
            Do While ExecRet
                '
                If lHorizontal Then
                    If lDataTable.Columns.IndexOf("a_" & myIttA.Current.Name) < 0 Then
                        lDataTable.Columns.Add(New DataColumn("a_" & myIttA.Current.Name))
                    End If
                    ' All attributes of the match and its descendants land on one row, so two
                    ' attributes with the same qualified name share one "a_" column and the later
                    ' one wins.
                    lRow("a_" & myIttA.Current.Name) = myIttA.Current.Value
                Else
                    ' Attribute rows use lTreeInfo as it stands on entry, which is the position of
                    ' the element that owns them.
                    myDR = lDataTable.NewRow
                    myDR("xpathName") = "attribute"
                    myDR("treeInfo") = lTreeInfo
                    myDR("value") = myIttA.Current.Value
                    myDR("name") = myIttA.Current.Name
                    myDR("localName") = myIttA.Current.LocalName
                    myDR("prefix") = myIttA.Current.Prefix
                    myDR("innerXml") = myIttA.Current.InnerXml
                    myDR("outerXml") = myIttA.Current.OuterXml
                    myDR("baseURI") = myIttA.Current.BaseURI
                    myDR("namespaceURI") = myIttA.Current.NamespaceURI
                    '
                    lDataTable.Rows.Add(myDR)
                End If
                '
                ExecRet = myIttA.Current.MoveToNextAttribute
            Loop
            '
            Return True
            '
        Catch ex As Exception
            lErrorMessage = "Attributes list error: " & ex.Message
            Return False
        End Try
        '
    End Function
    '
    ' ricevo un dataset come risultato, qui non ho una struttura definita e quindi lo leggo normalmente
    Public Function ReadDataset() As DataSet
        '
        Return dbDataset
        '
    End Function
    '
    Public Function RunStoredProcedure(ByVal colSPname As String, _
     ByVal colName() As String, _
     ByVal colType() As String, _
     ByVal colSize() As String, _
     ByVal colValue() As String, _
     ByVal colDirection() As String, _
     ByVal colVariable() As String) As Boolean
        '
        ' qui non implementata
        lErrorMessage = "Not Implemented"
        ' Always fails with "Not Implemented", whatever arguments are passed.
        Return False
        '
    End Function
    '
End Class
