''' <summary>
''' LanreTec's window as the program runs it, on a thread of its own with a message loop, with
''' its server on port 1554 and a client's proxy to it.
''' </summary>
Public NotInheritable Class WindowFixture
    Implements IDisposable
    ''' <summary>
    ''' Built on the UI thread started below. Its controls are read and written through OnWindow,
    ''' which runs code on that thread.
    ''' </summary>
    Friend ReadOnly Window As LanreTec.LanreTec
    Friend ReadOnly Server As ICOServer
    'A name the window's port list shows, as the stand-in's /dev/ttyUSB7 is.
    Friend ReadOnly OvenPort As String = "/dev/ttyUSB8"
    ''' <summary>
    ''' GetTempFileName creates an empty file and returns its path. The path is handed to the window
    ''' through the TSLF_TAG_FILE environment variable, and Dispose deletes the file.
    ''' </summary>
    Friend ReadOnly TagFile As String = IO.Path.GetTempFileName()
    ''' <summary>
    ''' Kept so that Dispose can hand these processes to StopAll.
    ''' </summary>
    Private _started As Process()

    Public Sub New()
        ' Set before the window thread starts, so the window begins with normal 30, high 50, both
        ' logs at level 0, no graph, no automatic connection and no port selected, whatever a
        ' previous run stored.
        With LanreTec.My.MySettings.Default
            .OptionCode = "" : .NormTemp = 30 : .HighTemp = 50 : .ServerLogLevel = 0 : .COMLogLevel = 0
            .ShowGraph = False : .AutoconnectCOM = False : .ComPort = "No selection" : .ComPortCol = "TSLF1"
        End With
        Environment.SetEnvironmentVariable("TSLF_TAG_FILE", TagFile)
        ' Started before the window is created, so that OvenPort already exists when the window
        ' lists its ports.
        _started = OvenStandIn.Start(OvenPort, "/tmp/windowtest-oven")
        ' Set from the Shown handler on the UI thread. The constructor blocks on it, so no test
        ' can reach a window that is not yet displayed.
        Dim shown As New Threading.ManualResetEvent(False)
        Dim created As LanreTec.LanreTec = Nothing
        ' The form is created inside the thread, so that thread owns its handle and message loop.
        ' Application.Run blocks there until the form closes, and IsBackground lets the test
        ' process end without closing it.
        Dim ui As New Threading.Thread(Sub()
                                           created = New LanreTec.LanreTec()
                                           AddHandler created.Shown, Sub() shown.Set()
                                           Application.Run(created)
                                       End Sub) With {.IsBackground = True}
        ' Must be set before Start, because Windows Forms needs a single-threaded apartment.
        ui.SetApartmentState(Threading.ApartmentState.STA)
        ui.Start()
        ' Fails the fixture after 30 seconds instead of hanging when the window never appears.
        Assert.True(shown.WaitOne(30000))
        ' Read only after the wait. The event's Set and WaitOne make the assignment on the UI
        ' thread visible here.
        Window = created
        Server = CType(RemotingServices.Connect(GetType(ICOServer), "http://127.0.0.1:1554/serverint0"), ICOServer)
    End Sub

    ''' <summary>
    ''' Invoke runs f on the UI thread, blocks until it returns, and hands back an Object that is
    ''' cast to T. Callers that need no result return True to fit Func.
    ''' </summary>
    Friend Function OnWindow(Of T)(ByVal f As Func(Of T)) As T
        Return CType(Window.Invoke(f), T)
    End Function

    ''' <summary>
    ''' The UI thread is not stopped here; being a background thread, it ends with the process.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        IO.File.Delete(TagFile)
        OvenStandIn.StopAll(_started)
    End Sub

    'Two ticks of the poll timer.
    Friend Sub WaitForPoll()
        Threading.Thread.Sleep(2200)
    End Sub
End Class

''' <summary>
''' xUnit builds one WindowFixture for all tests in the "Window" collection and runs them one after
''' another. All tests therefore share one window, one server and one oven process, and each must
''' leave them as it found them.
''' </summary>
<CollectionDefinition("Window")>
Public Class WindowCollection
    Implements ICollectionFixture(Of WindowFixture)
End Class

''' <summary>
''' The remote calls through the channel to OvenCommServer and on to the window, and the window's
''' own dialogs.
''' </summary>
<Collection("Window")>
Public Class WindowTests
    Private ReadOnly _f As WindowFixture

    Public Sub New(ByVal fixture As WindowFixture)
        _f = fixture
    End Sub

    <Fact>
    Public Sub SetTempReachesTheWindowAndOutOfRangeChangesNothing()
        ' 35 and 45 are accepted. The 61 is expected to be refused, leaving NormTemp at 35, which
        ' the window shows to one decimal place as "35.0".
        _f.Server.NormTemp = 35
        _f.Server.HighTemp = 45
        _f.Server.NormTemp = 61
        _f.WaitForPoll()
        Assert.Equal("35.0", _f.OnWindow(Function() _f.Window.txtTempNorm.Text))
        Assert.Equal("45.0", _f.OnWindow(Function() _f.Window.txtTempHigh.Text))
        Assert.Equal(35.0, _f.Server.NormTemp)
    End Sub

    <Fact>
    Public Sub LockUIGreysOutTheControlsAndUnlockBringsThemBack()
        ' No wait follows either set: the change must show as soon as the remote call returns.
        ' With Or, the first assertion holds only when both controls are disabled; with And, the
        ' second holds only when both are enabled.
        _f.Server.LockUI = True
        Assert.False(_f.OnWindow(Function() _f.Window.TiltButton.Enabled Or _f.Window.txtTempNorm.Enabled))
        _f.Server.LockUI = False
        Assert.True(_f.OnWindow(Function() _f.Window.TiltButton.Enabled And _f.Window.txtTempNorm.Enabled))
    End Sub

    <Fact>
    Public Sub OptionCodeIsAppliedAndStored()
        ' Starting from 90 ensures that the 60 read afterwards comes from applying the option code
        ' and not from a leftover value.
        _f.Window.serverint0.MaxLEN = 90
        _f.Server.SetOptionCode("4711-0815-1234")
        Assert.Equal("4711-0815-1234", LanreTec.My.MySettings.Default.OptionCode)
        Assert.Equal(60.0, _f.OnWindow(Function() _f.Window.serverint0.MaxLEN))
    End Sub

    <Fact>
    Public Sub CommConnectPollsTheOvenIntoTheWindowAndTheParameterEditor()
        ' The oven program starts register 100 at 22 and register 6 at 70. So after a poll the
        ' window shows "22", and the title begins with it.
        Assert.True(_f.Server.CommConnect(_f.OvenPort))
        Try
            _f.WaitForPoll()
            Assert.Equal("22", _f.OnWindow(Function() _f.Window.txtCurrTemp.Text))
            Assert.StartsWith("22 - Control Oven Monitor", _f.OnWindow(Function() _f.Window.Text))
            Assert.Equal(22.0, CDbl(EditRegister(100, Nothing)))
            ' Register 6 starts at 70 in the oven program. Reading 65 after a poll shows the edit
            ' reached the oven and came back.
            EditRegister(6, "65")
            _f.WaitForPoll()
            Assert.Equal(65.0, CDbl(EditRegister(6, Nothing)))
        Finally
            ' Disconnects in Finally so a failed assertion does not leave the port open for the
            ' next test.
            _f.Server.CommDisconnect()
        End Try
        Assert.False(_f.Server.Connected)
    End Sub

    <Fact>
    Public Sub RegulatorGoesOffWhenTheColumnStaysTooHot()
        Assert.True(_f.Server.CommConnect(_f.OvenPort))
        Try
            ' Two polls give the window time to send the command and read back the regulator's
            ' state.
            _f.Server.SetRegOn()
            _f.WaitForPoll()
            _f.WaitForPoll()
            Assert.True(_f.Server.RegOnState)
            ' Puts a reading of 99 under code 100 straight into the window's queue. Four polls
            ' then give the window time to warn, give up and switch the regulator off.
            _f.Window.CommandQueue.Enqueue(New LanreTec.LanreTec.QueuedMessage With {.Code = 100, .Text = " 99"})
            _f.WaitForPoll()
            _f.WaitForPoll()
            _f.WaitForPoll()
            _f.WaitForPoll()
            Dim log As String() = _f.OnWindow(Function() _f.Window.ComLogList.Items.Cast(Of String)().ToArray())
            Assert.Contains(log, Function(l) l.EndsWith("Warning: column temperature too high"))
            Assert.Contains(log, Function(l) l.EndsWith("Column temperature too high to control"))
            Assert.False(_f.Server.RegOnState)
        Finally
            ' Set and given one poll while the port is still open, so the window handles it before
            ' disconnecting.
            _f.Window.ResetPending = True
            _f.WaitForPoll()
            _f.Server.CommDisconnect()
        End Try
    End Sub

    <Fact>
    Public Sub WriteTagDataReachesOnlyTheTagOfItsIdentity()
        ' An 84-byte tag (indices 0 to 83). Its first four bytes hold the identity 1234 in the
        ' machine's byte order, and the test reads UserID back as four bytes at offset 68.
        Dim tag(83) As Byte
        BitConverter.GetBytes(1234UI).CopyTo(tag, 0)
        IO.File.WriteAllBytes(_f.TagFile, tag)
        Try
            ' The tag monitor reads the file on its own rounds, so the test waits for the data
            ' instead of reading once.
            Assert.True(WaitFor(Function() _f.Server.Data IsNot Nothing AndAlso _f.Server.Data.ColUnique = 1234UI))
            Dim col As COColData = _f.Server.Data.Col
            col.UserID = 142
            _f.Server.SetColData(1234, col)
            Assert.True(WaitFor(Function() BitConverter.ToUInt32(IO.File.ReadAllBytes(_f.TagFile), 68) = 142UI))
            col.UserID = 7
            ' Identity 999 does not match the 1234 in the file, so offset 68 must keep 142. This
            ' False result always costs the full ten seconds.
            _f.Server.SetColData(999, col)
            Assert.False(WaitFor(Function() BitConverter.ToUInt32(IO.File.ReadAllBytes(_f.TagFile), 68) = 7UI))
        Finally
            ' File.Delete does not throw when the file is missing, so deleting it again in Dispose
            ' is harmless.
            IO.File.Delete(_f.TagFile)
        End Try
    End Sub

    'Ten seconds for the tag monitor's two-second rounds.
    Private Shared Function WaitFor(ByVal condition As Func(Of Boolean)) As Boolean
        ' 20 tries at 500 ms. The condition is checked before each sleep, so a condition that is
        ' already true returns at once.
        For wait As Integer = 1 To 20
            If condition() Then Return True
            Threading.Thread.Sleep(500)
        Next
        Return False
    End Function

    'Opens the parameter editor, which reads every register, and edits one register's value.
    Private Function EditRegister(ByVal register As Integer, ByVal value As String) As Object
        ' The editor's whole life runs inside one Invoke on the UI thread. The editor finds the
        ' row whose first cell equals the register, and returns the third cell's value as read
        ' before any write. First throws when no row matches.
        Return _f.OnWindow(Function()
                               Dim editor As New LanreTec.ParameterForm()
                               editor.Show()
                               Dim cell As DataGridViewCell = editor.ParmList.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells(0).Value) = register).Cells(2)
                               Dim shown As Object = cell.Value
                               If value IsNot Nothing Then cell.Value = value
                               editor.Close()
                               Return shown
                           End Function)
    End Function

    <Fact>
    Public Sub CallbackGetsTheWindowsDataEachPoll()
        'The server is open to this machine only.
        Dim listeners = Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties().GetActiveTcpListeners().Where(Function(l) l.Port = 1554)
        ' Without this check, Assert.All over an empty set would pass without testing anything.
        Assert.NotEmpty(listeners)
        Assert.All(listeners, Sub(l) Assert.True(Net.IPAddress.IsLoopback(l.Address)))
        Dim received As New Concurrent.ConcurrentQueue(Of COData)
        ' Wraps the lambda in a delegate the server can call back. CheckCallback is expected to be
        ' False before AddHandler and True after.
        Dim callback As NewDataCallbackDel = COEventProxy.Create(Sub(d) received.Enqueue(d), "test")
        Assert.False(_f.Server.CheckCallback(callback))
        AddHandler _f.Server.NewDataCallback, callback
        Assert.True(_f.Server.CheckCallback(callback))
        ' Two poll ticks should deliver at least two callbacks, with rising IDs.
        _f.WaitForPoll()
        RemoveHandler _f.Server.NewDataCallback, callback
        Assert.True(received.Count >= 2)
        Assert.True(received(1).ID > received(0).ID)
    End Sub

    <Fact>
    Public Sub ServerLogShowsOnlyEntriesAtItsLevel()
        LanreTec.My.MySettings.Default.ServerLogLevel = LanreTec.Request.CommandKind.Command
        Try
            _f.OnWindow(Function()
                            ' Cleared first, so only entries caused by this test are checked.
                            _f.Window.ConsoleList.Items.Clear()
                            Return True
                        End Function)
            ' Reading Connected gives the server a call besides SetRegOff. No line of the query
            ' kind may then appear in the console.
            Dim connected As Boolean = _f.Server.Connected
            _f.Server.SetRegOff()
            _f.WaitForPoll()
            Dim lines As String() = _f.OnWindow(Function() _f.Window.ConsoleList.Items.Cast(Of String)().ToArray())
            ' ResolveString builds its text from the id alone, so the expected line and the logged
            ' one still match.
            Assert.Contains(CInt(LanreTec.Request.CommandKind.Command) & ":" & LanreTec.StringResolver.ResolveString(1738894133), lines)
            Assert.DoesNotContain(lines, Function(l) l.StartsWith(CInt(LanreTec.Request.CommandKind.Query) & ":"))
        Finally
            ' Restored in Finally, because the settings are shared by every later test.
            LanreTec.My.MySettings.Default.ServerLogLevel = 0
        End Try
    End Sub

    <Fact>
    Public Sub OptionsWithAComLogLevelThatIsNoNumberStayOpen()
        Dim told As Boolean
        ' told is assigned inside the lambda on the UI thread and read only after Invoke has
        ' returned.
        Dim stays As Boolean = _f.OnWindow(Function()
                                              Dim options As New LanreTec.OptionsForm()
                                              options.Show()
                                              options.ComLogLevelBox.Text = "many"
                                              told = ShowsAMessage(Sub() options.OkButton.PerformClick())
                                              Dim open As Boolean = options.Visible
                                              options.Close()
                                              Return open
                                          End Function)
        Assert.True(stays)
        Assert.True(told)
    End Sub

    'Runs the action on the window's thread; True when it showed a message box, which is closed.
    Private Shared Function ShowsAMessage(ByVal action As Action) As Boolean
        Dim shown As Boolean = False
        ' A Windows Forms Timer ticks on the UI thread's message loop. A modal message box runs
        ' its own loop, so Tick still fires while action is blocked, closes the box and lets
        ' action return. Using disposes the timer once action is done.
        Using closer As New Timer With {.Interval = 200}
            AddHandler closer.Tick, Sub()
                                        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                            shown = True
                                            box.Close()
                                        Next
                                    End Sub
            closer.Start()
            action()
        End Using
        Return shown
    End Function

    <Fact>
    Public Sub TagEditorTellsOfAnOuterDiameterThatIsNoNumberAndWritesNothing()
        Dim results As Boolean() = _f.OnWindow(Function()
                                                   Dim editor As New LanreTec.dlgTagEditor()
                                                   editor.Show()
                                                   editor.PreOuterDiamBox.Text = "wide"
                                                   ' Cleared first, so a True afterwards would show
                                                   ' that the write went through.
                                                   _f.Window.DataChanged = False
                                                   Dim written As Boolean = ShowsAMessage(Sub() editor.WriteDataButton.PerformClick())
                                                   ' The expected order is the write's message,
                                                   ' DataChanged, and the preset's message, which gives
                                                   ' {True, False, True}.
                                                   Dim result As Boolean() = {written, _f.Window.DataChanged, ShowsAMessage(Sub() editor.SavePresetButton.PerformClick())}
                                                   editor.Close()
                                                   Return result
                                               End Function)
        Assert.Equal({True, False, True}, results)
    End Sub

    <Fact>
    Public Sub TagEditorPresetsComeBackAndTodayFillsTheDate()
        Dim values As String() = _f.OnWindow(Function()
                                                 Dim editor As New LanreTec.dlgTagEditor()
                                                 editor.Show()
                                                 ' TodayButton fills the pull date as yyyyMMdd. The
                                                 ' preset is then saved with 1.6 and C18, the bead
                                                 ' type is cleared, and loading must bring it back.
                                                 editor.TodayButton.PerformClick()
                                                 editor.PreOuterDiamBox.Text = "1.6"
                                                 editor.PreBeadTypeBox.Text = "C18"
                                                 editor.SavePresetButton.PerformClick()
                                                 editor.PreBeadTypeBox.Text = ""
                                                 editor.LoadPresetButton.PerformClick()
                                                 'The caption on the use count's row.
                                                 Dim countCaption As String = editor.UseGroup.Controls.OfType(Of Label)().Single(Function(l) Math.Abs(l.Top - editor.UseCountBox.Top) < 5).Text
                                                 Dim shown As String() = {editor.PrePullDateBox.Text, editor.PreOuterDiamBox.Text, editor.PreBeadTypeBox.Text, countCaption}
                                                 editor.Close()
                                                 Return shown
                                             End Function)
        Assert.Equal({Format(Today, "yyyyMMdd"), "1.6", "C18", "Count"}, values)
    End Sub

    <Fact>
    Public Sub GraphDrawsFromTheFirstPoll()
        ' Shown before connecting, so the graph is open for the first poll.
        Dim graph As LanreTec.GraphForm = _f.OnWindow(Function()
                                                          Dim g As New LanreTec.GraphForm()
                                                          g.Show()
                                                          Return g
                                                      End Function)
        Assert.True(_f.Server.CommConnect(_f.OvenPort))
        Try
            _f.WaitForPoll()
            'The oven trace is orange.
            Dim picture As Bitmap = _f.OnWindow(Function()
                                                    graph.DrawScrollingTrace()
                                                    ' A copy of the image is taken on the UI thread, so
                                                    ' its pixels can be read after Invoke returns.
                                                    Return New Bitmap(graph.PicGraph.Image)
                                                End Function)
            ' Every pixel is scanned; one orange pixel anywhere is enough.
            Assert.Contains(Color.Orange.ToArgb(), From x In Enumerable.Range(0, picture.Width)
                                                   From y In Enumerable.Range(0, picture.Height)
                                                   Select picture.GetPixel(x, y).ToArgb())
        Finally
            _f.Server.CommDisconnect()
            ' Closes on the UI thread that owns the graph.
            _f.OnWindow(Function()
                            graph.Close()
                            Return True
                        End Function)
        End Try
    End Sub

End Class
