' Wraps one SQL Server connection for the rest of the program. The caller sets the server,
' database, login and timeout properties, then calls Open to build a connection string and
' connect, and runs statements through Query or RunStoredProcedure. Query keeps its adapter and
' the filled DataSet, so ReadDataset and XMLoutput work on the result of the latest Query that
' took the select path. BeginTransaction, CommitTransaction and RollbackTransaction share one
' transaction object that later commands attach to. Failures are caught and turned into a False
' return, with the text left in ErrorMessage, and the two CheckCreate functions use the schema and
' Query to make sure a table with a fixed set of columns exists.
Imports System.Data
Imports System.Data.SqlClient

<System.Runtime.InteropServices.ComVisible(False)> _
Class DatabaseSQLSERVER

#Region "Declaration"
    ''' <summary>
    ''' Declared WithEvents so dbCon_InfoMessage stays attached to whichever connection Open last
    ''' assigned here.
    ''' </summary>
    Private WithEvents dbCon As SqlConnection
    ''' <summary>
    ''' Set by BeginTransaction and kept after a commit or rollback. Query attaches it to every
    ''' command it builds, but RunStoredProcedure attaches it only while lTransaction is True.
    ''' </summary>
    Private dbTrans As SqlTransaction
    ''' <summary>
    ''' Replaced by each Query. XMLoutput runs its SelectCommand again, so it reflects the latest
    ''' Query.
    ''' </summary>
    Private dbAdapter As SqlDataAdapter
    Private dbDataset As DataSet
    ''' <summary>
    ''' Seconds, written into the connection string by Open.
    ''' </summary>
    Private dbConnectTimeout As Int32
    ''' <summary>
    ''' Seconds, copied to each command's CommandTimeout. A value of 0, which is the default until
    ''' it is set, lets a command wait without limit.
    ''' </summary>
    Private dbQueryTimeout As Int32
    Private dbUseLogonIdentity As Boolean
    Private dbPersistSecurityInfo As Boolean
    Private lOpen As Boolean
    Private lServer As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String
    ''' <summary>
    ''' Rows reported by the last Query or RunStoredProcedure, clamped so it is never negative after
    ''' Query.
    ''' </summary>
    Private lAffectedRecords As Int32
    Private lIsNonquery As Boolean
    Private lLastTimeDuration As Int32
    ''' <summary>
    ''' Tracks whether BeginTransaction succeeded. Open, CommitTransaction and RollbackTransaction
    ''' all clear it.
    ''' </summary>
    Private lTransaction As Boolean
#End Region

#Region "Property"

    Public ReadOnly Property LastDuration() As Int32
        Get
            Return lLastTimeDuration
        End Get
    End Property

    Public ReadOnly Property isNonQuery() As Boolean
        Get
            Return lIsNonquery
        End Get
    End Property

    Public ReadOnly Property AffectedRecords() As Int32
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
            ' Needs the connection from a successful Open. Nothing here catches a failure, so an
            ' exception reaches the caller.
            Return dbCon.GetSchema(SqlClientMetaDataCollectionNames.Tables)
        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get
            If tableName = "" Then
                Return dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns)
            End If

            ' The Columns restrictions are catalog, owner, table and column in that order, so only
            ' the table name filters the rows.
            Return dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
        End Get
    End Property


    Public ReadOnly Property Connection() As SqlConnection
        Get
            Return dbCon
        End Get
    End Property

    Public WriteOnly Property Server() As String
        Set(ByVal Value As String)
            lServer = Value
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
            Return lOpen
        End Get
    End Property

    Public WriteOnly Property UseLogonIdentity() As Boolean
        Set(ByVal Value As Boolean)
            dbUseLogonIdentity = Value
        End Set
    End Property

    Public WriteOnly Property PersisSecurityInfo() As Boolean
        Set(ByVal Value As Boolean)
            dbPersistSecurityInfo = Value
        End Set
    End Property


    Public WriteOnly Property ConnectionTimeout() As Int32
        Set(ByVal Value As Int32)
            dbConnectTimeout = Value
        End Set
    End Property

    Public WriteOnly Property QueryTimeout() As Int32
        Set(ByVal Value As Int32)
            dbQueryTimeout = Value
        End Set
    End Property

#End Region

#Region "Transaction"
    Public Sub BeginTransaction()
        Try
            ' Needs an open connection. On failure lTransaction stays False, so RunStoredProcedure
            ' keeps running its commands outside any transaction.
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
        ' Cleared even when Commit throws, so later stored procedure calls stop attaching dbTrans.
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
#End Region

#Region "Members"
    Public Function Open() As Boolean
        Dim myBegin As Date
        Dim myTime As TimeSpan

        Try
            Dim sqlstr As String
            Dim sql() As String

            ' A new connection starts with no transaction, even if one was begun on the previous
            ' connection.
            lTransaction = False

            lLastTimeDuration = 0
            myBegin = Now

            ' With a timeout of 15, server srv and database db, this gives "Connection
            ' Timeout=15;Data Source=srv;Initial Catalog=db;", and the security and login parts
            ' are appended below.
            sql = New String() {"Connection Timeout=", dbConnectTimeout.ToString, ";Data Source=", lServer, ";Initial Catalog=", lDatabase, ";"}
            sqlstr = String.Concat(sql)

            If dbPersistSecurityInfo Then
                sqlstr &= "Persist Security Info=True;"
            Else
                sqlstr &= "Persist Security Info=False;"
            End If

            If dbUseLogonIdentity Then
                ' Windows authentication. When it is used, Username and Password are not added to
                ' the string.
                sqlstr = sqlstr & "Integrated Security=SSPI;"
            Else
                sql = New String() {sqlstr, "User ID=", lUsername, ";Password=", lPassword, ";"}
                sqlstr = String.Concat(sql)
            End If

            ' Closes the old connection before replacing it. Without this, reopening would leave
            ' the previous connection open.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New SqlConnection(sqlstr)
            dbCon.Open()

            myTime = Now.Subtract(myBegin)
            ' Elapsed time in whole milliseconds, hours included; 1 min 2.345 s gives 62345.
            lLastTimeDuration = CInt(myTime.TotalMilliseconds)

        Catch ex As Exception
            lErrorMessage = "Unable open database. " & ex.Message
            lOpen = False
            Return False
        End Try

        ' Set only after a successful Open. A failed Open clears it.
        lOpen = True

        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Dim myBegin As Date
        Dim myTime As TimeSpan

        Try
            lLastTimeDuration = 0

            myBegin = Now

            dbAdapter = New SqlDataAdapter
            ' The pattern matches all-uppercase or all-lowercase keywords anywhere in the text.
            ' For example, a mixed-case "Insert" takes the fill path below, and a DROP or CREATE
            ' statement also goes through Fill.
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, "INSERT|insert|UPDATE|update|DELETE|delete") Then
                lIsNonquery = True
                dbAdapter.UpdateCommand = New SqlCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout

                dbAdapter.UpdateCommand.Transaction = dbTrans

                ' Runs the statement straight away. The adapter is used only as a holder for the
                ' command.
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery
            Else
                lIsNonquery = False
                dbAdapter.SelectCommand = New SqlCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout

                dbAdapter.SelectCommand.Transaction = dbTrans

                dbDataset = New DataSet()
                ' Fill puts each result set in its own table, and only the first table's row count
                ' is used.
                dbAdapter.Fill(dbDataset)

                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            End If

            ' ExecuteNonQuery returns -1 when the statement reports no row count, for example
            ' under SET NOCOUNT ON, and that value is shown here as 0.
            If lAffectedRecords < 0 Then
                lAffectedRecords = 0
            End If

            myTime = Now.Subtract(myBegin)
            lLastTimeDuration = CInt(myTime.TotalMilliseconds)

        Catch ex As Exception
            lErrorMessage = "Error during Query. [" & ex.Message
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Needs an earlier Query that took the select path, because the statement is run again through
    ''' dbAdapter.SelectCommand. If there was no such Query, the call fails into the Catch block and
    ''' returns False.
    ''' </summary>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean

        Dim tempFile As String = Nothing


        Try

            LogMessage("Creating temp XML", LogMessageEnum.eNormal, gAutoLog)
            ' GetTempFileName creates an empty file on disk. The Finally block deletes it, whether
            ' the export succeeds or fails.
            tempFile = System.IO.Path.GetTempFileName

            Using writer As Xml.XmlWriter = Xml.XmlWriter.Create(tempFile)
                ' ExecuteXmlReader needs a statement that returns XML, such as one using FOR XML.
                ' Other results throw, and the method returns False.
                Using reader As Xml.XmlReader = dbAdapter.SelectCommand.ExecuteXmlReader
                    writer.WriteNode(reader, False)
                End Using
            End Using

            LogMessage("Commiting changes to XML", LogMessageEnum.eNormal, gAutoLog)
            Dim xs As New Xml.XmlDocument
            ' With no resolver, loading the document does not fetch external DTDs or entities.
            xs.XmlResolver = Nothing
            Using sr As New System.IO.StreamReader(tempFile, System.Text.Encoding.Default)
                ' The text is parsed again as a whole document. Output with several root elements
                ' fails here and is reported through ErrorMessage.
                xs.LoadXml(sr.ReadToEnd)
            End Using

            LogMessage("Saving to XML", LogMessageEnum.eNormal, gAutoLog)
            xs.Save(XMLfile)

            Return True

        Catch ex As Exception
            lErrorMessage = "Error during making XML. [" & ex.Message
            Return False
        Finally
            If tempFile IsNot Nothing Then System.IO.File.Delete(tempFile)
        End Try

    End Function

    ''' <summary>
    ''' Returns the DataSet from the latest select-path Query, or Nothing if no such Query has run.
    ''' </summary>
    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function

    Public Function RunStoredProcedure(ByVal colSPname As String, _
                                       ByVal colName As String(), ByVal colType As String(), ByVal colSize As String(), ByVal colValue As String(), ByVal colDirection As String(), ByVal colVariable As String()) As Boolean
        Dim myCommand As SqlCommand
        Dim myBegin As Date
        Dim myTime As TimeSpan
        Try
            lLastTimeDuration = 0
            Dim i As Integer

            myBegin = Now

            myCommand = New SqlCommand(colSPname, dbCon)
            myCommand.CommandType = CommandType.StoredProcedure
            If lTransaction Then myCommand.Transaction = dbTrans

            For i = 0 To colName.Length - 1

                Dim paramType As SqlDbType
                Select Case colType(i)
                    Case "GUID"
                        ' A parameter typed "GUID" is declared as Int, and its value is converted
                        ' with Convert.ToInt32 below.
                        paramType = SqlDbType.Int
                    Case Else
                        ' Enum.Parse here is case-sensitive, so the name must match a SqlDbType
                        ' member exactly, such as "VarChar". An unknown name throws, and the call
                        ' returns False.
                        paramType = CType([Enum].Parse(GetType(SqlDbType), colType(i)), SqlDbType)
                End Select
                myCommand.Parameters.Add(colName(i), paramType, Convert.ToInt32(colSize(i)))
                ' The direction text must name a ParameterDirection member, such as "Input",
                ' "Output", "InputOutput" or "ReturnValue".
                myCommand.Parameters(colName(i)).Direction = CType([Enum].Parse(GetType(ParameterDirection), colDirection(i)), ParameterDirection)

                ' Only the exact text "Input" gets a value set. An "InputOutput" parameter is sent
                ' without one.
                If colDirection(i) = "Input" Then

                    LogMessage("SP[" & colName(i) & "], Value[" & colValue(i), LogMessageEnum.eNormal, gAutoLog)

                    ' A type that matches none of these cases is added to the command but gets no
                    ' value.
                    Select Case colType(i)
                        Case ""
                            myCommand.Parameters(colName(i)).Value = CChar(colValue(i))
                        Case ""
                            myCommand.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
                        Case ""
                            myCommand.Parameters(colName(i)).Value = CDec(colValue(i))
                        Case "UniqueIdentifier"
                            DirectCast(myCommand.Parameters(colName(i)), SqlParameter).Value = New Guid(colValue(i))
                        Case "GUID"
                            myCommand.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "Int"
                            myCommand.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "VarChar"
                            DirectCast(myCommand.Parameters(colName(i)), SqlParameter).Value = colValue(i)
                    End Select
                End If
            Next

            lIsNonquery = True
            ' The command runs before any output value is read, because output parameters are
            ' filled only after execution.
            lAffectedRecords = myCommand.ExecuteNonQuery
            myTime = Now.Subtract(myBegin)
            lLastTimeDuration = CInt(myTime.TotalMilliseconds)

            Dim i2 As Integer
            ' Output values are stored only for entries marked exactly "Output". Each one is
            ' logged and then passed to SetUserVar under the name in colVariable.
            For i2 = 0 To colDirection.Length - 1
                If colDirection(i2) = "Output" Then
                    LogMessage("Output[" & colName(i2) & "], Value[" & myCommand.Parameters(colName(i2)).Value.ToString(), LogMessageEnum.eNormal, gAutoLog)
                    SetUserVar(colVariable(i2), Convert.ToString(myCommand.Parameters(colName(i2)).Value))
                End If
            Next
        Catch ex As Exception
            lErrorMessage = "Error during Run StoredProcedure. [" & ex.Message
            Return False
        End Try

        Return True
    End Function

#End Region

#Region "CheckCreateTable"

    ''' <summary>
    ''' Returns True if the table already has both required columns or has just been made. It
    ''' returns False if dropping or creating the table fails, or if an exception is logged.
    ''' </summary>
    Public Function CheckCreatePartnerTable(ByVal strTable As String) As Boolean
        Try
            Dim strColumnData() As String
            Dim mydrv As DataRow
            Dim columnList As String
            Dim bRef As Boolean = False
            Dim myDT As DataTable

            columnList = "alias,pkey"
            strColumnData = columnList.Split(New Char() {","c})

            ' In the SqlClient Columns collection, item 2 is TABLE_NAME and item 3 is COLUMN_NAME.
            ' The whole database is read once, and both scans below use that copy.
            myDT = dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns)
            For Each mydrv In myDT.Rows
                If mydrv(2).ToString = strTable Then
                    bRef = True
                    Exit For
                End If
            Next
            ' Remembers whether the table exists before bRef is reused to mean "every required
            ' column was found".
            Dim blnTable As Boolean = bRef

            If bRef = True Then
                For Each x As String In strColumnData
                    bRef = False
                    For Each mydrv In myDT.Rows
                        ' Column names are compared ignoring case, so "ALIAS" satisfies "alias".
                        If (mydrv(2).ToString = strTable) AndAlso (mydrv(3).ToString.ToUpper = x.ToUpper) Then
                            bRef = True
                            Exit For
                        End If
                    Next
                    If bRef = False Then
                        ' Stops at the first missing column. One missing column is enough to
                        ' rebuild the table.
                        Exit For
                    End If
                Next
            End If

            If bRef = False Then

                ' OrElse skips the DROP when the table does not exist. When it does exist but
                ' lacks a column, it is dropped together with its rows before being created again.
                If Not blnTable OrElse Query("DROP TABLE " & strTable) Then
                    ' CREATE contains none of the keywords Query looks for, so it runs through the
                    ' fill path and counts as success as long as it does not throw.
                    If Query("CREATE TABLE " & strTable & _
                        "(" & _
                        "alias varchar(50) PRIMARY KEY," & _
                        "pkey varchar(50)" & _
                        ")") Then
                        LogMessage("Creating table[" & strTable & "]", LogMessageEnum.eSystemNormal, True)
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            End If
            Return True

        Catch ex As Exception
            LogMessage("Creating Table.Failed. " & ex.Message, LogMessageEnum.eSystemError, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Follows the same check, drop and create sequence as CheckCreatePartnerTable, but requires
    ''' five columns, and the key is the filename column.
    ''' </summary>
    Public Function CheckCreateHashingTable(ByVal strTable As String) As Boolean
        Try
            Dim strColumnData() As String
            Dim mydrv As DataRow
            Dim columnList As String
            Dim bRef As Boolean = False
            Dim myDT As DataTable

            columnList = "Filename,Hashing,EDINo,ErrMessage,RunDate"
            strColumnData = columnList.Split(New Char() {","c})

            myDT = dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns)
            For Each mydrv In myDT.Rows
                If mydrv(2).ToString = strTable Then
                    bRef = True
                    Exit For
                End If
            Next
            Dim blnTable As Boolean = bRef

            If bRef = True Then
                For Each x As String In strColumnData
                    bRef = False
                    For Each mydrv In myDT.Rows
                        If mydrv(2).ToString = strTable Then
                            If mydrv(3).ToString.ToUpper = x.ToUpper Then
                                bRef = True
                                Exit For
                            End If
                        End If
                    Next
                    ' Stops at the first missing column, which leads to the table being dropped
                    ' and created again below.
                    If bRef = False Then
                        Exit For
                    End If
                Next
            End If

            If bRef = False Then

                ' As in the partner table, an existing table that lacks a column is dropped, and
                ' its stored rows are lost before the create.
                If Not blnTable OrElse Query("DROP TABLE " & strTable) Then
                    If Query("CREATE TABLE " & strTable & _
                        "(" & _
                        "filename varchar(200) PRIMARY KEY, " & _
                        "hashing varchar(100), " & _
                        "ediNo varchar(100), " & _
                        "errMessage varchar(200), " & _
                        "runDate datetime " & _
                        ")") Then
                        LogMessage("Creating table[" & strTable & "]", LogMessageEnum.eSystemNormal, True)
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            End If
            Return True

        Catch ex As Exception
            LogMessage("Creating Table.Failed. " & ex.Message, LogMessageEnum.eSystemError, True)
            Return False
        End Try
    End Function


#End Region

#Region "events"

    ''' <summary>
    ''' Receives server info messages, such as PRINT output, from the current connection, and logs
    ''' them only when gDatabaseShowInfoMessage is set.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlInfoMessageEventArgs) Handles dbCon.InfoMessage
        If gDatabaseShowInfoMessage Then
            LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
        End If
    End Sub

#End Region

End Class
