' Exports the first table of a caller-supplied DataSet into a worksheet of a chosen workbook
' through the clsExcel wrapper. The caller fills localDataset before showing the dialog. The
' browse button fills the file path, and OK runs Output2Excelfile before closing. Output2Excelfile
' checks the configured Excel path, creates or opens the workbook, and can clear a column range.
' It then writes an optional header row and one sheet row per data row, with an optional leading
' sequence-number column. The Finally block calls FinalizeDocument on every way out once the
' export starts, including early exits and errors.
Imports System.IO

Public Class frmQueryOutput2Excel
    ''' <summary>
    ''' Must be set by the caller before OK. Only Tables(0) is read: its column names become header
    ''' cells and its rows become sheet rows.
    ''' </summary>
    Friend localDataset As DataSet
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' The dialog closes with OK even when the export stopped early or failed, because
        ' Output2Excelfile reports problems only through message boxes and returns no result.
        Call Output2Excelfile()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdBrowseExcelFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseExcelFile.Click
        With SaveFileDialog1
            If Me.txtExcelFile.Text <> "" Then
                ' Starts the save dialog in the folder and with the name already typed, so
                ' browsing again keeps the current choice.
                .InitialDirectory = System.IO.Path.GetDirectoryName(Me.txtExcelFile.Text)
                .FileName = System.IO.Path.GetFileName(Me.txtExcelFile.Text)
            Else
                .FileName = ""
            End If

            .Filter = "Excel Files (*.xls;*.xlsx;*.xlsm)|*.xls;*.xlsx;*.xlsm"

            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.txtExcelFile.Text = .FileName
            End If
        End With
    End Sub

    Private Sub Output2Excelfile()
        Dim objExcel As New clsExcel
        Dim iColumn As Integer, iRow As Integer
        Dim iStartColumn As Integer, iEndColumn As Integer
        Dim sContent As String
        Dim dc As DataColumn
        Dim iCount As Integer

        Try
            If gConfiguration.ExcelPath = "" Then
                MessageBox.Show("คำเตือน ยังไม่ได้เชื่อมต่อ Microsoft Excel", "แจ้งเตือน", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                If Not File.Exists(gConfiguration.ExcelPath) Then
                    MessageBox.Show("คำเตือน ไม่พบการติดตั้ง Microsoft Excel", "ไม่สามารถเรียกใช้ Microsoft Excel ได้", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    Cursor.Current = Cursors.WaitCursor
                    ' When not updating an existing workbook, any file already at the path is
                    ' deleted, so CreateDocument starts from a new file.
                    If chkUpdateExistingWorkbook.Checked = False Then
                        ' Check if Excel file already exists and is to be deleted
                        If File.Exists(Me.txtExcelFile.Text) Then
                            File.Delete(Me.txtExcelFile.Text)
                        End If
                    End If

                    If txtClearCellsStart.Text.Length = 1 Then
                        iStartColumn = Asc(txtClearCellsStart.Text.ToUpper) - 64
                    ElseIf txtClearCellsStart.Text.Length > 1 Then
                        iStartColumn = (Asc(txtClearCellsStart.Text.Substring(0, 1).ToUpper) - 64) * 26 + (Asc(txtClearCellsStart.Text.Substring(1, 1).ToUpper) - 64)
                    End If
                    If txtClearCellsEnd.Text.Length = 1 Then
                        iEndColumn = Asc(txtClearCellsEnd.Text.ToUpper) - 64
                    ElseIf txtClearCellsEnd.Text.Length > 1 Then
                        iEndColumn = (Asc(txtClearCellsEnd.Text.Substring(0, 1).ToUpper) - 64) * 26 + (Asc(txtClearCellsEnd.Text.Substring(1, 1).ToUpper) - 64)
                    End If

                    If chkUpdateExistingWorkbook.Checked = False Then
                        ' Each clsExcel call returns False on failure, and the export then leaves
                        ' at once. The Finally block still finalizes the document.
                        If objExcel.CreateDocument(Me.txtExcelFile.Text, Me.txtWorksheet.Text) = False Then
                            Exit Sub
                        End If
                    Else
                        ' Opens the existing workbook and sheet. The create-worksheet checkbox is
                        ' passed as the third argument.
                        If objExcel.OpenDocument(Me.txtExcelFile.Text, Me.txtWorksheet.Text, chkCreateWorksheet.Checked, False) = False Then
                            Exit Sub
                        End If
                    End If

                    ' Clearing needs the box ticked and both range ends filled. The range text
                    ' goes to ClearCells exactly as typed.
                    If Me.chkClearCells.Checked = True And Me.txtClearCellsStart.Text.Length > 0 And Me.txtClearCellsEnd.Text.Length > 0 Then
                        If objExcel.ClearCells(Me.txtClearCellsStart.Text, Me.txtClearCellsEnd.Text) = False Then
                            Exit Sub
                        End If
                    End If

                    ' In clear-only mode the workbook is saved right after clearing, and no header
                    ' or data cells are written.
                    If Me.chkClearCellsOnly.Checked Then
                        objExcel.SaveDocument()
                    Else
                        ' CInt throws on a non-numeric start row, and the Catch block shows that
                        ' exception's message.
                        iRow = CInt(Me.txtStartRow.Text)
                        iCount = 0
                        If Me.chkAddColumnNames.Checked = True Then
                            If chkAddRecordNumber.Checked Then
                                ' The column letters become a 1-based number. Asc minus 64 maps A
                                ' to 1, and two letters give first*26+second, so AB is 1*26+2 =
                                ' 28. Only the first two characters are read. iCount then shifts
                                ' right: with start cell B and record numbers on, the sequence
                                ' label goes in column 2 and the first column name in 3.
                                If Me.txtStartCell.Text.Length = 1 Then
                                    iColumn = Asc(txtStartCell.Text.ToUpper) - 64 + iCount
                                Else
                                    iColumn = (Asc(txtStartCell.Text.Substring(0, 1).ToUpper) - 64) * 26 + (Asc(txtStartCell.Text.Substring(1, 1).ToUpper) - 64) + iCount
                                End If
                                If objExcel.UpdateCell(iRow, iColumn, "ลำดับที่") = False Then
                                    Exit Sub
                                End If
                                iCount += 1
                            End If

                            ' Writes one header cell per DataTable column, placed after the
                            ' sequence column if there is one. Afterwards iRow advances, so data
                            ' starts one row below the headers.
                            For Each dc In localDataset.Tables(0).Columns
                                If Me.txtStartCell.Text.Length = 1 Then
                                    iColumn = Asc(txtStartCell.Text.ToUpper) - 64 + iCount
                                Else
                                    iColumn = (Asc(Me.txtStartCell.Text.Substring(0, 1).ToUpper) - 64) * 26 + (Asc(txtStartCell.Text.Substring(1, 1).ToUpper) - 64) + iCount
                                End If
                                If objExcel.UpdateCell(iRow, iColumn, dc.ColumnName) = False Then
                                    Exit Sub
                                End If
                                iCount += 1
                            Next
                            iRow += 1
                        End If

                        For Each drRecord As DataRow In localDataset.Tables(0).Rows
                            ' iCount restarts for each record, so every sheet row begins at the
                            ' start cell.
                            iCount = 0

                            If chkAddRecordNumber.Checked Then
                                If Me.txtStartCell.Text.Length = 1 Then
                                    iColumn = Asc(txtStartCell.Text.ToUpper) - 64 + iCount
                                Else
                                    iColumn = (Asc(Me.txtStartCell.Text.Substring(0, 1).ToUpper) - 64) * 26 + (Asc(txtStartCell.Text.Substring(1, 1).ToUpper) - 64) + iCount
                                End If
                                ' The sequence number is the sheet row counted from the first data
                                ' row, so it starts at 1 whatever the start row is.
                                If chkAddColumnNames.Checked Then
                                    If objExcel.UpdateCell(iRow, iColumn, (iRow - CInt(Me.txtStartRow.Text)).ToString) = False Then
                                        Exit Sub
                                    End If
                                Else
                                    If objExcel.UpdateCell(iRow, iColumn, (iRow - CInt(Me.txtStartRow.Text) + 1).ToString) = False Then
                                        Exit Sub
                                    End If
                                End If
                                iCount += 1
                            End If

                            For Each dc In localDataset.Tables(0).Columns
                                If Me.txtStartCell.Text.Length = 1 Then
                                    iColumn = Asc(txtStartCell.Text.ToUpper) - 64 + iCount
                                Else
                                    iColumn = (Asc(Me.txtStartCell.Text.Substring(0, 1).ToUpper) - 64) * 26 + (Asc(txtStartCell.Text.Substring(1, 1).ToUpper) - 64) + iCount
                                End If

                                ' DBNull values become empty text. Every value is trimmed and
                                ' passed through DataTranslate before it is written.
                                If Not IsDBNull(drRecord.Item(dc.ColumnName)) Then
                                    sContent = drRecord.Item(dc.ColumnName).ToString
                                Else
                                    sContent = ""
                                End If
                                sContent = sContent.Trim()

                                If objExcel.UpdateCell(iRow, iColumn, DataTranslate(sContent)) = False Then
                                    ' A failed cell write ends only this record's column loop, and
                                    ' the outer loop carries on with the next record.
                                    Exit For
                                End If

                                iCount += 1
                            Next

                            iRow += 1
                            iCount += 1
                            ' DoEvents lets the form process messages and repaint during long
                            ' exports.
                            Application.DoEvents()
                        Next
                        ' The count shown is the table's row count, whatever number of cells was
                        ' actually written.
                        MessageBox.Show(localDataset.Tables(0).Rows.Count.ToString & " ผลจากการส่งออกข้อมูารเรียบร้อย " & Me.txtExcelFile.Text, "เสร็จสิ้น", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "ความผิดพลาด", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            ' Runs on success, on early Exit Sub and after exceptions, so the document is
            ' finalized and the wait cursor is reset every time.
            objExcel.FinalizeDocument()
            objExcel = Nothing
            Cursor.Current = Cursors.Default
        End Try
    End Sub
End Class
