Imports System.Xml.XPath
Imports System.Xml
Imports System.Text.RegularExpressions

''' <summary>
''' Reads an XML file through an XPathDocument and flattens each XPath query result into one
''' DataTable named "dataset". Open must succeed before Query, because Query uses the navigator and
''' namespace manager that Open builds.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseXML
    Private xDOC As XPathDocument
    Private xNAV As XPathNavigator
    Private xITT As XPathNodeIterator
    Private xMAN As XmlNamespaceManager
    ''' <summary>
    ''' Holds the tree path of the node being written. Query and getChildren both overwrite it, and
    ''' getAttributes reads it, so the order of calls decides which path attribute rows receive.
    ''' </summary>
    Private lTreeInfo As String

    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lXMLfile As String
    'This is the set of data integrally copied from what's on the DB
    'and produced when a query is performed
    Private dbDataset As DataSet

    Private lOpen As Boolean
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer

    Private lTransaction As Boolean

    Private lHorizontal As Boolean

    ' ----------------------------------------------------------------------------
    'Property:          HorizontalOutput
    ' ----------------------------------------------------------------------------
    'Description:       This property writes the horizontal output of a query
    'Acceptedvalues:    True or False
    ' ----------------------------------------------------------------------------
    Public WriteOnly Property HorizontalOutput() As Boolean
        Set(value As Boolean)
            ' A SELECT command passed to Query also sets this, and the value stays in force for
            ' every later query.
            lHorizontal = value
        End Set
    End Property

    ' ----------------------------------------------------------------------------
    'Property:          LastDuration
    ' ----------------------------------------------------------------------------
    'Description:       This property reads the last value for the query duration
    'Acceptedvalues:    Integer number
    ' ----------------------------------------------------------------------------
    Public ReadOnly Property LastDuration() As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property

    ' ----------------------------------------------------------------------------
    'Property:          isNonQuery
    ' ----------------------------------------------------------------------------
    'Description:       This property reads the value of the query output
    '                   if it's an updating query
    'Acceptedvalues:    True or False
    ' ----------------------------------------------------------------------------
    Public ReadOnly Property isNonQuery() As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property

    ' ----------------------------------------------------------------------------
    'Property:          AffectedRecords
    ' ----------------------------------------------------------------------------
    'Description:       This property reads the value of the affected records
    '                   by the specific query
    'Acceptedvalues:    Integer number
    ' ----------------------------------------------------------------------------
    Public ReadOnly Property AffectedRecords() As Integer
        Get
            Return lAffectedRecords
        End Get
    End Property

    ' ----------------------------------------------------------------------------
    'Property:          ErrorMessage
    ' ----------------------------------------------------------------------------
    'Description:       This property reads the error message if the Open() or 
    '                   RunStoredProcedure() or Query() methods returned errors
    'Acceptedvalues:    Text
    ' ----------------------------------------------------------------------------
    Public ReadOnly Property ErrorMessage() As String
        Get
            Return lErrorMessage
        End Get
    End Property

    ' ----------------------------------------------------------------------------
    'Property:          SchemaTables
    ' ----------------------------------------------------------------------------
    'Description:       This property reads all the database tables into a list
    '                   of names
    'Acceptedvalues:    Collection of Texts
    ' ----------------------------------------------------------------------------
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return New DataTable
        End Get
    End Property

    ' ----------------------------------------------------------------------------
    'Property:          SchemaColumns
    ' ----------------------------------------------------------------------------
    'Description:       This property reads all the database tables or one table's
    '                   columns into a list of names
    'Acceptedvalues:    Collection of columns names
    '                   Table name
    ' ----------------------------------------------------------------------------
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            Return New DataTable
        End Get
    End Property

    ' ----------------------------------------------------------------------------
    'Property:          XMLfile
    ' ----------------------------------------------------------------------------
    'Description:       This property writes the XML file ready to be read and 
    '                   to be connected
    'Acceptedvalues:    XML file and path
    ' ----------------------------------------------------------------------------
    Public WriteOnly Property XMLfile() As String
        Set(value As String)
            lXMLfile = value
        End Set
    End Property

    ' ----------------------------------------------------------------------------
    'Property:          isOpen
    ' ----------------------------------------------------------------------------
    'Description:       This property reads the status of the file if is already
    '                   open and ready to be accessed
    'Acceptedvalues:    True or False
    ' ----------------------------------------------------------------------------
    Public ReadOnly Property isOpen() As Boolean
        Get
            Return lOpen
        End Get
    End Property

    ' ----------------------------------------------------------------------------
    'Property:          ConnectionTimeout
    ' ----------------------------------------------------------------------------
    'Description:       This property writes the timeout value for the
    '                   connection
    'Acceptedvalues:    Numbers of seconds as Integer number
    ' ----------------------------------------------------------------------------
    Public WriteOnly Property ConnectionTimeout() As Integer
        Set(value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    ' ----------------------------------------------------------------------------
    'Property:          QueryTimeout
    ' ----------------------------------------------------------------------------
    'Description:       This property writes the timeout value for the
    '                   executed queries
    'Acceptedvalues:    Numbers of seconds as Integer number
    ' ----------------------------------------------------------------------------
    Public WriteOnly Property QueryTimeout() As Integer
        Set(value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    ' ----------------------------------------------------------------------------
    'Method:            BeginTransaction
    ' ----------------------------------------------------------------------------
    'Description:       This method begins the database transaction
    'Arguments:         
    'Returns:           
    ' ----------------------------------------------------------------------------
    Public Sub BeginTransaction()
        Try
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try

    End Sub

    ' ----------------------------------------------------------------------------
    'Method:            CommitTransaction
    ' ----------------------------------------------------------------------------
    'Description:       This method commits the database transaction
    'Arguments:         
    'Returns:           
    ' ----------------------------------------------------------------------------
    Public Sub CommitTransaction()
        Try
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

    ' ----------------------------------------------------------------------------
    'Method:            RollbackTransaction
    ' ----------------------------------------------------------------------------
    'Description:       This method rolls back the database transaction
    'Arguments:         
    'Returns:           
    ' ----------------------------------------------------------------------------
    Public Sub RollbackTransaction()
        Try
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

    ' ----------------------------------------------------------------------------
    'Method:            Open
    ' ----------------------------------------------------------------------------
    'Description:       This method opens the connection
    'Arguments:         
    'Returns:           True or False
    ' ----------------------------------------------------------------------------
    Public Function Open(Optional bSilent As Boolean = False) As Boolean
        Dim lTimeDuration As DateTime
        Dim lLine As String
        Dim lPrefix As String
        Dim lNamespace As String
        Dim i As Integer
        Dim lFileLines() As String
        Dim lElapsed As TimeSpan
        Try
            lTransaction = False
            lLastTimeDuration = 0
            lTimeDuration = Now

            Dim lSettings As New XmlReaderSettings
            ' DTDs are parsed, so entity declarations inside the file are expanded, but with no
            ' resolver nothing outside the file is fetched.
            lSettings.DtdProcessing = DtdProcessing.Parse
            lSettings.XmlResolver = Nothing
            ' The XPathDocument is read-only and fully loaded here, so the reader and its file
            ' handle can close before the file is read again below.
            Using lReader As XmlReader = XmlReader.Create(lXMLfile, lSettings)
                xDOC = New XPathDocument(lReader)
            End Using
            xNAV = xDOC.CreateNavigator

            ' We must support having multiple namespaces which would otherwise cause an exception
            'Setting up namespaces
            xMAN = New XmlNamespaceManager(xNAV.NameTable)


            ' Namespaces are found by scanning the raw text one line at a time, separately from
            ' the parsed document.
            lFileLines = System.IO.File.ReadAllLines(lXMLfile)

            For i = 0 To lFileLines.Length - 1
                lLine = lFileLines(i)
                If Regex.IsMatch(lLine, "xmlns", RegexOptions.IgnoreCase) Then
                    ' Every matching line is registered under the one prefix "nmsp". AddNamespace
                    ' replaces an existing mapping for a prefix, so the last matching line is the
                    ' one that stays bound.
                    xMAN.AddNamespace("nmsp", Regex.Replace(lLine, "xmlns:", ""))
                    If Not bSilent Then LogMessage("Adding namespace: " & Regex.Replace(lLine, "xmlns:", ""), LogMessageEnum.eNormal, gAutoLog, False)
                    ' This test is case-insensitive, while the check just below is case-sensitive.
                    lLine = Regex.Replace(lLine, "<[a-zA-Z]+:[a-zA-Z]+", "<")
                End If

                ''''''''''''''''''''''''''''''''''''''''''''
                ' This Version will check if there's namespaces that might be duplicated
                ' with different prefixes
                ''''''''''''''''''''''''''''''''''''''''''''
                If lLine.Contains("xmlns") Then
                    While lLine.Contains("xmlns")
                        If Regex.IsMatch(lLine, "xmlns") Then
                            lPrefix = Regex.Replace(lLine, "xmlns:", "")
                            lNamespace = Regex.Replace(lLine, "xmlns:", "")
                            'Has More Namespaces
                            xMAN.AddNamespace(lPrefix, lNamespace)
                            If Not bSilent Then LogMessage("XPath Namespace: " & lPrefix & " | " & lNamespace, LogMessageEnum.eNormal, gAutoLog, False)
                            ' Regex.Replace removes every occurrence at once, so this loop makes
                            ' one pass per line.
                            lLine = Regex.Replace(lLine, "xmlns", "")
                        End If
                    End While
                End If
                ''''''''''''''''''''''''''''''''''''''''''''

            Next
            lElapsed = Now.Subtract(lTimeDuration)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(lElapsed.TotalMilliseconds)

            lOpen = True
            Return True
        Catch ex As Exception
            ' Any failure, from a missing file to malformed XML or a rejected namespace, ends
            ' here. When that happens, isOpen is set to False.
            lErrorMessage = "Error while connecting to the selected database > " & ex.Message
            lOpen = False
            Return False
        End Try
    End Function

    ' ----------------------------------------------------------------------------
    'Method:            Query
    ' ----------------------------------------------------------------------------
    'Description:       This method sets the output layout on a SELECT command
    '                   or performs an XPath query
    'Arguments:         ByVal sqlQuery As String
    'Returns:           True or False
    ' ----------------------------------------------------------------------------
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim lTimerEnd As DateTime
        Dim lDBtable As DataTable
        Dim numTreeLeaf As Integer
        Dim lDBrecord As DataRow
        Dim lElapsed As TimeSpan

        Try
            ' SELECT chooses the output layout
            If Regex.IsMatch(sqlQuery, "^select") Then
                ' Tabs and line breaks are removed but spaces are kept, so "select *" matches only
                ' with no trailing space or exactly one.
                Dim copyQuery As String = Regex.Replace(sqlQuery, "\t|\n|\r", "").ToLower
                If copyQuery = "select *" OrElse
                   copyQuery = "select * " Then
                    lHorizontal = True
                ElseIf copyQuery = "select.[treeinfo],[xelementvalue],[xelementname]" OrElse
                       copyQuery = "select treeinfo,xelementvalue,xelementname" Then
                    lHorizontal = False
                Else
                    lHorizontal = False
                End If
                Call LogMessage("HORIZONTAL OUTPUT: " & lHorizontal.ToString, LogMessageEnum.eNormal, gAutoLog, False)
                ' The layout command runs no query and leaves the previous dataset and counters
                ' unchanged.
                Return True
            Else
                ''''''''''''''''''''''''''''''''''''''
                ' Performing the query
                lLastTimeDuration = 0
                lTimerEnd = Now
                lIsNonquery = False
                lAffectedRecords = 0
                numTreeLeaf = 1

                ' If Open has not succeeded, xNAV is Nothing and the call fails into the Catch
                ' below.
                xITT = xNAV.Select(sqlQuery, xMAN)

                ' The dataset is replaced before any rows are built. If the query fails partway,
                ' ReadDataset returns an empty dataset with no table.
                dbDataset = New DataSet
                lDBtable = New DataTable("dataset")

                ' The vertical layout has fixed columns. The horizontal layout starts with none
                ' and adds one column per distinct name it meets.
                If Not lHorizontal Then
                    lDBtable.Columns.Add(New DataColumn("recID"))
                    lDBtable.Columns.Add(New DataColumn("treeInfo"))
                    lDBtable.Columns.Add(New DataColumn("xElementValue"))
                    lDBtable.Columns.Add(New DataColumn("xElementName"))
                    lDBtable.Columns.Add(New DataColumn("xElementTag"))
                    lDBtable.Columns.Add(New DataColumn("xElementBaseURI"))
                    lDBtable.Columns.Add(New DataColumn("xElementPrefix"))
                    lDBtable.Columns.Add(New DataColumn("xElementParent"))
                    lDBtable.Columns.Add(New DataColumn("xElementInnerXML"))
                    lDBtable.Columns.Add(New DataColumn("xElementNamespace"))
                End If

                While xITT.MoveNext()
                    ' We assume that every record to be a different leaf. 
                    ' The actual used condition is THE INDEX OF THE CHILD
                    lTreeInfo = numTreeLeaf.ToString()

                    ' Creating a row to insert retaining the index of the node and reading every sub-node
                    lDBrecord = lDBtable.NewRow

                    If lHorizontal Then
                        ' Every element gets its own value column, created the first time
                        ' the element is found in the table
                        If lDBtable.Columns.IndexOf("Value-" & xITT.Current.Name) < 0 Then
                            ' Rows written before a column existed hold DBNull in that column.
                            lDBtable.Columns.Add(New DataColumn("Value-" & xITT.Current.Name))
                        End If

                        ' Elements, attributes and descendants that share a name also share a
                        ' "Value-" column, so within one row the last value written wins.
                        lDBrecord.Item("Value-" & xITT.Current.Name) = xITT.Current.Value
                    Else
                        lDBrecord.Item("recID") = "node"
                        lDBrecord.Item("treeInfo") = lTreeInfo

                        ' Every element the iterator will navigate to, is available as its value, the name
                        ' will be its tag name and the parent will be the whole xml element
                        lDBrecord.Item("xElementValue") = xITT.Current.Value
                        lDBrecord.Item("xElementName") = xITT.Current.Name
                        lDBrecord.Item("xElementTag") = xITT.Current.LocalName
                        lDBrecord.Item("xElementPrefix") = xITT.Current.Prefix
                        lDBrecord.Item("xElementInnerXML") = xITT.Current.InnerXml
                        lDBrecord.Item("xElementParent") = xITT.Current.OuterXml
                        lDBrecord.Item("xElementBaseURI") = xITT.Current.BaseURI
                        lDBrecord.Item("xElementNamespace") = xITT.Current.NamespaceURI
                    End If

                    If Not lHorizontal Then
                        ' In the vertical layout the node row is added first, so it comes before
                        ' its own attribute and sub-node rows.
                        lDBtable.Rows.Add(lDBrecord)
                    End If

                    ''Start: Attributes Retrieve
                    If xITT.Current.HasAttributes Then
                        ' Attributes are read before children, while lTreeInfo still holds this
                        ' match's own path.
                        If Not getAttributes(xITT, lDBtable, lDBrecord) Then Return False
                    End If
                    ''End: Attributes Retrieve               

                    ''Start: Children Retrieve
                    If xITT.Current.HasChildren Then
                        If Not getChildren(xITT, lDBtable, lTreeInfo, lDBrecord) Then Return False
                    End If
                    ''End: Children Retrieve        

                    If lHorizontal Then
                        ' In the horizontal layout the row is added only after attributes and
                        ' children have filled its columns. This gives exactly one row per match.
                        lDBtable.Rows.Add(lDBrecord)
                    End If

                    ' Additional leaf
                    numTreeLeaf += 1
                End While

                dbDataset.Tables.Add(lDBtable)
                lAffectedRecords = lDBtable.Rows.Count
                If lAffectedRecords < 0 Then
                    lAffectedRecords = 0
                End If

                lElapsed = Now.Subtract(lTimerEnd)
                lLastTimeDuration = CInt(lElapsed.TotalMilliseconds)
            End If
        Catch ex As Exception
            lErrorMessage = "Error while running your command > " & ex.Message
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Always fails, and callers get the reason from ErrorMessage.
    ''' </summary>
    Public Function XMLoutput(XMLfile As String) As Boolean
        lErrorMessage = "Write Access not implemented"
        Return False
    End Function

    ''' <summary>
    ''' Walks every descendant depth-first, to the depth of the XML nesting. In the horizontal
    ''' layout every value goes into the single row lRow of the top-level match.
    ''' </summary>
    Private Function getChildren(ByRef myItt As XPathNodeIterator, ByRef lDataTable As DataTable, ByVal strTreeInfo As String, ByRef lRow As DataRow) As Boolean
        Dim lElementNumber As Integer
        Dim lChildren As XPathNodeIterator
        Dim lDBrecord As DataRow

        Try
            ' Checking for children
            lChildren = myItt.Current.SelectChildren(XPathNodeType.All)
            lElementNumber = 1
            While lChildren.MoveNext()
                ' This must be set before getAttributes below, which reads the field to label the
                ' child's attribute rows.
                lTreeInfo = strTreeInfo & "," & lElementNumber.ToString()

                If lChildren.Current.HasAttributes Then
                    If Not getAttributes(lChildren, lDataTable, lRow) Then Return False
                End If

                ' Text and comment nodes have an empty Name and get no row of their own. Their
                ' text is still part of the parent's Value.
                If lChildren.Current.Name = "" Then
                    ' Don't add the row
                Else
                    ' Get Column
                    If lHorizontal Then
                        If lDataTable.Columns.IndexOf("Value-" & lChildren.Current.Name) < 0 Then
                            lDataTable.Columns.Add(New DataColumn("Value-" & lChildren.Current.Name))
                        End If

                        lRow.Item("Value-" & lChildren.Current.Name) = lChildren.Current.Value
                    Else
                        lDBrecord = lDataTable.NewRow
                        lDBrecord.Item("recID") = "sub-node"
                        lDBrecord.Item("treeInfo") = lTreeInfo
                        lDBrecord.Item("xElementValue") = lChildren.Current.Value
                        lDBrecord.Item("xElementName") = lChildren.Current.Name
                        lDBrecord.Item("xElementTag") = lChildren.Current.LocalName
                        lDBrecord.Item("xElementPrefix") = lChildren.Current.Prefix
                        lDBrecord.Item("xElementInnerXML") = lChildren.Current.InnerXml
                        lDBrecord.Item("xElementParent") = lChildren.Current.OuterXml
                        lDBrecord.Item("xElementBaseURI") = lChildren.Current.BaseURI
                        lDBrecord.Item("xElementNamespace") = lChildren.Current.NamespaceURI
                        lDataTable.Rows.Add(lDBrecord)
                    End If
                End If

                ' GoIntoDeep
                If lChildren.Current.HasChildren Then
                    ' The recursion overwrites lTreeInfo, and the next pass resets it at the top
                    ' of the loop.
                    If Not getChildren(lChildren, lDataTable, lTreeInfo, lRow) Then Return False
                End If
                lElementNumber += 1
            End While

            Return True
        Catch ex As Exception
            lErrorMessage = "Error in children mapping >" & ex.Message
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Writes one row per attribute in the vertical layout, or fills lRow in the horizontal one.
    ''' Namespace declarations are not attributes in the XPath model, so they never appear here.
    ''' </summary>
    Private Function getAttributes(ByRef myItt As XPathNodeIterator, ByRef lDataTable As DataTable, ByRef lRow As DataRow) As Boolean
        Dim lHasAttribute As Boolean
        Dim lAttributes As XPathNodeIterator
        Dim lDBrecord As DataRow

        Try
            ' Cloning lets the attribute walk move the clone's node rather than the caller's,
            ' which the caller still reads after this call returns.
            lAttributes = myItt.Clone
            lHasAttribute = lAttributes.Current.MoveToFirstAttribute()
            'Loop
            While lHasAttribute

                If lHorizontal Then
                    If lDataTable.Columns.IndexOf("Value-" & lAttributes.Current.Name) < 0 Then
                        lDataTable.Columns.Add(New DataColumn("Value-" & lAttributes.Current.Name))
                    End If

                    lRow.Item("Value-" & lAttributes.Current.Name) = lAttributes.Current.Value
                Else
                    lDBrecord = lDataTable.NewRow
                    lDBrecord.Item("recID") = "attribute"
                    ' Column lookup by name falls back to a case-insensitive match, so "treeinfo"
                    ' resolves to the "treeInfo" column.
                    lDBrecord.Item("treeinfo") = lTreeInfo
                    lDBrecord.Item("xElementValue") = lAttributes.Current.Value

                    'Storing NAME of the ATTRIBUTE as its name
                    lDBrecord.Item("xElementName") = lAttributes.Current.Name
                    lDBrecord.Item("xElementTag") = lAttributes.Current.LocalName

                    lDBrecord.Item("xElementPrefix") = lAttributes.Current.Prefix
                    lDBrecord.Item("xElementInnerXML") = lAttributes.Current.InnerXml
                    lDBrecord.Item("xElementParent") = lAttributes.Current.OuterXml
                    lDBrecord.Item("xElementBaseURI") = lAttributes.Current.BaseURI
                    lDBrecord.Item("xElementNamespace") = lAttributes.Current.NamespaceURI
                    lDataTable.Rows.Add(lDBrecord)
                End If

                lHasAttribute = lAttributes.Current.MoveToNextAttribute()
            End While
            Return True
        Catch ex As Exception
            lErrorMessage = "Error into Attributes mapping >" & ex.Message
            Return False
        End Try
    End Function

    ' ----------------------------------------------------------------------------
    'Function:          ReadDataset
    ' ----------------------------------------------------------------------------
    'Description:       This method queries the transposed dataset from a query
    'Arguments:         
    'Returns:           Dataset
    ' ----------------------------------------------------------------------------
    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function

    ' ----------------------------------------------------------------------------
    'Method:            RunStoredProcedure
    ' ----------------------------------------------------------------------------
    'Description:       This method uses a Stored Procedure: please add stored
    '                   procedures management here
    'Arguments:         ByVal colSPname As String
    '                   ByVal colName() As String
    '                   ByVal colType() As String
    '                   ByVal colSize() As String
    '                   ByVal colValue() As String
    '                   ByVal colDirection() As String
    '                   ByVal colVariable() As String
    'Returns:           True or False
    ' ----------------------------------------------------------------------------
    Public Function RunStoredProcedure(colSPname As String, colName() As String, colType() As String, colSize() As String, colValue() As String, colDirection() As String, colVariable() As String) As Boolean
        ' Always fails, and callers get the reason from ErrorMessage.
        lErrorMessage = "Function not supported"
        Return False
    End Function

End Class
