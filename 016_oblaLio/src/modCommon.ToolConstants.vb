Option Explicit On

''' <summary>
''' What this part's code uses from the common module beside the linked modCommon.vb: the constants,
''' delimiter and resources the tool forms and modules name.
''' </summary>
Partial Module modCommon

    Friend Const cApplicationName As String = "Tools Plugin Pack"
    Friend ReadOnly cApplicationVer As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.ToString
    Friend Const cSpace As String = " "
    Friend Const cBlank As String = ""
    Friend Const lMessageError As String = "Error"

    ' Field delimiter inside a setup value, as the Photoshop dialog joins its greyscale options.
    Friend Const gDel As String = ","

    ' Log texts of the XML format tool, read by key from the part's resources.
    Friend gResources As System.Resources.ResourceManager = My.Resources.ResourceManager

    ' Numbered message strings of the Photoshop tool: hidden text, so each stands for its key.
    Friend Const CCM040 As String = "CCM040"
    Friend Const CCM103 As String = "CCM103"
    Friend Const CCM104 As String = "CCM104"
    Friend Const CCM152 As String = "CCM152"
    Friend Const CCM153 As String = "CCM153"
    Friend Const CCM154 As String = "CCM154"
    Friend Const CCM155 As String = "CCM155"

End Module
