' Tests a database connection described by a delimited string and returns a text report of timings
' or errors. TestDatabase splits the string and fills a clsDBpreset according to the driver tag in
' the first field. It copies the driver and timeouts onto a new clsDatabase and opens it with
' PresetOpenDatabase. For non-text databases it then reads the Tables, Views, Procedures and
' Columns schemas in that order, appending each timing (formatted by GetDuration from the
' connection's LastDuration) or gDatabaseError to the report. The connection is closed at the end
' whatever happened.
Imports RCAdmin.modDatabaseObjects
Imports DBAccessManager

Partial Module modMain

    ''' <summary>
    ''' Returns an empty string when the driver tag is unknown or when parsing or connecting throws;
    ''' in the thrown case the message goes only to the log.
    ''' </summary>
    Friend Function TestDatabase(ByVal strSessionID As String, ByVal strDBinfo As String, ByVal isTextDB As Boolean) As String

        Dim aDB As clsDatabase
        Dim oDBPreset As clsDBpreset

        TestDatabase = ""

        oDBPreset = New clsDBpreset
        aDB = New clsDatabase

        Try
            '   first, parse info string
            Dim dbFields As String()
            ' Field positions depend on the driver tag. For example, a SQL Server string must
            ' split into seven fields: tag, server, user, password, database, and two Boolean
            ' texts such as "True" and "False". Too few fields or a non-Boolean text throws, which
            ' lands in the Catch below.
            dbFields = Split(strDBinfo, sSPLIT_SEPARATOR, -1, CompareMethod.Text)

            Select Case dbFields(0)
                Case gstrODBC
                    oDBPreset.dbDriver = DatabaseDriver.dbOdbc
                    oDBPreset.dbDSN = dbFields(1)
                    oDBPreset.dbUID = dbFields(2)
                    oDBPreset.dbPWD = dbFields(3)
                    oDBPreset.dbDB = dbFields(4)
                Case gstrOLEDB
                    oDBPreset.dbDriver = DatabaseDriver.dbOLEDB
                    oDBPreset.dbDB = dbFields(1)
                Case gstrSQLSERVER
                    oDBPreset.dbDriver = DatabaseDriver.dbSQLserver
                    oDBPreset.dbServer = dbFields(1)
                    oDBPreset.dbUID = dbFields(2)
                    oDBPreset.dbPWD = dbFields(3)
                    oDBPreset.dbDB = dbFields(4)
                    oDBPreset.dbUseLogonIdentity = CBool(dbFields(5))
                    oDBPreset.dbPersistSecurityInfo = CBool(dbFields(6))
                Case gstrORACLE
                    oDBPreset.dbDriver = DatabaseDriver.dbOracle
                    oDBPreset.dbDB = dbFields(1)
                    oDBPreset.dbUID = dbFields(2)
                    oDBPreset.dbPWD = dbFields(3)
                    oDBPreset.dbTrustedConnection = CBool(dbFields(4))
                Case gstrORACLE_ODP
                    oDBPreset.dbDriver = DatabaseDriver.dbOracleODP
                    oDBPreset.dbDB = dbFields(1)
                    oDBPreset.dbUID = dbFields(2)
                    oDBPreset.dbPWD = dbFields(3)
                Case gstrMSORACLE
                    oDBPreset.dbDriver = DatabaseDriver.dbmsOracle
                    oDBPreset.dbDB = dbFields(1)
                    oDBPreset.dbUID = dbFields(2)
                    oDBPreset.dbPWD = dbFields(3)
                    oDBPreset.dbTrustedConnection = CBool(dbFields(4))
                Case gstrMYSQL
                    oDBPreset.dbDriver = DatabaseDriver.dbMYSQL
                    oDBPreset.dbServer = dbFields(1)
                    oDBPreset.dbUID = dbFields(2)
                    oDBPreset.dbPWD = dbFields(3)
                    oDBPreset.dbDB = dbFields(4)
                Case gstrACCESS
                    oDBPreset.dbDriver = DatabaseDriver.dbAccess
                    oDBPreset.dbMDB = dbFields(1)
                Case gstrTEXT
                    oDBPreset.dbDriver = DatabaseDriver.dbText
                    oDBPreset.dbDB = dbFields(1)
                    oDBPreset.dbMDB = dbFields(2)
                Case gstrXML
                    oDBPreset.dbDriver = DatabaseDriver.dbXML
                    oDBPreset.dbDB = dbFields(1)
                Case gstrSHAREPOINT
                    oDBPreset.dbDriver = DatabaseDriver.dbSharePointOLEDB
                    oDBPreset.dbServer = dbFields(1)
                    oDBPreset.dbDB = dbFields(2)
                    oDBPreset.dbMDB = dbFields(3)
                ' An unknown tag clears the preset so the block below is skipped and the function
                ' returns "".
                Case Else
                    oDBPreset = Nothing
            End Select
            If Not oDBPreset Is Nothing Then
                aDB.dbDriver = oDBPreset.dbDriver
                aDB.strHandle = "Test Connection"
                ' The parsing above never sets timeouts, so these are whatever values the new
                ' preset holds.
                aDB.intConnectionTimeout = oDBPreset.dbConnectionTimeout
                aDB.intQueryTimeout = oDBPreset.dbQueryTimeout
                If PresetOpenDatabase(oDBPreset, aDB) Then
                    '   Database is OK
                    TestDatabase = vbCrLf & "Connection Time: " & GetDuration(aDB.dbCON.LastDuration) & vbCrLf
                    If Not isTextDB Then
                        '   open database schema for DBdriver
                        GetDBschema(aDB.dbCON, "Tables")
                        If GetDBschema(aDB.dbCON, "Views") Then
                            ' LastDuration is read right after each call, so each line reflects
                            ' only the most recent schema request.
                            TestDatabase &= vbCrLf & "Schema Time: " & GetDuration(aDB.dbCON.LastDuration) & vbCrLf
                            If GetDBschema(aDB.dbCON, "Procedures") Then
                                TestDatabase &= vbCrLf & "Procedures Time: " & GetDuration(aDB.dbCON.LastDuration) & vbCrLf
                            Else
                                TestDatabase &= vbCrLf & "Procedures Err:" & gDatabaseError & vbCrLf
                            End If
                            If GetDBschema(aDB.dbCON, "Columns") Then
                                TestDatabase &= vbCrLf & "Columns Time: " & GetDuration(aDB.dbCON.LastDuration) & vbCrLf
                            Else
                                TestDatabase &= vbCrLf & "Columns Err:" & gDatabaseError & vbCrLf
                            End If
                        Else
                            TestDatabase &= vbCrLf & "Schema Err:" & gDatabaseError & vbCrLf
                        End If
                    End If
                Else
                    ' A failed connect also overwrites the report, so only this error line is
                    ' returned.
                    TestDatabase = vbCrLf & "Connect Err:" & gDatabaseError & vbCrLf
                End If
            End If
        Catch ex As Exception
            LogMessage("ERROR in TestDatabase(): " & ex.Message, LogMessageEnum.eError, False)
        End Try
        ' Closing sits in its own Try with an empty Catch, so a connection that never opened, or a
        ' missing dbCON, cannot raise an exception past this function.
        Try
            aDB.dbCON.Connection.Close()
        Catch ex As Exception
        Finally
            oDBPreset = Nothing
            aDB = Nothing
        End Try

    End Function

    '   get connection time from the driver's last duration (ms)
    Private Function GetDuration(ByVal iDuration As Integer) As String
        ' For example, 0 gives "connection aborted" and 3 gives "3 ms".
        If iDuration < 1 Then
            ' Any value below 1, including negatives, returns this text instead of a time.
            Return "connection aborted"
        Else
            Return iDuration.ToString & " ms"
        End If
    End Function


End Module
