Imports System.IO
Imports System.Drawing.Imaging

''' <summary>
''' Login dialog that reports its outcome through DialogResult: OK after a successful check and fade
''' animation, Cancel from the cancel button or an unauthorized account, and Ignore from the
''' network-connect button.
''' </summary>
Public Class frmLogin
    ''' <summary>
    ''' Set by the caller before the form loads. When True, the title, label and panel image change,
    ''' local accounts are not loaded, and credentials are checked through the main form's server
    ''' instead of locally.
    ''' </summary>
    Friend bRemoteControl As Boolean
    ''' <summary>
    ''' Used only in the window title of the remote variant.
    ''' </summary>
    Friend bRemoteServer As String = ""
    ''' <summary>
    ''' Filled from the text boxes on every OK attempt that passes the empty checks, including
    ''' failed ones, so the caller can read what was last entered.
    ''' </summary>
    Friend Username As String = ""
    Friend Password As String = ""

    ''' <summary>
    ''' Cross-fade progress from 0 (locked image only) to 1 or more (unlocked image only). It starts
    ''' at 0, is raised by tmrFade_Tick and is read by picLocked_Paint.
    ''' </summary>
    Private _fadeOpacity As Single
    ''' <summary>
    ''' Locked and unlocked images, rescaled in Load to picLocked's size, so Paint can draw them
    ''' unscaled at the origin and both cover the box exactly.
    ''' </summary>
    Private oldImage, newImage As Bitmap

    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If bRemoteControl Then
            Me.Text = gInfo.ProductName & " - Remote Computer - " & bRemoteServer
            lblLogin.Text = "Remote Login"
            ' The remote variant swaps the panel background to the image held by picRemote.
            KryptonPanel.StateCommon.Image = Me.picRemote.Image
            KryptonPanel.Refresh()
        Else
            Me.Text = gInfo.ProductName & " - Login"
        End If

        ' Neutral silver status colours, the same ones ClickOK restores after a denied attempt.
        headerStatus.StateCommon.Back.Color1 = Color.Silver
        headerStatus.StateCommon.Back.Color2 = Color.Silver
        headerStatus.StateCommon.Content.ShortText.Color1 = Color.DimGray

        'Do not dispose this bitmap!!
        oldImage = New Bitmap(picLibLocked.Image, Me.picLocked.Size)
        'Do not dispose this bitmap!!
        newImage = New Bitmap(Me.picLibUnlocked.Image, Me.picLocked.Size)

        ' Repaints at once so the locked image shows while _fadeOpacity is still 0.
        Me.picLocked.Refresh()

        ' The account list is only needed for the local check, since remote logins are verified by
        ' the server.
        If Not bRemoteControl Then
            LoadAccounts()
        End If
    End Sub

    Private Sub frmLogin_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If bRemoteControl Then
            txtUsername.Focus()
        Else
            txtUsername.Focus()
        End If
    End Sub

    ' Creates a new bitmap that is a faded version of the given image
    ' by overriding the opacity of the image by the specified value
    ' (a float value between 0 and 1).
    Private Function FadeBitmap(ByVal bmp As Bitmap, ByVal opacity As Single) As Bitmap
        ' create a new bitmap with ARGB pixel format
        Dim new_bmp As New Bitmap(bmp.Width, bmp.Height, PixelFormat.Format32bppArgb)

        ' create an ImageAttributes class that will do the fading
        Using attributes As New ImageAttributes()
            ' force opacity to be between 0 and 1
            opacity = Math.Max(0.0F, Math.Min(opacity, 1.0F))

            ' create a color matrix object
            Dim bmp_color_matrix As New ColorMatrix()
            ' Matrix33 scales the alpha channel while the rest of the matrix stays identity. For
            ' example, opacity 0.5 halves each pixel's alpha and keeps its colour.
            bmp_color_matrix.Matrix33 = opacity

            ' set color matrix into image attributes object
            attributes.SetColorMatrix(bmp_color_matrix)

            ' create a parallelogram given the corners of a rectangle
            ' the new image will be drawn onto
            Dim rect_corners As PointF() = {New Point(0, 0), _
                New Point(bmp.Width, 0), _
                New Point(0, bmp.Height)}

            ' draw the new image
            Using g As Graphics = Graphics.FromImage(new_bmp)
                ' The whole source rectangle is drawn in pixels through the attributes, so the
                ' colour matrix is applied to every pixel.
                g.DrawImage(bmp, rect_corners, _
                    New RectangleF(Point.Empty, bmp.Size), _
                    GraphicsUnit.Pixel, attributes)
            End Using
        End Using

        ' return the new semi-transparent image
        Return new_bmp
    End Function

    ''' <summary>
    ''' Setting DialogResult closes the modal dialog with Cancel.
    ''' </summary>
    Private Sub KryptonButton1_Click(sender As System.Object, e As System.EventArgs) Handles KryptonButton1.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub cmdOk_Click(sender As System.Object, e As System.EventArgs) Handles cmdOk.Click
        ClickOK()
    End Sub

    ''' <summary>
    ''' Rejects empty fields, decides "True" or "False" in strMsg by a remote or local check, then
    ''' locks the inputs and shows the result. On success it plays the unlock fade and closes with
    ''' OK; otherwise it beeps, waits, and resets the form for another try.
    ''' </summary>
    Private Sub ClickOK()
        Dim strMsg As String
        Dim tmpAccount As JalraTec.modManagerCommon.clsUserRights
        Dim sStoredPassword As String

        strMsg = ""
        ' Both empty checks return before Username and Password are assigned, so those fields keep
        ' their previous values.
        If txtUsername.Text = "" Then
            MessageBox.Show("Please enter a username.", "Login", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If txtPassword.Text = "" Then
            MessageBox.Show("Please enter a password.", "Login", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Username = txtUsername.Text
        Password = txtPassword.Text

        If bRemoteControl Then
            ' The remote path relies entirely on the server's answer and never touches gAccounts.
            If My.Forms.frmMain.server.RequestLogon(Environment.MachineName, Username, Password) Then
                strMsg = "True"
            Else
                strMsg = "False"
            End If
        Else
            ' The match is case-insensitive and the first match wins if names repeat. Any casing
            ' of "admin" skips the list and uses the registry password instead.
            If Username.ToUpper <> "ADMIN" Then
                gActiveAccount = Nothing
                For Each tmpAccount In gAccounts
                    If tmpAccount.Username.ToUpper = Username.ToUpper Then
                        gActiveAccount = tmpAccount
                        Exit For
                    End If
                Next
            Else
                gActiveAccount = Nothing
            End If

            If Username.ToUpper = "ADMIN" Then
                Dim oValue As Object = Nothing
                ' The key is opened read-only under LocalMachine. A missing key or value leaves
                ' the stored password empty, which denies access.
                Using oKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\" & gInfo.Company & "\" & gInfo.ProductNameShort & "\Settings", False)
                    If oKey IsNot Nothing Then
                        oValue = oKey.GetValue("AdminPassword")
                    End If
                End Using
                sStoredPassword = ""
                If oValue IsNot Nothing Then
                    sStoredPassword = oValue.ToString
                End If
                If sStoredPassword = "" Then
                    strMsg = "False"
                ElseIf modEncryption.EncryptString128Bit(Password, "<ADMIN_KEY_PREFIX>" & GetMachineID()) <> sStoredPassword Then
                    strMsg = "False"
                Else
                    strMsg = "True"
                End If
            ElseIf gActiveAccount Is Nothing Then
                strMsg = "False"
            ElseIf Not (gActiveAccount.Password = modEncryption.EncryptString128Bit(Password, "<ACCOUNT_KEY_PREFIX>" & GetMachineID())) Or Not gActiveAccount.Enabled Then
                strMsg = "False"
            ElseIf gActiveAccount.AuthorizedDaemons.Contains("*") Then
                strMsg = "True"
            Else
                MessageBox.Show("You are not authorized to use this application.", "Access Denied", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me.DialogResult = DialogResult.Cancel
                Exit Sub
            End If
        End If

        ' Every input is disabled during the status display so another click or Enter cannot
        ' re-enter ClickOK. Refresh forces an immediate repaint because this method keeps the
        ' thread busy.
        cmdNetworkConnect.Enabled = False
        cmdNetworkConnect.Refresh()
        cmdOk.Enabled = False
        cmdOk.Refresh()
        KryptonButton1.Enabled = False
        KryptonButton1.Refresh()
        txtUsername.Enabled = False
        txtUsername.Refresh()
        txtPassword.Enabled = False
        txtPassword.Refresh()

        If strMsg = "True" Then
            headerStatus.StateCommon.Back.Color1 = Color.Green
            headerStatus.StateCommon.Back.Color2 = Color.Green
            headerStatus.StateCommon.Content.ShortText.Color1 = Color.Honeydew
            Me.headerStatus.Text = "Network Success"
            Me.headerStatus.Refresh()

            ' Pumps messages until tmrFade_Tick stops the timer, letting ticks and repaints run.
            ' At 0.02 per tick, the fade takes roughly 50 ticks.
            tmrFade.Start()
            While tmrFade.Enabled
                Application.DoEvents()
            End While
        Else
            headerStatus.StateCommon.Back.Color1 = Color.Red
            headerStatus.StateCommon.Back.Color2 = Color.Red

            headerStatus.StateCommon.Content.ShortText.Color1 = Color.MistyRose
            headerStatus.Text = "Access Denied"
            Me.headerStatus.Refresh()

            Beep()
        End If
        ' A short pause keeps the final status visible before the outcome is applied.
        Threading.Thread.Sleep(350)

        If strMsg = "True" Then
            ' Setting DialogResult ends the modal dialog, so the reset below runs only after a
            ' denial.
            Me.DialogResult = DialogResult.OK
            Exit Sub
        End If
        ' Together with the earlier pause, the denied status stays up for about 1.35 seconds.
        Threading.Thread.Sleep(1000)

        headerStatus.StateCommon.Back.Color1 = Color.Silver
        headerStatus.StateCommon.Back.Color2 = Color.Silver
        headerStatus.StateCommon.Content.ShortText.Color1 = Color.DimGray
        headerStatus.Text = "Locked"
        headerStatus.Refresh()
        cmdNetworkConnect.Enabled = True

        'reset UI
        cmdOk.Enabled = True
        KryptonButton1.Enabled = True
        txtUsername.Enabled = True
        txtPassword.Enabled = True

        ' Clears the password and selects the username so the user can retype it directly.
        txtPassword.Text = ""
        txtUsername.SelectAll()
        txtUsername.Focus()
    End Sub

    ''' <summary>
    ''' Rebuilds gAccounts from the accounts file in the startup folder. Each non-empty
    ''' CRLF-separated line is decrypted with the machine ID and split on spaces, and only lines
    ''' whose first field is "Account" become entries.
    ''' </summary>
    Private Sub LoadAccounts()
        Dim strAccounts() As String
        Dim strTmp As String
        Dim lCount As Integer
        Dim tmpAccount As JalraTec.modManagerCommon.clsUserRights

        ' With security disabled, gAccounts and gActiveAccount are left as they were.
        If gbDisableSecurity Then
            Exit Sub
        End If

        Try
            ' The list is cleared before reading, so a missing file leaves it empty and every
            ' non-ADMIN local login fails.
            gAccounts = New Collection
            gActiveAccount = Nothing
            If IO.File.Exists(Application.StartupPath & Accounts_config_file_name) Then
                Using sr As New IO.StreamReader(Application.StartupPath & Accounts_config_file_name, System.Text.Encoding.Default)
                    Dim X() As String = Split(sr.ReadToEnd, vbCrLf, -1, CompareMethod.Text)

                    For lCount = 0 To X.Length - 1
                        strTmp = X(lCount)
                        If strTmp = "" Then GoTo SkipNext
                        strAccounts = Split(modEncryption.DecryptString128Bit(strTmp, GetMachineID), " ", -1, CompareMethod.Text)
                        ' Fields are enabled, username, encrypted password, description, daemons,
                        ' and a flag string. Since each space starts a new field, no field can
                        ' contain one.
                        If (strAccounts(0) = "Account") Then
                            tmpAccount = New JalraTec.modManagerCommon.clsUserRights
                            With tmpAccount
                                .Enabled = CBool(strAccounts(1))
                                .Username = strAccounts(2)
                                .Password = strAccounts(3)
                                .Description = strAccounts(4)
                                .AuthorizedDaemons = strAccounts(5)
                                ' The flag string needs at least ten characters, each converted by
                                ' CBool from a digit. For example, "1011000001" makes
                                ' CreateWorkflows, EditVariables, ManageBackups and
                                ' EditSharedVariables True and the rest False.
                                .CreateWorkflows = CBool(strAccounts(6).Substring(0, 1))
                                .DeleteWorkflows = CBool(strAccounts(6).Substring(1, 1))
                                .EditVariables = CBool(strAccounts(6).Substring(2, 1))
                                .ManageBackups = CBool(strAccounts(6).Substring(3, 1))
                                .ManageDatabases = CBool(strAccounts(6).Substring(4, 1))
                                .ManageServices = CBool(strAccounts(6).Substring(5, 1))
                                .QueryDatabase = CBool(strAccounts(6).Substring(6, 1))
                                .SaveConfiguration = CBool(strAccounts(6).Substring(7, 1))
                                .MultiInstance = CBool(strAccounts(6).Substring(8, 1))
                                .EditSharedVariables = CBool(strAccounts(6).Substring(9, 1))
                            End With

                            gAccounts.Add(tmpAccount)
                        End If
SkipNext:
                    Next
                End Using
            End If
        Catch ex As Exception
            ' Any failure, such as a decrypt error, too few fields or a short flag string, stops
            ' reading the rest of the file; accounts added before it remain in gAccounts.
            MessageBox.Show(ex.Message, "Invalid Account configuration file", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Cross-fades the two images. The old image is drawn while opacity is below 1, and the new one
    ''' is drawn over it at the current opacity, so 0 shows only the old image and 1 or more shows
    ''' only the new one.
    ''' </summary>
    Private Sub picLocked_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles picLocked.Paint
        '' 
        '' Draw "old" version of picture, unfaded
        '' 

        If Me._fadeOpacity < 1.0F Then
            If Me.oldImage IsNot Nothing Then
                e.Graphics.DrawImageUnscaled(Me.oldImage, Point.Empty)
            End If
        End If

        If _fadeOpacity > 0.0F AndAlso Me.newImage IsNot Nothing Then
            ' FadeBitmap allocates a fresh bitmap on every paint, so it is disposed in the Finally
            ' block even if drawing throws.
            Dim new_bmp As Bitmap = Me.FadeBitmap(Me.newImage, _fadeOpacity)

            Try
                e.Graphics.DrawImageUnscaled(new_bmp, Point.Empty)
            Finally
                If new_bmp IsNot Nothing Then
                    new_bmp.Dispose()
                End If
            End Try
        End If
    End Sub

    Private Sub tmrFade_Tick(sender As System.Object, e As System.EventArgs) Handles tmrFade.Tick
        ' Stopping here disables the timer, which ends the wait loop in ClickOK.
        If Me._fadeOpacity >= 1 Then
            tmrFade.Stop()
        Else
            Me._fadeOpacity = CSng((Me._fadeOpacity + 0.02))
            ' Invalidate queues a repaint that draws the new opacity.
            Me.picLocked.Invalidate()
        End If
    End Sub

    Private Sub txtPassword_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        ' Enter in the password box acts as OK, and Handled stops the key from being processed
        ' further.
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
            ClickOK()
        End If
    End Sub

    Private Sub cmdNetworkConnect_Click(sender As System.Object, e As System.EventArgs) Handles cmdNetworkConnect.Click
        ' Ignore gives the caller a third result, distinct from OK and Cancel.
        Me.DialogResult = System.Windows.Forms.DialogResult.Ignore
    End Sub

End Class
