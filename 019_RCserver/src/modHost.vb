Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Tcp

' The remote-control server's program (fstp7drc): it offers one RCserver over .NET Remoting, on a
' TCP channel at ProductInfo's RemoteControlPort, as tcp://<host>:<port>/RCserver. The channel's
' sinks are the IpInjectorSinkProvider, which puts each caller's address in the call context, and
' then the binary formatter. It serves until the process is stopped.
Module modHost

    Sub Main()
        Dim objProductInfo As New ProductInfo
        Dim hProperties As New Hashtable
        Dim hInjector As New IpInjectorSinkProvider

        hProperties("name") = objProductInfo.RemoteControlService
        hProperties("port") = CInt(objProductInfo.RemoteControlPort)
        hInjector.Next = New BinaryServerFormatterSinkProvider
        ChannelServices.RegisterChannel(New TcpServerChannel(hProperties, hInjector), False)
        RemotingConfiguration.RegisterWellKnownServiceType(GetType(RCserver), GetType(RCserver).Name, WellKnownObjectMode.Singleton)
        LogMessage("Remote control server listening on port " & objProductInfo.RemoteControlPort, LogMessageEnum.eSystemNormal, True)

        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module
