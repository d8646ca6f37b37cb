''' <summary>
''' Holds a trigger name and its description as public fields.
''' </summary>
Friend Class clsACRlist

    Public varTrigger As String
    Public varDescription As String

End Class
