''' <summary>
''' Pairs a trigger value with its description, both starting as empty strings.
''' </summary>
Friend Class clsTrigger

    Public varTrigger As String
    Public varDescription As String

    Public Sub New()

        varTrigger = ""
        varDescription = ""

    End Sub

End Class
