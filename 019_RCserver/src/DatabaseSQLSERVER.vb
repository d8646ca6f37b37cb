' Wraps one SQL Server connection, built from settings given through write-only properties, and
' runs statements, stored procedures and schema checks on it. Open must run first: it builds the
' connection string, replaces any earlier connection and times the open, and every other call uses
' that connection. Query fills a DataSet for SELECT text and calls ExecuteNonQuery for anything
' else, and keeps its adapter so XMLoutput can run the same select again. BeginTransaction starts
' a transaction that later Query and RunStoredProcedure calls join until commit or rollback. The
' two table checks compare the column schema with fixed field lists and rebuild the table through
' Query.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports System.Xml


''' <summary>
''' The class is hidden from COM clients even if its assembly is COM-visible.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Friend Class DatabaseSQLSERVER

    ' SQLSERVER connector using ADO.NET

    Private WithEvents dbCon As SqlConnection ' note the event!
    ''' <summary>
    ''' Set by BeginTransaction. Query attaches it to every command it builds; RunStoredProcedure
    ''' attaches it only while lTransaction is True.
    ''' </summary>
    Private dbTrans As SqlTransaction
    ''' <summary>
    ''' Replaced on each Query. XMLoutput reads its SelectCommand, so it depends on the most recent
    ''' Query having been a SELECT.
    ''' </summary>
    Private dbAdapter As SqlDataAdapter
    ''' <summary>
    ''' Refilled only by a SELECT in Query and returned as is by ReadDataset.
    ''' </summary>
    Private dbDataset As DataSet
    Private dbConnectTimeout As Integer
    ''' <summary>
    ''' Becomes each command's CommandTimeout in seconds. Left unset it stays 0, which ADO.NET
    ''' treats as no time limit.
    ''' </summary>
    Private dbQueryTimeout As Integer

    Private dbUseLogonIdentity As Boolean
    Private dbPersistSecurityInfo As Boolean

    Private lOpen As Boolean
    Private lServer As String
    Private lUsername As String
    Private lPassword As String
    Private lDatabase As String
    Private lErrorMessage As String
    ''' <summary>
    ''' Holds the row count of the first table after a SELECT, or the count ExecuteNonQuery reports
    ''' otherwise. isNonQuery tells which one it is.
    ''' </summary>
    Private lAffectedRecords As Integer
    Private lIsNonquery As Boolean
    ''' <summary>
    ''' Milliseconds taken by the last Open, Query or RunStoredProcedure. Each of these sets it to 0
    ''' first, so a failed call reports 0.
    ''' </summary>
    Private lLastTimeDuration As Integer
    ''' <summary>
    ''' True only between a successful BeginTransaction and the next commit, rollback or Open.
    ''' </summary>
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

            ' Reads the live connection, so Open must have run first; while dbCon is Nothing this
            ' throws, and the error is not caught here.
            SchemaTables = CType(dbCon.GetSchema(SqlClientMetaDataCollectionNames.Tables), DataTable)

        End Get
    End Property

    Public ReadOnly Property SchemaColumns(Optional ByVal tableName As String = "") As DataTable
        Get

            If tableName = "" Then
                Return dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns)
            Else
                ' The restriction array holds catalog, owner, table and column. Nothing acts as a
                ' wildcard, so the columns of every table with this name are returned, in any
                ' schema.
                Return dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns, New String() {Nothing, Nothing, tableName, Nothing})
            End If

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


    Public Sub BeginTransaction()
        Try
            ' Needs an open connection. If it fails, the reason is kept and the flag stays False,
            ' so stored procedures run outside any transaction.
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
        ' The flag is cleared even if the commit threw, so later stored procedures run without the
        ' transaction.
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
            Dim providerString As String
            Dim providerParts() As String
            Dim tStart As Date
            Dim tDelta As TimeSpan

            ' A new connection carries no transaction, so the flag is cleared before anything
            ' else.
            lTransaction = False

            lLastTimeDuration = 0
            tStart = Now

            'create provider string
            ReDim providerParts(6)
            providerParts(0) = "Connect Timeout="
            providerParts(1) = dbConnectTimeout.ToString()
            providerParts(2) = ";Data Source="
            providerParts(3) = lServer
            providerParts(4) = ";Initial Catalog="
            providerParts(5) = lDatabase
            providerParts(6) = ";"
            providerString = String.Concat(providerParts)

            ' Only the Persist Security Info value is chosen here; the connection string otherwise
            ' keeps the fixed parts built above.
            If dbPersistSecurityInfo Then
                providerString = providerString + ";Persist Security Info=true"
            Else
                providerString = providerString + ";Persist Security Info=false"
            End If

            ' With the logon identity, Windows authentication is used and the stored user name and
            ' password are left out; otherwise UID and PWD are appended.
            If dbUseLogonIdentity Then
                providerString = providerString + ";Integrated Security=SSPI"
            Else
                ReDim providerParts(5)
                providerParts(0) = providerString
                providerParts(1) = ";UID="
                providerParts(2) = lUsername
                providerParts(3) = ";PWD="
                providerParts(4) = lPassword
                providerParts(5) = ";"
                providerString = String.Concat(providerParts)
            End If

            ' The old connection is closed before being replaced. Since dbCon is declared
            ' WithEvents, assigning the new object moves the InfoMessage handler to it.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New SqlConnection(providerString)
            dbCon.Open()

            tDelta = Now.Subtract(tStart)
            ' Elapsed time in whole milliseconds, hours included; an open taking 1 min 2.5 s gives
            ' 62500.
            lLastTimeDuration = CInt(tDelta.TotalMilliseconds)


        Catch ex As Exception
            ' Any failure, whether building the string or opening, lands here. lOpen becomes
            ' False, and a connection that failed to open stays in dbCon.
            lErrorMessage = "Open Exception: " + ex.Message
            lOpen = False
            Return False
        End Try

        'return ok
        lOpen = True
        Return True
    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean
        Try
            Dim tStart As Date
            Dim tDelta As TimeSpan

            lLastTimeDuration = 0

            tStart = Now
            dbAdapter = New SqlDataAdapter

            ' Only text starting with SELECT in any case, with nothing before it, is filled into a
            ' DataSet. Leading spaces or any other statement go through ExecuteNonQuery.
            If Not (Regex.IsMatch(sqlQuery, "^SELECT", RegexOptions.IgnoreCase)) Then
                lIsNonquery = True
                ' The command is stored as UpdateCommand only as a holder; it is run straight away
                ' and never goes through the adapter's Update.
                dbAdapter.UpdateCommand = New SqlCommand(sqlQuery, dbCon)
                dbAdapter.UpdateCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.UpdateCommand.Transaction = dbTrans
                ' ExecuteNonQuery returns -1 for statements that change no rows, such as CREATE
                ' TABLE; the check below turns that into 0.
                lAffectedRecords = dbAdapter.UpdateCommand.ExecuteNonQuery()
            Else
                lIsNonquery = False
                dbAdapter.SelectCommand = New SqlCommand(sqlQuery, dbCon)
                dbAdapter.SelectCommand.CommandTimeout = dbQueryTimeout
                dbAdapter.SelectCommand.Transaction = dbTrans
                dbDataset = New DataSet
                ' Fill opens nothing new here; it uses dbCon as it is and builds one table per
                ' result set.
                dbAdapter.Fill(dbDataset)

                If dbDataset.Tables.Count > 0 Then
                    lAffectedRecords = dbDataset.Tables(0).Rows.Count
                End If
            End If

            If lAffectedRecords < 0 Then lAffectedRecords = 0

            'calculate time duration
            tDelta = Now.Subtract(tStart)
            lLastTimeDuration = CInt(tDelta.TotalMilliseconds)

        Catch ex As Exception
            lErrorMessage = "Query Exception: " + ex.Message
            Return False
        End Try

        'return ok
        Return True
    End Function


    ''' <summary>
    ''' Runs the last SELECT from Query again through ExecuteXmlReader, so that text must yield XML,
    ''' for example a FOR XML query. The result passes through a temp file and an XmlDocument before
    ''' being saved to XMLfile.
    ''' </summary>
    Public Function XMLoutput(ByVal XMLfile As String) As Boolean
        Dim tempfile As String = Nothing
        Try

            LogMessage("XML Conversion started", LogMessageEnum.eNormal, gAutoLog)

            ' GetTempFileName creates an empty file on disk, so the Finally block has a file to
            ' remove even if a later step fails.
            tempfile = IO.Path.GetTempFileName()

            Using xmlWriter As XmlWriter = XmlWriter.Create(tempfile)
                Using xmlRdr As XmlReader = dbAdapter.SelectCommand.ExecuteXmlReader()
                    xmlWriter.WriteNode(xmlRdr, False)
                End Using
            End Using
            LogMessage("XMLReader obtained", LogMessageEnum.eNormal, gAutoLog)


            Dim doc As New Xml.XmlDocument()
            ' With no resolver, references in the loaded text to external DTDs or entities are not
            ' fetched.
            doc.XmlResolver = Nothing
            Using sw As New IO.StreamReader(tempfile, System.Text.Encoding.Default)
                doc.LoadXml(sw.ReadToEnd())
            End Using
            LogMessage("XMLdocument loaded", LogMessageEnum.eNormal, gAutoLog)

            doc.Save(XMLfile)
            ' The temp file is removed here, or in Finally when an earlier step fails.
            IO.File.Delete(tempfile)

            Return True
        Catch ex As Exception
            lErrorMessage = "XMLoutput Exception: " + ex.Message
            Return False
        Finally
            If tempfile IsNot Nothing AndAlso IO.File.Exists(tempfile) Then IO.File.Delete(tempfile)
        End Try
    End Function


    Public Function ReadDataset() As DataSet
        Return dbDataset
    End Function


    Public Function RunStoredProcedure(ByVal colSPname As String, ByVal colName() As String, ByVal colType() As String, ByVal colSize() As String, ByVal colValue() As String, ByVal colDirection() As String, ByVal colVariable() As String) As Boolean
        Try
            Dim CommandSQL As SqlClient.SqlCommand
            Dim tStart As Date
            Dim tDelta As TimeSpan
            Dim dbType As SqlDbType

            lLastTimeDuration = 0

            tStart = Now

            CommandSQL = New SqlCommand(colSPname, dbCon)
            CommandSQL.CommandType = CommandType.StoredProcedure
            ' The transaction is attached only while one is active, so calls made after a commit
            ' or rollback run outside it.
            If lTransaction Then CommandSQL.Transaction = dbTrans

            For i As Integer = 0 To colName.Length - 1
                'find for the dbtype
                Select Case colType(i)
                    ' "integer" is mapped by hand. Every other type text must match a SqlDbType
                    ' member name, in any case, or Enum.Parse throws and the call returns False.
                    Case "integer"
                        dbType = SqlDbType.Int
                    Case Else
                        dbType = CType([Enum].Parse(GetType(SqlDbType), colType(i), True), SqlDbType)
                End Select
                ' colSize must parse as an integer, or Convert throws and the call returns False.
                CommandSQL.Parameters.Add(colName(i), dbType, Convert.ToInt32(colSize(i)))
                ' Parsing here is case sensitive, so the direction must be spelled as a
                ' ParameterDirection member, such as "Output" or "ReturnValue".
                CommandSQL.Parameters(colName(i)).Direction = CType([Enum].Parse(GetType(ParameterDirection), colDirection(i)), ParameterDirection)

                ' Only parameters whose direction is exactly "Input" or "InputOutput" are given a
                ' value from colValue.
                If colDirection(i) = "Input" OrElse colDirection(i) = "InputOutput" Then
                    LogMessage("Found input parameter (" + colName(i) + "), assigning value to " + colValue(i), LogMessageEnum.eNormal, gAutoLog)

                    'assign for every param
                    Select Case colType(i)
                        Case "char"
                            CommandSQL.Parameters(colName(i)).Value = colValue(i)
                        Case "datetime"
                            CommandSQL.Parameters(colName(i)).Value = Convert.ToDateTime(colValue(i))
                        Case "decimal"
                            CommandSQL.Parameters(colName(i)).Value = CDec(colValue(i))
                        Case "real"
                            CommandSQL.Parameters(colName(i)).Value = CDbl(colValue(i))
                        Case "integer"
                            CommandSQL.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "smallint"
                            ' smallint values are converted to Int32, and the parameter's
                            ' SqlDbType decides how they are sent.
                            CommandSQL.Parameters(colName(i)).Value = Convert.ToInt32(colValue(i))
                        Case "varchar"
                            CommandSQL.Parameters(colName(i)).Value = colValue(i)
                    End Select
                End If

            Next

            lIsNonquery = True

            ' Output values are only filled in after the command runs, so the loop below has to
            ' come after this call.
            lAffectedRecords = CommandSQL.ExecuteNonQuery()

            tDelta = Now.Subtract(tStart)
            lLastTimeDuration = CInt(tDelta.TotalMilliseconds)

            'process output variables

            For i As Integer = 0 To colDirection.Length - 1
                ' Every direction other than exactly "Input" is read back here: Output,
                ' InputOutput and ReturnValue all copy the parameter's text to the user variable
                ' named in colVariable.
                If colDirection(i) <> "Input" Then
                    LogMessage("Found output parameter  (" + colName(i) + "), assigning value to " + CommandSQL.Parameters(colName(i)).Value.ToString, LogMessageEnum.eNormal, gAutoLog)
                    SetUserVar(colVariable(i), Convert.ToString(CommandSQL.Parameters(colName(i)).Value))
                End If
            Next
        Catch ex As Exception
            lErrorMessage = "RunSP Exception: " + ex.Message
            Return False
        End Try
        Return True
    End Function


    ''' <summary>
    ''' Returns True if the table exists with all four required columns (extra columns are ignored),
    ''' or if it was dropped and recreated. Example: a table that has DATA_ID, FIELD_DATE and
    ''' FIELD_TIME but lacks FIELD_TRANSACTION_ID fails the check and is rebuilt empty.
    ''' </summary>
    Public Function CheckCreatePartnerTable(ByVal strTable As String) As Boolean
        Try
            Dim found As Boolean
            Dim strFlds As String = "DATA_ID##FIELD_DATE##FIELD_TIME##FIELD_TRANSACTION_ID"
            Dim fArr As String()
            Dim dtSchema As DataTable
            Dim aRow As DataRow
            Dim strFld As String

            found = False
            fArr = strFlds.Split(New String() {"##"}, StringSplitOptions.None)

            ' In the Columns collection, item 2 is TABLE_NAME and item 3 is COLUMN_NAME, which the
            ' loops below compare against.
            dtSchema = dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns)

            For Each aRow In dtSchema.Rows
                If aRow(2).ToString = strTable Then found = True : Exit For
            Next
            ' found is reused for the field check below, so whether the table exists is kept here
            ' to decide whether a DROP is needed.
            Dim blnTable As Boolean = found

            If found Then
                ' check if fields are defined here
                For Each strFld In fArr
                    ' Reset for each field, so after the loop found is True only when every listed
                    ' field was matched; column names are compared in upper case.
                    found = False
                    For Each aRow In dtSchema.Rows
                        If aRow(2).ToString = strTable AndAlso aRow(3).ToString.ToUpper = strFld.ToUpper Then
                            found = True : Exit For
                        End If
                    Next
                    If Not found Then Exit For
                Next
            End If

            ' if not ok, recreate the entire table including indexes 
            If Not found Then
                ' recreate everything
                If Not blnTable OrElse Query("DROP TABLE [" + Replace(strTable, "]", "]]") + "]") Then
                    ' CREATE runs only after DROP succeeded, or with no table to drop. A failed step returns
                    ' False and leaves its reason in ErrorMessage. Recreating discards all rows, and "]" is
                    ' doubled so the name stays inside the brackets.
                    If Query("CREATE TABLE [" + Replace(strTable, "]", "]]") + "](" + _
                    "DATA_ID int IDENTITY NOT NULL, " + _
                    "FIELD_DATE int NOT NULL, " + _
                    "FIELD_TIME int NOT NULL, " + _
                    "FIELD_TRANSACTION_ID varchar(64) NOT NULL, " + _
                    "PRIMARY KEY (DATA_ID) " + _
                    ")") Then

                        LogMessage("PartnerInfo table " + strTable + " left to default values mode. (Table recreated)", LogMessageEnum.eSystemNormal, True)
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If

            Else
                Return True
            End If

        Catch ex As Exception
            ' Exceptions are logged as system errors here, while Query failures only set
            ' ErrorMessage before False is returned.
            LogMessage("CheckCreatePartnerTable Exception: " + ex.Message, LogMessageEnum.eSystemError, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Does the same check and rebuild as CheckCreatePartnerTable for six columns: it adds COUNT
    ''' and the two hash text columns, sized 32 and 40 characters.
    ''' </summary>
    Public Function CheckCreateHashingTable(ByVal strTable As String) As Boolean
        Try

            Dim found As Boolean
            Dim strFlds As String = "DATA_ID##FIELD_DATE##FIELD_TIME##COUNT##FIELD_MD5##FIELD_SHA1"
            Dim fArr As String()
            Dim dtSchema As DataTable
            Dim aRow As DataRow
            Dim strFld As String

            found = False
            fArr = strFlds.Split(New String() {"##"}, StringSplitOptions.None)

            dtSchema = CType(dbCon.GetSchema(SqlClientMetaDataCollectionNames.Columns), DataTable)

            For Each aRow In dtSchema.Rows
                If aRow(2).ToString = strTable Then found = True : Exit For
            Next
            ' Keeps the table's existence apart from found, which the field loop reuses for the
            ' six columns.
            Dim blnTable As Boolean = found

            If found Then
                ' check if fields are defined here
                For Each strFld In fArr
                    found = False
                    For Each aRow In dtSchema.Rows
                        If aRow(2).ToString = strTable AndAlso aRow(3).ToString.ToUpper = strFld.ToUpper Then
                            found = True : Exit For
                        End If
                    Next
                    If Not found Then Exit For
                Next
            End If

            ' if not ok, recreate the entire table including indexes 
            If Not found Then
                ' recreate everything 
                If Not blnTable OrElse Query("DROP TABLE [" + Replace(strTable, "]", "]]") + "]") Then
                    ' The table name is bracketed with "]" doubled, as in the partner table; a
                    ' failed CREATE returns False with its reason in ErrorMessage.
                    If Query("CREATE TABLE [" + Replace(strTable, "]", "]]") + "](" + _
                    "DATA_ID int IDENTITY NOT NULL, " + _
                    "FIELD_DATE int NOT NULL, " + _
                    "FIELD_TIME int NOT NULL, " + _
                    "COUNT int NOT NULL, " + _
                    "FIELD_MD5 varchar(32) NOT NULL, " + _
                    "FIELD_SHA1 varchar(40) NOT NULL, " + _
                    "PRIMARY KEY (DATA_ID) " + _
                    ")") Then


                        LogMessage("HASH table " + strTable + " left to default values mode. (Table recreated)", LogMessageEnum.eSystemNormal, True)
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                Return True
            End If

        Catch ex As Exception
            LogMessage("CheckCreateHashingTable Exception: " + ex.Message, LogMessageEnum.eSystemError, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' SqlConnection raises InfoMessage for server messages such as PRINT output; they are logged
    ''' only when gDatabaseShowInfoMessage is set.
    ''' </summary>
    Private Sub dbCon_InfoMessage(ByVal sender As Object, ByVal e As System.Data.SqlClient.SqlInfoMessageEventArgs) Handles dbCon.InfoMessage
        If gDatabaseShowInfoMessage Then LogMessage(e.Message, LogMessageEnum.eNormal, gAutoLog)
    End Sub

End Class
