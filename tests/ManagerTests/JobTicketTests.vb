' The job ticket screen (frmCommandJobTicket): a ticket file's names fill its lists, its pins open
' the variable menu on their box, its Clear and OK buttons do what they say.
Imports System.Reflection
Imports System.Windows.Forms
Imports JalraTec

Public Class JobTicketTests

    <Fact>
    Public Sub JobTicketDialog_ImportsTicketNamesAndSavesSettings()
        Dim ticket As String = Path.Combine(Path.GetTempPath(), "jt" & Guid.NewGuid().ToString("N") & ".txt")
        File.WriteAllLines(ticket, {"<INColor = CMYK>", "", "<INSpeed = 5>"})
        ReDim garrData(MAXDATA)
        garrData(0) = ticket : garrData(11) = "Color" : garrData(12) = "RGB" : garrData(36) = "NONE"
        Dim frm As New frmCommandJobTicket
        ' Closes the message box that reports the import.
        Dim closer As New Timer With {.Interval = 300}
        AddHandler closer.Tick, Sub()
                                    For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                        If f IsNot frm Then f.Close()
                                    Next
                                End Sub
        Try
            frm.Show()
            Application.DoEvents()
            ' "NONE" opens it on a ticket file: no ticket ID, which belongs to database tickets.
            Assert.True(frm.optFILE.Checked)
            Assert.Equal(ticket, frm.txtJobTicket.Text)
            Assert.False(frm.txtTicketID.Enabled)

            closer.Start()
            frm.cmdImportJobticket.PerformClick()
            closer.Stop()
            Assert.Equal({"Color", "Speed"}, frm.cmbReadTicketVar1.Items.Cast(Of String)())
            Assert.Equal({"Color", "Speed"}, frm.cmbRemoveVar5.Items.Cast(Of String)())
            Assert.Equal("Color", frm.cmbWriteJobticketVar1.Text)

            ' The pin beside a Write value puts the caret there and opens the variable menu.
            frm.navMain.SelectedIndex = 1
            frm.navWrite.SelectedIndex = 1
            Application.DoEvents()
            GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm.picWriteValue2, {New MouseEventArgs(MouseButtons.Left, 1, 4, 4, 0)})
            Dim popup As ContextMenuStrip = GetType(frmCommandJobTicket).GetField("myPopup", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
            Assert.True(popup.Visible)
            Assert.True(frm.txtWriteValue2.Focused)
            popup.Close()

            frm.navWrite.SelectedIndex = 0
            Application.DoEvents()
            frm.cmdWriteClear1.PerformClick()
            Assert.Equal("", frm.txtWriteValue1.Text)

            frm.cmdOk.PerformClick()
            Assert.Equal(DialogResult.OK, frm.DialogResult)
            Dim fields() As String = gData.Split("|"c)
            Assert.Equal(43, fields.Length)
            Assert.Equal(ticket, fields(0))
            Assert.Equal("", fields(11))
            Assert.Equal("NONE", fields(36))
        Finally
            closer.Dispose()
            frm.Dispose()
            File.Delete(ticket)
        End Try
    End Sub

End Class
