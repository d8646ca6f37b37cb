' Edits the settings of an XML import command: the source XML file, the destination handle,
' whether and where to save relations info, a column datatype, and table and column name prefixes.
' On load it fills the controls from slots 0 to 6 of garrData. On OK it checks the required fields
' and writes the same seven values back into gData, in the same order, separated by "]|[". The
' caller must supply at least seven garrData entries before showing the form, and should read
' gData only after an OK result.
Imports System.Xml
Imports System.IO
Public Class frmCommandXMLimport

    Private Sub frmCommandXMLimport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim obj As Object
        Dim w As frmCommandXMLimport = Me

        w.cmbOutputHandle.Items.Clear()
        ' Each preset's dbName is read late-bound through Object, so presets only need a dbName
        ' member.
        For Each obj In gDatabasePresets
            w.cmbOutputHandle.Items.Add(obj.dbName)
        Next

        ' The default is set before garrData is applied, so an empty slot 4 leaves "varchar(MAX)"
        ' in place.
        w.cmbDatatype.Text = "varchar(MAX)"

        ' Slots 0, 1 and 3 are always copied, even when empty. Slots 2, 4, 5 and 6 are copied only
        ' when non-empty, so the defaults survive. CBool turns the "1" or "0" written by cmdOk
        ' back into a checkbox state.
        w.txtXMLfile.Text = garrData(0)
        w.cmbOutputHandle.Text = garrData(1)
        If Not garrData(2) = "" Then w.chkSaveRelations.Checked = CBool(garrData(2))
        w.txtRelationsInfo.Text = garrData(3)
        If Not garrData(4) = "" Then w.cmbDatatype.Text = garrData(4)
        If Not garrData(5) = "" Then w.txtTablenamePrefix.Text = garrData(5)
        If Not garrData(6) = "" Then w.txtColumnNamePrefix.Text = garrData(6)

        ' This replaces the strip created by the field initializer with the menu built by
        ' ContextPopupMenu.
        myPopup = ContextPopupMenu()
        w = Nothing
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click

        ' The checks stop at the first empty field, so only that field shows an error. The
        ' relations path and the datatype are never checked.
        If Me.txtXMLfile.Text = "" Then
            ErrorProvider1.SetError(txtXMLfile, "Xml file not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtXMLfile, "")
        End If

        If Me.cmbOutputHandle.Text = "" Then
            ErrorProvider1.SetError(cmbOutputHandle, "Destination Handle not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(cmbOutputHandle, "")
        End If

        If Me.txtTablenamePrefix.Text = "" Then
            ErrorProvider1.SetError(txtTablenamePrefix, "Table name prefix not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtTablenamePrefix, "")
        End If

        If Me.txtColumnNamePrefix.Text = "" Then
            ErrorProvider1.SetError(txtColumnNamePrefix, "Column name prefix not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtColumnNamePrefix, "")
        End If

        ' With example values the result is "a.xml]|[DB1]|[1]|[r.txt]|[varchar(MAX)]|[T_]|[C_".
        ' The field order must match the garrData indices read in the Load handler.
        gData = Me.txtXMLfile.Text & "]|["
        gData &= Me.cmbOutputHandle.Text & "]|["
        If Me.chkSaveRelations.Checked Then gData &= "1]|[" Else gData &= "0]|["
        gData &= Me.txtRelationsInfo.Text & "]|["
        gData &= Me.cmbDatatype.Text & "]|["
        gData &= Me.txtTablenamePrefix.Text & "]|["
        gData &= Me.txtColumnNamePrefix.Text


        ' Setting DialogResult closes the modal form. gData is written only on this path.
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdBrowseXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseXML.Click
        Dim w As OpenFileDialog = Me.OpenFileDialog1
        w.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
        ' The folder and file name are pre-filled only for non-empty text without "<". Otherwise
        ' the dialog keeps its previous settings.
        If Not Me.txtXMLfile.Text = "" And Not Me.txtXMLfile.Text.Contains("<") Then
            w.InitialDirectory = Path.GetDirectoryName(Me.txtXMLfile.Text)
            w.FileName = Path.GetFileName(Me.txtXMLfile.Text)
        End If
        If w.ShowDialog() = Windows.Forms.DialogResult.OK Then Me.txtXMLfile.Text = w.FileName
        w = Nothing
    End Sub

    ''' <summary>
    ''' One menu is shared by every picture-box MouseDown handler.
    ''' </summary>
    Private myPopup As New ContextMenuStrip
    Private Sub picOutputHandle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOutputHandle.MouseDown
        Me.cmbOutputHandle.Focus()
        ' Clearing the selection after Focus stops the combo's text from showing as selected while
        ' the menu is open.
        Me.cmbOutputHandle.SelectionLength = 0
        myPopup.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picXMLfile_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picXMLfile.MouseDown
        Me.txtXMLfile.Focus()

        myPopup.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub cmdBrowseRelationsInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseRelationsInfo.Click
        Dim w As SaveFileDialog = Me.SaveFileDialog1
        If Not Me.txtRelationsInfo.Text = "" And Not Me.txtRelationsInfo.Text.Contains("<") Then
            w.InitialDirectory = Path.GetDirectoryName(Me.txtRelationsInfo.Text)
            w.FileName = Path.GetFileName(Me.txtRelationsInfo.Text)
        End If
        w.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        If w.ShowDialog() = Windows.Forms.DialogResult.OK Then Me.txtRelationsInfo.Text = w.FileName
        w = Nothing
    End Sub

    Private Sub picRelationsInfo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picRelationsInfo.MouseDown
        Me.txtRelationsInfo.Focus()

        myPopup.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub chkSaveRelations_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSaveRelations.CheckedChanged
        ' The relations path controls are usable only while saving relations is checked.
        Me.picRelationsInfo.Enabled = Me.chkSaveRelations.Checked
        Me.txtRelationsInfo.Enabled = Me.chkSaveRelations.Checked
        Me.cmdBrowseRelationsInfo.Enabled = Me.chkSaveRelations.Checked
    End Sub

    Private Sub picDatatype_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDatatype.MouseDown
        Me.cmbDatatype.Focus()
        Me.cmbDatatype.SelectionLength = 0
        myPopup.Show(CType(sender, Control), e.Location)
    End Sub
End Class
