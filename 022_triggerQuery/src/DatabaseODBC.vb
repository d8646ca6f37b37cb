' Wraps a single ODBC connection so callers can open it, run SQL text or stored procedures, and
' read back results through status properties instead of exceptions. Open builds the connection
' from the write-only settings, and every later call uses that same connection and any pending
' transaction. Each operation catches its own exceptions, returns False and leaves the text in
' ErrorMessage. The shared fields (LastDuration, isNonQuery, AffectedRecords and the last DataSet)
' are overwritten by whichever call ran last, so read them right after the call they belong to.
' The check-create methods inspect the column schema and may add columns by calling Query.
Imports System.Data.Odbc
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseODBC
    ''' <summary>
    ''' Declared WithEvents so that InfoMessage from whichever connection Open last assigned is
    ''' routed to dbCon_InfoMessage.
    ''' </summary>
    Private WithEvents dbCon As OdbcConnection
    ''' <summary>
    ''' Kept after commit or rollback; Query always attaches it to its commands, while
    ''' RunStoredProcedure attaches it only while lTransaction is True.
    ''' </summary>
    Private dbTrans As OdbcTransaction
    Private dbAdapter As OdbcDataAdapter
    ''' <summary>
    ''' Replaced only by a select in Query, so a later non-select leaves the previous result here
    ''' for ReadDataset.
    ''' </summary>
    Private dbDataset As DataSet
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer

    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Integer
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

    Public ReadOnly Property SchemaTables() As DataTable
        Get
            ' Needs Open to have succeeded first, since dbCon is created there.
            SchemaTables = dbCon.GetSchema(OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                SchemaColumns = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)
            Else
                ' ODBC column restrictions are catalog, schema, table and column, so the name in
                ' third place limits the result to that table's columns.
                SchemaColumns = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If
        End Get
    End Property

    Public ReadOnly Property Connection() As OdbcConnection
        Get
            Connection = dbCon
        End Get
    End Property

    ''' <summary>
    ''' The connection settings here are only read by Open, so changing them affects nothing until
    ''' Open is called again.
    ''' </summary>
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

    ''' <summary>
    ''' Copied onto the connection in Open, while QueryTimeout is copied onto each command as it is
    ''' built.
    ''' </summary>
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
    ''' Requires an open connection; on failure lTransaction stays False, so stored procedures run
    ''' outside any transaction.
    ''' </summary>
    Public Sub BeginTransaction()
        Try
            dbTrans = Me.dbCon.BeginTransaction()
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
        ' Cleared even when Commit threw, so the flag reflects only that no transaction is being
        ' tracked any longer.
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
        Try
            Dim lDbConnection As String
            Dim StartTime As Date

            ' Reset first so that a failed Open reports a duration of 0 rather than a stale
            ' figure.
            lLastTimeDuration = 0

            StartTime = Now()

            lDbConnection = "Driver={IBM DB2 ODBC DRIVER};Hostname=" & lDataSource & ";"
            ' Empty settings are left out of the connection string entirely rather than written as
            ' empty keys.
            If Not lUsername = "" Then
                lDbConnection = lDbConnection & "Uid=" & lUsername & ";"
            End If
            If Not lPassword = "" Then
                lDbConnection = lDbConnection & "Pwd=" & lPassword & ";"
            End If
            If Not lDatabase = "" Then
                lDbConnection = lDbConnection & "Database=" & lDatabase & ";"
            End If
            ' The password segment is swapped for asterisks before logging; with no password there
            ' is no Pwd segment, so nothing is replaced.
            LogMessage("ODBC-connection string: " & lDbConnection.Replace("Pwd=" & lPassword & ";", "Pwd=*****;"), LogMessageEnum.eNormal, True)
            ' Any earlier connection is closed before being replaced, so a failed reopen leaves no
            ' usable connection behind.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OdbcConnection(lDbConnection)

            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()
            Dim timeCost As TimeSpan = Now.Subtract(StartTime)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.5 s gives 62500.
            lLastTimeDuration = CInt(timeCost.TotalMilliseconds)
        Catch ex As Exception
            lErrorMessage = "Exception: " & ex.Message
            lOpen = False
            Return False
        End Try
        ' lOpen becomes True only when no exception was raised, so isOpen tracks the result of the
        ' most recent Open.
        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim StartTime As Date, EndTime As Date

        Try

            ' A query that throws keeps this 0 and returns False, and lIsNonquery may already hold
            ' the new statement's kind.
            lLastTimeDuration = 0
            StartTime = Now()
            dbAdapter = New OdbcDataAdapter
            ' Leading whitespace is allowed, select in any case must be followed by whitespace.
            ' Everything else runs through ExecuteNonQuery and produces no DataSet.
            If Not Regex.IsMatch(sqlQuery, "^\s*select\s+", RegexOptions.IgnoreCase) Then
                lIsNonquery = True
                ' The non-select statement is carried in UpdateCommand only as a holder; it is run
                ' directly, not through an adapter update.
                dbAdapter.UpdateCommand = New OdbcCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            Else
                lIsNonquery = False
                dbAdapter.SelectCommand = New OdbcCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans
                dbDataset = New DataSet
                ' Fill executes the select and loads all rows into the new DataSet, and the row
                ' count of its first table becomes AffectedRecords.
                dbAdapter.Fill(dbDataset)
                If dbDataset.Tables.Count > 0 Then lAffectedRecords = dbDataset.Tables(0).Rows.Count
            End If
            ' ExecuteNonQuery returns -1 for statements with no row count, such as DDL, so that
            ' case is reported as 0.
            If lAffectedRecords < 0 Then lAffectedRecords = 0

            EndTime = Now()
            Dim timeCost As TimeSpan = EndTime.Subtract(StartTime)
            lLastTimeDuration = CInt(timeCost.TotalMilliseconds)

        Catch ex As Exception
            lErrorMessage = "Exception: " & ex.Message
            Return False
        End Try
        Return True
    End Function

    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        ' Sets this message and returns False whatever file name is passed.
        lErrorMessage = "XMLoutput not yet functional with this gateway!"
        Return False
    End Function

    Public Function ReadDataset() As DataSet
        ' Nothing until the first successful select, since dbDataset is only assigned in Query.
        Return dbDataset
    End Function

    ''' <summary>
    ''' The column arrays are parallel, matched by index: entry i of each describes one parameter,
    ''' and colName sets the loop length.
    ''' </summary>
    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        Dim sprocCommand As OdbcCommand
        Dim StartTime As Date

        Try
            lLastTimeDuration = 0

            'stored procedure

            'Running a stored procedure is a $%&#@ mess, because ADO doesnt return
            '(save MSSQL), in/out and returned values. Therefore it should be specified
            'wether there are any return variables (in/out) before executing the e.g. stored procedure

            StartTime = Now()

            sprocCommand = New OdbcCommand(colSPname, dbCon)

            sprocCommand.CommandType = System.Data.CommandType.StoredProcedure
            If lTransaction Then sprocCommand.Transaction = dbTrans
            For i = 0 To colName.Length - 1
                Dim pType As OdbcType

                ' Type names are matched ignoring case, so "Int" and "int" both give OdbcType.Int,
                ' and colSize "4" becomes size 4.
                pType = CType([Enum].Parse(GetType(OdbcType), colType(i), True), OdbcType)
                sprocCommand.Parameters.Add(colName(i), pType, Convert.ToInt32(colSize(i)))

                ' Direction names are parsed case-sensitively, and unlike the Select Case below,
                ' the value test here needs exactly "Input".
                sprocCommand.Parameters(colName(i)).Direction = CType([Enum].Parse(GetType(ParameterDirection), colDirection(i)), ParameterDirection)

                If colDirection(i) = "Input" Then
                    LogMessage("Sproc: variable: " & colName(i) & ", value: " & colValue(i), LogMessageEnum.eNormal, gAutoLog)
                    ' Only these lower-cased type names get a value; for example type "Int" with
                    ' value "12" is stored as the integer 12, and "bit" with "1" becomes integer
                    ' 1. A type not listed here leaves the parameter without a value.
                    Select Case colType(i).ToLowerInvariant()
                        Case "char"
                            sprocCommand.Parameters(colName(i)).Value = colValue(i)
                        Case "datetime"
                            sprocCommand.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
                        Case "numeric"
                            sprocCommand.Parameters(colName(i)).Value = CDec(colValue(i))
                        Case "float"
                            sprocCommand.Parameters(colName(i)).Value = CDbl(colValue(i))
                        Case "bit"
                            sprocCommand.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "int"
                            sprocCommand.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "text"
                            sprocCommand.Parameters(colName(i)).Value = colValue(i)
                    End Select
                End If
            Next

            lIsNonquery = True
            ' AffectedRecords holds whatever ExecuteNonQuery returns here, without the clamp to 0
            ' that Query applies.
            lAffectedRecords = sprocCommand.ExecuteNonQuery()
            Dim timeCost As TimeSpan = Now.Subtract(StartTime)
            lLastTimeDuration = CInt(timeCost.TotalMilliseconds)

            ' Output values are only read after execution, and only entries marked exactly
            ' "Output" are copied, each to the user variable named at the same index.
            For i = 0 To colDirection.Length - 1
                If colDirection(i) = "Output" Then
                    LogMessage("Output variable " & colName(i) & ": " & sprocCommand.Parameters(colName(i)).Value.ToString(), LogMessageEnum.eNormal, gAutoLog)

                    SetUserVar(colVariable(i), Convert.ToString(sprocCommand.Parameters(colName(i)).Value))

                End If
            Next

        Catch ex As Exception
            lErrorMessage = "Exception: " & ex.Message
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Returns True when every column listed in glCheckCreateColumns_Odbc already exists in the
    ''' table, otherwise tries to add them with ALTER TABLE; any failure is logged and gives False.
    ''' </summary>
    Public Function CheckCreatePartnerTable(ByVal strTable As String) As Boolean
        Try
            Dim dbRow As DataRow
            Dim dbSchemaTable As DataTable
            Dim bTableExists As Boolean
            Dim strCheckCreate As String
            Dim strTablename As String
            Dim bColumnsDatabaseExists As Boolean
            Dim strColumn() As String

            bTableExists = False

            strCheckCreate = glCheckCreateColumns_Odbc
            ' The setting is a list of column names joined by underscores, so "A_B" gives the two
            ' names "A" and "B".
            strColumn = strCheckCreate.Split(New Char() {"_"c})

            ' Loads the columns of every table once and reuses the rows for both passes; in the
            ' ODBC column layout index 2 is the table name and index 3 the column name.
            dbSchemaTable = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)

            For Each dbRow In dbSchemaTable.Rows
                ' Table names must match exactly, case included, while column names below are
                ' compared in upper case.
                If dbRow(2).ToString = strTable Then
                    bTableExists = True
                    Exit For
                End If
            Next

            If bTableExists Then
                ' Stops at the first listed column not found, leaving the flag False; if the table
                ' was never found, the flag also stays False.
                For Each strTablename In strColumn
                    bColumnsDatabaseExists = False

                    For Each dbRow In dbSchemaTable.Rows
                        If dbRow(2).ToString = strTable Then
                            If dbRow(3).ToString.ToUpper = strTablename.ToUpper Then
                                bColumnsDatabaseExists = True
                                Exit For
                            End If
                        End If
                    Next
                    If Not bColumnsDatabaseExists Then
                        Exit For
                    End If
                Next

            End If

            If Not bColumnsDatabaseExists Then
                ' The select checks that the table can be read before altering it, and as a side
                ' effect replaces the DataSet, AffectedRecords and LastDuration seen by callers.
                If Query("SELECT * FROM " & strTable) Then
                    If Query("ALTER TABLE " & strTable & _
                        " ADD (" & glCheckCreateColumns_DatabaseVersion_Odbc & ")") Then
                        LogMessage("ODBC: table " & strTable & " changed", LogMessageEnum.eSystemNormal, True)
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
        Catch ex As Exception
            LogMessage("Exception: " & ex.Message, LogMessageEnum.eSystemError, True)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Same steps as CheckCreatePartnerTable, but the column list is read from
    ''' glCheckCreateColumns_Hashing_Odbc and the ALTER text from
    ''' glCheckCreateColumns_Hashing_DatabaseVersion_Odbc.
    ''' </summary>
    Public Function CheckCreateHashingTable(ByVal strTable As String) As Boolean
        Try
            Dim dbRow As DataRow
            Dim dbSchemaTable As DataTable
            Dim bTableExists As Boolean
            Dim strCheckCreate As String
            Dim strTablename As String
            Dim bColumnsDatabaseExists As Boolean
            Dim strColumn() As String

            bTableExists = False

            strCheckCreate = glCheckCreateColumns_Hashing_Odbc
            strColumn = strCheckCreate.Split(New Char() {"_"c})

            dbSchemaTable = dbCon.GetSchema(OdbcMetaDataCollectionNames.Columns)

            For Each dbRow In dbSchemaTable.Rows
                If dbRow(2).ToString = strTable Then
                    bTableExists = True
                    Exit For
                End If
            Next

            If bTableExists Then
                For Each strTablename In strColumn
                    bColumnsDatabaseExists = False

                    For Each dbRow In dbSchemaTable.Rows
                        If dbRow(2).ToString = strTable Then
                            If dbRow(3).ToString.ToUpper = strTablename.ToUpper Then
                                bColumnsDatabaseExists = True
                                Exit For
                            End If
                        End If
                    Next
                    If Not bColumnsDatabaseExists Then
                        Exit For
                    End If
                Next

            End If

            If Not bColumnsDatabaseExists Then
                If Query("SELECT * FROM " & strTable) Then
                    If Query("ALTER TABLE " & strTable & _
                        " ADD (" & glCheckCreateColumns_Hashing_DatabaseVersion_Odbc & ")") Then
                        LogMessage("ODBC: table " & strTable & " changed", LogMessageEnum.eSystemNormal, True)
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
        Catch ex As Exception
            LogMessage("Exception: " & ex.Message, LogMessageEnum.eSystemError, True)
            Return False
        End Try

    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As System.Object, ByVal e As System.Data.Odbc.OdbcInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Informational messages from the driver are only logged when gDatabaseShowInfoMessage is
        ' set, and they never change ErrorMessage.
        If gDatabaseShowInfoMessage Then LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub

End Class
