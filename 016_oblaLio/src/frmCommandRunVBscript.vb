Option Strict Off
Option Explicit On
Imports System.IO

Public Class frmCommandRunVBscript

#Region "Public Properties"

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call

    End Sub
#End Region

#Region "Form Events"

    ''' <summary>
    ''' Loads optional syntax highlighting from an XML file one folder above the startup path, then
    ''' puts a default comment header in the editor unless gData(0) holds saved script text.
    ''' </summary>
    Private Sub frmCommandRunVBscript_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Create the RunVBscript Lexer Language from the XML file
        If System.IO.File.Exists(Application.StartupPath & "\..\Lexer.VBScript.xml") Then
            rtScript.Document.LoadLanguageFromXml(System.Windows.Forms.Application.StartupPath & "\..\Lexer.VBScript.xml", 0)
        End If

        With Me

            'Default values
            .rtScript.Text = "'" & vbCrLf & "' RunVBscript" & vbCrLf & "'" & vbCrLf

            'Set values from global_array
            If gData(0) <> "" Then .rtScript.Text = Replace(gData(0), "}|{", vbCrLf)
            ' CBool turns the "1" or "0" written by cmdOk_Click back into True or False.
            If gData(1) <> "" Then .chkAllowUI.Checked = CBool(gData(1))
            If gData(2) <> "" Then .txtTimeout.Text = gData(2)

        End With
    End Sub


    Private Sub cmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' ReDim without Preserve discards the previous array and leaves exactly three slots, index
        ' 0 to 2, matching what the load handler reads back.
        ReDim gData(2)

        ' Line breaks are stored as the token "}|{" so the whole script fits in one string slot,
        ' and the load handler reverses this, e.g. "a" CrLf "b" is stored as "a}|{b".
        gData(0) = Replace(rtScript.Text, vbCrLf, "}|{")

        If chkAllowUI.Checked = True Then
            gData(1) = "1"
        Else
            gData(1) = "0"
        End If

        gData(2) = txtTimeout.Text

        ' Setting DialogResult closes a modally shown form and tells the caller whether to read
        ' gData.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub picTimeout_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picTimeout.MouseDown
        Me.txtTimeout.Focus()
        ' Both picture boxes first focus their related input, then open the shared menu gCMmain at
        ' the click point relative to the picture box.
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub

    Private Sub picScript_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picScript.MouseDown
        Me.rtScript.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub


    Private Sub cmdBrowseSource_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseSource.Click
        Dim isr As StreamReader

        With OpenFileDialog
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                'Read the contents of the selected file.
                isr = New StreamReader(.FileName, System.Text.Encoding.Default)
                ' The chosen file replaces all editor text and is decoded with the system default
                ' code page.
                rtScript.Text = isr.ReadToEnd()
                isr.Close()
            End If
        End With

    End Sub
#End Region
End Class
