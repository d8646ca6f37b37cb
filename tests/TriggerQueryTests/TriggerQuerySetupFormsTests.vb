' The text database's schema editor, opened from the trigger's setup dialog as the manager shows it.
Imports System.Windows.Forms

Partial Public Class TriggerQueryTests

    ''' <summary>The control of this text in the dialog (the setup dialog leaves some of its controls unnamed).</summary>
    Private Shared Function ControlWithText(ByVal parent As Control, ByVal text As String) As Control
        For Each c As Control In parent.Controls
            Dim found As Control = If(c.Text = text, c, ControlWithText(c, text))
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub Schema_editor_shows_the_entries_of_the_schema_file_it_saves()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "queryschema" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        ' as the schema editor's Ok writes the file
        File.WriteAllText(Path.Combine(folder, "schema.ini"), String.Join(vbCrLf, "[orders]", "Format=Delimited(|)", "Columns=Unicode (UTF-8)", "Col1=id Integer 4", "Col2=name Text 20", "", ""))
        Dim slots() As String = Split(StoredData("", "TRUE", "EQUAL", "1", "", "", "FALSE"), "]|[")
        slots(1) = "Text" : slots(29) = folder
        Dim shown As New List(Of String)
        Dim clicked As Boolean = False
        Dim timer As New Timer With {.Interval = 200}
        ' The Schema... button opens the editor; it shows the first entry once picked, and both dialogs are closed.
        AddHandler timer.Tick, Sub()
                                   Dim forms() As Form = Application.OpenForms.Cast(Of Form).ToArray()
                                   For Each dialog As Form In forms
                                       Dim button As Control = ControlWithText(dialog, "Schema...")
                                       If dialog.Name = "frmSchemaProperties" AndAlso dialog.Visible AndAlso shown.Count = 0 Then
                                           Dim list As ListBox = CType(dialog.Controls.Find("listSchemaEntries", True)(0), ListBox)
                                           shown.AddRange(list.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                                           If list.Items.Count > 0 Then list.SelectedIndex = 0
                                           shown.Add(dialog.Controls.Find("cmbFormat", True)(0).Text & " " & dialog.Controls.Find("txtSeparator", True)(0).Text)
                                           For Each row As DataGridViewRow In CType(dialog.Controls.Find("gridColumns", True)(0), DataGridView).Rows
                                               If Not row.IsNewRow Then shown.Add(String.Join(" ", row.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value)))
                                           Next
                                           dialog.Close()
                                       ElseIf button IsNot Nothing AndAlso Not clicked Then
                                           clicked = True
                                           dialog.BeginInvoke(New MethodInvoker(AddressOf CType(button, IButtonControl).PerformClick))
                                       ElseIf button Is Nothing OrElse forms.Length = 1 Then
                                           dialog.Close()
                                       End If
                                   Next
                               End Sub
        Dim trigger As Object = CreateObject("triggerQuery.comClass")
        trigger.SetupInit()
        trigger.Popup = New ContextMenuStrip
        timer.Start()
        trigger.Properties(String.Join("]|[", slots))
        timer.Stop()
        Directory.Delete(folder, True)
        Assert.Equal({"orders", "Delimited |", "id Integer 4", "name Text 20"}, shown)
    End Sub

End Class
