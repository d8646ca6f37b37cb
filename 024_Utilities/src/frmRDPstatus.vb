''' <summary>
''' Stand-in for the GETRDPSTATUS test window, which logs on to a
''' remote desktop server through the Windows remote-desktop client control. That client is not on
''' this machine: the window opens a TCP connection to server:port (3389 unless given) and reports
''' "101" (no connection) when it fails; when it succeeds it cannot test the logon and reports so
''' (which GetRDPstatus logs and returns as 102).
''' </summary>
Public Class frmRDPstatus
    Inherits System.Windows.Forms.Form

    Friend server As String = ""
    Friend port As String = "3389"
    Friend username As String = ""
    Friend password As String = ""
    Friend serverType As String = ""
    Friend bDone As Boolean = False
    Friend myRDPstatus As String = ""

    Private Sub frmRDPstatus_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Try
            Using client As New System.Net.Sockets.TcpClient
                client.Connect(server, Integer.Parse(port))
            End Using
            myRDPstatus = "Connected to " & server & ":" & port & ", but no remote-desktop client here to test the logon"
        Catch ex As Exception
            myRDPstatus = "101"
        End Try
        bDone = True
    End Sub

End Class
