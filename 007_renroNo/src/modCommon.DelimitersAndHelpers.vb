''' <summary>
''' What this part's comClass and user forms use and no file of it holds: the host's delimiters,
''' the machine name and property-list path the user forms read, and two form helpers.
''' </summary>
Partial Module modCommon

    ' The hosts join records with "]|[" and a name with its value with "]~[" (ACR list, variables,
    ' setup data); the log database settings come comma-separated.
    Friend Const CHARcrlf As String = "]|["
    Friend Const CHARequal As String = "]~["
    Friend Const CHARcomma As String = ","
    Friend Const VARIABLEdelimiterCRLF As String = "]|["
    Friend Const VARIABLEdelimiterEqual As String = "]~["

    ' The local machine, which a local account uses as its domain.
    Friend gMachineName As String = Environment.MachineName
    ' The AD property list beside the program, as the user form's message names it.
    Friend gCmdUsersPathName As String = "\ADproperties List.xml"

    Friend Sub EnableControls(ByVal ctlParent As Control, ByVal bEnable As Boolean)
        ctlParent.Enabled = bEnable
    End Sub

    Friend Sub TopLabelUserAdd(ByVal frmForm As Form, ByVal strText As String)
        frmForm.Text = strText
    End Sub

End Module
