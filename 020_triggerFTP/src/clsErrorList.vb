''' <summary>
''' Plain record of one error: ID, timestamp, workflow, command, message, logfile.
''' </summary>
Friend Class clsErrorList

    Public ErrorID, Timestamp, WorkflowName, Command, ErrorMessage, Logfile As String


End Class
