' object repository for database connections
Module modDatabaseObjectsPlugins

    ''' <summary>
    ''' Driver kinds with fixed numeric values; PresetOpenDatabase switches on them to pick the
    ''' connection class, and dbNotConfigured, dbRecordset, dbXML and dbText have no connection
    ''' setup there.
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

    ' collection of database connections
    Friend gDatabase As New Collection
    ''' <summary>
    ''' Holds clsDBpreset items; isValidDBpreset finds them by collection key, while
    ''' GetPresetDatabase scans them and compares dbName, so the two lookups agree only when an
    ''' item's key equals its dbName.
    ''' </summary>
    Friend gDatabasePresets As New Collection
    ' last database errors are stored here
    Friend gDatabaseError As String = ""

    ' a generic check to detect a QUERY string
    Friend Const _QUERYREG As String = "^([ ]*)(?i:select|exec)"

    ' checks whether a database connection preset exists
    Friend Function isValidDBpreset(ByVal strName As String) As Boolean
        Try
            ' A string key missing from a VB Collection makes Item throw, so reaching the Return
            ' means the key exists and the catch turns absence into False.
            Dim tmpDBpreset As clsDBpreset = gDatabasePresets.Item(strName)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' returns a valid database object
    Friend Function GetPresetDatabase(ByVal strName As String) As clsDBpreset
        Try
            ' Linear scan that returns the first preset whose dbName matches; no match gives
            ' Nothing, and an element that cannot be cast to clsDBpreset throws and also ends in
            ' Nothing.
            For Each tmpDbPreset As clsDBpreset In gDatabasePresets

                If tmpDbPreset.dbName = strName Then
                    Return tmpDbPreset
                End If
            Next
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ' open a command string database
    Friend Function PresetOpenDatabase(ByVal lPreset As clsDBpreset, ByRef lDatabase As clsDatabase) As Boolean
        Try
            ' Each branch puts a new driver-specific object into the late-bound dbCON and copies
            ' only the preset fields that driver reads, e.g. ODBC and OLEDB take dbDSN as the
            ' connection string and Access takes only dbMDB. Unmatched drivers leave dbCON as it
            ' was, so with no earlier object the timeout lines below throw and the call returns
            ' False.
            Select Case lPreset.dbDriver
                Case DatabaseDriver.dbOdbc
                    lDatabase.dbCON = New DatabaseODBC
                    lDatabase.dbCON.ConnectionString = lPreset.dbDSN
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.Database = lPreset.dbDB

                Case DatabaseDriver.dbOLEDB
                    lDatabase.dbCON = New DatabaseOLEDB
                    lDatabase.dbCON.ConnectionString = lPreset.dbDSN

                Case DatabaseDriver.dbSQLserver
                    lDatabase.dbCON = New DatabaseSQLSERVER
                    lDatabase.dbCON.Server = lPreset.dbServer
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    ' sekiranya ada isu authentication untuk SQLSERVER
                    lDatabase.dbCON.Database = lPreset.dbDB
                    lDatabase.dbCON.UseLogonIdentity = lPreset.dbUseLogonIdentity
                    lDatabase.dbCON.PersistSecurityInfo = lPreset.dbPersistSecurityInfo

                Case DatabaseDriver.dbAccess
                    lDatabase.dbCON = New DatabaseACCESS
                    lDatabase.dbCON.MDB = lPreset.dbMDB

                Case DatabaseDriver.dbRecordset

                Case DatabaseDriver.dbXML

                Case DatabaseDriver.dbText

                Case DatabaseDriver.dbOracle
                    lDatabase.dbCON = New DatabaseORACLEoledb
                    lDatabase.dbCON.Database = lPreset.dbDB
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.TrustedConnection = lPreset.dbTrustedConnection

                Case DatabaseDriver.dbOracleODP
                    lDatabase.dbCON = New DatabaseORACLE
                    lDatabase.dbCON.Database = lPreset.dbDB
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD

                Case DatabaseDriver.dbmsOracle
                    lDatabase.dbCON = New DatabaseORACLEmicrosoft
                    lDatabase.dbCON.Database = lPreset.dbDB
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD

                Case DatabaseDriver.dbMYSQL
                    lDatabase.dbCON = New DatabaseMYSQL
                    lDatabase.dbCON.Server = lPreset.dbServer
                    lDatabase.dbCON.UID = lPreset.dbUID
                    lDatabase.dbCON.PWD = lPreset.dbPWD
                    lDatabase.dbCON.Database = lPreset.dbDB

            End Select

            ' Set after the Select for every driver, so each connection class must expose
            ' ConnectionTimeout and QueryTimeout; with late binding a missing member raises an
            ' exception that the catch reports.
            lDatabase.dbCON.ConnectionTimeout = lPreset.dbConnectionTimeout
            lDatabase.dbCON.QueryTimeout = lPreset.dbQueryTimeout

            ' OpenDB reports success as a Boolean, and on failure its ErrorDetails is copied into
            ' the module-wide gDatabaseError for the caller to read. A successful open leaves any
            ' earlier message in place.
            If Not lDatabase.dbCON.OpenDB Then
                gDatabaseError = lDatabase.dbCON.ErrorDetails
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            ' Exceptions from late-bound calls or driver constructors end here and are reported
            ' through the same gDatabaseError as a failed open.
            gDatabaseError = ex.Message
            Return False
        End Try
    End Function
End Module

''' <summary>
''' Plain set of connection settings; PresetOpenDatabase reads its fields according to dbDriver, so
''' which fields matter depends on the driver chosen.
''' </summary>
Friend Class clsDBpreset
    Public dbName As String
    Public dbDescription As String
    Public dbDriver As DatabaseDriver
    Public dbServer As String
    ' access path to MDB
    Public dbMDB As String
    ' database name
    Public dbDSN As String
    ' user id
    Public dbUID As String
    ' password
    Public dbPWD As String
    ' database
    Public dbDB As String
    ' connection timeout
    Public dbConnectionTimeout As Integer
    ' query timeout
    Public dbQueryTimeout As Integer
    Public dbType As String


    Public dbUseLogonIdentity As Boolean
    Public dbPersistSecurityInfo As Boolean
    Public dbTrustedConnection As Boolean

End Class

' Class to store database defaults
Friend Class clsDatabase
    Public dbDriver As DatabaseDriver
    ' this is an handle to access the database if user defined a name - its a query string
    Public strHandle As String ', for the listview
    Public strDescription As String ', description for the user

    ''' <summary>
    ''' Typed as Object so that PresetOpenDatabase can assign any of the driver classes and call
    ''' their members by late binding.
    ''' </summary>
    Public dbCON As Object

    Public intConnectionTimeout As Integer
    Public intQueryTimeout As Integer

    ' main data table to store records
    Public rsTable1 As DataTable
    Public rsTable2 As DataTable

    ''' <summary>
    ''' isEOF compares the cursor against intNumrec, so this count has to be set to match the rows
    ''' actually loaded.
    ''' </summary>
    Public intNumrec As Long
    Public intNumrec2 As Long

    ''' <summary>
    ''' Zero-based cursor. MoveNext and MoveTo change it without bounds checks, and only isEOF
    ''' relates it to intNumrec.
    ''' </summary>
    Public intCurrentRecord As Long

    Public Sub MoveNext()
        intCurrentRecord += 1
    End Sub

    Public Sub MoveFirst()
        intCurrentRecord = 0
    End Sub

    Public Sub MoveTo(ByVal intRecnum As Integer)
        intCurrentRecord = intRecnum
    End Sub

    ''' <summary>
    ''' End is reached once the zero-based cursor passes the last row: with intNumrec = 3, cursor
    ''' values 0 to 2 give False and 3 gives True; with intNumrec = 0 it is True straight after
    ''' MoveFirst.
    ''' </summary>
    Public Function isEOF() As Boolean
        If intCurrentRecord + 1 > intNumrec Then
            Return True
        Else
            Return False
        End If
    End Function

End Class
