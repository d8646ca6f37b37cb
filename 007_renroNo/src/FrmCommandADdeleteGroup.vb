''' <summary>
''' Edits five settings for a group: domain, a local-machine flag, OU, group name and a remove-users
''' flag. They travel through the shared array gData by fixed index (0 to 4). Load copies gData into
''' the controls. OK checks that the domain and group name are filled in, rebuilds gData with the
''' flags as "1"/"0" and returns OK. Ticking the local-machine box locks the domain input and fills
''' it with this computer's name. Each picture box focuses its text box and opens the shared menu
''' gCMmain.
''' </summary>
Public Class FrmCommandADdeleteGroup

    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

    End Sub

    Private Sub FrmCommandADdeleteGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' gData must hold at least five elements before the form loads. An empty flag string
        ' leaves its checkbox at its default, and "1" converts through CInt to a checked box.
        Me.txtDomain.Text = gData(0)
        If gData(1) <> "" Then
            Me.chkLocalMachine.Checked = CInt(gData(1))
        End If
        Me.txtOU.Text = gData(2)
        Me.txtGroupName.Text = gData(3)
        If gData(4) <> "" Then
            Me.chkRemoveUsers.Checked = CInt(gData(4))
        End If
    End Sub


    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' The Do block exists only so Exit Do can stop at the first empty required field.
        ' DialogResult then stays unset and the dialog remains open.
        Do
            If Me.txtDomain.Text = "" Then
                Me.ErrorProvider1.SetError(Me.txtDomain, "Inserisci il dominio oppure seleziona la macchina locale.")
                Exit Do
            Else
                Me.ErrorProvider1.SetError(Me.txtDomain, "")
            End If
            If Me.txtGroupName.Text = "" Then
                Me.ErrorProvider1.SetError(Me.txtGroupName, "Inserisci il nome del gruppo.")
                Exit Do
            Else
                Me.ErrorProvider1.SetError(Me.txtGroupName, "")
            End If
            ' ReDim without Preserve clears gData to indices 0 to 4, in the order Load reads them
            ' back.
            ReDim gData(4)
            gData(0) = Me.txtDomain.Text
            If Me.chkLocalMachine.Checked Then
                gData(1) = "1"
            Else
                gData(1) = "0"
            End If
            gData(2) = Me.txtOU.Text
            gData(3) = Me.txtGroupName.Text
            If Me.chkRemoveUsers.Checked Then
                gData(4) = "1"
            Else
                gData(4) = "0"
            End If

            Me.DialogResult = Windows.Forms.DialogResult.OK
            Exit Do
        Loop
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


    Private Sub chkLocalMachine_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLocalMachine.CheckedChanged
        Me.picDomain.Enabled = Not Me.chkLocalMachine.Checked
        Me.txtDomain.Enabled = Not Me.chkLocalMachine.Checked
        ' Filling in the machine name lets the domain check pass. Unticking the box keeps the
        ' name.
        If Me.chkLocalMachine.Checked Then
            Me.txtDomain.Text = My.Computer.Name
        End If
    End Sub

    Private Sub picDomain_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picDomain.MouseDown
        txtDomain.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picGroupName_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picGroupName.MouseDown
        txtGroupName.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub picOU_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picOU.MouseDown
        txtOU.Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

End Class
