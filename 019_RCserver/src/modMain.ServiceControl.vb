Imports System.IO
Imports System.ServiceProcess

Partial Module modMain

    Friend Function ValidClient(ByVal strSessionID As String) As Boolean
        Try
            If (gClients.Item(strSessionID) IsNot Nothing) Then
                Return CBool(gClients.Item(strSessionID).Verified)
            Else
                LogMessage("ValidClient failed: Could not find client with session ID " & strSessionID, LogMessageEnum.eError, False)
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    Friend Function RefreshServiceStatus() As String
        Try
            Dim hService As ProductInfo = New ProductInfo
            Dim strBuffer As String = ""
            Dim i As Integer
            For i = 1 To hService.NumDaemons
                If (Not ServiceInstalled(hService.ServiceName & i.ToString)) Then
                    strBuffer &= "1" 'Not installed
                Else
                    If (ServiceDisabled(hService.ServiceName & i.ToString)) Then
                        strBuffer &= "4" 'Disabled
                    Else
                        Dim hStatus As ServiceControllerStatus = ServiceStatus(hService.ServiceName & i.ToString)
                        Select Case hStatus
                            Case ServiceControllerStatus.Stopped
                                strBuffer &= "2" 'Stopped
                            Case ServiceControllerStatus.Running
                                Dim strAppPath As Object = Nothing
                                Try
                                    Using key As Microsoft.Win32.RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\" & hService.Company & "\" & hService.ProductNameShort & "\" & i.ToString(), False)
                                        strAppPath = key.GetValue("AppPath")
                                    End Using
                                Catch ex As Exception
                                End Try

                                If (strAppPath IsNot Nothing) Then
                                    If (strAppPath <> "") Then
                                        strBuffer &= "3" 'Running
                                    Else
                                        strBuffer &= "2" 'Stopped
                                    End If
                                Else
                                    strBuffer &= "2" 'Stopped
                                End If
                            Case Else
                                strBuffer &= "5" 'Unknown
                        End Select
                    End If
                End If
            Next
            Return strBuffer
        Catch ex As Exception
            LogMessage("RefreshServiceStatus failed: " & ex.Message, LogMessageEnum.eError, False)
            Return ""
        End Try
    End Function

    Private Function ServiceStatus(ByVal strService As String) As ServiceControllerStatus
        Dim hServiceController As ServiceController = New ServiceController
        Try
            With hServiceController
                .MachineName = "."
                .ServiceName = strService
            End With
        Catch ex As Exception
        End Try
        Try
            Return hServiceController.Status
        Finally
            hServiceController.Dispose()
        End Try
    End Function

    Private Function ServiceInstalled(ByVal strServiceName As String) As Boolean
        Dim hServiceController As ServiceController

        hServiceController = New ServiceController
        With hServiceController
            .MachineName = "."
            .ServiceName = strServiceName
        End With
        Try
            Dim hStatus As ServiceControllerStatus = hServiceController.Status
            hServiceController.Dispose()
            Return True
        Catch ex As Exception
            hServiceController.Dispose()
            Return False
        End Try
    End Function

    Private Function ServiceDisabled(ByVal strServiceName As String) As Boolean
        If (My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & strServiceName, "Start", 0) = 4) Then
            Return True
        End If
        Return False
    End Function

    Friend Function ServiceStart(ByVal strSessionID As String, ByVal strServiceName As String) As Boolean
        Try
            Dim hServiceController As ServiceController = New ServiceController
            With hServiceController
                .MachineName = "."
            End With
            hServiceController.ServiceName = strServiceName
            If (hServiceController.Status = ServiceControllerStatus.Running) Then
                Return True
            End If
            lTimerValue = 0
            lTimer.Start()
            hServiceController.Start()
            While (Not (hServiceController.Status = ServiceControllerStatus.Running)) And (lTimerValue < 30)
                System.Threading.Thread.Sleep(250)
                System.Windows.Forms.Application.DoEvents()
                hServiceController.Refresh()
            End While
            lTimer.Stop()
            If (lTimerValue = 30) Then
                Return False
            End If
            Return True
        Catch ex As Exception
            LogMessage("ServiceStart failed: " & GetExceptionString(ex), LogMessageEnum.eError, False)
            Return False
        End Try
    End Function

    Friend Function ServiceStop(ByVal strSessionID As String, ByVal strServiceName As String) As Boolean
        Try
            Dim hServiceController As ServiceController = New ServiceController
            With hServiceController
                .MachineName = "."
            End With
            hServiceController.ServiceName = strServiceName
            If (hServiceController.Status = ServiceControllerStatus.Stopped) Then
                Return True
            End If
            lTimerValue = 0
            lTimer.Start()
            hServiceController.Stop()
            While (Not (hServiceController.Status = ServiceControllerStatus.Stopped)) And (lTimerValue < 30)
                System.Threading.Thread.Sleep(250)
                System.Windows.Forms.Application.DoEvents()
                hServiceController.Refresh()
            End While
            lTimer.Stop()
            If (lTimerValue = 30) Then
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            LogMessage("ServiceStop failed: " & GetExceptionString(ex), LogMessageEnum.eError, False)
            Return False
        End Try
    End Function

    Friend Function ServiceRestart(ByVal strSessionID As String, ByVal strServiceName As String) As Boolean
        Try
            If (ServiceStop(strSessionID, strServiceName)) Then
                System.Threading.Thread.Sleep(500)
                Return ServiceStart(strSessionID, strServiceName)
            Else
                Return False
            End If
        Catch ex As Exception
            LogMessage("ServiceRestart failed: " & ex.Message, LogMessageEnum.eError, False)
            Return False
        End Try
    End Function

    Friend Function GetLogData(ByVal strSessionID As String, ByVal strFilename As String, ByVal iReadSize As Long, ByVal bForce As Boolean) As String
        Try
            Dim hReader As StreamReader
            Dim bSkipFirstLine As Boolean
            Dim strString As String = ""
            Dim hLogFile As New IO.FileInfo(strFilename)
            If (Not bForce) AndAlso ((gClients.Item(strSessionID).logSize = hLogFile.Length) And (gClients.Item(strSessionID).LogFile = strFilename)) Then
                Return "0"
            End If
            gClients.Item(strSessionID).logSize = hLogFile.Length
            gClients.Item(strSessionID).LogFile = strFilename
            Dim hFileStream As FileStream = New FileStream(strFilename, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            hReader = New StreamReader(hFileStream, System.Text.Encoding.Default)
            Dim iOffset As Long
            If (hReader.BaseStream.Length < iReadSize) Then
                iOffset = -hReader.BaseStream.Length
            Else
                iOffset = -iReadSize
                bSkipFirstLine = True
            End If
            hReader.BaseStream.Seek(iOffset, SeekOrigin.End)
            If (bSkipFirstLine) Then
                hReader.ReadLine()
            End If
            strString = hReader.ReadToEnd()
            hReader.Close()
            hFileStream.Close()
            Return strString
        Catch ex As Exception
            LogMessage("GetLogData failed: " & ex.Message, LogMessageEnum.eError, False)
            Return ""
        End Try
    End Function

End Module
