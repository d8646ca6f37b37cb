Namespace My
    ' The following events are available For MyApplication:

    ' Startup: Raised when the application starts, before the startup form is created.
    ' Shutdown: Raised after all application forms are closed.  This event is not raised if the application terminates abnormally.
    ' UnhandledException: Raised if the application encounters an unhandled exception.
    ' StartupNextInstance: Raised when launching a single-instance application And the application is already active . 
    ' NetworkAvailabilityChanged: Raised when the network connection is connected Or disconnected.
    Partial Friend Class MyApplication
        Private Sub MyApplication_Shutdown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shutdown

        End Sub

        Private Sub MyApplication_Startup(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupEventArgs) Handles Me.Startup
            On Error Resume Next

            gInfo = New ProductInfo

            Dim frm As New DongleCode
            Dim myEnc As New myEncryption
            Dim FirstDayPos As Object
            FirstDayPos = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion", True).GetValue("MenuPos" & gInfo.ApplicationVersion)
            If FirstDayPos Is Nothing Or FirstDayPos = "" Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion", "MenuPos" & gInfo.ApplicationVersion, myEnc.EncryptData(Date.Now.ToString))
                frmTrial.ShowDialog()
                FirstDayPos = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion", True).GetValue("MenuPos" & gInfo.ApplicationVersion)
            Else
                If DateDiff(DateInterval.Day, CDate(myEnc.DecryptData(FirstDayPos)), Date.Now) > 15 Or DateDiff(DateInterval.Day, CDate(myEnc.DecryptData(FirstDayPos)), Date.Now) < 0 Then
                    frmExpired.ShowDialog()
                    End
                End If
                frmTrialReminder.lblRemain.Text = CLng(15 - DateDiff(DateInterval.Day, CDate(myEnc.DecryptData(FirstDayPos)), Date.Now)).ToString() & " days remaining in trial-period..."
                frmTrialReminder.ShowDialog()
            End If
            myEnc = Nothing
            gInfo.DBO = True
            frm = Nothing
        End Sub

    End Class
End Namespace
