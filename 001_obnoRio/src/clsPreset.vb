''' <summary>
''' Holds a single preset description.
''' </summary>
Class clsPreset
    Public Description As String
End Class
