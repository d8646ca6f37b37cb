' Sends one local file to a TFTP server with an IPWorks Tftp component, logging the start and,
' through the OnEndTransfer handler, the end. Each call assigns a new component to the WithEvents
' field so its event is handled here.
Option Explicit On
Option Strict Off

Module modTFTPupload

    WithEvents lTFTP As nsoftware.IPWorks.Tftp
    Friend Sub RunTFTPupload(Data() As String, orgData() As String)
        Try
            lTFTP = New nsoftware.IPWorks.Tftp

            Dim retString(4) As String

            retString(0) = "Uploading "
            retString(1) = Data(3)
            retString(2) = " to "
            retString(3) = Data(4)
            retString(4) = " ..."

            LogMessage(String.Concat(retString), LogMessageEnum.eNormal, gAutoLog, False)

            With lTFTP
                .Interrupt()

                ' CInt throws on non-numeric Data(2), and the Catch logs that error; the
                ' retransmit timeout is fixed.
                .Timeout = CInt(Data(2))
                .RetransmitTimeout = 5

                .TFTPServer = Data(1)
                .LocalFile = Data(3)
                .RemoteFile = Data(4)
                .PutFile()
            End With
        Catch ex As Exception
            LogMessage("Error - in procedure " & gCommandName & " of Module modTFTPupload: " & ex.Message, LogMessageEnum.eError, True, False)
        End Try
    End Sub

    Private Sub lTFTP_OnEndTransfer(sender As Object, e As nsoftware.IPWorks.TftpEndTransferEventArgs) Handles lTFTP.OnEndTransfer
        LogMessage("Done", LogMessageEnum.eNormal, gAutoLog, False)
    End Sub
End Module
