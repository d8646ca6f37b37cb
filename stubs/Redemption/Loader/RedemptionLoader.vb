' Stand-in for RedemptionLoader.vb, the source file that comes with the Redemption library and is compiled into
' the project that uses it (namespace <RootNamespace>.Redemption). It creates the Redemption objects of the
' stand-in in stubs/Redemption; the DLL locations are kept, no DLL is loaded.
Namespace Redemption

    Public Class RedemptionLoader
        Public Shared Property DllLocation32Bit As String = ""
        Public Shared Property DllLocation64Bit As String = ""

        Public Shared Function new_SafeMailItem() As Global.Redemption.SafeMailItem
            Return New Global.Redemption.SafeMailItem
        End Function

        Public Shared Function new_MAPIUtils() As Global.Redemption.MAPIUtils
            Return New Global.Redemption.MAPIUtils
        End Function
    End Class

End Namespace
