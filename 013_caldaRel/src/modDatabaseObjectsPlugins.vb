' Keeps the global preset and database collections and turns a preset into an open connection. A
' preset is found either by collection key or by scanning for a matching dbName.
' PresetOpenDatabase picks a connection class from the preset's driver, copies the fields that
' driver uses, applies both timeouts and calls Open. Connection members are reached through late
' binding on an Object, so each class must expose the property names used here. Errors come back
' as False plus text in gDatabaseError, not as exceptions.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.Odbc

Module modDatabaseObjectsPlugins

    ' current Database object
    Friend gDatabase As New Collection
    Friend Enum DatabaseDriver As Integer

        ' not configured
        dbNotConfigured = 0

        ' odbc driver
        dbOdbc = 1

        ' SQL-Server native Driver
        dbSQLserver = 2

        ' oracle native driver
        dbOracle = 3

        ' Microsoft Oracle connector
        dbmsOracle = 4

        ' MS jet driver
        dbAccess = 5

        ' recordset
        dbRecordset = 6

        ' text file
        dbText = 7

        ' XML Data
        dbXML = 8

        ' mysql in odbc
        dbMYSQL = 9

        ' OLE DB
        dbOLEDB = 10

        ' Oracle Data Provider
        dbOracleODP = 11

        ' SharePoint OLE Db driver
        dbSharePointOLEDB = 12

    End Enum

    Friend gDatabasePresets As New Collection
    ''' <summary>
    ''' Set by PresetOpenDatabase from either the connection's error message or a caught exception.
    ''' It is left untouched on success, so it can still hold an older message.
    ''' </summary>
    Friend gDatabaseError As String = ""

    ''' <summary>
    ''' Matches text that begins with optional spaces and then select or exec in any case; tabs or
    ''' line breaks before the keyword do not count. DatabaseACCESS uses it to choose between a
    ''' reader and a non-query.
    ''' </summary>
    Friend Const _QUERYREG As String = "^([ ]*)(?i:select|exec)"


    Friend Function isValidDBpreset(ByVal strName As String) As Boolean
        Try
            Dim lPreset As String

            ' Indexing the Collection with a string looks up its key, not dbName, and throws when
            ' the key is absent; the Catch turns that into False. The late-bound dbName read only
            ' forces the lookup.
            lPreset = gDatabasePresets(strName).dbName
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Friend Function GetPresetDatabase(ByVal strName As String) As clsDBpreset
        Try
            ' Linear scan that compares dbName with =, so letter case follows the project's Option
            ' Compare setting. The first match wins if names repeat, and an empty collection
            ' yields Nothing.
            For Each lPreset As clsDBpreset In gDatabasePresets
                If lPreset.dbName = strName Then
                    Return lPreset
                End If
            Next lPreset
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    Friend Function PresetOpenDatabase(ByVal lPreset As clsDBpreset, ByRef lDatabase As clsDatabase) As Boolean

        Try
            ' lDatabase must not be Nothing. Recordset, text, XML and not-configured drivers
            ' create nothing, so dbCON keeps its earlier value; if that value is Nothing, the
            ' timeout assignment below throws and the Catch returns False.
            Select Case lPreset.dbDriver
                Case DatabaseDriver.dbOracleODP

                    lDatabase.dbCON = New DatabaseORACLE
                    lDatabase.dbCON.DataSource = lPreset.dbDB
                    lDatabase.dbCON.UserName = lPreset.dbUID
                    lDatabase.dbCON.Password = lPreset.dbPWD
                    Exit Select

                Case DatabaseDriver.dbMYSQL
                    lDatabase.dbCON = New DatabaseMYSQL
                    lDatabase.dbCON.Server = lPreset.dbServer
                    lDatabase.dbCON.UserName = lPreset.dbUID
                    lDatabase.dbCON.Password = lPreset.dbPWD
                    lDatabase.dbCON.Database = lPreset.dbDB
                    Exit Select

                Case DatabaseDriver.dbAccess

                    lDatabase.dbCON = New DatabaseACCESS
                    lDatabase.dbCON.Database = lPreset.dbMDB
                    Exit Select

                Case DatabaseDriver.dbRecordset

                    Exit Select

                Case DatabaseDriver.dbText
                    Exit Select

                Case DatabaseDriver.dbXML
                    Exit Select

                Case DatabaseDriver.dbmsOracle

                    lDatabase.dbCON = New DatabaseORACLEmicrosoft
                    lDatabase.dbCON.DataSource = lPreset.dbDB
                    lDatabase.dbCON.UserName = lPreset.dbUID
                    lDatabase.dbCON.Password = lPreset.dbPWD

                    Exit Select

                Case DatabaseDriver.dbOdbc

                    lDatabase.dbCON = New DatabaseODBC
                    lDatabase.dbCON.DataSource = lPreset.dbDSN
                    lDatabase.dbCON.UserName = lPreset.dbUID
                    lDatabase.dbCON.Password = lPreset.dbPWD
                    lDatabase.dbCON.Database = lPreset.dbDB
                    Exit Select

                Case DatabaseDriver.dbOLEDB

                    lDatabase.dbCON = New DatabaseOLEDB
                    lDatabase.dbCON.DataSource = lPreset.dbDSN
                    Exit Select

                Case DatabaseDriver.dbOracle

                    lDatabase.dbCON = New DatabaseORACLEoledb

                    lDatabase.dbCON.DataSource = lPreset.dbDB
                    lDatabase.dbCON.UserName = lPreset.dbUID
                    lDatabase.dbCON.Password = lPreset.dbPWD
                    lDatabase.dbCON.TrustedConnection = lPreset.dbTrustedConnection
                    Exit Select

                Case DatabaseDriver.dbSQLserver

                    lDatabase.dbCON = New DatabaseSQLSERVER
                    lDatabase.dbCON.Server = lPreset.dbServer
                    lDatabase.dbCON.UserName = lPreset.dbUID
                    lDatabase.dbCON.Password = lPreset.dbPWD
                    lDatabase.dbCON.Database = lPreset.dbDB
                    lDatabase.dbCON.UseLogonIdentity = lPreset.dbUseLogonIdentity
                    lDatabase.dbCON.PersistSecurityInfo = lPreset.dbPersistSecurityInfo
                    Exit Select

            End Select

            ' Both timeouts are set after the switch, so every connection class receives them
            ' before Open; a preset left at 0 passes 0 through unchanged.
            lDatabase.dbCON.ConnectionTimeout = lPreset.dbConnectionTimeout
            lDatabase.dbCON.QueryTimeout = lPreset.dbQueryTimeout


            If Not lDatabase.dbCON.Open() Then

                ' errorMessage resolves through late binding without regard to case, so it reads
                ' the ErrorMessage property on classes such as DatabaseACCESS.
                gDatabaseError = lDatabase.dbCON.errorMessage
                Return False

            End If

        Catch ex As Exception

            gDatabaseError = ex.Message
            Return False

        End Try

        Return True

    End Function


End Module
