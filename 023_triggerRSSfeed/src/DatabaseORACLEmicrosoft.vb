Option Strict On
Imports System.Data.OleDb
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseORACLEmicrosoft

    'local instance of database object connection
    Private WithEvents dbCon As OleDbConnection
    Private dbTrans As OleDbTransaction
    Private dbAdapter As OleDbDataAdapter
    Private dbDataset As DataSet

    Private dbConnectTimeout As Integer 'database connection timeout
    Private dbQueryTimeout As Integer   'database query timeout

    'Standard class variables
    Private lOpen As Boolean 'do not need to expose (if connection fails, class will be disposed) (But useful to have)
    Private lDataSource As String 'do not need to expose (choose on XML Transform)
    Private lUsername As String 'do not need to expose (choose on XML Transform)
    Private lPassword As String 'do not need to expose (choose on XML Transform)
    Private lErrorMessage As String 'do need to expose
    Private lAffectedRecords As Integer 'do need to expose (Query another database for this information)
    Private lIsNonquery As Boolean 'True mean Nonquery
    Private lLastTimeDuration As Integer 'for last operation
    Private lTransaction As Boolean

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
            ' Needs an open connection. Restrictions are catalog, schema, table name and type, and
            ' "TABLE" limits the list to tables.
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables, New String() {Nothing, Nothing, Nothing, "TABLE"})
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
            End If
            ' The third restriction slot is the table name, so only that table's columns are
            ' returned.
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
        End Get
    End Property

    Public ReadOnly Property Connection() As OleDbConnection
        Get
            Return dbCon
        End Get
    End Property

    Public WriteOnly Property DataSource() As String
        Set(ByVal Value As String)
            lDataSource = Value
        End Set
    End Property

    Public WriteOnly Property Username() As String
        Set(ByVal Value As String)
            lUsername = Value
        End Set
    End Property

    Public WriteOnly Property Password() As String
        Set(ByVal Value As String)
            lPassword = Value
        End Set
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

    'To begin database transaction
    Sub BeginTransaction()
        Try
            ' Throws if the connection is not open. The flag is then left False.
            dbTrans = dbCon.BeginTransaction()  'begin database transaction
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub

    'To commit database transaction
    Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
            Throw
        Finally
            ' The flag is cleared even when Commit fails.
            lTransaction = False
        End Try
    End Sub


    'To rollback database transaction
    Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

    'use this to open a database connection
    Public Function Open() As Boolean
        Dim startTime As DateTime
        Dim elapsedTime As TimeSpan
        Try
            ' Reset first so a failed call reports 0 duration.
            lLastTimeDuration = 0               'default timeout duration
            startTime = Now
            ' DataSource, Username, Password and ConnectionTimeout must be set before this, since
            ' each call builds a new connection from them.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OleDbConnection("Provider=OraOLEDB.Oracle;Connection Timeout=" & dbConnectTimeout.ToString & ";" & "Data Source=" & lDataSource &
                                       ";User ID=" & lUsername & ";Password=" & lPassword & ";")
            dbCon.Open() 'open the database connection

            elapsedTime = Now.Subtract(startTime)   'check connection time
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.345 s gives 62345.
            lLastTimeDuration = CInt(elapsedTime.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Test: Database failed to open: " & ex.Message
            lOpen = False
            Return False
        End Try
        ' Only set after a successful open. A failed Open clears it.
        lOpen = True
        Return True
    End Function

    'use this to query the database
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim startTime As DateTime
        Dim elapsedTime As TimeSpan
        Dim finishTime As DateTime
        Try
            Dim i As Integer = 0
            lLastTimeDuration = 0               'default timeout duration
            startTime = Now
            dbAdapter = New OleDbDataAdapter

            ' Text starting with "select", in any case and after optional whitespace, goes
            ' through Fill and counts rows of the first table; any other text runs through
            ' ExecuteNonQuery. A failing statement ends in the Catch and returns False.
            If Regex.IsMatch(sqlQuery, "^\s*select\s", RegexOptions.IgnoreCase) = True Then   'SELECT
                lIsNonquery = False

                dbAdapter.SelectCommand = New OleDbCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                ' When no transaction has been begun, dbTrans is Nothing and the command runs
                ' outside one.
                dbAdapter.SelectCommand.Transaction = dbTrans

                dbDataset = New DataSet()
                dbAdapter.Fill(dbDataset)

                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            Else   'INSERT, UPDATE, DELETE
                lIsNonquery = True

                dbAdapter.UpdateCommand = New OleDbCommand(sqlQuery, dbCon)

                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans

                'Need to check number of records / rows it affects
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            End If

            ' ExecuteNonQuery returns -1 for statements with no row count, so negatives are
            ' reported as 0.
            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If
            finishTime = Now
            elapsedTime = finishTime.Subtract(startTime)
            lLastTimeDuration = CInt(elapsedTime.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Query: " & ex.Message
            Return False
        End Try
        Return True
    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "Test: Not yet implemented"
        Return False
    End Function

    ''' <summary>
    ''' Holds the result of the last matched query. Nonquery calls leave it unchanged.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function

    ''' <summary>
    ''' The arrays are parallel and indexed together. colName sets how many parameters are added,
    ''' and colDirection sets how many are checked for output. colType must be Int32, DateTime or
    ''' name an OleDbType member, and colDirection a ParameterDirection member.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        Try
            lLastTimeDuration = 0

            Dim SPcommand As OleDbCommand

            Dim startTime As Date
            Dim elapsedTime As TimeSpan

            startTime = Now                             'check execution time
            SPcommand = New OleDbCommand(colSPname, dbCon)
            SPcommand.CommandType = CommandType.StoredProcedure
            If lTransaction Then SPcommand.Transaction = dbTrans

            Dim i As Integer

            For i = 0 To colName.Length - 1 'add variables
                Dim OleDbCMDType As OleDbType

                Select Case colType(i)
                    Case "Integer", "Int32"
                        OleDbCMDType = OleDbType.Integer
                    Case "DateTime"
                        OleDbCMDType = OleDbType.Date
                    Case Else
                        ' Enum.Parse is case-sensitive and throws on an unknown name, which ends
                        ' the call with False before the procedure runs.
                        OleDbCMDType = CType(System.Enum.Parse(GetType(OleDbType), colType(i)), OleDbType)
                End Select

                SPcommand.Parameters.Add(colName(i), OleDbCMDType, Convert.ToInt32(colSize(i)))
                ' Only "Input" and "InputOutput" get a value, and only "Output" and "InputOutput"
                ' are read back.
                SPcommand.Parameters(colName(i)).Direction = CType(System.Enum.Parse(GetType(ParameterDirection), colDirection(i)), ParameterDirection)
                If colDirection(i) = "Input" OrElse colDirection(i) = "InputOutput" Then
                    LogMessage("Test: Input " & colName(i) & " - " & colValue(i), LogMessageEnum.eNormal, gAutoLog)

                    ' Types not listed here are added with no value set.
                    Select Case colType(i)
                        Case "Char"
                            SPcommand.Parameters(colName(i)).Value = colValue(i)
                        Case "DateTime"
                            SPcommand.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
                        Case "Decimal"
                            SPcommand.Parameters(colName(i)).Value = CDec(colValue(i))
                        Case "Double"
                            SPcommand.Parameters(colName(i)).Value = CDbl(colValue(i))
                        Case "Integer"
                            SPcommand.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "Int32"
                            SPcommand.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "VarChar"
                            SPcommand.Parameters(colName(i)).Value = colValue(i)
                    End Select
                End If
            Next

            lIsNonquery = True

            lAffectedRecords = SPcommand.ExecuteNonQuery()
            elapsedTime = Now.Subtract(startTime)
            lLastTimeDuration = CInt(elapsedTime.TotalMilliseconds)

            ' Outputs can only be read after execution. A DBNull output is stored as an empty
            ' string.
            For i = 0 To colDirection.Length - 1
                If colDirection(i) = "Output" OrElse colDirection(i) = "InputOutput" Then            'only record output parameter
                    LogMessage("Test: Output " & colName(i) & " - " & SPcommand.Parameters(colName(i)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)

                    'Translate value
                    SetUserVar(colVariable(i), Convert.ToString(SPcommand.Parameters(colName(i)).Value))
                End If
            Next
        Catch ex As Exception
            lErrorMessage = "RunStoredProcedure: " & ex.Message
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Server info messages arrive here and are logged only when gDatabaseShowInfoMessage is True.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        If gDatabaseShowInfoMessage = True Then
            LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub


End Class
