' Inserts a .NET Remoting server channel sink that copies the caller's IP address from the
' transport headers into the logical call context under the key "__CustomIP". Code later in the
' same remoted call can then read it with CallContext.GetData. The provider builds the rest of the
' chain first through the provider stored in Next, then wraps the resulting sink in an
' IpInjectorSink. That sink records the address, pushes itself onto the sink stack so asynchronous
' replies pass back through it, and hands every request on unchanged.
Imports System.Runtime.Remoting.Channels

Class IpInjectorSinkProvider
    Implements IServerChannelSinkProvider

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Remoting configuration constructs providers with this signature; the properties and
    ''' providerData it passes in are ignored.
    ''' </summary>
    Public Sub New(ByVal properties As IDictionary, ByVal providerData As ICollection)
    End Sub

    Public Function CreateSink(ByVal channel As IChannelReceiver) As IServerChannelSink Implements IServerChannelSinkProvider.CreateSink
        ' Call down the chain to create the "real" sink
        Dim nextSink As IServerChannelSink = _nextProvider.CreateSink(channel)
        Return New IpInjectorSink(nextSink)
    End Function ' CreateSink


    '***********  Property Next  ************

    Dim _nextProvider As IServerChannelSinkProvider

    Public Property [Next]() As IServerChannelSinkProvider Implements IServerChannelSinkProvider.Next
        Get
            Return (_nextProvider)
        End Get

        Set(ByVal Value As IServerChannelSinkProvider)
            _nextProvider = Value
        End Set
    End Property

    Public Sub GetChannelData(ByVal channelData As IChannelDataStore) Implements IServerChannelSinkProvider.GetChannelData
        ' we have no channel data
    End Sub
End Class ' IpInjectorSinkProvider

Class IpInjectorSink
    Inherits BaseChannelObjectWithProperties
    Implements IServerChannelSink

    Public Sub New(ByVal nextSink As IServerChannelSink)

        _nextSink = nextSink
    End Sub 'New

    '*****  BaseChannelObjectWithProperties  *****************************

    Public Overrides ReadOnly Property Properties() As IDictionary Implements IServerChannelSink.Properties
        Get
            ' This sink
            Return (MyBase.Properties)
        End Get
    End Property


    '***********  IServerChannelSink  ******************
    Public Sub AsyncProcessResponse(ByVal sinkStack As IServerResponseChannelSinkStack, ByVal state As [Object], ByVal msg As System.Runtime.Remoting.Messaging.IMessage, ByVal headers As ITransportHeaders, ByVal stream As System.IO.Stream) Implements IServerChannelSink.AsyncProcessResponse
        Try
            ' The address is read from the response headers here; any failure in the lookup or the
            ' cast is caught and dropped, so a missing address never stops the response.
            Dim currIp = CType(headers(CommonTransportKeys.IPAddress), System.Net.IPAddress)
            If 1 = 1 Then System.Runtime.Remoting.Messaging.CallContext.SetData("__CustomIP", currIp)
        Catch ex As Exception
        End Try
        ' Outside the Try, so a failure further up the response path still propagates to the
        ' caller.
        sinkStack.AsyncProcessResponse(msg, headers, stream)
    End Sub

    ''' <summary>
    ''' Returning Nothing means this sink supplies no response stream of its own.
    ''' </summary>
    Public Function GetResponseStream(ByVal sinkStack As IServerResponseChannelSinkStack, ByVal state As [Object], ByVal msg As System.Runtime.Remoting.Messaging.IMessage, ByVal headers As ITransportHeaders) As System.IO.Stream Implements IServerChannelSink.GetResponseStream
        ' not implemented on server channel side
        Return Nothing
    End Function 'GetResponseStream

    Dim _nextSink As IServerChannelSink

    Public ReadOnly Property NextChannelSink() As IServerChannelSink Implements IServerChannelSink.NextChannelSink
        Get
            Return (_nextSink)
        End Get
    End Property

    Public Function ProcessMessage(ByVal sinkStack As IServerChannelSinkStack, _
                                   ByVal requestMsg As System.Runtime.Remoting.Messaging.IMessage, _
                                   ByVal requestHeaders As ITransportHeaders, _
                                   ByVal requestStream As System.IO.Stream, _
                                   <System.Runtime.InteropServices.Out()> ByRef responseMsg As System.Runtime.Remoting.Messaging.IMessage, _
                                   <System.Runtime.InteropServices.Out()> ByRef responseHeaders As ITransportHeaders, _
                                   <System.Runtime.InteropServices.Out()> ByRef responseStream As System.IO.Stream) As ServerProcessing _
            Implements IServerChannelSink.ProcessMessage

        ' set our client address in the logical call context
        Try
            ' Stored in the call context of the request, so handlers running later in the same
            ' call see the client address; errors are swallowed as in AsyncProcessResponse.
            Dim currIp = CType(requestHeaders(CommonTransportKeys.IPAddress), System.Net.IPAddress)
            If 1 = 1 Then System.Runtime.Remoting.Messaging.CallContext.SetData("__CustomIP", currIp)
        Catch ex As Exception
        End Try

        ' push ourself onto the sink stack
        sinkStack.Push(Me, Nothing)

        ' forward to the next sink
        Dim status As ServerProcessing = _nextSink.ProcessMessage(sinkStack,
            requestMsg, requestHeaders, requestStream,
            responseMsg, responseHeaders, responseStream)

        Return status
    End Function 'ProcessMessage
End Class 'IpInjectorSink
