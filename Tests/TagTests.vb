' Runs against the reader stand-in (stubs/bin/TS_LF_SDK.DLL on LD_LIBRARY_PATH); the tag is a file
' in a temp folder named by TSLF_TAG_FILE.
Public Class TagTests
    Implements IDisposable

    Private ReadOnly _tagFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "tagtests-" & Guid.NewGuid().ToString("N"), "tag.bin")
    Private ReadOnly _counter As New LanreTec.TagCounter()
    Private ReadOnly _current As New LanreTec.ParameterSet()
    Private ReadOnly _pending As New LanreTec.ParameterSet()

    Public Sub New()
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(_tagFile))
        Environment.SetEnvironmentVariable("TSLF_TAG_FILE", _tagFile)
        ' Every test opens the first port the counter lists and closes it in Dispose.
        Assert.True(_counter.ConnectComPort(_counter.GetComPorts()(0), Nothing))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _counter.DisconnectComPort(Nothing)
        IO.Directory.Delete(IO.Path.GetDirectoryName(_tagFile), True)
    End Sub

    ' Lays on a tag of the given identity and number of 4-byte blocks.
    Private Function LayTag(identity As UInteger, Optional blocks As Integer = 21) As Byte()
        ' blocks * 4 bytes, zero filled; the default 21 blocks give 84 bytes, with the identity in
        ' bytes 0 to 3.
        Dim tag(blocks * 4 - 1) As Byte
        BitConverter.GetBytes(identity).CopyTo(tag, 0)
        IO.File.WriteAllBytes(_tagFile, tag)
        Return tag
    End Function

    ' One StatusTimer tick: a new TagMonitor over the shared sets, run once on its thread.
    Private Function Tick(state As LanreTec.TagMonitor.TagState, Optional writeColumnData As Boolean = False, Optional writeUseData As Boolean = False) As LanreTec.TagEventArgs
        Dim result As LanreTec.TagEventArgs = Nothing
        Dim monitor As New LanreTec.TagMonitor(_counter, _current, _pending, state, writeColumnData, writeUseData)
        Dim runningInStep As Boolean
        AddHandler monitor.TagChanged, Sub(sender, e)
                                           result = e
                                           ' Recorded inside the handler: the monitor must still
                                           ' report running while raising TagChanged, and stopped
                                           ' once its thread has ended.
                                           runningInStep = monitor.IsRunning()
                                       End Sub
        monitor.Start()
        monitor.WorkerThread.Join()
        'The window waits on IsRunning when it closes.
        Assert.True(runningInStep)
        Assert.False(monitor.IsRunning())
        Return result
    End Function

    <Fact>
    Public Sub TagIsReadWrittenAndReadBack()
        Dim tag As Byte() = LayTag(1234)
        ' Offsets as this test lays them: PullDate at 12, InnerDiam at 20, and use cycles at 80,
        ' the last four bytes of 84.
        Text.Encoding.ASCII.GetBytes("20240131").CopyTo(tag, 12)
        BitConverter.GetBytes(250UI).CopyTo(tag, 20)
        BitConverter.GetBytes(7UI).CopyTo(tag, 80)
        IO.File.WriteAllBytes(_tagFile, tag)

        Dim e As LanreTec.TagEventArgs = Tick(LanreTec.TagMonitor.TagState.no_tag)
        Assert.Equal(LanreTec.TagMonitor.TagState.tag_in_range, e.GetState())
        Assert.True(e.Succeeded())
        ' The identity that was read goes into the pending set as TagMatchValue.
        Assert.Equal(1234UI, _pending.TagMatchValue)
        Assert.Equal("20240131", _current.PullDate)
        Assert.Equal(250UI, _current.InnerDiam)

        _pending.UserLbl = "Column A"
        _pending.UserID = 42
        _pending.UseCycles += 1UI
        ' Both write flags are set: the label, the ID and cycles 7 + 1 = 8 reach the tag and are
        ' read back into the current set.
        e = Tick(LanreTec.TagMonitor.TagState.tag_in_range, True, True)
        Assert.True(e.Succeeded())
        Assert.Equal("Column A", _current.UserLbl)
        Assert.Equal(42UI, _current.UserID)
        Assert.Equal(8UI, _current.UseCycles)
        Assert.Equal(8UI, BitConverter.ToUInt32(IO.File.ReadAllBytes(_tagFile), 80))

        _counter.DisconnectComPort(Nothing)
        Assert.False(_counter.IsOpen())
    End Sub

    <Fact>
    Public Sub NoTagKeepsLooking()
        ' With no tag file, the state stays no_tag and the current set has no identity.
        Dim e As LanreTec.TagEventArgs = Tick(LanreTec.TagMonitor.TagState.no_tag)
        Assert.Equal(LanreTec.TagMonitor.TagState.no_tag, e.GetState())
        Assert.Equal(0UI, _current.TagMatchValue)
    End Sub

    <Fact>
    Public Sub LostTagClearsBothSets()
        LayTag(1234)
        Tick(LanreTec.TagMonitor.TagState.no_tag)
        ' Removing the file after a good read makes the next tick see no tag.
        IO.File.Delete(_tagFile)
        Dim e As LanreTec.TagEventArgs = Tick(LanreTec.TagMonitor.TagState.tag_in_range)
        Assert.Equal(LanreTec.TagMonitor.TagState.no_tag, e.GetState())
        Assert.Equal(0UI, _current.TagMatchValue)
        Assert.Equal(0UI, _pending.TagMatchValue)
    End Sub

    <Fact>
    Public Sub ChangedIdentityIsNotWritten()
        LayTag(1234)
        Tick(LanreTec.TagMonitor.TagState.no_tag)
        ' A different identity between read and write: nothing is written, and the file keeps the
        ' bytes just laid.
        Dim other As Byte() = LayTag(5678)
        _pending.UserID = 42
        Dim e As LanreTec.TagEventArgs = Tick(LanreTec.TagMonitor.TagState.tag_in_range, True, False)
        Assert.Equal(LanreTec.TagMonitor.TagState.no_tag, e.GetState())
        Assert.Equal(other, IO.File.ReadAllBytes(_tagFile))
    End Sub

    <Fact>
    Public Sub FailedReadKeepsTheSet()
        ' A one-block tag of four bytes: the monitor finds a tag but its read fails, and the
        ' current set keeps TagMatchValue 0.
        LayTag(1234, 1)
        Dim e As LanreTec.TagEventArgs = Tick(LanreTec.TagMonitor.TagState.no_tag)
        Assert.Equal(LanreTec.TagMonitor.TagState.tag_in_range, e.GetState())
        Assert.False(e.Succeeded())
        Assert.Equal(0UI, _current.TagMatchValue)
    End Sub

    <Fact>
    Public Sub DeviceNameListEndsAtEmptyEntry()
        ' The list stops at the first empty entry, the double null, so the junk after it is
        ' ignored; a lone null byte gives an empty list.
        Dim list As Byte() = Text.Encoding.ASCII.GetBytes("COM1" & Chr(0) & "TSLF1" & Chr(0) & Chr(0) & "junk")
        Assert.Equal(New String() {"COM1", "TSLF1"}, LanreTec.StringConverter.ParseStringList(list))
        Assert.Empty(LanreTec.StringConverter.ParseStringList(New Byte() {0}))
    End Sub

End Class
