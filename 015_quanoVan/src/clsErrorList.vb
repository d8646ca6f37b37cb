''' <summary>
''' Holds one error record as plain public string fields, timestamp included.
''' </summary>
Class clsErrorList
    Public ErrorID As String
    Public Timestamp As String
    Public WorkflowName As String
    Public Command As String
    Public ErrorMessage As String
    Public Logfile As String
End Class
