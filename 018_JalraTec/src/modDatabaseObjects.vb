''' <summary>
''' Keeps global collections of connections and named presets, and opens a connection from a preset.
''' The preset's dbDriver picks a driver-specific wrapper class, and the preset's fields are copied
''' onto it through late binding, because dbCON is typed Object. The timeouts are applied next, then
''' Open is called, and any failure is reported through gDatabaseError and a False result instead of
''' an exception. clsDatabase pairs that connection with result tables and a zero-based record
''' cursor.
''' </summary>
Module modDatabaseObjects

    Enum DatabaseDriver
        dbOdbc = 1
        dbSQLserver = 2
        dbOracle = 3
        dbmsOracle = 4
        dbAccess = 5
        dbRecordset = 6
    End Enum

    Friend gDatabase As New Collection
    Friend gDatabasePresets As New Collection
    ''' <summary>
    ''' Holds the text of the last failure from PresetOpenDatabase, taken from either the wrapper's
    ''' ErrorMessage or the raised error.
    ''' </summary>
    Friend gDatabaseError As String = ""

    Friend Function isValidDBpreset(ByVal strName As String) As Boolean
        On Error GoTo ErrHandler
        ' Item raises an error for a missing key, which the handler turns into False. This test is
        ' by collection key, whereas GetPresetDatabase compares dbName.
        Dim strR As String = gDatabasePresets.Item(strName).dbName
        Return True
        Exit Function
ErrHandler:
        Return False
    End Function

    Friend Function GetPresetDatabase(ByVal strName As String) As clsDBpreset
        ' A linear scan that returns the first preset whose dbName matches, or Nothing if none
        ' does.
        For Each lEntry As clsDBpreset In gDatabasePresets
            If lEntry.dbName = strName Then Return lEntry
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' lDatabase must already be an instance, because the handler turns a Nothing argument into
    ''' False with the error text.
    ''' </summary>
    Friend Function PresetOpenDatabase(ByVal lPreset As clsDBpreset, ByRef lDatabase As clsDatabase) As Boolean

        On Error GoTo ErrHandler

        Select Case lPreset.dbDriver
            Case DatabaseDriver.dbOdbc
                lDatabase.dbCON = New DatabaseODBC
                lDatabase.dbCON.DataSource = lPreset.dbDSN
                lDatabase.dbCON.Username = lPreset.dbUID
                lDatabase.dbCON.Password = lPreset.dbPWD
                lDatabase.dbCON.Database = lPreset.dbDB

            Case DatabaseDriver.dbSQLserver
                lDatabase.dbCON = New DatabaseSQLSERVER
                lDatabase.dbCON.Server = lPreset.dbServer
                lDatabase.dbCON.Username = lPreset.dbUID
                lDatabase.dbCON.Password = lPreset.dbPWD
                lDatabase.dbCON.Database = lPreset.dbDB
                lDatabase.dbCON.UseLogonIdentity = lPreset.dbUseLogonIdentity
                lDatabase.dbCON.PersisSecurityInfo = lPreset.dbPersistSecurityInfo

            Case DatabaseDriver.dbOracle
                lDatabase.dbCON = New DatabaseORACLEoledb
                lDatabase.dbCON.DataSource = lPreset.dbDB
                lDatabase.dbCON.Username = lPreset.dbUID
                lDatabase.dbCON.Password = lPreset.dbPWD
                lDatabase.dbCON.TrustedConnection = lPreset.dbTrustedConnection

            Case DatabaseDriver.dbmsOracle
                lDatabase.dbCON = New DatabaseORACLEmicrosoft
                lDatabase.dbCON.DataSource = lPreset.dbDB
                lDatabase.dbCON.Username = lPreset.dbUID
                lDatabase.dbCON.Password = lPreset.dbPWD

            Case DatabaseDriver.dbAccess
                lDatabase.dbCON = New DatabaseACCESS
                lDatabase.dbCON.Database = lPreset.dbMDB
        End Select

        ' These run after the driver-specific fields and before Open, because Open reads the
        ' timeouts when it connects.
        lDatabase.dbCON.ConnectionTimeout = lPreset.dbConnectionTimeout
        lDatabase.dbCON.QueryTimeout = lPreset.dbQueryTimeout

        If Not lDatabase.dbCON.Open() Then
            gDatabaseError = lDatabase.dbCON.ErrorMessage
            Return False
        End If
        Return True

        Exit Function
ErrHandler:
        gDatabaseError = Err.Description
        Return False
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
    Public dbConnectionTimeout As Integer = 30
    Public dbQueryTimeout As Integer = 300
    Public dbType As String

    'driver specialties
    Public dbUseLogonIdentity As Boolean
    Public dbPersistSecurityInfo As Boolean
    Public dbTrustedConnection As Boolean

    ''' <summary>
    ''' A copy with every field of this preset, so edits to the copy leave this one unchanged.
    ''' </summary>
    Friend Function Clone() As clsDBpreset
        Return DirectCast(MemberwiseClone(), clsDBpreset)
    End Function

End Class

Class clsDatabase

    Public dbDriver As DatabaseDriver
    Public strHandle As String
    Public strDescription As String
    Public dbCON As Object
    Public intConnectionTimeout As Integer = 30
    Public intQueryTimeout As Integer = 300
    Public rsTable1 As DataTable
    Public rsTable2 As DataTable
    ''' <summary>
    ''' isEOF compares the cursor with this count, and nothing in this class sets it.
    ''' </summary>
    Public intNumrec As Long
    Public intNumrec2 As Long
    Public intCurrentRecord As Long = 0

    Public Sub MoveNext()
        intCurrentRecord += 1
    End Sub
    Public Sub MoveFirst()
        intCurrentRecord = 0
    End Sub
    Sub MoveTo(ByVal intRecnum As Integer)
        intCurrentRecord = intRecnum
    End Sub
    Public Function isEOF() As Boolean
        ' The cursor is zero-based. With intNumrec = 3, positions 0 to 2 are valid and position 3
        ' gives 3 + 1 > 3, which is EOF, while intNumrec = 0 is at EOF immediately.
        If intCurrentRecord + 1 > intNumrec Then Return True
        Return False
    End Function

End Class
