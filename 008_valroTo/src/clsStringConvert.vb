''' <summary>
''' Holds two public strings, one input and one output, with no logic of its own.
''' </summary>
Class clsStringConvert

    Public INstring As String
    Public OUTstring As String
End Class
