' Builds one composite image from four color-separation files with GdPicture, optionally resizes
' it, and saves it in a format chosen by the output path's extension. RunCMYK2Composite reads its
' paths and options from the Data array. Entries 1 to 4 are the plane files, in the order they
' reach the composite call; entry 5 is the output path; entries 6 to 9 hold the resize settings.
' Each load runs only if the one before it succeeded, so a failed load or composite logs the
' status and skips every later step. A single GdPictureImaging instance owns all image handles and
' is cleared and disposed in Finally on every path.
Imports GdPicture9
Module modCMYK2Composite

    ''' <summary>
    ''' Data(0) is not read. A Data array too short for an index that is reached, or a non-numeric
    ''' resize value, throws, and the Catch block logs it.
    ''' </summary>
    Friend Sub RunCMYK2Composite(ByVal Data() As String, ByVal orgData() As String)

        ' Created outside the Try so the Finally block can always clean it up, including after
        ' Exit Sub.
        Dim MyImage As New GdPictureImaging
        Try
            LogMessage("Searching Color Separate Files", LogMessageEnum.eNormal, gAutoLog)

            'Do include the following line once only in your application to register your license.
            Dim MyLicenseManager As New LicenseManager
            MyLicenseManager.RegisterKEY("YOUR-GDPICTURE-LICENSE-KEY")

            Dim Cyan As Integer
            Dim Magenta As Integer
            Dim Yellow As Integer
            Dim Black As Integer
            Dim Composite As Integer

            ' The variable names do not follow the array order: Data(1) loads into Cyan, Data(2)
            ' into Magenta, Data(3) into Yellow and Data(4) into Black, and that order is what
            ' reaches CreateGdPictureImageFromCMYKSep.
            Dim KCMY As String = Data(1)
            Dim CyanFile As String = Data(2)
            Dim MagentaFile As String = Data(3)
            Dim YellowFile As String = Data(4)
            Dim BlackFile As String = Data(5)

            ' The output is deleted before anything is loaded, so a run that fails later leaves no
            ' earlier result at this path.
            If IO.File.Exists(BlackFile) Then
                IO.File.Delete(BlackFile)
            End If


            LogMessage("Checking to Validity of " & KCMY & ".", LogMessageEnum.eNormal, gAutoLog)

            ' A returned handle of 0 means the load failed. Only this first failure uses Exit Sub;
            ' later failures fall through the nested Else blocks to the end of the Try.
            Cyan = MyImage.CreateGdPictureImageFromFile(KCMY)  'fullpath included
            If (Cyan = 0) Then
                LogMessage("Could not load image. Status= " & MyImage.GetStat.ToString, LogMessageEnum.eError)
                MyImage.ReleaseGdPictureImage(Cyan)
                Exit Sub
            End If
            ' Width and height come from the first plane, not the composite, and drive the
            ' percentage resize below.
            Dim cWidth As Integer = MyImage.GetWidth(Cyan)
            Dim cHeight As Integer = MyImage.GetHeight(Cyan)
            LogMessage("Loading " & CyanFile & ".", LogMessageEnum.eNormal, gAutoLog)

            Magenta = MyImage.CreateGdPictureImageFromFile(CyanFile)  'fullpath included
            If (Magenta = 0) Then
                LogMessage("Could not load image. Status= " & MyImage.GetStat.ToString, LogMessageEnum.eError)
                MyImage.ReleaseGdPictureImage(Magenta)
            Else

                LogMessage("Loading " & MagentaFile & ".", LogMessageEnum.eNormal, gAutoLog)
                Yellow = MyImage.CreateGdPictureImageFromFile(MagentaFile)  'fullpath included
                If (Yellow = 0) Then
                    LogMessage("Could not load image. Status= " & MyImage.GetStat.ToString, LogMessageEnum.eError)
                    MyImage.ReleaseGdPictureImage(Yellow)
                Else
                    LogMessage("Loading " & YellowFile & ".", LogMessageEnum.eNormal, gAutoLog)
                    Black = MyImage.CreateGdPictureImageFromFile(YellowFile)  'fullpath included
                    If (Black = 0) Then
                        LogMessage("Could not load image. Status= " & MyImage.GetStat.ToString, LogMessageEnum.eError)
                    Else
                        LogMessage("Creating Composite ", LogMessageEnum.eNormal, gAutoLog)
                        ' The four plane handles are passed in the order Data(1) to Data(4) were
                        ' loaded.
                        Composite = MyImage.CreateGdPictureImageFromCMYKSep(Cyan, Magenta, Yellow, Black)
                        If (Composite = 0) Then
                            LogMessage("Could not create composite page. Status= " & MyImage.GetStat.ToString, LogMessageEnum.eError)
                            MyImage.ReleaseGdPictureImage(Composite)
                        Else

                            ' Once the composite exists, it is a separate handle, so the four
                            ' planes are released before the resize and save steps.
                            MyImage.ReleaseGdPictureImage(Cyan)
                            MyImage.ReleaseGdPictureImage(Magenta)
                            MyImage.ReleaseGdPictureImage(Yellow)
                            MyImage.ReleaseGdPictureImage(Black)

                            ' Only "Percentage" and "Resize" resize; any other value saves at
                            ' the composite's own size.
                            Dim resizeType As String = Data(6)

                            ' The comparison is case-sensitive, so "percentage" falls through to
                            ' saving at the composite's own size.
                            If resizeType = "Percentage" Then
                                LogMessage("Resize by percentage of " & Data(7) & "% to Width: " & Int(cWidth / 100 * Integer.Parse(Data(7))).ToString & " and Height: " & Int(cHeight / 100 * Integer.Parse(Data(7))).ToString & ".", LogMessageEnum.eNormal, gAutoLog)

                                ' Each dimension is the first plane's size divided by 100, times
                                ' Data(7), truncated by Int. For example, a width of 1234 with
                                ' Data(7) = 33 gives 1234 / 100 * 33 = 407.22, so 407. The call's
                                ' result is tested as a condition: a nonzero status counts as
                                ' failure, which logs the error, but saving still goes ahead.
                                If MyImage.Resize(Composite, Int(cWidth / 100 * Integer.Parse(Data(7))), Int(cHeight / 100 * Integer.Parse(Data(7))), Drawing.Drawing2D.InterpolationMode.Default) Then
                                    LogMessage("Could not resize image. Status= " & MyImage.GetStat.ToString, LogMessageEnum.eError)
                                End If
                            ElseIf resizeType = "Resize" Then
                                LogMessage("Resize by Width: " & Data(8) & " and Height: " & Data(9) & ".", LogMessageEnum.eNormal, gAutoLog)

                                ' Data(8) and Data(9) are absolute pixel width and height. As with
                                ' the percentage branch, a resize failure is only logged.
                                If MyImage.Resize(Composite, Integer.Parse(Data(8)), Integer.Parse(Data(9)), Drawing.Drawing2D.InterpolationMode.Default) Then
                                    LogMessage("Could not resize image. Status= " & MyImage.GetStat.ToString, LogMessageEnum.eError)
                                End If
                            End If


                            ' The extension is uppercased so ".jpg" and ".JPG" both match. Longer
                            ' forms such as ".jpeg" or ".tiff" reach Case Else.
                            Dim imgExt As String = IO.Path.GetExtension(BlackFile).ToUpper
                            Select Case imgExt
                                Case ".JPG"
                                    LogMessage("Saving to " & BlackFile & " with optimized JPG Compression.", LogMessageEnum.eNormal, gAutoLog)

                                    ' The third argument is the JPEG quality. As with Resize, a
                                    ' nonzero return is treated as a failed save.
                                    If MyImage.SaveAsJPEG(Composite, BlackFile, 90) Then
                                        LogMessage("Could not save converted image. Status = " & MyImage.GetStat.ToString, LogMessageEnum.eError)
                                    Else
                                        LogMessage("Done.", LogMessageEnum.eNormal, gAutoLog)
                                    End If

                                Case ".PNG"
                                    LogMessage("Saving to " & BlackFile & ".", LogMessageEnum.eNormal, gAutoLog)

                                    If MyImage.SaveAsPNG(Composite, BlackFile) Then
                                        LogMessage("Could not save converted image. Status = " & MyImage.GetStat.ToString, LogMessageEnum.eError)
                                    Else
                                        LogMessage("Done.", LogMessageEnum.eNormal, gAutoLog)
                                    End If

                                Case ".BMP"
                                    LogMessage("Saving to " & BlackFile & ".", LogMessageEnum.eNormal, gAutoLog)

                                    If MyImage.SaveAsBMP(Composite, BlackFile) Then
                                        LogMessage("Could not save converted image. Status = " & MyImage.GetStat.ToString, LogMessageEnum.eError)
                                    Else
                                        LogMessage("Done.", LogMessageEnum.eNormal, gAutoLog)
                                    End If

                                Case ".GIF"
                                    LogMessage("Saving to " & BlackFile & ".", LogMessageEnum.eNormal, gAutoLog)

                                    If MyImage.SaveAsGIF(Composite, BlackFile) Then
                                        LogMessage("Could not save converted image. Status = " & MyImage.GetStat.ToString, LogMessageEnum.eError)
                                    Else
                                        LogMessage("Done.", LogMessageEnum.eNormal, gAutoLog)
                                    End If

                                Case ".TIF"
                                    LogMessage("Saving to " & BlackFile & " with optimized LZW Compression.", LogMessageEnum.eNormal, gAutoLog)

                                    ' The compression mode is left to the library via
                                    ' TiffCompressionAUTO, whatever the log text says about LZW.
                                    If MyImage.SaveAsTIFF(Composite, BlackFile, TiffCompression.TiffCompressionAUTO, 90) Then
                                        LogMessage("Could not save converted image. Status = " & MyImage.GetStat.ToString, LogMessageEnum.eError)
                                    Else
                                        LogMessage("Done.", LogMessageEnum.eNormal, gAutoLog)
                                    End If

                                ' No file is written in this case, but the composite is still
                                ' released below.
                                Case Else
                                    'If any other file format is detected, then exit with error message.  
                                    LogMessage("Could not determine image type for conversion. Please check action input settings and re-run.", LogMessageEnum.eError, True)
                            End Select
                            ' The composite is released after every branch of the Select,
                            ' including the unknown-extension case.
                            MyImage.ReleaseGdPictureImage(Composite)
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            'Trouble in River City!?  
            LogMessage("An exception was thrown in " & gCommandName & ": " & ex.Message, LogMessageEnum.eError, True)

        Finally
            'Liberate GdPicture resources and release file lock.  
            MyImage.ClearGdPicture()
            ' This runs after success, after any caught exception, and after the early Exit Sub.
            MyImage.Dispose()
        End Try
    End Sub

End Module
