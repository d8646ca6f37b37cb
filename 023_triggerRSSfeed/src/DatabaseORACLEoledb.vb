' Wraps an OleDb connection to an Oracle provider. Callers set the data source, the credentials or
' the trusted flag, and the timeouts through write-only properties, then call Open, which builds
' the connection string and opens it. Query and RunStoredProcedure run against that connection and
' time each call into LastDuration. Apart from the schema properties, failures come back as a
' False result with the text in ErrorMessage, and only CommitTransaction rethrows. A select's rows
' stay in a shared DataSet for ReadDataset, and a transaction from BeginTransaction is attached to
' later commands.
Imports System.Data.OleDb
Imports System.Text.RegularExpressions

<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseORACLEoledb
    ''' <summary>
    ''' WithEvents lets the InfoMessage handler at the end follow whichever connection Open last
    ''' assigned.
    ''' </summary>
    Private WithEvents dbCon As OleDbConnection
    ''' <summary>
    ''' Set by BeginTransaction. Query attaches it to every command, while RunStoredProcedure
    ''' attaches it only while lTransaction is True.
    ''' </summary>
    Private dbTrans As OleDbTransaction
    Private dbAdapter As OleDbDataAdapter
    ''' <summary>
    ''' Only a select in Query replaces this DataSet. Insert, update and delete statements and
    ''' stored procedures leave the previous one in place.
    ''' </summary>
    Private dbDataset As DataSet
    ''' <summary>
    ''' Both timeouts default to 0. This one goes into the connection string, and the query timeout
    ''' goes to CommandTimeout, where 0 means no limit.
    ''' </summary>
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean
    Private lDataSource As String
    Private lUsername As String
    Private lPassword As String
    Private lErrorMessage As String
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean 'true if the non query sql command has been triggered (INSERT/UPDATE/DELETE)
    Private lTrusted As Boolean
    ''' <summary>
    ''' Whole milliseconds from Now before and after the timed step. Each call resets it to 0 first,
    ''' so a call that fails before that step finishes reports 0.
    ''' </summary>
    Private lLastTimeDuration As Integer
    Private lTransaction As Boolean
    Public ReadOnly Property LastDuration() As Integer
        Get
            Return lLastTimeDuration
        End Get
    End Property
    Public WriteOnly Property TrustedConnection() As Boolean
        Set(ByVal value As Boolean)
            lTrusted = value
        End Set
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
            ' Needs an opened connection. Catalog, schema and name stay unrestricted, and the
            ' fourth restriction, built from character codes, limits the table type.
            Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Tables, New String() {Nothing, Nothing, Nothing, ChrW(84) & ChrW(65) & ChrW(66) & ChrW(76) & ChrW(69)})
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            ' An empty name returns the columns of every table. Otherwise the name is passed as
            ' the third restriction, the table name, exactly as given.
            If tableName = "" Then Return dbCon.GetSchema(OleDbMetaDataCollectionNames.Columns)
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
    ''' Needs dbCon opened by Open. Any failure is recorded in ErrorMessage and leaves lTransaction
    ''' False instead of throwing.
    ''' </summary>
    Sub BeginTransaction()
        Try
            dbTrans = dbCon.BeginTransaction
            lTransaction = True
        Catch e As Exception
            lErrorMessage = e.Message
            lTransaction = False
        End Try
    End Sub

    ''' <summary>
    ''' Records the message and rethrows. Finally clears the transaction flag whether the commit
    ''' worked or not.
    ''' </summary>
    Sub CommitTransaction()
        Try
            dbTrans.Commit()
        Catch e As Exception
            lErrorMessage = e.Message
            Throw
        Finally
            lTransaction = False
        End Try
    End Sub

    ''' <summary>
    ''' Unlike CommitTransaction, a failed rollback is swallowed, with only ErrorMessage set.
    ''' </summary>
    Sub RollbackTransaction()
        Try
            dbTrans.Rollback()
        Catch e As Exception
            lErrorMessage = e.Message
        End Try
        lTransaction = False
    End Sub

    Function Open() As Boolean
        Dim iStart As DateTime
        Try
            lLastTimeDuration = 0
            Dim conStr As String

            'start timer before connection
            iStart = Now

            ' Example: ConnectionTimeout 15 and DataSource ORCL give
            ' "Provider=OraOLEDB.Oracle.1;Connect Timeout=15;Data Source=ORCL;Persist Security
            ' Info=True" before the login part is appended.
            conStr = "Provider=OraOLEDB.Oracle.1;Connect Timeout=" & dbConnectTimeout.ToString & ";"

            conStr = conStr & "Data Source=" & lDataSource & ";Persist Security Info=True"

            If lTrusted Then
                ' With OS authentication, the User ID and Password values are left out of the
                ' string altogether.
                conStr = conStr & ";OSAuthent=1"
            Else
                conStr = conStr & ";User ID=" & lUsername & ";Password=" & lPassword & ";"
            End If

            ' Closes any earlier connection before replacing it, so repeated Open calls do not
            ' leave the old one open.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New OleDbConnection(conStr)
            dbCon.Open()

            'measure time taken
            Dim ts As TimeSpan = Now.Subtract(iStart)
            ' Example: 1 minute 2.5 seconds gives 62500 ms; hours are included.
            lLastTimeDuration = CInt(ts.TotalMilliseconds)
        Catch e As Exception
            lErrorMessage = "Open: " & e.Message
            lOpen = False
            Return False
        End Try
        ' isOpen is set only after a successful open. A failed Open clears it.
        lOpen = True    'Mark open
        Return True
    End Function

    ''' <summary>
    ''' Chooses a path from the statement text, stores the row or change count in AffectedRecords
    ''' and the elapsed time in LastDuration. Errors return False with a "Query: " prefix.
    ''' </summary>
    Function Query(ByVal sqlQuery As String) As Boolean
        Dim iStart As DateTime
        Try
            lLastTimeDuration = 0
            'start timer before connection
            iStart = Now

            dbAdapter = New OleDbDataAdapter
            ' Only text starting with insert, update or delete, in any case and after optional
            ' whitespace, runs through ExecuteNonQuery.
            If Not Regex.IsMatch(sqlQuery, "^\s*(insert|update|delete)\b", RegexOptions.IgnoreCase) Then
                lIsNonquery = False
                dbAdapter.SelectCommand = New OleDbCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans
                dbDataset = New DataSet
                ' Fill runs the select on dbCon and fills a fresh DataSet. AffectedRecords is the
                ' row count of the first result table, for example 3 rows gives 3.
                dbAdapter.Fill(dbDataset)
                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            Else
                lIsNonquery = True
                ' UpdateCommand only holds the command here. It is executed directly rather than
                ' through the adapter's Update.
                dbAdapter.UpdateCommand = New OleDbCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery
            End If

            ' Clamps a negative count, such as -1, to 0, so AffectedRecords is never negative.
            If lAffectedRecords < 0 Then lAffectedRecords = 0

            'measure time taken
            Dim ts As TimeSpan = Now.Subtract(iStart)
            lLastTimeDuration = CInt(ts.TotalMilliseconds)
        Catch e As Exception
            lErrorMessage = "Query: " & e.Message
            Return False
        End Try

        Return True
    End Function

    Function XMLoutput(ByVal XMLfile As String) As Boolean
        ' Always fails with this message, so callers must check the result.
        lErrorMessage = "XmlOutput is not available in the current database class!"
        Return False
    End Function

    Function ReadDataset() As DataSet
        Return dbDataset
    End Function

    ''' <summary>
    ''' The arrays are parallel: index i in each describes the same parameter. colName's length
    ''' drives the building loop, and colDirection's length drives the output loop.
    ''' </summary>
    Function RunStoredProcedure(ByVal colSPname As String, ByVal colName As String(), ByVal colType As String(), ByVal colSize As String(), ByVal colValue As String(), ByVal colDirection As String(), ByVal colVariable As String()) As Boolean


        Dim iStart As DateTime
        Dim iSPcmd As OleDbCommand
        Dim loopCnt As Integer
        Dim sqlType As OleDbType

        Try
            lLastTimeDuration = 0

            'start timer before execution
            iStart = Now

            iSPcmd = New OleDbCommand(colSPname, dbCon)
            iSPcmd.CommandType = CommandType.StoredProcedure
            If lTransaction Then iSPcmd.Transaction = dbTrans

            'build the stored procedure parameter objects
            For loopCnt = 0 To colName.Length - 1
                Select Case colType(loopCnt)
                    Case "INTEGER"
                        sqlType = OleDbType.Integer
                    Case "NUMBER"
                        sqlType = OleDbType.Numeric
                    Case "FLOAT"
                        sqlType = OleDbType.Double
                    Case Else
                        ' Other type names must parse as an OleDbType member name, in any case.
                        ' An unknown name throws, and the call returns False.
                        sqlType = [Enum].Parse(GetType(OleDbType), colType(loopCnt), True)
                End Select

                ' The size text must parse as an Int32. Text like "abc" throws, and the whole call
                ' returns False.
                iSPcmd.Parameters.Add(colName(loopCnt), sqlType, Convert.ToInt32(colSize(loopCnt)))
                ' Enum.Parse here is case-sensitive, so the direction text must match the member
                ' name exactly, such as "Output". The string comparisons below need that same
                ' spelling too.
                iSPcmd.Parameters(colName(loopCnt)).Direction = [Enum].Parse(GetType(ParameterDirection), colDirection(loopCnt))
                ' Only "Input" and "InputOutput" parameters get a value, and only for the type
                ' names listed below. Other directions and unlisted types go in without one.
                If colDirection(loopCnt) = "Input" OrElse colDirection(loopCnt) = "InputOutput" Then
                    LogMessage("Added parameter input """ & colName(loopCnt) & """ value """ & colValue(loopCnt), LogMessageEnum.eNormal, gAutoLog)

                    'assign value to parameters with filled "Input" value
                    Select Case colType(loopCnt)
                        Case "CHAR"
                            iSPcmd.Parameters(colName(loopCnt)).Value = colValue(loopCnt)
                        Case "VARCHAR"
                            iSPcmd.Parameters(colName(loopCnt)).Value = colValue(loopCnt)
                        Case "NUMBER"
                            ' CDec and CDbl parse with the current culture. For example, "12.5"
                            ' becomes 12.5 where the period is the decimal separator.
                            iSPcmd.Parameters.Item(colName(loopCnt)).Value = CDec(colValue(loopCnt))
                        Case "FLOAT"
                            iSPcmd.Parameters(colName(loopCnt)).Value = CDbl(colValue(loopCnt))
                        Case "INTEGER"
                            iSPcmd.Parameters(colName(loopCnt)).Value = Convert.ToInt32(colValue(loopCnt))
                        Case "BIGINT"
                            iSPcmd.Parameters(colName(loopCnt)).Value = Convert.ToInt64(colValue(loopCnt))
                        Case "BOOLEAN"
                            ' BOOLEAN values go in as the raw string, and the provider does any
                            ' conversion.
                            iSPcmd.Parameters(colName(loopCnt)).Value = colValue(loopCnt)
                    End Select
                End If
            Next

            lIsNonquery = True
            ' Output and InputOutput values can only be read after this execution.
            lAffectedRecords = iSPcmd.ExecuteNonQuery

            'measure time taken
            Dim ts As TimeSpan = Now.Subtract(iStart)
            lLastTimeDuration = CInt(ts.TotalMilliseconds)

            'grab user variables
            For loopCnt = 0 To colDirection.Length - 1
                If colDirection(loopCnt) = "Output" OrElse colDirection(loopCnt) = "InputOutput" Then
                    LogMessage("""" & colName(loopCnt) & """ value : " & iSPcmd.Parameters(colName(loopCnt)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    SetUserVar(colVariable(loopCnt), Convert.ToString(iSPcmd.Parameters(colName(loopCnt)).Value))
                End If
            Next

        Catch e As Exception
            lErrorMessage = "RunStoredProcedure: " & e.Message
            Return False

        End Try

        Return True
    End Function

    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.OleDb.OleDbInfoMessageEventArgs) Handles dbCon.InfoMessage
        ' Provider info messages reach the log only when gDatabaseShowInfoMessage is set.
        ' Otherwise they are dropped.
        If gDatabaseShowInfoMessage Then
            LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub

End Class
