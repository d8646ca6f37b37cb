''' <summary>
''' Log(String), which modMain calls and no part holds (missing from the first commit): appends the
''' line, with date and time, to lornerix.log beside the program.
''' </summary>
Module modLog

    Friend Sub Log(ByVal strMessage As String)
        Try
            System.IO.File.AppendAllText(System.Windows.Forms.Application.StartupPath & "\lornerix.log", Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & strMessage & vbCrLf)
        Catch ex As Exception
        End Try
    End Sub

End Module
