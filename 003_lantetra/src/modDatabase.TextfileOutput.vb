' Exports every row of a named in-memory table to a text file as delimited or fixed-length text,
' driven by a positional string array of settings. Output2Textfile first parses the fixed-length
' field specification into the module-level lFixedLength collection. It then opens the file for
' overwrite or append and expands "[CrLf]" and "[Chr(n)]" placeholders in the four wrapper texts.
' It builds the output in one string buffer that is passed through DataTranslate, written out
' every 1000 rows and again at the end. Any error is logged, the field collection is cleared and
' the writer is closed.
Partial Module modDatabase

  Private Sub Output2Textfile(ByVal Data() As String)

    On Error GoTo ErrHandler

    ' Rewinds the cursor so the export always starts at the first row, even if the table was
    ' walked before; because error handling is already active, an unknown table name goes to
    ' ErrHandler.
    gDatabase.Item(Data(1)).MoveFirst()

    Dim sWriter As System.IO.StreamWriter

    Dim oFixedLength As New clsFixedLength
    Dim iCounter As Integer, iCount As Integer
    Dim sBlock As String = Nothing
    Dim sBeforeRows As String
    Dim sBeforeFile As String
    Dim sAfterFile As String
    Dim sAfterRows As String
    Dim sString As String

    LogMessage("-- Exporting data from [" & Data(1) & "] to text file [" & Data(11) & "].....", modCommonAll.LogMessageEnum.eNormal, gAutoLog)

    Call LoadConversionTable(Data(2))
    If lConversionTable.Count > 0 Then
      Call LogMessage(" • using conversion table [" & Data(2) & "]", modCommonAll.LogMessageEnum.eNormal, gAutoLog)
    End If

    '/ redim fixed-length table
    lFixedLength = New Collection

    '/ is fixedlength?
    If Data(3) = "1" And Data(6) <> "" Then

      ' The spec looks like "name:type:len}|{name:type:len}|{"; the trailing delimiter leaves an
      ' empty last part, which is skipped below.
      Dim sFixedLength() As String = Split(Data(6), "}|{", -1, CompareMethod.Text)
      Dim sPart() As String
      Dim sFixedLengthPart As String
      For Each sFixedLengthPart In sFixedLength

        '/ don't read empty (last) part
        If sFixedLengthPart <> "" Then

          ' Parts that do not split into exactly three pieces are ignored; a non-numeric length
          ' fails CInt, and a repeated field name fails Collection.Add, and both jump to
          ' ErrHandler.
          sPart = Split(sFixedLengthPart, ":", -1, CompareMethod.Text)

          '/ get values
          If sPart.Length = 3 Then

            '/ create new object
            oFixedLength = New clsFixedLength

            oFixedLength.strName = sPart(0)
            oFixedLength.strType = sPart(1)
            oFixedLength.iLen = CInt(sPart(2))

            '/ add to fixed-length list
            lFixedLength.Add(oFixedLength, oFixedLength.strName)

          End If

        End If

      Next

    End If

    If lFixedLength.Count > 0 Then
      Call LogMessage(" • using fixed-length", modCommonAll.LogMessageEnum.eNormal, gAutoLog)
    End If

    '/ create new file
    If Data(13) = "1" Then
      ' Data(13) = "1" means overwrite: the old file is deleted and a new one is created;
      ' otherwise rows are appended to any existing file.
      If System.IO.File.Exists(Data(11)) = True Then
        System.IO.File.Delete(Data(11))
      End If
      ' Encoding.Default writes in the system's ANSI code page, not UTF-8.
      sWriter = New System.IO.StreamWriter(Data(11), False, System.Text.Encoding.Default)
    Else
      sWriter = New System.IO.StreamWriter(Data(11), True, System.Text.Encoding.Default)
    End If

    '/ get data
    sBeforeFile = Data(14)
    sBeforeRows = Data(15)
    sAfterRows = Data(16)
    sAfterFile = Data(17)

    '/ fix filedata
    If sBeforeFile <> "" Then

      '/ process text
      sBlock = Replace(sBeforeFile, "[CrLf]", vbCrLf)
      ' "[Chr(n)]" markers for n from 1 to 255 become that character, so "[Chr(9)]" becomes a tab;
      ' the file prefix goes straight into sBlock, and sBlock stays Nothing when there is no
      ' prefix.
      If sBlock.Contains("[Chr(") Then
        For iCounter = 1 To 255
          sBlock = Replace(sBlock, "[Chr(" & iCounter.ToString & ")]", Chr(iCounter))
        Next
      End If

    End If

    '/ fix rowdata
    If sBeforeRows <> "" Then

      '/ process text
      sBeforeRows = Replace(sBeforeRows, "[CrLf]", vbCrLf)
      If sBeforeRows.Contains("[Chr(") Then
        For iCounter = 1 To 255
          sBeforeRows = Replace(sBeforeRows, "[Chr(" & iCounter.ToString & ")]", Chr(iCounter))
        Next
      End If

    End If

    '/ fix rowdata
    If sAfterRows <> "" Then

      '/ process text
      sAfterRows = Replace(sAfterRows, "[CrLf]", vbCrLf)
      If sAfterRows.Contains("[Chr(") Then
        For iCounter = 1 To 255
          sAfterRows = Replace(sAfterRows, "[Chr(" & iCounter.ToString & ")]", Chr(iCounter))
        Next
      End If

    End If

    '/ fix filedata
    If sAfterFile <> "" Then

      '/ process text
      sAfterFile = Replace(sAfterFile, "[CrLf]", vbCrLf)
      If sAfterFile.Contains("[Chr(") Then
        For iCounter = 1 To 255
          sAfterFile = Replace(sAfterFile, "[Chr(" & iCounter.ToString & ")]", Chr(iCounter))
        Next
      End If
    End If

    ' iCount is both the row number written into the optional counter column and the trigger for
    ' the 1000-row flush.
    iCount = 1
    If Data(4) = "1" Then '/ read fieldnames

      '/ include 0 in fields qty
      If Data(5) = "1" Then
        ' The header gets a "0" in the counter column, so data rows are numbered from 1 beneath
        ' it.
        sBlock = sBlock & "0" & Data(12)
      End If

      For Each oDataColumn As DataColumn In gDatabase.Item(Data(1)).rsTable1.Columns
        sBlock = sBlock & oDataColumn.ColumnName & Data(12)
      Next

      ' Drops the separator after the last column name, so with ";" the header "a;b;" becomes
      ' "a;b".
      sBlock = sBlock.Substring(0, (sBlock.Length) - Data(12).Length)

      sBlock = sBlock & sBeforeRows

    End If

    '/ walk through recordset
    Do While Not gDatabase.Item(Data(1)).isEOF

      '/ start record
      If Data(5) = "1" Then
        sBlock = sBlock & iCount.ToString & Data(12)
      End If

      '/ include fields
      For Each oDataColumn As DataColumn In gDatabase.Item(Data(1)).rsTable1.Columns

        '/ read field value
        If IsDBNull(gDatabase.Item(Data(1)).rsTable1.Rows.Item(gDatabase.Item(Data(1)).intCurrentRecord).Item(oDataColumn.ColumnName)) Then
          sString = ""
        Else
          sString = gDatabase.Item(Data(1)).rsTable1.Rows.Item(gDatabase.Item(Data(1)).intCurrentRecord).Item(oDataColumn.ColumnName).ToString
        End If

        ' In fixed-length mode no separator is added, and only columns named in the spec are
        ' resized; other values are concatenated unchanged.
        If Data(3) = "1" Then

          '/ set fixed length
          If lFixedLength.Count = 0 Then

            '/ concatenate value
            sBlock = sBlock & sString

          Else '/ this field's length

            '/ change length
            If IsFieldInList(oDataColumn.ColumnName) = True Then
              ' The configured length and type come from the spec entry keyed by this column name.
              sString = FixedLengthString(sString, lFixedLength.Item(oDataColumn.ColumnName).iLen, lFixedLength.Item(oDataColumn.ColumnName).strType)
            End If

            '/ concatenate value
            sBlock = sBlock & sString

          End If
        Else

          '/ trim fields
          sBlock = sBlock & sString.Trim(" "c) & Data(12)

        End If

      Next

      '/ trim last separator if necessary
      If Data(3) = "0" Then
        ' Removes the separator after the final field of the row, for example "x;y;" becomes
        ' "x;y".
        sBlock = sBlock.Substring(0, (sBlock.Length) - Data(12).Length)
      End If

      '/ end row
      sBlock = sBlock & sBeforeRows

      '/ time to save data?
      If iCount Mod 1000 = 0 Then

        ' Holds back the trailing row separator, so the flushed text does not end with one.
        If Microsoft.VisualBasic.Right(sBlock, sBeforeRows.Length) = sBeforeRows Then
          sBlock = sBlock.Substring(0, sBlock.Length - sBeforeRows.Length)
        End If

        '/ write until count
        sWriter.Write(DataTranslate(sBlock))
        ' The row separator held back above starts the next block, ahead of the next row.
        sBlock = sBeforeRows

        ' Progress is logged only at each flush, for example "1000/5000".
        Call LogMessage(" • " & iCount.ToString & "/" & gDatabase.Item(Data(1)).intNumrec.ToString & " records exported...", modCommonAll.LogMessageEnum.eNormal, gAutoLog)

      End If

      '/ increase counter
      iCount = iCount + 1

      '/ next row
      gDatabase.Item(Data(1)).MoveNext()

      '/ allow app to run
      System.Windows.Forms.Application.DoEvents()

    Loop

    '/ add last line
    If sAfterRows <> "" Then
      sBlock = sBlock & sAfterRows
    End If

    '/ add ending part
    If sAfterFile <> "" Then
      sBlock = sBlock & sAfterFile
    End If

    '/ trim last separator if necessary
    If Microsoft.VisualBasic.Right(sBlock, sBeforeRows.Length) = sBeforeRows Then
      sBlock = sBlock.Substring(0, sBlock.Length - sBeforeRows.Length)
    End If

    '/ write to textfile
    sWriter.Write(DataTranslate(sBlock))

    ' Closing flushes the writer's buffer to disk.
    sWriter.Close()

    '/ remove value
    lFixedLength = Nothing

    ' iCount was incremented once after each row, so it is one past the number of rows exported.
    Call LogMessage(" • " & (iCount - 1).ToString & " rows written to textfile", modCommonAll.LogMessageEnum.eNormal, gAutoLog)

    Exit Sub

ErrHandler:

    ' Blocks already flushed to the file stay there; sWriter is still Nothing if the failure
    ' happened before the file was opened.
    Call LogMessage(">>> ERROR in Output2Textfile: " & Err.Description, modCommonAll.LogMessageEnum.eError, True)
    lFixedLength = Nothing
    If sWriter IsNot Nothing Then
      sWriter.Close()
    End If

  End Sub

End Module
