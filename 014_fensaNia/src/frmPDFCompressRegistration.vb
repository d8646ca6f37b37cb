''' <summary>
''' A registration dialog shows whether the program is registered and lets the user register it. On
''' load, isRegistered reads the stored user, company and serial from the machine-wide registry and
''' fills the text boxes. The Register button passes the typed values to a COM object created from a
''' CLSID. It then checks the registry again to decide whether registration succeeded, and closes
''' the dialog with OK if it did.
''' </summary>
Public Class frmPDFCompressRegistration

    ''' <summary>
    ''' A registered install shows its stored details in disabled fields with the button disabled;
    ''' otherwise the three fields are cleared for entry.
    ''' </summary>
    Private Sub frmPDFCompressRegistration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If isRegistered(True) Then
            txtUserName.Enabled = False
            txtCompanyName.Enabled = False
            txtSerialNumber.Enabled = False

            cmdRegister.Enabled = False
            groupRegister.Values.Heading = "Program is registered"
        Else
            txtUserName.Text = ""
            txtCompanyName.Text = ""
            txtSerialNumber.Text = ""

        End If

    End Sub

    ''' <summary>
    ''' Tries one HKLM key first and falls back to a second only when the first lookup throws, for
    ''' example when OpenSubKey returns Nothing. When bSet is True the values read are also copied
    ''' into the text boxes. A missing UserName skips the fallback and returns False.
    ''' </summary>
    Private Function isRegistered(ByVal bSet As Boolean) As Boolean
        Try
            Dim vRet As Object

            vRet = My.Computer.Registry.LocalMachine.OpenSubKey("Software\Neevia Technology\newPDFcompress\SystemParameters").GetValue("UserName")
            If Not vRet Is Nothing Then
                If bSet Then
                    txtUserName.Text = vRet.ToString
                End If
                vRet = My.Computer.Registry.LocalMachine.OpenSubKey("Software\Neevia Technology\newPDFcompress\SystemParameters").GetValue("CompanyName")
                If bSet Then
                    txtCompanyName.Text = vRet.ToString
                End If
                vRet = My.Computer.Registry.LocalMachine.OpenSubKey("Software\Neevia Technology\newPDFcompress\SystemParameters").GetValue("SerialNumber")
                If bSet Then
                    txtSerialNumber.Text = vRet.ToString
                End If
                ' Or evaluates both sides. A missing SerialNumber makes ToString throw, which
                ' sends control to the fallback key. The literal shown or an empty serial counts
                ' as unregistered.
                If vRet.ToString = "12345678-90ABCDEF-GHIJKLMN" Or vRet.ToString = "" Then
                    Return False
                Else
                    Return True
                End If
            End If
        Catch ex As Exception
            ' Exceptions from the second key are swallowed, so any failure there ends at the final
            ' Return False.
            Try
                Dim vRet As Object

                vRet = My.Computer.Registry.LocalMachine.OpenSubKey("Software\Nuance\newPDFCompress\SystemParameters").GetValue("UserName")
                If Not vRet Is Nothing Then
                    If bSet Then
                        txtUserName.Text = vRet.ToString
                    End If
                    vRet = My.Computer.Registry.LocalMachine.OpenSubKey("Software\Nuance\newPDFCompress\SystemParameters").GetValue("CompanyName")
                    If bSet Then
                        txtCompanyName.Text = vRet.ToString
                    End If
                    vRet = My.Computer.Registry.LocalMachine.OpenSubKey("Software\Nuance\newPDFCompress\SystemParameters").GetValue("SerialNumber")
                    If bSet Then
                        txtSerialNumber.Text = vRet.ToString
                    End If
                    If vRet.ToString = "12345678-90ABCDEF-GHIJKLMN" Or vRet.ToString = "" Then
                        Return False
                    Else
                        Return True
                    End If

                End If
            Catch exx As Exception
            End Try
        End Try
        Return False

    End Function

    ''' <summary>
    ''' A bad GUID string, a failed COM creation or an error from registerSN all land in the Catch
    ''' block and show the exception text.
    ''' </summary>
    Private Sub cmdRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRegister.Click
        Try
            Dim g As New Guid(tSerialNumberCLSID)

            Dim comObj As Neevia.PDFcompress = System.Activator.CreateInstance(System.Type.GetTypeFromCLSID(g))
            comObj.UN = txtUserName.Text
            comObj.CN = txtCompanyName.Text
            comObj.SN = txtSerialNumber.Text
            comObj.registerSN()
            ' bSet is False so the typed values stay in the boxes; success depends only on what
            ' registerSN wrote to the registry.
            If isRegistered(False) Then

                MessageBox.Show("Registration Information", "Sorry, you entered an invalid serial number.", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Me.DialogResult = Windows.Forms.DialogResult.OK

            Else

                MessageBox.Show("Sorry, you entered an invalid serial number.", "Registration Information", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If

        Catch ex As Exception

            MessageBox.Show(ex.Message, "Sorry, you entered an invalid serial number.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try
    End Sub

End Class
