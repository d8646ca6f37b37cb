''' <summary>
'''     Module modDatabaseObjects.
''' </summary>
Module modDatabaseObjects
    ''' <summary>
    '''     Enum DatabaseDriver
    ''' </summary>
    Friend Enum DatabaseDriver As Integer
        ''' <summary>
        '''     The database driver not configured
        ''' </summary>
        dbNotConfigured = 0

        ''' <summary>
        '''     The database driver ODBC
        ''' </summary>
        dbOdbc = 1

        ''' <summary>
        '''     The database driver SQL server
        ''' </summary>
        dbSQLserver = 2

        ''' <summary>
        '''     The database driver oracle
        ''' </summary>
        dbOracle = 3
        ''' <summary>
        ''' PresetOpenDatabase opens this with DatabaseORACLEmicrosoft.
        ''' </summary>
        dbmsOracle = 4

        ''' <summary>
        '''     The database driver access
        ''' </summary>
        dbAccess = 5

        ''' <summary>
        '''     The database driver record set
        ''' </summary>
        dbRecordset = 6

        ''' <summary>
        '''     The database driver text
        ''' </summary>
        dbText = 7

        ''' <summary>
        '''     The database driver XML
        ''' </summary>
        dbXML = 8

        ''' <summary>
        '''     The database driver MySQL
        ''' </summary>
        dbMYSQL = 9

        ''' <summary>
        '''     The database driver OLEDB
        ''' </summary>
        dbOLEDB = 10
        ''' <summary>
        ''' PresetOpenDatabase opens this with DatabaseORACLE, reading only Data_Source, UID and
        ''' PWD.
        ''' </summary>
        dbOracleODP = 11

        ''' <summary>
        '''     The database driver shared point OLEDB
        ''' </summary>
        dbSharePointOLEDB = 12
    End Enum

    ''' <summary>
    '''     The g database
    ''' </summary>
    Friend gDatabase As Collection

    ''' <summary>
    '''     The g database presets
    ''' </summary>
    Friend gDatabasePresets As Collection

    ''' <summary>
    '''     The g database error
    ''' </summary>
    Friend gDatabaseError As String

    ''' <summary>
    '''     The g database show information message
    ''' </summary>
    Friend gDatabaseShowInfoMessage As Boolean

    ''' <summary>
    '''     Pattern that recognizes a query statement
    ''' </summary>
    Friend Const __QUERYREG As String = "^([ ]*)(?i:select|exec)"

    ''' <summary>
    '''     Initializes the <see cref="modDatabaseObjects" /> class.
    ''' </summary>
    Sub New()
        ' Runs once, before the first use of any module member, so the collections are never
        ' Nothing afterwards.
        gDatabase = New Collection
        gDatabasePresets = New Collection
        gDatabaseError = ""
        gDatabaseShowInfoMessage = True
    End Sub

    ''' <summary>
    '''     Determines whether [is valid database preset] [the specified string name].
    ''' </summary>
    ''' <param name="strName">Name of the string.</param>
    ''' <returns><c>true</c> if [is valid database preset] [the specified string name]; otherwise, <c>false</c>.</returns>
    Friend Function isValidDBpreset(ByVal strName As String) As Boolean
        Try
            ' The Collection is looked up by key, not by dbName as in GetPresetDatabase. A missing
            ' key throws, which means false.
            Dim str As String = gDatabasePresets.Item(strName).dbName
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    '''     Gets the preset database.
    ''' </summary>
    ''' <param name="strName">Name of the string.</param>
    ''' <returns>clsDBpreset.</returns>
    Friend Function GetPresetDatabase(ByVal strName As String) As clsDBpreset
        Try
            ' The first preset whose dbName matches wins. No match, or any failure while
            ' expanding, returns Nothing.
            For Each item As clsDBpreset In gDatabasePresets
                If (item.dbName = strName) Then
                    ' The expanded values are written back into the stored preset, so later calls
                    ' see the expanded text rather than the original.
                    If Not IsNumeric(item.dbConnectionTimeout) Then
                        item.dbConnectionTimeout = Integer.Parse(CommandInterpreter(item.dbConnectionTimeout))
                    End If
                    If Not IsNumeric(item.dbQueryTimeout) Then
                        item.dbQueryTimeout = Integer.Parse(CommandInterpreter(item.dbQueryTimeout))
                    End If
                    item.dbServer = CommandInterpreter(item.dbServer)
                    item.dbDSN = CommandInterpreter(item.dbDSN)
                    item.dbMDB = CommandInterpreter(item.dbMDB)
                    item.dbUID = CommandInterpreter(item.dbUID)
                    item.dbPWD = CommandInterpreter(item.dbPWD)
                    item.dbDB = CommandInterpreter(item.dbDB)
                    Return item
                End If
            Next
        Catch ex As Exception
        End Try
        Return Nothing
    End Function

    ''' <summary>
    '''     Checks the fix name of the schema.
    ''' </summary>
    ''' <param name="strName">Name of the string.</param>
    ''' <returns>System.String.</returns>
    Friend Function CheckFixSchemaName(ByVal strName As String) As String
        Try
            Dim MustContain As String = "0123456789qwertzuiopasdfghjklyxcvbnmöäü[]QWERTZUIOPASDFGHJKLYXCVBNMÖÄÜß$_.!"
            Dim i As Integer
            Dim str As String
            Dim l As Integer
StartCheck:
            str = strName
            i = 0
            l = str.Length
            Do While (i < l)
                Dim c As Char = str(i)
                ' Letters are tested in upper case, so lower-case input passes through the
                ' upper-case half of the list. Every occurrence of a rejected character is
                ' removed, then the scan restarts from the start. Each restart shortens the
                ' string, so the loop ends. Example: "my-table 1" becomes "mytable1". Nothing
                ' input throws here and comes back as Nothing.
                If Not (MustContain.Contains(c.ToString.ToUpper)) Then
                    strName = strName.Replace(c, "")
                    GoTo StartCheck
                End If
                i = (i + 1)
            Loop
        Catch ex As Exception
        End Try
        Return strName
    End Function

    ''' <summary>
    '''     Presets the open database.
    ''' </summary>
    ''' <param name="lPreset">The l preset.</param>
    ''' <param name="lDatabase">The l database.</param>
    ''' <returns><c>true</c> if the database was opened, <c>false</c> otherwise.</returns>
    Friend Function PresetOpenDatabase(ByVal lPreset As clsDBpreset, ByRef lDatabase As clsDatabase) As Boolean
        Try
            Dim dbDriver As DatabaseDriver = lPreset.dbDriver
            ' Each driver reads different preset fields, and some are reused. Text takes its
            ' extension from dbDB and its location from dbMDB. XML takes FirstRowHasHeaders from
            ' dbUseLogonIdentity.
            Select Case dbDriver
                Case DatabaseDriver.dbOLEDB
                    lDatabase.dbCON = New DatabaseOLEDB
                    lDatabase.dbCON.ConnectionString = lPreset.dbDB
                Case DatabaseDriver.dbMYSQL
                    lDatabase.dbCON = New DatabaseMYSQL
                    lDatabase.dbCON.Server = lPreset.dbServer
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.DB = lPreset.dbDB
                Case DatabaseDriver.dbAccess
                    lDatabase.dbCON = New DatabaseACCESS
                    lDatabase.dbCON.Database = lPreset.dbMDB
                Case DatabaseDriver.dbOracleODP
                    lDatabase.dbCON = New DatabaseORACLE
                    lDatabase.dbCON.Data_Source = lPreset.dbDB
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                Case DatabaseDriver.dbmsOracle
                    lDatabase.dbCON = New DatabaseORACLEmicrosoft
                    lDatabase.dbCON.Data_Source = lPreset.dbDB
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                Case DatabaseDriver.dbSQLserver
                    lDatabase.dbCON = New DatabaseSQLSERVER
                    lDatabase.dbCON.Server = lPreset.dbServer
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.DB = lPreset.dbDB
                    lDatabase.dbCON.Trusted_Connection = lPreset.dbUseLogonIdentity
                    lDatabase.dbCON.PersistSecurityInfo = lPreset.dbPersistSecurityInfo
                Case DatabaseDriver.dbOracle
                    lDatabase.dbCON = New DatabaseORACLEoledb
                    lDatabase.dbCON.Data_Source = lPreset.dbDB
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.Trusted_Connection = lPreset.dbTrustedConnection
                Case DatabaseDriver.dbOdbc
                    lDatabase.dbCON = New DatabaseODBC
                    lDatabase.dbCON.DSN = lPreset.dbDSN
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.Qualifier = lPreset.dbDB
                Case DatabaseDriver.dbText
                    lDatabase.dbCON = New DatabaseTEXT
                    lDatabase.dbCON.DBextension = lPreset.dbDB
                    lDatabase.dbCON.DBlocation = lPreset.dbMDB
                Case DatabaseDriver.dbXML
                    lDatabase.dbCON = New DatabaseXML
                    lDatabase.dbCON.DBlocation = lPreset.dbDB
                    lDatabase.dbCON.FirstRowHasHeaders = lPreset.dbUseLogonIdentity
                Case DatabaseDriver.dbSharePointOLEDB
                    lDatabase.dbCON = New DatabaseSHAREPOINT_OLEDB
                    lDatabase.dbCON.Server = lPreset.dbServer
                    lDatabase.dbCON.DBlocation = lPreset.dbDB
                    lDatabase.dbCON.DBextension = lPreset.dbMDB
            End Select
            ' Timeouts are applied after the driver object is created and before Open, so they
            ' hold for every driver.
            lDatabase.dbCON.dbConnectionTimeout = lPreset.dbConnectionTimeout
            lDatabase.dbCON.dbQueryTimeout = lPreset.dbQueryTimeout
            If Not lDatabase.dbCON.Open Then
                ' gDatabaseError is only written on failure and is never cleared on success.
                gDatabaseError = lDatabase.dbCON.CommandError
                Return False
            End If
            Return True
        Catch ex As Exception
            gDatabaseError = ex.Message
            Return False
        End Try
    End Function
End Module
