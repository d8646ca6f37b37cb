''' <summary>
''' Holds one error record as string fields. The constructor sets each field to empty so callers can
''' read or concatenate them without null checks.
''' </summary>
Friend Class clsErrorList

    Public ErrorID As String
    Public Timestamp As String
    Public WorkflowName As String
    Public Command As String
    Public ErrorMessage As String
    Public Logfile As String

    Public Sub New()

        ErrorID = ""
        Timestamp = ""
        WorkflowName = ""
        Command = ""
        ErrorMessage = ""
        Logfile = ""
    End Sub

End Class
