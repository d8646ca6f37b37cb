''' <summary>
''' Holds a variable's name and group. Both fields start as Nothing because no constructor sets
''' them.
''' </summary>
Friend Class clsVariable
    Public varName As String
    Public varGroup As String

End Class
