''' <summary>
''' Log(String), which modMain calls: appends the
''' line, with date and time, to a log named after the program, beside it (lornerix.log; 006 compiles this
''' file too: fstp7dwd.log).
''' </summary>
Module modLog

    Friend Sub Log(ByVal strMessage As String)
        Try
            System.IO.File.AppendAllText(System.Windows.Forms.Application.StartupPath & "\" & System.Reflection.Assembly.GetEntryAssembly().GetName().Name & ".log", Now.ToString("yyyy-MM-dd HH:mm:ss") & " " & strMessage & vbCrLf)
        Catch ex As Exception
        End Try
    End Sub

End Module
