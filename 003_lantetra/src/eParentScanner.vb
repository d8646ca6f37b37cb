''' <summary>
''' Values of clsWorkflow.ParentScanner that name no parent workflow: -2 ends every walk up the
''' chain of forked workflows (ErrorAction ABORTTREE, GetRootWorkflow).
''' </summary>
Friend Enum eParentScanner
    eNone = -2
End Enum
