' Converts a document to PDF through clsWordDoc, driven by the string array Data: slot 1 is the
' source, 2 the output path, 3 the overwrite mode, 4 the folder mode and 12 the printer to use.
' The run refuses the SYSTEM account, settles an existing output file, may create the output
' folder and may switch the Windows default printer before opening and exporting. Failures are
' logged rather than raised, and the Finally block restores the old default printer and finalizes
' the Word object on every exit, the early Exit Sub returns included.
Imports System.Drawing.Printing
Imports System.IO


Module modExportDOC2PDF

    ''' <summary>
    ''' Writes profile entries through the ANSI entry point; the broadcast that follows each write
    ''' tells running programs to reread the changed section.
    ''' </summary>
    Private Declare Function WriteProfileString Lib "kernel32" Alias "WriteProfileStringA" (ByVal lpszSection As String, ByVal lpszKeyName As String, ByVal lpszString As String) As Integer
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lparam As String) As Integer
    Private Const HWND_BROADCAST As Integer = &HFFFF
    Private Const WM_WININICHANGE As Integer = &H1A
    ' Overwrite modes (Data(3)) as the Export*2PDF forms store "always overwrite" in gData(2).
    Friend Const mckForcedCreatePDF As String = "True"
    Friend Const mckCreateOnefilePDF As String = "False"

    Friend Sub RunExportDOC2PDF(ByVal Data() As String, ByVal orgData() As String)
        Dim oWord As New clsWordDoc
        Dim sDefaultPrinter As String

        Try

            If SystemInformation.UserName.ToUpper = "SYSTEM" Then
                LogMessage("Export DOC to PDF with Word only can use under User account" _
                , modCommon.LogMessageEnum.eError _
                , True, False)
                Exit Sub
            End If

            ' And evaluates both sides; mode "True" deletes the old file, mode "False" stops with
            ' an error, and any other mode leaves an existing file to the exporter.
            If Data(3) = mckForcedCreatePDF And File.Exists(Data(2)) Then
                File.Delete(Data(2))
            ElseIf Data(3) = mckCreateOnefilePDF And File.Exists(Data(2)) Then
                LogMessage("Output file already existed: " _
                           & Data(2) & ".Please delete this file before running." _
                , modCommon.LogMessageEnum.eError, True, False)
                Exit Sub
            End If

            ' The folder is created here only when Data(4) holds the "%FLODir%" placeholder.
            If Not System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(Data(2))) _
                       And Data(4) = ("%FLODir%") Then
                System.IO.Directory.CreateDirectory(System.IO.Path.GetDirectoryName(Data(2)))
            End If

            LogMessage("Processing file: " & Data(1) & ".Please wait... " _
                       , modCommon.LogMessageEnum.eNormal _
                       , gAutoLog, False)
            ' Read before any switch so the Finally block can restore it; it stays Nothing when
            ' the run exits earlier, and the Finally check uses that to skip restoring.
            sDefaultPrinter = DefaultPrinterName()
            ' The comparison ignores case, so a default of "Printer A" with Data(12) set to
            ' "printer a" leaves the setting alone.
            If Data(12) <> ("%FLODfltPrinter%") And Data(12) <> "" Then


                If sDefaultPrinter.ToUpper <> Data(12).ToUpper Then
                    LogMessage("Change printer to must have printer: " & Data(12) _
                        , modCommon.LogMessageEnum.eNormal _
                        , gAutoLog, False)
                    SetDefaultPrinter(Data(12), "", "")
                End If
            End If
            If oWord.OpenDocument(Data(1)) Then
                If oWord.Export2PDF(Data) Then
                    LogMessage("Export DOC to PDF successful" _
                    , modCommon.LogMessageEnum.eNormal _
                    , gAutoLog, False)
                Else
                    LogMessage("Export DOC to PDF failed. Warning errors counted." _
                    , modCommon.LogMessageEnum.eError _
                    , True, False)
                End If
            Else
                LogMessage("Error " & Data(1) & " is not may be existed or may be is damaged." _
                    , modCommon.LogMessageEnum.eError _
                    , True, False)
            End If

            Exit Sub

        Catch ex As Exception
            LogMessage("Error occurs in: " & gCommandName & ". " & ex.Message _
                       , modCommon.LogMessageEnum.eError _
                       , True, False)
            Exit Sub
        Finally
            ' Same condition as the switch above, so the old default is written back only when it
            ' was replaced, after a failure too.
            If sDefaultPrinter IsNot Nothing AndAlso Data(12) <> "" AndAlso Data(12) <> ("%FLODfltPrinter%") _
                       AndAlso sDefaultPrinter.ToUpper <> Data(12).ToUpper Then
                SetDefaultPrinter(sDefaultPrinter, "", "")
            End If
            ' Runs after the early Exit Sub returns too, so it is called even when no document was
            ' opened.
            oWord.FinalizeDocument()
            oWord = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Builds "name,driver,port" (here "name,," since callers pass empty driver and port) into the
    ''' Device key of the windows section and broadcasts the change; any exception is swallowed, so
    ''' callers never learn of a failure.
    ''' </summary>
    Private Sub SetDefaultPrinter(ByVal PrinterName As String, ByVal DriverName As String, ByVal PrinterPort As String)

        Try
            Dim DeviceString As String
            DeviceString = PrinterName & "," & DriverName & "," & PrinterPort
            WriteProfileString("windows", "Device", DeviceString)
            SendMessage(HWND_BROADCAST, WM_WININICHANGE, 0, "windows")

            Return
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' A new PrinterSettings starts on the current default printer, so its name is the default; an
    ''' exception yields an empty string.
    ''' </summary>
    Private Function DefaultPrinterName() As String
        Dim aprinter As New System.Drawing.Printing.PrinterSettings
        Try

            Return aprinter.PrinterName
        Catch ex As Exception
            Return ""
        Finally
            aprinter = Nothing
        End Try
    End Function
End Module
