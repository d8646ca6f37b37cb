' Wraps one Oracle connection for the rest of the program. Callers set DataSource, Username,
' Password and the two timeouts, then call Open, which builds a connection string and opens a new
' connection. Query and RunStoredProcedure run statements on that connection, attaching the
' transaction from BeginTransaction when one has been started, and store row counts, elapsed
' milliseconds and error text in fields read back through properties. Every public operation
' catches its exceptions and records the message, and Open, Query and RunStoredProcedure also
' return False, so callers must check the result and read ErrorMessage.
Option Explicit On

Imports System.Text.RegularExpressions
Imports Oracle.DataAccess
Imports Oracle.DataAccess.Client

''' <summary>
''' Oracle Enterprise Server database object
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseORACLE
    ''' <summary>
    ''' WithEvents binds dbCon_InfoMessage to whichever connection is assigned here, so each new
    ''' connection made by Open keeps sending its info messages to that handler.
    ''' </summary>
    Private WithEvents dbCon As OracleConnection
    ''' <summary>
    ''' Set by BeginTransaction and attached to each command Query builds; while it is Nothing,
    ''' commands run outside a transaction.
    ''' </summary>
    Private dbTrans As OracleTransaction
    Private dbAdapter As OracleDataAdapter
    Private dbDataset As DataSet
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    ''' <summary>
    ''' Reflects only the outcome of the last Open call; nothing else in the class changes it.
    ''' </summary>
    Dim lOpen As Boolean
    Dim lDataSource As String
    Dim lUsername As String
    Dim lPassword As String
    ''' <summary>
    ''' Overwritten on each failure but never cleared on success, so it may still hold the text of
    ''' an earlier error.
    ''' </summary>
    Dim lErrorMessage As String
    ''' <summary>
    ''' Holds the row count of the first result table or the count from ExecuteNonQuery, clamped to
    ''' zero; a SELECT that produces no tables leaves the previous value here.
    ''' </summary>
    Dim lAffectedRecords As Integer
    Dim lIsNonquery As Boolean
    ''' <summary>
    ''' Milliseconds measured by the last timed call; it is reset to zero at the start of each call
    ''' and stays zero if that call fails.
    ''' </summary>
    Dim lLastTimeDuration As Integer
    Dim lTransaction As Boolean

    Public ReadOnly Property LastDuration As Integer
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
    Public ReadOnly Property SchemaTables As DataTable
        Get
            ' Needs a successful Open first, because dbCon is Nothing until then.
            Return dbCon.GetSchema("TABLES")
        End Get
    End Property
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema("COLUMNS")
            Else
                ' The restriction array is owner, table name and column name; Nothing in a slot
                ' means no filter on that field.
                Return dbCon.GetSchema("COLUMNS", New String() {Nothing, tableName, Nothing})
            End If
        End Get
    End Property


    Public ReadOnly Property Connection As OracleConnection
        Get
            Return dbCon
        End Get
    End Property
    Public WriteOnly Property DataSource As String
        Set(value As String)
            lDataSource = value
        End Set
    End Property
    Public WriteOnly Property Username As String
        Set(value As String)
            lUsername = value
        End Set
    End Property
    Public WriteOnly Property Password As String
        Set(value As String)
            lPassword = value
        End Set
    End Property
    Public ReadOnly Property isOpen As Boolean
        Get
            Return lOpen
        End Get
    End Property
    Public WriteOnly Property ConnectionTimeout As Integer
        Set(value As Integer)
            dbConnectTimeout = value
        End Set
    End Property
    Public WriteOnly Property QueryTimeout As Integer
        Set(value As Integer)
            dbQueryTimeout = value
        End Set
    End Property

    Public Sub BeginTransaction()
        Try
            ' Needs an open connection; if it fails, the flag stays False and the reason goes to
            ' ErrorMessage.
            dbTrans = dbCon.BeginTransaction()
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
        ' The flag is cleared whether the commit succeeded or not.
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
        Dim lTime As TimeSpan
        Dim sConnectionString As String
        Dim lTimeStart As Date

        Try
            lLastTimeDuration = 0

            lTimeStart = Now
            ' User values are joined into the string exactly as given; the Connection Timeout
            ' value is in seconds.
            sConnectionString = "Data Source=" + lDataSource + ";Persist Security Info=True;User ID=" + lUsername + ";Password=" + lPassword + ";Connection Timeout=" + dbConnectTimeout.ToString + ";"
            ' Closes any earlier connection before it is replaced, so calling Open again does not
            ' leave the old connection open.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OracleConnection(sConnectionString)
            dbCon.Open()
            lTime = Now.Subtract(lTimeStart)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2 s 500 ms gives 62500.
            lLastTimeDuration = CInt(lTime.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Database open " + ex.Message
            lOpen = False
            Return False
        End Try

        ' Reached only when Open succeeded; a failure clears isOpen and leaves the reason in
        ' ErrorMessage.
        lOpen = True
        Return True
    End Function


    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim lTime As TimeSpan
        Dim lTimeStart As Date

        Try
            lLastTimeDuration = 0

            lTimeStart = Now
            dbAdapter = New OracleDataAdapter()
            ' The match is case-sensitive and can occur anywhere in the text, so a lowercase
            ' "insert" takes the SELECT path, while a SELECT whose text contains a word such as
            ' CREATED takes the non-query path.
            If Regex.IsMatch(sqlQuery, "(?:INSERT|UPDATE|DELETE|CREATE|DROP|ALTER|BEGIN *TRANSACTION|COMMIT|ROLLBACK)") = False Then
                lIsNonquery = False
                dbAdapter.SelectCommand = New OracleCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans

                dbDataset = New DataSet()
                ' Fill adds one table to the DataSet for each result set; only table 0 is counted.
                dbAdapter.Fill(dbDataset)

                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            Else
                lIsNonquery = True
                dbAdapter.UpdateCommand = New OracleCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                ' ExecuteNonQuery returns -1 for statements that report no row count, such as DDL.
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            End If

            ' For example, -1 from a CREATE becomes 0 here.
            If lAffectedRecords < 0 Then lAffectedRecords = 0
            lTime = Now.Subtract(lTimeStart)
            lLastTimeDuration = CInt(lTime.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Database Query " + ex.Message
            Return False
        End Try

        Return True
    End Function


    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "Not supported yet"
        Return False
    End Function
    ''' <summary>
    ''' Returns the DataSet from the last row-returning Query; it is Nothing before any such call
    ''' and is not replaced by non-query calls.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function

    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        Dim dbCommand As OracleCommand
        Dim lTime As TimeSpan
        Dim lTimeStart As Date
        Dim i As Integer
        Dim j As Integer
        Dim sColumnType As String
        Dim xColumnType As OracleDbType

        Try
            lLastTimeDuration = 0

            lTimeStart = Now

            dbCommand = New OracleCommand(colSPname, dbCon)
            dbCommand.CommandType = CommandType.StoredProcedure

            ' Adding parameters and settings them
            For i = 0 To (colName.Length - 1)
                ' Only the exact lowercase "string" maps to Varchar2 here; all other names go to
                ' Enum.Parse.
                If colType(i) = "string" Then
                    xColumnType = OracleDbType.Varchar2
                Else
                    ' colType must name an OracleDbType member, in any case, otherwise Parse throws and
                    ' the call returns False.
                    xColumnType = CType([Enum].Parse(GetType(OracleDbType), colType(i), True), OracleDbType)
                End If

                ' colSize must parse as an Int32, or Convert throws and the call returns False.
                dbCommand.Parameters.Add(colName(i), xColumnType, Convert.ToInt32(colSize(i)))

                ' This Parse ignores case, unlike the "Input" and "Output" checks below, which
                ' need exact case.
                dbCommand.Parameters(colName(i)).Direction = CType([Enum].Parse(GetType(ParameterDirection), colDirection(i)), ParameterDirection)
                ' Only parameters marked exactly "Input" get a value; types not listed below, such
                ' as Varchar2 passed by name, are added with no value.
                If colDirection(i) = "Input" Then
                    LogMessage("Returning value found : " + colName(i) + " = " + colValue(i), LogMessageEnum.eNormal, gAutoLog)
                    sColumnType = colType(i)

                    If sColumnType = "char" Then
                        dbCommand.Parameters(colName(i)).Value = colValue(i)
                    ElseIf sColumnType = "date" Then
                        dbCommand.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
                    ElseIf sColumnType = "decimal" Then
                        dbCommand.Parameters(colName(i)).Value = CDec(colValue(i))
                    ElseIf sColumnType = "ufloat" Then
                        dbCommand.Parameters(colName(i)).Value = CDbl(colValue(i))
                    ElseIf sColumnType = "integer" Then
                        dbCommand.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                    ElseIf sColumnType = "smallinteger" Then
                        dbCommand.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                    ElseIf sColumnType = "string" Then
                        dbCommand.Parameters(colName(i)).Value = colValue(i)
                    End If
                End If
            Next

            ' Stored procedures always count as non-queries, so AffectedRecords takes whatever
            ' ExecuteNonQuery returns, unclamped.
            lIsNonquery = True

            lAffectedRecords = dbCommand.ExecuteNonQuery()
            lTime = Now.Subtract(lTimeStart)
            lLastTimeDuration = CInt(lTime.TotalMilliseconds)

            'Set output variables as user variables
            For j = 0 To (colDirection.Length - 1)
                If colDirection(j) = "Output" Then
                    LogMessage("Out parameter found : " + colName(j) + " = " + dbCommand.Parameters(colName(j)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    SetUserVar(colVariable(j), dbCommand.Parameters(colName(j)).Value.ToString())
                End If
            Next
        Catch ex As Exception
            lErrorMessage = "Database Stored Procedure " + ex.Message
            Return False
        End Try

        Return True
    End Function
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal eventArgs As OracleInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Server info messages are logged only when gDatabaseShowInfoMessage is set.
        If gDatabaseShowInfoMessage Then LogMessage(eventArgs.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub
End Class
