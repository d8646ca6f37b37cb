' Wraps an Oracle connection through ODP.NET so callers can open a connection, run SQL text or
' stored procedures and read back the results. Settings are written into properties first, Open
' builds the connection from them, and Query and RunStoredProcedure then work on that connection.
' Each of these reports failure by returning False and leaving the text in ErrorMessage, not by
' throwing. After each call, AffectedRecords, LastDuration, isNonQuery and ReadDataset give its
' results. A transaction started with BeginTransaction is attached to every later Query command
' until it is committed or rolled back.
Option Explicit On

Imports System.Text.RegularExpressions
Imports Oracle.DataAccess.Client

''' <summary>
''' ComVisible(False) keeps this class out of COM type export even when the assembly itself is COM
''' visible.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseORACLE
    ''' <summary>
    ''' Stays Nothing until BeginTransaction succeeds; Query assigns it to each command it builds.
    ''' </summary>
    Dim dbTrans As OracleTransaction
    Dim dbAdapter As OracleDataAdapter
    Dim dbDataset As DataSet
    ''' <summary>
    ''' Written into the CONNECT TIMEOUT part of the connection string; an Integer field, so it is 0
    ''' if the property was never set.
    ''' </summary>
    Dim dbConnectTimeout As Integer
    ''' <summary>
    ''' Applied as CommandTimeout only to commands built by Query.
    ''' </summary>
    Dim dbQueryTimeout As Integer
    'Management
    Dim lOpen As Boolean
    Dim lDataSource As String
    Dim lUsername As String
    Dim lPassword As String
    ''' <summary>
    ''' Nothing here clears it on success, so it keeps the last failure text; read it only after a
    ''' call returned False.
    ''' </summary>
    Dim lErrorMessage As String
    Dim lAffectedRecords As Integer
    Dim lIsNonquery As Boolean
    Dim lLastTimeDuration As Integer
    Dim lTransaction As Boolean

    ''' <summary>
    ''' WithEvents lets dbCon_InfoMessage follow whichever connection Open assigns here.
    ''' </summary>
    Private WithEvents dbCon As OracleConnection

    Public ReadOnly Property LastDuration() As Integer
        Get
            LastDuration = lLastTimeDuration
        End Get
    End Property

    Public ReadOnly Property isNonQuery() As Boolean
        Get
            isNonQuery = lIsNonquery
        End Get
    End Property

    Public ReadOnly Property AffectedRecords() As Integer
        Get
            AffectedRecords = lAffectedRecords
        End Get
    End Property

    Public ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property

    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' GetSchema needs an opened connection, and this property has no error handling, so
            ' failures here throw to the caller.
            SchemaTables = dbCon.GetSchema("tables")
        End Get
    End Property

    ''' <summary>
    ''' An empty tableName returns the columns of all tables visible to the user.
    ''' </summary>
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                SchemaColumns = dbCon.GetSchema("columns")
            Else
                ' The restriction array filters only on its second position, the table name; the
                ' Nothing entries leave the other positions unrestricted.
                SchemaColumns = dbCon.GetSchema("columns", New String() {Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection() As OracleConnection
        Get
            Connection = dbCon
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
            isOpen = lOpen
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

    ''' <summary>
    ''' Has no return value, so callers detect failure through ErrorMessage.
    ''' </summary>
    Public Sub BeginTransaction()
        Try
            dbTrans = dbCon.BeginTransaction
            lTransaction = True
        Catch ex As Exception
            lErrorMessage = ex.Message
            lTransaction = False
        End Try
    End Sub

    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        ' Reset whether or not the commit succeeded.
        lTransaction = False
    End Sub

    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch ex As Exception
            lErrorMessage = ex.Message
        End Try
        lTransaction = False
    End Sub

    Public Function Open() As Boolean
        Dim dbOpeningTime As Date
        Dim dbTime As TimeSpan
        Try
            lLastTimeDuration = 0
            dbOpeningTime = Now
            ' Closes any earlier connection before the field is replaced by a new one.
            If Not dbCon Is Nothing Then dbCon.Close()
            ' Persist Security Info=False keeps the password out of the ConnectionString that the
            ' opened connection reports afterwards.
            dbCon = New OracleConnection("DATA SOURCE=" & lDataSource & ";USER ID=" & lUsername & ";PASSWORD=" & lPassword & ";CONNECT TIMEOUT=" & dbConnectTimeout.ToString & ";Persist Security Info=False;")
            dbCon.Open()
            dbTime = Now.Subtract(dbOpeningTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500 ms.
            lLastTimeDuration = CInt(dbTime.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "OPEN ERROR :" & ex.Message
            lOpen = False
            Return False
        End Try
        ' Reached only when Open succeeds.
        lOpen = True
        Return True
    End Function

    ''' <summary>
    ''' Returns True on success; isNonQuery tells the caller whether ReadDataset holds a new result
    ''' or AffectedRecords is a count of changed rows.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim dbOpeningTime As Date
        Dim dbTime As TimeSpan
        Try
            lLastTimeDuration = 0
            dbOpeningTime = Now
            dbAdapter = New OracleDataAdapter
            ' Case-insensitive, leading spaces allowed and "select" must be a whole word: "
            ' Select * from t" is filled into a DataSet, while "selection" or "WITH x AS (select
            ' ...)" run through ExecuteNonQuery.
            If Not Regex.IsMatch(sqlQuery, "(?i)^\s*select\b") Then
                lIsNonquery = True
                dbAdapter.UpdateCommand = New OracleCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery
            Else
                lIsNonquery = False
                dbAdapter.SelectCommand = New OracleCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans
                dbDataset = New DataSet
                ' Fill brings the whole result into memory; the row count of the first table
                ' becomes AffectedRecords.
                dbAdapter.Fill(dbDataset)
                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            End If
            ' ExecuteNonQuery can report -1 for statements that change no rows; this turns that
            ' into 0.
            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If
            dbTime = Now.Subtract(dbOpeningTime)
            lLastTimeDuration = CInt(dbTime.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "QUERY ERROR :" & ex.Message
            Return False
        End Try
        Return True
    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "XML output is not yet developed !"
        Return False
    End Function

    ''' <summary>
    ''' Returns the DataSet of the most recent SELECT; non-query calls leave it unchanged.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function

    ''' <summary>
    ''' The seven arrays are parallel: position i of each describes the same parameter, and
    ''' colName's length drives the loop, so the others must be at least as long.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        Dim dbSPcommand As OracleCommand
        Dim dbOpeningTime As Date
        Dim dbTime As TimeSpan
        Dim loop1 As Integer
        Dim loop2 As Integer
        Dim ColumnType As OracleDbType
        Dim sType As String
        Try
            lLastTimeDuration = 0
            dbOpeningTime = Now
            dbSPcommand = New OracleCommand(colSPname, dbCon)
            dbSPcommand.CommandType = CommandType.StoredProcedure
            For loop1 = 0 To colName.Length - 1
                sType = colType(loop1)
                ' "Structure" is bound as Int32 and given its value through CDec; every other type
                ' string must parse as an OracleDbType member name.
                If sType = "Structure" Then
                    ColumnType = OracleDbType.Int32
                Else
                    ColumnType = CType([Enum].Parse(GetType(OracleDbType), colType(loop1)), OracleDbType)
                End If
                ' A non-numeric size makes Convert.ToInt32 throw, which is reported as an SP RUN
                ' ERROR.
                dbSPcommand.Parameters.Add(colName(loop1), ColumnType, Convert.ToInt32(colSize(loop1)))
                ' The direction string must be a ParameterDirection member name such as "Input" or
                ' "Output".
                dbSPcommand.Parameters(colName(loop1)).Direction = CType([Enum].Parse(GetType(System.Data.ParameterDirection), colDirection(loop1)), ParameterDirection)
                ' Values are assigned only when the direction is exactly "Input"; a type string
                ' that no Case lists leaves the parameter without a value.
                If colDirection(loop1) = "Input" Then
                    LogMessage("ORACLE SP INPUT '" & colName(loop1) & "' = " & colValue(loop1), LogMessageEnum.eNormal, gAutoLog)
                    sType = colType(loop1)
                    Select Case sType
                        Case "Character"
                            dbSPcommand.Parameters(colName(loop1)).Value = CChar(colValue(loop1))
                        Case "Date"
                            dbSPcommand.Parameters(colName(loop1)).Value = Convert.ToDateTime(colValue(loop1))
                        Case "Structure"
                            dbSPcommand.Parameters(colName(loop1)).Value = CDec(colValue(loop1))
                        Case "Double"
                            dbSPcommand.Parameters(colName(loop1)).Value = CDbl(colValue(loop1))
                        Case "Integer"
                            dbSPcommand.Parameters(colName(loop1)).Value = Convert.ToInt32(colValue(loop1))
                        Case "Long"
                            dbSPcommand.Parameters(colName(loop1)).Value = Convert.ToInt64(colValue(loop1))
                        Case "String"
                            dbSPcommand.Parameters(colName(loop1)).Value = colValue(loop1)
                    End Select
                End If
            Next
            lIsNonquery = True
            lAffectedRecords = dbSPcommand.ExecuteNonQuery
            dbTime = Now.Subtract(dbOpeningTime)
            lLastTimeDuration = CInt(dbTime.TotalMilliseconds)
            'Handle possible Output
            For loop2 = 0 To colDirection.Length - 1
                If colDirection(loop2) = "Output" Then
                    LogMessage("ORACLE SP OUTPUT '" & colName(loop2) & "' = " & dbSPcommand.Parameters(colName(loop2)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    SetUserVar(colVariable(loop2), dbSPcommand.Parameters(colName(loop2)).Value.ToString())
                End If
            Next loop2
        Catch ex As Exception
            lErrorMessage = "SP RUN ERROR :" & ex.Message
            RunStoredProcedure = False
            Exit Function
        End Try
        RunStoredProcedure = True
    End Function

    ''' <summary>
    ''' Server info messages are logged only while gDatabaseShowInfoMessage is True.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal eventArgs As OracleInfoMessageEventArgs) Handles dbCon.InfoMessage
        If gDatabaseShowInfoMessage Then
            LogMessage(eventArgs.Message, LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub

End Class
