' Keeps a module-wide registry of database presets and open database handles, and turns a preset
' into a live connection object. A caller finds a preset by name with GetPresetDatabase or
' isValidDBpreset, then passes it with a clsDatabase to PresetOpenDatabase. That method picks a
' connection class from the preset's driver, copies the matching settings onto it and opens it.
' Failures come back as False, with the message left in gDatabaseError. clsDatabase also holds
' result tables and a record cursor that isEOF checks against intNumrec.
Imports System.Data
Module modDatabaseObjectsPlugins
    ''' <summary>
    ''' Reference to the collection containing database objects
    ''' </summary>
    Friend gDatabase As Collection
    Friend gDatabasePresets As Collection
    ''' <summary>
    ''' Last database error 
    ''' </summary>
    Friend gDatabaseError As String
    ''' <summary>
    ''' Query Regular expression, how a query must start
    ''' </summary>
    Friend Const _QUERYREG = "^([ ]*)(?i:select|exec)"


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

    ''' <summary>
    ''' Runs once before the module is first used, so both collections exist and the error text
    ''' starts empty before any member reads them.
    ''' </summary>
    Sub New()
        gDatabase = New Collection
        gDatabasePresets = New Collection
        gDatabaseError = ""

    End Sub

    '   Retornem si un cert nom de preset d'una DB, es una entrada vàlida
    Friend Function isValidDBpreset(strName As String) As Boolean
        Try

            ' Indexes the Collection by key, so a missing name throws and the Catch turns it into
            ' False; the result matches GetPresetDatabase only when each preset's key equals its
            ' dbName.
            Dim strPresetName As String = CStr(gDatabasePresets(strName).dbName)
            Return True
        Catch ex As Exception

            Return False
        End Try

    End Function
    Friend Function GetPresetDatabase(strName As String) As clsDBpreset

        Try
            ' Linear scan where the first preset whose dbName matches wins; an empty collection or
            ' no match gives Nothing.
            For Each oDBpreset As clsDBpreset In gDatabasePresets
                If oDBpreset.dbName = strName Then Return oDBpreset
            Next
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try


    End Function
    ''' <summary>
    ''' lDatabase must already exist, because only its dbCON member is replaced; the reference
    ''' itself is never reassigned despite ByRef.
    ''' </summary>
    Friend Function PresetOpenDatabase(lPreset As clsDBpreset, ByRef lDatabase As clsDatabase) As Boolean
        Try

            '  Serà de la classe segons tipus de DB

            Select Case lPreset.dbDriver
                ' Each driver gets only the settings its connection class uses, for example Access
                ' needs just the MDB path and OLEDB just the DSN.
                Case DatabaseDriver.dbSQLserver
                    lDatabase.dbCON = New DatabaseSQLSERVER
                    lDatabase.dbCON.dbServer = lPreset.dbServer
                    lDatabase.dbCON.dbUID = lPreset.dbUID
                    lDatabase.dbCON.dbPWD = lPreset.dbPWD
                    lDatabase.dbCON.dbDB = lPreset.dbDB
                    lDatabase.dbCON.dbUseLogonIdentity = lPreset.dbUseLogonIdentity
                    lDatabase.dbCON.dbPersistSecurityInfo = lPreset.dbPersistSecurityInfo
                Case DatabaseDriver.dbOdbc
                    lDatabase.dbCON = New DatabaseODBC
                    lDatabase.dbCON.dbDSN = lPreset.dbDSN
                    lDatabase.dbCON.dbUID = lPreset.dbUID
                    lDatabase.dbCON.dbPWD = lPreset.dbPWD
                    lDatabase.dbCON.dbDB = lPreset.dbDB
                Case DatabaseDriver.dbOracle
                    lDatabase.dbCON = New DatabaseORACLEoledb
                    lDatabase.dbCON.dbDB = lPreset.dbDB
                    lDatabase.dbCON.dbUID = lPreset.dbUID
                    lDatabase.dbCON.dbPWD = lPreset.dbPWD
                    lDatabase.dbCON.dbTrustedConnection = lPreset.dbTrustedConnection
                Case DatabaseDriver.dbOracleODP
                    lDatabase.dbCON = New DatabaseORACLE
                    lDatabase.dbCON.dbDB = lPreset.dbDB
                    lDatabase.dbCON.dbUID = lPreset.dbUID
                    lDatabase.dbCON.dbPWD = lPreset.dbPWD
                Case DatabaseDriver.dbmsOracle
                    lDatabase.dbCON = New DatabaseORACLEmicrosoft
                    lDatabase.dbCON.dbDB = lPreset.dbDB
                    lDatabase.dbCON.dbUID = lPreset.dbUID
                    lDatabase.dbCON.dbPWD = lPreset.dbPWD
                Case DatabaseDriver.dbMYSQL
                    lDatabase.dbCON = New DatabaseMYSQL
                    lDatabase.dbCON.dbServer = lPreset.dbServer
                    lDatabase.dbCON.dbUID = lPreset.dbUID
                    lDatabase.dbCON.dbPWD = lPreset.dbPWD
                    lDatabase.dbCON.dbDB = lPreset.dbDB
                Case DatabaseDriver.dbAccess
                    lDatabase.dbCON = New DatabaseACCESS
                    lDatabase.dbCON.dbMDB = lPreset.dbMDB
                ' These drivers fail before any connection object is created, so lDatabase.dbCON
                ' keeps whatever it held before.
                Case DatabaseDriver.dbRecordset, DatabaseDriver.dbText, DatabaseDriver.dbXML, DatabaseDriver.dbSharePointOLEDB
                    gDatabaseError = "Database driver not supported for connection: " & lPreset.dbDriver.ToString()
                    Return False
                Case DatabaseDriver.dbOLEDB
                    lDatabase.dbCON = New DatabaseOLEDB
                    lDatabase.dbCON.dbDSN = lPreset.dbDSN
            End Select
            ' Timeouts are copied for every driver that reaches this point. For dbNotConfigured no
            ' Case matches, so these calls act on the previous dbCON; if that is Nothing, the
            ' late-bound access throws and the Catch records the message.
            lDatabase.dbCON.dbConnectionTimeout = lPreset.dbConnectionTimeout
            lDatabase.dbCON.dbQueryTimeout = lPreset.dbQueryTimeout
            ' OpenConnection and LastError are resolved at run time on the Object-typed dbCON, so
            ' every connection class must expose both.
            If Not lDatabase.dbCON.OpenConnection Then
                gDatabaseError = lDatabase.dbCON.LastError
                Return False
            End If

            Return True
        Catch ex As Exception
            gDatabaseError = ex.Message
            Return False
        End Try


    End Function
End Module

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

    Public Sub New()
        dbName = ""
        dbDescription = ""
        dbServer = ""
        dbMDB = ""
        dbDSN = ""
        dbUID = ""
        dbPWD = ""
        dbDB = ""
        ' Defaults used when a preset does not override them; they are copied unchanged onto the
        ' connection in PresetOpenDatabase.
        dbConnectionTimeout = 30
        dbQueryTimeout = 300
        dbType = ""
    End Sub
End Class
''' <summary>
''' Propietats d'un objecte
''' </summary>
Class clsDatabase
    Public dbDriver As DatabaseDriver
    Public strHandle As String
    Public strDescription As String
    ''' <summary>
    ''' Declared as Object so any of the driver classes can be stored here, with all member calls on
    ''' it late-bound.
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
        ' No bounds check; callers test isEOF after moving.
        intCurrentRecord += 1
    End Sub

    Public Sub MoveFirst()
        intCurrentRecord = 0
    End Sub

    ''' <summary>
    ''' The record number is stored as given, without a range check.
    ''' </summary>
    Public Sub MoveTo(intRecnum As Integer)
        intCurrentRecord = intRecnum
    End Sub

    Public Function isEOF() As Boolean

        ' The cursor is zero-based. With intNumrec = 3, positions 0 to 2 are not EOF, and position
        ' 3 gives 4 > 3, so EOF. With intNumrec = 0 it is EOF right away.
        If intCurrentRecord + 1 > intNumrec Then Return True
        Return False
    End Function

End Class
