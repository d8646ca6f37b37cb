' Converts a PostScript file to PDF through the Acrobat Distiller COM object and reports its
' progress through LogMessage. RunPS2PDF reads its settings from positional entries of Data,
' starts the conversion, then keeps or deletes a sidecar log file and optionally removes the
' source. The Distiller event handlers run while the conversion is underway. They share module
' state with RunPS2PDF: they collect log lines in gMessages and set iError on failure, and
' RunPS2PDF reads both after FileToPDF returns.
Imports ACRODISTXLib

Module modPS2PDF
    ''' <summary>
    ''' Holds every non-empty Distiller log line from the current run so SaveLogfile can write them
    ''' out; RunPS2PDF resets it after each run, on success or error, so lines never carry into the
    ''' next conversion.
    ''' </summary>
    Private gMessages As New Collection
    Private WithEvents aDist As PdfDistiller
    Private iShowMessages As Integer
    ''' <summary>
    ''' Set by OnJobFail or by a "no pdf file produced" log line; it controls both SAVEONERROR and
    ''' deletion of the source.
    ''' </summary>
    Private iError As Boolean

    Friend Sub RunPS2PDF(ByVal Data() As String, ByVal orgData() As String)
        On Error GoTo ErrHand
        aDist = New PdfDistiller
        Dim strPhase As String

        LogMessage("Converting Postscript file to PDF file [" & Data(2) & "].....", LogMessageEnum.eNormal, gAutoLog)

        strPhase = "Init"

        'Setting up the PdfDistiller
        strPhase = "Setup"
        ' A non-numeric Data(5) raises an error here and ends the run through ErrHand with phase
        ' "Setup".
        iShowMessages = CType(Data(5), Integer)
        iError = False
        aDist.bSpoolJobs = False
        If Not Data(4) = "" Then
            aDist.bShowWindow = CType(Data(4), Integer)
        Else
            aDist.bShowWindow = False
        End If

        strPhase = "Convert"
        ' Data(1) is the PostScript input, Data(2) the PDF output and Data(3) is passed through as
        ' the third Distiller argument.
        aDist.FileToPDF(Data(1), Data(2), Data(3))

        strPhase = "Cleanup"
        aDist = Nothing

        ' And binds tighter than Or, so this reads SAVE, or SAVEONERROR with a failure; e.g.
        ' SAVEONERROR on a clean run falls to the Else branch and deletes any stale log.
        If Data(6) = "SAVE" Or Data(6) = "SAVEONERROR" And iError Then
            If gMessages.Count > 0 Then SaveLogfile(Data(2))
        Else
            ' The log path is the PDF's folder plus its base name with ".log", e.g. C:\out\a.pdf
            ' gives C:\out\a.log, matching SaveLogfile.
            If IO.File.Exists(IO.Path.GetDirectoryName(Data(2)) & "\" & IO.Path.GetFileNameWithoutExtension(Data(2)) & ".log") Then IO.File.Delete(IO.Path.GetDirectoryName(Data(2)) & "\" & IO.Path.GetFileNameWithoutExtension(Data(2)) & ".log")
        End If
        gMessages = New Collection

        ' The source is removed only when Data(7) is "1" and no failure was flagged, so failed
        ' input stays for inspection.
        If Not iError And Data(7) = "1" Then
            IO.File.Delete(Data(1))
            LogMessage("Deleted postscript file [" & Data(1), LogMessageEnum.eNormal, gAutoLog)
        End If

        Exit Sub

ErrHand:
        LogMessage(">>> ERROR in " & gCommandName & " (phase=" & strPhase & "): " & Err.Description, LogMessageEnum.eError, True)
        gMessages = New Collection
    End Sub

    Private Sub SaveLogfile(ByVal PDFfile As String)
        On Error GoTo ErrHand

        Dim sMessage As String
        ' Each message is appended, so an existing log file with the same name grows rather than
        ' being replaced.
        For Each sMessage In gMessages
            IO.File.AppendAllText(IO.Path.GetDirectoryName(PDFfile) & "\" & IO.Path.GetFileNameWithoutExtension(PDFfile) & ".log", sMessage & Environment.NewLine)
        Next
        LogMessage("Saved logfile [" & IO.Path.GetDirectoryName(PDFfile) & "\" & IO.Path.GetFileNameWithoutExtension(PDFfile) & ".log]", LogMessageEnum.eNormal, gAutoLog)
        Exit Sub

ErrHand:
        LogMessage("WARNING: Could not save logfile [" & Err.Description & "]", LogMessageEnum.eWarning, gAutoLog)
    End Sub

    Private Sub aDist_OnJobDone(ByVal strInputPostScript As String, ByVal strOutputPDF As String) Handles aDist.OnJobDone
        LogMessage("Conversion of [" & strInputPostScript & "] complete", LogMessageEnum.eNormal, gAutoLog)
    End Sub

    Private Sub aDist_OnJobFail(ByVal strInputPostScript As String, ByVal strOutputPDF As String) Handles aDist.OnJobFail
        LogMessage("Conversion of [" & strInputPostScript & "] failed!", LogMessageEnum.eError, True)
        iError = True
    End Sub

    Private Sub aDist_OnJobStart(ByVal strInputPostScript As String, ByVal strOutputPDF As String) Handles aDist.OnJobStart
        LogMessage("Conversion started, working on [" & strInputPostScript & "].....", LogMessageEnum.eNormal, gAutoLog)
    End Sub

    Private Sub aDist_OnLogMessage(ByVal strMessage As String) Handles aDist.OnLogMessage
        On Error GoTo ErrHand
        ' Removing CR and LF keeps each message on one log line and lets line-break-only messages
        ' be dropped by the empty check.
        strMessage = strMessage.Replace(ControlChars.Lf, "")
        strMessage = strMessage.Replace(ControlChars.Cr, "")

        If Not strMessage = "" Then
            gMessages.Add(strMessage)

            ' Only this text marks the job as failed; lines with "error:", "warning:" or
            ' "flushing:" are logged as warnings without setting iError.
            If strMessage.Contains("no pdf file produced") Then
                LogMessage(strMessage, LogMessageEnum.eError, True)
                iError = True
            ElseIf strMessage.Contains("error:") Then
                LogMessage(strMessage, LogMessageEnum.eWarning, gAutoLog)
            ElseIf strMessage.Contains("warning:") Then
                LogMessage(strMessage, LogMessageEnum.eWarning, gAutoLog)
            ElseIf strMessage.Contains("flushing:") Then
                LogMessage(strMessage, LogMessageEnum.eWarning, gAutoLog)
            ElseIf iShowMessages = 1 Then
                LogMessage(strMessage, LogMessageEnum.eNormal, gAutoLog)
            End If

        End If
        Exit Sub

ErrHand:
        LogMessage("ERROR in aDistLogmessage: " & Err.Description, LogMessageEnum.eError, True)
    End Sub
End Module
