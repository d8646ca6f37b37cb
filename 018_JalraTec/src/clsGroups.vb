''' <summary>
''' Holds a group name and its description as public fields.
''' </summary>
Friend Class clsGroups

    Public varName As String
    Public varDescription As String

End Class
