''' <summary>
''' Holds the application's shared preset and connection collections and turns a named preset into
''' an open driver object. A caller checks for a preset by its collection key with isValidDBpreset,
''' or finds one by its dbName field with GetPresetDatabase. It then passes the preset and a
''' clsDatabase to PresetOpenDatabase, which picks a driver class from dbDriver, copies the matching
''' fields onto it, applies the timeouts and opens it. Driver objects are held late-bound in
''' clsDatabase.dbCON, so each driver class needs only the members its branch sets. These functions
''' catch their errors and return False or Nothing, and PresetOpenDatabase also stores the message
''' in gDatabaseError.
''' </summary>
Module modDatabaseObjectsPlugins



    'ALL KNOWN DATABASE PRESETS TO USE inside application
    Friend gDatabasePresets As New Collection
    Friend gDatabase As New Collection

    'the last error that Occured :/ hehe well lets say Error
    Friend gDatabaseError As String = ""

    'THE FOLLOWING ARE CONSTS REGULAR EXPRESSIONS AND OTHER THINGS
    Friend Const _QUERYREG As String = "^([ ]*)(?i:select|exec)"

#Region "SQL ENUMINDUSTRIES"

    ''' <summary>
    ''' Stored in clsDBpreset.dbDriver. PresetOpenDatabase builds a connection only for OLEDB, SQL
    ''' Server, the three Oracle values, ODBC, Access and MySQL. dbNotConfigured, dbRecordset,
    ''' dbText and dbXML have empty branches, and dbSharePointOLEDB has no branch, so for these
    ''' dbCON is left as it was.
    ''' </summary>
    Friend Enum DatabaseDriver
        dbNotConfigured = 0
        dbOdbc = 1
        dbSQLserver = 2
        dbOracle = 3
        dbmsOracle = 4
        dbAccess = 5
        dbRecordset = 6
        dbText = 7
        dbXML = 8
        dbMYSQL = 9
        dbOLEDB = 10
        dbOracleODP = 11
        dbSharePointOLEDB = 12
    End Enum
#End Region

    ''' <summary>
    ''' Collection.Item throws for an unknown key, and the catch turns that into False. The lookup
    ''' matches the key the preset was added under, not its dbName field, which GetPresetDatabase
    ''' compares instead.
    ''' </summary>
    Friend Function isValidDBpreset(strName As String) As Boolean

        Try

            Dim dbActualName As String = gDatabasePresets.Item(strName).dbName()
            Return True

        Catch ex As Exception

            Return False
        End Try

    End Function

    Friend Function GetPresetDatabase(strName As String) As clsDBpreset

        Try

            ' Linear scan that returns the first preset whose dbName equals strName. An item that
            ' is not a clsDBpreset makes the typed loop variable throw on the cast, and the catch
            ' turns that into Nothing.
            For Each lPreset As clsDBpreset In gDatabasePresets
                If lPreset.dbName = strName Then
                    Return lPreset
                End If

            Next

            Return Nothing

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' lDatabase must already exist, and only its dbCON is replaced. Returns True only when the
    ''' driver's own Open succeeds.
    ''' </summary>
    Friend Function PresetOpenDatabase(lPreset As clsDBpreset, ByRef lDatabase As clsDatabase) As Boolean

        Try

            Select Case lPreset.dbDriver
                Case DatabaseDriver.dbNotConfigured
                ' OLEDB and ODBC both take the connection target from dbDSN. ODBC also passes dbDB
                ' through the separate DB member.
                Case DatabaseDriver.dbOLEDB

                    lDatabase.dbCON = New DatabaseOLEDB()

                    lDatabase.dbCON.Database = lPreset.dbDSN


                Case DatabaseDriver.dbSQLserver

                    lDatabase.dbCON = New DatabaseSQLSERVER()


                    lDatabase.dbCON.Server = lPreset.dbServer
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.Database = lPreset.dbDB
                    lDatabase.dbCON.useLogonIdentity = lPreset.dbUseLogonIdentity
                    lDatabase.dbCON.PersistSecurityInfo = lPreset.dbPersistSecurityInfo

                Case DatabaseDriver.dbOracle


                    lDatabase.dbCON = New DatabaseORACLEoledb()

                    lDatabase.dbCON.Database = lPreset.dbDB
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.TrustedConnection = lPreset.dbTrustedConnection

                Case DatabaseDriver.dbOracleODP

                    lDatabase.dbCON = New DatabaseORACLE()
                    lDatabase.dbCON.Database = lPreset.dbDB
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD


                Case DatabaseDriver.dbmsOracle

                    lDatabase.dbCON = New DatabaseORACLEmicrosoft()

                    lDatabase.dbCON.Database = lPreset.dbDB
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD


                Case DatabaseDriver.dbOdbc

                    lDatabase.dbCON = New DatabaseODBC()

                    lDatabase.dbCON.Database = lPreset.dbDSN
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.DB = lPreset.dbDB
                Case DatabaseDriver.dbAccess

                    lDatabase.dbCON = New DatabaseACCESS()
                    lDatabase.dbCON.Database = lPreset.dbMDB

                Case DatabaseDriver.dbMYSQL

                    lDatabase.dbCON = New DatabaseMYSQL()
                    lDatabase.dbCON.Server = lPreset.dbServer
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.Database = lPreset.dbDB
                Case DatabaseDriver.dbRecordset
                Case DatabaseDriver.dbText
                Case DatabaseDriver.dbXML


            End Select

            ' Runs for every driver. If no branch created a connection and dbCON is still Nothing,
            ' this late-bound call throws, and the catch returns False with the exception text in
            ' gDatabaseError.
            lDatabase.dbCON.ConnectionTimeout = lPreset.dbConnectionTimeout
            lDatabase.dbCON.QueryTimeout = lPreset.dbQueryTimeout

            ' Driver Open reports failure by its return value rather than by throwing, so the
            ' driver's ErrorMessage is copied into the shared error.
            If (Not lDatabase.dbCON.Open()) Then

                gDatabaseError = lDatabase.dbCON.ErrorMessage()

                Return False

            End If


            Return True

        Catch ex As Exception
            gDatabaseError = ex.Message()
            Return False
        End Try

    End Function


End Module

''' <summary>
''' Field bag of connection settings whose relevant fields depend on dbDriver. For example, dbMDB is
''' used only for Access, dbServer only for SQL Server and MySQL, and dbTrustedConnection only for
''' the dbOracle OLEDB driver.
''' </summary>
Class clsDBpreset

    Public dbName As String
    Public dbDescription As String
    Public dbDriver As DatabaseDriver
    Public dbServer As String
    Public dbMDB As String
    Public dbDSN As String
    Public dbUID As String
    Public dbPWD As String
    Public dbDB As String
    Public dbConnectionTimeout As Integer
    Public dbQueryTimeout As Integer
    Public dbType As String
    Public dbUseLogonIdentity As Boolean
    Public dbPersistSecurityInfo As Boolean
    Public dbTrustedConnection As Boolean

End Class

Class clsDatabase

    Public dbDriver As DatabaseDriver
    Public strHandle As String
    Public strDescription As String
    ''' <summary>
    ''' Late-bound driver object set by PresetOpenDatabase, such as a DatabaseACCESS. Its members
    ''' are resolved at run time.
    ''' </summary>
    Public dbCON As Object
    Public intConnectionTimeout As Integer
    Public intQueryTimeout As Integer
    Public rsTable1 As DataTable
    Public rsTable2 As DataTable
    Public intNumrec As Long
    Public intNumrec2 As Long
    Public intCurrentRecord As Long

    Public Sub MoveNext()

        intCurrentRecord += 1

    End Sub

    Public Sub MoveFirst()

        intCurrentRecord = 0
    End Sub

    Public Sub MoveTo(intRecnum As Integer)

        intCurrentRecord = intRecnum

    End Sub

    ''' <summary>
    ''' Records are numbered from 0. With intNumrec = 3, cursor 2 gives 3 &gt; 3, which is False,
    ''' and after MoveNext cursor 3 gives 4 &gt; 3, which is True. With intNumrec = 0, it is EOF at
    ''' once.
    ''' </summary>
    Public Function isEOF() As Boolean

        If intCurrentRecord + 1 > intNumrec Then

            Return True

        Else

            Return False

        End If

    End Function


End Class

''' <summary>
''' Access connection over ODBC. Set Database and the timeouts, call Open, then Query, then Read to
''' get the reader. Errors are kept in ErrorMessage instead of being thrown.
''' </summary>
<System.Runtime.InteropServices.ComVisible(False)> _
Class DatabaseACCESS

    Private dbCon As System.Data.Odbc.OdbcConnection
    Private dbRead As System.Data.Odbc.OdbcDataReader
    Private dbTrans As System.Data.Odbc.OdbcTransaction

    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean
    Private lMDB As String
    Private lErrorMessage As String
    Private lReadOpen As Boolean

    Public ReadOnly Property ErrorMessage() As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property


    ''' <summary>
    ''' GetSchema needs the connection opened by Open and throws on a closed or unset connection.
    ''' </summary>
    Public ReadOnly Property SchemaTables() As DataTable
        Get
            SchemaTables = dbCon.GetSchema(System.Data.Odbc.OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property


    Public ReadOnly Property SchemaColumns() As DataTable
        Get
            SchemaColumns = dbCon.GetSchema(System.Data.Odbc.OdbcMetaDataCollectionNames.Columns)
        End Get
    End Property


    Public ReadOnly Property Connection() As System.Data.Odbc.OdbcConnection
        Get
            Connection = dbCon
        End Get
    End Property


    Public WriteOnly Property Database() As String
        Set(ByVal Value As String)
            lMDB = Value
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


    Public Function Open() As Boolean

        Try
            ' Reopening closes any open reader and disposes the old connection, so a fresh one is
            ' built from the current lMDB.
            lReadOpen = False

            If Not dbRead Is Nothing Then
                If dbRead.IsClosed() = False Then
                    dbRead.Close()
                End If
            End If

            If Not dbCon Is Nothing Then
                dbCon.Dispose()
            End If

            dbCon = New System.Data.Odbc.OdbcConnection("DRIVER={Microsoft Access Driver (*.mdb)};DBQ=" & lMDB & ";")
            ' The timeout is applied before Open because it limits the open attempt itself.
            dbCon.ConnectionTimeout = dbConnectTimeout

            dbCon.Open()

        Catch ex As Exception

            ' On failure the previous connection has already been disposed, so isOpen reports
            ' False.
            lErrorMessage = ex.Message
            lOpen = False
            Return False

        End Try

        lOpen = True

        Return True

    End Function

    Public Function Query(ByVal sqlQuery As String) As Boolean

        Dim dbQuery As System.Data.Odbc.OdbcCommand

        Try

            ' A connection can have only one open reader, so it is closed before another command
            ' runs.
            If Not dbRead Is Nothing Then
                If dbRead.IsClosed() = False Then
                    dbRead.Close()
                End If
            End If

            dbQuery = New System.Data.Odbc.OdbcCommand(sqlQuery, dbCon)
            dbQuery.CommandTimeout = dbQueryTimeout

            If lReadOpen = True Then
                dbRead.Close()
            End If

            ' "  select id from t" or "EXEC proc" matches and keeps a reader. "UPDATE t set x=1",
            ' or "select" preceded by a tab (only spaces are allowed), runs as a non-query and
            ' returns no rows.
            If System.Text.RegularExpressions.Regex.IsMatch(sqlQuery, _QUERYREG) Then
                dbRead = dbQuery.ExecuteReader()
                lReadOpen = True
            Else
                lReadOpen = False
                dbQuery.ExecuteNonQuery()
            End If

        Catch ex As Exception

            lErrorMessage = ex.Message
            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Returns the reader from the last matching Query, or Nothing before any such call. After a
    ''' later non-query call it is the earlier, closed reader.
    ''' </summary>
    Public Function Read() As System.Data.Odbc.OdbcDataReader

        Return dbRead

    End Function

End Class
