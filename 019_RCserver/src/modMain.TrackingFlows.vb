Imports System.data.SqlClient

Partial Module modMain

    Friend Function TrackingFlowRemove(ByVal strGroup As String, ByVal strFlow As String) As String

        Dim clsDataFlow As clsDatabase
        Dim strMessage As String
        Dim rsTracking As QueryADataset.iQuery

        '------- Parameter: Tracking Database -------------
        Dim dbTrackpreset As clsDBpreset

        '--------------------------------------------------

        clsDataFlow = New clsDatabase
        strMessage = ""

        Try

            If LoadConfiguration() = False Then Exit Try

            '------- Open Database -------------
            If isValidDBpreset(TRACKING_DATABASE) Then
                dbTrackpreset = GetPresetDatabase(TRACKING_DATABASE)
                If Not dbTrackpreset Is Nothing Then
                    clsDataFlow.dbDriver = dbTrackpreset.dbDriver
                    clsDataFlow.strHandle = dbTrackpreset.dbName

                    clsDataFlow.strDescription = dbTrackpreset.dbDescription
                    clsDataFlow.intConnectionTimeout = dbTrackpreset.dbConnectionTimeout
                    clsDataFlow.intQueryTimeout = dbTrackpreset.dbQueryTimeout
                End If
                If Not PresetOpenDatabase(dbTrackpreset, clsDataFlow) Then Exit Try

                '-------- Deletes a flow (Flow definition and statistic table ) --------
                clsDataFlow.dbCON.Query("DROP TABLE IF EXISTS " & _
                                "RCSTAT_" & DR(strGroup) & "_" & DR(strFlow) & " ")
                clsDataFlow.dbCON.Query("DELETE FROM RCCONF_TRACKFLOWS WHERE GROUPNAME = " & _
                               DR(strGroup) & " AND FLOWNAME = " & DR(strFlow) & " ")
                '------- Done Remove Tracking flow -------------

                strMessage = ("Tracking flow removed")

            Else
                strMessage = ("No database preset with name " & TRACKING_DATABASE & " defined. Please define one first.")
            End If

        Catch ex As Exception
            Call LogMessage("Error in Remove Tracking Flow: " & ex.Message, LogMessageEnum.eError, False)
            strMessage = ex.Message
        End Try

        Try
            clsDataFlow.dbCON.Connection.Close()
        Catch exx As Exception

        End Try

        clsDataFlow = Nothing

        Return (strMessage)
    End Function

    Friend Function TrackingFlowEdit(ByVal strGroup As String, ByVal strFlowName As String, ByVal strNewName As String, _
                                        ByVal strFlowDescription As String, _
                                        ByVal iSteps As Integer, _
                                        ByVal bEnabled As Boolean, _
                                        ByVal bDeleteJobs As Boolean) As String

        Dim clsDataFlow As clsDatabase
        Dim strMessage As String, rs As clsMarshaller

        '------- Parameter: Tracking Database -------------
        Dim dbTrackpreset As clsDBpreset

        Dim pTmp As String
        '--------------------------------------------------

        clsDataFlow = New clsDatabase
        strMessage = ""


        Try

            If LoadConfiguration() = False Then Exit Try

            '------- Open Database -------------
            If isValidDBpreset(TRACKING_DATABASE) Then
                dbTrackpreset = GetPresetDatabase(TRACKING_DATABASE)
                If Not dbTrackpreset Is Nothing Then
                    clsDataFlow.dbDriver = dbTrackpreset.dbDriver
                    clsDataFlow.strHandle = dbTrackpreset.dbName

                    clsDataFlow.strDescription = dbTrackpreset.dbDescription
                    clsDataFlow.intConnectionTimeout = dbTrackpreset.dbConnectionTimeout
                    clsDataFlow.intQueryTimeout = dbTrackpreset.dbQueryTimeout
                End If
                If Not PresetOpenDatabase(dbTrackpreset, clsDataFlow) Then Exit Try

                '-------- Updates an existing flow --------
                pTmp = "UPDATE RCCONF_TRACKFLOWS SET FLOWNAME = " & _
                  DR(strNewName) & " , FLOWDESCRIPTION = " & _
                  DR(strFlowDescription) & " , STEPS = " & _
                   iSteps.ToString & _
                                  " , ENABLED = "
                If bEnabled Then
                    pTmp = pTmp & "1"
                Else
                    pTmp = pTmp & "0"
                End If

                If bDeleteJobs = True Then
                    pTmp = pTmp & " , LASTDELETED = NULL"
                Else
                    pTmp = pTmp & ""
                End If

                pTmp = pTmp & " WHERE " & _
                 "FLOWNAME = " & DR(strFlowName) & _
                 " AND " & _
                    "GROUPNAME = " & DR(strGroup) & " "

                If clsDataFlow.dbCON.Query(pTmp) Then
                    strMessage = "Tracking flow modified"
                Else
                    strMessage = clsDataFlow.dbCON.ErrorMessage
                End If
                '------- Done Edit Tracking flow -------------

            Else
                strMessage = "No database preset with name " & TRACKING_DATABASE & " defined. Please define one first."
            End If

        Catch ex As Exception
            Call LogMessage("Error in Edit Tracking Flow: " & ex.Message, LogMessageEnum.eError, False)
            strMessage = ex.Message
        End Try

        Try
            clsDataFlow.dbCON.Connection.Close()
        Catch exx As Exception

        End Try

        clsDataFlow = Nothing

        Return (strMessage)
    End Function

    Friend Function TrackingFlowInfo(ByVal strGroup As String, ByVal strFlow As String) As String

        Dim clsDataFlow As clsDatabase
        Dim strMessage As String
        Dim rsTracking As QueryADataset.iQuery, iSteps As Integer = 0

        '------- Parameter: Tracking Database -------------
        Dim dbTrackpreset As clsDBpreset

        '--------------------------------------------------
        strMessage = ""

        clsDataFlow = New clsDatabase

        Try

            If LoadConfiguration() = False Then Exit Try

            '------- Open Database -------------
            If isValidDBpreset(TRACKING_DATABASE) = False Then Exit Try

            dbTrackpreset = GetPresetDatabase(TRACKING_DATABASE)
            If Not dbTrackpreset Is Nothing Then
                clsDataFlow.dbDriver = dbTrackpreset.dbDriver
                clsDataFlow.strHandle = dbTrackpreset.dbName

                clsDataFlow.strDescription = dbTrackpreset.dbDescription
                clsDataFlow.intConnectionTimeout = dbTrackpreset.dbConnectionTimeout
                clsDataFlow.intQueryTimeout = dbTrackpreset.dbQueryTimeout
            End If
            If Not PresetOpenDatabase(dbTrackpreset, clsDataFlow) Then Exit Try

            '--- get flow details ----
            If clsDataFlow.dbCON.Query("SELECT * FROM RCSTAT_" & _
                                        DR(strGroup) & "_" & DR(strFlow) & ";") Then
                If clsDataFlow.dbCON.ReadDataset().Tables(0).Rows.Count > 0 Then
                    strMessage = clsDataFlow.dbCON.ReadDataset().Tables(0).Rows.Item(0).Item("FLOWNAME") & ", "
                    strMessage &= clsDataFlow.dbCON.ReadDataset().Tables(0).Rows.Item(0).Item("FLOWDESCRIPTION") & ", "
                    strMessage &= clsDataFlow.dbCON.ReadDataset().Tables(0).Rows.Item(0).Item("STEPS").ToString & ", "
                    strMessage &= clsDataFlow.dbCON.ReadDataset().Tables(0).Rows.Item(0).Item("ENABLED").ToString & ", "
                    strMessage &= clsDataFlow.dbCON.ReadDataset().Tables(0).Rows.Item(0).Item("LASTDELETED").ToString
                End If
            End If

            '------- Done Get Tracking flow info -------------

        Catch ex As Exception
            Call LogMessage("Error in Tracking: " & ex.Message, LogMessageEnum.eError, False)
        End Try

        Try
            clsDataFlow.dbCON.Connection.Close()
        Catch ddd As Exception

        End Try

        clsDataFlow = Nothing

        Return (strMessage)
    End Function


End Module
