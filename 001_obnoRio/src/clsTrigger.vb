''' <summary>
''' Trigger entry, keyed by varTrigger, with its description.
''' </summary>
Class clsTrigger
    Public varTrigger As String   'key
    Public varDescription As String
End Class
