Option Explicit On

''' <summary>
''' What this part's code uses from the common module beside modCommon.vb: the separators of the hosts'
''' data strings (the event-log and close helpers are in 015's modCommon.LogEventDbClose.vb).
''' </summary>
Partial Module modCommon

    ' The hosts' separators: "]|[" between fields or entries, "]~[" between a name and its group or
    ' description (SetupData is cut by 3 characters, the length of gCMD).
    Friend Const gCMD As String = "]|["
    Friend Const gCMD2 As String = "]~["
    Friend Const gVar2 As String = "]|["
    Friend Const gVar As String = "]~["
    ' Fields of the DBlogConfig string.
    Friend Const gDB As String = "#:#"

End Module
