''' <summary>
''' Setup of SetVariable: up to five functions, each saving its result into a workflow variable.
''' gData layout, as RunSetVariable reads it one slot further on: 0 is the log-only flag ("1"),
''' then six slots per function n from 6n-5: variable, function name and Data1 to Data4.
''' </summary>
Public Class frmCommandSetVariable

    ' Each function with the captions of the data fields it reads; a missing caption is a field
    ' the function does not use.
    Private Shared ReadOnly lFunctions() As String = { _
        "Add|Number :|Add :", "CreateHash|Text :", _
        "DateAdd|Date :|Interval (y q M d h m s) :|Amount :|Format (optional) :", _
        "DateTimeDiff|From date :|To date :|Interval (y q M d h m s) :", "DateTimeFormat|Date :|Format :", _
        "Divide|Number :|Divide by :", "ExtractStringFromFile|File :|Regular expression :|Replacement :|Options (I) :", _
        "FindString|Start index (from 0) :|Search for :|Text :", "GetComputerName", "GetDefaultPrinter", _
        "GetEnvironVariable|Environment variable :", "GetFileContent|File :|From (START, line, regex) :|To (END, line, regex) :", _
        "GetFileLine|File :|Line number :", "GetFileSize|File :", "GetFileTotalLines|File :", "GetPDFPageCount|PDF file :", _
        "GetPSInfo|PostScript file :|DSC comment :", "GetTempDirectory", "GetUptimeMinutes", "GetUserName", _
        "InitVariable|Value :", "Int|Number :", "LowerCase|Text :", "Multiply|Number :|Multiply by :", _
        "RandomKey|Type (A, 0, S, E) :|Length :", "RegExpReplace|Text :|Regular expression :|Replacement :|Options (I) :", _
        "RegExpReplaceGroup|Text :|Regular expression :|Replacements :|Options (I) :", _
        "RegExpTest|Text :|Regular expression :|Options (I) :", "ReplaceChar|Characters :|Replacement :|Text :", _
        "ReplaceSpace|Text :|Replacement :", "ReplaceString|Search for :|Replacement :|Text :", "StringLength|Text :", _
        "StripChar|Characters :|Text :", "SubString|Start (from 1) :|Length :|Text :", "Subtract|Number :|Subtract :", _
        "TrimString|Text :", "UpperCase|Text :", "TrialKeyExp"}

    Private Function FindControl(ByVal strName As String) As Object
        Return Me.Controls.Find(strName, True)(0)
    End Function

    Private Sub frmCommandSetVariable_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim n, k, iBase As Integer
        Dim cmbVariable, cmbFunction As Object

        For n = 1 To 5
            cmbVariable = FindControl("cmbVariable" & n)
            cmbFunction = FindControl("cmbFunction" & n)
            ' Variables are stored as "<name>", as the daemon writes them back.
            For Each v As clsVariable In gVariables
                cmbVariable.Items.Add("<" & v.varName & ">")
            Next
            For Each v As clsVariable In gVariablesShared
                cmbVariable.Items.Add("<" & v.varName & ">")
            Next
            For Each strFunction As String In lFunctions
                cmbFunction.Items.Add(strFunction.Split("|"c)(0))
            Next

            ' A variable or function no longer in the list shows blank and is dropped on the
            ' next save.
            iBase = 6 * n - 5
            cmbVariable.SelectedIndex = cmbVariable.Items.IndexOf(If(gData(iBase), ""))
            cmbFunction.SelectedIndex = cmbFunction.Items.IndexOf(If(gData(iBase + 1), ""))
            For k = 1 To 4
                FindControl("txtData" & n & k).Text = gData(iBase + 1 + k)
            Next
            ShowFunction(n)
        Next
        chkLogOnly.Checked = (gData(0) = "1")
    End Sub

    ''' <summary>
    ''' Names the data fields after what the chosen function reads and disables the others.
    ''' </summary>
    Private Sub ShowFunction(ByVal n As Integer)
        Dim strFunction As String = FindControl("cmbFunction" & n).Text
        Dim strCaptions() As String = {""}

        For Each strLine As String In lFunctions
            If strLine.Split("|"c)(0) = strFunction Then strCaptions = strLine.Split("|"c)
        Next
        For k As Integer = 1 To 4
            If strFunction = "" Then
                FindControl("lblData" & n & k).Values.Text = "Data " & k & " :"
            ElseIf k < strCaptions.Length Then
                FindControl("lblData" & n & k).Values.Text = strCaptions(k)
            Else
                FindControl("lblData" & n & k).Values.Text = ""
            End If
            FindControl("txtData" & n & k).Enabled = (strFunction = "" OrElse k < strCaptions.Length)
        Next
        FindControl("pageFunction" & n).Text = If(strFunction = "", "Function " & n, n & ": " & strFunction)
    End Sub

    Private Sub cmbFunction_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbFunction1.SelectedIndexChanged, _
            cmbFunction2.SelectedIndexChanged, cmbFunction3.SelectedIndexChanged, cmbFunction4.SelectedIndexChanged, cmbFunction5.SelectedIndexChanged
        ShowFunction(CInt(Strings.Right(CType(sender, Control).Name, 1)))
    End Sub

    Private Sub cmdClear_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdClear1.Click, cmdClear2.Click, cmdClear3.Click, cmdClear4.Click, cmdClear5.Click
        Dim n As String = Strings.Right(CType(sender, Control).Name, 1)

        FindControl("cmbVariable" & n).SelectedIndex = -1
        FindControl("cmbFunction" & n).SelectedIndex = -1
        For k As Integer = 1 To 4
            FindControl("txtData" & n & k).Text = ""
        Next
    End Sub

    Private Sub picData_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles _
            picData11.MouseDown, picData12.MouseDown, picData13.MouseDown, picData14.MouseDown, _
            picData21.MouseDown, picData22.MouseDown, picData23.MouseDown, picData24.MouseDown, _
            picData31.MouseDown, picData32.MouseDown, picData33.MouseDown, picData34.MouseDown, _
            picData41.MouseDown, picData42.MouseDown, picData43.MouseDown, picData44.MouseDown, _
            picData51.MouseDown, picData52.MouseDown, picData53.MouseDown, picData54.MouseDown
        ' The host's variable menu inserts into the box that has the focus.
        FindControl("txtData" & CType(sender, Control).Name.Substring(7)).Focus()
        gCMmain.Show(sender, e.Location)
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOk.Click
        Dim n, k, iBase As Integer
        Dim bAny As Boolean = False

        ' A function needs a variable for its result and a variable needs a function; the runtime
        ' skips a step that lacks either.
        For n = 1 To 5
            Dim cmbVariable As Object = FindControl("cmbVariable" & n)
            Dim cmbFunction As Object = FindControl("cmbFunction" & n)
            ErrorProvider1.SetError(cmbVariable, "")
            ErrorProvider1.SetError(cmbFunction, "")
            If cmbFunction.Text <> "" AndAlso cmbVariable.Text = "" Then
                ErrorProvider1.SetError(cmbVariable, "Variable not configured!")
                navFunctions.SelectedIndex = n - 1
                Exit Sub
            ElseIf cmbFunction.Text = "" AndAlso cmbVariable.Text <> "" Then
                ErrorProvider1.SetError(cmbFunction, "Function not configured!")
                navFunctions.SelectedIndex = n - 1
                Exit Sub
            End If
            If cmbFunction.Text <> "" Then bAny = True
        Next
        If Not bAny Then
            ErrorProvider1.SetError(cmbFunction1, "Function not configured!")
            navFunctions.SelectedIndex = 0
            Exit Sub
        End If

        ReDim gData(30)
        gData(0) = If(chkLogOnly.Checked, "1", "0")
        For n = 1 To 5
            iBase = 6 * n - 5
            gData(iBase) = FindControl("cmbVariable" & n).Text
            gData(iBase + 1) = FindControl("cmbFunction" & n).Text
            For k = 1 To 4
                gData(iBase + 1 + k) = FindControl("txtData" & n & k).Text
            Next
        Next
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

End Class
