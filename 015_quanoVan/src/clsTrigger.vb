''' <summary>
''' Pairs a trigger value with its description, both kept as public strings.
''' </summary>
Class clsTrigger
    Public varTrigger As String
    Public varDescription As String
End Class
