''' <summary>
''' Holds a preset's description, which starts as an empty string, not Nothing.
''' </summary>
Friend Class clsPreset
    Public Description As String

    Public Sub New()
        Description = ""
    End Sub
End Class
