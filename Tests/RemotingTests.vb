<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The remote interface: a client in another application domain subscribes through a real HTTP
''' channel, and the server's data reaches its callback, even after a client that is gone.
''' </summary>
Public Class RemotingTests

    <Fact>
    Public Sub PublishedDataReachesTheClientsCallback()
        ' Port 0 lets the system choose a free port. TypeFilterLevel Full is needed for the server
        ' to accept the client's delegate and proxy object when it subscribes.
        Dim props As New Hashtable From {{"port", "0"}, {"name", "test-server"}}
        Dim svrprov As New BinaryServerFormatterSinkProvider With {.TypeFilterLevel = Runtime.Serialization.Formatters.TypeFilterLevel.Full}
        Dim chan As New HttpChannel(props, New BinaryClientFormatterSinkProvider() With {.Next = New ResponseClosingSinkProvider()}, svrprov)
        ChannelServices.RegisterChannel(chan, False)
        ' A second domain makes the callback cross a real remoting boundary instead of being a
        ' direct call.
        Dim clientDomain As AppDomain = AppDomain.CreateDomain("client", Nothing, AppDomain.CurrentDomain.SetupInformation)
        Try
            Dim server As New LanreTec.OvenCommServer()
            RemotingServices.Marshal(server, "callbacktest")
            'A client that is gone, subscribed before the live one.
            AddHandler server.NewDataCallback, Sub(d) Throw New Net.WebException("ConnectFailure (Connection refused)")
            Dim client = CType(clientDomain.CreateInstanceAndUnwrap(GetType(CallbackClient).Assembly.FullName, GetType(CallbackClient).FullName), CallbackClient)
            client.Subscribe(chan.GetUrlsForUri("callbacktest")(0))

            ' ID 7, T1_Oven 34.5, BeadType C18 and Cycles 12 (the last argument) are the values
            ' checked on arrival.
            server.OvenData = New COData(7, Now, True, True, 35, 1, 2, 3, 34.5, 40, 4, 5, 6, 1234, 9, 1,
                                         "20261215", 250, 1600, 30, "C18", 5, "op", "lbl", 42, 3, 60, 12)
            server.PublishData()

            Dim received As COData = client.LastData()
            ' PublishData delivers on a pool thread, so the result is polled for up to 50 × 100
            ' ms, five seconds.
            For wait As Integer = 1 To 50
                If received IsNot Nothing Then Exit For
                Threading.Thread.Sleep(100)
                received = client.LastData()
            Next
            Assert.Equal(7L, received.ID)
            Assert.Equal(34.5, received.T1_Oven)
            Assert.Equal("C18", received.Col.BeadType)
            Assert.Equal(12UI, received.Use.Cycles)
            ' The gone client's exception is logged as a Fault, while the live client still
            ' received the set.
            Assert.Contains(server.ServerLogBuffer, Function(r) r.Kind = LanreTec.Request.CommandKind.Fault AndAlso r.Payload.Contains("Connection refused"))
        Finally
            ' Unregistering lets the next run register a channel named test-server again.
            AppDomain.Unload(clientDomain)
            ChannelServices.UnregisterChannel(chan)
        End Try
    End Sub

    <Fact>
    Public Sub UseCountIsWrittenOnlyToTheColumnItWasReadFrom()
        Dim server As New LanreTec.OvenCommServer()
        Dim written As New List(Of UInteger)
        ' The explicit delegate type selects the UseCount overload of Subscribe; the handler
        ' records the line each write goes to.
        server.Subscribe(New LanreTec.OvenCommServer.UseCountHandler(Sub(line, count) written.Add(line)))
        server.OvenData = Column(1234)
        server.UseCount = 1
        server.UseCount = server.UseCount + 1UI
        server.OvenData = Column(99)
        server.UseCount = 5
        Assert.Equal({1234UI}, written)
        Assert.Equal(2, server.ServerLogBuffer.Where(Function(r) r.Kind = LanreTec.Request.CommandKind.Fault).Count())
    End Sub

    <Fact>
    Public Sub ClientsPollStopsAndTellsWhenTheServerIsGone()
        Dim client As New COClient.MainForm()
        Dim members As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        'No server listens on port 1.
        GetType(COClient.MainForm).GetField("Server", members).SetValue(client, RemotingServices.Connect(GetType(ICOServer), "http://127.0.0.1:1/serverint0"))
        client.Timer1.Enabled = True
        GetType(COClient.MainForm).GetMethod("Timer1_Tick", members).Invoke(client, {Nothing, EventArgs.Empty})
        Assert.False(client.Timer1.Enabled)
        ' After the failure, the tick has stopped its timer and logged a line starting with
        ' Fehler.
        Assert.StartsWith("Fehler: ", CStr(client.lstConsole.Items(client.lstConsole.Items.Count - 1)))
        client.Dispose()
    End Sub

    Private Shared Function Column(ByVal unique As UInteger) As COData
        Return New COData(1, Now, True, False, 30, 0, 0, 0, 30, 30, 0, 0, 0, unique, 0, 1, "", 0, 0, 0, "", 0, "", "", 0, 3, 0, 0)
    End Function

    Public Class CallbackClient
        Inherits MarshalByRefObject

        Private _last As COData

        Public Sub Subscribe(ByVal url As String)
            Dim props As New Hashtable From {{"port", "0"}, {"name", "test-client"}}
            Dim svrprov As New BinaryServerFormatterSinkProvider With {.TypeFilterLevel = Runtime.Serialization.Formatters.TypeFilterLevel.Full}
            ' Registered inside the client domain so the server can call back into it; its name
            ' must differ from the server's channel.
            ChannelServices.RegisterChannel(New HttpChannel(props, New BinaryClientFormatterSinkProvider() With {.Next = New ResponseClosingSinkProvider()}, svrprov), False)
            Dim server = CType(RemotingServices.Connect(GetType(ICOServer), url), ICOServer)
            ' The server holds a delegate to the proxy, not to this class's private OnNewData.
            AddHandler server.NewDataCallback, COEventProxy.Create(AddressOf OnNewData, "test client")
        End Sub

        Private Sub OnNewData(ByVal Data As COData)
            _last = Data
        End Sub

        Public Function LastData() As COData
            Return _last
        End Function
    End Class

End Class
