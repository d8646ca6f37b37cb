' Compresses a PDF through a COM component created from a class ID, configured entirely from the
' positional string array Data. Data(1) is the source file, and depending on Data(3) the result
' goes either to Data(2) or to a temporary file that then replaces the source in place. Settings
' are applied in a fixed order before one CompressPDF call: image compression, removal flags,
' optional encryption and permissions, document info, then viewer preferences. Sizes before and
' after are logged, any exception is caught and logged, and a Finally block removes whatever
' temporary file TempFile still names.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Module modPDFCompress
	
	''' <summary>
	''' The code reads Data up to index 28, so a shorter array raises IndexOutOfRangeException. The
	''' Catch logs it, and CompressPDF is never reached.
	''' </summary>
	Friend Sub RunPDFCompress(ByVal Data() As String, ByVal orgData() As String)
		
		' Declared outside the Try so the Finally block can see it; it stays empty unless a
		' temporary file is created, and whatever path it holds at the end is deleted.
		Dim TempFile As String = ""
		
		Try
			
			Dim OutFile As String
			
			' Default destination; it is replaced by a temporary path when compressing in place.
			OutFile = Data(2)
			
			Dim cmpPDF As Neevia.PDFcompress
			
			Dim pdfStartSizeMB As String
			Dim fileSizeKB As Double
			Dim iResult As Integer
			
			Dim objFile As FileInfo
			
			Dim GUID As System.Guid
			
			objFile = New FileInfo(Data(1))
			
			' Size is truncated to whole kilobytes: a 1,500,000-byte file gives 1,500,000/1024 =
			' 1464.84, and Int yields 1464; anything under 1024 bytes reports 0.
			fileSizeKB = Int(objFile.Length / 1024)
			
			' Captured before compression because in in-place mode the source file is overwritten
			' later, so its original size could not be read afterwards.
			pdfStartSizeMB = fileSizeKB.ToString & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(58882)
			
			' This Data(3) value selects in-place mode, which the success branch below tests again
			' against its own literal.
			If Data(3) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(58892) Then
				
				LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(58898) & Data(1) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(58954), modCommon.LogMessageEnum.eNormal, gAutoLog)
				
				' GetTempFileName already creates a zero-byte file on disk, so recording it in
				' TempFile lets Finally delete it even if compression fails or never starts.
				OutFile = System.IO.Path.GetTempFileName
				TempFile = OutFile
				
			Else
				
				LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(58966) & Data(1) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59022) & Data(2) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59038), modCommon.LogMessageEnum.eNormal, gAutoLog)
				
			End If
			
			GUID = New System.Guid(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59050))
			
			' The component is created from its class ID at run time rather than with New; Option
			' Strict Off allows the returned Object to be assigned to the typed variable without a
			' cast.
			cmpPDF = System.Activator.CreateInstance(System.Type.GetTypeFromCLSID(GUID))
			
			LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59126) & Data(6) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59206) & Data(7) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59214), modCommon.LogMessageEnum.eNormal, gAutoLog)
			
			' Data(6) picks a pair of colour and grayscale image settings; a value matching no
			' case leaves both at whatever the component already holds.
			Select Case Data(6)
				
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59220)
					
					cmpPDF.CI = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59232)
					cmpPDF.GI = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59244)
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59256)
					
					cmpPDF.CI = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59266)
					cmpPDF.GI = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59276)
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59286)
					
					cmpPDF.CI = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59298)
					cmpPDF.GI = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59308)
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59318)
					
					cmpPDF.CI = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59338)
					cmpPDF.GI = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59348)
					
			End Select
			
			' The same Data(7) number serves as quality for both colour and grayscale images; a
			' non-numeric value throws FormatException and ends the run in the Catch before
			' compression.
			cmpPDF.CQ = Integer.Parse(Data(7))
			cmpPDF.GQ = Integer.Parse(Data(7))
			
			LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59358) & Data(8) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59428) & Data(9) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59436), modCommon.LogMessageEnum.eNormal, gAutoLog)
			
			' Monochrome images get their own setting from Data(8) and quality from Data(9), with
			' the same unmatched-value and parse-failure behaviour as above.
			Select Case Data(8)
				
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59442)
					
					cmpPDF.MI = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59454)
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59466)
					
					cmpPDF.MI = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59476)
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59486)
					
					cmpPDF.MI = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59496)
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59506)
					
					cmpPDF.MI = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59532)
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59546)
					
					cmpPDF.MI = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59578)
					
			End Select
			
			cmpPDF.MQ = Integer.Parse(Data(9))
			
			' Data(10) is an eight-character flag string read by position, from object streams at
			' 0 to linearize at 7. CBool converts a digit character numerically, so "1" gives True
			' and "0" False. A string shorter than eight characters throws in Substring, and a
			' non-numeric character throws in CBool; both are caught below.
			cmpPDF.CreateObjectStreams = CBool(Data(10).Substring(0, 1))
			cmpPDF.removeBookmarks = CBool(Data(10).Substring(1, 1))
			cmpPDF.removeAnnotations = CBool(Data(10).Substring(2, 1))
			cmpPDF.removeAcroForms = CBool(Data(10).Substring(3, 1))
			cmpPDF.removePageLabels = CBool(Data(10).Substring(4, 1))
			cmpPDF.removeLayers = CBool(Data(10).Substring(5, 1))
			cmpPDF.removeArticleThreads = CBool(Data(10).Substring(6, 1))
			cmpPDF.Linearize = CBool(Data(10).Substring(7, 1))
			
			' Each enabled option is logged only after all eight are set, reading the values back
			' from the component.
			If cmpPDF.CreateObjectStreams Then
				
				LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59594), modCommon.LogMessageEnum.eNormal, gAutoLog)
				
			End If
			
			If cmpPDF.removeBookmarks Then
				
				LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59662), modCommon.LogMessageEnum.eNormal, gAutoLog)
				
			End If
			
			If cmpPDF.removeAnnotations Then
				
				LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59722), modCommon.LogMessageEnum.eNormal, gAutoLog)
				
			End If
			
			If cmpPDF.removeAcroForms Then
				
				LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59796), modCommon.LogMessageEnum.eNormal, gAutoLog)
				
			End If
			
			If cmpPDF.removePageLabels Then
				
				LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59856), modCommon.LogMessageEnum.eNormal, gAutoLog)
				
			End If
			
			If cmpPDF.removeLayers Then
				
				LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59920), modCommon.LogMessageEnum.eNormal, gAutoLog)
				
			End If
			
			If cmpPDF.removeArticleThreads Then
				
				LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(59982), modCommon.LogMessageEnum.eNormal, gAutoLog)
				
			End If
			
			If cmpPDF.Linearize Then
				
				LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60054), modCommon.LogMessageEnum.eNormal, gAutoLog)
				
			End If
			
			' Everything up to the matching End If runs only when Data(11) turns encryption on;
			' otherwise Data(4) and Data(12) through Data(19) are never read.
			If Data(11) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60140) Then
				
				cmpPDF.PDFEncrypt = True
				
				LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60146) & Data(4) & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60202), modCommon.LogMessageEnum.eNormal, gAutoLog)
				
				Select Case Data(4)
					
					Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60208)
						
						cmpPDF.PDFEncryptionType = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60272)
						
					Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60280)
						
						cmpPDF.PDFEncryptionType = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60344)
						
					Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60354)
						
						cmpPDF.PDFEncryptionType = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60418)
						
					Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60428)
						
						cmpPDF.PDFEncryptionType = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60492)
						
					Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60502)
						
						cmpPDF.PDFEncryptionType = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60566)
						
				End Select
				
				If Data(12) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60582) Then
					
					cmpPDF.PDFEncryptMetaData = True
					
				Else
					
					cmpPDF.PDFEncryptMetaData = False
					
				End If
				
				If Data(13) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60592) Then
					' The user password is applied only when Data(13) enables it, while an owner
					' password is applied whenever Data(15) is non-empty, independent of that
					' flag.
					cmpPDF.PDFUserPassword = Data(14)
				End If
				
				If Data(15) <> "" Then
					cmpPDF.PDFOwnerPassword = Data(15)
				End If
				
				' Permissions are built as a string: Data(16) sets the base value and the checks
				' below append to it with &=. If Data(16) matches no assigning case, including the
				' empty one, the appends extend whatever value the component already held.
				Select Case Data(16)
					
					Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60598)
						
						cmpPDF.PDFPermissions = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60610)
						
					Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60616)
						
						cmpPDF.PDFPermissions = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60668)
						
					Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60674)
						
				End Select
				
				Select Case Data(17)
					
					Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60708)
						
					Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60720)
						
						cmpPDF.PDFPermissions &= esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60740)
						
					Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60750)
						
						cmpPDF.PDFPermissions &= esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60854)
						
					Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60860)
						
						cmpPDF.PDFPermissions &= esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60918)
						
					Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60924)
						
						cmpPDF.PDFPermissions &= esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60972)
						
				End Select
				
				' This permission is appended only when Data(18) asks for it and the encryption
				' type chosen above is one of the two listed; for other types the request is
				' silently ignored.
				If Data(18) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60978) Then
					
					Select Case cmpPDF.PDFEncryptionType
						
						Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60984), esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(60994)
							
							cmpPDF.PDFPermissions &= esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61004)
							
					End Select
					
				End If
				
				' The reverse test: one Data(4) value appends nothing. Every other value,
				' including one that matched no encryption case above, lets Data(19) add its
				' permission.
				Select Case Data(4)
					
					Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61010)
						
					Case Else
						
						If Data(19) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61074) Then
							
							cmpPDF.PDFPermissions &= esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61080)
							
						End If
						
				End Select
				
			End If
			
			' Document info fields are applied only when non-empty, so a blank entry leaves the
			' component's value untouched rather than clearing it.
			If Data(20) <> "" Then
				cmpPDF.DocumentTitle = Data(20)
			End If
			
			If Data(21) <> "" Then
				cmpPDF.DocumentAuthor = Data(21)
			End If
			
			If Data(22) <> "" Then
				cmpPDF.DocumentSubject = Data(22)
			End If
			
			If Data(23) <> "" Then
				' Keywords pass through Replace, swapping one substring for another before being
				' stored.
				cmpPDF.DocumentKeywords = Replace(Data(23), esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61086), esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61096))
			End If
			
			' Creator text depends on gInfo.Company, not on Data; a company matching no case
			' leaves it unset here.
			Select Case gInfo.Company
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61104)
					cmpPDF.DocumentCreator = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61122)
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61188)
					cmpPDF.DocumentCreator = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61214)
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61284)
					cmpPDF.DocumentCreator = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61302)
			End Select
			
			' Data(24) maps to PageMode codes 0 to 6 in case order; an unmatched value leaves
			' PageMode unchanged but is still logged below unless it equals the skipped literal.
			Select Case Data(24)
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61374)
					cmpPDF.PageMode = 0
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61392)
					cmpPDF.PageMode = 1
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61414)
					cmpPDF.PageMode = 2
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61474)
					cmpPDF.PageMode = 3
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61526)
					cmpPDF.PageMode = 4
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61602)
					cmpPDF.PageMode = 5
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61656)
					cmpPDF.PageMode = 6
			End Select
			
			If Data(24) <> esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61692) Then
				LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61710) & Data(24), modCommon.LogMessageEnum.eNormal, gAutoLog)
			End If
			
			Dim TempLayout As String = Data(25)
			
			' Layout codes run from 1 to 6 rather than from 0; unmatched values leave PageLayout
			' as the component had it.
			Select Case TempLayout
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61754)
					cmpPDF.PageLayout = 1
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61772)
					cmpPDF.PageLayout = 2
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61814)
					cmpPDF.PageLayout = 3
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(61932)
					cmpPDF.PageLayout = 4
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62052)
					cmpPDF.PageLayout = 5
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62168)
					cmpPDF.PageLayout = 6
			End Select
			
			If Data(25) <> esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62286) Then
				LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62304) & Data(25), modCommon.LogMessageEnum.eNormal, gAutoLog)
			End If
			
			Dim TempMag As String = Data(26)
			
			' The first case has no body, so that choice keeps the component's own magnification;
			' the other cases set values from 25 up to 6400.
			Select Case TempMag
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62352)
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62370)
					
					cmpPDF.OpenMagnification = 25
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62382)
					
					cmpPDF.OpenMagnification = 50
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62394)
					
					cmpPDF.OpenMagnification = 75
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62406)
					
					cmpPDF.OpenMagnification = 100
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62420)
					
					cmpPDF.OpenMagnification = 125
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62434)
					
					cmpPDF.OpenMagnification = 150
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62448)
					
					cmpPDF.OpenMagnification = 200
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62462)
					
					cmpPDF.OpenMagnification = 400
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62476)
					
					cmpPDF.OpenMagnification = 800
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62490)
					
					cmpPDF.OpenMagnification = 1600
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62506)
					
					cmpPDF.OpenMagnification = 2400
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62522)
					
					cmpPDF.OpenMagnification = 3200
					
				Case esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62538)
					
					cmpPDF.OpenMagnification = 6400
					
			End Select
			
			If Data(26) <> esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62554) Then
				LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62572) & Data(26), modCommon.LogMessageEnum.eNormal, gAutoLog)
			End If
			
			' Data(28) holds five positional viewer flags, each compared with its own literal;
			' they can only switch an option on, never off. A non-empty string shorter than five
			' characters throws in Substring and ends the run in the Catch.
			If Data(28) <> "" Then
				
				If Data(28).Substring(0, 1) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62624) Then cmpPDF.FitWindow = True
				
				If Data(28).Substring(1, 1) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62630) Then cmpPDF.CenterWindow = True
				
				If Data(28).Substring(2, 1) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62636) Then cmpPDF.HideMenuBar = True
				
				If Data(28).Substring(3, 1) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62642) Then cmpPDF.HideToolbar = True
				
				If Data(28).Substring(4, 1) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62648) Then cmpPDF.HideWindowUI = True
				
			End If
			
			LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62654), modCommon.LogMessageEnum.eNormal, gAutoLog)
			
			' Reads Data(1) and writes OutFile, which is the temporary path in in-place mode; any
			' result other than 0 is treated as a failure.
			iResult = cmpPDF.CompressPDF(Data(1), OutFile)
			
			If Not (iResult = 0) Then
				
				' On failure nothing is moved, so in in-place mode the source is left as it was
				' and Finally deletes the temporary output.
				LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62694) & iResult.ToString, modCommon.LogMessageEnum.eError, True)
				
			Else
				
				Dim addSizeInf As String = ""
				
				If Data(3) = esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62796) Then
					
					' The compressed copy is first moved beside the original, then swapped in
					' with File.Replace so the original stays intact if a step fails.
					Dim NewFile As String = Data(1) & "." & System.Guid.NewGuid.ToString("N")
					
					' TempFile is updated right after the move so cleanup follows the file to its
					' new path; once File.Replace succeeds, NewFile no longer exists and the
					' Exists check skips deletion.
					File.Move(OutFile, NewFile)
					TempFile = NewFile
					
					' Passing Nothing as the backup name means no copy of the original is kept
					' once the replace succeeds.
					File.Replace(NewFile, Data(1), Nothing)
					
					' A fresh FileInfo is created after the replace so the size reflects the
					' compressed content now at Data(1).
					objFile = New FileInfo(Data(1))
					
					fileSizeKB = Int(objFile.Length / 1024)
					
					addSizeInf = fileSizeKB.ToString & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62802)
					
				Else
					
					' In normal mode the output size is read from Data(2), where the component
					' wrote its result.
					objFile = New FileInfo(Data(2))
					
					fileSizeKB = Int(objFile.Length / 1024)
					
					addSizeInf = fileSizeKB.ToString & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62812)
					
				End If
				
				' Start and end sizes are logged as separate lines, both truncated to whole
				' kilobytes by the same Int formula.
				LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62822) & pdfStartSizeMB, modCommon.LogMessageEnum.eNormal, gAutoLog)
				
				LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62860) & addSizeInf, modCommon.LogMessageEnum.eNormal, gAutoLog)
				
				LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62898), modCommon.LogMessageEnum.eNormal, gAutoLog)
				
			End If
			
			' Reached only when no exception occurred; on an exception the reference is simply
			' dropped when the Sub ends.
			cmpPDF = Nothing
			
		Catch excppUnexpected As Exception
			
			' Any failure while reading Data, creating the component, compressing or swapping
			' files lands here. It is logged with gCommandName and the exception message but not
			' rethrown, so the caller gets no signal of success or failure.
			LogMessage(esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62918) & gCommandName & esmiSECghiXXOHjvrI.eNQ3Jf6G6vENo1KFlF.eacsfnmlb(62948) & excppUnexpected.Message, modCommon.LogMessageEnum.eError, True)
			
		Finally
			
			' Cleanup runs whether or not compression succeeded; the delete has its own empty
			' Catch so a locked or vanished file cannot raise an exception out of Finally.
			If TempFile <> "" AndAlso File.Exists(TempFile) Then
				Try
					File.Delete(TempFile)
				Catch
				End Try
			End If
			
		End Try
		
	End Sub
	
End Module
