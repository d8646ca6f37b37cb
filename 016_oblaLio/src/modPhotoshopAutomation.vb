' Drives a hidden Photoshop instance through COM to open one image, optionally resize it and
' convert a companion file to greyscale, then save it in place or export it to a new path in a
' format picked from a MIME type. The caller passes a string array whose slots carry the source
' path, target path, overwrite answer, format spec, unit, resize spec and greyscale spec. Each
' step logs its progress. Both the normal end and the exception handler close the document and
' quit Photoshop.
Imports Photoshop

Module modPhotoshopAutomation
  Friend gSaveOptions As String
  Friend Sub RunPhotoshopAutomation(ByVal Data() As String, ByVal orgData() As String)
    Dim appRef As Photoshop.Application
    Dim docRef As Photoshop.Document
    Dim strParam() As String
    Dim opt, width, height As Object
    Dim iSize, resUnit, scaleStyles As String
    Dim saveOpt As Object
    Dim clsid As Guid
    Dim jpgQual As String
    appRef = Nothing
    docRef = Nothing
    Try
      LogMessage(CCM155, LogMessageEnum.eNormal, gAutoLog)
      LogMessage(CCM152, LogMessageEnum.eNormal, gAutoLog)
      clsid = New Guid("00000020-0000-0000-C000-000000000046")
      ' Photoshop is started from a fixed class ID and kept hidden with dialogs turned off, so the
      ' run needs no user input.
      appRef = Activator.CreateInstance(Type.GetTypeFromCLSID(clsid))
      appRef.Visible = False 'setting this to true shows Photoshop in the taskbar
      appRef.DisplayDialogs = PsDialogModes.psDisplayNoDialogs
      CObj(appRef).DisplayDialogs = PsDialogModes.psDisplayNoDialogs
      ' Either case sets both type and ruler units to pixels, so the width and height from Data(6)
      ' are always taken as pixels.
      Select Case Data(5)
        Case CCM153 'px
          appRef.Preferences.TypeUnits = PsTypeUnits.psTypePixels
          appRef.Preferences.RulerUnits = PsUnits.psPixels
        Case Else 'mm and all other
          appRef.Preferences.TypeUnits = PsTypeUnits.psTypePixels
          appRef.Preferences.RulerUnits = PsUnits.psPixels
      End Select
      LogMessage("Opening image: " & Data(1) & "...", LogMessageEnum.eNormal, gAutoLog)
      docRef = appRef.Open(Data(1))
      If Data(6) <> "" Then
        'setting resize parameters
        strParam = Split(Data(6), ";", -1, CompareMethod.Text)
        If strParam(0) = CCM154 Then 'do resize if necessary
          ' These strings only feed the log message below, and a missing value is logged as
          ' CCM153.
          iSize = CCM153
          resUnit = CCM153
          scaleStyles = CCM153
          height = Nothing
          width = Nothing
          opt = Nothing
          If strParam(1) <> "" Then 'width
            width = Val(strParam(1))
            iSize = strParam(1)
          End If
          If strParam(2) <> "" Then 'height
            height = Val(strParam(2))
            resUnit = strParam(2)
          End If
          If strParam(3) <> "" Then
            opt = Val(strParam(3))
            scaleStyles = strParam(3)
          End If
          LogMessage("Resizing image (" & iSize & " x " & resUnit & ", " & scaleStyles & ")", LogMessageEnum.eNormal, gAutoLog)
          docRef.ResizeImage(width, height, opt)
        End If
      End If
      If Data(7) <> "" Then 'convert to greyscale
        ' When the first field is G, the file named in the second field is opened, converted to
        ' greyscale and saved over itself, not the main image. Five fields must exist, since
        ' indexes 2 to 4 are read even though they are not used afterwards.
        Dim aryTemp() As String = Split(Data(7), gDel, -1, CompareMethod.Text)
        If aryTemp(0) = "G" Then
          Dim colorFile As String = aryTemp(1)
          Dim border As String = aryTemp(2)
          Dim removeColor As String = aryTemp(3)
          jpgQual = aryTemp(4)
          LogMessage("Converting image to greyscale (with alpha layer)", LogMessageEnum.eNormal, gAutoLog)
          Dim tempdocRef As Photoshop.Document
          tempdocRef = Nothing
          tempdocRef = appRef.Open(colorFile)
          tempdocRef.ChangeMode(PsChangeMode.psConvertToGrayscale)
          tempdocRef.Save()
        End If
      End If
      ' An empty target path saves the open document back over its source file.
      If Data(2) = "" Then
        LogMessage("Image saved, no save location.", LogMessageEnum.eNormal, gAutoLog)
        docRef.Save()
      Else
        LogMessage("Saving image as " & Data(4).Split(":"c)(0) & " to " & Data(2) & "...", LogMessageEnum.eNormal, gAutoLog)
        saveOpt = New Object
        'the mimetype gives you an indication of what type of file it is.
        Select Case Data(4).Split(":"c)(0) 'this is the file format without the compression type
          Case "image/bmp" 'BMP file
            clsid = New Guid("00000023-0000-0000-C000-000000000046")
            saveOpt = CType(Activator.CreateInstance(Type.GetTypeFromCLSID(clsid)), Photoshop.BMPSaveOptions)
            saveOpt.OS2Format = CBool(Data(4).Split(":"c)(1).Split(";"c)(0))
          Case "image/jpeg" 'JPG file
            clsid = New Guid("00000026-0000-0000-C000-000000000046")
            saveOpt = CType(Activator.CreateInstance(Type.GetTypeFromCLSID(clsid)), Photoshop.JPEGSaveOptions)
            saveOpt.Quality = CInt(Data(4).Split(":"c)(1))
          Case "image/tiff" 'TIF file
            clsid = New Guid("00000028-0000-0000-C000-000000000046")
            saveOpt = CType(Activator.CreateInstance(Type.GetTypeFromCLSID(clsid)), Photoshop.TiffSaveOptions)
            Select Case Data(4).Split(":"c)(1).Split(";"c)(0) 'compression
              Case "none"
                saveOpt.SaveImageCompression = PsTiffEncodingType.psNoTIFFCompression
              Case "lzw"
                saveOpt.SaveImageCompression = PsTiffEncodingType.psTiffLZW
              Case "jpg"
                saveOpt.SaveImageCompression = PsTiffEncodingType.psTiffJPEG
                ' A field must follow the semicolon, even if it is empty, or this index raises an
                ' error.
                If Data(4).Split(":"c)(1).Split(";"c)(1) <> "" Then
                  saveOpt.JPEGQuality = Val(Data(4).Split(":"c)(1).Split(";"c)(1))
                End If
              Case "zip"
                saveOpt.SaveImageCompression = PsTiffEncodingType.psTiffZIP
              Case Else
                saveOpt.SaveImageCompression = PsTiffEncodingType.psNoTIFFCompression
            End Select
          Case "image/png"
            saveOpt = New Photoshop.PNGSaveOptions
        End Select
        ' An existing target is replaced only when Data(3) equals CCM040. Otherwise the export is
        ' skipped, and the jump still reaches the cleanup below.
        If IO.File.Exists(Data(2)) = True Then
          'file exists, check if overwrite
          If Data(3) = CCM040 Then 'Yes, delete file
            IO.File.Delete(Data(2)) 'delete file
          Else
            LogMessage("System failed to overwrite the file.", LogMessageEnum.eError, True)
            GoTo EndProcess
          End If
        End If
        docRef.SaveAs(Data(2), saveOpt, False, PsExtensionType.psLowercase) 'new naming
      End If
EndProcess:
      LogMessage("Closing image", LogMessageEnum.eNormal, gAutoLog)
      docRef.Close()
      LogMessage("Closing Photoshop", LogMessageEnum.eNormal, gAutoLog)
      appRef.Quit()
      docRef = Nothing
      appRef = Nothing
    Catch ex As Exception
      LogMessage(CCM103 & gCommandName & CCM104 & ex.Message, LogMessageEnum.eError, True)
      If docRef IsNot Nothing Then
        docRef.Close()
      End If
      If appRef IsNot Nothing Then
        appRef.Quit()
      End If
      docRef = Nothing
      appRef = Nothing
    End Try
  End Sub
End Module
