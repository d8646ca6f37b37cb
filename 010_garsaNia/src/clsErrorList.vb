''' <summary>
''' Holds one logged error's ID, time, workflow, command, message and logfile.
''' </summary>
Friend Class clsErrorList
	Public ErrorID As String
	Public Timestamp As String
	Public WorkflowName As String
	Public Command As String
	Public ErrorMessage As String
	Public Logfile As String
End Class
