Option Strict Off
Option Explicit On

'---------------------------------------------------------------------------------------
' Module    : modMain
' Date      : 10/02/2016
' Purpose   : steps tracking. server side functions
'---------------------------------------------------------------------------------------
'
Partial Module modMain
	'---------------------------------------------------------------------------------------
	' Procedure : trackingLoadSteps
	' Inputs    : strGroup
	'             strFlow
	' Returns   : a string with the steps, in order, performed by the flow supplied second argument    
	' Date      : 10/02/2016
	' Purpose   : returns the steps
	'
	' 20/08/2016 : update to presets
	'---------------------------------------------------------------------------------------
	'

	Friend Function TrackingLoadSteps(ByVal strGroup As String, ByVal strFlow As String) As String
		Dim StepsDB As New clsDatabase

		'get the data, load to string
		'data come as field separated by tabs
		'and records separated by carriage returns

		TrackingLoadSteps = ""
		Try

			If LoadConfiguration() Then

				If isValidDBpreset(TRACKING_DATABASE) Then

					Dim preset As clsDBpreset = modDatabaseObjects.GetPresetDatabase(TRACKING_DATABASE)

					If Not preset Is Nothing Then
						StepsDB.dbDriver = preset.dbDriver
						StepsDB.strHandle = preset.dbName
						StepsDB.strDescription = preset.dbDescription
						StepsDB.intConnectionTimeout = preset.dbConnectionTimeout
						StepsDB.intQueryTimeout = preset.dbQueryTimeout
					End If


					If PresetOpenDatabase(preset, StepsDB) Then

						If StepsDB.dbCON.Query("SELECT * FROM tracking WHERE `group`=" & DR(strGroup) & " and flow=" & DR(strFlow)) Then

							If StepsDB.dbCON.ReadDataset().Tables.Item(0).Rows.Count > 0 Then
								TrackingLoadSteps = StepsDB.dbCON.ReadDataset().Tables.Item(0).Rows.Item(0).Item("flow").ToString & vbTab
								'select next the steps a flow is registered to contain
								If StepsDB.dbCON.Query("SELECT CONCAT(desc1,' ',desc2) FROM flowsteps WHERE `Group`=" & DR(strFlow) & " ORDER BY id") Then
									Dim OneRecord As DataRow
									For Each OneRecord In StepsDB.dbCON.ReadDataset().Tables.Item(0).Rows
										TrackingLoadSteps = TrackingLoadSteps & OneRecord("id").ToString & vbTab
										TrackingLoadSteps &= OneRecord("CONCAT") & vbCrLf
									Next
								Else
									'error
									TrackingLoadSteps = StepsDB.dbCON.ErrorMessage
								End If
							End If
						Else
							'error
							TrackingLoadSteps = StepsDB.dbCON.ErrorMessage
						End If

					End If
				End If

			End If

		Catch ex As Exception

			LogMessage("problem w/ Tracking Load steps - (local database) - " & ex.Message, LogMessageEnum.eError, False)

		End Try

		Try
			StepsDB.dbCON.Connection.Close()
		Catch ex As Exception

		End Try

		StepsDB = Nothing

	End Function
	'---------------------------------------------------------------------------------------
	' Procedure : trackingSaveSteps
	' Inputs    : strGroup
	'             strFlow
	'             strStepData
	' Returns   : string with the result
	' Date      : 10/02/2016
	'
	' 20/08/2016 : update to presets
	'---------------------------------------------------------------------------------------
	'
	Friend Function TrackingSaveSteps(ByVal strGroup As String, ByVal strFlow As String, ByVal strStepData As String) As String
		Dim StepsDB As New clsDatabase

		TrackingSaveSteps = ""
		Try
			If LoadConfiguration() Then
				'
				If isValidDBpreset(TRACKING_DATABASE) Then
					Dim preset As clsDBpreset
					Dim strStepLine As String
					'each line corresponds to one step
					'check if the step was already performed. if it wasn't, add to db else update
					'

					preset = modDatabaseObjects.GetPresetDatabase(TRACKING_DATABASE)

					If Not preset Is Nothing Then
						StepsDB.dbDriver = preset.dbDriver
						StepsDB.strHandle = preset.dbName
						StepsDB.strDescription = preset.dbDescription
						StepsDB.intConnectionTimeout = preset.dbConnectionTimeout
						StepsDB.intQueryTimeout = preset.dbQueryTimeout
					End If

					If PresetOpenDatabase(preset, StepsDB) Then

						TrackingSaveSteps = "OK"
						'
						Dim TheData As String() = Split(strStepData, vbCrLf, -1, CompareMethod.Text)
						Dim iStep As Integer

						For iStep = 0 To TheData.Length - 1

							strStepLine = TheData(iStep)
							If strStepLine = "" Then Continue For
							'
							If StepsDB.dbCON.Query("SELECT * FROM stepstatus WHERE `group`=" & DR(strGroup) & " AND flow=" & DR(strFlow) & " AND stepnumber=" & DR(Split(strStepLine, vbTab, -1, CompareMethod.Text)(0)) & ";") Then
								'
								If StepsDB.dbCON.ReadDataset().Tables.Item(0).Rows.Count > 0 Then
									'
									If Not StepsDB.dbCON.Query("UPDATE stepstatus SET datetime=" & DR(Split(strStepLine, vbTab, -1, CompareMethod.Text)(1)) & " WHERE flow=" & DR(strFlow) & " AND stepnumber=" & DR(Split(strStepLine, vbTab, -1, CompareMethod.Text)(0)) & " AND `group`=" & DR(strGroup) & ";") Then
										TrackingSaveSteps = StepsDB.dbCON.ErrorMessage
										Exit For
									End If
									'
								Else
									If Not StepsDB.dbCON.Query("INSERT INTO stepstatus (`group`,flow,stepnumber,datetime,ws) VALUES (" & DR(strGroup) & "," & DR(strFlow) & "," & DR(Split(strStepLine, vbTab, -1, CompareMethod.Text)(0)) & "," & DR(Split(strStepLine, vbTab, -1, CompareMethod.Text)(1)) & ",'" & System.Environment.MachineName & "');") Then
										TrackingSaveSteps = StepsDB.dbCON.ErrorMessage
										Exit For
									End If
								End If
							Else
								TrackingSaveSteps = StepsDB.dbCON.ErrorMessage
							End If

						Next

					End If

				End If
			End If

		Catch ex As Exception
			TrackingSaveSteps = ex.Message
			LogMessage("error trackingsavesteps (local database) " & ex.Message, LogMessageEnum.eError, False)
		End Try

		Try
			StepsDB.dbCON.Connection.Close()
		Catch ex As Exception

		End Try

		StepsDB = Nothing

	End Function
	'---------------------------------------------------------------------------------------
	' Procedure : TrackingStepDelete
	' Inputs    : strGroup
	'             strFlow
	'             iStep
	' Returns   : empty string or the error
	' Date      : 07/03/2017
	' Purpose   : delete a step for strFlow from stepNumber iStep
	'---------------------------------------------------------------------------------------
	'
	Friend Function TrackingStepDelete(ByVal strGroup As String, ByVal strFlow As String, ByVal iStep As Integer) As String
		Dim StepsDB As New clsDatabase

		TrackingStepDelete = ""

		Try
			If LoadConfiguration() Then
				'
				If isValidDBpreset(TRACKING_DATABASE) Then

					Dim preset As clsDBpreset

					preset = modDatabaseObjects.GetPresetDatabase(TRACKING_DATABASE)

					If Not preset Is Nothing Then

						StepsDB.dbDriver = preset.dbDriver
						StepsDB.strHandle = preset.dbName
						StepsDB.strDescription = preset.dbDescription
						StepsDB.intConnectionTimeout = preset.dbConnectionTimeout
						StepsDB.intQueryTimeout = preset.dbQueryTimeout

					End If

					If PresetOpenDatabase(preset, StepsDB) Then

						'
						If StepsDB.dbCON.Query("DELETE FROM tracking WHERE `group`=" & DR(strGroup) & " AND flow=" & DR(strFlow) & " AND stepNumber=" & iStep.ToString & ";") Then
							TrackingStepDelete = ""
						Else
							TrackingStepDelete = StepsDB.dbCON.ErrorMessage
						End If

					End If
				End If
			End If

		Catch ex As Exception
			LogMessage("problem w/ removing a steps for flow - (local database) - " & ex.Message, LogMessageEnum.eError, False)
		End Try
		Try
			StepsDB.dbCON.Connection.Close()
		Catch ex As Exception

		End Try

		StepsDB = Nothing

	End Function
End Module
