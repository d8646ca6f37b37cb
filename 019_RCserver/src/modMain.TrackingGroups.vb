Option Strict Off
Option Explicit On

Imports System
Imports System.IO.File
Imports System.Xml.XPath
Imports System.Net.Mail
Imports System.Security.AccessControl
Imports System.Timers
Imports MySql.Data.MySqlClient
Imports QueryADataset
Imports IRCinterface.clsIRCinterface
Imports Microsoft.Win32
Imports Microsoft.Win32.Registry
Imports RCserver.modFileIO_VB6.mdlFileIO
Partial Module modMain

    Function RecreateTrackingTables() As String
        Dim dbPreset As clsDBpreset
        Dim db As clsDatabase
        RecreateTrackingTables = ""
        db = New clsDatabase
        Try
            '--- this is safe ---
            If LoadConfiguration() Then
                If isValidDBpreset(TRACKING_DATABASE) Then
                    dbPreset = modDatabaseObjects.GetPresetDatabase(TRACKING_DATABASE)
                    If Not (dbPreset Is Nothing) Then
                        With db
                            .dbDriver = dbPreset.dbDriver
                            .strHandle = dbPreset.dbName
                            .strDescription = dbPreset.dbDescription
                            .intConnectionTimeout = dbPreset.dbConnectionTimeout
                            .intQueryTimeout = dbPreset.dbQueryTimeout
                        End With
                    End If
                    '--- hide preset open errors ---
                    If modDatabaseObjects.PresetOpenDatabase(dbPreset, db) Then
                        With db
                            .dbCON.Query("DROP TABLE IF EXISTS `aircraft`;")
                            .dbCON.Query("DROP TABLE IF EXISTS `aircraftdef`;")
                            .dbCON.Query("DROP TABLE IF EXISTS `aircraftextent`;")
                            .dbCON.Query("DROP TABLE IF EXISTS `groupdef`;")
                            .dbCON.Query("DROP TABLE IF EXISTS `oldaircraft`;")
                            .dbCON.Query("DROP TABLE IF EXISTS `oldaircraftdef`;")
                            .dbCON.Query("DROP TABLE IF EXISTS `oldaircraftextent`;")
                            .dbCON.Query("DROP TABLE IF EXISTS `oldgroupdef`;")
                            .dbCON.Query("DROP TABLE IF EXISTS `trackingversion`;")
                            .dbCON.Connection.Close()
                        End With
                        RecreateTrackingTables = TestTrackingDatabase()
                    End If
                Else
                    RecreateTrackingTables = TRACKING_DATABASE & " preset missing"
                End If
            Else
                RecreateTrackingTables = "configuration not found"
            End If
        Catch ex As Exception
            LogMessage("RecreateTrackingTables() " & ex.Message, LogMessageEnum.eError, False)
            RecreateTrackingTables = ex.Message
        End Try
        Try
            db.dbCON.Connection.Close()
        Catch ex As Exception
        End Try
        db = Nothing
    End Function

    Function TrackingGroupAdd(ByVal strGroup As String, ByVal strDescription As String) As String
        Dim dbPreset As clsDBpreset
        Dim db As clsDatabase
        TrackingGroupAdd = ""
        db = New clsDatabase
        Try
            If LoadConfiguration() Then
                If isValidDBpreset(TRACKING_DATABASE) Then
                    dbPreset = GetPresetDatabase(TRACKING_DATABASE)
                    If Not (dbPreset Is Nothing) Then
                        With db
                            .dbDriver = dbPreset.dbDriver
                            .strHandle = dbPreset.dbName
                            .strDescription = dbPreset.dbDescription
                            .intConnectionTimeout = dbPreset.dbConnectionTimeout
                            .intQueryTimeout = dbPreset.dbQueryTimeout
                        End With
                    End If
                    If PresetOpenDatabase(dbPreset, db) Then
                        '--- add the group definition now ---
                        If Not db.dbCON.Query("INSERT INTO groupdef SET " & _
                        "groupName = " & DR(strGroup) & "," & _
                        "description = " & DR(strDescription) & "," & _
                        "timestamp = Now();") Then
                            TrackingGroupAdd = CStr(db.dbCON.ErrorMessage)
                        Else
                            TrackingGroupAdd = GLOBALS_OK
                        End If
                    End If
                Else
                    TrackingGroupAdd = "missing database preset " & TRACKING_DATABASE
                End If
            End If
        Catch ex As Exception
            LogMessage("TrackingGroupAdd() " & ex.Message, LogMessageEnum.eError, False)
            TrackingGroupAdd = ex.Message
        End Try
        Try
            db.dbCON.Connection.Close()
        Catch ex As Exception
        End Try
        db = Nothing
    End Function

    Function TrackingGroupEdit(ByVal strGroup As String, ByVal strNewName As String, ByVal strDescription As String) As String
        Dim dbPreset As clsDBpreset
        Dim db As clsDatabase
        TrackingGroupEdit = ""
        db = New clsDatabase
        Try
            If LoadConfiguration() Then
                If isValidDBpreset(TRACKING_DATABASE) Then
                    dbPreset = modDatabaseObjects.GetPresetDatabase(TRACKING_DATABASE)
                    If Not (dbPreset Is Nothing) Then
                        With db
                            .dbDriver = dbPreset.dbDriver
                            .strHandle = dbPreset.dbName
                            .strDescription = dbPreset.dbDescription
                            .intConnectionTimeout = dbPreset.dbConnectionTimeout
                            .intQueryTimeout = dbPreset.dbQueryTimeout
                        End With
                    End If
                    If PresetOpenDatabase(dbPreset, db) Then
                        '--- update the group definition now ---
                        If db.dbCON.Query("UPDATE groupdef SET " & _
                                    "groupName = " & DR(strNewName) & "," & _
                                    "description = " & DR(strDescription) & " " & _
                                    "WHERE groupName=" & DR(strGroup) & ";") AndAlso _
                        db.dbCON.Query("UPDATE aircraftdef SET " & _
                            "groupName = " & DR(strNewName) & " " & _
                            "WHERE groupName = " & DR(strGroup) & ";") AndAlso _
                        db.dbCON.Query("UPDATE oldaircraftdef SET " & _
                            "groupName = " & DR(strNewName) & " " & _
                            "WHERE groupName = " & DR(strGroup) & ";") Then
                            TrackingGroupEdit = GLOBALS_OK ' success
                        Else
                            TrackingGroupEdit = CStr(db.dbCON.ErrorMessage)
                        End If
                    End If
                Else
                    TrackingGroupEdit = "missing database preset " & TRACKING_DATABASE
                End If
            End If
        Catch ex As Exception
            LogMessage("TrackingGroupEdit() " & ex.Message, LogMessageEnum.eError, False)
            TrackingGroupEdit = ex.Message
        End Try
        Try
            db.dbCON.Connection.Close()
        Catch ex As Exception
        End Try
        db = Nothing
    End Function

    Function TrackingGroupRemove(ByVal strGroup As String) As String
        Dim dbPreset As clsDBpreset
        Dim db As clsDatabase
        TrackingGroupRemove = ""
        db = New clsDatabase
        Try
            If LoadConfiguration() Then
                If isValidDBpreset(TRACKING_DATABASE) Then
                    dbPreset = modDatabaseObjects.GetPresetDatabase(TRACKING_DATABASE)
                    If Not (dbPreset Is Nothing) Then
                        With db
                            .dbDriver = dbPreset.dbDriver
                            .strHandle = dbPreset.dbName
                            .strDescription = dbPreset.dbDescription
                            .intConnectionTimeout = dbPreset.dbConnectionTimeout
                            .intQueryTimeout = dbPreset.dbQueryTimeout
                        End With
                    End If
                    If PresetOpenDatabase(dbPreset, db) Then
                        '--- remove data now ---
                        If db.dbCON.Query("DELETE FROM groupdef WHERE " & _
                                "groupName = " & DR(strGroup) & ";") AndAlso _
                        db.dbCON.Query("DELETE FROM aircraftdef WHERE " & _
                                "groupName = " & DR(strGroup) & ";") AndAlso _
                        db.dbCON.Query("DELETE FROM oldaircraftdef WHERE " & _
                                "groupName = " & DR(strGroup) & ";") Then
                            TrackingGroupRemove = NO_ERRORS
                        Else
                            TrackingGroupRemove = CStr(db.dbCON.ErrorMessage)
                        End If
                    End If
                Else
                    TrackingGroupRemove = MISSING_DATABASE_PRESET
                End If
            End If
        Catch ex As Exception
            LogMessage("TrackingGroupRemove() " & ex.Message, LogMessageEnum.eError, False)
            TrackingGroupRemove = ex.Message
        End Try
        Try
            db.dbCON.Connection.Close()
        Catch ex As Exception
        End Try
        db = Nothing
    End Function


End Module
