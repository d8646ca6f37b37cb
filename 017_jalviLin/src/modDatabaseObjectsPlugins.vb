' Holds module-wide collections for databases and named connection presets, and turns a preset
' into a live connection. PresetOpenDatabase picks a driver class from the preset's driver value,
' copies the preset's settings onto it through the late-bound clsDatabase.dbCON, applies both
' timeouts and opens it, leaving any failure text in gDatabaseError. clsDatabase also carries a
' simple record cursor over a counted result. DatabaseACCESS is one driver: it opens an ODBC
' connection and runs either a reader or a non-query, chosen by whether the SQL starts with select
' or exec.
Imports System.Text.RegularExpressions

Friend Module modDatabaseObjectsPlugins
#Region "Global Vars"
    Friend gDatabase As Collection
    Friend gDatabasePresets As Collection
#End Region

#Region "Regular Expressions"
    ''' <summary>
    ''' Matches only leading spaces followed by select or exec in any letter case, e.g. "  SELECT *
    ''' FROM t" matches while "update t ..." or a select after a tab or newline does not.
    ''' </summary>
    Friend Const _QUERYREG As String = "^([ ]*)(?i:select|exec)"
#End Region

#Region "Environment Constants"
    ''' <summary>
    ''' Last failure text from PresetOpenDatabase, either the driver's ErrorMessage or an exception
    ''' message.
    ''' </summary>
    Friend gDatabaseError As String
#End Region

    ''' <summary>
    ''' As a module constructor this runs once before the module's members are first used, so both
    ''' collections exist and the error text starts empty.
    ''' </summary>
    Sub New()
        gDatabase = New Collection
        gDatabasePresets = New Collection
        gDatabaseError = ""
    End Sub


    ''' <summary>
    ''' The string index looks the preset up by collection key, so a missing key throws and the
    ''' catch turns that into False.
    ''' </summary>
    Friend Function isValidDBpreset(strName As String) As Boolean
        Try
            Dim tmpHttp As String = gDatabasePresets(strName).dbName
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Unlike isValidDBpreset, this matches on each preset's dbName field, not on the collection
    ''' key, and returns the first match or Nothing.
    ''' </summary>
    Friend Function GetPresetDatabase(strName As String) As clsDBpreset
        Try
            For Each dbPreset As clsDBpreset In gDatabasePresets
                If dbPreset.dbName = strName Then
                    Return dbPreset
                End If
            Next

            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' lDatabase must already exist, since only its dbCON is replaced; a Nothing argument throws
    ''' and ends up as False with the message in gDatabaseError.
    ''' </summary>
    Friend Function PresetOpenDatabase(lPreset As clsDBpreset, ByRef lDatabase As clsDatabase) As Boolean
        Dim oErr As Exception
        Try
            ' Every driver reads different preset fields: ODBC takes dbDSN as DatabaseName, OLEDB
            ' takes dbDSN as its whole connection string, SQL Server takes dbServer as DBase,
            ' Access takes only dbMDB, and MySQL takes dbServer as Server.
            Select Case lPreset.dbDriver
                Case DatabaseDriver.dbOdbc
                    lDatabase.dbCON = New DatabaseODBC
                    lDatabase.dbCON.DatabaseName = lPreset.dbDSN
                    lDatabase.dbCON.UserID = lPreset.dbUID
                    lDatabase.dbCON.Password = lPreset.dbPWD
                    lDatabase.dbCON.Database = lPreset.dbDB
                Case DatabaseDriver.dbOracle
                    lDatabase.dbCON = New DatabaseORACLEoledb
                    lDatabase.dbCON.DatabaseName = lPreset.dbDB
                    lDatabase.dbCON.UserID = lPreset.dbUID
                    lDatabase.dbCON.Password = lPreset.dbPWD
                    lDatabase.dbCON.TrustedConnection = lPreset.dbTrustedConnection
                Case DatabaseDriver.dbOracleODP
                    lDatabase.dbCON = New DatabaseORACLE
                    lDatabase.dbCON.DatabaseName = lPreset.dbDB
                    lDatabase.dbCON.UserID = lPreset.dbUID
                    lDatabase.dbCON.Password = lPreset.dbPWD
                Case DatabaseDriver.dbmsOracle
                    lDatabase.dbCON = New DatabaseORACLEmicrosoft
                    lDatabase.dbCON.DatabaseName = lPreset.dbDB
                    lDatabase.dbCON.UserID = lPreset.dbUID
                    lDatabase.dbCON.Password = lPreset.dbPWD
                Case DatabaseDriver.dbOLEDB
                    lDatabase.dbCON = New DatabaseOLEDB
                    lDatabase.dbCON.ConnectionString = lPreset.dbDSN
                Case DatabaseDriver.dbSQLserver
                    lDatabase.dbCON = New DatabaseSQLSERVER
                    lDatabase.dbCON.DBase = lPreset.dbServer
                    lDatabase.dbCON.UserID = lPreset.dbUID
                    lDatabase.dbCON.Password = lPreset.dbPWD
                    lDatabase.dbCON.Database = lPreset.dbDB
                    lDatabase.dbCON.UseLogonIdentity = lPreset.dbUseLogonIdentity
                    lDatabase.dbCON.PersistSecurityInfo = lPreset.dbPersistSecurityInfo
                Case DatabaseDriver.dbAccess
                    lDatabase.dbCON = New DatabaseACCESS
                    lDatabase.dbCON.Database = lPreset.dbMDB
                Case DatabaseDriver.dbMYSQL
                    lDatabase.dbCON = New DatabaseMYSQL
                    lDatabase.dbCON.Server = lPreset.dbServer
                    lDatabase.dbCON.UserID = lPreset.dbUID
                    lDatabase.dbCON.Password = lPreset.dbPWD
                    lDatabase.dbCON.Database = lPreset.dbDB
            End Select

            ' Enum values without a Case leave dbCON as it was; if it is still Nothing these
            ' late-bound assignments throw and the catch records the message.
            lDatabase.dbCON.ConnectionTimeout = lPreset.dbConnectionTimeout
            lDatabase.dbCON.QueryTimeout = lPreset.dbQueryTimeout

            ' The driver's Open reports failure by returning False, not by throwing, so its
            ' ErrorMessage has to be copied out here.
            If Not lDatabase.dbCON.Open() Then
                gDatabaseError = lDatabase.dbCON.ErrorMessage
                Return False
            End If

            Return True
        Catch oErr
            gDatabaseError = oErr.Message
            Return False
        End Try
    End Function

#Region "Database Connectivity"
    ''' <summary>
    ''' Values are explicit, so reordering members keeps each number. Only some of them have a
    ''' branch in PresetOpenDatabase.
    ''' </summary>
    Friend Enum DatabaseDriver
        dbNotConfigured = 0
        dbOdbc = 1
        dbSQLserver = 2
        dbOracle = 3            ''old oracle connectivity
        dbmsOracle = 4          ''new microsoft oracle connectivity
        dbAccess = 5
        dbRecordset = 6
        dbText = 7
        dbXML = 8
        dbMYSQL = 9
        dbOLEDB = 10
        dbOracleODP = 11        ''Official Oracle connectivity
        dbSharePointOLEDB = 12
    End Enum
#End Region

End Module

''' <summary>
''' Plain settings holder; dbName is the value GetPresetDatabase compares against.
''' </summary>
Friend Class clsDBpreset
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

Friend Class clsDatabase
    Public dbDriver As DatabaseDriver
    Public strHandle As String
    Public strDescription As String
    ''' <summary>
    ''' Declared as Object, so each driver's properties and Open are resolved at run time.
    ''' </summary>
    Public dbCON As Object
    Public intConnectionTimeout As Integer
    Public intQueryTimeout As Integer
    Public rsTable1 As DataTable
    Public rsTable2 As DataTable
    Public intNumrec As Long
    Public intNumrec2 As Long
    Public intCurrentRecord As Long

    ''' <summary>
    ''' No bound check here; callers test isEOF after moving.
    ''' </summary>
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
    ''' True once the cursor is past the last record, e.g. with intNumrec 3 positions 0 to 2 give
    ''' False and 3 gives True; with intNumrec 0 position 0 is already EOF.
    ''' </summary>
    Public Function isEOF() As Boolean  'EOF Flag
        If intCurrentRecord + 1 > intNumrec Then
            Return True
        Else
            Return False
        End If
    End Function

End Class


#Region "Database Driver: ACCESS Direct"
<System.Runtime.InteropServices.ComVisible(False)> Friend Class DatabaseACCESS

    Private dbCon As Odbc.OdbcConnection
    Private dbRead As System.Data.Odbc.OdbcDataReader
    Private dbTrans As System.Data.Odbc.OdbcTransaction
    Private dbConnectTimeout As Integer
    Private dbQueryTimeout As Integer
    Private lOpen As Boolean
    Private lMDB As String
    Private lErrorMessage As String
    Private lReadOpen As Boolean
    Public ReadOnly Property ErrorMessage As String
        Get
            ErrorMessage = lErrorMessage
        End Get
    End Property
    Public ReadOnly Property SchemaTables As DataTable
        Get
            SchemaTables = dbCon.GetSchema(Odbc.OdbcMetaDataCollectionNames.Tables)
        End Get
    End Property
    Public ReadOnly Property SchemaColumns As DataTable
        Get
            SchemaColumns = dbCon.GetSchema(Odbc.OdbcMetaDataCollectionNames.Columns)
        End Get
    End Property
    Public ReadOnly Property Connection As Odbc.OdbcConnection
        Get
            Connection = dbCon
        End Get
    End Property
    Public WriteOnly Property Database As String
        Set(value As String)
            lMDB = value
        End Set
    End Property
    Public ReadOnly Property isOpen As Boolean
        Get
            isOpen = lOpen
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
    ''' <summary>
    ''' On failure Exit Function leaves the result False and the message in lErrorMessage, and lOpen
    ''' False.
    ''' </summary>
    Public Function Open() As Boolean
        Dim oErr As System.Exception
        Try
            lReadOpen = False
            ' Any earlier connection is closed before being replaced, so reopening the same object
            ' does not leave it open.
            If Not dbCon Is Nothing Then dbCon.Close()
            dbCon = New Odbc.OdbcConnection("Provider=Microsoft.ACE.oleDB.12.0;Data Source=" & lMDB & ";")
            ' The timeout has to be set before Open to affect the connection attempt.
            dbCon.ConnectionTimeout = dbConnectTimeout
            dbCon.Open()
        Catch oErr
            lErrorMessage = oErr.Message
            lOpen = False
            Exit Function
        End Try
        lOpen = True
        Open = True
    End Function
    ''' <summary>
    ''' Returns True on success; on an exception the result stays False and the message goes to
    ''' lErrorMessage.
    ''' </summary>
    Public Function Query(sqlQuery As String) As Boolean
        Dim dbComm As Odbc.OdbcCommand
        Dim oErr As Exception
        Try
            ' An earlier reader is closed first so a new command can run on the same connection.
            If Not dbRead Is Nothing Then
                If Not dbRead.IsClosed Then
                    dbRead.Close()
                End If
            End If
            dbComm = New Odbc.OdbcCommand(sqlQuery, dbCon)
            dbComm.CommandTimeout = dbQueryTimeout
            If lReadOpen Then dbRead.Close()
            ' Only SQL matching _QUERYREG gets a reader; everything else runs as a non-query and
            ' clears lReadOpen.
            If Not Regex.IsMatch(sqlQuery, _QUERYREG) Then
                lReadOpen = False
                dbComm.ExecuteNonQuery()
            Else
                dbRead = dbComm.ExecuteReader()
                lReadOpen = True
            End If

        Catch oErr
            lErrorMessage = oErr.Message
            Exit Function
        End Try

        Query = True
    End Function
    ''' <summary>
    ''' Hands out the reader from the last select or exec; after a non-query it is the earlier,
    ''' already closed reader, or Nothing if none has run.
    ''' </summary>
    Public Function Read() As Odbc.OdbcDataReader
        Read = dbRead
    End Function
End Class
#End Region
