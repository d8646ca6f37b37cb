' Exports the rows of a table held in gDatabase to a Word document through clsWordDoc, and fills
' such a table with an FTP directory listing. For the export, Output2Wordfile builds the
' lFixedLength collection from the column definitions, then reads it through IsFieldInList and
' FixedLengthString while it turns each row into text. Rows gather in a string buffer that is
' written out as one paragraph every 1000 records and once more at the end. For the listing,
' RunFTPlist must call FTPconnect before DoCwd and RetrieveFilelist, then turn each entry in
' lFileList into a row of the target table.
Imports lantetra.modCommonAll
Imports lantetra.modCommonDaemons
Imports Briderix.PowerTCP.Ftp
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports Microsoft.Office.Interop.Word
Imports System.DirectoryServices
Imports System.DirectoryServices.AccountManagement
Imports System.Security

Partial Module modDatabase

  ' -- LOCAL VARIABLES

  ' -- READ DATA FROM FIXED- OR VARIABLE-LENGTH FILE


  Private Sub Output2Wordfile(ByVal Data() As String)
    On Error GoTo ErrorHandler

    ' The export stops here, before any record is moved or any file is touched, when the process
    ' runs under the SYSTEM account.
    If SystemInformation.UserName.ToUpper = "SYSTEM" Then
      LogMessage(">>> ERROR in Output2Wordfile: function disabled if service is running as SYSTEM!", LogMessageEnum.eError, True)
      Exit Sub
    End If

    ' Rewinds the source table so the export loop below starts from its first row.
    gDatabase(Data(1)).MoveFirst()

    Dim intCount, intRecord As Integer
    Dim strHeader, strDetail, strFooter, strExportname As String
    Dim strTabel, strVeld, strRegel As String
    Dim DetailLines() As String
    Dim fInfo As New clsFixedLength
    Dim fStream As clsWordDoc
    Dim DataColumn As DataColumn

    ' -- Initialize header-, detail- and footer lines

    strRegel = Nothing

    ' -- Open log file
    LogMessage("-- Exporting data from [" & Data(1) & "] to Word file [" & Data(19) & "].....", LogMessageEnum.eNormal, gAutoLog)

    ' -- Check for conversion table
    LoadConversionTable(Data(2))
    If lConversionTable.Count > 0 Then
      LogMessage(" • using conversion table [" & Data(2) & "]", LogMessageEnum.eNormal, gAutoLog)
    End If

    ' -- Check for fixed length indicator
    lFixedLength = New Collection
    ' Column definitions in Data(6) are separated by "}|{", and each has the form
    ' name:type:length. For example, "Amount:N:8" gives the name Amount, the type N and the length
    ' 8. Entries with any other number of parts are skipped. A duplicate name makes Collection.Add
    ' raise an error, which ends the export through the handler.
    If Data(3) = "1" And Not Data(6) = "" Then
      Dim arrStruct() As String

      ' -- Get all the fields from the element value
      DetailLines = Split(Data(6), "}|{", -1, CompareMethod.Text)

      For Each strTabel In DetailLines
        If Not strTabel = "" Then
          ' -- Remove pointer to source and destination attribute
          arrStruct = Split(strTabel, ":", -1, CompareMethod.Text)

          ' -- If element is correctly constitutied, add element to collection 'lFixedLength'
          If arrStruct.Length = 3 Then
            fInfo = New clsFixedLength

            fInfo.strName = arrStruct(0)
            fInfo.strType = arrStruct(1)
            ' The length text is converted to Integer here, so a value that is not numeric raises
            ' an error and aborts the export.
            fInfo.iLen = arrStruct(2)

            lFixedLength.Add(fInfo, fInfo.strName)
          End If
        End If
      Next
    End If

    ' -- Inform on fixed length parameters
    If lFixedLength.Count > 0 Then LogMessage(" • using fixed-length", LogMessageEnum.eNormal, gAutoLog)

    '-- Connect to the file
    fStream = New clsWordDoc
    fStream.Executable = Data(7)

    ' When Data(21) is "1", any existing Data(19) is deleted and a new document is created, with
    ' Data(26) passed to CreateDocument. Otherwise the existing file is opened. If either call
    ' fails, the routine returns without logging anything here.
    If Data(21) = "1" Then
      If File.Exists(Data(19)) Then File.Delete(Data(19))
      If Not fStream.CreateDocument(Data(19), Data(26)) Then Exit Sub
    Else
      If Not fStream.OpenDocument(Data(19)) Then Exit Sub
    End If

    ' -- Get all the needed templates
    strHeader = Data(22)
    strDetail = Data(23)
    strFooter = Data(24)
    strExportname = Data(25)

    ' -- Replace Carriage Return/Line Feeds in topline (between header and first detail) with [CrLf]
    If strHeader <> "" Then
      ' Tokens in a template are expanded: [CrLf] becomes a line break and [Chr(n)] becomes
      ' character n for n from 1 to 255. For example, "[Chr(9)]" becomes a tab. The header is
      ' written as its own paragraph before any row.
      strRegel = Replace(strHeader, "[CrLf]", vbCrLf)

      If strRegel.Contains("[Chr(") Then
        For intCount = 1 To 255
          strRegel = Replace(strRegel, "[Chr(" & intCount.ToString & ")]", Chr(intCount))
        Next
      End If

      fStream.AppendParagraph(strRegel, clsWordDoc.cwdFonts.USE_DEFAULT)
      strRegel = Nothing
    End If

    ' -- Get all the needed templates
    If strDetail <> "" Then
      ' The detail template is added after every row, so it acts as the row terminator.
      strDetail = Replace(strDetail, "[CrLf]", vbCrLf)

      If strDetail.Contains("[Chr(") Then
        For intCount = 1 To 255
          strDetail = Replace(strDetail, "[Chr(" & intCount.ToString & ")]", Chr(intCount))
        Next
      End If
    End If

    If strFooter <> "" Then
      strFooter = Replace(strFooter, "[CrLf]", vbCrLf)

      If strFooter.Contains("[Chr(") Then
        For intCount = 1 To 255
          strFooter = Replace(strFooter, "[Chr(" & intCount.ToString & ")]", Chr(intCount))
        Next
      End If
    End If

    If strExportname <> "" Then
      strExportname = Replace(strExportname, "[CrLf]", vbCrLf)

      If strExportname.Contains("[Chr(") Then
        For intCount = 1 To 255
          strExportname = Replace(strExportname, "[Chr(" & intCount.ToString & ")]", Chr(intCount))
        Next
      End If
    End If

    ' -- Copy each row
    intRecord = 1
    ' The optional title row holds the column names joined by Data(20). When line numbers are on,
    ' it starts with "0". The trailing separator is cut off afterwards, which requires the table
    ' to have at least one column.
    If Data(4) = "1" Then
      ' -- Build the first header row
      If Data(5) = "1" Then strRegel = strRegel & "0" & Data(20)

      For Each DataColumn In gDatabase(Data(1)).rsTable1.Columns
        strRegel = strRegel & DataColumn.ColumnName & Data(20)
      Next DataColumn

      strRegel = strRegel.Substring(0, strRegel.Length - Data(20).Length)
      strRegel = strRegel & strDetail
    End If

    While Not gDatabase(Data(1)).isEOF
      ' Line numbers for data rows start at 1.
      If Data(5) = "1" Then strRegel = strRegel & intRecord.ToString & Data(20)

      For Each DataColumn In gDatabase(Data(1)).rsTable1.Columns
        If Not IsDBNull(gDatabase(Data(1)).rsTable1.Rows.Item(gDatabase(Data(1)).intCurrentRecord).Item(DataColumn.ColumnName)) Then
          strVeld = gDatabase(Data(1)).rsTable1.Rows.Item(gDatabase(Data(1)).intCurrentRecord).Item(DataColumn.ColumnName).ToString()
        Else
          strVeld = ""
        End If

        ' -- Check for fixed length
        If Data(3) = "1" Then
          If lFixedLength.Count = 0 Then
            strRegel = strRegel & strVeld
          Else
            If IsFieldInList(DataColumn.ColumnName) Then
              strVeld = FixedLengthString(strVeld, lFixedLength.Item(DataColumn.ColumnName).iLen, lFixedLength.Item(DataColumn.ColumnName).strType)
            End If

            strRegel = strRegel & strVeld
          End If
        Else
          strRegel = strRegel & strVeld.Trim(" ") & Data(20)
        End If
      Next DataColumn

      ' Only delimited mode added a trailing separator, so only that mode removes one.
      If Not Data(3) = "1" Then strRegel = strRegel.Substring(0, strRegel.Length - Data(20).Length)

      strRegel = strRegel & strDetail

      ' The buffer is flushed every 1000 records, and the last row's detail terminator is dropped
      ' first. For example, after record 1000 the buffer holds rows 1 to 1000 (plus any title row)
      ' and is then cleared. An empty detail template leaves the buffer unchanged here.
      If intRecord Mod 1000 = 0 Then
        If Right(strRegel, strDetail.Length) = strDetail Then strRegel = strRegel.Substring(0, strRegel.Length - strDetail.Length)
        fStream.AppendParagraph(strRegel, clsWordDoc.cwdFonts.USE_DEFAULT)
        strRegel = ""

        LogMessage(" • " & intRecord.ToString & "/" & gDatabase(Data(1)).intNumrec.ToString & " records exported...", LogMessageEnum.eNormal, gAutoLog)
      End If

      ' -- Increase the record counter
      intRecord = intRecord + 1

      ' -- Move pointer to next record
      gDatabase(Data(1)).MoveNext()
      ' DoEvents lets the message loop run during long exports.
      System.Windows.Forms.Application.DoEvents()
    End While

    ' The footer and export name follow the last row's terminator. The strip below only removes
    ' the detail template when the buffer still ends with it.
    If strFooter <> "" Then strRegel = strRegel & strFooter
    If strExportname <> "" Then strRegel = strRegel & strExportname

    If Right(strRegel, strDetail.Length) = strDetail Then strRegel = strRegel.Substring(0, strRegel.Length - strDetail.Length)
    fStream.AppendParagraph(strRegel, clsWordDoc.cwdFonts.USE_DEFAULT)
    ' intRecord is one past the last exported row, so intRecord - 1 is the number of rows. The
    ' count is logged only when FinalizeWordDocument returns True.
    If fStream.FinalizeWordDocument(Data(19)) Then LogMessage(" • " & (intRecord - 1).ToString & " rows written to wordfile", LogMessageEnum.eNormal, gAutoLog)

    lFixedLength = Nothing

    Exit Sub

' Any runtime error above lands here. The document is not finalized on this path.
ErrorHandler:
    LogMessage(">>> ERROR in Output2Wordfile: " & Err.Description, LogMessageEnum.eError, True)

    lFixedLength = Nothing
  End Sub


  ''' <summary>
  ''' A lookup of a key that is not in the Collection raises an error, which the handler turns into
  ''' False. Collection keys are compared without regard to case.
  ''' </summary>
  Private Function IsFieldInList(ByVal strName As String) As Boolean
    On Error GoTo ErrorHandler

    Dim strTempname As String

    ' -- Get all the fields from the element value
    strTempname = lFixedLength(strName).strName

    IsFieldInList = True

    Exit Function

ErrorHandler:
    IsFieldInList = False
  End Function


  ''' <summary>
  ''' Type "N" trims spaces and pads on the left, and type "S" pads on the right. Values that are
  ''' too long keep their first iLength characters. For example, ("42", 5, "N") gives "   42" and
  ''' ("Hello World", 5, "S") gives "Hello". An error, such as a negative length, returns the input
  ''' unchanged.
  ''' </summary>
  Private Function FixedLengthString(ByVal strData As String, ByVal iLength As Integer, ByVal strType As String) As String
    On Error GoTo ErrorHandler

    Dim strSpaces As Object

    If strType.ToUpper = "N" Then strData = strData.Trim(" ")

    If strData.Length > iLength Then
      FixedLengthString = strData.Substring(0, iLength)
    ElseIf strData.Length = iLength Then
      FixedLengthString = strData
    Else
      strSpaces = Space(iLength - strData.Length)

      Select Case strType.ToUpper
        Case "S"
          FixedLengthString = strData & strSpaces

        Case "N"
          FixedLengthString = strSpaces & strData
      End Select
    End If

    Exit Function

ErrorHandler:
    FixedLengthString = strData
  End Function


#Region "FTP"
  ''' <summary>
  ''' Data(1) names the target table, Data(6) the optional start directory, Data(7) the argument
  ''' passed to RetrieveFilelist, and Data(8) the search pattern stored in lSearchPattern.
  ''' </summary>
  Friend Sub RunFTPlist(ByVal Data() As String)
    On Error GoTo ErrorHandler

    LogMessage("-- Retrieving file list from [" & Data(2) & "]...", LogMessageEnum.eNormal, gAutoLog)

    ' -- Check if export table is given, if not write to cell in Element
    InitFTPlistRecordSet(Data(1))

    lRootPath = Data(6)
    lSearchPattern = Data(8)
    lFileList = New Collection

    ' -- Connect to server
    If Not FTPconnect(Data) Then GoTo cleanup

    ' -- Try to go to root directory (used to specify full path in config table)
    If lRootPath <> "" AndAlso Not DoCwd(lRootPath) Then GoTo cleanup
    LogMessage(" • working directory is " & lCurrentDirectory, LogMessageEnum.eNormal, gAutoLog)

    ' The directory the listing starts from is recorded before RetrieveFilelist runs.
    lRemoteDirectory = lCurrentDirectory
    RetrieveFilelist(Data(7))

    ' -- Now write each file to the database
    If lFileList.Count > 0 Then
      LogMessage(" • " & lFileList.Count.ToString & " item(s) found", LogMessageEnum.eNormal, gAutoLog)
      LogMessage(" • exporting list to [" & Data(1) & "]...", LogMessageEnum.eNormal, gAutoLog)

      Dim objFile As clsFileInfo
      Dim objRow As DataRow

      For Each objFile In lFileList
        objRow = gDatabase(Data(1)).rsTable1.NewRow

        ' FullPath joins directory and name with "/", the path separator FTP servers use.
        objRow("FullPath") = objFile.Directory & "/" & objFile.FileName
        objRow("Directory") = objFile.Directory
        objRow("Filename") = objFile.FileName
        objRow("Filesize") = objFile.FileSize
        objRow("isDirectory") = objFile.isDirectory
        objRow("isFolderlink") = objFile.isFolderLink
        objRow("isLink") = objFile.isLink
        objRow("Timestamp") = objFile.Timestamp
        objRow("Group") = objFile.Group
        objRow("Owner") = objFile.Owner
        objRow("Permissions") = objFile.Permissions

        gDatabase(Data(1)).rsTable1.Rows.Add(objRow)
      Next

      ' The record count is set to the number of entries, and the cursor is rewound so later steps
      ' read the new rows from the first one.
      gDatabase(Data(1)).intNumrec = lFileList.Count
      gDatabase(Data(1)).MoveFirst()
    Else
      LogMessage(" • no files found.", LogMessageEnum.eNormal, gAutoLog)
    End If

    ' -- Disconnect from FTP
    LogMessage(" • disconnecting...", LogMessageEnum.eNormal, gAutoLog)
    briderixFTP.Close()

    lFileList = Nothing

    Exit Sub

ErrorHandler:
    LogMessage(">>> ERROR in FTPlist: " & Err.Description, LogMessageEnum.eError, True)

' Reached after an error or after a failed connect or directory change. Resume Next keeps closing
' a connection that is already closed from raising another error.
cleanup:
    ' -- Try to disconnect from the FTP-server
    On Error Resume Next

    briderixFTP.Connection.Close()
    briderixFTP.Close()
  End Sub
#End Region

End Module
