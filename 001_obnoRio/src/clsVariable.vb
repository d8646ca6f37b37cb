''' <summary>
''' Pairs a variable name with the group it belongs to.
''' </summary>
Class clsVariable
    Public varName As String
    Public varGroup As String
End Class
