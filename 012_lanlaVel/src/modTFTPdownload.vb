' Fetches one file from a TFTP server to a local path with an IPWorks Tftp component, logging when
' the transfer starts and ends. Each call creates a new component, and the WithEvents field routes
' its OnEndTransfer event to the handler that logs Done.
Option Explicit On
Option Strict Off

Module modTFTPdownload

    WithEvents lTFTP As nsoftware.IPWorks.Tftp
    Friend Sub RunTFTPdownload(Data() As String, orgData() As String)
        Try
            lTFTP = New nsoftware.IPWorks.Tftp

            Dim retString(4) As String

            retString(0) = "Downloading file "
            retString(1) = Data(3)
            retString(2) = " to "
            retString(3) = Data(4)
            retString(4) = " ..."

            LogMessage(String.Concat(retString), LogMessageEnum.eNormal, gAutoLog, False)

            With lTFTP
                .Interrupt()

                .Timeout = CInt(Data(2))
                .RetransmitTimeout = 5

                .TFTPServer = Data(1)
                ' Data(4) is the local target and Data(3) the remote name, the reverse of the
                ' upload module.
                .LocalFile = Data(4)
                .RemoteFile = Data(3)
                .GetFile()
            End With
        Catch ex As Exception
            LogMessage("Error - in procedure " & gCommandName & " of Module modTFTPdownload: " & ex.Message, LogMessageEnum.eError, True, False)
        End Try
    End Sub

    Private Sub lTFTP_OnEndTransfer(sender As Object, e As nsoftware.IPWorks.TftpEndTransferEventArgs) Handles lTFTP.OnEndTransfer
        LogMessage("Done", LogMessageEnum.eNormal, gAutoLog, False)
    End Sub
End Module
