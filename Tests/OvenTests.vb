Imports System.IO.Ports

' The oven's serial line through PortSession. The first two run against the oven stand-in
' (stubs/bin/OvenStub.exe) on a socat pty pair of their own, opened by Mono's SerialPort with the
' modem-line shim preloaded (LD_PRELOAD=stubs/bin/libmodemlines.so); the others need no port.
Public Class OvenTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh link path per test instance, so each test gets its own pty pair and Dispose removes
    ''' only its own links.
    ''' </summary>
    Private ReadOnly _portLink As String = "/tmp/oventest-" & Guid.NewGuid().ToString("N")
    Private ReadOnly _list As New ListBox()
    Private ReadOnly _session As New LanreTec.PortSession()
    Private ReadOnly _port As New SerialPort() With {.BaudRate = 115200, .ReadTimeout = 400, .WriteTimeout = 400, .NewLine = vbCrLf}
    Private _started As Process()

    Public Sub New()
        _session.Attach(_port, _list)
        ' A shared setting that the log-level test raises; resetting it here keeps each test
        ' independent of the order the tests run in.
        LanreTec.My.MySettings.Default.COMLogLevel = 0
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _port.Close()
        _session.PauseLogging()
        ' StopAll accepts Nothing, so tests that never called ConnectOven dispose cleanly, and
        ' File.Delete on a missing link does not throw.
        OvenStandIn.StopAll(_started)
        IO.File.Delete(_portLink)
        IO.File.Delete(_portLink & "-oven")
    End Sub

    ' Starts the stand-in on a new pty pair and opens LanreTec's side as LanreTec does on Connect.
    Private Sub ConnectOven()
        _started = OvenStandIn.Start(_portLink, _portLink & "-oven")
        _port.PortName = _portLink
        _port.Open()
    End Sub

    <Fact>
    Public Sub PollTimerTicksReadTheOvenAndTheRegulatorComesOn()
        ConnectOven()
        Assert.False(_session.Poll())
        Threading.Thread.Sleep(1000)
        Assert.True(_session.Poll())
        Dim startTemp As Double = CDbl(_session.Table.GetValue(100))
        ' Bit 128 of register 13 is the regulator flag this test watches: clear before the
        ' command, set after it.
        Assert.Equal(0, CInt(_session.Table.GetValue(13)) And 128)
        ' The footer line recorded by the session, the same one Frame writes after R0 to R154.
        Assert.Equal("END=155", _session.Terminator)

        _session.Send("g64")
        Threading.Thread.Sleep(300)
        Assert.True(_session.Poll())
        Threading.Thread.Sleep(300)
        Assert.True(_session.Poll())

        Assert.Equal(128, CInt(_session.Table.GetValue(13)) And 128)
        ' Register 100 must now be closer to register 0 than the value read at the start.
        Assert.True(Math.Abs(CDbl(_session.Table.GetValue(0)) - CDbl(_session.Table.GetValue(100))) < Math.Abs(CDbl(_session.Table.GetValue(0)) - startTemp))
    End Sub

    <Fact>
    Public Sub AnEditedRegisterReachesTheOvenAndReadsBack()
        ConnectOven()
        ' Str puts a leading space before positive numbers, so the value sent is " 12.5"; ReadAll
        ' then parses register 7 back as 12.5.
        _session.Send("received 7 bytes from CO " & Str(12.5) & vbCrLf)
        _session.ReadAll()
        Assert.Equal(12.5, CDbl(_session.Table.GetValue(7)))
    End Sub

    ' A whole set: Header, one line for each register with the given value for register 100, Footer.
    Private Function Frame(ByVal temp As String) As String
        Dim text As String = "BEGIN" & vbCrLf
        For i As Integer = 0 To 154
            text &= "R" & CStr(i) & "=" & If(i = 100, temp, "0") & vbCrLf
        Next
        Return text & "END=155" & vbCrLf
    End Function

    <Fact>
    Public Sub AFrameSplitMidLineIsWholeOnlyWhenItsRestComesIn()
        Dim text As String = Frame("41.25")
        ' The cut lands after "R100=4", so the first piece ends mid-line. Although "4" parses,
        ' register 100 must stay 0.0 until the rest arrives.
        Dim cut As Integer = text.IndexOf("R100=41") + 6
        Assert.False(_session.Parse(text.Substring(0, cut)))
        Assert.Equal(0.0, CDbl(_session.Table.GetValue(100)))
        Assert.True(_session.Parse(text.Substring(cut)))
        Assert.Equal(41.25, CDbl(_session.Table.GetValue(100)))
    End Sub

    <Fact>
    Public Sub ABrokenLineSpoilsItsSetAndIsLogged()
        ' One bad value rejects the whole set and is logged as the list's last item. The next good
        ' frame parsing true shows the parser is not left stuck.
        Assert.False(_session.Parse(Frame("4x.5")))
        Assert.Contains("Broken line: R100=4x.5", CStr(_list.Items(_list.Items.Count - 1)))
        Assert.True(_session.Parse(Frame("45")))
    End Sub

    <Fact>
    Public Sub LinesBelowTheComLogLevelAreLeftOutOfListAndFile()
        Dim logFile As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CO.log")
        IO.File.Delete(logFile)
        LanreTec.My.MySettings.Default.COMLogLevel = LanreTec.PortSession.LogKind.Warning
        _session.ResumeLogging()
        ' With the level at Warning, Detail is dropped and Warning goes to both list and file.
        ' After PauseLogging, the Failure reaches the list only.
        _session.Append(LanreTec.PortSession.LogKind.Detail, "HOLD")
        _session.Append(LanreTec.PortSession.LogKind.Warning, "Warning: column temperature too high")
        _session.PauseLogging()
        _session.Append(LanreTec.PortSession.LogKind.Failure, "Failed to connect to /dev/ttyUSB9.")

        Assert.Equal(2, _list.Items.Count)
        Assert.EndsWith(" Failed to connect to /dev/ttyUSB9.", CStr(_list.Items(1)))
        ' Substring(9) drops a fixed nine-character prefix from each file line before comparing.
        Assert.Equal(New String() {"Warning: column temperature too high"}, IO.File.ReadAllLines(logFile).Select(Function(l) l.Substring(9)).ToArray())
    End Sub

End Class

' The oven stand-in (stubs/bin/OvenStub.exe) on a socat pty pair, as stubs/oven/start-oven.sh
' starts it: LanreTec opens port, the stand-in sits on stubSide.
Friend Module OvenStandIn
    Friend Function Start(ByVal port As String, ByVal stubSide As String) As Process()
        Dim stubBin As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until IO.File.Exists(IO.Path.Combine(stubBin, "stubs", "bin", "OvenStub.exe"))
            ' TrimEnd comes first so a trailing slash does not make GetDirectoryName return the
            ' same folder; each pass climbs one level.
            stubBin = IO.Path.GetDirectoryName(stubBin.TrimEnd("/"c))
        Loop
        Dim socat As Process = Process.Start("socat", "pty,raw,echo=0,link=" & port & " pty,raw,echo=0,link=" & stubSide)
        Do Until IO.File.Exists(port) And IO.File.Exists(stubSide)
            Threading.Thread.Sleep(50)
        Loop
        Return {socat, Process.Start("mono", IO.Path.Combine(stubBin, "stubs", "bin", "OvenStub.exe") & " " & stubSide)}
    End Function

    Friend Sub StopAll(ByVal started As Process())
        For Each process As Process In If(started, {})
            If Not process.HasExited Then process.Kill()
        Next
    End Sub
End Module
