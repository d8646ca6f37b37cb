' Fetches a URL over HTTP with an IPWorks component, then optionally writes the response to a
' file, stores it in a custom variable, or both. RunGetURL takes all its settings from positions
' in its Data array, creates a new component for each call and disposes of it at the end. Event
' handlers log the transfer and report errors, and exceptions are logged rather than rethrown.
Imports System.IO
Imports System.Reflection
Module modGetURL
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below get this component's events; it is replaced
    ''' on each run.
    ''' </summary>
    Private WithEvents lHTTP As nsoftware.IPWorks.Http
    Private bDisconnected As Boolean
    Private strData As String

    ''' <summary>
    ''' Data(1) is the URL and Data(6) the timeout in seconds; the variable name comes from
    ''' orgData(5), not Data.
    ''' </summary>
    Friend Sub RunGetURL(ByVal Data() As String, ByVal orgData() As String)

        Try

            If Data(6) = "" Then Data(6) = "60" 'set a default timeout

            LogMessage("RUNNING GetURL for " & Data(1) & " ...", LogMessageEnum.eNormal, gAutoLog, False) 'log
            bDisconnected = False
            strData = ""

            lHTTP = New nsoftware.IPWorks.Http

            With lHTTP
                .Config("UserAgent=IPWorks HTTP Component - Mozilla/4.0")
                .Config("CheckCookieDomain=False")
                .FollowRedirects = nsoftware.IPWorks.HttpFollowRedirects.frAlways
                'make timeout self-configurable
                .TransferredDataLimit = 0
                ' CInt throws on a non-numeric timeout, so the Catch logs an error before any
                ' request is sent.
                .Timeout = CInt(Data(6))
                LogMessage("   Timeout set to " & Data(6) & " seconds", LogMessageEnum.eNormal, gAutoLog, False) 'log
                Application.DoEvents()
                .Get(Data(1))
                strData = .TransferredData
                ' The flags must be exactly "True"; "true" or "1" skips the output.
                If Data(2) = "True" Then 'write webpage
                    File.WriteAllText(Data(3), strData)
                    LogMessage("   Output file written to:" & Data(3), LogMessageEnum.eNormal, gAutoLog, False)
                End If
                If Data(4) = "True" Then 'save to variable
                    Save2Variable(orgData(5), strData)
                    LogMessage("   Response string saved to custom variable:" & orgData(5), LogMessageEnum.eNormal, gAutoLog, False)
                End If

            End With


        Catch ex As Exception
            LogMessage("Error in " & gCommandName & "." & vbNewLine & ex.Message, LogMessageEnum.eError, True, False)
        Finally
            lHTTP.Dispose()
        End Try


    End Sub

    Private Sub lHTTP_OnEndTransfer(ByVal sender As Object, ByVal e As nsoftware.IPWorks.HttpEndTransferEventArgs) _
  Handles lHTTP.OnEndTransfer
        LogMessage("   - " & "Data transfer ended", LogMessageEnum.eNormal, gAutoLog, False)

    End Sub

    Private Sub lHTTP_OnError(ByVal sender As Object, ByVal e As nsoftware.IPWorks.HttpErrorEventArgs) Handles lHTTP.OnError
        LogMessage("GetURL Error: " & e.Description, LogMessageEnum.eError, True, False)
        ' The flag is module-level and is reset to False at the start of each run.
        bDisconnected = True
    End Sub

    Private Sub lHTTP_OnStartTransfer(ByVal sender As Object, ByVal e As nsoftware.IPWorks.HttpStartTransferEventArgs) _
 Handles lHTTP.OnStartTransfer
        LogMessage("   - " & "Data transfer started", LogMessageEnum.eNormal, gAutoLog, False)
    End Sub

End Module
