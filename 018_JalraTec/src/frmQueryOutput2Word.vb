''' <summary>
''' A dialog that writes the first table of localDataset into a Word document as delimited text, one
''' line per row, with an optional column-name header and optional record numbers, in portrait or
''' landscape orientation. cmdOk runs Output2Wordfile, which either replaces the target file with a
''' new document or opens the existing one through clsWordDoc. It then buffers the rows and appends
''' them as paragraphs in chunks of 1000 records. The caller must set localDataset before OK is
''' clicked.
''' </summary>
Public Class frmQueryOutput2Word
    ''' <summary>
    ''' Only Tables(0) is read, and it must be assigned before the export runs.
    ''' </summary>
    Friend localDataset As DataSet
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        Output2Wordfile()
        ' Output2Wordfile reports its own outcome through message boxes and returns nothing, so
        ' the dialog closes with OK whatever happened.
        Me.DialogResult = DialogResult.OK

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub cmdBrowseExcelFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseExcelFile.Click
        With Me.SaveFileDialog1
            If Me.txtWordFile.Text = "" Then
                .FileName = ""
            Else
                ' When a path is already typed, the save dialog opens in that folder with that
                ' file name preselected.
                .InitialDirectory = System.IO.Path.GetDirectoryName(Me.txtWordFile.Text)
                .FileName = System.IO.Path.GetFileName(Me.txtWordFile.Text)
            End If
            .Filter = "Word (*.docx)|*.docx|All Files|*.*"
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                Me.txtWordFile.Text = .FileName
            End If
        End With
    End Sub

    Private Sub Output2Wordfile()

        Dim wdApplication As New clsWordDoc
        Dim strOutput As String
        Dim orientation As String
        Dim oCol As DataColumn
        Dim currecord As Integer
        Dim sTmp As String
        Dim oRow As DataRow
        Dim oColOne As DataColumn
        ' This stays True until the last paragraph has been appended. While it is True, the
        ' Finally block calls FinalizeWordDocument with an empty name, including after the early
        ' Exit Sub paths.
        Dim bNeedsCleanup As Boolean = True

        Try
            Cursor.Current = Cursors.WaitCursor
            strOutput = Nothing
            orientation = "portrait"

            If Me.optLandscape.Checked Then
                orientation = "landscape"
            End If
            If Me.chkCreateNewWord.Checked Then

                ' The existing file is deleted so that CreateDocument always starts from an empty
                ' document at that path.
                If System.IO.File.Exists(Me.txtWordFile.Text) = True Then
                    System.IO.File.Delete(Me.txtWordFile.Text)
                End If

                If wdApplication.CreateDocument(Me.txtWordFile.Text, orientation) = False Then
                    MessageBox.Show("QueryOutToWord could not create document", "Program Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub  'error occurred, so stop
                End If
            Else
                'open a doc
                If wdApplication.OpenDocument(Me.txtWordFile.Text) = False Then
                    MessageBox.Show("QueryOutToWord could not open document: " & Me.txtWordFile.Text & ".", "Program Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Exit Sub
                End If
            End If
            currecord = 1

            If Me.chkAddColumnNames.Checked = True Then
                If Me.chkAddRecordNumber.Checked = True Then
                    strOutput = strOutput & "REC NO" & Me.txtDelimiter.Text
                End If
                For Each oCol In Me.localDataset.Tables(0).Columns
                    strOutput = strOutput & oCol.ColumnName & Me.txtDelimiter.Text
                Next
                ' This drops the trailing delimiter left by the loop. For example, columns A and B
                ' with "," become "A,B," and then "A,B".
                strOutput = strOutput.Substring(0, strOutput.Length - Me.txtDelimiter.Text.Length)
                strOutput = strOutput & vbCrLf
            End If
            For Each oRow In Me.localDataset.Tables(0).Rows
                If Me.chkAddRecordNumber.Checked = True Then
                    strOutput = strOutput & currecord.ToString & Me.txtDelimiter.Text
                End If
                For Each oColOne In Me.localDataset.Tables(0).Columns
                    ' Null fields become empty strings, and every value is trimmed before the
                    ' delimiter is added.
                    If IsDBNull(oRow(oColOne.ColumnName)) Then
                        sTmp = ""
                    Else
                        sTmp = oRow(oColOne.ColumnName).ToString
                    End If
                    strOutput = strOutput & sTmp.Trim & Me.txtDelimiter.Text
                Next
                strOutput = strOutput.Substring(0, strOutput.Length - Me.txtDelimiter.Text.Length)
                strOutput = strOutput & vbCrLf
                ' Every 1000th record flushes the buffer as one paragraph. With 2500 rows, flushes
                ' happen at 1000 and 2000, and the remaining 500 go out after the loop.
                If currecord Mod 1000 = 0 Then
                    'must have paragraph < 8k or limit exceeded error
                    If Microsoft.VisualBasic.Right(strOutput, vbCrLf.Length) = vbCrLf Then
                        strOutput = strOutput.Substring(0, strOutput.Length - vbCrLf.Length)
                    End If
                    wdApplication.AppendParagraph(DataTranslate(strOutput), clsWordDoc.cwdFonts.USE_DEFAULT)
                    strOutput = ""
                End If
                currecord = currecord + 1
                ' This lets the form repaint during long exports.
                Application.DoEvents()
            Next

            If Microsoft.VisualBasic.Right(strOutput, vbCrLf.Length) = vbCrLf Then
                strOutput = strOutput.Substring(0, strOutput.Length - vbCrLf.Length)
            End If
            ' This always appends once more, even with an empty buffer, for example when the row
            ' count is an exact multiple of 1000 and there is no header.
            wdApplication.AppendParagraph(DataTranslate(strOutput), clsWordDoc.cwdFonts.USE_DEFAULT)
            ' This is cleared before finalizing so the Finally block does not finalize a second
            ' time with an empty name.
            bNeedsCleanup = False
            If wdApplication.FinalizeWordDocument(Me.txtWordFile.Text) Then
                MessageBox.Show(Me.localDataset.Tables(0).Rows.Count.ToString & " Records output to " & Me.txtWordFile.Text, "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Unable to finalize Word file due to error.  See error log.", "Program Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' Leaving here still runs the Finally block, which restores the cursor.
            Exit Sub
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Program Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            If bNeedsCleanup Then
                wdApplication.FinalizeWordDocument("")
            End If
            wdApplication = Nothing
            Cursor.Current = Cursors.Default
        End Try

    End Sub
End Class
