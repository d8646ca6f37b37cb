' Keeps the shared database state: a collection of open databases, a collection of named
' connection presets, and the text of the last failure. GetPresetDatabase finds a preset by name
' and returns a copy whose fields have been run through CommandInterpreter. PresetOpenDatabase
' then uses such a preset to build the driver-specific connection object on a clsDatabase and open
' it. Any failure along that path is recorded in gDatabaseError and reported as Nothing or False,
' never as an exception.
Option Strict Off
Option Explicit On
Module modDatabaseObjects

    ''' <summary>
    ''' Holds the open database objects; created empty by the module constructor.
    ''' </summary>
    Friend gDatabase As Collection
    ''' <summary>
    ''' Holds clsDBpreset entries. isValidDBpreset looks them up by collection key, while
    ''' GetPresetDatabase searches them by dbName.
    ''' </summary>
    Friend gDatabasePresets As Collection
    ''' <summary>
    ''' Holds the message of the most recent failure in PresetOpenDatabase. A later failure
    ''' overwrites it, and a success does not clear it.
    ''' </summary>
    Friend gDatabaseError As String
    Friend gDatabasePrefix As String = "Database: "
    Friend gDatabaseShowInfoMessage As Boolean
    ''' <summary>
    ''' Matches text that starts with any number of spaces followed by "select" or "exec" in any
    ''' letter case, so "  SELECT x" and "Exec p" both match.
    ''' </summary>
    Friend Const __QUERYREG As String = "^([ ]*)(?i:select|exec)"
    ''' <summary>
    ''' dbNotConfigured is 0, and the rest count up by one in declaration order, so dbRecordset is 6
    ''' and dbSharePointOLEDB is 12.
    ''' </summary>
    Friend Enum DatabaseDriver
        dbNotConfigured = 0
        dbOdbc
        dbSQLserver
        dbOracle
        dbmsOracle
        dbAccess
        dbRecordset
        dbText ' text (without ODBC)
        dbXML
        dbMYSQL
        dbOLEDB
		dbOracleODP
        dbSharePointOLEDB
    End Enum
    ''' <summary>
    ''' A module's Sub New runs once, before any of its members is first used, so both collections
    ''' exist before any lookup.
    ''' </summary>
    Sub New()
        gDatabaseShowInfoMessage = True
        gDatabase = New Collection
        gDatabasePresets = New Collection
        gDatabaseError = ""
    End Sub
    ''' <summary>
    ''' Indexing a Collection with a string key that is absent throws, so the Catch turns a missing
    ''' key into False.
    ''' </summary>
    Friend Function isValidDBpreset(strName As String) As Boolean
        Try
            Dim p As clsDBpreset = gDatabasePresets(strName)
            Return True
        Catch
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns Nothing when no preset has this name, and also when any step throws, such as
    ''' Integer.Parse on text that is not a number.
    ''' </summary>
    Friend Function GetPresetDatabase(strName As String) As clsDBpreset
        Dim p As clsDBpreset

        Try
            For Each p In gDatabasePresets
                If p.dbName = strName Then
                    ' Works on a copy from here on so the stored preset keeps its unexpanded text.
                    p = p.Clone()
                    If Not IsNumeric(p.dbConnectionTimeout) Then
                        p.dbConnectionTimeout = Integer.Parse(CommandInterpreter(p.dbConnectionTimeout))
                    End If
                    If Not IsNumeric(p.dbQueryTimeout) Then
                        p.dbQueryTimeout = Integer.Parse(CommandInterpreter(p.dbQueryTimeout))
                    End If
                    ' Expanded values go into a copy, so the stored preset keeps its original
                    ' text for later calls.
                    p.dbServer = CommandInterpreter(p.dbServer)
                    p.dbDSN = CommandInterpreter(p.dbDSN)
                    p.dbMDB = CommandInterpreter(p.dbMDB)
                    p.dbUID = CommandInterpreter(p.dbUID)
                    p.dbPWD = CommandInterpreter(p.dbPWD)
                    p.dbDB = CommandInterpreter(p.dbDB)
                    Return p
                End If
            Next
        Catch : End Try
        Return Nothing
    End Function
    ''' <summary>
    ''' Strips every character that is not a letter, a digit or one of ! # $ - . @ _ and returns
    ''' what is left. For example, "my table" becomes "mytable". Passing Nothing makes Length throw,
    ''' and the Catch then returns Nothing.
    ''' </summary>
    Friend Function CheckFixSchemaName(strName As String) As String
        Dim grammar As String = "\!\#\$\-\.0123456789@ABCDEFGHIJKLMNOPQRSTUVWXYZ_"
        Dim p As Integer, t As Integer
        Dim c As Char, s As String
        Try
            s = strName
            p = 0
            t = s.Length
            Do While p < t
                c = s(p)
                ' Upper-casing the character before the lookup lets lower-case letters pass as
                ' well.
                If grammar.Contains(c.ToString.ToUpper) Then
                    p += 1
                    Continue Do
                End If
                ' remove invalid chars
                strName = strName.Replace(c, "")
                s = strName
                p = 0
                t = s.Length
            Loop
        Catch : End Try
        Return strName
    End Function
    ''' <summary>
    ''' lDatabase must already exist, because only its dbCON is replaced. Returns True only when
    ''' dbOPENDatabase succeeds. Otherwise gDatabaseError holds the reason.
    ''' </summary>
    Friend Function PresetOpenDatabase(lPreset As clsDBpreset, ByRef lDatabase As clsDatabase) As Boolean
        Try
            Select Case lPreset.dbDriver
                Case DatabaseDriver.dbMYSQL
                    lDatabase.dbCON = New DatabaseMYSQL
                    lDatabase.dbCON.dbServer = lPreset.dbServer
                    lDatabase.dbCON.dbUID = lPreset.dbUID
                    lDatabase.dbCON.dbPWD = lPreset.dbPWD
                    lDatabase.dbCON.dbDB = lPreset.dbDB

                Case DatabaseDriver.dbOLEDB
                    lDatabase.dbCON = New DatabaseOLEDB
                    lDatabase.dbCON.dbDB = lPreset.dbDB

                Case DatabaseDriver.dbOdbc
                    lDatabase.dbCON = New DatabaseODBC
                    lDatabase.dbCON.dbDSN = lPreset.dbDSN
                    lDatabase.dbCON.dbUID = lPreset.dbUID
                    lDatabase.dbCON.dbPWD = lPreset.dbPWD
                    lDatabase.dbCON.dbDB = lPreset.dbDB

                Case DatabaseDriver.dbSQLserver
                    lDatabase.dbCON = New DatabaseSQLSERVER
                    lDatabase.dbCON.dbServer = lPreset.dbServer
                    lDatabase.dbCON.dbUID = lPreset.dbUID
                    lDatabase.dbCON.dbPWD = lPreset.dbPWD
                    lDatabase.dbCON.dbDB = lPreset.dbDB
                    lDatabase.dbCON.dbUseLogonIdentity = lPreset.dbUseLogonIdentity
                    lDatabase.dbCON.dbPersistSecurityInfo = lPreset.dbPersistSecurityInfo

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

                Case DatabaseDriver.dbAccess
                    lDatabase.dbCON = New DatabaseACCESS
                    lDatabase.dbCON.dbMDB = lPreset.dbMDB

                Case DatabaseDriver.dbText
                    lDatabase.dbCON = New DatabaseTEXT
                    lDatabase.dbCON.dbDB = lPreset.dbDB
                    lDatabase.dbCON.dbMDB = lPreset.dbMDB

                Case DatabaseDriver.dbXML
                    lDatabase.dbCON = New DatabaseXML
                    lDatabase.dbCON.dbDB = lPreset.dbDB
                    lDatabase.dbCON.dbUseLogonIdentity = lPreset.dbUseLogonIdentity

                Case DatabaseDriver.dbSharePointOLEDB
                    lDatabase.dbCON = New DatabaseSHAREPOINT_OLEDB
                    lDatabase.dbCON.dbServer = lPreset.dbServer
                    lDatabase.dbCON.dbDB = lPreset.dbDB
                    lDatabase.dbCON.dbMDB = lPreset.dbMDB

                ' No new connection object is made here or for dbNotConfigured, so the lines below
                ' use whatever dbCON already holds. If dbCON is Nothing, the resulting exception
                ' ends in the Catch with False.
                Case DatabaseDriver.dbRecordset

            End Select
            ' The timeouts are copied for every driver, after the driver-specific fields.
            lDatabase.dbCON.dbConnectionTimeout = lPreset.dbConnectionTimeout
            lDatabase.dbCON.dbQueryTimeout = lPreset.dbQueryTimeout
            If Not lDatabase.dbCON.dbOPENDatabase Then
                gDatabaseError = lDatabase.dbCON.dbDatabaseERROR
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            gDatabaseError = ex.Message
            Return False
        End Try
    End Function

End Module
''' <summary>
''' Holds the settings of one named connection. GetPresetDatabase copies and expands an instance,
''' and PresetOpenDatabase reads the fields that matter for its dbDriver.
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
    ''' <summary>A copy of every field, so changes to it leave the stored preset as it is.</summary>
    Friend Function Clone() As clsDBpreset
        ' The copy is shallow. Because every field is a String, a Boolean, an Integer or an enum,
        ' assigning a field on the copy does not touch the original.
        Return DirectCast(MemberwiseClone(), clsDBpreset)
    End Function
End Class
