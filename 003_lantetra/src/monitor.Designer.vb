''' <summary>
''' Designer half of Monitor: the timer that counts the minutes since the main loop's last ping, and
''' the texts of the service-down event.
''' </summary>
Partial Class Monitor

    Private WithEvents monitorTimer As System.Timers.Timer
    Private iMonitor As Integer = 0
    Friend bMonitorPing As Boolean = False
    Private strings As New System.Resources.ResourceManager("lantetra.strings", GetType(Monitor).Assembly)

    Private Sub InitializeComponent()
        Me.monitorTimer = New System.Timers.Timer(60000.0#)
    End Sub

    Private Sub monitorTaskCheck(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs)
        iMonitor += 1
    End Sub

End Class
