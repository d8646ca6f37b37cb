''' <summary>
''' frmCommandLogControl Form Interface.
''' </summary>
Partial Public Class frmCommandLogControl
    ''' <summary>
    ''' Create a new instance of the frmCommandLogControl.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Each of the first three entries of garrData sets one pair of options. Only the exact tokens
    ''' "DISK0", "AUTOLOG0" and "LOGDB0" select Disable, and any other value selects Enable, so
    ''' garrData needs at least three entries.
    ''' </summary>
    Private Sub frmCommandLogControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Me
            Select Case garrData(0)
                Case "DISK0"
                    optLog2DiskDisable.Checked = True
                Case Else
                    optLog2DiskEnable.Checked = True
            End Select
            Select Case garrData(1)
                Case "AUTOLOG0"
                    optAutoLogDisable.Checked = True
                Case Else
                    optAutoLogEnable.Checked = True
            End Select
            Select Case garrData(2)
                Case "LOGDB0"
                    optDatabaseDisable.Checked = True
                Case Else
                    optDatabaseEnable.Checked = True
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds gData from the three option pairs, in the same order Load reads them, with "]|["
    ''' between tokens. For example, disk on, auto-log off and database on gives
    ''' "DISK1]|[AUTOLOG0]|[LOGDB1".
    ''' </summary>
    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        If optLog2DiskEnable.Checked = True Then
            gData = "DISK1]|["
        Else
            gData = "DISK0]|["
        End If
        If optAutoLogEnable.Checked = True Then
            gData = gData & "AUTOLOG1]|["
        Else
            gData = gData & "AUTOLOG0]|["
        End If
        If optDatabaseEnable.Checked = True Then
            ' The last token has no trailing separator.
            gData = gData & "LOGDB1"
        Else
            gData = gData & "LOGDB0"
        End If
        ' Setting DialogResult closes a modal dialog and reports OK. gData is written only on this
        ' path.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' Cancel leaves gData as it was.
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub
End Class
