''' <summary>
''' Pairs a variable's name with its group, both stored as public strings.
''' </summary>
Class clsVariable
    Public varName As String
    Public varGroup As String
End Class
