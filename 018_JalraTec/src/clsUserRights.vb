Partial Module modManagerCommon

    ''' <summary>
    ''' One manager account: its (encrypted) password, the daemons it may open ("*" for all) and
    ''' the rights frmAccounts edits and frmLogin checks.
    ''' </summary>
    Friend Class clsUserRights
        Public Username As String = ""
        Public Password As String = ""
        Public Description As String = ""
        Public Enabled As Boolean
        Public AuthorizedDaemons As String = ""
        Public CreateWorkflows As Boolean
        Public DeleteWorkflows As Boolean
        Public EditVariables As Boolean
        Public EditSharedVariables As Boolean
        Public ManageBackups As Boolean
        Public ManageDatabases As Boolean
        Public ManageServices As Boolean
        Public MultiInstance As Boolean
        Public QueryDatabase As Boolean
        Public SaveConfiguration As Boolean
    End Class

End Module
