Imports MindFusion.Diagramming

''' <summary>
''' The diagram node of a workflow's trigger: an IconNode whose Ident is shown whole (no command
''' suffix) when identifiers are shown.
''' </summary>
Public Class IconNodeTrigger
    Inherits IconNode

    Public Sub New(ByVal diagram As Diagram)
        MyBase.New(diagram)
    End Sub

End Class
