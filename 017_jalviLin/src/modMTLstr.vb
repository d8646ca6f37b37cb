Option Explicit On

''' <summary>
''' The plug-in's string table MTLstr(n), which no file held. Its texts are hidden, so each stands for
''' its number.
''' </summary>
Module modMTLstr

    Friend Function MTLstr(ByVal n As Integer) As String
        Return CStr(n)
    End Function

End Module
