Option Explicit On 
Imports System
Imports System.Data.Common
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Data.SqlDbType

Module modDatabaseObjectsPlugins

    ''' <summary>
    ''' dbRecordset has no case in PresetOpenDatabase, so dbCON stays Nothing, the timeout
    ''' assignment raises an error, and the call returns False with Err.Description.
    ''' </summary>
    Enum DatabaseDriver
        dbOdbc = 1
        dbSQLserver = 2
        dbOracle = 3
        dbmsOracle = 4
        dbAccess = 5
        dbRecordset = 6
    End Enum

    '#region new dbDatabasePreset object
    Friend gDatabase As New Collection      'Used to store open databases
    ''' <summary>
    ''' isValidDBpreset looks presets up by collection key, while GetPresetDatabase matches on
    ''' dbName, so the two agree only when each preset is added with its dbName as key.
    ''' </summary>
    Friend gDatabasePresets As New Collection    'Used to store all presets from file
    ''' <summary>
    ''' Receives the error text of the last failed PresetOpenDatabase.
    ''' </summary>
    Friend gDatabaseError As String = ""
    ''' <summary>
    ''' A missing key makes the lookup raise an error, which turns into False.
    ''' </summary>
    Friend Function isValidDBpreset(ByVal strName As String) As Boolean
        On Error GoTo errorHandler
        Dim tmpString As String
        tmpString = gDatabasePresets(strName).dbName

        Return True

errorHandler:
        Return False
    End Function
    ''' <summary>
    ''' Scans all presets and returns the first whose dbName equals strName, or Nothing.
    ''' </summary>
    Friend Function GetPresetDatabase(ByVal strName As String) As clsDBpreset
        For Each tmpPreset As clsDBpreset In gDatabasePresets
            If tmpPreset.dbName = strName Then
                Return tmpPreset
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Creates the wrapper for the preset's driver in lDatabase.dbCON and copies the matching
    ''' fields through late-bound calls. It then applies the timeouts and opens the connection,
    ''' returning False with gDatabaseError set on any failure.
    ''' </summary>
    Friend Function PresetOpenDatabase(ByVal lPreset As clsDBpreset, ByRef lDatabase As clsDatabase) As Boolean
        On Error GoTo errorHandler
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

            ' Both Oracle drivers take dbDB as their data source; only the OLE DB variant also
            ' receives TrustedConnection.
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

        ' Applied for every driver before Open, so that Open uses them.
        lDatabase.dbCON.ConnectionTimeout = lPreset.dbConnectionTimeout
        lDatabase.dbCON.QueryTimeout = lPreset.dbQueryTimeout

        ' The wrapper's own ErrorMessage is copied so that callers only need to check
        ' gDatabaseError.
        If Not lDatabase.dbCON.Open Then
            gDatabaseError = lDatabase.dbCON.ErrorMessage
            Return False
        End If

        Return True

' Catches late-binding and creation errors, including a Nothing lDatabase.
errorHandler:
        gDatabaseError = Err.Description
        Return False
    End Function

    '#end region
End Module
