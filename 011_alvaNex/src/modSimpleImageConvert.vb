''' <summary>
''' Converts one image file to another format with the GdPicture imaging library: it loads the file
''' at Data(1) and writes it to the path in Data(2), choosing the output encoder from the target's
''' extension. The imaging object is created before the Try and torn down in Finally, so cleanup
''' runs on every exit, including the early return after a failed load. Failures are reported
''' through LogMessage instead of being thrown, and any exception is caught and logged with the
''' current command name.
''' </summary>
Module modSimpleImageConvert
    Friend Sub RunSimpleImageConvert(ByVal Data() As String, ByVal orgData() As String)

        Dim ig As New GdPicture9.GdPictureImaging
        
        Try
            ' The format name is the upper-cased extension without its dot: for Data(2) =
            ' "out.png", GetExtension gives ".png", ToUpper gives ".PNG", and Substring(1, 3)
            ' gives "PNG".
            LogMessage("Using simple image convert for: " & Data(1) & " to " & System.IO.Path.GetExtension(Data(2)).ToUpper().Substring(1, System.IO.Path.GetExtension(Data(2)).Length - 1) & " format", LogMessageEnum.eNormal, gAutoLog, False)

            Dim License As New GdPicture9.LicenseManager()
            ' The license is registered before any load or save call, so the imaging calls below
            ' run with it already in place.
            License.RegisterKEY("YOUR_GDPICTURE_LICENSE_KEY")

            ' An existing target is deleted first, so after a failed load, failed save or
            ' unsupported extension no earlier output remains at that path.
            If System.IO.File.Exists(Data(2)) = True Then System.IO.File.Delete(Data(2))

            LogMessage("Converting " & Data(1) & " to ", LogMessageEnum.eNormal, gAutoLog, False)

            Dim imageID As Integer
            ' The returned handle identifies the loaded image in every later call; zero means the
            ' load failed.
            imageID = ig.CreateGdPictureImageFromFile(Data(1))

            If imageID = 0 Then
                ' GetStat reports the status of the last failed operation, which here is the load.
                LogMessage("Imaging ENGINE failed to load image data: " + ig.GetStat.ToString(), LogMessageEnum.eError, True, False)
                Dim bResFail As GdPicture9.GdPictureStatus = ig.ReleaseGdPictureImage(imageID)
                ' Exit Sub inside the Try still runs the Finally block, so the imaging object is
                ' cleared and disposed on this path too.
                Exit Sub
            End If

            ' Width and height are logged only after a successful load, since they need a valid
            ' handle.
            LogMessage("Width: " & ig.GetWidth(imageID).ToString() & "  Height: " & ig.GetHeight(imageID).ToString() & " pixels", LogMessageEnum.eNormal, gAutoLog, False)


            ' Matching is on the exact upper-cased extension; an unlisted extension falls to Case
            ' Else and nothing is written.
            Select Case System.IO.Path.GetExtension(Data(2)).ToUpper()
                Case ".JPEG", ".JPG"
                    LogMessage("Saving image did see jpeg im" & Data(2) & ".", LogMessageEnum.eNormal, gAutoLog, False)
                    ' The third argument is the JPEG quality, here set to the top of its scale.
                    If ig.SaveAsJPEG(imageID, Data(2), 100) <> GdPicture9.GdPictureStatus.OK Then
                        LogMessage("Imaging ENGINE failed to SAVE data: " + ig.GetStat.ToString(), LogMessageEnum.eError, True, False)
                    Else
                        LogMessage("SAVE complete", LogMessageEnum.eNormal, gAutoLog, False)
                    End If
                Case ".PNG"
                    LogMessage("Saving image did see png im" & Data(2) & ".", LogMessageEnum.eNormal, gAutoLog, False)
                    If ig.SaveAsPNG(imageID, Data(2)) <> GdPicture9.GdPictureStatus.OK Then
                        LogMessage("Imaging ENGINE failed to SAVE data: " + ig.GetStat.ToString(), LogMessageEnum.eError, True, False)
                    Else
                        LogMessage("SAVE complete", LogMessageEnum.eNormal, gAutoLog, False)
                    End If
                Case ".BMP"
                    LogMessage("Saving image did see bmp im" & Data(2) & ".", LogMessageEnum.eNormal, gAutoLog, False)
                    If ig.SaveAsBMP(imageID, Data(2)) <> GdPicture9.GdPictureStatus.OK Then
                        LogMessage("Imaging ENGINE failed to SAVE data: " + ig.GetStat.ToString(), LogMessageEnum.eError, True, False)
                    Else
                        LogMessage("SAVE complete", LogMessageEnum.eNormal, gAutoLog, False)
                    End If
                Case ".GIF"
                    LogMessage("Saving image did see bmp im" & Data(2) & ".", LogMessageEnum.eNormal, gAutoLog, False)
                    If ig.SaveAsGIF(imageID, Data(2)) <> GdPicture9.GdPictureStatus.OK Then
                        LogMessage("Imaging ENGINE failed to SAVE data: " + ig.GetStat.ToString(), LogMessageEnum.eError, True, False)
                    Else
                        LogMessage("SAVE complete", LogMessageEnum.eNormal, gAutoLog, False)
                    End If
                Case ".TIFF", ".TIF"
                    LogMessage("Saving image did see bmp im" & Data(2) & ".", LogMessageEnum.eNormal, gAutoLog, False)
                    ' TIFF output lets the library pick the compression scheme, with 100 passed as
                    ' the quality value.
                    If ig.SaveAsTIFF(imageID, Data(2), GdPicture9.TiffCompression.TiffCompressionAUTO, 100) <> GdPicture9.GdPictureStatus.OK Then
                        LogMessage("Imaging ENGINE failed to SAVE data: " + ig.GetStat.ToString(), LogMessageEnum.eError, True, False)
                    Else
                        LogMessage("SAVE complete", LogMessageEnum.eNormal, gAutoLog, False)
                    End If
                Case ".TGA"
                    LogMessage("Saving image did see bmp im" & Data(2) & ".", LogMessageEnum.eNormal, gAutoLog, False)
                    If ig.SaveAsTGA(imageID, Data(2)) <> GdPicture9.GdPictureStatus.OK Then
                        LogMessage("Imaging ENGINE failed to SAVE data: " + ig.GetStat.ToString(), LogMessageEnum.eError, True, False)
                    Else
                        LogMessage("SAVE complete", LogMessageEnum.eNormal, gAutoLog, False)
                    End If
                Case ".WMF"
                    LogMessage("Saving image did see bmp im" & Data(2) & ".", LogMessageEnum.eNormal, gAutoLog, False)
                    If ig.SaveAsWMF(imageID, Data(2)) <> GdPicture9.GdPictureStatus.OK Then
                        LogMessage("Imaging ENGINE failed to SAVE data: " + ig.GetStat.ToString(), LogMessageEnum.eError, True, False)
                    Else
                        LogMessage("SAVE complete", LogMessageEnum.eNormal, gAutoLog, False)
                    End If
                Case ".XPM"
                    LogMessage("Saving image did see xpm im" & Data(2) & ".", LogMessageEnum.eNormal, gAutoLog, False)
                    If ig.SaveAsXPM(imageID, Data(2)) <> GdPicture9.GdPictureStatus.OK Then
                        LogMessage("Imaging ENGINE failed to SAVE data: " + ig.GetStat.ToString(), LogMessageEnum.eError, True, False)
                    Else
                        LogMessage("SAVE complete", LogMessageEnum.eNormal, gAutoLog, False)
                    End If
                Case Else
                    ' No exception is raised here; the call ends normally, and the target path
                    ' stays empty because it was deleted earlier.
                    LogMessage("Not supported save file type: " + System.IO.Path.GetExtension(Data(2)).ToUpper() + " Please consult our web sites for information on supported file types", LogMessageEnum.eError, True, False)
            End Select

            ' The image handle is released after every save branch, including Case Else, before
            ' Finally clears the whole imaging object.
            Dim bRes As GdPicture9.GdPictureStatus = ig.ReleaseGdPictureImage(imageID)

        Catch ex As Exception
            ' Exceptions from any step, including file deletion and loading, end up here;
            ' gCommandName identifies the running command in the log.
            LogMessage("ERROR in Simple Image Convert of " & gCommandName & ": " & ex.Message, LogMessageEnum.eError, True, False)
        Finally
            ' ClearGdPicture runs before Dispose so the library drops its internal state before
            ' the object is released.
            ig.ClearGdPicture()
            ig.Dispose()
        End Try

    End Sub
End Module
