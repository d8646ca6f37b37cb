''' <summary>
''' Pairs a trigger value with its description as public strings.
''' </summary>
Friend Class clsTrigger
	Public varTrigger As String
	Public varDescription As String
End Class
