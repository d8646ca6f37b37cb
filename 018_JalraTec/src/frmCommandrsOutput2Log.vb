''' <summary>
''' Dialog that collects settings for writing command output to a log: a source handle picked from
''' the database presets, a conversion table, a delimiter, and flags for headers and line numbers.
''' On load it fills the lists and restores earlier values from the shared garrData array. On OK it
''' checks the required fields, packs the values into gData separated by "]|[", and sets
''' DialogResult so the caller's ShowDialog returns. Each small picture beside a field focuses that
''' field and opens one shared context menu.
''' </summary>
Public Class frmCommandrsOutput2Log
    ''' <summary>
    ''' Replaced during load by the menu that ContextPopupMenu builds; the three picture handlers
    ''' all show this same instance.
    ''' </summary>
    Private myPopup As New ContextMenuStrip

    Sub New()
        InitializeComponent()

    End Sub

    Private Sub frmCommandrsOutput2Log_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me

#Region " Load Data "
            Dim oValue As Object
            Dim sValue As String

            .cmbInputHandle.Items.Clear()
            For Each oValue In JalraTec.modDatabaseObjects.gDatabasePresets
                .cmbInputHandle.Items.Add(oValue.dbName)
            Next
            .cmbConversionTable.Items.Clear()
            For Each sValue In JalraTec.modCommonAll.gConversionTables
                .cmbConversionTable.Items.Add(sValue)
            Next

            ' Default shown when no saved table exists; garrData(1) may override it below.
            .cmbConversionTable.Text = "[None]"

            ' garrData slots 0 to 4 follow the same order in which cmdOk_Click writes the fields
            ' into gData, and an empty slot keeps the default.
            If Not JalraTec.modManagerCommon.garrData(0) = "" Then .cmbInputHandle.Text = JalraTec.modManagerCommon.garrData(0)
            If Not JalraTec.modManagerCommon.garrData(1) = "" Then .cmbConversionTable.Text = JalraTec.modManagerCommon.garrData(1)
            If Not JalraTec.modManagerCommon.garrData(2) = "" Then .txtDelimiter.Text = JalraTec.modManagerCommon.garrData(2)
            ' The stored "1" or "0" becomes an Integer and then a Boolean, so any nonzero value
            ' checks the box.
            If Not JalraTec.modManagerCommon.garrData(3) = "" Then .chkShowHeaders.Checked = CType(JalraTec.modManagerCommon.garrData(3), Integer)
            If Not JalraTec.modManagerCommon.garrData(4) = "" Then .chkShowLineNumbers.Checked = CType(JalraTec.modManagerCommon.garrData(4), Integer)

            myPopup = JalraTec.modPopupMenus.ContextPopupMenu()
#End Region

        End With
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        'Validate Data 
        If cmbInputHandle.Text = "" Then
            ErrorProvider1.SetError(cmbInputHandle, "Source Handle not configured!")
            Exit Sub
        End If
        ' Clears an earlier error marker once the check passes.
        ErrorProvider1.SetError(cmbInputHandle, "")
        If txtDelimiter.Text = "" Then
            ErrorProvider1.SetError(txtDelimiter, "Delimiter not configured!")
            Exit Sub
        End If
        ErrorProvider1.SetError(txtDelimiter, "")

        'build string to send to calling proc
        gData = Me.cmbInputHandle.Text & "]|["
        gData &= Me.cmbConversionTable.Text & "]|["
        gData &= Me.txtDelimiter.Text & "]|["
        If Me.chkShowHeaders.Checked = True Then
            gData &= "1]|["
        Else
            gData &= "0]|["
        End If

        If Me.chkShowLineNumbers.Checked = True Then
            gData &= "1"
        Else
            gData &= "0"
        End If

        'set form results so that we can use this form of ShowDialog from our caller
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        'set form results so that we can use this form of ShowDialog from our caller
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub picInputHandle_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picInputHandle.MouseDown
        Me.cmbInputHandle.Focus()
        ' Leaves only a caret in the field, with no selected text, before the menu opens.
        Me.cmbInputHandle.SelectionLength = 0

        ' The menu opens at the click point, relative to the picture that was clicked.
        Me.myPopup.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picConversionTable_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picConversionTable.MouseDown
        Me.cmbConversionTable.Focus()
        Me.cmbConversionTable.SelectionLength = 0

        Me.myPopup.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picDelimiter_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDelimiter.MouseDown
        Me.txtDelimiter.Focus()

        Me.myPopup.Show(CType(sender, Control), e.Location)
    End Sub

End Class
