' Holds shared database state and turns a named preset into a connected database object.
' GetPresetDatabase finds a preset by dbName and passes its string fields through
' CommandInterpreter. PresetOpenDatabase then picks a connection class from dbDriver, copies the
' fields that driver uses, sets timeouts and connects. Every function here catches all exceptions
' instead of throwing, and PresetOpenDatabase leaves the failure reason in gDatabaseError.
Option Strict Off
Option Explicit On

Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports ExportDLL.clsExport
Imports ExportDLL.clsExport.ExportExtension
Imports System.Runtime.InteropServices
Imports QueryADataset.clsDBconnector
Module modDatabaseObjects
#Region "Database declarations"

    ''' <summary>
    ''' Matches text that starts with optional spaces and then select or exec in any case: "  SELECT
    ''' id FROM t" matches, while "update t" or a tab-indented select does not.
    ''' </summary>
    Friend Const __QUERYREG As String = "^([ ]*)(?i:select|exec)"

    ''' <summary>
    ''' Values count up from 0, so dbNotConfigured is the value of a preset whose dbDriver was never
    ''' set; PresetOpenDatabase has no case for it or for dbRecordset.
    ''' </summary>
    Friend Enum DatabaseDriver As Integer
        dbNotConfigured
        dbOdbc
        dbSQLserver
        dbOracle
        dbmsOracle
        dbAccess
        dbRecordset
        dbText
        dbXML
        dbMYSQL
        dbOLEDB
        dbOracleODP
        dbSharePointOLEDB
    End Enum
    Friend gDatabase As Collection = New Collection
    ''' <summary>
    ''' isValidDBpreset looks presets up by collection key, while GetPresetDatabase matches on
    ''' dbName, so both find the same preset only if it was added under its dbName.
    ''' </summary>
    Friend gDatabasePresets As Collection = New Collection
    Friend gDatabaseError As String = ""
    Friend gDatabasePrefix As String = "Database: "
    Friend gDatabaseShowInfoMessage As Boolean = True



    ''' <summary>
    ''' Any failure in the lookup becomes False, whether the key is missing or the item has no
    ''' dbName member; no preset fields are resolved here.
    ''' </summary>
    Friend Function isValidDBpreset(ByVal strName As String) As Boolean
        Try
            Dim dbTmp As String = gDatabasePresets(strName).dbName
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Returns the first preset whose dbName equals strName, or Nothing if none matches or any step
    ''' throws, such as Integer.Parse on text that is not a number.
    ''' </summary>
    Friend Function GetPresetDatabase(ByVal strName As String) As clsDBpreset

        Try
            For Each preset As clsDBpreset In gDatabasePresets
                If (preset.dbName = strName) Then
                    If Not IsNumeric(preset.dbConnectionTimeout) Then
                        preset.dbConnectionTimeout = Integer.Parse(CommandInterpreter(preset.dbConnectionTimeout))
                    End If
                    If Not IsNumeric(preset.dbQueryTimeout) Then
                        preset.dbQueryTimeout = Integer.Parse(CommandInterpreter(preset.dbQueryTimeout))
                    End If


                    ' The results are written back onto the stored object, so every caller shares
                    ' the resolved values and a later call passes them through CommandInterpreter
                    ' again.
                    preset.dbServer = CommandInterpreter(preset.dbServer)
                    preset.dbDSN = CommandInterpreter(preset.dbDSN)
                    preset.dbMDB = CommandInterpreter(preset.dbMDB)
                    preset.dbUID = CommandInterpreter(preset.dbUID)
                    preset.dbPWD = CommandInterpreter(preset.dbPWD)

                    preset.dbDB = CommandInterpreter(preset.dbDB)

                    Return preset
                End If
            Next
        Catch ex As Exception

        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Strips every character outside A–Z, 0–9, underscore and hyphen, comparing in upper case so
    ''' lower-case letters are kept; for example, "sales data.v2" becomes "salesdatav2". A null
    ''' input throws inside the Try, so Nothing is returned.
    ''' </summary>
    Friend Function CheckFixSchemaName(ByVal strName As String) As String
        Try
            Dim strValid As String = "QWERTYUIOPASDFGHJKLZXCVBNM0123456789_-"
            Dim cTmp As Char

            Dim strMod As String

            Dim i As Integer
            Dim ii As Integer
            strMod = strName

            i = 0
            ii = strMod.Length
            Do While i < ii
                cTmp = strMod.Chars(i)
                If Not strValid.Contains(cTmp.ToString.ToUpper) Then

                    ' Replace removes every copy of the character at once, and the scan then
                    ' restarts at 0 with the new length.
                    strName = strName.Replace(cTmp, "")
                    strMod = strName
                    i = 0
                    ii = strMod.Length
                Else

                    i = i + 1
                End If

            Loop

        Catch ex As Exception

        End Try

        Return strName
    End Function
    ''' <summary>
    ''' Creates the driver-specific connection object inside lDatabase, copies only the preset
    ''' fields that the driver's case uses, then calls dbConnect. Returns True on success, otherwise
    ''' False with gDatabaseError set.
    ''' </summary>
    Friend Function PresetOpenDatabase(ByVal lPreset As clsDBpreset, ByRef lDatabase As clsDatabase) As Boolean

        Try
            Select Case lPreset.dbDriver
                Case DatabaseDriver.dbmsOracle
                    lDatabase.dbCON = New DatabaseORACLEmicrosoft
                    lDatabase.dbCON.dbConstr = lPreset.dbDB
                    lDatabase.dbCON.dbUID = lPreset.dbUID
                    lDatabase.dbCON.dbPWD = lPreset.dbPWD
                Case DatabaseDriver.dbOLEDB
                    lDatabase.dbCON = New DatabaseOLEDB
                    lDatabase.dbCON.dbConstr = lPreset.dbDB
                Case DatabaseDriver.dbMYSQL
                    lDatabase.dbCON = New DatabaseMYSQL
                    lDatabase.dbCON.dbServer = lPreset.dbServer
                    lDatabase.dbCON.dbUID = lPreset.dbUID
                    lDatabase.dbCON.dbPWD = lPreset.dbPWD
                    lDatabase.dbCON.dbConstr = lPreset.dbDB
                Case DatabaseDriver.dbOdbc
                    lDatabase.dbCON = New DatabaseODBC
                    lDatabase.dbCON.dbDSN = lPreset.dbDSN
                    lDatabase.dbCON.dbUID = lPreset.dbUID
                    lDatabase.dbCON.dbPWD = lPreset.dbPWD
                    lDatabase.dbCON.dbConstr = lPreset.dbDB
                Case DatabaseDriver.dbSQLserver
                    lDatabase.dbCON = New DatabaseSQLSERVER
                    lDatabase.dbCON.dbServer = lPreset.dbServer
                    lDatabase.dbCON.dbUID = lPreset.dbUID
                    lDatabase.dbCON.dbPWD = lPreset.dbPWD
                    lDatabase.dbCON.dbConstr = lPreset.dbDB
                    lDatabase.dbCON.dbUseLogonIdentity = lPreset.dbUseLogonIdentity
                    lDatabase.dbCON.dbPersistSecurityInfo = lPreset.dbPersistSecurityInfo
                Case DatabaseDriver.dbOracleODP
                    lDatabase.dbCON = New DatabaseORACLE
                    lDatabase.dbCON.dbConstr = lPreset.dbDB
                    lDatabase.dbCON.dbUID = lPreset.dbUID
                    lDatabase.dbCON.dbPWD = lPreset.dbPWD
                Case DatabaseDriver.dbOracle
                    lDatabase.dbCON = New DatabaseORACLEoledb
                    lDatabase.dbCON.dbConstr = lPreset.dbDB
                    lDatabase.dbCON.dbUID = lPreset.dbUID
                    lDatabase.dbCON.dbPWD = lPreset.dbPWD
                    lDatabase.dbCON.dbTrustedConnection = lPreset.dbTrustedConnection
                Case DatabaseDriver.dbAccess
                    lDatabase.dbCON = New DatabaseACCESS
                    lDatabase.dbCON.dbConstr = lPreset.dbMDB
                Case DatabaseDriver.dbText
                    lDatabase.dbCON = New DatabaseTEXT
                    lDatabase.dbCON.dbConstr = lPreset.dbDB
                    ' This case and the SharePoint case both assign dbConstr twice, so dbMDB is
                    ' the value that remains.
                    lDatabase.dbCON.dbConstr = lPreset.dbMDB
                Case DatabaseDriver.dbXML
                    lDatabase.dbCON = New DatabaseXML
                    lDatabase.dbCON.dbConstr = lPreset.dbDB
                    lDatabase.dbCON.dbUseLogonIdentity = lPreset.dbUseLogonIdentity
                Case DatabaseDriver.dbSharePointOLEDB
                    lDatabase.dbCON = New DatabaseSHAREPOINT_OLEDB

                    lDatabase.dbCON.dbServer = lPreset.dbServer
                    lDatabase.dbCON.dbConstr = lPreset.dbDB
                    lDatabase.dbCON.dbConstr = lPreset.dbMDB


            End Select

            ' Runs for every driver after the Select; for an unhandled driver whose dbCON is
            ' Nothing, this line throws and the exception message becomes gDatabaseError.
            lDatabase.dbCON.dbConnectionTimeout = lPreset.dbConnectionTimeout
            lDatabase.dbCON.dbQueryTimeout = lPreset.dbQueryTimeout


            If Not lDatabase.dbCON.dbConnect Then
                gDatabaseError = lDatabase.dbCON.dbGetError
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            gDatabaseError = ex.Message
            Return False
        End Try


    End Function

#End Region

End Module
