Option Explicit On
Public Class frmCommandOnCondition

#Region "Declarations"
    Dim myPopup As New ContextMenuStrip
#End Region

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

#Region "Form events"

    Private Sub frmCommandOnCondition_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            'load in the parameters
            .txtData1.Text = garrData(0)
            .cmbOperator.Text = garrData(1)
            .txtData2.Text = garrData(2)
            ' Called after the values are loaded, so sample text only fills an empty first value
            ' and visibility matches the saved operator.
            SetForm(cmbOperator.Text)
            ' Applied after SetForm, so its default does not replace the stored flag. An empty
            ' flag leaves the checkbox as it is; otherwise the stored flag is converted to a Boolean.
            If garrData(3) <> "" Then .chkCase.Checked = garrData(3)

            'populate popup menus
            myPopup = ContextPopupMenu()
        End With
    End Sub
    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' The first value is required; a blank value blocks saving and keeps the dialog open.
        If txtData1.Text = "" Then
            ErrorProvider1.SetError(txtData1, "Value not configured!")
            Exit Sub
        Else
            ErrorProvider1.SetError(txtData1, "")
        End If
        ' Saved as value]|[operator]|[second value]|[flag, with flag "1" or "0" for case
        ' sensitivity; for example "abc]|[Equals]|[xyz]|[1". The load event reads the parts back
        ' in this order.
        gData = txtData1.Text & "]|["
        gData &= cmbOperator.Text & "]|["
        gData &= txtData2.Text & "]|["
        If chkCase.Checked Then gData &= "1" Else gData &= "0"
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmbOperator_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbOperator.SelectedIndexChanged
        SetForm(cmbOperator.Text)
    End Sub

#End Region

#Region "Other routines"

    Private Sub SetForm(ByVal strOperator As String)
        ' With no operator chosen, every input stays as it is.
        If strOperator = "" Then Exit Sub

        'make everything visible
        txtData2.Visible = True
        picData2.Visible = True
        chkCase.Visible = True

        Select Case strOperator
            Case "FileExists", "DirectoryExists", "ProcesRunning", "IsEven", "IsOdd", "WindowExists", "ServiceRunning"
                'disable 2nd parameters
                txtData2.Visible = False
                picData2.Visible = False
                ' Unchecked before hiding, so these checks always save the flag as "0".
                chkCase.Checked = False
                chkCase.Visible = False
            Case "ContainsString", "FileContainsString"
                chkCase.Visible = True
            Case "SubString"
                If txtData1.Text = "" Then txtData1.Text = "string,start,length"
            Case "Left", "Right"
                If txtData1.Text = "" Then txtData1.Text = "string,length"
            Case "RegExpTest"
                txtData2.Visible = False
                picData2.Visible = False
                chkCase.Checked = True
                chkCase.Visible = True
                If txtData1.Text = "" Then txtData1.Text = "string,expression,i"
        End Select
    End Sub
    Private Sub picData1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picData1.MouseDown
        'set focus and then display popup menu
        txtData1.Focus()
        myPopup.Show(sender, e.Location)
    End Sub

    Private Sub picData2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picData2.MouseDown
        'set focus and then display popup menu
        txtData2.Focus()
        myPopup.Show(sender, e.Location)
    End Sub
#End Region

End Class
