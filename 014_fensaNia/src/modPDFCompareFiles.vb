''' <summary>
''' Compares the text of two PDF files line by line and writes the mismatches to a report file.
''' RunPDFCompareFiles takes its paths and page range from a string array and extracts the
''' raw-layout text of each PDF into its own temporary file. It then hands both temp paths to
''' CompareFiles, which reads them in step and returns one FileDifference per line number whose
''' lines differ. RunPDFCompareFiles writes those as paired report entries and logs how many there
''' are, and its Finally block deletes the temporary files on success and on error.
''' </summary>
Module modPDFCompareFiles

    ''' <summary>
    ''' Holds the two differing lines and the 1-based line number they share; the values are set
    ''' once in the constructor and only read afterwards.
    ''' </summary>
    Private Class FileDifference
        Private _Content1 As String
        Private _Content2 As String
        Private _Line As Long

        Public Sub New(ByVal content1 As String, ByVal content2 As String, ByVal position As Long)
            _Content1 = content1
            _Content2 = content2
            _Line = position
        End Sub

        Public ReadOnly Property File1Content() As String
            Get
                Return _Content1
            End Get
        End Property
        Public ReadOnly Property File2Content() As String
            Get
                Return _Content2
            End Get
        End Property


        Public ReadOnly Property FilePosition() As Long
            Get
                Return _Line
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Data(1) and Data(2) are the PDF paths, Data(3) the report path, and Data(4) and Data(5) the
    ''' start and end pages, where 0 means first and last page. Errors are logged, not rethrown.
    ''' </summary>
    Friend Sub RunPDFCompareFiles(ByVal Data() As String, ByVal orgData() As String)
        Dim oPdfOp As PDFTech.PDFOperation = Nothing
        Dim sTempFile1 As String = ""
        Dim sTempFile2 As String = ""

        Try
            ' GetTempFileName creates both files up front, so the Finally block finds files to
            ' delete even if extraction fails partway.
            sTempFile1 = System.IO.Path.GetTempFileName
            sTempFile2 = System.IO.Path.GetTempFileName
            PDFTech.PDFDocument.License = modCommon.DecryptText(My.Resources.cn)

            LogMessage("Comparing PDF files:" & vbCrLf & Data(1) & vbCrLf & "and " & vbCrLf & Data(2), LogMessageEnum.eNormal, gAutoLog, False)

            Dim eExtractType As PDFTech.LayoutType
            Dim sMask As String = ""
            Dim lStartPage As Integer
            Dim lEndPage As Integer

            lStartPage = Integer.Parse(Data(4))
            lEndPage = Integer.Parse(Data(5))
            eExtractType = PDFTech.LayoutType.eRawLayout

            ' For example, a start of 0 and an end of 0 on a 12-page PDF become pages 1 to 12.
            If lStartPage = 0 Then
                lStartPage = 1
            End If

            LogMessage("Creating PDF Document(s)...", LogMessageEnum.eNormal, gAutoLog, False)
            oPdfOp = New PDFTech.PDFOperation(Data(1), "")
            ' The end page is resolved from the first document's page count.
            If lEndPage = 0 Then
                lEndPage = oPdfOp.PagesCount
            End If
            System.IO.File.WriteAllText(sTempFile1, oPdfOp.ExtractText(lStartPage, lEndPage, eExtractType))
            ' The first document is closed before oPdfOp is reused for the second.
            oPdfOp.Close()

            oPdfOp = New PDFTech.PDFOperation(Data(2), "")
            If lEndPage = 0 Then
                lEndPage = oPdfOp.PagesCount
            End If
            System.IO.File.WriteAllText(sTempFile2, oPdfOp.ExtractText(lStartPage, lEndPage, eExtractType))
            oPdfOp.Close()

            ' Start to compare the files
            Dim ff As List(Of FileDifference) = CompareFiles(sTempFile1, sTempFile2)

            ' The old report is removed first because AppendAllText adds to an existing file
            ' rather than replacing it.
            If System.IO.File.Exists(Data(3)) Then System.IO.File.Delete(Data(3))

            ' Each difference gives two report lines with the same number, e.g. "File 1 - Line
            ' Number: 7 : : text" followed by the File 2 line.
            For Each fd As FileDifference In ff
                System.IO.File.AppendAllText(Data(3), "File 1 - Line Number: " & fd.FilePosition.ToString & " : " & ": " & fd.File1Content & vbCrLf)
                System.IO.File.AppendAllText(Data(3), "File 2 - Line Number: " & fd.FilePosition.ToString & " : " & ":" & fd.File2Content & vbCrLf)
            Next

            If ff.Count = 0 Then
                LogMessage("PDF Files are equal...", LogMessageEnum.eNormal, gAutoLog, False)
            ElseIf ff.Count = 1 Then
                LogMessage("PDF Files have 1 difference...", LogMessageEnum.eNormal, gAutoLog, False)
            Else
                LogMessage("PDF Files have " & ff.Count.ToString & " differences...", LogMessageEnum.eNormal, gAutoLog, False)
            End If

            LogMessage("PDF Difference written to file '" & Data(3) & "' ", LogMessageEnum.eNormal, gAutoLog, False)

            LogMessage("Compare PDF files completed", LogMessageEnum.eNormal, gAutoLog, False)

        Catch ex As Exception
            LogMessage("Error processing " & gCommandName & ": " & ex.Message, LogMessageEnum.eError, True, False)
            Try
                ' Any error from Abort is swallowed so the temp-file cleanup in Finally still
                ' runs.
                oPdfOp.Abort()
            Catch
            End Try
        Finally
            If System.IO.File.Exists(sTempFile1) Then
                System.IO.File.Delete(sTempFile1)
            End If
            If System.IO.File.Exists(sTempFile2) Then
                System.IO.File.Delete(sTempFile2)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Returns an empty list when both paths are the same string, the list of differing lines when
    ''' both files exist, and Nothing when either file is missing or reading throws. UTF-8 matches
    ''' the default encoding of File.WriteAllText.
    ''' </summary>
    Private Function CompareFiles(ByVal file1 As String, ByVal file2 As String) As List(Of FileDifference)
        Dim fDiff As New List(Of FileDifference)
        Try
            If file1 = file2 Then
                Return fDiff

            ElseIf IO.File.Exists(file1) AndAlso IO.File.Exists(file2) Then
                ' The counter advances once per loop pass, so the numbers run up to the line count
                ' of the longer file.
                Dim fileLine As Long = 1
                Dim line1 As String
                Dim line2 As String
                Using sr1 As New System.IO.StreamReader(file1, System.Text.Encoding.UTF8), sr2 As New System.IO.StreamReader(file2, System.Text.Encoding.UTF8)
                    ' The loop runs until both files are read, so extra lines at the end of either
                    ' file are reported against an empty line.
                    Do While Not sr1.EndOfStream OrElse Not sr2.EndOfStream
                        If Not sr1.EndOfStream Then
                            line1 = sr1.ReadLine
                        Else
                            line1 = ""
                        End If
                        If Not sr2.EndOfStream Then
                            line2 = sr2.ReadLine
                        Else
                            line2 = ""
                        End If
                        ' Lines are matched only by position, so one inserted line shifts every
                        ' later line and each of them is reported as a difference.
                        If line1 = line2 Then
                        Else
                            fDiff.Add(New FileDifference(line1, line2, fileLine))
                        End If
                        fileLine += 1
                    Loop
                    Return fDiff
                End Using
            End If
            ' Reached only when at least one of the two files does not exist.
            Return Nothing

        Catch ex As Exception
            LogMessage("Error file compare: " & ex.Message, LogMessageEnum.eError, True, False)
            Return Nothing
        End Try
    End Function

End Module
