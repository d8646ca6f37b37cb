' Wraps one OleDb connection to an Oracle database for the rest of the program. The caller sets
' the data source, user, password and timeouts, then calls Open. After that it runs SQL through
' Query, reads select results via Read, or calls stored procedures through RunStoredProcedure. The
' connection, the current reader and an optional transaction are shared state: commands join the
' transaction while it is active, and an open reader is closed before the next command. Open,
' Query and RunStoredProcedure record failures in ErrorMessage and return False, and each times
' itself into LastDuration. Two helpers check a table's columns against the schema and recreate
' the table if needed.
Option Strict Off
Option Explicit On

Imports System.Text.RegularExpressions
Imports System.Data.OleDb

<System.Runtime.InteropServices.ComVisible(False)>
Friend Class DatabaseORACLEmicrosoft
   ''' <summary>
   ''' Declared WithEvents so provider info messages reach dbCon_InfoMessage; Open replaces this
   ''' object each time it runs.
   ''' </summary>
   Private WithEvents dbCon As OleDbConnection
   ''' <summary>
   ''' Holds the reader left by the last select; lReadOpen says whether it must be closed before
   ''' another command runs on the connection.
   ''' </summary>
   Private dbRead As OleDbDataReader
   Private dbTrans As OleDbTransaction
   ''' <summary>
   ''' Seconds, written into the connection string's Connect Timeout, so a change takes effect only
   ''' at the next Open.
   ''' </summary>
   Private dbConnectTimeout As Integer = 30
   ''' <summary>
   ''' Seconds, copied into CommandTimeout for each Query command.
   ''' </summary>
   Private dbQueryTimeout As Integer = 300
   Private lOpen As Boolean = False
   Private lDataSource As String = ""
   Private lUsername As String = ""
   Private lPassword As String = ""
   Private lErrorMessage As String = ""
   Private lAffectedRecords As Integer = 0
   ''' <summary>
   ''' True after a non-query statement or stored procedure and False after a reader query, so the
   ''' caller knows whether AffectedRecords or Read holds the result.
   ''' </summary>
   Private lIsNonquery As Boolean
   ''' <summary>
   ''' Milliseconds measured by the last Open, Query or RunStoredProcedure; it is reset to 0 at the
   ''' start of each.
   ''' </summary>
   Private lLastTimeDuration As Integer
   ''' <summary>
   ''' Set only when BeginTransaction succeeds; while True, Query and RunStoredProcedure attach
   ''' dbTrans to their commands.
   ''' </summary>
   Private lTransaction As Boolean = False
   Private lReadOpen As Boolean = False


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
           ' Reads the live connection's metadata on each access, so Open must have succeeded
           ' first.
           SchemaTables = dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables)
       End Get
   End Property
   Public ReadOnly Property SchemaColumns() As DataTable
       Get
           SchemaColumns = dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
       End Get
   End Property
   Public ReadOnly Property Connection() As OleDbConnection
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

   'Begin a transaction
   Public Sub BeginTransaction()
       ' A failed BeginTransaction, such as one with no open connection, leaves lTransaction
       ' False, so later commands run outside any transaction, and no error message is stored.
       On Error Resume Next

       dbTrans = dbCon.BeginTransaction
       If Err.Number = 0 Then lTransaction = True
   End Sub
   'Commit changes during the current transaction
   Public Sub CommitTransaction()
       ' The flag is cleared in Finally even if the commit fails, so later commands stop using
       ' dbTrans; the error is stored and also rethrown.
       Try
           dbTrans.Commit()
       Catch ex As Exception
           lErrorMessage = ex.Message
           Throw
       Finally
           lTransaction = False
       End Try
   End Sub
   'Undo changes during the current transaction
   Public Sub RollbackTransaction()
       ' Errors, such as having no transaction started, are ignored, and the flag is cleared
       ' either way.
       On Error Resume Next

       dbTrans.Rollback()
       lTransaction = False
   End Sub
   'Open a new connection
   Public Function Open() As Boolean
       Try
           Dim sConnection As String
           Dim dbStartTime As Date
           Dim dbSpan As TimeSpan
           ' The old reader belongs to the connection being replaced, so the flag is cleared;
           ' otherwise Query would try to close it on the new connection.
           lReadOpen = False
           lLastTimeDuration = 0
           dbStartTime = Now
           ' Builds, for example, "Provider=msdaora;Data Source=X;User ID=u;Password=p;Connect
           ' Timeout=30;" from the properties.
           sConnection = "Provider=msdaora;"
           sConnection = sConnection & "Data Source=" & lDataSource & ";" & "User ID=" & lUsername & ";" & "Password=" & lPassword & ";Connect Timeout=" & dbConnectTimeout.ToString & ";"
           'make a connection to the database
           If Not dbCon Is Nothing Then dbCon.Close()
           ' The earlier connection is closed just above before this one replaces it.
           dbCon = New OleDbConnection(sConnection)
           dbCon.Open()
           dbSpan = Now.Subtract(dbStartTime)
           ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
           lLastTimeDuration = CInt(dbSpan.TotalMilliseconds)
       Catch ex As Exception
           lErrorMessage = ex.Message
           ' On failure dbCon may still refer to the new connection that did not open.
           lOpen = False
           Return False
       End Try
       lOpen = True
       Return True
   End Function
   'Close database connection
   Public Sub Close()
       ' Each step may fail when there is no reader yet or nothing was opened; the errors are
       ' skipped so the remaining steps still run. lReadOpen is not reset here, but the next Open
       ' resets it.
       On Error Resume Next

       dbRead.Close()
       dbCon.Close()
       dbCon.Dispose()
       lOpen = False
   End Sub
   'Database query to run any SQL query.
   'Select queries return an OLEDBDataReader
   'with the results, retrieved one row at a time.
   'The function returns True if query succeeds.
   Public Function Query(ByVal sqlQuery As String) As Boolean
       Try
           Dim dbCom As OleDbCommand
           Dim dbStartTime As Date
           Dim dbSpan As TimeSpan
           lLastTimeDuration = 0
           dbStartTime = Now
           dbCom = New OleDbCommand(sqlQuery, dbCon)
           dbCom.CommandTimeout = dbQueryTimeout ' set the query timeout
           If lTransaction Then dbCom.Transaction = dbTrans
           ' The previous select's reader must be closed before a new command can run on this
           ' connection.
           If lReadOpen Then dbRead.Close()

           ' The statement is classed by its prefix: optional spaces, then insert, delete, update
           ' or alter in any case. "  Update t set x=1" takes the non-query path. "CREATE TABLE",
           ' "DROP TABLE", or an update preceded by a tab or newline, goes to ExecuteReader, and
           ' AffectedRecords keeps its old value.
           If Regex.IsMatch(sqlQuery, "^( *)(?i:insert|delete|update|alter)") Then
               lIsNonquery = True
               lAffectedRecords = dbCom.ExecuteNonQuery
               lReadOpen = False
           Else
               lIsNonquery = False
               ' The reader stays open for Read until the next Query, stored procedure or Close.
               dbRead = dbCom.ExecuteReader
               lReadOpen = True
           End If
           dbSpan = Now.Subtract(dbStartTime)
           lLastTimeDuration = CInt(dbSpan.TotalMilliseconds)
       Catch ex As Exception
           lErrorMessage = ex.Message
           Return False
       End Try
       Return True
   End Function
   'Return a dataReader from the current connection
   'First call Query with a select query
   Public Function Read() As OleDbDataReader
       ' Gives the reader from the last select; after a non-query it may be closed or Nothing.
       Read = dbRead
   End Function
   'Execute a stored procedure
   Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
       Try
           Dim lStartTime As Date
           Dim lSpan As TimeSpan
           Dim idxName, idxSize, idxOut As Integer
           Dim lType As OleDbType
           lLastTimeDuration = 0
           lStartTime = Now
           Dim dbComm As OleDbCommand
           dbComm = New OleDbCommand(colSPname, dbCon)
           dbComm.CommandType = CommandType.StoredProcedure
           If lTransaction Then dbComm.Transaction = dbTrans
           'Add parameters
           For idxName = 0 To colName.Length - 1
               Select Case colType(idxName)

                   Case "Int"
                       lType = OleDbType.Integer
                   Case Else
                       ' Enum.Parse is case-sensitive here; an unknown type name throws, which
                       ' ends up as a False return with ErrorMessage set.
                       lType = CType([Enum].Parse(GetType(System.Data.OleDb.OleDbType), colType(idxName)), OleDb.OleDbType)
               End Select
               dbComm.Parameters.Add(colName(idxName), lType, Convert.ToInt32(colSize(idxName)))

               ' The parameter name is the lookup key for setting the direction and value.
               dbComm.Parameters(colName(idxName)).Direction = CType([Enum].Parse(GetType(System.Data.ParameterDirection), colDirection(idxName)), System.Data.ParameterDirection)
               ' Only "Input" and "InputOutput" parameters get a value. Types outside the list
               ' below are added with no value.
               If colDirection(idxName) = "Input" OrElse colDirection(idxName) = "InputOutput" Then
                   LogMessage("add parameter " & colName(idxName) & "=" & colValue(idxName), LogMessageEnum.eNormal, gAutoLog)
                   Select Case colType(idxName)
                       Case "Char"
                           dbComm.Parameters.Item(colName(idxName)).Value = colValue(idxName)
                       Case "Date"
                           ' Date and number conversions use the current culture, and a value that
                           ' cannot be parsed throws into the Catch below.
                           dbComm.Parameters.Item(colName(idxName)).Value = Convert.ToDateTime(colValue(idxName))
                       Case "Decimal"
                           dbComm.Parameters.Item(colName(idxName)).Value = CDec(colValue(idxName))
                       Case "Double"
                           dbComm.Parameters.Item(colName(idxName)).Value = CDbl(colValue(idxName))
                       Case "Int"
                           dbComm.Parameters.Item(colName(idxName)).Value = Convert.ToInt32(colValue(idxName))
                       Case "Numeric"
                           dbComm.Parameters.Item(colName(idxName)).Value = Convert.ToDecimal(colValue(idxName))
                       Case "VarChar"
                           dbComm.Parameters.Item(colName(idxName)).Value = colValue(idxName)
                   End Select
               End If
           Next
           'Execute the stored procedure
           If lReadOpen Then dbRead.Close()
           lReadOpen = False
           lIsNonquery = True
           ' Output parameter values are readable only after this call, which is why the output
           ' loop follows it.
           lAffectedRecords = dbComm.ExecuteNonQuery
           lSpan = Now.Subtract(lStartTime)
           lLastTimeDuration = CInt(lSpan.TotalMilliseconds)

           'Set user variables from Output variables
           For idxOut = 0 To colDirection.Length - 1
               If colDirection(idxOut) = "Output" OrElse colDirection(idxOut) = "InputOutput" Then
                   LogMessage("output parameter " & colName(idxOut) & "=" & CStr(dbComm.Parameters.Item(colName(idxOut)).Value.ToString), LogMessageEnum.eNormal, gAutoLog)
                   ' A DBNull output becomes an empty string before SetUserVar; other values are
                   ' converted with CStr.
                   Call SetUserVar(colVariable(idxOut), CStr(If(IsDBNull(dbComm.Parameters.Item(colName(idxOut)).Value), "", dbComm.Parameters.Item(colName(idxOut)).Value)))
               End If
           Next
       Catch ex As Exception
           lErrorMessage = ex.Message
           Return False
       End Try
       Return True

   End Function
   ' PAIRING
   Public Function CheckCreatePartnerTable(ByVal strTable As String) As Boolean
       ' Any error jumps to L0, which logs it and returns False.
       On Error GoTo L0

       Dim lExists As Boolean = False
       Dim Tokens As String()
       Dim SearchFor As String
       ' These are the required column names, compared case-insensitively below.
       Tokens = "STRSERVER_STRINSTANCE".Split("_"c)
       Dim dtSchema As DataTable
       Dim r As DataRow
       ' In the OleDb Columns collection, index 2 is the table name and index 3 the column name.
       ' Table names are compared exactly and across every schema the connection can see.
       dtSchema = dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)

       ' The first pass only checks whether any column row names this table.
       For Each r In dtSchema.Rows
           If r(2).ToString() = strTable Then
               lExists = True
               Exit For
           End If
       Next r

       If lExists Then
           ' Each required column must be found; the first one missing leaves lExists False and
           ' stops the loop. A table with only STRSERVER fails on STRINSTANCE.
           For Each SearchFor In Tokens
               lExists = False
               For Each r In dtSchema.Rows
                   If r(2).ToString() = strTable AndAlso r(3).ToString.ToUpper() = SearchFor.ToUpper() Then
                       lExists = True
                       Exit For
                   End If
               Next r
               If Not lExists Then
                   Exit For
               End If
           Next
       End If

       ' A table that is missing or lacks a required column is dropped and created again, so any
       ' rows in it are lost. CREATE runs even if the DROP fails, for example on a missing table.
       If Not lExists Then
           ' The DROP result is ignored; Query stores any error in ErrorMessage.
           Query("DROP TABLE " & strTable)
           ' CREATE does not match Query's non-query prefix, so it runs through ExecuteReader; a
           ' True return means it succeeded.
           If Query("CREATE TABLE " & strTable & " (strServer VarChar(50), strInstance VarChar(2))") Then
               LogMessage(">>> Created Pairing Partner table [" & strTable & "]", LogMessageEnum.eSystemNormal, True)
               Return True
           Else
               Return False
           End If
       End If
       Return True
' This label is reached only through On Error, because every normal path returns above it.
L0:
       LogMessage(">>> ERROR in CheckCreatePartnerTable: " + Err.Description, LogMessageEnum.eSystemError, True)
       Return False
   End Function
   ''' <summary>
   ''' Works the same way as CheckCreatePartnerTable, but requires strHash in addition to strServer
   ''' and strInstance.
   ''' </summary>
   Public Function CheckCreateHashingTable(ByVal strTable As String) As Boolean
       On Error GoTo L0

       Dim lExists As Boolean = False
       Dim Tokens As String()
       Dim SearchFor As String
       Tokens = "STRHASH_STRSERVER_STRINSTANCE".Split("_"c)
       Dim dtSchema As DataTable
       Dim r As DataRow
       dtSchema = dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)

       For Each r In dtSchema.Rows
           If r(2).ToString() = strTable Then
               lExists = True
               Exit For
           End If
       Next r

       If lExists Then
           For Each SearchFor In Tokens
               lExists = False
               For Each r In dtSchema.Rows
                   If r(2).ToString() = strTable AndAlso r(3).ToString.ToUpper() = SearchFor.ToUpper() Then
                       lExists = True
                       Exit For
                   End If
               Next r
               If Not lExists Then
                   Exit For
               End If
           Next
       End If

       If Not lExists Then
           Query("DROP TABLE " & strTable)
           If Query("CREATE TABLE " & strTable & " (strHash VarChar(50), strServer VarChar(50), strInstance VarChar(2))") Then
               LogMessage(">>> Created Pairing Hashing table [" & strTable & "]", LogMessageEnum.eSystemNormal, True)
               Return True
           Else
               Return False
           End If
       End If
       Return True
L0:
       LogMessage(">>> ERROR in CheckCreateHashingTable: " + Err.Description, LogMessageEnum.eSystemError, True)
       Return False
   End Function

   Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
       ' Provider info messages are logged at normal level, using gAutoLog for the last argument.
       LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
   End Sub
End Class
