''' <summary>
''' Record describing one workflow error, keyed by ErrorID.
''' </summary>
Class clsErrorList
    Public ErrorID As String    'key
    Public Timestamp As String
    Public WorkflowName As String
    Public Command As String
    Public ErrorMessage As String
    Public Logfile As String
End Class
