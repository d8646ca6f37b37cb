' Reads and writes tracking groups and flows in the database named by the main preset. Each
' function follows the same sequence. It loads the configuration and checks the main preset. It
' then copies the preset's driver, name, description and timeouts into a new clsDatabase and opens
' it through PresetOpenDatabase. Next it runs one SQL statement built by string concatenation.
' Closing happens in a separate Try that discards errors. The readers hand back an empty string or
' an empty Collection when a step fails, the adder hands back a status string, and calls share
' nothing but the global reader gobjReader.
#Region "Import Directives"
Imports System.IO
Imports System.IO.Stream
Imports System.IO.Path
Imports System.Data
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32
Imports System.Math
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Security.Cryptography
#End Region

Partial Module modMain

#Region "Tracking section function"

    ''' <summary>
    ''' This function return description field values.
    ''' </summary>
    Friend Function TrackingGroupInfo(ByVal strGroup As String) As String
        ' Stays empty when the configuration, preset, connection or query fails, or when no group
        ' row has this name.
        TrackingGroupInfo = "" ' function return value
        Dim dbLocal As New clsDatabase

        Try
            If LoadConfiguration() Then
                If isValidDBpreset(gobjReader.PresetMain) Then

                    Dim objPreset As clsDBpreset = GetPresetDatabase(gobjReader.PresetMain) ' database preset file read
                    If objPreset IsNot Nothing Then
                        ' Settings are copied only when a preset object came back, but
                        ' PresetOpenDatabase is called either way.
                        dbLocal.dbDriver = objPreset.dbDriver
                        dbLocal.strHandle = objPreset.dbName
                        dbLocal.strDescription = objPreset.dbDescription
                        dbLocal.intConnectionTimeout = objPreset.dbConnectionTimeout
                        dbLocal.intQueryTimeout = objPreset.dbQueryTimeout
                    End If

                    If PresetOpenDatabase(objPreset, dbLocal) Then
                        ' Filters the base group select by exact group name; the name passes
                        ' through DR and is then wrapped in single quotes.
                        If dbLocal.dbCON.Query(cSelectGroups & " where " & cGroupNameField & " = '" & DR(strGroup) & "'") Then
                            ' Only the first matching row is used, and ReadDataset is called again
                            ' for each field. With information "Sales" and task name "Export" the
                            ' result is "Sales: Export".
                            If dbLocal.dbCON.ReadDataset().Tables.Item(0).Rows.Count > 0 Then

                                ' get form name
                                TrackingGroupInfo = dbLocal.dbCON.ReadDataset().Tables.Item(0).Rows.Item(0).Item(cInformationField) & ": "

                                ' get task name
                                TrackingGroupInfo &= dbLocal.dbCON.ReadDataset().Tables.Item(0).Rows.Item(0).Item(cTaskNameField)
                            End If
                        End If
                    End If

                End If
            End If


        Catch eErrorObject As Exception
            ' Errors are logged and not rethrown. A failure after the first assignment leaves the
            ' information part with its ": " as the result.
            LogMessage(TRACKING_INFORMATION_ERROR & eErrorObject.Message, LogMessageEnum.eError, False)
        End Try

        ' clean up
        Try
            ' Closing has its own Try, so a failure here is swallowed and cannot change the result
            ' already set.
            dbLocal.dbCON.Connection.Close()
        Catch e As Exception

        End Try
        dbLocal = Nothing
    End Function

    ''' <summary>
    ''' This function loads all groups from tracking used categories.
    ''' </summary>
    Friend Function TrackingLoadGroups() As Collection
        ' Handed back empty when a step before the query fails, so callers get an empty Collection
        ' and never Nothing.
        Dim objCollection As New Collection
        Dim dbLocal As New clsDatabase

        Try
            If LoadConfiguration() Then
                If isValidDBpreset(gobjReader.PresetMain) Then
                    Dim objPreset As clsDBpreset = GetPresetDatabase(gobjReader.PresetMain)
                    If objPreset IsNot Nothing Then
                        dbLocal.dbDriver = objPreset.dbDriver
                        dbLocal.strHandle = objPreset.dbName
                        dbLocal.strDescription = objPreset.dbDescription
                        dbLocal.intConnectionTimeout = objPreset.dbConnectionTimeout
                        dbLocal.intQueryTimeout = objPreset.dbQueryTimeout
                    End If

                    If PresetOpenDatabase(objPreset, dbLocal) Then
                        ' The inner join keeps only groups that have at least one flow. With no
                        ' DISTINCT, a group with three flows yields three rows and so three
                        ' identical names, ordered by group name.
                        If dbLocal.dbCON.Query("SELECT " & cGroupTable & ".* FROM " & cGroupTable & " INNER JOIN " & cFlowTable & " ON " & cFlowTable & "." & cGroupKeyField & " = " & cGroupTable & "." & cGroupKeyField & " order by " & cGroupNameField & " ASC") Then
                            For Each drRow As DataRow In dbLocal.dbCON.ReadDataset().Tables.Item(0).Rows
                                ' Concatenating with "" turns a DBNull name into an empty string;
                                ' items are added without keys, so repeated names are accepted.
                                objCollection.Add(drRow.Item(cGroupNameField) & "", , , )
                            Next
                            ' A successful query returns here even when it matched no rows.
                            Return objCollection
                        End If
                    End If
                End If
            End If

        Catch eErrorObject As Exception
            ' Uses the same message constant as TrackingLoadFlows, so the log text alone does not
            ' tell the two loaders apart.
            LogMessage(TRACKING_EVENTS_ERROR & eErrorObject.Message, LogMessageEnum.eError, False)
        End Try

        Try
            dbLocal.dbCON.Connection.Close()
        Catch e As Exception
        End Try

        dbLocal = Nothing
        ' Reached after a failed step or an exception, returning whatever was added before it,
        ' possibly nothing.
        Return objCollection

    End Function

    ''' <summary>
    ''' Function load flows included in tracking group.
    ''' </summary>
    ''' <param name="strGroup">
    ''' String value with group name.
    ''' </param>
    ''' <returns>
    ''' A collection object with values.
    ''' </returns>
    Friend Function TrackingLoadFlows(ByVal strGroup As String) As Collection

        Dim objCollection As New Collection

        Dim objPreset As clsDBpreset
        Dim dbLocal As New clsDatabase

        Try
            If LoadConfiguration() Then
                If isValidDBpreset(gobjReader.PresetMain) Then
                    objPreset = GetPresetDatabase(gobjReader.PresetMain)
                    If objPreset IsNot Nothing Then
                        dbLocal.dbDriver = objPreset.dbDriver
                        dbLocal.strHandle = objPreset.dbName
                        dbLocal.strDescription = objPreset.dbDescription
                        dbLocal.intConnectionTimeout = objPreset.dbConnectionTimeout
                        dbLocal.intQueryTimeout = objPreset.dbQueryTimeout
                    End If

                    If PresetOpenDatabase(objPreset, dbLocal) Then
                        ' Joins each flow to its group and keeps those whose group name equals
                        ' strGroup, ordered by flow name; an unknown group gives an empty
                        ' collection.
                        If dbLocal.dbCON.Query("SELECT " & cFlowNameField & " FROM " & cFlowTable & " INNER JOIN " & cGroupTable & " ON " & cGroupTable & "." & cGroupKeyField & " = " & cFlowTable & "." & cGroupKeyField & " WHERE " & cGroupNameField & " = '" & DR(strGroup) & "' order by " & cFlowNameField & " ASC") Then
                            For Each drRow As DataRow In dbLocal.dbCON.ReadDataset().Tables.Item(0).Rows
                                ' Each flow name becomes one unkeyed item in query order, so index
                                ' 1 holds the alphabetically first flow.
                                objCollection.Add(drRow.Item(cFlowNameField) & "", , , )
                            Next
                            Return objCollection
                        End If
                    End If
                End If
            End If


        Catch eErrorObject As Exception
            ' Errors are logged and not rethrown; the caller receives the items added before the
            ' failure.
            LogMessage(TRACKING_EVENTS_ERROR & eErrorObject.Message, LogMessageEnum.eError, False)
        End Try

        Try
            ' Any exception from closing is discarded so it cannot replace the collection being
            ' returned.
            dbLocal.dbCON.Connection.Close()
        Catch e As Exception

        End Try

        dbLocal = Nothing
        Return objCollection

    End Function

    ''' <summary>
    ''' Add flow to tracking.
    ''' </summary>
    Friend Function TrackingFlowAdd(ByVal strGroup As String, ByVal strFlowName As String, ByVal strFlowDescription As String, ByVal iSteps As Integer, ByVal bEnabled As Boolean, ByVal bDeleteJobs As Boolean) As String

        ' Returns cFlowAddOK on success, the driver's last error on a failed insert,
        ' INVALID_CONFIGURATION for a bad preset, or the exception message. It stays empty if
        ' configuration does not load or the database does not open.
        TrackingFlowAdd = "" ' function return value
        Dim strQuery As String

        Dim dbLocal As New clsDatabase

        Try
            If LoadConfiguration() Then
                If isValidDBpreset(gobjReader.PresetMain) Then

                    Dim objPreset As clsDBpreset = Nothing ' database preset file read

                    objPreset = GetPresetDatabase(gobjReader.PresetMain)
                    If objPreset IsNot Nothing Then
                        dbLocal.dbDriver = objPreset.dbDriver
                        dbLocal.strHandle = objPreset.dbName
                        dbLocal.strDescription = objPreset.dbDescription
                        dbLocal.intConnectionTimeout = objPreset.dbConnectionTimeout
                        dbLocal.intQueryTimeout = objPreset.dbQueryTimeout
                    End If

                    If PresetOpenDatabase(objPreset, dbLocal) Then

                        ' define query
                        strQuery = cInsertFlowHead
                        ' The enabled flag and then the delete-jobs flag each choose one of two
                        ' fixed fragments, appended in that order after cInsertFlowHead and before
                        ' the value list.
                        If bEnabled Then
                            strQuery &= cFlowEnabled
                        Else
                            strQuery &= cFlowDisabled
                        End If
                        If bDeleteJobs Then
                            strQuery &= cFlowDeleteJobs
                        Else
                            strQuery &= cFlowKeepJobs
                        End If
                        ' Values follow in the order name, description, group, steps. Steps is
                        ' quoted as text too, so iSteps = 5 ends the statement with '5').
                        strQuery &= "'" & DR(strFlowName) & "', '" & DR(strFlowDescription) & "', '" & DR(strGroup) & "', '" & iSteps.ToString & "')"

                        ' insert 
                        If dbLocal.dbCON.Query(strQuery) Then
                            TrackingFlowAdd = cFlowAddOK
                        Else
                            ' A failed insert reports the driver's message instead of raising, so
                            ' callers must compare the result with cFlowAddOK to detect success.
                            TrackingFlowAdd = dbLocal.dbCON.ErrorMessage
                        End If
                    End If

                Else
                    TrackingFlowAdd = INVALID_CONFIGURATION
                End If
            End If


        Catch eErrorObject As Exception
            LogMessage(ADD_FLOW_ERROR & eErrorObject.Message, LogMessageEnum.eError, False)
            ' The message is both logged and returned, so the caller sees the same text as the log
            ' entry without its prefix.
            TrackingFlowAdd = eErrorObject.Message
        End Try

        ' close database
        Try
            ' Any close error is discarded so it cannot overwrite the status string already
            ' chosen.
            dbLocal.dbCON.Connection.Close()
        Catch e As Exception
        End Try
        dbLocal = Nothing

    End Function

#End Region

End Module
