''' <summary>
''' Holds the program-wide collections of database presets and opened databases, and turns a named
''' preset into an opened driver wrapper. Callers look up a clsDBpreset by name and pass it,
''' together with a clsDatabase, to PresetOpenDatabase. That routine picks a wrapper class from the
''' preset's DatabaseDriver value, copies the matching settings onto it through late binding,
''' applies the timeouts and opens it. Failures are not thrown: they come back as False, with the
''' text left in gDatabaseError.
''' </summary>
Module modDatabaseObjectsPlugins

    ''' <summary>
    ''' Values are fixed explicitly; a new clsDBpreset starts with dbDriver 0, dbNotConfigured,
    ''' which PresetOpenDatabase handles like the other drivers it has no branch for.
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

    Friend gDatabase As New Collection
    ''' <summary>
    ''' Matches only leading spaces, not tabs or line breaks, and only a prefix, so "select", "EXEC"
    ''' and "execute" all match, while "  insert" does not.
    ''' </summary>
    Friend Const _QUERYREG As String = "^([ ]*)(?i:select|exec)"

    ''' <summary>
    ''' isValidDBpreset looks items up by collection key, while GetPresetDatabase matches the dbName
    ''' field, so the two agree only when each preset is added under its dbName as key.
    ''' </summary>
    Friend gDatabasePresets As New Collection
    Friend gDatabaseError As String = ""

    Friend Function isValidDBpreset(ByVal strName As String) As Boolean
        Try
            ' Collection.Item throws when the key is missing, and the Catch turns that into False;
            ' the value read here is otherwise discarded.
            Dim dbPreset As String = CStr(gDatabasePresets.Item(strName).dbName)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    Friend Function GetPresetDatabase(ByVal strName As String) As clsDBpreset
        Try
            ' Returns the first preset whose dbName matches, so later duplicates are never
            ' reached; an item that is not a clsDBpreset raises a cast error and yields Nothing.
            For Each objDBpreset As clsDBpreset In gDatabasePresets
                If objDBpreset.dbName = strName Then Return objDBpreset
            Next
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Friend Function PresetOpenDatabase(ByVal lPreset As clsDBpreset, ByRef lDatabase As clsDatabase) As Boolean
        Try
            Select Case lPreset.dbDriver
                Case DatabaseDriver.dbOdbc
                    lDatabase.dbCON = New DatabaseODBC()
                    lDatabase.dbCON.DSN = lPreset.dbDSN
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.Database = lPreset.dbDB
                ' For OLEDB, the preset's dbDSN value is reused as the Provider.
                Case DatabaseDriver.dbOLEDB
                    lDatabase.dbCON = New DatabaseOLEDB()
                    lDatabase.dbCON.Provider = lPreset.dbDSN
                Case DatabaseDriver.dbSQLserver
                    lDatabase.dbCON = New DatabaseSQLSERVER()
                    lDatabase.dbCON.Server = lPreset.dbServer
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.Database = lPreset.dbDB
                    lDatabase.dbCON.UseLogonIdentity = lPreset.dbUseLogonIdentity
                    lDatabase.dbCON.PersistSecurityInfo = lPreset.dbPersistSecurityInfo
                Case DatabaseDriver.dbMYSQL
                    lDatabase.dbCON = New DatabaseMYSQL()
                    lDatabase.dbCON.Server = lPreset.dbServer
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.Database = lPreset.dbDB
                Case DatabaseDriver.dbOracle
                    lDatabase.dbCON = New DatabaseORACLEoledb()
                    ' The three Oracle branches take dbDB, not dbServer, as the Server value.
                    lDatabase.dbCON.Server = lPreset.dbDB
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.TrustedConnection = lPreset.dbTrustedConnection
                Case DatabaseDriver.dbOracleODP
                    lDatabase.dbCON = New DatabaseORACLE()
                    lDatabase.dbCON.Server = lPreset.dbDB
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                Case DatabaseDriver.dbmsOracle
                    lDatabase.dbCON = New DatabaseORACLEmicrosoft()
                    lDatabase.dbCON.Server = lPreset.dbDB
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                Case DatabaseDriver.dbAccess
                    lDatabase.dbCON = New DatabaseACCESS()
                    lDatabase.dbCON.Database = lPreset.dbMDB
                ' These driver values create no wrapper, so the steps after the Select act on
                ' whatever dbCON already holds; if it is Nothing, the late-bound call throws and
                ' the Catch returns False.
                Case DatabaseDriver.dbRecordset
                Case DatabaseDriver.dbText
                Case DatabaseDriver.dbXML
                Case Else
            End Select
            ' Timeouts are set after every branch and before open, so each wrapper connects with
            ' the preset's limits.
            lDatabase.dbCON.ConnectionTimeout = lPreset.dbConnectionTimeout
            lDatabase.dbCON.QueryTimeout = lPreset.dbQueryTimeout
            If Not lDatabase.dbCON.open Then
                ' The wrapper's own error text is copied out, so callers read one global message
                ' whether the failure came from open or from an exception.
                gDatabaseError = CStr(lDatabase.dbCON.errormessage)
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            gDatabaseError = ex.Message
            Return False
        End Try
    End Function

End Module
