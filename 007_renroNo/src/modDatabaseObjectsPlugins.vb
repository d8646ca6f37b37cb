''' <summary>
''' Keeps module-wide collections of database presets and databases, and turns a named preset into a
''' driver-specific connection object. A caller typically finds a preset with isValidDBpreset or
''' GetPresetDatabase, then passes it with a clsDatabase to PresetOpenDatabase. That method creates
''' the connection class matching the preset's driver and pushes the preset's fields into it through
''' late-bound CallByName calls, followed by the timeouts. It then reads a late-bound result to
''' decide success, and any failure leaves its message in the shared gDatabaseError. clsDatabase
''' carries the connection, result tables and a record cursor that isEOF checks against intNumrec.
''' </summary>
Module modDatabaseObjectsPlugins

#Region "Gloval Variables for Managing Database"

    Friend gDatabase As New Collection
    Friend gDatabasePresets As New Collection
    ''' <summary>
    ''' Written only on failure by PresetOpenDatabase and never cleared on success, so it can still
    ''' hold the message from an earlier failed open.
    ''' </summary>
    Friend gDatabaseError As String = ""
    ''' <summary>
    ''' Matches text that starts with optional spaces followed by select or exec, in any letter case
    ''' through the inline (?i:) group; "  SELECT a FROM t" matches, "update t" does not, and a
    ''' leading tab is not matched.
    ''' </summary>
    Friend Const _QUERYREG = "^([ ]*)(?i:select|exec)"

#End Region

    Friend Function isValidDBpreset(strName As String) As Boolean
        Try
            ' The Collection indexer throws when no item has the key strName, and the late-bound
            ' Get can also throw; either lands in the Catch, so True means both succeeded.
            Dim strTest As String = CStr(CallByName(gDatabasePresets(strName), "", CallType.Get))
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Friend Function GetPresetDatabase(strName As String) As clsDBpreset
        Try
            ' Linear scan comparing dbName and returning the first match; an item that cannot be
            ' cast to clsDBpreset throws and ends in the Catch as Nothing.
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
    ''' lDatabase must already exist, since only its dbCON is replaced; a Nothing argument throws
    ''' and is reported through gDatabaseError with a False result.
    ''' </summary>
    Friend Function PresetOpenDatabase(lPreset As clsDBpreset, ByRef lDatabase As clsDatabase) As Boolean
        Try
            ' Each branch feeds the preset fields in a fixed order to the new connection object,
            ' and different drivers read different fields, e.g. Access uses only dbMDB while SQL
            ' Server uses six.
            Select Case lPreset.dbDriver
                Case DatabaseDriver.dbOdbc
                    lDatabase.dbCON = New DatabaseODBC
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbDSN)
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbUID)
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbPWD)
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbDB)
                Case DatabaseDriver.dbOLEDB
                    lDatabase.dbCON = New DatabaseOLEDB
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbDSN)
                Case DatabaseDriver.dbSQLserver
                    lDatabase.dbCON = New DatabaseSQLSERVER
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbServer)
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbUID)
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbPWD)
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbDB)
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbUseLogonIdentity)
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbPersistSecurityInfo)
                Case DatabaseDriver.dbOracle
                    lDatabase.dbCON = New DatabaseORACLEoledb
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbDB)
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbUID)
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbPWD)
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbTrustedConnection)
                Case DatabaseDriver.dbOracleODP
                    lDatabase.dbCON = New DatabaseORACLE
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbDB)
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbUID)
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbPWD)
                Case DatabaseDriver.dbmsOracle
                    lDatabase.dbCON = New DatabaseORACLEmicrosoft
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbDB)
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbUID)
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbPWD)
                Case DatabaseDriver.dbMYSQL
                    lDatabase.dbCON = New DatabaseMYSQL
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbServer)
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbUID)
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbPWD)
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbDB)
                Case DatabaseDriver.dbAccess
                    lDatabase.dbCON = New DatabaseACCESS
                    CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbMDB)
                ' These cases, dbNotConfigured and dbSharePointOLEDB create no connection, so the
                ' calls below act on whatever dbCON already holds and fail into the Catch when it
                ' is Nothing.
                Case DatabaseDriver.dbRecordset
                Case DatabaseDriver.dbText
                Case DatabaseDriver.dbXML
                Case Else
            End Select

            ' Timeouts are applied after the driver-specific settings for every driver.
            CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbConnectionTimeout)
            CallByName(lDatabase.dbCON, "", CallType.Let, lPreset.dbQueryTimeout)

            ' Not is applied late-bound to the returned value; a False result leads to reading an
            ' error text from the connection into gDatabaseError.
            If Not CallByName(lDatabase.dbCON, "", CallType.Get) Then
                gDatabaseError = CStr(CallByName(lDatabase.dbCON, "", CallType.Get))
                PresetOpenDatabase = False
            Else
                PresetOpenDatabase = True
            End If
        Catch ex As Exception
            gDatabaseError = ex.Message
            PresetOpenDatabase = False
        End Try
    End Function

    ''' <summary>
    ''' Values 0 and 12 have no branch in PresetOpenDatabase and fall to Case Else.
    ''' </summary>
    Friend Enum DatabaseDriver
        dbNotConfigured = 0
        dbOdbc = 1
        dbSQLserver = 2
        dbOracle = 3
        dbmsOracle = 4
        dbAccess = 5
        dbRecordset = 6     ' --> MEANINGLES
        dbText = 7          ' --> MEANINGLES
        dbXML = 8           ' --> MEANINGLES 
        dbMYSQL = 9
        dbOLEDB = 10
        dbOracleODP = 11
        dbSharePointOLEDB = 12
    End Enum

End Module

    'Class and constants for Databases creation
    Friend Class clsDBpreset
        ''' <summary>
        ''' dbName is the key GetPresetDatabase compares against; the connection fields are read
        ''' selectively per driver by PresetOpenDatabase.
        ''' </summary>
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

    'Class and constants for Databases creation
    Friend Class clsDatabase
        Public dbDriver As DatabaseDriver
        Public strHandle As String
        Public strDescription As String
        ''' <summary>
        ''' Declared as Object so any of the driver classes can be held and driven through
        ''' CallByName.
        ''' </summary>
        Public dbCON As Object
        Public intConnectionTimeout As Integer
        Public intQueryTimeout As Integer
        Public rsTable1 As DataTable
        Public rsTable2 As DataTable
        ''' <summary>
        ''' Record count that isEOF compares the cursor against.
        ''' </summary>
        Public intNumrec As Long
        Public intNumrec2 As Long
        Public intCurrentRecord As Long

        ''' <summary>
        ''' No bound check, so the cursor can move past the end; callers test isEOF.
        ''' </summary>
        Public Sub MoveNext()
            intCurrentRecord += 1
        End Sub

        Public Sub MoveFirst()
            intCurrentRecord = 0
        End Sub

        ''' <summary>
        ''' The Integer argument widens into the Long cursor without any range check.
        ''' </summary>
        Public Sub MoveTo(intRecnum As Integer)
            intCurrentRecord = intRecnum
        End Sub

        Public Function isEOF() As Boolean
            ' True once intCurrentRecord reaches intNumrec; with intNumrec 3, positions 0 to 2 are
            ' records and 3 is EOF, and with intNumrec 0 it is EOF at position 0.
            If (intCurrentRecord + 1) > intNumrec Then Return True
            Return False
        End Function


    End Class
