''' <summary>
''' Parses XML text from Data(1), where each "^" stands for a line break, and writes it to the path
''' in Data(2). Data(3) picks the mode: the file is either replaced or has the new XML appended.
''' Progress and any failure are reported through LogMessage.
''' </summary>
Module modXMLformat
    Friend Sub RunXMLformat(ByVal Data() As String, ByVal orgData() As String)
        Dim oXMLdoc As System.Xml.XmlDocument
        Dim sFilename As String
        Dim sInstr As String

        Try

            LogMessage(gResources.GetString("m_XMLformat") & Data(2) & "'", LogMessageEnum.eNormal, gAutoLog, False)

            oXMLdoc = New System.Xml.XmlDocument
            ' With no resolver, LoadXml does not fetch external DTDs or entities.
            oXMLdoc.XmlResolver = Nothing
            sInstr = Replace(Data(1), "^", vbCrLf)
            oXMLdoc.LoadXml(sInstr)

            ' Any value except the exact string "False" replaces the file; "False" appends.
            If Data(3) <> "False" Then
                If System.IO.File.Exists(Data(2)) Then
                    System.IO.File.Delete(Data(2))
                End If
                oXMLdoc.Save(Data(2))
            Else
                If System.IO.File.Exists(Data(2)) Then
                    LogMessage(gResources.GetString("m_AppendFile"), LogMessageEnum.eNormal, gAutoLog, False)
                    ' use a temp file since file is likely already open
                    sFilename = System.IO.Path.GetTempFileName
                    Try
                        ' Saving to the temp file first produces the document's serialized text,
                        ' which is then read back and appended.
                        oXMLdoc.Save(sFilename)

                        ' The same Encoding.Default is used for reading and writing, so the bytes
                        ' carry over unchanged.
                        Using sw As New System.IO.StreamWriter(Data(2), True, System.Text.Encoding.Default)
                            Using sr As New System.IO.StreamReader(sFilename, System.Text.Encoding.Default)
                                sw.Write(vbCrLf & sr.ReadToEnd())
                            End Using
                        End Using
                    Finally
                        ' toss temp file
                        System.IO.File.Delete(sFilename)
                    End Try
                Else
                    oXMLdoc.Save(Data(2))
                End If
            End If

            LogMessage(gResources.GetString("m_MessageDone"), LogMessageEnum.eNormal, gAutoLog, False)

        Catch ex As Exception
            ' Any exception, such as malformed XML or an I/O error, is logged as an error here and
            ' is not rethrown.
            LogMessage(gResources.GetString("m_XMLformat") & gCommandName & gResources.GetString("m_UPPFailed") & ex.Message, LogMessageEnum.eError, True, False)
        End Try

    End Sub

End Module
