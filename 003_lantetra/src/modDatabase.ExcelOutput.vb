' Exports the rows of a named in-memory dataset into an Excel worksheet through clsExcel, with
' every setting taken by position from the Data array. It rewinds the dataset cursor and loads the
' conversion table named in Data(2). It parses any fixed-length field definitions into the
' module-level lFixedLength collection, then creates or opens the workbook and can clear a range.
' It writes an optional header row, then one row per record, placing cells by a start column
' letter plus a running offset. The normal exit releases lFixedLength and the Excel object, while
' the error handler only logs.
Imports System.IO

Partial Module modDatabase

    Private Sub Output2Excelfile(ByVal Data() As String)
        Dim lRecordCount As Integer
        Dim clsFL As New clsFixedLength
        Dim fld As DataColumn
        Dim intColumn As Integer
        Dim intRow As Integer
        Dim iPosition As Integer
        Dim intColumnBase As Integer
        Dim strCol1 As String
        Dim strCol2 As String
        Dim oExcel As clsExcel
        Dim strFilePassword As String
        Dim strUserPassword As String
        Dim arrFLParts() As String
        Dim arrFLField() As String
        Dim strField As String
        Dim val As String
        Dim col As DataColumn

        On Error GoTo ErrHandler

        ' The export is refused under the SYSTEM account, and this check runs before the dataset
        ' cursor or any file is touched.
        If System.Windows.Forms.SystemInformation.UserName.ToUpper = "SYSTEM" Then
            LogMessage(">>> ERROR in Output2Excelfile: function disabled if service is running as SYSTEM!", LogMessageEnum.eError, True)
            Exit Sub
        End If

        ' The write loop runs until isEOF and reads the row at intCurrentRecord, so the cursor
        ' must start at the first record.
        gDatabase(Data(1)).MoveFirst()
        lRecordCount = 0

        LogMessage("-- Exporting data from [" & Data(1) & "] to Excel file [" & Data(28) & "].....", LogMessageEnum.eNormal, gAutoLog)
        LoadConversionTable(Data(2))
        If lConversionTable.Count > 0 Then
            LogMessage(" • using conversion table [" & Data(2) & "]", LogMessageEnum.eNormal, gAutoLog)
        End If

        'Check if the output contains fixed lengths
        lFixedLength = New Collection
        ' Definitions are read only in fixed-length mode with a non-empty Data(6), split on "}|{"
        ' into "name:type:length" entries. Entries without exactly three parts are skipped, and a
        ' repeated name makes Collection.Add raise an error that goes to ErrHandler.
        If Data(3) = "1" And Data(6) <> "" Then
            arrFLParts = Split(Data(6), "}|{")
            For Each strField In arrFLParts
                If strField <> "" Then          '"Last name:Character:30","First name:Character:20"

                    arrFLField = Split(strField, ":")

                    If arrFLField.Length = 3 Then
                        clsFL = New clsFixedLength
                        clsFL.strName = arrFLField(0)
                        clsFL.strType = arrFLField(1)
                        ' The length text is converted implicitly to a number, so a non-numeric
                        ' length raises an error here.
                        clsFL.iLen = arrFLField(2)
                        lFixedLength.Add(clsFL, clsFL.strName)
                    End If

                End If
            Next strField
        End If
        If lFixedLength.Count > 0 Then LogMessage(" • using fixed-length", LogMessageEnum.eNormal, gAutoLog)

        oExcel = New clsExcel
        oExcel.Executable = Data(8)

        'interpretate parameters
        If Data(30) = "0" Then
            'create document
            If File.Exists(Data(28)) Then File.Delete(Data(28))     'make sure the file does not exist yet
        Else
            'update document
        End If

        ' A column letter becomes a 1-based number, looking at most at the first two characters:
        ' "C" gives 67-65+1 = 3 and "AB" gives 1*26+2 = 28.
        If Data(35).Length = 1 Then             'cell-column to clear in worksheet for new data
            intColumnBase = Asc(Data(35).ToUpper) - Asc("A") + 1
        Else
            intColumnBase = (Asc(Data(35).Substring(0, 1).ToUpper) - Asc("A") + 1) * 26 + Asc(Data(35).Substring(1, 1).ToUpper) - Asc("A") + 1
        End If

        If Data(36).Length = 1 Then             'cell-row to start with - default =1
            intRow = Asc(Data(36).ToUpper) - Asc("A") + 1
        Else
            intRow = (Asc(Data(36).Substring(0, 1).ToUpper) - Asc("A") + 1) * 26 + Asc(Data(36).Substring(1, 1).ToUpper) - Asc("A") + 1
        End If


        ' With Data(30) "0" a new workbook is created, after any existing file was deleted above.
        ' Otherwise the existing one is opened with Data(31). A False result from any clsExcel
        ' call jumps to erhaExit and skips everything after it.
        If Data(30) = "0" Then          'create excel
            LogMessage(" • exporting RecordSet to worksheet [" & Data(29) & "]...", LogMessageEnum.eNormal, gAutoLog)
            If oExcel.CreateDocument(Data(28), Data(29)) = False Then GoTo erhaExit
        Else
            LogMessage(" • updating worksheet [" & Data(29) & "]...", LogMessageEnum.eNormal, gAutoLog)
            If oExcel.OpenDocument(Data(28), Data(29), Data(31)) = False Then GoTo erhaExit
        End If
        ' The range is cleared only when Data(37) is "1" and both Data(35) and Data(36) hold a
        ' value.
        If Data(37) = "1" And Data(35).Length > 0 And Data(36).Length > 0 Then       'clear the cells?
            LogMessage(" • clearing cells " & Data(35) & ":" & Data(36) & " in worksheet [" & Data(29) & "] in Excel-file [" & Data(28) & "]...", LogMessageEnum.eNormal, gAutoLog)
            If oExcel.ClearCells(Data(35), Data(36)) = False Then GoTo erhaExit
        End If

        ' In this mode the document is saved once here, before any data is written.
        If Data(32) = "1" Then
            'file will be saved after each write
            oExcel.SaveDocument()
        Else
            'file will not be saved after each write. It will be saved at the end
        End If

        'Write data
        intRow = CInt(Data(34))

        strCol1 = Data(22)
        strCol2 = Data(23)
        strFilePassword = Data(24)
        strUserPassword = Data(25)

        ' intColumnBase is the offset from the start column in Data(33) and grows by one after
        ' each cell. The header row and the data rows therefore lay out their columns the same
        ' way.
        intColumnBase = 0
        If Data(4) = "1" Then   'write fieldnames?
            'write column headers
            If Data(5) = "1" Then
                'add reporting number?
                If Data(33).Length = 1 Then
                    ' The "Recnum" header takes the start column itself. With Data(33) = "B" it
                    ' goes to column 2, and the first field name goes to column 3.
                    intColumn = Asc(Data(33).ToUpper) - Asc("A") + 1 + intColumnBase
                Else
                    intColumn = (Asc(Data(33).Substring(0, 1).ToUpper) - Asc("A") + 1) * 26 + Asc(Data(33).Substring(1, 1).ToUpper) - Asc("A") + 1 + intColumnBase
                End If
                If oExcel.UpdateCell(intRow, intColumn, "Recnum") = False Then GoTo erhaExit
                intColumnBase = intColumnBase + 1
            End If

            ' One header cell is written per column of rsTable1, in the same order the data loop
            ' uses below.
            For Each fld In gDatabase(Data(1)).rsTable1.Columns
                'get current column letter
                If Data(33).Length = 1 Then
                    intColumn = Asc(Data(33).ToUpper) - Asc("A") + 1 + intColumnBase
                Else
                    intColumn = (Asc(Data(33).Substring(0, 1).ToUpper) - Asc("A") + 1) * 26 + Asc(Data(33).Substring(1, 1).ToUpper) - Asc("A") + 1 + intColumnBase
                End If
                If oExcel.UpdateCell(intRow, intColumn, fld.ColumnName) = False Then GoTo erhaExit
                intColumnBase = intColumnBase + 1

            Next
            intRow = intRow + 1
        End If

        'write data
        Do Until gDatabase(Data(1)).isEOF
            ' The offset is reset for each record so that every row starts again at the start
            ' column.
            intColumnBase = 0
            If Data(5) = "1" Then

                If Data(33).Length = 1 Then
                    intColumn = Asc(Data(33).ToUpper) - Asc("A") + 1 + intColumnBase
                Else
                    intColumn = (Asc(Data(33).Substring(0, 1).ToUpper) - Asc("A") + 1) * 26 + Asc(Data(33).Substring(1, 1).ToUpper) - Asc("A") + 1 + intColumnBase
                End If

                ' The record number is derived from the sheet row. With a header and Data(34) =
                ' "1", the first record lands on row 2 and gets "1". Without a header and with
                ' Data(34) = "5", the first record gets "5".
                If Data(4) = "1" Then
                    If oExcel.UpdateCell(intRow, intColumn, (intRow - 1).ToString) = False Then GoTo erhaExit
                Else
                    If oExcel.UpdateCell(intRow, intColumn, intRow.ToString) = False Then GoTo erhaExit
                End If
                intColumnBase = intColumnBase + 1
            End If

            For Each col In gDatabase(Data(1)).rsTable1.Columns

                ' The value is read from the row at intCurrentRecord, and a DBNull cell is written
                ' as an empty string.
                If Not IsDBNull(gDatabase(Data(1)).rsTable1.Rows.Item(gDatabase(Data(1)).intCurrentRecord).Item(col.ColumnName)) Then
                    val = gDatabase(Data(1)).rsTable1.Rows.Item(gDatabase(Data(1)).intCurrentRecord).Item(col.ColumnName).ToString
                Else
                    val = ""
                End If

                ' In fixed-length mode only the columns listed in lFixedLength are padded or cut,
                ' and other values are kept untrimmed. Outside that mode every value loses its
                ' leading and trailing spaces.
                If Data(3) = "1" Then       'output in file is fixed-length
                    If lFixedLength.Count > 0 Then
                        If IsFieldInList(col.ColumnName) = True Then
                            val = FixedLengthString(val, lFixedLength.Item(col.ColumnName).iLen, lFixedLength.Item(col.ColumnName).strType)
                        End If
                    End If
                Else                        'default (no fixed-length)
                    val = val.Trim(" ")     'remove leading/trailing spaces
                End If

                'get current column letter
                If Data(33).Length = 1 Then
                    intColumn = Asc(Data(33).ToUpper) - Asc("A") + 1 + intColumnBase
                Else
                    intColumn = (Asc(Data(33).Substring(0, 1).ToUpper) - Asc("A") + 1) * 26 + Asc(Data(33).Substring(1, 1).ToUpper) - Asc("A") + 1 + intColumnBase
                End If
                If oExcel.UpdateCell(intRow, intColumn, val) = False Then GoTo erhaExit
                intColumnBase = intColumnBase + 1

            Next
            intRow = intRow + 1
            lRecordCount = lRecordCount + 1
            ' Progress is logged once every 1000 records, against the record total in intNumrec.
            If lRecordCount Mod 1000 = 0 Then       'show every 1000 records the amount of records exported
                LogMessage(" • " & lRecordCount.ToString & "/" & gDatabase(Data(1)).intNumrec.ToString & " records exported...", LogMessageEnum.eNormal, gAutoLog)
            End If
            gDatabase(Data(1)).MoveNext()
            ' DoEvents lets pending window messages run during a long export.
            Application.DoEvents()
        Loop
        ' The row count is logged only if FinalizeDocument reports success.
        If oExcel.FinalizeDocument Then
            LogMessage(" • " & lRecordCount.ToString & " rows written to excelfile", LogMessageEnum.eNormal, gAutoLog)
        End If

erhaExit:
        lFixedLength = Nothing
        oExcel = Nothing
        Exit Sub

ErrHandler:
        ' The description is copied first because On Error GoTo 0 resets the error state. This
        ' path does not pass through erhaExit.
        Dim strErrDescription As String = Err.Description
        On Error GoTo 0
        LogMessage(">>> ERROR in Output2Excelfile: " & strErrDescription, LogMessageEnum.eError, True)
    End Sub


End Module
