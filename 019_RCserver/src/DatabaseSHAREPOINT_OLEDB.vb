' Wraps an OLE DB connection that goes through the MSDASQL ODBC bridge to a list-based server
' reached over http, and exposes it through a generic open/query/read interface. Callers set
' Server, Mode and List before Open, because Open turns the List string into the lookup table that
' QueryInterpreter later scans. Query rewrites the SQL so that a recognised list name becomes
' "def", and records that list's ID. It then opens a fresh connection whose extended properties
' carry that ID, and runs the statement as a fill or a non-query. Transactions, XML output and
' stored procedures are not carried out: those methods only set ErrorMessage, and the functions
' return False.
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> _
Class DatabaseSHAREPOINT_OLEDB
    ''' <summary>
    ''' WithEvents is needed for the Handles clause on dbCon_InfoMessage, and each new connection
    ''' assigned here is hooked up automatically.
    ''' </summary>
    Private WithEvents dbCon As System.Data.OleDb.OleDbConnection
    Private dbAdapter As System.Data.OleDb.OleDbDataAdapter
    Private dbDataset As DataSet

    'Connection Variables
    Private dbConnectTimeout As Integer = 30
    ''' <summary>
    ''' Applied as CommandTimeout, so the value is in seconds; the connect timeout goes into the
    ''' connection string instead.
    ''' </summary>
    Private dbQueryTimeout As Integer = 300

    Private lOpen As Boolean
    Private lDataSource As String
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
    Private lServer As String
    Private lList As String
    Private lMode As String
    Private lSchemaTable As System.Data.DataTable
    Private lSchemaColumns As System.Data.DataTable
    Private lInternalQuery As String
    Private lCurrentListID As String

    Public Sub New()
        MyBase.New()
        lOpen = False
        lDataSource = ""
        lErrorMessage = ""
        lAffectedRecords = 0
        lServer = ""
        lList = ""
        lMode = ""
        lInternalQuery = ""
        lCurrentListID = ""

    End Sub

    Public WriteOnly Property Server() As String
        Set(ByVal value As String)
            lServer = value
        End Set
    End Property

    Public WriteOnly Property List() As String
        Set(ByVal value As String)
            ' Keeps only letters, digits, underscore, slash, backslash, whitespace and hyphen; every other
            ' character is removed.
            lList = System.Text.RegularExpressions.Regex.Replace(value, "[^0-9a-zA-Z_/\\\s\-]", "")
        End Set
    End Property

    Public WriteOnly Property Mode() As String
        Set(ByVal value As String)
            lMode = value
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
            Dim tmpTable As New DataTable
            Return tmpTable
        End Get
    End Property

    Public ReadOnly Property Connection() As System.Data.OleDb.OleDbConnection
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
        Set(ByVal value As Integer)
            dbConnectTimeout = value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout() As Integer
        Set(ByVal value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    ''' <summary>
    ''' These methods return nothing, so a caller can only learn of the refusal through
    ''' ErrorMessage.
    ''' </summary>
    Public Sub BeginTransaction()
        lErrorMessage = "Transactions not supported"
    End Sub

    Public Sub CommitTransaction()
        lErrorMessage = "Transactions not supported"
    End Sub

    Public Sub RollbackTransaction()
        lErrorMessage = "Transactions not supported"
    End Sub

    Public Function Open() As Boolean
        Try
            lSchemaTable = New DataTable
            lSchemaTable.Columns.Add("ListID")
            lSchemaTable.Columns.Add("ListName")
            lSchemaTable.Columns.Add("QuickName")
            ' Every row built in Open gets "False" here, and QueryInterpreter matches only rows
            ' holding "False".
            lSchemaTable.Columns.Add("isList")
            If lList <> "" Then
                Try
                    Dim row As DataRow
                    Dim tokenList As String
                    ' The List setter keeps "\" and "/" so entries survive sanitising. For
                    ' example, "12/Tasks\34/Docs" gives two rows, and a trailing "\" yields an
                    ' empty token that is skipped.
                    For Each tokenList In lList.Split("\")
                        If tokenList = "" Then Continue For
                        row = lSchemaTable.NewRow()
                        row("isList") = "False"
                        ' Each entry has the form "ID/Name". An entry without "/" throws at the
                        ' (1) index; the inner Catch records the error and Open returns False.
                        row("ListID") = tokenList.Split("/")(0)
                        row("ListName") = tokenList.Split("/")(1)
                        ' Stored in upper case so that comparing it with the token's ToUpper makes
                        ' list-name matching case-insensitive.
                        row("QuickName") = tokenList.Split("/")(1).ToUpper
                        lSchemaTable.Rows.Add(row)
                    Next
                Catch ex As Exception
                    lErrorMessage = "ERROR:" + ex.Message
                    Return False
                End Try
            End If

            lSchemaColumns = New DataTable
            lSchemaColumns.Columns.Add("ColumnID")
            lSchemaColumns.Columns.Add("ColumnName")
            lSchemaColumns.Columns.Add("ColumnType")

            lLastTimeDuration = 0
            Dim before As DateTime = Now
            ' Reopening replaces any earlier connection, and the last connect time is stored in
            ' LastDuration.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New System.Data.OleDb.OleDbConnection("Provider=MSDASQL.1;Persist Security Info=True;Extended Mode=ReadOnly;Extended Properties=""" + lMode + ":http://" + lServer + ";Connection Timeout=" + dbConnectTimeout.ToString + ";DSN=sharepoint_odbc;""")
            dbCon.Open()
            Dim ts As TimeSpan = Now.Subtract(before)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(ts.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "ERROR:" + ex.Message
            lOpen = False
            Return False
        End Try
        ' Reached only after dbCon.Open succeeded.
        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            ' When interpretation fails, ErrorMessage has already been set with the TRANSACTION
            ' prefix.
            If QueryInterpreter(sqlQuery) Then
                lLastTimeDuration = 0
                Dim before As DateTime = Now

                dbAdapter = New System.Data.OleDb.OleDbDataAdapter

                ' Close and Dispose errors are swallowed so that a broken old connection cannot
                ' stop the new one from opening.
                If (dbCon IsNot Nothing) Then
                    Try
                        dbCon.Close()
                        dbCon.Dispose()
                    Catch ex As Exception
                    End Try
                End If
                ' Unlike Open, this appends "|" plus the list ID found by QueryInterpreter, so the
                ' list is chosen by the connection and not by the SQL text.
                dbCon = New System.Data.OleDb.OleDbConnection("Provider=MSDASQL.1;Persist Security Info=True;Extended Mode=ReadOnly;Extended Properties=""" + lMode + ":http://" + lServer + "|" + lCurrentListID + ";Connection Timeout=" + dbConnectTimeout.ToString + ";DSN=sharepoint_odbc;""")
                dbCon.Open()


                ' The check is case-insensitive and allows only leading whitespace, so any statement
                ' not starting with SELECT goes through ExecuteNonQuery.
                If Not Regex.IsMatch(lInternalQuery, "^\s*SELECT", RegexOptions.IgnoreCase) Then
                    lIsNonquery = True
                    dbAdapter.UpdateCommand = New System.Data.OleDb.OleDbCommand(lInternalQuery, dbCon)
                    dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                    lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
                Else
                    lIsNonquery = False
                    dbAdapter.SelectCommand = New System.Data.OleDb.OleDbCommand(lInternalQuery, Me.dbCon)
                    dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                    dbDataset = New DataSet
                    ' The connection is already open, so Fill leaves it open afterwards.
                    dbAdapter.Fill(dbDataset)
                    If dbDataset.Tables.Count > 0 Then lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
                ' ExecuteNonQuery returns -1 for statements where a row count does not apply; this
                ' clamps that to 0.
                If lAffectedRecords < 0 Then lAffectedRecords = 0
                Dim ts As TimeSpan = Now.Subtract(before)
                lLastTimeDuration = CInt(ts.TotalMilliseconds)
            Else
                Return False
            End If
        Catch ex As Exception
            lErrorMessage = "ERROR:" + ex.Message
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Splits the query into lines and each line on single spaces. Each token that equals a list's
    ''' QuickName, ignoring case, becomes "def" and sets lCurrentListID; if several match, the last
    ''' one wins. For example, with row 12/Tasks, "SELECT * FROM tasks" becomes "SELECT * FROM def "
    ''' followed by CRLF, and the ID becomes "12". A token such as "tasks," does not match because
    ''' punctuation stays attached. If Open has not run, lSchemaTable is Nothing, the loop throws,
    ''' and the function returns False.
    ''' </summary>
    Private Function QueryInterpreter(ByVal strQuery As String) As Boolean
        Dim lReplaceTableName As String = ""
        Try
            Dim tokenLine As String
            For Each tokenLine In Split(strQuery, vbNewLine, -1, CompareMethod.Text)
                Dim tokens As String

                For Each tokens In tokenLine.Split(" ")
                    Dim matched As Boolean = False

                    For Each row As DataRow In lSchemaTable.Rows
                        If row("isList") = "False" AndAlso tokens.ToUpper = row("QuickName") Then
                            matched = True
                            lCurrentListID = row("ListID")
                            ' "def" takes the list name's place in the text, and the chosen list
                            ' reaches the server through the connection string.
                            lReplaceTableName += "def"
                            Exit For
                        End If
                    Next
                    If Not matched Then lReplaceTableName += tokens
                    lReplaceTableName += " "
                Next

                lReplaceTableName += vbCrLf
            Next

            ' Every line now ends with a space and CRLF.
            lInternalQuery = lReplaceTableName

            Return True
        Catch ex As Exception
            lErrorMessage = "ERROR:TRANSACTION:" + ex.Message
            Return False
        End Try
    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "Function not supported by internal database"
        Return False
    End Function

    ''' <summary>
    ''' Holds the result of the last SELECT. A later non-query does not replace it, and before any
    ''' SELECT it is Nothing.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function

    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        lErrorMessage = "Function not supported by internal database"
        Return False
    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Raised for provider information messages on the current connection, and logged only when
        ' the global flag is set.
        If gDatabaseShowInfoMessage Then LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub


End Class
