' Controls a Windows service on a named machine from a split command: Data(1) is the computer,
' Data(2) the service name, Data(3) equal to "start" enables the action given in Data(4), and
' Data(5) equal to "status" saves the current status into the variable named by orgData(6). A
' one-second timer counts ticks into gServiceTimeout, and only the "toend" action reads that
' count, to bound its wait for the service to stop. Exceptions are logged rather than passed to
' the caller, and the controller is disposed in the Finally block.
Imports jalviLin.modCommon
Imports System.Timers
Imports System.ServiceProcess
Module modServicesControl
    ' timer for services control reset check
    Private gTimer As New System.Timers.Timer(1000)
    ''' <summary>
    ''' Reset to zero by InitTimer and at the start of RunServicesControl, and raised only by
    ''' TimerTick.
    ''' </summary>
    Friend gServiceTimeout As Int32 = 0

    Private Sub InitTimer()
        'initialize timer
        gServiceTimeout = 0
        ' Removing before adding keeps a single handler attached across repeated calls; without
        ' it, each "toend" run would add another handler and the count would rise several times
        ' per second.
        RemoveHandler gTimer.Elapsed, AddressOf TimerTick
        AddHandler gTimer.Elapsed, AddressOf TimerTick
        gTimer.Start()
    End Sub


    ''' <summary>
    ''' An array shorter than the index being read throws, and the Catch below logs it; the status
    ''' and the action checks are independent, so one command can do both.
    ''' </summary>
    Friend Sub RunServicesControl(ByVal Data() As String, ByVal orgData() As String)
        Dim myService As New ServiceController()
        Try
            Dim msg() As String
            Dim action As String
            myService.MachineName = Data(1)
            myService.ServiceName = Data(2)

            gServiceTimeout = 0

            LogMessage("Attempting to connect to Service " & Data(1) + " and Service Name: " + Data(2), LogMessageEnum.eNormal, gAutoLog, False)

            ' The status is read before any action runs, so the saved value is the state prior to
            ' this command.
            If Data(5) = "status" Then
                Save2Variable(orgData(6), myService.Status.ToString())
                LogMessage("(Status)" + myService.Status.ToString() + " save to Variable: " + orgData(6), LogMessageEnum.eNormal, gAutoLog, False)
            End If

            If Data(3) = "start" Then
                action = Data(4)
                Select Case action
                    Case "stop"
                        msg = New String(4) {}
                        msg(0) = "Attempting to stop the Service "
                        msg(1) = Data(2)
                        msg(2) = " on computer "
                        msg(3) = Data(1)
                        msg(4) = ", then continue processing"
                        LogMessage(String.Concat(msg), LogMessageEnum.eNormal, gAutoLog, False)
                        ' Stop returns without waiting for the service to reach Stopped; only
                        ' "toend" waits.
                        If myService.Status = ServiceControllerStatus.Stopped Then
                            LogMessage("Service already stopped", LogMessageEnum.eNormal, gAutoLog, False)
                        Else
                            myService.Stop()
                            LogMessage("Issued stop command.", LogMessageEnum.eNormal, gAutoLog, False)
                        End If

                    Case "start"
                        msg = New String(4) {}
                        msg(0) = "Attempting to start the Service "
                        msg(1) = Data(2)
                        msg(2) = " on computer "
                        msg(3) = Data(1)
                        msg(4) = ", then continue processing"
                        LogMessage(String.Concat(msg), LogMessageEnum.eNormal, gAutoLog, False)
                        If myService.Status = ServiceControllerStatus.Running Then
                            LogMessage("Service already running", LogMessageEnum.eNormal, gAutoLog, False)
                        Else
                            myService.Start()
                            LogMessage("Issued start command.", LogMessageEnum.eNormal, gAutoLog, False)
                        End If

                    Case "pause"
                        msg = New String(4) {}
                        msg(0) = "Attempting to pause the Service "
                        msg(1) = Data(2)
                        msg(2) = " on computer "
                        msg(3) = Data(1)
                        msg(4) = ""
                        LogMessage(String.Concat(msg), LogMessageEnum.eNormal, gAutoLog, False)
                        If myService.Status = ServiceControllerStatus.Paused Then
                            LogMessage("Service already paused", LogMessageEnum.eNormal, gAutoLog, False)
                        Else
                            myService.Pause()
                            LogMessage("Issued pause command. ", LogMessageEnum.eNormal, gAutoLog, False)
                        End If

                    Case "toend"
                        msg = New String(4) {}
                        msg(0) = "Attempting to start the Service and wait, Service Name: "
                        msg(1) = Data(2)
                        msg(2) = " on computer "
                        msg(3) = Data(1)
                        msg(4) = ""
                        LogMessage(String.Concat(msg), LogMessageEnum.eNormal, gAutoLog, False)
                        ' Starts the tick count from zero so the 60-tick limit below applies to
                        ' this wait only.
                        InitTimer()
                        If myService.Status <> ServiceControllerStatus.Stopped Then
                            myService.Stop() 'try to stop the service before issuing the start command
                        End If
                        ' Refresh is needed because ServiceController keeps the status from its
                        ' last read; with 250 ms sleeps and one tick per second, the loop gives up
                        ' after about 60 seconds, roughly 240 passes.
                        While (myService.Status <> ServiceControllerStatus.Stopped) And (gServiceTimeout < 60)
                            ' DoEvents keeps the application's window responsive during the wait.
                            System.Windows.Forms.Application.DoEvents()
                            System.Threading.Thread.Sleep(250)
                            myService.Refresh()
                        End While 'if not stopped by now timeout
                        ' Stopping the timer freezes the count; the next InitTimer resets it.
                        gTimer.Stop()
                        ' The start is issued only if the stop finished within the wait.
                        If myService.Status = ServiceControllerStatus.Stopped Then
                            myService.Start()
                        Else
                            LogMessage("TimeOut Exceeded for Service ", LogMessageEnum.eError, True, False)
                        End If
                        ' Logged after both branches, including the timeout case where no start
                        ' was issued.
                        LogMessage("Issued start command.", LogMessageEnum.eNormal, gAutoLog, False)
                End Select
            End If

        Catch ex As Exception
            LogMessage("Could not execute Windows Service Control: " + gCommandName + " " + ex.Message, LogMessageEnum.eError, True, False)
        Finally
            ' Releases the controller's handle whether or not an exception occurred.
            myService.Dispose()
            myService = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Elapsed handler; it runs on a timer thread while the wait loop polls the counter.
    ''' </summary>
    Private Sub TimerTick()
        gServiceTimeout = gServiceTimeout + 1
    End Sub
End Module
