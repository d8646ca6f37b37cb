' Drives InDesign through late-bound COM to open one document and run up to three jobs on it: PDF
' export, packaging and EPS export. RunInDesignAutomation reads its settings from fixed positions
' of the Data array and stores the engine choice in gEngine. It then calls PrepareInDesign, the
' enabled jobs in that fixed order, and CleanupInDesign. Each helper fetches its own application
' object through CreateObject using gEngine and works on the active document, so PrepareInDesign
' must run first to make the input file the active one.
Option Explicit On

Imports System.IO

Friend Module modInDesignAutomation
  ''' <summary>
  ''' Engine name for the current run, set by RunInDesignAutomation before any helper is called;
  ''' every helper maps "SERVER" to the server ProgID and any other value to the desktop one.
  ''' </summary>
  Private gEngine As String = ""

  ''' <summary>
  ''' Data positions used: 1 input document, 2 keep-running flag, 3/6/9 enable flags for PDF,
  ''' package and EPS, 4 PDF preset name, 5 PDF output path, 7 package directory, 8 package option
  ''' digits, 10 EPS output path, 11 engine.
  ''' </summary>
  Friend Sub RunInDesignAutomation(ByVal Data() As String, ByVal orgData() As String)

    On Error GoTo ErrHandler

    modCommon.LogMessage("-- Executing InDesignAutomation...", modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)

    gEngine = Data(11)
    If gEngine = "" Then gEngine = "DESKTOP"
    modCommon.LogMessage(" • InDesign engine : " & gEngine, modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)

    ' The document is opened only when at least one job flag is exactly "1"; if opening fails the
    ' run stops before any job and before cleanup, so no close or quit happens.
    If Data(3) = "1" Or Data(6) = "1" Or Data(9) = "1" Then
      modCommon.LogMessage(" • document : " & Data(1), modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
      If Not PrepareInDesign(Data(1)) Then Exit Sub
    Else
      modCommon.LogMessage(">>> WARNING: No functions are enabled!", modCommon.LogMessageEnum.eWarning, modCommon.gAutoLog)
      Exit Sub
    End If

    If Data(3) = "1" Then ' PDF
      modCommon.LogMessage(" • function : PDF-Export", modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
      modCommon.LogMessage(" • PDF-preset : " & Data(4), modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
      ExportPDF(Data(1), Data(5), Data(4))
    End If

    If Data(6) = "1" Then ' Package
      modCommon.LogMessage(" • function : Package", modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
      Package(Data(7), Data(8))
    End If

    If Data(9) = "1" Then
      modCommon.LogMessage(" • function : EPS-Export", modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
      ExportEPS(Data(1), Data(10))
    End If

    ' Cleanup still runs after a job whose helper logged an error, because each helper handles and
    ' logs its own errors without rethrowing.
    CleanupInDesign(Data(2))

    Exit Sub

ErrHandler:
    modCommon.LogMessage(">>> ERROR in " & modCommon.gCommandName & ": " & Err.Description, modCommon.LogMessageEnum.eError, True)

  End Sub

  ''' <summary>
  ''' Returns True once the file exists and has been opened; returns False, after logging, when the
  ''' file is missing or any COM call raises an error.
  ''' </summary>
  Private Function PrepareInDesign(ByVal InputFile As String) As Boolean
    On Error GoTo ErrHandler

    Dim objInDesign As Object
    Dim objDoc As Object
    If File.Exists(InputFile) Then
      modCommon.LogMessage(" • launching/activating InDesign...", modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)

      Select Case gEngine
        Case "DESKTOP"
          objInDesign = CreateObject("InDesign.Application")
        Case "SERVER"
          objInDesign = CreateObject("InDesignServer.Application")
        Case Else
          objInDesign = CreateObject("InDesign.Application")
      End Select

      ' Every document already open is closed first, so the later helpers, which act on
      ' ActiveDocument, see the newly opened input file.
      For Each objDoc In objInDesign.Documents
        objDoc.Close(1852776480)
      Next

      objInDesign.Open(InputFile)
      objDoc = Nothing : objInDesign = Nothing
    Else
      modCommon.LogMessage(">>> ERROR: File [" & InputFile & "] not found!", modCommon.LogMessageEnum.eError, modCommon.gAutoLog)
      Return False
    End If

    Return True

ErrHandler:
    modCommon.LogMessage(">>> ERROR in ExportPDF: " & Err.Description, modCommon.LogMessageEnum.eError, True)
    On Error Resume Next
    objDoc = Nothing : objInDesign = Nothing
    Return False
  End Function

  ''' <summary>
  ''' Under On Error Resume Next a missing active document or failed close is ignored and the quit
  ''' step is still reached. InDesign is quit only when the engine is exactly "DESKTOP" and
  ''' KeepRunning is anything but "1"; a server engine, or an engine name that is neither value,
  ''' stays running.
  ''' </summary>
  Private Sub CleanupInDesign(ByVal KeepRunning As String)
    On Error Resume Next

    Dim objInDesign As Object
    Dim objDoc As Object

    Select Case gEngine
      Case "DESKTOP"
        objInDesign = CreateObject("InDesign.Application")
      Case "SERVER"
        objInDesign = CreateObject("InDesignServer.Application")
      Case Else
        objInDesign = CreateObject("InDesign.Application")
    End Select

    objDoc = objInDesign.ActiveDocument
    objDoc.Close(1852776480)

    If KeepRunning <> "1" And gEngine = "DESKTOP" Then
      modCommon.LogMessage(" • shutting down InDesign...", modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
      objInDesign.Quit(1852776480)
    End If

    objDoc = Nothing : objInDesign = Nothing
  End Sub

  ''' <summary>
  ''' Exports whichever document is active, which is the one PrepareInDesign opened, using the PDF
  ''' preset looked up by name.
  ''' </summary>
  Private Sub ExportPDF(ByVal InputFile As String, ByVal OutputFile As String, ByVal PDFpreset As String)

    On Error GoTo ErrHandler

    Dim objInDesign As Object
    Dim objDoc As Object
    Dim objPreset As Object

    Select Case gEngine
      Case "DESKTOP"
        objInDesign = CreateObject("InDesign.Application")
      Case "SERVER"
        objInDesign = CreateObject("InDesignServer.Application")
      Case Else
        objInDesign = CreateObject("InDesign.Application")
    End Select

    objDoc = objInDesign.ActiveDocument
    objPreset = objInDesign.PDFExportPresets.Item(PDFpreset)

    modCommon.LogMessage(" • exporting document to [" & OutputFile & "]...", modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
    objDoc.Export(1952403524, OutputFile, False, objPreset)

    objPreset = Nothing : objDoc = Nothing : objInDesign = Nothing

    modCommon.LogMessage(" • export complete", modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)

    Exit Sub

ErrHandler:
    modCommon.LogMessage(">>> ERROR in ExportPDF: " & Err.Description, modCommon.LogMessageEnum.eError, True)
    On Error Resume Next
    objPreset = Nothing : objDoc = Nothing : objInDesign = Nothing

  End Sub

  Private Sub ExportEPS(ByVal InputFile As String, ByVal OutputFile As String)

    On Error GoTo ErrHandler

    Dim objInDesign As Object
    Dim objDoc As Object

    Select Case gEngine
      Case "DESKTOP"
        objInDesign = CreateObject("InDesign.Application")
      Case "SERVER"
        objInDesign = CreateObject("InDesignServer.Application")
      Case Else
        objInDesign = CreateObject("InDesign.Application")
    End Select

    objDoc = objInDesign.ActiveDocument

    modCommon.LogMessage(" • exporting document to [" & OutputFile & "]...", modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
    objDoc.Export(1952400720, OutputFile, False) ' EPS Export

    objDoc = Nothing : objInDesign = Nothing

    modCommon.LogMessage(" • export complete", modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)

    Exit Sub

ErrHandler:
    modCommon.LogMessage(">>> ERROR in ExportEPS: " & Err.Description, modCommon.LogMessageEnum.eError, True)
    On Error Resume Next
    objDoc = Nothing : objInDesign = Nothing

  End Sub

  ''' <summary>
  ''' PackageOptions needs at least six digit characters, each turned into one Boolean (0 is False,
  ''' any other digit True); a shorter string or a non-digit makes CInt fail and the handler logs
  ''' it.
  ''' </summary>
  Private Sub Package(ByVal Outputdir As String, ByVal PackageOptions As String)

    On Error GoTo ErrHandler

    Dim objInDesign As Object
    Dim objDoc As Object

    Select Case gEngine
      Case "DESKTOP"
        objInDesign = CreateObject("InDesign.Application")
      Case "SERVER"
        objInDesign = CreateObject("InDesignServer.Application")
      Case Else
        objInDesign = CreateObject("InDesign.Application")
    End Select

    objDoc = objInDesign.ActiveDocument
    Directory.CreateDirectory(Outputdir)

    modCommon.LogMessage(" • packaging document to directory [" & Outputdir & "]...", modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)
    ' Characters 3 and 4 are passed in swapped positions. Example: "110100" gives True, True, then
    ' character 4 (True) before character 3 (False), then False, False, followed by the fixed
    ' False.
    objDoc.Package( _
      Outputdir, _
      CBool(CInt(Mid(PackageOptions, 1, 1))), _
      CBool(CInt(Mid(PackageOptions, 2, 1))), _
      CBool(CInt(Mid(PackageOptions, 4, 1))), _
      CBool(CInt(Mid(PackageOptions, 3, 1))), _
      CBool(CInt(Mid(PackageOptions, 5, 1))), _
      CBool(CInt(Mid(PackageOptions, 6, 1))), _
      False _
      )
    objDoc = Nothing : objInDesign = Nothing

    modCommon.LogMessage(" • export complete", modCommon.LogMessageEnum.eNormal, modCommon.gAutoLog)

    Exit Sub

ErrHandler:
    modCommon.LogMessage(">>> ERROR in ExportPDF: " & Err.Description, modCommon.LogMessageEnum.eError, True)
    On Error Resume Next
    objDoc = Nothing : objInDesign = Nothing

  End Sub

End Module
