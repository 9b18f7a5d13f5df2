Imports System.IO
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Messaging

Namespace ICOLib

    ''' <summary>
    ''' Client channel sink provider for the HTTP channel under Mono, placed after the formatter.
    ''' Mono's HTTP transport hands the formatter a response stream that nobody reads to its end or
    ''' closes, so each call keeps its connection, and once the connection limit (two) is reached
    ''' the next call waits for ever. The sink reads each response whole and closes it.
    ''' </summary>
    Public NotInheritable Class ResponseClosingSinkProvider
        Implements IClientChannelSinkProvider

        Private _next As IClientChannelSinkProvider

        Public Sub New()
        End Sub

        'Used when the provider is named in a configuration file.
        Public Sub New(ByVal properties As IDictionary, ByVal providerData As ICollection)
        End Sub

        Public Property [Next] As IClientChannelSinkProvider Implements IClientChannelSinkProvider.Next
            Get
                Return _next
            End Get
            Set(ByVal value As IClientChannelSinkProvider)
                _next = value
            End Set
        End Property

        Public Function CreateSink(ByVal channel As IChannelSender, ByVal url As String, ByVal remoteChannelData As Object) As IClientChannelSink Implements IClientChannelSinkProvider.CreateSink
            Return New ResponseClosingSink(_next.CreateSink(channel, url, remoteChannelData))
        End Function
    End Class

    Friend NotInheritable Class ResponseClosingSink
        Implements IClientChannelSink

        Private ReadOnly _next As IClientChannelSink

        Friend Sub New(ByVal nextSink As IClientChannelSink)
            _next = nextSink
        End Sub

        Public ReadOnly Property Properties As IDictionary Implements IChannelSinkBase.Properties
            Get
                Return Nothing
            End Get
        End Property

        Public ReadOnly Property NextChannelSink As IClientChannelSink Implements IClientChannelSink.NextChannelSink
            Get
                Return _next
            End Get
        End Property

        Public Sub ProcessMessage(ByVal msg As IMessage, ByVal requestHeaders As ITransportHeaders, ByVal requestStream As Stream, ByRef responseHeaders As ITransportHeaders, ByRef responseStream As Stream) Implements IClientChannelSink.ProcessMessage
            _next.ProcessMessage(msg, requestHeaders, requestStream, responseHeaders, responseStream)
            Dim whole As New MemoryStream()
            responseStream.CopyTo(whole)
            responseStream.Close()
            whole.Position = 0
            responseStream = whole
        End Sub

        Public Sub AsyncProcessRequest(ByVal sinkStack As IClientChannelSinkStack, ByVal msg As IMessage, ByVal headers As ITransportHeaders, ByVal stream As Stream) Implements IClientChannelSink.AsyncProcessRequest
            _next.AsyncProcessRequest(sinkStack, msg, headers, stream)
        End Sub

        Public Sub AsyncProcessResponse(ByVal sinkStack As IClientResponseChannelSinkStack, ByVal state As Object, ByVal headers As ITransportHeaders, ByVal stream As Stream) Implements IClientChannelSink.AsyncProcessResponse
            sinkStack.AsyncProcessResponse(headers, stream)
        End Sub

        Public Function GetRequestStream(ByVal msg As IMessage, ByVal headers As ITransportHeaders) As Stream Implements IClientChannelSink.GetRequestStream
            Return _next.GetRequestStream(msg, headers)
        End Function
    End Class

End Namespace
