''' <summary>
''' Holds a variable's name and group as two public string fields.
''' </summary>
Friend Class clsVariable

    Public varName, varGroup As String

End Class
