' Splits one PDF into files of consecutive page ranges, each holding Data(3) pages, with any
' remainder going into a last, shorter file. Arguments arrive as a string array: Data(1) is the
' source path, Data(2) an optional output base path, and Data(3) the pages per file, which
' defaults to 1. The page ranges and output names are first built into a SplitFileInfo array, then
' handed to the PDFTech operation in one SplitFile call before Close. Any exception is logged as
' an error and the operation is aborted.
Option Strict On
Module modPDFSplitPages
	Friend Sub RunPDFSplitPages(ByVal Data() As String, ByVal orgData() As String)
		Dim tDoc As PDFTech.PDFOperation
		PDFTech.PDFDocument.License = "YOUR-PDFTECH-LICENSE-KEY"
		tDoc = Nothing
		Try
			LogMessage("RunPDFSplitPages: " & Data(1), LogMessageEnum.eNormal, gAutoLog, False)
			Dim mzFileName As String
			mzFileName = Data(1)
			If Data(2) <> "" Then mzFileName = Data(2)
			If Data(3) = "" Then Data(3) = "1"
			Dim Overwrite As Boolean
			Overwrite = False
			If Data(4) = "yes" Then
				Overwrite = True
			End If
			LogMessage("Pages per document: " & Data(3), LogMessageEnum.eNormal, gAutoLog, False)
			tDoc = New PDFTech.PDFOperation(Data(1), "")
			If tDoc.PagesCount = 1 Then
				LogMessage("Document has only one page.", LogMessageEnum.eNormal, gAutoLog, False)
			Else
				LogMessage("Document pages: " & tDoc.PagesCount.ToString, LogMessageEnum.eNormal, gAutoLog, False)
			End If


			Dim tFiles() As PDFTech.SplitFileInfo
			tFiles = Nothing
			Dim tPagesPerDoc As Integer
			tPagesPerDoc = Integer.Parse(Data(3))
			Dim divResult As Integer
			' Integer division: for 10 pages at 3 per file this gives 3, and the remainder of 1
			' adds a fourth file below.
			divResult = tDoc.PagesCount \ tPagesPerDoc
			Dim tModResult As Integer
			tModResult = tDoc.PagesCount - divResult * tPagesPerDoc
			Dim fileCount As Integer
			fileCount = 0
			If tModResult <> 0 Then divResult += 1
			ReDim tFiles(divResult - 1)
			Dim i As Integer
			For i = 0 To tFiles.Length - 1
				Dim tStart As Integer
				Dim tEnd As Integer
				tStart = i * tPagesPerDoc + 1
				tEnd = tStart + tPagesPerDoc - 1
				If tModResult <> 0 Then
					If i = tFiles.Length - 1 Then
						' The last range starts right after the full chunks: with 10 pages at 3
						' per file, i=3 gives a start of 10 and an end of 10.
						tStart = (i - 1) * tPagesPerDoc + tPagesPerDoc + 1
						tEnd = tStart + tModResult - 1
					End If
				End If
				tFiles(i) = New PDFTech.SplitFileInfo
				tFiles(i).beginPageNumber = tStart
				tFiles(i).endPageNumber = tEnd
				' Single-page ranges are named with one page number and others with begin-end,
				' placed beside the output base path or, when there is none, beside the source.
				If tFiles(i).beginPageNumber = tFiles(i).endPageNumber Then
					tFiles(i).fileName = IO.Path.GetDirectoryName(mzFileName) & "\" & IO.Path.GetFileNameWithoutExtension(mzFileName) & "-" & tFiles(i).beginPageNumber.ToString() & ".pdf"
				ElseIf Data(2) <> ("") Then
					tFiles(i).fileName = IO.Path.GetDirectoryName(Data(2)) & "\" & IO.Path.GetFileNameWithoutExtension(Data(2)) & "-" & tFiles(i).beginPageNumber.ToString() & "-" & tFiles(i).endPageNumber.ToString() & ".pdf"
				Else
					tFiles(i).fileName = IO.Path.GetDirectoryName(Data(1)) & "\" & IO.Path.GetFileNameWithoutExtension(Data(1)) & "-" & tFiles(i).beginPageNumber.ToString() & "-" & tFiles(i).endPageNumber.ToString() & ".pdf"
				End If
				fileCount = fileCount + 1
			Next
			LogMessage("Splitting file", LogMessageEnum.eNormal, gAutoLog, False)
			tDoc.SplitFile(tFiles)
			tDoc.Close()
			LogMessage("Document splitted on " + fileCount.ToString() + " subdocuments", LogMessageEnum.eNormal, gAutoLog, False)
			LogMessage("RunPDFSplitPages: done", LogMessageEnum.eNormal, gAutoLog, False)
		Catch eEx As Exception
			LogMessage(gCommandName & " operation resulted in error: " & eEx.Message, LogMessageEnum.eError, True, False)
			Try
				tDoc.Abort()
			Catch xEx As Exception
			End Try
		End Try
	End Sub
End Module
