Imports System.IO
Imports System.Data.OleDb
Imports System.Data.SqlClient

Module modBulkImport
    ''' <summary>
    ''' Ticks once a second while a run with logging disabled waits, and each tick adds one to
    ''' intTimer.
    ''' </summary>
    Private WithEvents lTimer As New System.Timers.Timer(1000)
    Private intTimer As Integer = 0
    Private WithEvents myProcess As Process

    'this one is the main sub
    Friend Sub RunBulkImport(ByVal Data() As String)
        Try
            ' This array is only used to build the first log line, which shows the table, the data
            ' file and no options.
            Dim Command(4) As String
            Command(0) = "bcp.exe "       'executable to run
            Command(1) = Data(5)          'Table
            Command(2) = " in "           'Argument
            Command(3) = Data(7)          'DataFile
            Command(4) = ""
            LogMessage(String.Concat(Command), LogMessageEnum.eNormal, gAutoLog, False)

            LogMessage("Opening specified text file.", LogMessageEnum.eNormal, gAutoLog, False)
            LogMessage("Database= " + Data(1), LogMessageEnum.eNormal, gAutoLog, False)
            LogMessage("Table= " + Data(5), LogMessageEnum.eNormal, gAutoLog, False)

            If Not BCPimport(Data) Then
                LogMessage("Error encountered with BCPcopy.", LogMessageEnum.eError, True, False)
            Else
                LogMessage("BCPcopy successful.", LogMessageEnum.eNormal, gAutoLog, False)
            End If
            LogMessage("Bulk import finished.", LogMessageEnum.eNormal, gAutoLog, False)
        Catch ex As Exception
            LogMessage("Error in " + gCommandName + "-" + ex.Message, LogMessageEnum.eError, True, False)
        End Try
    End Sub


    Private Function BCPimport(ByVal Data() As String) As Boolean
        Try
            'Create a Win32 process to run a DOS command line bcp.exe utility program
            Dim intTimeout As Integer
            myProcess = New Process
            myProcess.StartInfo.FileName = "bcp.exe" 'executable to run
            myProcess.StartInfo.Arguments = Data(5) + " in " + Data(7) + " -S " + Data(1)
            ' "1" adds -T for a trusted connection. Any other value sends Data(2) and Data(3) with
            ' -U and -P.
            If Data(9) = "1" Then
                LogMessage("Using trusted connection for bcp.", LogMessageEnum.eNormal, gAutoLog, False)
                myProcess.StartInfo.Arguments += " -T "
            Else
                myProcess.StartInfo.Arguments += " -U " + Data(2) + " -P " + Data(3)
            End If
            If Data(8) <> "1" Then
                LogMessage("Using character file for bcp.", LogMessageEnum.eNormal, gAutoLog, False)
                myProcess.StartInfo.Arguments += " -c "
            Else
                ' A native file (-n) holds the database's own data types.
                myProcess.StartInfo.Arguments += " -n "
            End If
            If Data(6) <> "" Then
                LogMessage("Using delimiter: " + Data(6), LogMessageEnum.eNormal, gAutoLog, False)
                myProcess.StartInfo.Arguments += " -t" + Data(6)
            End If
            ' The code page of the file's character data.
            If Data(11) <> "" Then myProcess.StartInfo.Arguments += " -C " + Data(11)
            myProcess.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            myProcess.StartInfo.UseShellExecute = False
            ' Output is only redirected while logging is not disabled ("1"), so bcp messages reach
            ' the data events and the log.
            If Data(10) <> "1" Then
                myProcess.StartInfo.RedirectStandardError = True
                myProcess.StartInfo.RedirectStandardOutput = True
                myProcess.EnableRaisingEvents = True
            Else
                myProcess.StartInfo.RedirectStandardError = False
                myProcess.StartInfo.RedirectStandardOutput = False
            End If
            myProcess.StartInfo.RedirectStandardInput = False

            myProcess.Start() 'run the bcp.exe process

            If Data(10) <> "1" Then
                ' Async reading needs redirected streams and a started process, so it comes after
                ' Start and is skipped when logging is disabled.
                myProcess.BeginOutputReadLine()
                myProcess.BeginErrorReadLine()
            End If
            LogMessage("Started " + myProcess.Id.ToString + " - bcp.exe", LogMessageEnum.eNormal, gAutoLog, False)
            Dim strLogArguments As String = myProcess.StartInfo.Arguments
            If Data(9) <> "1" AndAlso Data(3) <> "" Then
                ' The password is masked before the arguments are logged. An empty password is
                ' skipped so the text is left as it is.
                strLogArguments = strLogArguments.Replace(" -P " + Data(3), " -P ****")
            End If
            LogMessage("Arguments: " + strLogArguments, LogMessageEnum.eNormal, gAutoLog, False)
            If Data(10) <> "1" Then
                ' This wait has no timeout, so a run that logs blocks until bcp exits.
                myProcess.WaitForExit()
                myProcess.CancelOutputRead()
                myProcess.CancelErrorRead()
            Else
                'wait for the process to finish
                intTimeout = 0
                ' If Data(4) is not numeric, intTimeout stays 0, the loop never runs, and a
                ' still-running bcp is killed below. A value of "30" gives 30000.
                If IsNumeric(Data(4)) Then
                    intTimeout = CInt(Data(4)) * 1000 'Data(4) is in seconds, we need milliseconds
                End If
                intTimer = 0
                ' The counter is reset and a new timer is assigned before starting, so the count
                ' begins at zero. Assigning to the WithEvents field hooks the new timer to
                ' lTimer_Elapsed.
                lTimer = New System.Timers.Timer(1000)
                lTimer.Start()
                While myProcess.HasExited = False And intTimer < intTimeout
                    Threading.Thread.Sleep(100)
                    ' Polls every 100 ms and lets the form handle its messages while waiting.
                    Application.DoEvents()
                End While
                lTimer.Stop()
            End If

            If myProcess.HasExited = False Then
                myProcess.Kill()
                LogMessage("The bcp.exe process has been terminated because of timeout.", LogMessageEnum.eError, True, False)
            End If
            ' Any exit code but zero counts as failure, also the negative one of a killed bcp.
            If myProcess.ExitCode <> 0 Then
                LogMessage("The bcp.exe process ended with an error code = " + myProcess.ExitCode.ToString(), LogMessageEnum.eError, True, False)
                Return False
            End If
            LogMessage("The bcp.exe process is completed successfully." + myProcess.ExitCode.ToString, LogMessageEnum.eNormal, gAutoLog, False)
            Return True
        Catch ex As Exception
            LogMessage("Error in BCPImport - " + ex.Message, LogMessageEnum.eError, True, False)
            Return False
        Finally
            myProcess.Close()
            myProcess.Dispose()
        End Try
    End Function

    Private Sub lTimer_Elapsed(ByVal sender As Object, ByVal e As System.Timers.ElapsedEventArgs) Handles lTimer.Elapsed
        intTimer += 1
    End Sub

    'Handle bcp asynchronous data events
    Private Sub myProcess_ErrorDataReceived(ByVal sender As Object, ByVal e As System.Diagnostics.DataReceivedEventArgs) Handles myProcess.ErrorDataReceived
        ' In VB, Nothing equals "", so the null that ends the stream is skipped along with blank
        ' lines.
        If e.Data <> "" Then
            LogMessage(e.Data, LogMessageEnum.eError, True, False)
        End If
    End Sub


    Private Sub myProcess_OutputDataReceived(ByVal sender As Object, ByVal e As System.Diagnostics.DataReceivedEventArgs) Handles myProcess.OutputDataReceived
        If e.Data <> "" Then
            LogMessage(e.Data, LogMessageEnum.eNormal, True, False)
        End If
    End Sub
End Module
