' Stand-in for the Http component of nsoftware IPWorks (nsoftware.IPWorks.Http), with only the members the
' parts call. The request is made by System.Net.HttpWebRequest.
Imports System.IO
Imports System.Net
Imports System.Text

Namespace nsoftware.IPWorks

    Public Enum HttpFollowRedirects
        frNever = 0
        frAlways = 1
        frSameScheme = 2
    End Enum

    Public Class HttpStartTransferEventArgs
        Inherits EventArgs
    End Class

    Public Class HttpEndTransferEventArgs
        Inherits EventArgs
    End Class

    Public Class HttpErrorEventArgs
        Inherits EventArgs
        Public Sub New(ByVal errorCode As Integer, ByVal description As String)
            Me.ErrorCode = errorCode
            Me.Description = description
        End Sub
        Public ReadOnly Property ErrorCode() As Integer
        Public ReadOnly Property Description() As String
    End Class

    Public Class Http
        Implements IDisposable

        Private ReadOnly lSettings As New Settings

        Public Event OnStartTransfer As EventHandler(Of HttpStartTransferEventArgs)
        Public Event OnEndTransfer As EventHandler(Of HttpEndTransferEventArgs)
        Public Event OnError As EventHandler(Of HttpErrorEventArgs)

        Public Property FollowRedirects() As HttpFollowRedirects = HttpFollowRedirects.frNever
        ''' <summary>Bytes of the response kept in TransferredData; 0 keeps all.</summary>
        Public Property TransferredDataLimit() As Long = 65536
        ''' <summary>Seconds; 0 waits without limit.</summary>
        Public Property Timeout() As Integer = 60
        ''' <summary>The body of the last response, decoded with its charset (UTF-8 when it names none).</summary>
        Public ReadOnly Property TransferredData() As String = ""

        Public Function Config(ByVal configurationString As String) As String
            Return lSettings.Config(configurationString)
        End Function

        ''' <summary>Gets url; an HTTP error status or a failed connection throws.</summary>
        Public Sub [Get](ByVal url As String)
            _TransferredData = ""
            Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
            request.AllowAutoRedirect = FollowRedirects <> HttpFollowRedirects.frNever
            If Timeout > 0 Then
                request.Timeout = Timeout * 1000
                request.ReadWriteTimeout = Timeout * 1000
            End If
            Dim agent As String = lSettings.Config("UserAgent")
            If agent <> "" Then request.UserAgent = agent
            Try
                Using response As HttpWebResponse = CType(request.GetResponse, HttpWebResponse)
                    RaiseEvent OnStartTransfer(Me, New HttpStartTransferEventArgs)
                    Dim body() As Byte
                    Using input As Stream = response.GetResponseStream, ms As New MemoryStream
                        input.CopyTo(ms)
                        body = ms.ToArray
                    End Using
                    If TransferredDataLimit > 0 AndAlso body.Length > TransferredDataLimit Then
                        ReDim Preserve body(CInt(TransferredDataLimit) - 1)
                    End If
                    Dim enc As Encoding = Encoding.UTF8
                    Try
                        If response.CharacterSet <> "" Then enc = Encoding.GetEncoding(response.CharacterSet)
                    Catch ex As ArgumentException
                    End Try
                    _TransferredData = enc.GetString(body)
                    RaiseEvent OnEndTransfer(Me, New HttpEndTransferEventArgs)
                End Using
            Catch ex As WebException
                RaiseEvent OnError(Me, New HttpErrorEventArgs(ex.Status, ex.Message))
                Throw
            End Try
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

    End Class

End Namespace
