Imports System.Net.NetworkInformation

''' <summary>
''' The ping FileDistributor's smart host detection uses on a UNC server, through
''' System.Net.NetworkInformation.Ping. Any failure, including an unknown host, reads as not
''' reached.
''' </summary>
Public Class ICMPClass

    Public Enum ICMPStatusEnum
        Success = 0
        Failed = 1
    End Enum

    Public Class ICMPResult
        Public Status As ICMPStatusEnum = ICMPStatusEnum.Failed
    End Class

    Public Function Ping(ByVal strHost As String, ByVal iTimeout As Integer, ByVal iSize As Integer, ByVal iTTL As Integer) As ICMPResult
        Dim lResult As New ICMPResult
        Try
            If New Ping().Send(strHost, iTimeout, New Byte(iSize - 1) {}, New PingOptions(iTTL, True)).Status = IPStatus.Success Then lResult.Status = ICMPStatusEnum.Success
        Catch
        End Try
        Return lResult
    End Function

End Class
