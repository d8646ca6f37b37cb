Option Explicit On

''' <summary>
''' What this part's code uses from the common module beside modCommon.vb: the named texts of the
''' log messages and the POP command.
''' </summary>
Partial Module modCommon

    ' Hidden texts: each named constant stands for its own name.
    Friend Const BRANONIX As String = "BRANONIX"
    Friend Const BRANONIX0 As String = "BRANONIX0"
    Friend Const BRANONIX1 As String = "BRANONIX1"
    Friend Const BRANONIX2 As String = "BRANONIX2"
    Friend Const BRANONIX3 As String = "BRANONIX3"
    Friend Const BRANONIX4 As String = "BRANONIX4"
    Friend Const BRANONIX5 As String = "BRANONIX5"
    Friend Const BRANONIX6 As String = "BRANONIX6"
    Friend Const BRANONIX7 As String = "BRANONIX7"
    Friend Const BRANONIX8 As String = "BRANONIX8"
    Friend Const BRANONIX9 As String = "BRANONIX9"
    Friend Const BRANONIX10 As String = "BRANONIX10"
    Friend Const BRANONIX11 As String = "BRANONIX11"
    Friend Const BRANONIX12 As String = "BRANONIX12"
    Friend Const BRANONIX13 As String = "BRANONIX13"
    Friend Const BRANONIX14 As String = "BRANONIX14"
    Friend Const BRANONIX15 As String = "BRANONIX15"
    Friend Const BRANONIX16 As String = "BRANONIX16"
    Friend Const BRANONIX17 As String = "BRANONIX17"
    Friend Const BRANONIX18 As String = "BRANONIX18"
    Friend Const BRANONIX19 As String = "BRANONIX19"
    Friend Const BRANONIX20 As String = "BRANONIX20"
    Friend Const BRANONIX21 As String = "BRANONIX21"
    Friend Const BRANONIX22 As String = "BRANONIX22"
    Friend Const BRANONIX23 As String = "BRANONIX23"
    Friend Const BRANONIX24 As String = "BRANONIX24"
    Friend Const BRANONIX25 As String = "BRANONIX25"
    Friend Const BRANONIX26 As String = "BRANONIX26"
    Friend Const BRANONIX27 As String = "BRANONIX27"
    Friend Const POP0 As String = "POP0"
    Friend Const POP1 As String = "POP1"
    Friend Const POP2 As String = "POP2"
    Friend Const POP3 As String = "POP3"
    Friend Const POP4 As String = "POP4"
    Friend Const POP5 As String = "POP5"
    Friend Const POP6 As String = "POP6"
    Friend Const POP7 As String = "POP7"
    Friend Const POP9 As String = "POP9"
    Friend Const POP10 As String = "POP10"
    Friend Const POP11 As String = "POP11"
    Friend Const POP12 As String = "POP12"
    Friend Const ERROR03 As String = "ERROR03"
    Friend Const ERROR04 As String = "ERROR04"
    Friend Const ERRORCALL As String = "ERRORCALL"
    Friend Const MsgStart As String = "MsgStart"
    Friend Const MsgStartFstp As String = "MsgStartFstp"
    Friend Const ErrorMessageStart As String = "ErrorMessageStart"

End Module
