''' <summary>
''' Holds one named variable with its value, description, group and read-only flag.
''' </summary>
Friend Class clsVariable

    Public varName As String
    Public varValue As String
    Public varDescription As String
    Public varReadOnly As Boolean
    Public varGroup As String


End Class
