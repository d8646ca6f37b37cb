''' <summary>
''' Lets the user choose whether to stop this daemon or another numbered one, and leaves the choice
''' in gData as a "this" or "other" keyword, the "]|[" separator and, for "other", the daemon
''' number. Load restores an earlier choice from garrData, and the option handlers keep the daemon
''' list enabled only while "other" is chosen.
''' </summary>
Public Class frmCommandStopDaemon

#Region "New"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
#End Region

#Region "Form Load"
    Private Sub frmCommandStopDaemon_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim i As Integer
        With Me
            ' With one daemon or none, there is nothing else to stop, so only "this" is offered.
            If gInfo.NumDaemons > 1 Then
                .cmbDaemons.Items.Clear()
                ' Lists every daemon number except this instance's own; for example, with three
                ' daemons and dInstance 2 the list is "1" and "3".
                For i = 1 To gInfo.NumDaemons
                    If i <> CInt(dInstance) Then
                        .cmbDaemons.Items.Add(i.ToString)
                    End If
                Next
                ' At least one other number is always listed here, so index 0 is valid.
                Me.cmbDaemons.SelectedIndex = 0
                Select Case garrData(0)
                    Case "other"
                        Me.optOtherDaemon.Checked = True
                    Case Else
                        Me.optThisDaemon.Checked = True
                End Select
                ' A saved number that is not listed, such as this daemon's own, leaves the first
                ' entry selected.
                If garrData(1) <> "" Then
                    If Me.cmbDaemons.Items.Contains(garrData(1)) Then
                        Me.cmbDaemons.Text = garrData(1)
                    End If
                End If
            Else
                Me.optThisDaemon.Checked = True
                Me.optOtherDaemon.Enabled = False
                Me.cmbDaemons.Enabled = False
            End If
        End With
    End Sub
#End Region

#Region "Buttons - Ok/Cancel"
    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        ' "this" still gets the separator, so both results keep the same two-field layout.
        If Me.optThisDaemon.Checked Then
            gData = "this]|["
        Else
            gData = "other]|[" & Me.cmbDaemons.Text
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

#Region "Option Buttons - This/Other Daemon"
    Private Sub optOtherDaemon_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optOtherDaemon.CheckedChanged
        Me.cmbDaemons.Enabled = True
    End Sub

    Private Sub optThisDaemon_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optThisDaemon.CheckedChanged
        Me.cmbDaemons.Enabled = False
    End Sub
#End Region

End Class
