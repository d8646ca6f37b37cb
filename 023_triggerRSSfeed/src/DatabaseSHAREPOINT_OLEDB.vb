' Wraps an OLE DB connection to SharePoint lists behind a small database-style interface. A caller
' sets Server, Mode, List and the timeouts, then calls Open to build a table of list aliases and
' connect to the site, then calls Query. Query replaces each alias in the SQL with its bracketed
' display name, remembers the matched alias, and reconnects to a URL built from that alias before
' running the statement. SELECT results are read through ReadDataset and other statements report
' AffectedRecords. Failures come back as a False return with ErrorMessage set, not as exceptions.
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseSHAREPOINT_OLEDB

#Region "Attributes"
    ''' <summary>
    ''' Declared WithEvents so dbCon_InfoMessage stays attached to whichever connection is currently
    ''' assigned, even though Open and Query both replace it.
    ''' </summary>
    Private WithEvents dbCon As OleDbConnection

    Private dbAdapter As OleDbDataAdapter
    Private dbDataset As DataSet

    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    'Internal Property variables
    Private lOpen As Boolean
    Private lDataSource As String
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    Private lServer As String
    Private lList As String
    Private lMode As String

    Private lSchemaTable As DataTable
    Private lSchemaColumns As DataTable

    Private lInternalQuery As String

    ''' <summary>
    ''' Holds the alias matched by the latest QueryInterpreter run, and Query builds its list URL
    ''' from it. If a query names no alias, the value from an earlier query is kept.
    ''' </summary>
    Private lCurrentListID As String

#End Region

#Region "Public Properties"
    Public WriteOnly Property Server() As String
        Set(ByVal Value As String)
            lServer = Value
        End Set
    End Property
    Public WriteOnly Property List() As String
        Set(ByVal Value As String)
            ' Turns commas and the spaces around them into backslashes, so "Tasks/Team Tasks ,
            ' News/Company News" is stored as "Tasks/Team Tasks\News/Company News". Spaces inside
            ' each entry are kept.
            lList = Regex.Replace(Value, "\s*,\s*", "\")
        End Set
    End Property
    Public WriteOnly Property Mode() As String
        Set(ByVal Value As String)
            lMode = Value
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
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            Return lSchemaTable
        End Get
    End Property
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            Return New DataTable
        End Get
    End Property
    Public ReadOnly Property Connection() As OleDbConnection
        Get
            Return dbCon
        End Get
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

#End Region

    ''' <summary>
    ''' These three only set ErrorMessage. They return nothing, so a caller learns of the refusal
    ''' only by reading ErrorMessage.
    ''' </summary>
    Public Sub BeginTransaction()
        lErrorMessage = "Transaction not supported in this Provider"
    End Sub
    Public Sub CommitTransaction()
        lErrorMessage = "Transaction not supported in this Provider"
    End Sub
    Public Sub RollbackTransaction()
        lErrorMessage = "Transaction not supported in this Provider"
    End Sub
    Public Function Open() As Boolean
        Try
            lSchemaTable = New DataTable
            lSchemaTable.Columns.Add("TableName")
            lSchemaTable.Columns.Add("DisplayName")
            lSchemaTable.Columns.Add("ListID")

            ' With an empty List no alias rows are added, and QueryInterpreter then passes every
            ' word through unchanged.
            If lList <> "" Then
                Try
                    Dim tmpTables() As String = lList.Split("\"c)
                    Dim tmpTable As String
                    Dim str As Integer
                    For str = 0 To tmpTables.Length - 1
                        tmpTable = tmpTables(str)
                        If tmpTable <> "" Then
                            Dim SchemaRow As DataRow = lSchemaTable.NewRow()
                            ' Every row gets the literal "ListID", which is the value
                            ' QueryInterpreter filters on, so all rows built here can match.
                            SchemaRow("ListID") = "ListID"
                            ' Each entry must be "TableName/DisplayName". An entry without "/"
                            ' throws at index 1, and Open fails with that error.
                            SchemaRow("TableName") = tmpTable.Split("/"c)(0)
                            SchemaRow("DisplayName") = tmpTable.Split("/"c)(1)
                            lSchemaTable.Rows.Add(SchemaRow)
                        End If
                    Next
                Catch ex As Exception
                    'there is an error
                    Throw
                End Try
            End If

            lSchemaColumns = New DataTable
            lSchemaColumns.Columns.Add("ColumnName")
            lSchemaColumns.Columns.Add("ColumnType")
            lSchemaColumns.Columns.Add("ColumnSize")

            lLastTimeDuration = 0
            Dim dS_start As DateTime = Now

            ' A second Open closes the earlier connection before replacing it.
            If Not dbCon Is Nothing Then dbCon.Close()
            ' Connects to the site root. ConnectionTimeout is 0 unless it was set.
            dbCon = New OleDbConnection("Provider=SharepointOLEDB.1;Mode=" & lMode & ";Data Source=http://" & lServer & "/;Connect Timeout=" & dbConnectTimeout.ToString & ";")

            dbCon.Open()

            Dim dS_end As System.TimeSpan = Now.Subtract(dS_start)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(dS_end.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Open: " & ex.Message
            lOpen = False
            Return False
        End Try
        ' isOpen is set only after a successful open. A failed Open clears it.
        lOpen = True
        Return True
    End Function
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            ' Needs a prior Open, because without it lSchemaTable is Nothing. QueryInterpreter
            ' then fails and leaves its own message, and Query returns False.
            If QueryInterpreter(sqlQuery) Then
                lLastTimeDuration = 0
                ' The measured time includes the reconnect below, not only the statement itself.
                Dim dS_start As DateTime = Now

                dbAdapter = New OleDbDataAdapter

                'Open, for testing purpose
                If Not dbCon Is Nothing Then
                    ' Any error from closing the old connection is swallowed, so the new
                    ' connection is still made.
                    Try
                        dbCon.Close()
                        dbCon.Dispose()
                    Catch ex As Exception
                        'There should be an error because of a connection already closed
                    End Try
                End If

                dbCon = New OleDbConnection("Provider=SharepointOLEDB.1;Mode=" & lMode & ";Data Source=http://" & lServer & "/PORTALHR/" & lCurrentListID & "/;Connect Timeout=" & dbConnectTimeout.ToString & ";")
                dbCon.Open()

                ' The check ignores case and allows leading spaces. Any text not starting with
                ' SELECT runs through ExecuteNonQuery.
                If Not Regex.IsMatch(lInternalQuery, "^\s*SELECT", RegexOptions.IgnoreCase) Then
                    '--NON QUERY ---
                    lIsNonquery = True
                    dbAdapter.UpdateCommand = New OleDbCommand(lInternalQuery, dbCon)
                    ' QueryTimeout is 0 unless set, and a CommandTimeout of 0 means OleDbCommand
                    ' waits without limit.
                    dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout

                    ' ExecuteNonQuery returns -1 when no row count applies, and the check below
                    ' turns that into 0.
                    lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery
                Else
                    '--QUERY -----
                    lIsNonquery = False

                    dbAdapter.SelectCommand = New OleDbCommand(lInternalQuery, dbCon)
                    dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout

                    'do something with the selection
                    dbDataset = New DataSet
                    dbAdapter.Fill(dbDataset)

                    If dbDataset.Tables.Count > 0 Then
                        ' Only the first table's rows are counted.
                        lAffectedRecords = dbDataset.Tables(0).Rows.Count
                    End If

                End If

                If lAffectedRecords < 0 Then
                    lAffectedRecords = 0
                End If

                Dim dS_end As System.TimeSpan = Now.Subtract(dS_start)
                lLastTimeDuration = CInt(dS_end.TotalMilliseconds)
            Else
                Return False
            End If

        Catch ex As Exception
            lErrorMessage = "Query: " & ex.Message
            Return False
        End Try
        Return True

    End Function
    '    PRIVATE INTERNAL FUNCTION 

    Private Function QueryInterpreter(ByVal strQuery As String) As Boolean
        Dim uTable As String
        ' Rebuilds strQuery word by word into lInternalQuery, with two spaces after each word. For
        ' example, "SELECT * FROM tasks" with entry Tasks/Team Tasks becomes "SELECT  *  FROM
        ' [Team Tasks]  ". Runs of spaces produce empty words, which add spaces only.
        Dim splittedQuery As String() = Split(strQuery, " ", , CompareMethod.Text)
        Dim splittedRecord As String
        Dim resQuery As String = ""
        Dim substituted As Boolean
        Dim splittedWord As String
        Dim SchemaRow As DataRow

        Try
            For Each splittedRecord In splittedQuery
                ' The outer Split already broke the text on spaces, so this inner Split yields
                ' just the one word.
                For Each splittedWord In splittedRecord.Split(" "c)
                    substituted = False
                    For Each SchemaRow In lSchemaTable.Rows
                        If SchemaRow("ListID") = "ListID" Then
                            ' Both the word and the TableName are upper-cased before comparing,
                            ' so case does not matter. When several words match, the last one
                            ' decides lCurrentListID.
                            If splittedWord.ToUpper = CStr(SchemaRow("TableName")).ToUpper Then
                                ' Stores the alias as written in List, not as typed in the query,
                                ' so its case in the URL follows the configuration.
                                lCurrentListID = SchemaRow("TableName")
                                resQuery &= "[" & SchemaRow("DisplayName").ToString & "]"
                                substituted = True
                                Exit For
                            End If
                        End If
                    Next
                    ' A word with attached punctuation, such as "Tasks," or "Tasks;", does not
                    ' equal an alias and passes through unchanged.
                    If Not substituted Then resQuery &= splittedWord
                    resQuery &= " "
                Next

                resQuery &= " "
            Next
            lInternalQuery = resQuery
            Return True

        Catch ex As Exception
            lErrorMessage = "QueryInterpreter: " & ex.Message
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Fails on every call without reading XMLfile, leaving "Unsupported Format" in ErrorMessage;
    ''' RunStoredProcedure below does the same.
    ''' </summary>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "Unsupported Format"
        Return False
    End Function

    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function

    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        lErrorMessage = "Unsupported Format"
        Return False
    End Function

    ''' <summary>
    ''' Provider info messages are logged only while the global flag is set.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        If gDatabaseShowInfoMessage Then
            LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub
End Class
