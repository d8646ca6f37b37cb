''' <summary>
''' What the log writer uses and no file of this part holds: the time-stamp format and the
''' separators of a log line.
''' </summary>
Partial Module modCommon

    ' A log line: tag, time stamp, status, workflow and text, separated by tabs; a tab inside the
    ' text becomes a space.
    Friend Const ciLongDate As String = "yyyyMMddHHmmss"
    Friend Const cDash As String = "-"
    Friend Const spSep As String = vbTab
    Friend Const cTab As String = " "
    Friend Const strTag As String = ""

End Module
