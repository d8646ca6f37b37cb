' Partial form code that reacts to the setup controls. Choosing a folder, by browsing or typing,
' reloads the list of bracketed section names from the Schema.ini file in that folder. After the
' properties dialog closes with OK, the list is reloaded and the previous choice is kept if it
' still exists. Picture icons beside the text boxes focus their box and open the shared gCMmain
' context menu. Other handlers toggle related controls or open help pages in the default browser.
Option Strict Off
Option Explicit On

Imports ComponentFactory.Krypton.Toolkit

Imports System.Text.RegularExpressions
Imports System.IO

Imports System.Windows.Forms


Partial Public Class frmTriggerSetup
    Inherits KryptonForm

#Region "COM Control enable"
    ''' <summary>
    ''' The username and password boxes, labels and icons are disabled while the checkbox is checked
    ''' and enabled while it is clear.
    ''' </summary>
    Private Sub chkOracleTrusted_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOracleTrusted.CheckedChanged

        txtOraclePassword.Enabled = Not chkOracleTrusted.Checked
        lblOraclePassword.Enabled = Not chkOracleTrusted.Checked


        txtOracleUsername.Enabled = Not chkOracleTrusted.Checked
        picOracleUsername.Enabled = Not chkOracleTrusted.Checked
        lblOracleUsername.Enabled = Not chkOracleTrusted.Checked
        picOraclePassword.Enabled = Not chkOracleTrusted.Checked

    End Sub
#End Region


#Region "Schema Files"
    ''' <summary>
    ''' Rebuilds cmbTextSchemaEntry from scratch, so a missing Schema.ini leaves the list empty
    ''' rather than stale.
    ''' </summary>
    Private Sub LoadSchemaEntries()
        Try

            Dim Line As String = ""
            Dim SchemaEntry As String

            Me.cmbTextSchemaEntry.Items.Clear()

            ' The path is built by appending "\Schema.ini" to the folder text, so the text box
            ' must hold the folder without a trailing backslash.
            If File.Exists(Me.txtSchemaFolder.Text & "\Schema.ini") Then

                Using sr As StreamReader = New StreamReader(Me.txtSchemaFolder.Text & "\Schema.ini")

                    While sr.EndOfStream = False

                        Line = sr.ReadLine
                        ' Only lines that start with "[" and contain a closing "]" count as
                        ' section headers; key lines beneath them are skipped.
                        If Regex.IsMatch(Line, "^\[.*\]") Then

                            'strip off extra characters
                            If Regex.IsMatch(Line, "^\[[^\.]+\..+\]", RegexOptions.IgnoreCase) Then
                                ' Only the last extension is removed: "[a.b.csv]" becomes "[a.b]"
                                ' because the pattern matches just ".csv]".
                                SchemaEntry = Regex.Replace(Line, "\.[^\.]+\]", "]", RegexOptions.IgnoreCase)    'strip out the file extension
                            Else
                                SchemaEntry = Regex.Replace(Line, "^\[.*\]", "")
                            End If

                            SchemaEntry = modDatabaseObjects.CheckFixSchemaName(SchemaEntry)

                            Me.cmbTextSchemaEntry.Items.Add(SchemaEntry)

                        End If

                    End While

                End Using

                ' The prompt goes in at index 0 only when real entries were found, so an empty
                ' list never shows only the prompt.
                If cmbTextSchemaEntry.Items.Count > 0 Then
                    Me.cmbTextSchemaEntry.Items.Insert(0, "Select a sheet from the Excel workbook")
                    cmbTextSchemaEntry.SelectedItem = cmbTextSchemaEntry.Items.Item(0)
                End If

            End If

        Catch ex As Exception
            ' Clear has already run, so the list may be left partly filled when reading fails.
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
    End Sub
    Private Sub cmdSchemaProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSchemaProperties.Click
        Dim frmProperties As KryptonForm = New frmSchemaProperties

        ' The dialog reads gSchemaFolder, so it must be set before ShowDialog.
        gSchemaFolder = txtSchemaFolder.Text        'schema proterties uses this global variable...

        If frmProperties.ShowDialog() = DialogResult.OK Then
            Dim mSchemaEntry As String = ""
            ' The text is captured before reloading, because LoadSchemaEntries clears the items
            ' and drops the selection.
            If cmbTextSchemaEntry.SelectedItem IsNot Nothing Then mSchemaEntry = cmbTextSchemaEntry.Text
            LoadSchemaEntries()
            ' The old choice is restored only if the reload produced a matching item.
            If mSchemaEntry <> "" AndAlso Me.cmbTextSchemaEntry.Items.Contains(mSchemaEntry) Then cmbTextSchemaEntry.Text = mSchemaEntry
        End If
        frmProperties.Dispose()
    End Sub
    Private Sub txtSchemaFolder_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSchemaFolder.TextChanged
        ' This runs on every change to the text, including each keystroke, so Schema.ini is read
        ' again each time.
        LoadSchemaEntries()

    End Sub


    Private Sub cmdBrowseTextfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowseTextfile.Click


        With Me.FolderBrowserDialog1

            ' A starting path is used only when the text is non-empty and contains a backslash;
            ' otherwise the dialog opens with no preselected folder.
            If Not Me.txtSchemaFolder.Text = "" And Me.txtSchemaFolder.Text.Contains("\") Then
                .SelectedPath = Me.txtSchemaFolder.Text
            Else
                .SelectedPath = ""
            End If

            ' On cancel the folder text is left unchanged, so no reload happens.
            If .ShowDialog() <> DialogResult.OK Then Exit Sub

            ' Setting the text raises TextChanged, which loads the entries for the new folder.
            Me.txtSchemaFolder.Text = .SelectedPath

        End With

    End Sub

    Private Sub picSchemaFolder_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSchemaFolder.MouseDown
        Me.txtSchemaFolder.Focus()
        ' e.Location is relative to the clicked icon, which is the control Show positions the menu
        ' against, so the menu opens at the click point.
        gCMmain.Show(DirectCast(sender, Control), e.Location)
    End Sub

#End Region


    Private Sub picQuery_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picQuery.MouseDown
        Me.rtQuery.Focus()
        gCMmain.Show(DirectCast(sender, Control), e.Location)
    End Sub
    Private Sub picXML_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picXML.MouseDown
        Me.txtXMLfile.Focus()
        gCMmain.Show(DirectCast(sender, Control), e.Location)
    End Sub
    Private Sub picMysqlDatabase_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMysqlDatabase.MouseDown
        Me.txtMysqlDatabase.Focus()
        gCMmain.Show(DirectCast(sender, Control), e.Location)
    End Sub
    Private Sub picMysqlPassword_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.txtMysqlPassword.Focus()
        gCMmain.Show(DirectCast(sender, Control), e.Location)
    End Sub

    Private Sub picMysqlServer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMysqlServer.MouseDown
        Me.txtMysqlServer.Focus()
        gCMmain.Show(DirectCast(sender, Control), e.Location)
    End Sub
    Private Sub picMysqlUsername_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picMysqlUsername.MouseDown
        Me.txtMysqlUsername.Focus()
        gCMmain.Show(DirectCast(sender, Control), e.Location)
    End Sub

    Private Sub picOLEDBconnectstring_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Me.txtOLEDBconnectstring.Focus()
        gCMmain.Show(DirectCast(sender, Control), e.Location)
    End Sub

    Private Sub KryptonLinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("https://help.example/wiki/display/TQ/SharePoint+Connections")
    End Sub

    Private Sub picSharePointServer_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles picSharePointServer.MouseDown
        Me.txtSharePointServer.Focus()
        gCMmain.Show(CType(sender, Control), e.Location)
    End Sub


    ''' <summary>
    ''' The retrieve button is enabled only while the server box holds text.
    ''' </summary>
    Private Sub txtSharePointServer_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.txtSharePointServer.Text <> "" Then
            Me.cmdRetrieveSharePointLists.Enabled = True
        Else
            Me.cmdRetrieveSharePointLists.Enabled = False
        End If

    End Sub
    Private Sub KryptonLinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        System.Diagnostics.Process.Start("https://help.example/wiki/display/TQ/Accessing+a+SharePoint+list+with+a+SQL+query")
    End Sub
End Class
