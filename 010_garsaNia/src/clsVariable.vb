''' <summary>
''' Holds a variable's name and the group it belongs to.
''' </summary>
Friend Class clsVariable
    Public varName As String
    Public varGroup As String
End Class
