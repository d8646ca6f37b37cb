' Wraps one ODBC connection for the server: settings go in through write-only properties, Open
' builds a DSN connection string from them and connects, and Query or RunStoredProcedure then run
' statements on that connection. Results come back only as a Boolean. Each call leaves its error
' text, row count, statement kind and elapsed milliseconds in fields read through properties.
' SELECT rows are kept in a DataSet that ReadDataset returns. BeginTransaction must come before a
' commit or rollback, and the open transaction is attached to later commands. The two CheckCreate
' functions read the column schema and, when a table lacks an expected column, rename it aside
' through Query.
Imports System.Data.Odbc
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseODBC
    ''' <summary>
    ''' Declared WithEvents so dbCon_InfoMessage handles its InfoMessage event; assigning a new
    ''' connection in Open moves the handler to that connection.
    ''' </summary>
    Private WithEvents dbCon As OdbcConnection
    ''' <summary>
    ''' Set by BeginTransaction and left in place after commit or rollback; Query attaches it to
    ''' every command it builds, while RunStoredProcedure attaches it only while lTransaction is
    ''' True.
    ''' </summary>
    Private dbTrans As OdbcTransaction
    Private dbAdapter As OdbcDataAdapter
    ''' <summary>
    ''' Holds the rows of the last SELECT run by Query; a non-query leaves the previous DataSet
    ''' untouched.
    ''' </summary>
    Private dbDataset As DataSet
    Private dbConnectTimeout As Integer 'In seconds
    Private dbQueryTimeout As Integer 'In seconds

    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String
    ''' <summary>
    ''' Rows changed by the last non-query or stored procedure, or rows read by the last SELECT.
    ''' </summary>
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Milliseconds taken by the last Open, Query or stored procedure call; reset to 0 at the start
    ''' of each, so it stays 0 when the call fails.
    ''' </summary>
    Private lLastTimeDuration As Integer

    ''' <summary>
    ''' True between a successful BeginTransaction and the next commit or rollback.
    ''' </summary>
    Private lTransaction As Boolean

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
    ''' <summary>
    ''' Needs an open connection; the driver's table list is fetched again each time this is read.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            SchemaTables = dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property
    ''' <summary>
    ''' Restrictions follow the ODBC column order catalog, schema, table, column, so only the third
    ''' slot is filled to limit rows to one table; an empty name returns the columns of every table.
    ''' </summary>
    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                SchemaColumns = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
            Else
                SchemaColumns = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property
    Public ReadOnly Property Connection() As OdbcConnection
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
    Public WriteOnly Property Database() As String
        Set(ByVal Value As String)
            lDatabase = Value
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
    ''' On failure the error is stored and lTransaction stays False, so stored procedures then run
    ''' outside any transaction.
    ''' </summary>
    Public Sub BeginTransaction()
        Try
            dbTrans = dbCon.BeginTransaction()
            lTransaction = True

        Catch e As Exception
            lErrorMessage = e.Message
            lTransaction = False
        End Try
    End Sub
    ''' <summary>
    ''' lTransaction is cleared even when Commit throws, so a failed commit still ends transaction
    ''' use for stored procedures.
    ''' </summary>
    Public Sub CommitTransaction()
        Try
            dbTrans.Commit()

        Catch e As Exception
            lErrorMessage = e.Message
        End Try
        lTransaction = False
    End Sub
    ''' <summary>
    ''' As with CommitTransaction, the flag is cleared whether or not Rollback succeeds, and any
    ''' error goes to ErrorMessage.
    ''' </summary>
    Public Sub RollbackTransaction()
        Try
            dbTrans.Rollback()

        Catch e As Exception
            lErrorMessage = e.Message
        End Try
        lTransaction = False
    End Sub
    ''' <summary>
    ''' Builds the connection string from whichever settings are non-empty; e.g. DSN sales with user
    ''' app and nothing else gives "Dsn=sales;Uid=app;". Returns False with the reason in
    ''' ErrorMessage when connecting fails.
    ''' </summary>
    Public Function Open() As Boolean
        Try
            Dim tStart As Date
            Dim tConstring As String
            Dim tSpan As TimeSpan

            lLastTimeDuration = 0
            tStart = Now
            tConstring = "Dsn=" & lDataSource & ";"
            If lUsername <> "" Then tConstring &= "Uid=" & lUsername & ";"
            If lPassword <> "" Then tConstring &= "Pwd=" & lPassword & ";"
            If lDatabase <> "" Then tConstring &= "Database=" & lDatabase & ";"

            ' The regex masks the password before logging, so "Pwd=abc;" is written as
            ' "Pwd=*****;".
            LogMessage("Database[ODBC]::Open#" & Regex.Replace(tConstring, "Pwd=[^;]*;", "Pwd=*****;"), LogMessageEnum.eNormal, True)

            ' Any earlier connection is closed before being replaced; an error while closing also
            ' ends in the failure branch.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OdbcConnection(tConstring)
            ' The timeout is set before Open because it governs the connect attempt.
            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()

            tSpan = Now.Subtract(tStart)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(tSpan.TotalMilliseconds)

        Catch e As Exception
            lErrorMessage = "Database[ODBC]::Open#Unable to open database connection:" & e.Message
            lOpen = False
            Open = False
            Exit Function
        End Try
        ' lOpen is only set after a successful Open.
        lOpen = True
        Open = True
    End Function
    ''' <summary>
    ''' Runs sqlQuery on the open connection: text matching the SELECT pattern is filled into a
    ''' fresh DataSet, anything else goes through ExecuteNonQuery. Returns True on success; on
    ''' failure ErrorMessage holds the reason and the other result fields may keep earlier values.
    ''' </summary>
    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            Dim tStart As Date
            Dim tSpan As TimeSpan

            lLastTimeDuration = 0
            tStart = Now

            dbAdapter = New OdbcDataAdapter

            ' The test ignores case and allows leading whitespace, so "  select * from t" takes
            ' the Fill branch.
            If Not Regex.IsMatch(sqlQuery, "\s*(SELECT)", RegexOptions.IgnoreCase) Then
                lIsNonquery = True
                dbAdapter.UpdateCommand = New OdbcCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()

            Else
                lIsNonquery = False
                dbAdapter.SelectCommand = New OdbcCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans
                dbDataset = New DataSet()
                dbAdapter.Fill(dbDataset)

                ' AffectedRecords becomes the row count of the first result table; e.g. a SELECT
                ' returning 12 rows gives 12.
                If dbDataset.Tables.Count > 0 Then lAffectedRecords = dbDataset.Tables(0).Rows.Count
            End If

            ' ExecuteNonQuery returns -1 for statements that report no row count, such as DDL;
            ' this reports them as 0.
            If lAffectedRecords < 0 Then lAffectedRecords = 0

            tSpan = Now.Subtract(tStart)
            lLastTimeDuration = CInt(tSpan.TotalMilliseconds)

        Catch e As Exception
            lErrorMessage = "Database[ODBC]::Query#" & e.Message
            Query = False
            Exit Function
        End Try
        Query = True
    End Function
    ''' <summary>
    ''' Always fails with a fixed message; the ODBC path offers no XML export.
    ''' </summary>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        lErrorMessage = "Database[ODBC]::XMLoutput#Function not supported by provider"
        XMLoutput = False
    End Function
    ''' <summary>
    ''' Returns the DataSet of the most recent SELECT, or Nothing if none has run.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        ReadDataset = dbDataset
    End Function
    ''' <summary>
    ''' The seven arrays are parallel: entry i of each describes one parameter, and colName sets how
    ''' many there are, so the others must be at least as long. Type and direction strings must
    ''' match OdbcType and ParameterDirection member names exactly, since Enum.Parse is called
    ''' case-sensitively, and colSize must parse as an integer. Any mismatch throws and the call
    ''' returns False.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, _
            ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean

        Dim sCommand As OdbcCommand
        Dim tStart As Date
        Dim tSpan As TimeSpan
        Dim sType As OdbcType
        Dim cntr As Integer

        Try
            lLastTimeDuration = 0
            tStart = Now

            sCommand = New OdbcCommand(colSPname, dbCon)
            sCommand.CommandType = CommandType.StoredProcedure
            If lTransaction Then sCommand.Transaction = dbTrans
            For cntr = 0 To colName.Length - 1
                sType = CType([Enum].Parse(GetType(OdbcType), colType(cntr)), OdbcType)
                sCommand.Parameters.Add(colName(cntr), sType, Convert.ToInt32(colSize(cntr)))
                sCommand.Parameters(colName(cntr)).Direction = CType([Enum].Parse(GetType(ParameterDirection), colDirection(cntr)), ParameterDirection)
                ' Input and InputOutput parameters are given a value from colValue and logged.
                If colDirection(cntr) = "Input" OrElse colDirection(cntr) = "InputOutput" Then
                    LogMessage("Database[ODBC]::RunStoredProcedure::" & colName(cntr) & "=" & colValue(cntr), LogMessageEnum.eNormal, gAutoLog)
                    ' Only these type names get a value; an input parameter of another type, such
                    ' as Bit, is added with no value set.
                    Select Case colType(cntr)
                        Case "Char"
                            sCommand.Parameters(colName(cntr)).Value = colValue(cntr)
                        Case "DateTime", "Date"
                            sCommand.Parameters(colName(cntr)).Value = Convert.ToDateTime(colValue(cntr))
                        Case "Decimal", "Numeric"
                            sCommand.Parameters(colName(cntr)).Value = CType(colValue(cntr), Decimal)
                        Case "Double"
                            sCommand.Parameters(colName(cntr)).Value = CType(colValue(cntr), Double)
                        Case "Int"
                            sCommand.Parameters(colName(cntr)).Value = Convert.ToInt32(colValue(cntr))
                        Case "VarChar"
                            CType(sCommand.Parameters(colName(cntr)), OdbcParameter).Value = colValue(cntr)
                        Case "NVarChar"
                            sCommand.Parameters(colName(cntr)).Value = colValue(cntr)
                    End Select
                End If
            Next
            lIsNonquery = True
            lAffectedRecords = sCommand.ExecuteNonQuery()

            ' Elapsed time is taken right after execution, so the output handling below is not
            ' counted.
            tSpan = Now.Subtract(tStart)
            lLastTimeDuration = CInt(tSpan.TotalMilliseconds)

            ' Only parameters marked exactly Output are read back; InputOutput values are not
            ' copied out. Each value is handed to SetUserVar under the name in colVariable.
            For cntr = 0 To colDirection.Length - 1
                If colDirection(cntr) = "Output" Then
                    LogMessage("Database[ODBC]::RunStoredProcedure::SP returned OUTPUT variable #" & colName(cntr) & "#=>" & sCommand.Parameters(colName(cntr)).Value.ToString(), LogMessageEnum.eNormal, gAutoLog)
                    SetUserVar(colVariable(cntr), Convert.ToString(sCommand.Parameters(colName(cntr)).Value))
                End If
            Next
        Catch e As Exception
            lErrorMessage = "Database[ODBC]::RunStoredProcedure#" & e.Message
            RunStoredProcedure = False
            Exit Function
        End Try

        RunStoredProcedure = True
    End Function

    ''' <summary>
    ''' Returns True when strTable already has a Partner column, the one name left after splitting
    ''' "_Partner" on underscores. Table names are matched case-sensitively and column names
    ''' case-insensitively. If the column is missing but the table can be queried, the table is
    ''' renamed, e.g. users becomes _oldusers_, and True is returned. A table that cannot be queried
    ''' gives False.
    ''' </summary>
    Public Function CheckCreatePartnerTable(ByVal strTable As String) As Boolean
        Dim partnerRow As DataRow
        Try
            Dim strSubstitute As String = "_Partner"
            Dim strName() As String = strSubstitute.Split(New Char() {"_"c}, StringSplitOptions.RemoveEmptyEntries)
            Dim odbcTable As DataTable = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
            Dim found As Boolean = False
            Dim name As String

            For Each partnerRow In odbcTable.Rows
                ' Index 2 is TABLE_NAME in the ODBC column schema; this pass only checks that the
                ' table appears at all.
                If partnerRow(2).ToString = strTable Then
                    found = True
                    Exit For
                End If
            Next

            If found Then
                ' Index 3 is COLUMN_NAME; every required name must be present, and the first
                ' missing one stops the loop with found False.
                For Each name In strName
                    found = False
                    For Each partnerRow In odbcTable.Rows
                        If partnerRow(2).ToString = strTable Then
                            If partnerRow(3).ToString.ToUpper = name.ToUpper Then
                                found = True
                                Exit For
                            End If
                        End If
                    Next
                    If Not found Then
                        Exit For
                    End If
                Next
            End If

            If Not found Then
                ' These Query calls replace the shared DataSet, row count and ErrorMessage.
                If Query("SELECT COUNT(*) FROM " & strTable) Then
                    'just rename current table
                    If Query("ALTER TABLE " & strTable & " RENAME TO _old" & strTable & "_") Then
                        LogMessage("Database::CheckCreatePartnerTable: Successfully altered table [" & strTable & "]", LogMessageEnum.eSystemNormal, True)
                        CheckCreatePartnerTable = True
                    Else
                        CheckCreatePartnerTable = False
                    End If
                Else
                    CheckCreatePartnerTable = False
                End If
            Else
                CheckCreatePartnerTable = True
            End If
        Catch e As Exception
            LogMessage("Database::CheckCreatePartnerTable: " & e.Message, LogMessageEnum.eSystemError, True)
            CheckCreatePartnerTable = False
        End Try
    End Function
    ''' <summary>
    ''' Same check and rename as CheckCreatePartnerTable, but requiring a Hash column; e.g. a table
    ''' logins without it becomes _oldlogins_.
    ''' </summary>
    Public Function CheckCreateHashingTable(ByVal strTable As String) As Boolean
        Dim newRow As DataRow
        Try
            Dim strSubstitute As String = "_Hash"
            Dim strName() As String = strSubstitute.Split(New Char() {"_"c}, StringSplitOptions.RemoveEmptyEntries)
            Dim odbcTable As DataTable = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
            Dim found As Boolean = False
            Dim name As String

            For Each newRow In odbcTable.Rows
                If newRow(2).ToString = strTable Then
                    found = True
                    Exit For
                End If
            Next

            If found Then
                For Each name In strName
                    found = False
                    For Each newRow In odbcTable.Rows
                        If newRow(2).ToString = strTable Then
                            If newRow(3).ToString.ToUpper = name.ToUpper Then
                                found = True
                                Exit For
                            End If
                        End If
                    Next
                    If Not found Then
                        Exit For
                    End If
                Next
            End If

            If Not found Then
                If Query("SELECT COUNT(*) FROM " & strTable) Then
                    If Query("ALTER TABLE " & strTable & " RENAME TO _old" & strTable & "_") Then
                        LogMessage("Database::CheckCreateHashingTable: Successfully altered table [" & strTable & "]", LogMessageEnum.eSystemNormal, True)
                        CheckCreateHashingTable = True
                    Else
                        CheckCreateHashingTable = False
                    End If
                Else
                    CheckCreateHashingTable = False
                End If
            Else
                CheckCreateHashingTable = True
            End If
        Catch e As Exception
            LogMessage("Database::CheckCreateHashingTable: " & e.Message, LogMessageEnum.eSystemError, True)
            CheckCreateHashingTable = False
        End Try
    End Function

    ''' <summary>
    ''' Informational messages from the driver are logged only when gDatabaseShowInfoMessage is set.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
        If gDatabaseShowInfoMessage Then LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub

End Class
