' Searches configuration files for a regular expression and lists the files that match, so the
' user can open one. DoFind checks the pattern and clears the list. It then passes either the
' current gInifile or every file in the Config folder under the startup directory to SearchFile.
' SearchFile reads each whole file and adds one list item per matching file, built by
' CreateContent and GetDescription, with the full path kept in TagString. Opening a result copies
' that path into gInifile, calls Reload and SelectPageInifile, and closes the form.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Text

Public Class frmSearch
    Private bAbort As Boolean = False

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Building a Regex throws ArgumentException for an invalid pattern. This checks the pattern
    ''' once up front, so the search never starts with a bad expression, and the test object is then
    ''' discarded.
    ''' </summary>
    Private Sub DoFind(ByVal strRE As String)
        Try
            Dim reTest As New Regex(strRE)
        Catch ex As ArgumentException
            MessageBox.Show(ex.Message, Me.Text)
            Return
        End Try

        ' cmdFind_Click reads this caption to choose its action, so these strings must match its
        ' Case literals exactly. Refresh repaints the status bar right away, because the search
        ' runs on the UI thread.
        Me.cmdFind.Text = "...abort"
        stLabel.Text = "Searching....."
        StatusStrip1.Refresh()

        Me.listResult.SuspendUpdate()
        Me.listResult.Items.Clear()
        Me.listResult.ResumeUpdate()

        If Me.chkSearchAll.Checked = False Then
            SearchFile(gInifile, strRE)
        Else
            Dim dirInfo As New IO.DirectoryInfo(gInfo.StartupDir & "\Config")
            ' Files are searched in the order GetFiles returns them, and each match is appended in
            ' turn.
            For Each file As IO.FileInfo In dirInfo.GetFiles
                SearchFile(file.FullName, strRE)
            Next
        End If

        Me.cmdFind.Text = "&Find"
        stLabel.Text = ""
    End Sub

    Private Sub SearchFile(ByVal strFilename As String, ByVal strRE As String)
        stLabel.Text = "Searching [" & strFilename & "]....."
        StatusStrip1.Refresh()

        Dim sr As New StreamReader(strFilename, Encoding.Default)

        ' Multiline makes ^ and $ match at every line break, so a pattern such as ^Name= finds
        ' that key on any line of the file.
        Dim opt As RegexOptions = RegexOptions.Multiline
        If chkMatchCase.Checked = False Then
            opt = opt Or RegexOptions.IgnoreCase
        End If

        Dim strText As String = sr.ReadToEnd
        sr.Close()
        ' IsMatch only reports whether any match exists, so a file is listed once however many
        ' times the pattern occurs.
        If Regex.IsMatch(strText, strRE, opt) = True Then
            Dim lsi As New LidorSystems.IntegralUI.Lists.ListBoxItem
            lsi.Content = CreateContent(GetDescription(strFilename), IO.Path.GetFileName(strFilename))
            lsi.TagString = strFilename
            Me.listResult.SuspendUpdate()
            Me.listResult.Items.Add(lsi)
            Me.listResult.ResumeUpdate()
            lsi.EnsureVisible()
        End If

    End Sub

    ''' <summary>
    ''' Reads line by line and returns at the first line that contains FileScanTitle=. For example,
    ''' the line FileScanTitle=Main unit yields "Main unit". Any text before the key on that line is
    ''' kept, and an empty string comes back if no line contains the key.
    ''' </summary>
    Private Function GetDescription(ByVal strFilename As String) As String
        Using sr As New StreamReader(strFilename, Encoding.Default)

        Do While sr.EndOfStream = False
            Dim str As String = sr.ReadLine()

            If Regex.IsMatch(str, "FileScanTitle=") = True Then
                Return Regex.Replace(str, "FileScanTitle=(.*)", "$1")
            End If
        Loop
        End Using

        Return ""
    End Function

    Private Function CreateContent(ByVal strDescription As String, ByVal strFilename As String) As String
        Dim strContent As String = String.Empty

        strContent = "<div><table width=""100%"" style=""align:middleleft"">"

        strContent += "<tr><td><font face=""Arial"" size=""9""><b>" + strFilename + "</b></font></td>" & _
            "<td width=""100%"" style=""align:topright""><font face=""Arial"" size=""8"" color=""DarkGray"">" + strDescription + "</font></td></tr>"

        strContent += "</table></div>"

        Return strContent
    End Function

    Private Sub cmdFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFind.Click
        ' The caption serves as the form's state: "&Find" starts a search and "...abort" sets
        ' bAbort.
        Select Case Me.cmdFind.Text
            Case "&Find"
                DoFind(txtSearch.Text)
            Case "...abort"
                bAbort = True
        End Select

    End Sub

    Private Sub txtSearch_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSearch.KeyPress
        ' Character 13 is Enter. Setting Handled stops the text box from processing the key any
        ' further.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            DoFind(txtSearch.Text)
        End If
    End Sub

    Private Sub frmSearch_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        txtSearch.Focus()
    End Sub

    Private Sub listResult_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles listResult.DoubleClick
        If Me.listResult.SelectedItems.Count > 0 Then
            ' Uses the path that SearchFile stored in TagString. cmOpenFile_Click runs the same
            ' sequence from the context menu.
            gInifile = Me.listResult.SelectedItem.TagString
            Reload()
            dInstance = "0"
            SelectPageInifile()
            Me.Close()
        End If
    End Sub

    Private Sub listResult_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles listResult.MouseDown
        ' Checked on each mouse press, so the menu item is enabled only while a result is
        ' selected.
        If Me.listResult.SelectedItems.Count > 0 Then
            cmOpenFile.Enabled = True
        Else
            cmOpenFile.Enabled = False
        End If
    End Sub

    Private Sub cmOpenFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmOpenFile.Click
        If Me.listResult.SelectedItems.Count = 0 Then Return
        gInifile = Me.listResult.SelectedItem.TagString
        Reload()
        dInstance = "0"
        SelectPageInifile()
        Me.Close()
    End Sub

    Private Sub cmdREfilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdREfilter.Click
        frmTestRE.ShowDialog()
    End Sub
End Class
