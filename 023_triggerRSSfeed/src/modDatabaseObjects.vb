''' <summary>
''' Holds shared database state and turns named connection presets into open connections. Presets
''' live in gDatabasePresets, and GetPresetDatabase finds one by its dbName field. It returns a copy
''' whose server, DSN, file, login and database fields have been passed through CommandInterpreter,
''' so the stored preset stays untouched. PresetOpenDatabase then builds the driver-specific
''' connection object for a preset, copies over the fields that driver uses plus both timeouts, and
''' opens it. On failure it leaves the error text in gDatabaseError. The module constructor creates
''' both collections before any member of the module is first used.
''' </summary>
Module modDatabaseObjects
    Friend gDatabase As Collection
    Friend gDatabasePresets As Collection
    Friend gDatabaseError As String
    Friend gDatabasePrefix As String = "Database: "


#Region "Database public properties"
    Friend gDatabaseShowInfoMessage As Boolean
#End Region


#Region "Database public enumerations"
    ''' <summary>
    ''' List of database drivers available to connect to
    ''' </summary>
    ''' <remarks></remarks>
    Enum DatabaseDriver
        ''' <summary>
        ''' Zero is the default for an unset DatabaseDriver field, so a freshly created clsDBpreset
        ''' reports dbNotConfigured until its driver is assigned.
        ''' </summary>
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


#Region "Database Private objects"
    ''' <summary>
    ''' The pattern allows only leading spaces before the keyword, so "  SELECT * FROM t" and "exec
    ''' proc" match, while "update t" and a tab-indented "select" do not. Because it checks only the
    ''' prefix, "execute" and "selection" also match.
    ''' </summary>
    Friend Const __QUERYREG As String = "^([ ]*)(?i:select|exec)" 'used to determine whether a command is a query or not.
#End Region

#Region "Database module initialization"
    ''' <summary>
    ''' A Sub New in a Module runs once, before the module's members are first touched. This resets
    ''' the error text to empty and turns info messages on by default.
    ''' </summary>
    Sub New()
        'initialize variables
        gDatabase = New Collection
        gDatabasePresets = New Collection
        gDatabaseError = ""
        gDatabaseShowInfoMessage = True
    End Sub
#End Region

#Region "Database preset handling functions"
    ''' <summary>
    ''' Checks if a database preset is a valid preset to be used
    ''' </summary>
    ''' <param name="strName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function isValidDBpreset(ByVal strName As String) As Boolean
        Try
            ' The lookup uses the collection's key, not the preset's dbName field. A missing key
            ' throws, and so does an item that is not a clsDBpreset; both end in the catch and
            ' return False.
            Dim lTestPreset As clsDBpreset = gDatabasePresets(strName)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns a database preset based on the name. If not found then returns nothing.
    ''' </summary>
    ''' <param name="strName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function GetPresetDatabase(ByVal strName As String) As clsDBpreset


        ' The first preset whose dbName equals strName wins. Any exception, including one raised
        ' while interpreting a field, abandons the search and falls through to return Nothing.
        Try
            For Each lDBpreset As clsDBpreset In gDatabasePresets
                If lDBpreset.dbName = strName Then
                    'interpret all needed values
                    lDBpreset = lDBpreset.Clone()
                    If Not IsNumeric(lDBpreset.dbConnectionTimeout) Then lDBpreset.dbConnectionTimeout = CInt(CommandInterpreter(lDBpreset.dbConnectionTimeout))
                    If Not IsNumeric(lDBpreset.dbQueryTimeout) Then lDBpreset.dbQueryTimeout = CInt(CommandInterpreter(lDBpreset.dbQueryTimeout))
                    lDBpreset.dbServer = CommandInterpreter(lDBpreset.dbServer)
                    lDBpreset.dbDSN = CommandInterpreter(lDBpreset.dbDSN)
                    lDBpreset.dbMDB = CommandInterpreter(lDBpreset.dbMDB)
                    lDBpreset.dbUID = CommandInterpreter(lDBpreset.dbUID)
                    lDBpreset.dbPWD = CommandInterpreter(lDBpreset.dbPWD)
                    lDBpreset.dbDB = CommandInterpreter(lDBpreset.dbDB)
                    Return lDBpreset
                End If
            Next
        Catch ex As Exception

        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Checks the string to remove 'bad' characters out of it
    ''' </summary>
    ''' <param name="strName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function CheckFixSchemaName(ByVal strName As String) As String
        Try
            ' The allowed set is compared against the uppercased character, so lowercase ASCII
            ' letters survive. Accented letters such as "é" uppercase to "É", which is not in the
            ' set, so they are removed.
            Dim strValidChars As String = "ABCDEFGHIJKLMNOPQRSTUVWXYZ0123456789_"
            ' The loop walks the original string even though strName is reassigned inside it.
            ' Replace drops every occurrence of the bad character at once, so "my-table 1" becomes
            ' "mytable1". A Nothing input throws here, is caught, and Nothing is returned.
            For Each c As Char In strName
                If Not strValidChars.Contains(c.ToString.ToUpper) Then
                    strName = strName.Replace(c, "")
                End If
            Next

        Catch

        End Try


        Return strName
    End Function
#End Region

#Region "Database open and initialization functions"
    ''' <summary>
    ''' Handles opening a db preset into a CON
    ''' </summary>
    ''' <param name="lPreset"></param>
    ''' <param name="lDatabase"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Friend Function PresetOpenDatabase(ByVal lPreset As clsDBpreset, ByRef lDatabase As clsDatabase) As Boolean
        Try
            ' Each driver gets its own connection class, and only the preset fields that driver
            ' reads are copied. For example, MySQL and SQL Server take Server, while ODBC takes
            ' DSN instead.
            Select Case lPreset.dbDriver
                Case DatabaseDriver.dbXML
                    lDatabase.dbCON = New DatabaseXML
                    lDatabase.dbCON.DB = lPreset.dbDB
                    lDatabase.dbCON.useLogonIdentity = lPreset.dbUseLogonIdentity

                Case DatabaseDriver.dbAccess
                    lDatabase.dbCON = New DatabaseACCESS
                    lDatabase.dbCON.MDB = lPreset.dbMDB

                Case DatabaseDriver.dbText
                    lDatabase.dbCON = New DatabaseTEXT
                    lDatabase.dbCON.DB = lPreset.dbDB
                    lDatabase.dbCON.MDB = lPreset.dbMDB

                Case DatabaseDriver.dbOracle
                    lDatabase.dbCON = New DatabaseORACLEoledb
                    lDatabase.dbCON.DB = lPreset.dbDB
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.TrustedConnection = lPreset.dbTrustedConnection

                Case DatabaseDriver.dbmsOracle
                    lDatabase.dbCON = New DatabaseORACLEmicrosoft
                    lDatabase.dbCON.DB = lPreset.dbDB
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD

                Case DatabaseDriver.dbOLEDB
                    lDatabase.dbCON = New DatabaseOLEDB
                    lDatabase.dbCON.DB = lPreset.dbDB

                Case DatabaseDriver.dbMYSQL
                    lDatabase.dbCON = New DatabaseMYSQL
                    lDatabase.dbCON.Server = lPreset.dbServer
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.DB = lPreset.dbDB

                Case DatabaseDriver.dbOdbc
                    lDatabase.dbCON = New DatabaseODBC
                    lDatabase.dbCON.DSN = lPreset.dbDSN
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.DB = lPreset.dbDB

                Case DatabaseDriver.dbOracleODP
                    lDatabase.dbCON = New DatabaseORACLE
                    lDatabase.dbCON.DB = lPreset.dbDB
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                Case DatabaseDriver.dbSharePointOLEDB
                    lDatabase.dbCON = New DatabaseSHAREPOINT_OLEDB
                    lDatabase.dbCON.Server = lPreset.dbServer
                    lDatabase.dbCON.DB = lPreset.dbDB
                    lDatabase.dbCON.MDB = lPreset.dbMDB

                Case DatabaseDriver.dbSQLserver
                    lDatabase.dbCON = New DatabaseSQLSERVER
                    lDatabase.dbCON.Server = lPreset.dbServer
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.DB = lPreset.dbDB
                    lDatabase.dbCON.useLogonIdentity = lPreset.dbUseLogonIdentity
                    lDatabase.dbCON.persistSecurityInfo = lPreset.dbPersistSecurityInfo
                ' Neither this case nor dbNotConfigured assigns dbCON, so whatever dbCON already
                ' held is used below. If it is Nothing, the timeout assignment throws and the
                ' catch returns False with the exception message.
                Case DatabaseDriver.dbRecordset
                    'we dont initiate a recordset, we just get it THEN turn it into a db object

            End Select
            'fill in the db timeout
            lDatabase.dbCON.ConnectTimeoutValue = lPreset.dbConnectionTimeout
            ' The timeouts are set after the driver object is chosen but before dbOpen, so the
            ' open call already sees them.
            lDatabase.dbCON.QueryTimeoutValue = lPreset.dbQueryTimeout

            'OPEN THE DATABASE
            If Not lDatabase.dbCON.dbOpen Then
                ' Only failures write gDatabaseError; a successful open leaves any earlier error
                ' text in place.
                gDatabaseError = CStr(lDatabase.dbCON.dbError)
                Return False
            End If


            Return True
        Catch ex As Exception
            ' Exceptions from any step, including a Nothing preset or target, are reported through
            ' gDatabaseError, and the function returns False.
            gDatabaseError = ex.Message
        End Try


        Return False
    End Function
#End Region


End Module


''' <summary>
''' A plain field bag describing one connection. The driver decides which of its fields
''' PresetOpenDatabase reads, and the string fields may hold expressions that GetPresetDatabase
''' interprets on a copy.
''' </summary>
Friend Class clsDBpreset

    Public dbName As String
    Public dbDescription As String
    Public dbDriver As DatabaseDriver
    Public dbServer As String 'for MYSQL server location if different than localhost
    Public dbMDB As String 'access mdb or text db file path.
    Public dbDSN As String
    Public dbUID As String
    Public dbPWD As String
    Public dbDB As String
    Public dbConnectionTimeout As Integer
    Public dbQueryTimeout As Integer
    Public dbType As String
    Public dbUseLogonIdentity As Boolean
    Public dbPersistSecurityInfo As Boolean 'for sql server but applies to CON generally

    Public dbTrustedConnection As Boolean
    ''' <summary>A copy of every field, so changes to it leave the stored preset as it is.</summary>
    Friend Function Clone() As clsDBpreset
        ' MemberwiseClone makes a shallow copy. That is enough here because every field is a
        ' string, Integer, Boolean or enum value, so reassigning a field on the copy cannot reach
        ' the original.
        Return DirectCast(MemberwiseClone(), clsDBpreset)
    End Function

End Class
