' Stand-in for Acrobat Distiller's automation object (ACRODISTXLib.PdfDistiller), which 009's
' PS2PDF creates. Only the members that code calls; the PostScript is turned into PDF by
' Ghostscript's ps2pdf (Debian package ghostscript), whose output lines come back as log messages.
Namespace ACRODISTXLib

    Public Class PdfDistiller
        Public Property bSpoolJobs As Integer
        Public Property bShowWindow As Integer

        Public Event OnJobStart(ByVal strInputPostScript As String, ByVal strOutputPDF As String)
        Public Event OnJobDone(ByVal strInputPostScript As String, ByVal strOutputPDF As String)
        Public Event OnJobFail(ByVal strInputPostScript As String, ByVal strOutputPDF As String)
        Public Event OnLogMessage(ByVal strMessage As String)

        ''' <summary>Converts the file; the job options file of Distiller has no meaning here. Returns 1 on success, 0 on failure.</summary>
        Public Function FileToPDF(ByVal strInputPostScript As String, ByVal strOutputPDF As String, ByVal strJobOptions As String) As Integer
            RaiseEvent OnJobStart(strInputPostScript, strOutputPDF)
            Dim ok As Boolean = False
            Try
                Dim psi As New ProcessStartInfo("ps2pdf", """" & strInputPostScript & """ """ & strOutputPDF & """")
                psi.UseShellExecute = False
                psi.RedirectStandardOutput = True
                psi.RedirectStandardError = True
                Using p As Process = Process.Start(psi)
                    Dim output As String = p.StandardOutput.ReadToEnd() & p.StandardError.ReadToEnd()
                    p.WaitForExit()
                    For Each line As String In output.Split(ControlChars.Lf)
                        If line.Trim() <> "" Then RaiseEvent OnLogMessage(line)
                    Next
                    ok = (p.ExitCode = 0)
                End Using
            Catch ex As Exception
                RaiseEvent OnLogMessage(ex.Message)
            End Try
            If ok Then
                RaiseEvent OnJobDone(strInputPostScript, strOutputPDF)
                Return 1
            End If
            RaiseEvent OnJobFail(strInputPostScript, strOutputPDF)
            Return 0
        End Function
    End Class

End Namespace
