''' <summary>
''' Holds the application's shared database state and turns named connection presets into open
''' connections. Presets live in gDatabasePresets. GetPresetDatabase finds one by dbName and
''' resolves its text fields through CommandInterpreter. PresetOpenDatabase then picks a connection
''' class from dbDriver, copies the preset's fields onto it and opens it. Failures are reported
''' through gDatabaseError rather than thrown, so callers check the Boolean result and then read
''' that field.
''' </summary>
Friend Module modDatabaseObjects

#Region "Database Functions"

    Friend gDatabase As Collection ' << Collection of clsDatabase
    ''' <summary>
    ''' isValidDBpreset indexes this by the preset name as a string key, so presets are expected to
    ''' be added with that key, while GetPresetDatabase scans by dbName instead.
    ''' </summary>
    Friend gDatabasePresets As Collection ' << Collection of presetDB
    ''' <summary>
    ''' Last failure text, written by PresetOpenDatabase from either the driver's ErrorMessage or a
    ''' caught exception; a later success does not clear it.
    ''' </summary>
    Friend gDatabaseError As String
    Friend gDatabaseShowInfoMessage As Boolean

    ''' <summary>
    ''' Matches text starting with optional spaces and then SELECT or EXEC in any letter case, so "
    ''' Select * from t" matches but "update t" or a tab-indented select does not.
    ''' </summary>
    Friend Const __QUERYREG = "^([ ]*)(?i:select|exec)"

    ''' <summary>
    ''' A module's constructor runs once before any of its members is first used, so the collections
    ''' exist and the error text is empty before callers touch them.
    ''' </summary>
    Sub New()

        gDatabase = New Collection
        gDatabasePresets = New Collection
        gDatabaseError = ""
        gDatabaseShowInfoMessage = True

    End Sub

    Friend Function isValidDBpreset(strName As String) As Boolean

        ' Indexing a Collection by a key it lacks throws, so a missing preset, like any other
        ' failed lookup, yields False.
        Try
            Dim obj As String = gDatabasePresets(strName).dbName
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    Friend Function GetPresetDatabase(strName As String) As clsDBpreset
        Try
            For Each lDBSetting As clsDBpreset In gDatabasePresets
                If lDBSetting.dbName = strName Then
                    ' Settings are resolved in place on the stored preset, so a later call for the
                    ' same name passes the already resolved values through CommandInterpreter
                    ' again.
                    If Not IsNumeric(lDBSetting.dbConnectionTimeout) Then lDBSetting.dbConnectionTimeout = Integer.Parse(CommandInterpreter(lDBSetting.dbConnectionTimeout))
                    If Not IsNumeric(lDBSetting.dbQueryTimeout) Then lDBSetting.dbQueryTimeout = Integer.Parse(CommandInterpreter(lDBSetting.dbQueryTimeout))
                    'all valid settings
                    lDBSetting.dbServer = CommandInterpreter(lDBSetting.dbServer)
                    lDBSetting.dbDSN = CommandInterpreter(lDBSetting.dbDSN)
                    lDBSetting.dbMDB = CommandInterpreter(lDBSetting.dbMDB)
                    lDBSetting.dbUID = CommandInterpreter(lDBSetting.dbUID)
                    lDBSetting.dbPWD = CommandInterpreter(lDBSetting.dbPWD)
                    lDBSetting.dbDB = CommandInterpreter(lDBSetting.dbDB)
                    Return lDBSetting
                End If
            Next
        Catch ex As Exception
        End Try
        ' Reached when no preset has the name or when resolving a field throws; the exception is
        ' swallowed, so Nothing carries no reason.
        Return Nothing
    End Function

    Friend Function CheckFixSchemaName(strName As String) As String
        Try
            ' Anything not in this list, such as letters, digits or '@', is kept; space,
            ' underscore, hyphen, brackets and quotes are all removed.
            Dim strDisallowed As String = " %;.,#(){}[]+=-:~?!'""\_*/^<>|"
            Dim lchr As Char
            Dim i As Integer
            Dim lName As String
            ' Each pass scans a snapshot of the name; at the first disallowed character every copy
            ' of it is removed and the scan restarts, until a pass finds none. For example,
            ' "my.table-1" loses '.' and then '-' and returns "mytable1".
            Do
                lName = strName
                For i = 0 To lName.Length - 1
                    lchr = lName(i)
                    If strDisallowed.Contains(lchr.ToString.ToUpper) Then
                        strName = strName.Replace(lchr, "")
                        Continue Do
                    End If
                Next
                Exit Do
            Loop
        Catch ex As Exception
        End Try
        Return strName
    End Function

    ''' <summary>
    ''' lDatabase must already exist, because only its dbCON member is replaced; the result is True
    ''' only when Open succeeds, and otherwise gDatabaseError holds the reason.
    ''' </summary>
    Friend Function PresetOpenDatabase(lPreset As clsDBpreset, ByRef lDatabase As clsDatabase) As Boolean
        Try
            ' Several drivers reuse preset fields for other meanings: dbDB becomes the Oracle or
            ' OLEDB data source, the text table, the XML file or the SharePoint list, and dbMDB
            ' becomes the Access file, text schema folder or SharePoint mode.
            Select Case lPreset.dbDriver
                Case DatabaseDriver.dbSQLserver
                    lDatabase.dbCON = New DatabaseSQLSERVER
                    With lDatabase.dbCON
                        .Server = lPreset.dbServer
                        .Username = lPreset.dbUID
                        .Password = lPreset.dbPWD
                        .Database = lPreset.dbDB
                        .UseLogonIdentity = lPreset.dbUseLogonIdentity
                        .PersisSecurityInfo = lPreset.dbPersistSecurityInfo
                    End With

                Case DatabaseDriver.dbOdbc
                    lDatabase.dbCON = New DatabaseODBC
                    With lDatabase.dbCON
                        .DataSource = lPreset.dbDSN
                        .Username = lPreset.dbUID
                        .Password = lPreset.dbPWD
                        .Database = lPreset.dbDB
                    End With

                Case DatabaseDriver.dbOracle
                    lDatabase.dbCON = New DatabaseORACLEoledb
                    With lDatabase.dbCON
                        .DataSource = lPreset.dbDB
                        .Username = lPreset.dbUID
                        .Password = lPreset.dbPWD
                        .TrustedConnection = lPreset.dbTrustedConnection
                    End With

                Case DatabaseDriver.dbOracleODP
                    lDatabase.dbCON = New DatabaseORACLE
                    With lDatabase.dbCON
                        .DataSource = lPreset.dbDB
                        .Username = lPreset.dbUID
                        .Password = lPreset.dbPWD
                    End With

                Case DatabaseDriver.dbmsOracle
                    lDatabase.dbCON = New DatabaseORACLEmicrosoft
                    With lDatabase.dbCON
                        .DataSource = lPreset.dbDB
                        .Username = lPreset.dbUID
                        .Password = lPreset.dbPWD
                    End With

                Case DatabaseDriver.dbOLEDB
                    lDatabase.dbCON = New DatabaseOLEDB
                    With lDatabase.dbCON
                        .DataSource = lPreset.dbDB
                    End With

                Case DatabaseDriver.dbMYSQL
                    lDatabase.dbCON = New DatabaseMYSQL
                    With lDatabase.dbCON
                        .Server = lPreset.dbServer
                        .Username = lPreset.dbUID
                        .Password = lPreset.dbPWD
                        .Database = lPreset.dbDB
                    End With

                Case DatabaseDriver.dbAccess
                    lDatabase.dbCON = New DatabaseACCESS
                    With lDatabase.dbCON
                        .Database = lPreset.dbMDB
                    End With

                Case DatabaseDriver.dbText
                    lDatabase.dbCON = New DatabaseTEXT
                    With lDatabase.dbCON
                        .Table = lPreset.dbDB
                        .SchemaFolder = lPreset.dbMDB
                    End With

                Case DatabaseDriver.dbXML
                    lDatabase.dbCON = New DatabaseXML
                    With lDatabase.dbCON
                        .XMLfile = lPreset.dbDB
                        .HorizontalOutput = lPreset.dbUseLogonIdentity
                    End With

                Case DatabaseDriver.dbSharePointOLEDB

                    lDatabase.dbCON = New DatabaseSHAREPOINT_OLEDB

                    With lDatabase.dbCON
                        .Server = lPreset.dbServer
                        .List = lPreset.dbDB
                        .Mode = lPreset.dbMDB
                    End With

            End Select

            ' Driver values with no case, such as dbNotConfigured or dbRecordset, leave dbCON as
            ' it was, so these settings and Open act on the previous object; if that is Nothing,
            ' the Catch handles the resulting exception.
            With lDatabase.dbCON
                .ConnectionTimeout = lPreset.dbConnectionTimeout
                .QueryTimeout = lPreset.dbQueryTimeout
            End With

            If Not lDatabase.dbCON.Open Then
                gDatabaseError = lDatabase.dbCON.ErrorMessage
                Return False
            End If
            Return True
        Catch ex As Exception
            gDatabaseError = ex.Message
            Return False
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Numbered explicitly so that a stored integer always maps to the same driver.
    ''' </summary>
    Friend Enum DatabaseDriver As Integer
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

End Module

''' <summary>
''' Plain settings record for one named connection; which fields matter depends on dbDriver as
''' mapped in PresetOpenDatabase, and GetPresetDatabase rewrites its string fields in place.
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
