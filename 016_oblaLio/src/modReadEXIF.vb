''' <summary>
''' Reads image metadata from a file and stores the result in a script variable. Data(1) names the
''' file. Data(4) picks the mode: "readAll" builds a multi-line report of every field, and any other
''' value returns the one field named by Data(2). The text is saved under the name in orgData(3).
''' Any exception stops the run before the save and is logged as an error.
''' </summary>
Module modReadEXIF
    ''' <summary>
    ''' Data must have at least five elements, because Data(4) is read on every path. The target
    ''' variable name comes from orgData(3) rather than Data(3).
    ''' </summary>
    Friend Sub RunReadEXIF(ByVal Data() As String, ByVal orgData() As String)
        Try
            LogMessage("Start: Run module Read EXIF [" & Data(1) & "]", LogMessageEnum.eNormal, gAutoLog, False)

            ' The metadata is read here. If this throws, the Catch logs it and no variable is
            ' written.
            Dim ep As New modEXIF(Data(1))
            Dim tmp As String = ""
            ' The comparison is exact and case-sensitive, so "ReadAll" or "readall" falls through
            ' to the single-field lookup.
            If Data(4) = "readAll" Then
                ' Each field becomes a "Label: value" line joined with CRLF. Date and number
                ' fields go through ToString, so their text depends on the current culture.
                tmp = tmp & "Artist: " & ep.Artist & vbCrLf
                tmp = tmp & "Description: " & ep.Description & vbCrLf
                tmp = tmp & "Title: " & ep.Title & vbCrLf
                tmp = tmp & "User Comment: " & ep.UserComment & vbCrLf
                tmp = tmp & "Copyright: " & ep.Copyright & vbCrLf
                tmp = tmp & "Width: " & ep.Width.ToString & vbCrLf
                tmp = tmp & "Height: " & ep.Height.ToString & vbCrLf
                tmp = tmp & "Resolution X: " & ep.ResolutionX.ToString & vbCrLf
                tmp = tmp & "Resolution Y: " & ep.ResolutionY.ToString & vbCrLf
                tmp = tmp & "Date Digitized: " & ep.DateTimeDigitized.ToString & vbCrLf
                tmp = tmp & "Date Last Modified: " & ep.DateTimeLastModified.ToString & vbCrLf
                tmp = tmp & "Date Original: " & ep.DateTimeOriginal.ToString & vbCrLf
                tmp = tmp & "Orientation: " & ep._Orientation & vbCrLf
                tmp = tmp & "Maker: " & ep.EquipmentMaker & vbCrLf
                tmp = tmp & "Model: " & ep.EquipmentModel & vbCrLf
                tmp = tmp & "ISO: " & ep.ISO.ToString & vbCrLf
                tmp = tmp & "Apeture: " & ep._Aperture & vbCrLf
                tmp = tmp & "ExposureMeteringMode: " & ep._ExposureMeteringMode & vbCrLf
                tmp = tmp & "ExposureProgram: " & ep._ExposureProgram & vbCrLf
                tmp = tmp & "ExposureTime: " & ep._ExposureTime & vbCrLf
                tmp = tmp & "Subject Distance: " & ep._SubjectDistance & vbCrLf
                tmp = tmp & "Flash Mode: " & ep._FlashMode & vbCrLf
                tmp = tmp & "Focal Length: " & ep.FocalLength.ToString & vbCrLf
                tmp = tmp & "Light Source: " & ep._LightSource & vbCrLf
                ' The last line gets no trailing CRLF, so the saved text does not end with a line
                ' break.
                tmp = tmp & "Software: " & ep.Software
                LogMessage("Read all EXIF information", LogMessageEnum.eNormal, gAutoLog, False)
            Else
                ' A key that matches no Case leaves tmp as the empty string. That empty value is
                ' still saved to the variable without any error. Matching is case-sensitive, so
                ' "iso" does not match "ISO".
                Select Case Data(2)
                    Case "aperture"
                        tmp = ep._Aperture
                    Case "artist"
                        tmp = ep.Artist
                    Case "copyright"
                        tmp = ep.Copyright
                    Case "dateDigitized"
                        tmp = ep.DateTimeDigitized.ToString
                    Case "dateLastModified"
                        tmp = ep.DateTimeLastModified.ToString
                    Case "dateOriginal"
                        tmp = ep.DateTimeOriginal.ToString
                    Case "description"
                        tmp = ep.Description
                    Case "equipmentMaker"
                        tmp = ep.EquipmentMaker
                    Case "equipmentModel"
                        tmp = ep.EquipmentModel
                    Case "exposureMeteringMode"
                        tmp = ep._ExposureMeteringMode
                    Case "exposureProgram"
                        tmp = ep._ExposureProgram
                    Case "exposureTime"
                        tmp = ep._ExposureTime
                    Case "flashMode"
                        tmp = ep._FlashMode
                    Case "focalLength"
                        tmp = ep.FocalLength.ToString
                    Case "height"
                        tmp = ep.Height.ToString
                    Case "ISO"
                        tmp = ep.ISO.ToString
                    Case "lightSource"
                        tmp = ep._LightSource
                    Case "orientation"
                        tmp = ep._Orientation
                    Case "resolutionX"
                        tmp = ep.ResolutionX.ToString
                    Case ""
                        tmp = ep.ResolutionY.ToString
                    Case "software"
                        tmp = ep.Software
                    Case "subjectDistance"
                        tmp = ep._SubjectDistance
                    Case "title"
                        tmp = ep.Title
                    Case "userComment"
                        tmp = ep.UserComment
                    Case "width"
                        tmp = ep.Width.ToString
                End Select

                ' Only the single-field path logs the value itself. The readAll path logs only a
                ' fixed message.
                LogMessage("Bien [" & Data(2) & "] = " & tmp, LogMessageEnum.eNormal, gAutoLog, False)
            End If

            'Luu vao bien
            Save2Variable(orgData(3), tmp)
            LogMessage("Save to Variable [" & orgData(3), LogMessageEnum.eNormal, gAutoLog, False)
        Catch ex As Exception
            ' The error is always logged, because True is passed where the other calls pass
            ' gAutoLog. The message names the current command through gCommandName. The exception
            ' is not rethrown, so the caller cannot tell that the run failed.
            LogMessage("Error in Thuc Hien " & gCommandName & " Chi Tiet: " & ex.Message, LogMessageEnum.eError, True, False)
        End Try
    End Sub
End Module
