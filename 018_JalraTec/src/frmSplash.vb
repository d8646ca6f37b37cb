Imports Microsoft.Win32
Imports ComponentFactory.Krypton.Toolkit
Imports System.Drawing
Imports System.Windows.Forms
Imports System.Threading

Public Class frmSplash
    ''' <summary>
    ''' True only between the Shown and FormClosed events.
    ''' </summary>
    Friend isShown As Boolean = False

    Private Sub MyLoad()
        Dim aux As Double
        aux = 0
        ' Runs 51 passes (aux 0, 2, … 100), each one repainting and then pausing about a
        ' millisecond.
        Do
            Me.Refresh()
            System.Threading.Thread.Sleep(1)
            aux = aux + 2
        Loop While aux <= 100

    End Sub
    Private Sub frmSplash_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        isShown = False
    End Sub
    Private Sub frmSplash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error here jumps to the next statement, so a failing step, such as a missing
        ' registry value, does not stop the labels below from being set.
        On Error Resume Next
        Dim pInfo As New ProductInfo
        Dim obj As DongleCode = New DongleCode
        obj.CheckLicense()
        Select Case pInfo.Version
            Case "LITE"
                Me.LogoPictureBox.Image = frmLib.picLite.Image
            Case "FULL10", "FULL20", "FULL30"
                Me.LogoPictureBox.Image = frmLib.picFull.Image
        End Select


        ' Making the picture box their parent lets these controls draw over the logo image.
        LabelVersion.Parent = LogoPictureBox
        lblLicLabel.Parent = LogoPictureBox
        lblUsername.Parent = LogoPictureBox
        lblCompany.Parent = LogoPictureBox
        LabelCopyright.Parent = LogoPictureBox
        lblTrial.Parent = LogoPictureBox
        picBusy.Parent = LogoPictureBox

        LabelVersion.Text = Application.ProductVersion
        LabelCopyright.Text = My.Application.Info.Copyright
        If pInfo.isBeta Then
            lblLicLabel.Text = "*** BETA VERSION ***"
            regName = ""
            regCompany = ""
        ElseIf pInfo.isTrial Then
            lblLicLabel.Text = "*** TRIAL VERSION ***"
            Dim CRC As myEncryption = New myEncryption
            Dim tVal
            tVal = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion", True).GetValue("MenuPos" & gInfo.ApplicationVersion)

            ' Days left is 15 minus the days since the decrypted start date, so a date 5 days ago
            ' gives "10 days left".
            regName = (15 - DateDiff(DateInterval.Day, CDate(CRC.DecryptData(CStr(tVal))), System.DateTime.Now)).ToString & " days left"
            regCompany = ""
            lblTrial.Visible = True

        Else
            ' Keeps any registered name that was already set.
            If regName = "" Then regName = "*** UNREGISTERED ***"
        End If
        lblUsername.Text = regName
        lblCompany.Text = regCompany
    End Sub

    Private Sub frmSplash_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        Me.Refresh()
        isShown = True
    End Sub
End Class
