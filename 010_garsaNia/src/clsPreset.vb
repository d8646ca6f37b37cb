''' <summary>
''' Holds a preset description, set to an empty string on construction.
''' </summary>
Friend Class clsPreset

	Public Description As String

	Public Sub New()
        Description = ""
	End Sub

End Class
