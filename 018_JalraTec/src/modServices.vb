Imports System.ServiceProcess

Partial Module modManagerCommon

    ''' <summary>
    ''' Shows whether the selected daemon's service runs: the toolbar button and the Options menu
    ''' item offer to stop a running service and to start a stopped one. A service that cannot be
    ''' opened (not installed) disables both. Once called, the status timer repeats it.
    ''' </summary>
    Friend Sub RefreshServiceStatus()
        Dim bRunning As Boolean = False
        Dim bInstalled As Boolean = True
        Try
            Using sc As New ServiceController
                sc.MachineName = "."
                sc.ServiceName = gInfo.ServiceName & dInstance
                bRunning = (sc.Status = ServiceControllerStatus.Running)
            End Using
        Catch ex As Exception
            bInstalled = False
        End Try
        With frmMain
            .tmrRefreshStatus.Enabled = True
            .tsMainService.Enabled = bInstalled
            .mnuOptionsService.Enabled = bInstalled
            If bRunning Then
                .tsMainService.ToolTipText = "Stop Service"
                .mnuOptionsService.Text = "St&op Service"
            Else
                .tsMainService.ToolTipText = "Start Service"
                .mnuOptionsService.Text = "St&art Service"
            End If
        End With
    End Sub

End Module
