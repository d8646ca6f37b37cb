''' <summary>
''' Holds a preset's description in one public string field, with no other members.
''' </summary>
Class clsPreset
    Public Description As String
End Class
