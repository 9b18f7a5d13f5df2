Imports System.IO
Imports System.IO.Ports
Imports System.Reflection
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Channels.Http
Imports ICOLib

Partial Public Class LanreTec

    'Control Oven Monitoring Program Display Control

    Private UpdateTempDisplay As Boolean 'True if temperature display needs updating

    'Key for option codes
    Private HelpPassword As String = "No2O3?"

    ''' <summary>
    ''' Set only by ApplyOptionCode. Combined with My.Settings.ExpertMode, it switches on the
    ''' two-decimal temperature display, keeps the regulator values in the published data, and adds
    ''' the use-timer count to the column status label.
    ''' </summary>
    Friend ExtendedMode As Boolean = False
    ''' <summary>
    ''' Set to True by three of the option-code cases in ApplyOptionCode and to False by the other
    ''' three and by the default case.
    ''' </summary>
    Friend ModeActive As Boolean = False
    ''' <summary>
    ''' Counts poll ticks only while cyclic test mode is on. It wraps to zero after passing
    ''' TestCycleTime, and the second half of each cycle forces high temperature mode.
    ''' </summary>
    Private CycleCount As Integer

    ''' <summary>
    ''' Created first in LanreTec_Load, because ApplyOptionCode, DisplayTemps and
    ''' RefreshListCOMPorts all dereference it. StartSrv later publishes this same instance for
    ''' remote clients.
    ''' </summary>
    Friend serverint0 As OvenCommServer

    'Serial port log
    Friend Log As PortSession = New PortSession()

    'COM traffic data
    Private OvenAllDataReceived As Boolean = False
    ''' <summary>
    ''' Refreshed only on ticks where a complete data set arrived, and otherwise keeps its last
    ''' value. It is compared with NormTemp and HighTemp to decide whether a new setpoint must be
    ''' sent, and with Dispd1 to detect the end of a rise or fall.
    ''' </summary>
    Private COTemp As Double
    ''' <summary>
    ''' Only the bit with value 128 is used, to set serverint0.RegulatorOn.
    ''' </summary>
    Private COTimer As Integer
    ''' <summary>
    ''' The measured temperature shown in txtCurrTemp. It is checked against the column limits and
    ''' against COTemp.
    ''' </summary>
    Private Dispd1 As Double
    Private Dispi1 As Double
    ''' <summary>
    ''' A positive value selects high temperature mode in PollTimer_Tick and the "ON. COOLING.."
    ''' status in UpdateDisplayQueue.
    ''' </summary>
    Private Display2 As Double
    ''' <summary>
    ''' Its absolute value, compared with 68, drives the countdown held in temp6warningcount.
    ''' </summary>
    Private mv1 As Double
    Private sp1 As Double
    Private sp2 As Double
    Private mv2 As Double
    Private pv1 As Double
    Private CurrentCO As Double
    ''' <summary>
    ''' Compared with 100 and 70 to choose which setpoint message, if any, the countdown logic
    ''' sends.
    ''' </summary>
    Private packet7Er As Double

    ''' <summary>
    ''' One-shot requests set by the regulator button and by the server handlers. PollTimer_Tick
    ''' acts on them only on a tick with complete data, so every regulator command is sent from the
    ''' timer, in step with fresh readings.
    ''' </summary>
    Private RegulatorOnRequest As Boolean = False
    Private RegulatorOffRequest As Boolean = False

    'Column temperature limits
    Private ColumnTempLowC As Double = 10
    ''' <summary>
    ''' Defaults to 10 to 90. Option codes that widen this range change one or both limits, and the
    ''' remaining codes leave whatever values are already set.
    ''' </summary>
    Private ColumnTempHighC As Double = 90

    ''' <summary>
    ''' A single counter shared by the too-high and too-low checks, counting consecutive
    ''' out-of-range readings while the regulator is on. A high reading followed by a low one still
    ''' counts as consecutive.
    ''' </summary>
    Private WarnColTempTooHighCount As Integer = 0
    ''' <summary>
    ''' Latched when the regulator is switched off for an out-of-range column temperature, and
    ''' cleared only when a switch-on is requested. While set and the regulator is off, the status
    ''' label shows the red warning.
    ''' </summary>
    Private WarnColTempTooHigh As Boolean = False
    ''' <summary>
    ''' Runs from 0 to 5 while |mv1| stays above 68. It is reset by regulator start, by every
    ''' setpoint change, and by |mv1| dropping below 68.
    ''' </summary>
    Private temp6warningcount As Integer = 0
    ''' <summary>
    ''' Shown after Log.Terminator in ComOutputBox. It holds the countdown digit, "warning" or "at
    ''' temp", and stays unset until the regulator first runs with data.
    ''' </summary>
    Private temp6warning As String

    ''' <summary>
    ''' Drained at most one entry per complete poll, with each entry's Code and Text formatted into
    ''' a message for the oven port.
    ''' </summary>
    Friend CommandQueue As Queue(Of QueuedMessage) = New Queue(Of QueuedMessage)
    ''' <summary>
    ''' One-shot flags consumed by PollTimer_Tick only when complete data has arrived. InitPending
    ''' starts True, so Log.Initialize runs on the first complete poll after start-up.
    ''' </summary>
    Friend ResetPending As Boolean
    Friend InitPending As Boolean = True
    Friend ClearPending As Boolean

    'Tilt parameters
    Private TiltSpeedcurr As String
    ''' <summary>
    ''' Text last taken from the tilt boxes or from server calls, and sent on the next tick while
    ''' the port is open. The boxes can be edited without changing these until a button is pressed.
    ''' </summary>
    Private ReturnTimecurr As String
    Private TiltPositioncurr As String
    Private WorkPositioncurr As String
    Private TcSoundcurr As String

    ''' <summary>
    ''' Set by the tilt and work buttons and by server handlers. Unlike the regulator requests,
    ''' these need only an open port, not complete data.
    ''' </summary>
    Friend TiltReadingPending As Boolean = False
    Friend WorkReadingPending As Boolean = False
    Friend UseReadingPending As Boolean = False

    'Temperature rise/fall display
    Private PrintUpDown1 As Boolean = False
    ''' <summary>
    ''' PrintUpDown1 tracks a rise to high temperature and PrintUpDown2 a fall to normal.
    ''' TempCheckTime counts the ticks since tracking began.
    ''' </summary>
    Private PrintUpDown2 As Boolean = False
    Private TempCheckTime As Integer = 0

    'Displayed version
    Private DisplayedVersion As String
    ''' <summary>
    ''' VersionText holds the full four-part version. DisplayedVersion holds major.minor only, for
    ''' the window title.
    ''' </summary>
    Friend VersionText As String

    ''' <summary>
    ''' Gains one COData per poll tick and is trimmed to the graph form's maximum width. GraphForm
    ''' draws from it.
    ''' </summary>
    Friend DataQueue As Queue(Of COData) = New Queue(Of COData)

    ''' <summary>
    ''' Incremented once per tick and passed as the first field of each COData sample.
    ''' </summary>
    Private mscount As Long = 0

    ''' <summary>
    ''' Last status texts written to the log as warnings, so a status is logged only when it
    ''' changes, not on every refresh.
    ''' </summary>
    Private previousstatus2 As String
    Private previousstatus As String

    'Column tag port
    Private colsp As TagCounter = New TagCounter()
    ''' <summary>
    ''' PendingData gathers changes from the server handlers and the use counters. Both sets, with
    ''' DataChanged and SyncPending, are handed to each new TagMonitor, after which the two flags
    ''' are cleared.
    ''' </summary>
    Friend CurrentData As ParameterSet = New ParameterSet()
    Friend PendingData As ParameterSet = New ParameterSet()
    ''' <summary>
    ''' The most recently created tag monitor. FormClosing waits for it to stop running before
    ''' disconnecting the column port.
    ''' </summary>
    Private ColIdInstance As TagMonitor
    ''' <summary>
    ''' True once a tag read has been started. NotifyColState clears it, so the next status tick
    ''' starts another read.
    ''' </summary>
    Private ColIdRestarted As Boolean = False
    ''' <summary>
    ''' Last tag state reported by NotifyColState. Each new TagMonitor receives it.
    ''' </summary>
    Private ColNowInRangeStatus As TagMonitor.TagState = TagMonitor.TagState.no_tag
    Friend DataChanged As Boolean = False
    Friend SyncPending As Boolean = False

    ''' <summary>
    ''' Counts ticks with complete data and the regulator on. When it passes 300 (on the 301st
    ''' count), five is added to PendingData.UseMinutes and the counter restarts at zero.
    ''' </summary>
    Private TimerUseParams As UInteger = 0


#Region "Form code"
    ''' <summary>
    ''' Rebuilds both port lists so that newly plugged or removed ports appear.
    ''' </summary>
    Private Sub RescanPorts_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RescanPortsButton.Click
        RefreshListCOMPorts()
    End Sub
    ''' <summary>
    ''' FindString matches by case-insensitive prefix, so a saved "COM1" selects the first entry
    ''' starting with those characters, which could be "COM10" if it comes first. When no entry
    ''' matches, SelectedIndex becomes -1 and the combo text sent to the server no longer names a
    ''' port.
    ''' </summary>
    Private Sub RefreshListCOMPorts()
        'Trim available ports comboboxes to those currently present

        'Oven com port list
        Dim COMports As String() = SerialPort.GetPortNames()
        ' DropDownList restricts the choice to the listed ports plus "No selection".
        cboCOMportOven.DropDownStyle = ComboBoxStyle.DropDownList

        cboCOMportOven.Items.Clear()
        Dim port As String
        For Each port In COMports
            cboCOMportOven.Items.Add(port)
        Next
        cboCOMportOven.Items.Add("No selection")

        cboCOMportOven.SelectedIndex = cboCOMportOven.FindString(My.Settings.ComPort)
        ' Keeps the server's view of the chosen oven port equal to the combo box after every
        ' rescan.
        serverint0.OvenComPort = cboCOMportOven.Text

        'Column com port list
        Dim myports As String() = colsp.GetComPorts()
        ' The column port names come from colsp, not from SerialPort.GetPortNames, and are shown
        ' the same way.
        cboCOMportCol.DropDownStyle = ComboBoxStyle.DropDownList

        cboCOMportCol.Items.Clear()
        For Each colport As String In myports
            cboCOMportCol.Items.Add(colport)
        Next
        cboCOMportCol.Items.Add("No selection")

        cboCOMportCol.SelectedIndex = cboCOMportCol.FindString(My.Settings.ComPortCol)
        serverint0.ColComPort = cboCOMportCol.Text

    End Sub
    ''' <summary>
    ''' The order here matters: the server object must exist before option codes and temperatures
    ''' are applied, and the option code must be applied before DisplayTemps so that the clamping
    ''' uses the right LEN and MaxLEN.
    ''' </summary>
    Private Sub LanreTec_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Startup code

        'Start server interface class
        serverint0 = New OvenCommServer()

        ' Both flags are forced off on every start and saved only later, when something else saves
        ' settings, so file logging and cyclic testing must be re-enabled each session.
        My.Settings.LogCOMToFile = False
        My.Settings.CyclicTestMode = False

        'Load options parameters
        ApplyOptionCode(My.Settings.OptionCode)

        ' DisplayTemps, called next, may clamp these values to the current limits without writing
        ' them back to settings.
        serverint0.NormTemp = My.Settings.NormTemp
        serverint0.HighTemp = My.Settings.HighTemp
        DisplayTemps()

        'Get list of available ports
        RefreshListCOMPorts()

        'Start serial port monitor
        Log.Attach(OvenSerialPort, ComLogList)

        'Set version number
        Dim CurAssemblyName As AssemblyName
        CurAssemblyName = System.Reflection.Assembly.GetExecutingAssembly().GetName()
        VersionText = CurAssemblyName.Version.ToString()
        DisplayedVersion = CurAssemblyName.Version.Major.ToString() & "." & CurAssemblyName.Version.Minor.ToString()

        ' Uses the combo box selection restored by RefreshListCOMPorts.
        If My.Settings.AutoconnectCOM Then
            ConnectOvenCOM()
        End If

        If My.Settings.ShowGraph Then 'Show tempgraph
            ' Places the graph window 30 pixels to the right of this form's right edge and 30
            ' pixels below its top.
            My.Forms.GraphForm.Location = New Point(Location.X + Size.Width + 30, Location.Y + 30)
            My.Forms.GraphForm.Show()
        End If

        'Connect column port
        ConnectColCOM()

        'Start server
        StartSrv()

        'Populate tilt page
        TiltSpeedBox.Text = My.Settings.TiltSpeed
        ' The tilt boxes are filled from settings and copied into the ...curr fields, so the first
        ' tilt or work command sends the saved values.
        ReturnTimeBox.Text = My.Settings.ReturnTime
        TiltPositionBox.Text = My.Settings.TiltPosition
        WorkPositionBox.Text = My.Settings.WorkPosition

        'Store original tilt parameters
        TiltSpeedcurr = TiltSpeedBox.Text
        ReturnTimecurr = ReturnTimeBox.Text
        TiltPositioncurr = TiltPositionBox.Text
        WorkPositioncurr = WorkPositionBox.Text

    End Sub
    ''' <summary>
    ''' Opens an HTTP remoting channel on port 1554 and publishes serverint0 under the URI
    ''' "serverint0", then wires the server's callbacks to this form. Any exception is written to
    ''' ConsoleList. Because the Subscribe calls sit inside the same Try, a failure before them
    ''' leaves no handlers attached.
    ''' </summary>
    Private Sub StartSrv()

        Try
            Dim svrprov As New BinaryServerFormatterSinkProvider()
            Dim clntprov As New BinaryClientFormatterSinkProvider()
            ' Adds ICOLib's ResponseClosingSinkProvider after the binary client formatter in the
            ' client sink chain.
            clntprov.Next = New ICOLib.ResponseClosingSinkProvider()
            Dim props As Hashtable = New Hashtable()

            svrprov.TypeFilterLevel = System.Runtime.Serialization.Formatters.TypeFilterLevel.Full

            props("port") = "1554"
            'Clients on this machine only: the server takes every call unauthenticated.
            props("bindTo") = "127.0.0.1"
            ' Channel name used for registration. The object URI is set separately by Marshal
            ' below.
            props("name") = "serverint0"

            Dim chan As HttpChannel = New HttpChannel(props, clntprov, svrprov)

            ChannelServices.RegisterChannel(chan, False)

            ' Marshal publishes the existing instance rather than a new one, so remote calls and
            ' this form share the same state.
            RemotingServices.Marshal(serverint0, "serverint0")

            ConsoleList.Items.Add("Server started")

            'These handlers let the server update the GUI
            serverint0.Subscribe(New OvenCommServer.TemperatureHandler(AddressOf TempHighChange))
            ' Handlers that touch controls (option code, connect, disconnect) switch to the UI
            ' thread through Invoke. The rest only set fields or pending flags, which
            ' PollTimer_Tick or UpdateDisplayQueue later act on.
            serverint0.Subscribe(New OvenCommServer.OptionCodeHandler(AddressOf SetOptionCodeInvoke))
            serverint0.Subscribe(New OvenCommServer.ConnectHandler(AddressOf ConnectOvenInvoke))
            serverint0.Subscribe(New OvenCommServer.DisconnectHandler(AddressOf DisconnectOvenInvoke))
            serverint0.Subscribe(New OvenCommServer.LockUiHandler(AddressOf LockUi))
            serverint0.Subscribe(New OvenCommServer.RegOnHandler(AddressOf StartRegulator))
            serverint0.Subscribe(New OvenCommServer.RegOffHandler(AddressOf StopRegulator))
            serverint0.Subscribe(New OvenCommServer.ColDataHandler(AddressOf ColDataChanged))
            serverint0.Subscribe(New OvenCommServer.UseDataHandler(AddressOf ColTagDataChanged))
            serverint0.Subscribe(New OvenCommServer.UseCountHandler(AddressOf ColTagCountChanged))
            serverint0.Subscribe(New OvenCommServer.TcTiltPosHandler(AddressOf SetTiltParameters))
            serverint0.Subscribe(New OvenCommServer.TcWorkPosHandler(AddressOf SetWorkParameters))
            serverint0.Subscribe(New OvenCommServer.TcSoundHandler(AddressOf SetTcSound))

        Catch ex As Exception
            ' On failure the application keeps running without the remote server, and the message
            ' is left in the console list.
            ConsoleList.Items.Add("Server error: " & ex.Message)
        End Try

    End Sub
#End Region


#Region "Communications"

    ''' <summary>
    ''' The arguments are not used. The flag makes PollTimer_Tick read the new values from
    ''' serverint0 and rewrite both temperature boxes on its next tick.
    ''' </summary>
    Private Sub TempHighChange(ByVal NormTemp As Double, ByVal HighTemp As Double)
        'Run when temperature changed from server
        UpdateTempDisplay = True
    End Sub
    ''' <summary>
    ''' Runs on the UI thread, through SetOptionCodeInvoke when called from the server. The code is
    ''' saved only after it has been applied, and the temperatures are re-clamped to the possibly
    ''' changed limits.
    ''' </summary>
    Private Sub SetOptionCode(ByVal code As String)
        'Enable options based on optional code
        ApplyOptionCode(code)

        My.Settings.OptionCode = code
        My.Settings.Save()

        DisplayTemps()
    End Sub
    Private Sub ConnectOven_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ConnectOvenButton.Click
        'Connect Oven COM port
        ConnectOvenCOM()
    End Sub
    Private Sub DisconnectOven_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DisconnectOvenButton.Click
        'Disconnect Oven COM port
        DisconnectOvenCOM()
    End Sub
    ''' <summary>
    ''' Invoke blocks the calling server thread until SetOptionCode has finished on the UI thread.
    ''' </summary>
    Private Sub SetOptionCodeInvoke(ByVal code As String)
        'Invokes
        Dim d As New StringInvoker(AddressOf SetOptionCode)
        Me.Invoke(d, New Object() {code})
    End Sub
    ''' <summary>
    ''' The StringInvoker binds to the ConnectOvenCOM overload that takes a port name, so the port
    ''' chosen by the server is used instead of the combo box. The refresh afterwards switches to
    ''' the UI thread by itself.
    ''' </summary>
    Private Sub ConnectOvenInvoke(ByVal port As String)
        'Invokes
        Dim d As New StringInvoker(AddressOf ConnectOvenCOM)
        Me.Invoke(d, New Object() {port})
        UpdateDisplayQueue()
    End Sub
    Private Sub DisconnectOvenInvoke()
        'Invokes
        Dim d As New VoidInvoker(AddressOf DisconnectOvenCOM)
        ' Invoke is synchronous, so the refresh after it already sees the closed port.
        Me.Invoke(d)
        UpdateDisplayQueue()
    End Sub
#End Region

#Region "Oven COM interface"

    ''' <summary>
    ''' Server-driven connect: it shows no message box and saves no settings, and it puts the opened
    ''' port name into the combo box. The Finally block sets the buttons and MonState from the
    ''' port's real state, whether or not opening succeeded.
    ''' </summary>
    Private Sub ConnectOvenCOM(ByVal ComPort As String)
        'Initialise COM Oven Port Connection
        Try
            OvenSerialPort.PortName = ComPort
            ' CRLF is set as the line terminator before the port is opened.
            OvenSerialPort.NewLine = vbCrLf

            'Open oven port
            OvenSerialPort.Open()

            'Set text to match
            cboCOMportOven.Text = ComPort

            Log.Append(PortSession.LogKind.Info, OvenSerialPort.PortName & " connected.")
        Catch ex As Exception
            'Oven port failed to open
            Log.Append(PortSession.LogKind.Failure, "Failed to connect to " & ComPort & ".")
        Finally
            ConnectOvenButton.Enabled = Not OvenSerialPort.IsOpen
            cboCOMportOven.Enabled = ConnectOvenButton.Enabled
            serverint0.MonState = OvenSerialPort.IsOpen
        End Try
    End Sub
    ''' <summary>
    ''' User-driven connect: "No selection" skips opening but is still saved. The setting and the
    ''' server's port name are updated only when opening succeeds or is skipped, because an
    ''' exception jumps straight to the Catch block.
    ''' </summary>
    Private Sub ConnectOvenCOM()
        'Initialise COM Oven Port Connection
        Try
            If cboCOMportOven.Text <> "No selection" Then
                OvenSerialPort.PortName = cboCOMportOven.Text
                OvenSerialPort.NewLine = vbCrLf

                'Open oven port
                OvenSerialPort.Open()
                Log.Append(PortSession.LogKind.Info, OvenSerialPort.PortName & " connected.")
            End If

            My.Settings.ComPort = cboCOMportOven.Text
            My.Settings.Save()
            serverint0.OvenComPort = cboCOMportOven.Text

        Catch ex As Exception
            'Oven port failed to open
            MessageBox.Show(ex.Message, "Start monitor", MessageBoxButtons.OK)
            Log.Append(PortSession.LogKind.Failure, "Failed to connect to " & cboCOMportOven.Text & ".")
            ' A failed open rescans, which reselects the previously saved port, not the one that
            ' just failed.
            RefreshListCOMPorts()
        Finally
            ConnectOvenButton.Enabled = Not OvenSerialPort.IsOpen
            cboCOMportOven.Enabled = ConnectOvenButton.Enabled
            serverint0.MonState = OvenSerialPort.IsOpen
        End Try

    End Sub
    ''' <summary>
    ''' Leaving the combo box saves only the "No selection" choice. A real port name is saved only
    ''' by a successful connect.
    ''' </summary>
    Private Sub COMportovensel(ByVal sender As Object, ByVal e As EventArgs) Handles cboCOMportOven.Leave
        If cboCOMportOven.Text = "No selection" Then
            My.Settings.ComPort = cboCOMportOven.Text
            My.Settings.Save()

            serverint0.OvenComPort = cboCOMportOven.Text
        End If
    End Sub
    ''' <summary>
    ''' Exceptions from Close are discarded. The Finally block still brings the buttons and MonState
    ''' back in line with IsOpen.
    ''' </summary>
    Private Sub DisconnectOvenCOM()
        'Disconnect port
        Try
            OvenSerialPort.Close()
            Log.Append(PortSession.LogKind.Info, OvenSerialPort.PortName & " disconnected.")
        Catch ex As Exception
            'Oven port failed to close
        Finally
            ConnectOvenButton.Enabled = Not OvenSerialPort.IsOpen
            cboCOMportOven.Enabled = ConnectOvenButton.Enabled
            serverint0.MonState = OvenSerialPort.IsOpen
        End Try
    End Sub
    ''' <summary>
    ''' Called by the server when its UI lock changes. UpdateDisplayQueue moves to the UI thread
    ''' itself when needed.
    ''' </summary>
    Private Sub LockUi()
        UpdateDisplayQueue()
    End Sub

#End Region

#Region "DisplayData"
    ''' <summary>
    ''' Main cycle, one pass per timer tick: poll the oven, parse the values, enforce the column
    ''' limits, apply pending regulator requests, track rise and fall, choose the setpoint mode, run
    ''' the countdown, count use time, send queued and tilt messages, refresh status and the server
    ''' log, then record a graph sample and publish it to the server.
    ''' </summary>
    Private Sub PollTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PollTimer.Tick

        'Decode and display incoming data
        If OvenSerialPort.IsOpen Then
            ' Poll returns True only when a complete set of values is available in Log.Table.
            ' Every data-dependent step below checks this flag.
            OvenAllDataReceived = Log.Poll()
        Else
            OvenAllDataReceived = False
        End If

        If OvenAllDataReceived Then
            'All data received

            'Parse data
            Dispd1 = CDbl(Log.Table.GetValue(100))
            Dispi1 = CDbl(Log.Table.GetValue(101))
            Display2 = CDbl(Log.Table.GetValue(102))
            mv1 = CDbl(Log.Table.GetValue(106))
            sp1 = CDbl(Log.Table.GetValue(150))
            sp2 = CDbl(Log.Table.GetValue(152))
            COTemp = CDbl(Log.Table.GetValue(0))
            COTimer = CInt(Log.Table.GetValue(13))
            mv2 = CDbl(Log.Table.GetValue(112))
            pv1 = CDbl(Log.Table.GetValue(113))
            CurrentCO = CDbl(Log.Table.GetValue(114))
            packet7Er = CDbl(Log.Table.GetValue(6))

            'Check oven temp limits
            If serverint0.RegulatorOn Then
                ' With the default limits, readings of 91, 92 and 93 log three warnings (count 1,
                ' 2, 3). A fourth consecutive out-of-range reading requests switch-off and latches
                ' the warning, which this same tick sends below. A single in-range reading resets
                ' the count.
                If Dispd1 > ColumnTempHighC Then
                    If WarnColTempTooHighCount < 3 Then
                        WarnColTempTooHighCount += 1
                        Log.Append(PortSession.LogKind.Warning, "Warning: column temperature too high")
                    Else
                        RegulatorOffRequest = True
                        WarnColTempTooHigh = True
                        Log.Append(PortSession.LogKind.Warning, "Column temperature too high to control")
                    End If
                ElseIf Dispd1 < ColumnTempLowC Then
                    If WarnColTempTooHighCount < 3 Then
                        WarnColTempTooHighCount += 1
                        Log.Append(PortSession.LogKind.Warning, "Warning: column temperature too low")
                    Else
                        RegulatorOffRequest = True
                        WarnColTempTooHigh = True
                        Log.Append(PortSession.LogKind.Warning, "Column temperature too low to control")
                    End If
                Else
                    ' Any reading within range restarts the three-warning allowance.
                    WarnColTempTooHighCount = 0
                End If
            Else
                WarnColTempTooHighCount = 0
            End If

            'Display temperature
            txtCurrTemp.Text = Format(Val(Dispd1), CStr(IIf(ExtendedMode And My.Settings.ExpertMode, "#.##", "#.#")))

            'Check if regulator is on
            serverint0.RegulatorOn = (COTimer And 128) <> 0

            ' RegulatorOn has just been refreshed from COTimer: for example 130 And 128 gives 128,
            ' meaning on, while 2 And 128 gives 0, meaning off. Requests made since the last
            ' complete poll are sent now; starting also restarts the countdown.
            If RegulatorOnRequest Then
                RegulatorOnRequest = False
                Log.Send("g64")
                temp6warningcount = 0
            End If

            If RegulatorOffRequest Then
                RegulatorOffRequest = False
                ' Switching off abandons any rise or fall still being timed.
                Log.Send("g2")
                PrintUpDown1 = False
                PrintUpDown2 = False
            End If

        Else
            ' When this text is shown, the parsed fields still hold old readings, so the rise and
            ' fall check and the graph sample below use the last good values.
            txtCurrTemp.Text = "Not communicating"
        End If

        'Set window name
        Me.Text = txtCurrTemp.Text & " - Control Oven Monitor " & DisplayedVersion

        'Display oven status
        If PrintUpDown1 Or PrintUpDown2 Then
            ' One count per tick. The label assumes that one tick is one second.
            TempCheckTime += 1
            TimeLabel.Text = "Checking temperature for " & CStr(TempCheckTime) & " s"
        Else
            TimeLabel.Text = "Temperature checked"
        End If

        ' A rise or fall ends when the measured value is within 0.5 of the oven setpoint. For
        ' example, COTemp 60 and Dispd1 59.6 differ by 0.4, so the time is written to the rise or
        ' fall label.
        If Math.Abs(COTemp - Dispd1) < 0.5 Then
            'Display completion of any rise/fall operation

            If PrintUpDown1 Then
                RiseTimeLabel.Text = "Target temp reached after " & CStr(TempCheckTime) & " s"
                PrintUpDown1 = False
            End If

            If PrintUpDown2 Then
                FallTimeLabel.Text = "Target temp reached after " & CStr(TempCheckTime) & " s"
                PrintUpDown2 = False
            End If

        End If

        ' Setpoint control, the countdown and use-time counting all run only on ticks that have
        ' fresh data while the regulator is on.
        If OvenAllDataReceived And serverint0.RegulatorOn Then
            Dim timechk As Boolean = False
            ' With TestCycleTime 10: ticks 1 to 5 give timechk False, ticks 6 to 10 give True, and
            ' tick 11 gives True and resets the counter to 0. Each cycle is therefore 11 ticks, 6
            ' of them forced high.
            If My.Settings.CyclicTestMode Then
                CycleCount += 1
                If CycleCount > My.Settings.TestCycleTime / 2 Then
                    timechk = True
                Else
                    timechk = False
                End If
                If CycleCount > My.Settings.TestCycleTime Then
                    CycleCount = 0
                End If
            Else
                ' Outside test mode the counter stays at zero, so a later switch into test mode
                ' starts from the low half.
                CycleCount = 0
            End If

            ' High mode is chosen when Display2 is positive or the test cycle is in its high half;
            ' otherwise normal mode applies.
            If Display2 > 0 Or timechk Then

                'HIGH TEMPERATURE MODE
                If Math.Abs(COTemp - serverint0.HighTemp) > 0.009 Then
                    ' A message is sent only while the oven setpoint differs from HighTemp by more
                    ' than 0.009, so once COTemp matches nothing more is sent. Each send adds one
                    ' use cycle and marks the tag data for syncing.
                    Log.Send("Sending temperature " & Str(serverint0.HighTemp) & vbCrLf)

                    temp6warningcount = 0
                    PrintUpDown1 = False
                    PrintUpDown2 = False
                    PendingData.UseCycles += 1UI
                    SyncPending = True

                    ' Rise timing starts only if the measured temperature is within 1 degree of
                    ' NormTemp, that is, when the rise begins from normal temperature.
                    If Math.Abs(Dispd1 - serverint0.NormTemp) < 1 Then
                        'At normal temp, temp rising
                        TempCheckTime = 0
                        PrintUpDown1 = True
                    End If
                End If

            ElseIf Math.Abs(COTemp - serverint0.NormTemp) > 0.009 Then
                'NORMAL TEMPERATURE MODE
                Log.Send("Sending temperature " & Str(serverint0.NormTemp) & vbCrLf)

                ' Normal mode mirrors high mode, but adds no use cycle.
                temp6warningcount = 0
                PrintUpDown1 = False
                PrintUpDown2 = False

                ' Fall timing starts only if the column is within 1 degree of HighTemp when the
                ' change begins.
                If Math.Abs(Dispd1 - serverint0.HighTemp) < 1 Then
                    'At high temp, temp falling
                    TempCheckTime = 0
                    PrintUpDown2 = True
                End If
            End If

            'Column temperature countdown
            If Math.Abs(mv1) > 68 Then
                ' While |mv1| stays above 68 the counter climbs to 5, and Str shows " 4", " 3", "
                ' 2", " 1", " 0" (Str puts a leading space before positive numbers), then
                ' "warning". Below 68 it resets to "at temp". Exactly 68 leaves both values
                ' unchanged.
                If temp6warningcount < 5 Then
                    temp6warningcount += 1
                    temp6warning = Str(5 - temp6warningcount)
                Else
                    temp6warning = "warning"
                End If
            ElseIf Math.Abs(mv1) < 68 Then
                temp6warningcount = 0
                temp6warning = "at temp"
            End If

            ' These messages are re-sent on every qualifying tick: the 100 message for as long as
            ' the countdown is finished and packet7Er is below 100, and the 70 message for as long
            ' as the countdown is unfinished and packet7Er is above 70.
            If temp6warningcount = 5 And packet7Er < 100 Then
                Log.Send("Set CO temp to " & Str(100.0) & vbCrLf)
            ElseIf temp6warningcount < 5 And packet7Er > 70 Then
                Log.Send("Set CO temp to " & Str(70.0) & vbCrLf)
            End If

            ' Use time is added in steps of 5, and only while data is complete and the regulator
            ' is on. SyncPending makes the next tag monitor write it.
            TimerUseParams += 1UI
            If TimerUseParams > 300 Then
                PendingData.UseMinutes += 5UI
                SyncPending = True
                TimerUseParams = 0
            End If

        End If

        If OvenAllDataReceived Then
            If CommandQueue.Count > 0 Then
                ' Only one queued message is sent per complete poll, so three entries take three
                ' such ticks.
                Dim msg As QueuedMessage = CommandQueue.Dequeue()
                Log.Send("received " & CStr(msg.Code) & " bytes from CO " & msg.Text & vbCrLf)
            End If

            If ResetPending Then
                ResetPending = False
                Log.Send("Cant Cool status changed")
            End If

            If ClearPending Then
                ClearPending = False
                Log.Send("Over temp status changed")
            End If

            ' InitPending starts as True, so the log session is initialised once, on the first
            ' complete poll. Other code may set it again.
            If InitPending Then
                InitPending = False
                Log.Initialize()
            End If
        End If

        ' The tilt messages need only an open port. Each pending flag is cleared before its
        ' messages are sent, so they go out once.
        If OvenSerialPort.IsOpen Then
            If TiltReadingPending Then
                TiltReadingPending = False
                ' The tilt command sends three messages and the work command sends two. Both
                ' include TiltSpeedcurr, so the speed last set by either path is reused.
                Log.Send("Set temp: " & TiltSpeedcurr & vbCrLf)
                Log.Send("Set turbo: " & ReturnTimecurr & vbCrLf)
                Log.Send("Set supply: " & TiltPositioncurr & vbCrLf)
            End If

            If WorkReadingPending Then
                WorkReadingPending = False
                Log.Send("Set temp: " & TiltSpeedcurr & vbCrLf)
                Log.Send("Set pump: " & WorkPositioncurr & vbCrLf)
            End If

            If UseReadingPending Then
                UseReadingPending = False
                Log.Send("Set temp pin value: " & TcSoundcurr & vbCrLf)
            End If
        End If

        'Display CO cool argument
        ComOutputBox.Text = Log.Terminator & "    " & temp6warning

        'Update display if required
        UpdateDisplayQueue()

        'Update server log display
        While ConsoleList.Items.Count > 18
            ' Trims the console to its newest 18 entries before this tick's server log lines are
            ' added, so it can briefly hold more than 18.
            ConsoleList.Items.RemoveAt(0)
        End While

        ' The server's log buffer is filled on other threads under ServerLogLock, so it is drained
        ' under the same lock. Entries whose numeric kind is below ServerLogLevel are dropped
        ' without being shown.
        SyncLock serverint0.ServerLogLock
            While serverint0.ServerLogBuffer.Count > 0
                Dim entry As Request = serverint0.ServerLogBuffer.Dequeue()
                If entry Is Nothing Then
                    ConsoleList.Items.Add("Invalid server log entry")
                ElseIf CInt(entry.Kind) >= My.Settings.ServerLogLevel Then
                    ConsoleList.Items.Add(CStr(CInt(entry.Kind)) & ":" & entry.Payload)
                End If
            End While
        End SyncLock

        'Display new min and max temperatures
        If UpdateTempDisplay Then
            ' Reads back the values the server changed. The flag is set by TempHighChange on the
            ' server's thread and cleared here on the UI thread.
            txtTempNorm.Text = Format(serverint0.NormTemp, "0.0")
            txtTempHigh.Text = Format(serverint0.HighTemp, "0.0")
            UpdateTempDisplay = False
        End If

        'Update temperature graph
        mscount += 1
        ' Every tick records a sample, even without data. The sample carries the receive flag and
        ' the last known readings, so the graph can tell stale points from fresh ones.
        Dim COData1 As COData = New COData(mscount, Now, OvenAllDataReceived, serverint0.RegulatorOn, COTemp, mv1, sp1, sp2, Dispd1,
                Dispi1, mv2, pv1, CurrentCO, CurrentData.TagMatchValue, CurrentData.SonationID, CurrentData.Version, CurrentData.PullDate,
                CurrentData.InnerDiam, CurrentData.OuterDiam, CurrentData.Length, CurrentData.BeadType, CurrentData.BeadSize, CurrentData.OperatorID,
                CurrentData.UserLbl, CurrentData.UserID, CurrentData.UseCount, CurrentData.UseMinutes, CurrentData.UseCycles)
        DataQueue.Enqueue(COData1)

        'Display queue length
        Dim lenqueue As Integer = DataQueue.Count

        'Get maximum displayable length of data queue
        Dim maxdata As Size = My.Forms.GraphForm.MaximumSize
        ' At most one sample is added per tick, so removing one keeps the queue at the graph
        ' form's maximum width. For example, with a width of 500, the 501st sample drops the
        ' oldest.
        If lenqueue > maxdata.Width Then
            DataQueue.Dequeue()
        End If
        My.Forms.GraphForm.DrawScrollingTrace()

        'Reset regulator values if not in expert mode
        If Not (ExtendedMode And My.Settings.ExpertMode) Then
            ' The regulator internals are cleared before the sample is handed to the server, so
            ' published data carries them only in expert mode with extended options.
            COData1.Main = 0
            COData1.Voltage = 0
            COData1.Current = 0
            COData1.PID_P = 0
            COData1.PID_I = 0
            COData1.PID_D = 0
        End If

        ' Uses the same lock object as ColTagTimer_Tick.
        SyncLock Me
            serverint0.OvenData = COData1
        End SyncLock

        ' The server sees this tick's sample before it is published.
        serverint0.PublishData()
    End Sub

    ''' <summary>
    ''' Can be called from server threads. InvokeRequired re-runs it on the UI thread, and the work
    ''' is then done there. It sets control availability from the server's UI lock and from the port
    ''' state, then builds the status text.
    ''' </summary>
    Private Sub UpdateDisplayQueue()

        'Update display if required

        If ConnectOvenButton.InvokeRequired Then

            Dim d As New RefreshInvoker(AddressOf UpdateDisplayQueue)

            Me.Invoke(d)
        Else

            ' A server-side lock disables every oven control, whatever the port state.
            If serverint0.UiLocked Then
                ConnectOvenButton.Enabled = False
                cboCOMportOven.Enabled = False
                DisconnectOvenButton.Enabled = False
                RegulatorButton.Enabled = False
                EditParametersMenu.Enabled = False
                UpdateParametersMenu.Enabled = False
            Else
                ConnectOvenButton.Enabled = Not OvenSerialPort.IsOpen
                cboCOMportOven.Enabled = Not OvenSerialPort.IsOpen
                DisconnectOvenButton.Enabled = OvenSerialPort.IsOpen
                ' Regulator and parameter controls stay unavailable until a complete data set has
                ' been received.
                RegulatorButton.Enabled = OvenAllDataReceived
                EditParametersMenu.Enabled = OvenAllDataReceived
                UpdateParametersMenu.Enabled = OvenAllDataReceived
            End If

            serverint0.MonState = OvenSerialPort.IsOpen

            If serverint0.UiLocked Then
                ConnectColumnButton.Enabled = False
                cboCOMportCol.Enabled = False
                DisconnectColumnButton.Enabled = False
                TagEditorMenu.Enabled = False
            Else
                ' Column controls follow colsp.IsOpen, so connect and disconnect are never enabled
                ' together.
                ConnectColumnButton.Enabled = Not colsp.IsOpen()
                cboCOMportCol.Enabled = Not colsp.IsOpen()
                DisconnectColumnButton.Enabled = colsp.IsOpen()
                TagEditorMenu.Enabled = colsp.IsOpen()
            End If

            txtTempNorm.Enabled = Not serverint0.UiLocked
            txtTempHigh.Enabled = Not serverint0.UiLocked
            RescanPortsButton.Enabled = Not serverint0.UiLocked

            TiltPositionBox.Enabled = Not serverint0.UiLocked
            WorkPositionBox.Enabled = Not serverint0.UiLocked
            TiltSpeedBox.Enabled = Not serverint0.UiLocked
            ReturnTimeBox.Enabled = Not serverint0.UiLocked

            TiltButton.Enabled = Not serverint0.UiLocked
            btnWork.Enabled = Not serverint0.UiLocked

            ' Status precedence: no open port gives "No connection"; an open port without complete
            ' data gives the cable warning; otherwise the status follows the regulator state,
            ' Display2 and the latched temperature warning.
            If OvenSerialPort.IsOpen Then

                If OvenAllDataReceived Then
                    ' For example, regulator on with Display2 at 1 shows the pink "ON. COOLING.."
                    ' status, and with Display2 at 0 shows green "ON. HOLDING TEMP..".
                    If serverint0.RegulatorOn Then
                        If Display2 > 0 Then
                            StatusLabel.Text = "ON. COOLING.."
                            StatusLabel.BackColor = System.Drawing.Color.HotPink
                            StatusLabel.ForeColor = System.Drawing.Color.Black
                        Else
                            StatusLabel.Text = "ON. HOLDING TEMP.."
                            StatusLabel.BackColor = System.Drawing.Color.LightGreen
                            StatusLabel.ForeColor = System.Drawing.Color.Black
                        End If
                        RegulatorButton.Text = "TURN OVEN OFF"
                    Else
                        ' While the regulator is off, the latched flag keeps the red warning until
                        ' a switch-on is requested.
                        If WarnColTempTooHigh Then
                            'Regulator stopped because column temperature out of range
                            StatusLabel.Text = "WARNING: CHECK COLUMN COOLING. Temp high warning!"
                            StatusLabel.BackColor = System.Drawing.Color.Red
                            StatusLabel.ForeColor = System.Drawing.Color.White
                        Else
                            StatusLabel.Text = "CYCLING TO TEMP.."
                            StatusLabel.BackColor = System.Drawing.Color.SkyBlue
                            StatusLabel.ForeColor = System.Drawing.Color.Black
                        End If
                        RegulatorButton.Text = "CHANGE STATUS"
                    End If

                    OvenStatusLabel.Text = "REGULATOR STARTED OK"
                Else
                    StatusLabel.Text = "CHECK SERIAL CABLE!"
                    StatusLabel.BackColor = System.Drawing.Color.Aqua
                    StatusLabel.ForeColor = System.Drawing.Color.Black

                    OvenStatusLabel.Text = "CHECK SERIAL CABLE"
                End If

                ' Only a change of status text is logged as a warning.
                If previousstatus <> StatusLabel.Text Then
                    Log.Append(PortSession.LogKind.Warning, StatusLabel.Text)
                    previousstatus = StatusLabel.Text
                End If

                ' The text depends only on the port's CTS line.
                TiltStatusLabel.Text = CStr(IIf(OvenSerialPort.CtsHolding, "HOLD", "NOT HOLDING"))
                ' CChar keeps the first character, so "HOLD" becomes 'H' and "NOT HOLDING" becomes
                ' 'N'.
                serverint0.TiltStatus = CChar(TiltStatusLabel.Text)
                ' A detail entry is written on every refresh; the warning below is written only
                ' when the text changes.
                Log.Append(PortSession.LogKind.Detail, TiltStatusLabel.Text)

                If previousstatus2 <> TiltStatusLabel.Text Then
                    Log.Append(PortSession.LogKind.Warning, TiltStatusLabel.Text)
                    previousstatus2 = TiltStatusLabel.Text
                End If

            Else
                'Oven not connected
                StatusLabel.Text = "No connection"
                ' The tilt status is not refreshed while the port is closed and keeps its last
                ' text.
                StatusLabel.BackColor = System.Drawing.Color.Silver
                StatusLabel.ForeColor = System.Drawing.Color.Black

                OvenStatusLabel.Text = "No connection"
            End If

        End If

    End Sub
#End Region

#Region "GUI controls"
    ''' <summary>
    ''' Returns the sum of the products of the character codes of input and key, taken position by
    ''' position. For example, input "AB" with key "CD" gives 65*67 + 66*68 = 8843. An input longer
    ''' than the key returns 0.
    ''' </summary>
    Private Function pascal(ByVal xInput As String, ByVal xKey As String) As Long
        'Generate check value for option code

        Dim temp As Long = 0
        If Len(xInput) > Len(xKey) Then
            temp = 0
        Else
            For i As Integer = 0 To Len(xInput) - 1
                temp = temp + Asc(xInput.Chars(i)) * Asc(xKey.Chars(i))
            Next
        End If
        Return temp
    End Function
    ''' <summary>
    ''' Maps the check value of the code to a set of temperature bounds, mode flags, menu visibility
    ''' and label text. Any value that matches no case falls back to the default bounds of 15 to 60
    ''' with all modes off. The graph is redrawn so it reflects the new bounds.
    ''' </summary>
    Friend Sub ApplyOptionCode(ByVal code As String)
        'Unlock options with code

        Select Case pascal(code, HelpPassword)
            Case 59448
                serverint0.LEN = 15
                serverint0.MaxLEN = 60
                ModeActive = True
                ExtendedMode = False
                EditParametersMenu.Visible = False
                BottomLineLabel.Text = ""

            Case 102493
                serverint0.LEN = 15
                serverint0.MaxLEN = 80
                ModeActive = True
                ExtendedMode = True
                EditParametersMenu.Visible = True
                BottomLineLabel.Text = "P2000"

            ' One of the two cases that also widens the column temperature limits used by
            ' PollTimer_Tick.
            Case 95083
                serverint0.LEN = -5
                serverint0.MaxLEN = 90
                ColumnTempLowC = -10
                ColumnTempHighC = 95
                ModeActive = True
                ExtendedMode = True
                EditParametersMenu.Visible = True
                BottomLineLabel.Text = "P2000"

            Case 94825
                serverint0.LEN = 15
                serverint0.MaxLEN = 80
                ExtendedMode = False
                ModeActive = False
                EditParametersMenu.Visible = False
                BottomLineLabel.Text = String.Empty

            Case 86767
                serverint0.LEN = 15
                serverint0.MaxLEN = 90
                ColumnTempHighC = 95
                ExtendedMode = False
                ModeActive = False
                EditParametersMenu.Visible = False
                BottomLineLabel.Text = "LEN release (hidden)"

            Case 93220
                serverint0.LEN = 0
                serverint0.MaxLEN = 80
                ColumnTempLowC = -10
                ColumnTempHighC = 95
                ExtendedMode = False
                ModeActive = False
                EditParametersMenu.Visible = False
                BottomLineLabel.Text = "LEN release 2012"

            ' An input longer than the key scores 0 and lands here, as does any unrecognised code.
            Case Else
                serverint0.LEN = 15
                serverint0.MaxLEN = 60
                ExtendedMode = False
                ModeActive = False
                EditParametersMenu.Visible = False
                BottomLineLabel.Text = String.Empty
        End Select

        ' Called with Nothing for both the sender and the event arguments.
        My.Forms.GraphForm.DrawGraph(Nothing, Nothing)
    End Sub

    'Protect temp limits from being exceeded
    Private Sub DisplayTemps()
        ' Forces NormTemp up to at least LEN and HighTemp down to at most MaxLEN. For example,
        ' with LEN 15 a NormTemp of 10 becomes 15. The clamped values are shown but not saved to
        ' settings.
        If serverint0.NormTemp < serverint0.LEN Then
            serverint0.NormTemp = serverint0.LEN
        End If
        If serverint0.HighTemp > serverint0.MaxLEN Then
            serverint0.HighTemp = serverint0.MaxLEN
        End If

        txtTempNorm.Text = Format(serverint0.NormTemp, "0.0")
        txtTempHigh.Text = Format(serverint0.HighTemp, "0.0")
    End Sub

#End Region

#Region "Form controls"
    ''' <summary>
    ''' Unsaved template changes and a running regulator each ask for confirmation, and Cancel keeps
    ''' the form open. Only after both are passed are the oven port closed, logging paused, the tag
    ''' monitor awaited, and the column port disconnected.
    ''' </summary>
    Private Sub LanreTec_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        'Query user if template changes have not been saved
        If serverint0.NumChanges > 0 AndAlso MessageBox.Show("There have been " & CStr(serverint0.NumChanges) & " column template changes. Check and save changes to a new file. Do you want to close the application?", "Save template file", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
            e.Cancel = True
            Exit Sub
        End If

        'Check if ok to close
        If serverint0.RegulatorOn AndAlso MessageBox.Show("Do you want to close the application?", "Save template file", MessageBoxButtons.OKCancel, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Cancel Then
            e.Cancel = True
            Exit Sub
        End If

        ' The oven port is closed before the column shutdown, so any poll tick that runs during
        ' the wait below finds it closed.
        OvenSerialPort.Close()

        'Stop logging
        Log.PauseLogging()

        'Wait for tag monitor
        If ColIdInstance IsNot Nothing Then
            ' DoEvents keeps messages and timers running while the monitor finishes, so other
            ' handlers can run inside this loop.
            Do While ColIdInstance.IsRunning()
                Application.DoEvents()
            Loop
        End If

        DisconnectColCOM()

    End Sub

    ''' <summary>
    ''' The button only queues a request. The command goes out on the next tick with complete data.
    ''' </summary>
    Private Sub RegulatorButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RegulatorButton.Click
        If serverint0.RegulatorOn Then
            RegulatorOffRequest = True
        Else
            RegulatorOnRequest = True
            ' Clearing the latch lets the status leave the red warning once the regulator is back
            ' on.
            WarnColTempTooHigh = False
        End If
    End Sub
    ''' <summary>
    ''' Called from the server thread. It sets a request only if the regulator is off, so a repeated
    ''' call does nothing.
    ''' </summary>
    Private Sub StartRegulator()
        'From server - switch regulator on
        If Not serverint0.RegulatorOn Then
            RegulatorOnRequest = True
            WarnColTempTooHigh = False
        End If
    End Sub
    Private Sub StopRegulator()
        'From server - switch regulator off
        If serverint0.RegulatorOn Then
            RegulatorOffRequest = True
        End If
    End Sub

    ''' <summary>
    ''' Enter commits the value and puts the caret at the end. Handled stops the key from reaching
    ''' the text box.
    ''' </summary>
    Private Sub txtTempNorm_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtTempNorm.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            SetNormTemp()
            txtTempNorm.Select(txtTempNorm.Text.Length, 0)
            e.Handled = True
        End If
    End Sub
    Private Sub txtTempNorm_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtTempNorm.Leave
        SetNormTemp()
    End Sub
    ''' <summary>
    ''' Any parse failure or value outside LEN to MaxLEN goes to the message box and refocuses the
    ''' box. For example, with bounds 15 to 60, "70" is rejected. The value is not checked against
    ''' HighTemp.
    ''' </summary>
    Private Sub SetNormTemp()
        Try
            Dim temp As Double = CDbl(txtTempNorm.Text)
            If temp < serverint0.LEN Or temp > serverint0.MaxLEN Then
                Throw New Exception()
            End If
            ' The value is normalised to one decimal and saved to settings at once.
            txtTempNorm.Text = Format(temp, "0.0")
            serverint0.NormTemp = temp
            My.Settings.NormTemp = serverint0.NormTemp
            My.Settings.Save()
        Catch ex As Exception
            MessageBox.Show("Enter a temperature between " & CStr(serverint0.LEN) & " and " & CStr(serverint0.MaxLEN) & " degrees C", "Temperature", MessageBoxButtons.OK)
            txtTempNorm.Focus()
            txtTempNorm.SelectAll()
        End Try
    End Sub
    Private Sub txtTempHigh_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles txtTempHigh.KeyPress
        If e.KeyChar = ControlChars.Cr Then
            SetHighTemp()
            txtTempHigh.Select(txtTempHigh.Text.Length, 0)
            e.Handled = True
        End If
    End Sub
    Private Sub txtTempHigh_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles txtTempHigh.Leave
        SetHighTemp()
    End Sub
    ''' <summary>
    ''' Also rejects a value below NormTemp. For example, with NormTemp 40, "35" is rejected even
    ''' though it lies within the bounds.
    ''' </summary>
    Private Sub SetHighTemp()
        Try
            Dim temp As Double = CDbl(txtTempHigh.Text)
            If temp < serverint0.LEN Or temp > serverint0.MaxLEN Or temp - serverint0.NormTemp < 0 Then
                Throw New Exception()
            End If
            txtTempHigh.Text = Format(temp, "0.0")
            serverint0.HighTemp = temp
            My.Settings.HighTemp = serverint0.HighTemp
            My.Settings.Save()
        Catch ex As Exception
            MessageBox.Show("Enter a temperature between " & CStr(serverint0.LEN) & " and " & CStr(serverint0.MaxLEN) & " degrees C", "Temperature", MessageBoxButtons.OK)
            txtTempHigh.Focus()
            txtTempHigh.SelectAll()
        End Try
    End Sub

#End Region

#Region "Menu controls"

    Private Sub ShowGraphMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowGraphMenu.Click
        'Show tempgraph
        My.Forms.GraphForm.Location = New Point(Location.X + Size.Width + 30, Location.Y + 30)
        My.Forms.GraphForm.Show()
    End Sub

    ''' <summary>
    ''' ShowDialog blocks until the options form closes. The temperatures are then re-clamped, and
    ''' file logging follows the saved setting.
    ''' </summary>
    Private Sub SettingsMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsMenu.Click
        'Open settings modally
        My.Forms.OptionsForm.ShowDialog()

        DisplayTemps()

        'Resume/pause logging according to final setting
        If My.Settings.LogCOMToFile Then
            Log.ResumeLogging()
        Else
            Log.PauseLogging()
        End If

    End Sub
    Private Sub TagEditorMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TagEditorMenu.Click
        My.Forms.dlgTagEditor.ShowDialog()
    End Sub
    Private Sub EditParametersMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditParametersMenu.Click
        My.Forms.ParameterForm.Show()
    End Sub
    Private Sub UpdateParametersMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateParametersMenu.Click
        Dim myStream As Stream = Nothing
        Dim openFileDialog1 As New OpenFileDialog()

        openFileDialog1.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        openFileDialog1.Filter = "txt files (*.txt)|*.txt|All files (*.*)|*.*"
        ' Index 2 selects the "All files" filter by default.
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True

        If openFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Try
                myStream = openFileDialog1.OpenFile()
                If myStream IsNot Nothing Then
                    Dim reader As New StreamReader(myStream)
                    Do
                        reader.ReadLine()
                    Loop While reader.Peek() >= 0
                    reader.Close()
                End If
            Catch Ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " & Ex.Message)
            Finally
                If myStream IsNot Nothing Then
                    myStream.Close()
                End If
            End Try
        End If
    End Sub
    Private Sub AboutMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutMenu.Click
        My.Forms.AboutDialog.ShowDialog()
    End Sub
#End Region

#Region "Column COM interface"
    Private Sub ConnectColumn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ConnectColumnButton.Click
        ConnectColCOM()
    End Sub
    ''' <summary>
    ''' Any message from colsp is shown in ColumnStatusLabel. The port choice is saved unless an
    ''' exception occurs, even when ConnectComPort returns False.
    ''' </summary>
    Private Sub ConnectColCOM()
        Dim rststr As String = Nothing

        Try
            If cboCOMportCol.Text <> "No selection" AndAlso colsp.ConnectComPort(cboCOMportCol.Text, rststr) Then
                rststr = rststr & "Connected to column port" & Environment.NewLine
            End If

            My.Settings.ComPortCol = cboCOMportCol.Text
            My.Settings.Save()
            serverint0.ColComPort = cboCOMportCol.Text
        Catch except As Exception
            rststr = rststr & except.Message & Environment.NewLine
        Finally
            ' Runs in Finally, so the buttons reflect the column port state after success or
            ' failure.
            UpdateDisplayQueue()
            ColumnStatusLabel.Text = rststr
        End Try
    End Sub
    Private Sub DisconnectColumn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DisconnectColumnButton.Click
        DisconnectColCOM()
    End Sub
    ''' <summary>
    ''' Also called from FormClosing. Exceptions are shown as text rather than raised.
    ''' </summary>
    Private Sub DisconnectColCOM()
        Dim rststr As String = Nothing

        Try
            rststr = Nothing
            colsp.DisconnectComPort(rststr)
        Catch except As Exception
            rststr = rststr & except.Message & Environment.NewLine
        Finally
            UpdateDisplayQueue()
            ColumnStatusLabel.Text = rststr
        End Try
    End Sub
    ''' <summary>
    ''' As with the oven port, only "No selection" is saved when the box loses focus.
    ''' </summary>
    Private Sub comportcolsel(ByVal sender As Object, ByVal e As EventArgs) Handles cboCOMportCol.Leave
        If cboCOMportCol.Text = "No selection" Then
            My.Settings.ComPortCol = cboCOMportCol.Text
            My.Settings.Save()

            serverint0.ColComPort = cboCOMportCol.Text
        End If
    End Sub
    ''' <summary>
    ''' Raised by the tag monitor. Invoke moves the update onto the UI thread with the success flag
    ''' and the new state.
    ''' </summary>
    Private Sub ColTagChanged(ByVal sender As Object, ByVal e As TagEventArgs)
        'Invokes
        Dim d As New TagStateInvoker(AddressOf NotifyColState)
        Me.Invoke(d, New Object() {e.Succeeded(), e.GetState()})
    End Sub

    ''' <summary>
    ''' Restarts StatusTimer and clears ColIdRestarted, so the next status tick creates and starts a
    ''' new monitor. A tag in range fills the form and the tag editor from CurrentData; any other
    ''' state blanks them.
    ''' </summary>
    Private Sub NotifyColState(ByVal Success As Boolean, ByVal State As TagMonitor.TagState)
        'Callback triggered by state change - show tag information

        StatusTimer.Start()

        ' Stored so the next TagMonitor starts from this state.
        ColNowInRangeStatus = State

        If ColNowInRangeStatus = TagMonitor.TagState.tag_in_range Then
            'Tag in range
            colsp.SetDataAvailable(True)

            LedRadioButton.Checked = True

            PullDateBox.Text = CurrentData.PullDate
            InnerDiam.Text = CStr(CurrentData.InnerDiam)
            ' The outer diameter is shown divided by 1000; for example, 1588 is shown as 1.588.
            OuterDiameterBox.Text = CStr(CurrentData.OuterDiam / 1000)
            LengthBox.Text = CStr(CurrentData.Length)
            BeadTypeBox.Text = CurrentData.BeadType
            BeadSizeBox.Text = CStr(CurrentData.BeadSize)
            OperatorIdBox.Text = CurrentData.OperatorID
            UserLabelBox.Text = CurrentData.UserLbl
            UserIdBox.Text = CStr(CurrentData.UserID)
            UseCountBox.Text = CStr(CurrentData.UseCount)
            UseMinutesBox.Text = CStr(CurrentData.UseMinutes)
            UseCyclesBox.Text = CStr(CurrentData.UseCycles)

            Dim bdsz As String

            ' For example, bead type "C18" with size 5 gives "C18 5 micron", and an empty type
            ' gives "5 micron".
            bdsz = CStr(IIf(CurrentData.BeadType.Length > 0, CurrentData.BeadType & " ", String.Empty))

            'Display column information
            ColumnMainStatusLabel.Text = "Length " & CStr(CurrentData.Length) & " cm " & CStr(CurrentData.InnerDiam) & " mm ID " & bdsz & CStr(CurrentData.BeadSize) & " micron"

            'Display data for column use
            ColumnDataStatusLabel.Text = Format(CurrentData.TagMatchValue, "dd/MM/yyyy") & "/" & CStr(CurrentData.SonationID) & "/" & CStr(CurrentData.Version) & "/" & Format(CurrentData.Checksum, "dd/MM/yyyy")
            ' In expert mode with extended options the raw use-timer count is appended for
            ' checking.
            If ExtendedMode And My.Settings.ExpertMode Then
                ColumnDataStatusLabel.Text = ColumnDataStatusLabel.Text & "/" & CStr(TimerUseParams)
            End If

            'Update data on tag dialog
            With My.Forms.dlgTagEditor
                ' The tag editor is filled with the same values as the main form, whether or not
                ' it is open.
                .UniqueBox.Text = Format(CurrentData.TagMatchValue, "dd/MM/yyyy")
                .ZaldadorIdBox.Text = CStr(CurrentData.SonationID)
                .DataVersionBox.Text = CStr(CurrentData.Version)
                .ChecksumBox.Text = Format(CurrentData.Checksum, "dd/MM/yyyy")
                .PullDateBox.Text = CurrentData.PullDate
                .InnerDiamBox.Text = CStr(CurrentData.InnerDiam)
                .OuterDiamBox.Text = CStr(CurrentData.OuterDiam / 1000)
                .LengthBox.Text = CStr(CurrentData.Length)
                .BeadTypeBox.Text = CurrentData.BeadType
                .BeadSizeBox.Text = CStr(CurrentData.BeadSize)
                .OperatorIdBox.Text = CurrentData.OperatorID
                .UserLabelBox.Text = CurrentData.UserLbl
                .UserIdBox.Text = CStr(CurrentData.UserID)
                .UseCountBox.Text = CStr(CurrentData.UseCount)
                .UseMinutesBox.Text = CStr(CurrentData.UseMinutes)
                .UseCyclesBox.Text = CStr(CurrentData.UseCycles)
            End With

        Else
            'Tag error or other problem
            colsp.SetDataAvailable(False)

            LedRadioButton.Checked = False

            PullDateBox.Text = String.Empty
            InnerDiam.Text = String.Empty
            OuterDiameterBox.Text = String.Empty
            LengthBox.Text = String.Empty
            BeadTypeBox.Text = String.Empty
            BeadSizeBox.Text = String.Empty
            OperatorIdBox.Text = String.Empty
            UserLabelBox.Text = String.Empty
            UserIdBox.Text = String.Empty
            UseCountBox.Text = String.Empty
            UseMinutesBox.Text = String.Empty
            UseCyclesBox.Text = String.Empty

            ColumnMainStatusLabel.Text = "Column data error"
            ColumnDataStatusLabel.Text = "Column data error"

            With My.Forms.dlgTagEditor
                .UniqueBox.Text = String.Empty
                .ZaldadorIdBox.Text = String.Empty
                .DataVersionBox.Text = String.Empty
                .ChecksumBox.Text = String.Empty
                .PullDateBox.Text = String.Empty
                .InnerDiamBox.Text = String.Empty
                .OuterDiamBox.Text = String.Empty
                .LengthBox.Text = String.Empty
                .BeadTypeBox.Text = String.Empty
                .BeadSizeBox.Text = String.Empty
                .OperatorIdBox.Text = String.Empty
                .UserLabelBox.Text = String.Empty
                .UserIdBox.Text = String.Empty
                .UseCountBox.Text = String.Empty
                .UseMinutesBox.Text = String.Empty
                .UseCyclesBox.Text = String.Empty
            End With

        End If

        'Allow restart
        ColIdRestarted = False

    End Sub
    ''' <summary>
    ''' After the first tick the interval is 2 seconds. While the column port is open, each tick
    ''' builds a monitor from the current data and flags. The flags are cleared under the lock, so
    ''' each change is passed to exactly one monitor.
    ''' </summary>
    Private Sub ColTagTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusTimer.Tick
        'Monitor data from RFID

        StatusTimer.Interval = 2000

        If colsp.IsOpen() Then

            SyncLock Me
                ColIdInstance = New TagMonitor(colsp, CurrentData, PendingData, ColNowInRangeStatus, DataChanged, SyncPending)
                DataChanged = False
                SyncPending = False
            End SyncLock

            'Callback with tag status and information
            ColIdInstance.AddTagChanged(New TagMonitor.TagChangedHandler(AddressOf ColTagChanged))

            ' Starts a read only when none is running. The timer stays stopped until
            ' NotifyColState reports the result.
            If Not ColIdRestarted Then
                ColIdRestarted = True
                StatusTimer.Stop()

                ' Before the read starts, data availability and the LED are set True if the last
                ' state was no_tag and False for any other state.
                If ColNowInRangeStatus = TagMonitor.TagState.no_tag Then
                    colsp.SetDataAvailable(True)
                    LedRadioButton.Checked = True
                Else
                    colsp.SetDataAvailable(False)
                    LedRadioButton.Checked = False
                End If

                'Start read from tag
                ColIdInstance.Start()
                ColumnDataStatusLabel.Text = "Reading column tag..."
            End If
        End If

    End Sub
    ''' <summary>
    ''' Called on the server's thread. Changes are accepted only for the tag currently held in
    ''' PendingData; others are logged through the server. DataChanged passes the update to the next
    ''' monitor.
    ''' </summary>
    Private Sub ColDataChanged(ByVal Line As UInteger, ByVal colCOColData As COColData)
        'Actions for column data change

        If Line = PendingData.TagMatchValue Then
            'Write new data
            PendingData.PullDate = colCOColData.PullDate
            PendingData.InnerDiam = colCOColData.InnerDiam
            PendingData.OuterDiam = colCOColData.OuterDiam
            PendingData.Length = colCOColData.Length
            PendingData.BeadType = colCOColData.BeadType
            PendingData.BeadSize = colCOColData.BeadSize
            PendingData.OperatorID = colCOColData.OperatorID
            PendingData.UserLbl = colCOColData.UserLbl
            PendingData.UserID = colCOColData.UserID

            DataChanged = True
        Else
            'Obsolete key
            serverint0.AddRequest(New Request(Request.CommandKind.Log, "Obsolete key in columndata change"))
        End If

    End Sub
    ''' <summary>
    ''' Same tag check as ColDataChanged. It replaces all three use counters and marks them for
    ''' syncing.
    ''' </summary>
    Private Sub ColTagDataChanged(ByVal Line As UInteger, ByVal colusedata As COUseData)
        'Actions for column use change

        If Line = PendingData.TagMatchValue Then
            'Write new data
            PendingData.UseCount = colusedata.Count
            PendingData.UseMinutes = colusedata.Minutes
            PendingData.UseCycles = colusedata.Cycles

            SyncPending = True
        Else
            'Obsolete key
            serverint0.AddRequest(New Request(Request.CommandKind.Log, "Obsolete key in coltagdata change"))
        End If

    End Sub
    ''' <summary>
    ''' Updates only the use count, with the same tag check.
    ''' </summary>
    Private Sub ColTagCountChanged(ByVal Line As UInteger, ByVal count As UInteger)
        'Tag reusage count change only
        If Line = PendingData.TagMatchValue Then
            PendingData.UseCount = count
            SyncPending = True
        Else
            'Obsolete key
            serverint0.AddRequest(New Request(Request.CommandKind.Log, "Obsolete key in coltagcount change"))
        End If

    End Sub
#End Region

#Region "Tilt code"
    ''' <summary>
    ''' A zero position or speed keeps the current value. The return time is always replaced, even
    ''' with zero. PollTimer_Tick sends the values once the port is open.
    ''' </summary>
    Private Sub SetTiltParameters(ByVal tiltPosition As UInteger, ByVal tiltSpeed As UInteger, ByVal returnTime As UInteger)
        If tiltPosition <> 0 Then
            TiltPositioncurr = CStr(tiltPosition)
        End If

        If tiltSpeed <> 0 Then
            TiltSpeedcurr = CStr(tiltSpeed)
        End If

        ReturnTimecurr = CStr(returnTime)
        TiltReadingPending = True
    End Sub
    ''' <summary>
    ''' As with tilt, zero keeps the current position and speed.
    ''' </summary>
    Private Sub SetWorkParameters(ByVal workPosition As UInteger, ByVal tiltSpeed As UInteger)
        If workPosition <> 0 Then
            WorkPositioncurr = CStr(workPosition)
        End If

        If tiltSpeed <> 0 Then
            TiltSpeedcurr = CStr(tiltSpeed)
        End If

        WorkReadingPending = True
    End Sub
    ''' <summary>
    ''' Any value, including zero, is sent on the next tick while the port is open.
    ''' </summary>
    Private Sub SetTcSound(ByVal sound As UInteger)
        TcSoundcurr = CStr(sound)
        UseReadingPending = True
    End Sub

    ''' <summary>
    ''' The box text is copied unchecked and sent as it is by PollTimer_Tick.
    ''' </summary>
    Private Sub TiltButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TiltButton.Click
        TiltSpeedcurr = TiltSpeedBox.Text
        ReturnTimecurr = ReturnTimeBox.Text
        TiltPositioncurr = TiltPositionBox.Text
        TiltReadingPending = True
    End Sub

    Private Sub btnWork_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnWork.Click
        TiltSpeedcurr = TiltSpeedBox.Text
        WorkPositioncurr = WorkPositionBox.Text
        WorkReadingPending = True
    End Sub

    ''' <summary>
    ''' Leaving a tilt box only saves its text for the next start. The values to be sent change only
    ''' when a button is pressed.
    ''' </summary>
    Private Sub TiltPositionLeave(ByVal sender As Object, ByVal e As EventArgs) Handles TiltPositionBox.Leave
        My.Settings.TiltPosition = TiltPositionBox.Text
        My.Settings.Save()
    End Sub

    Private Sub WorkPositionLeave(ByVal sender As Object, ByVal e As EventArgs) Handles WorkPositionBox.Leave
        My.Settings.WorkPosition = WorkPositionBox.Text
        My.Settings.Save()
    End Sub

    Private Sub TiltSpeedLeave(ByVal sender As Object, ByVal e As EventArgs) Handles TiltSpeedBox.Leave
        My.Settings.TiltSpeed = TiltSpeedBox.Text
        My.Settings.Save()
    End Sub

    Private Sub ReturnTimeLeave(ByVal sender As Object, ByVal e As EventArgs) Handles ReturnTimeBox.Leave
        My.Settings.ReturnTime = ReturnTimeBox.Text
        My.Settings.Save()
    End Sub
#End Region

    ''' <summary>
    ''' The tag line formats TagMatchValue with the same date pattern as the status label.
    ''' </summary>
    Private Sub CopyCurrentDetails(ByVal sender As Object, ByVal e As EventArgs) Handles CopyButton.Click
        Clipboard.SetDataObject("Col pull date: " & PullDateBox.Text _
                                & Environment.NewLine & "Inner diam mm: " & InnerDiam.Text _
                                & Environment.NewLine & "Outer diam mm: " & OuterDiameterBox.Text _
                                & Environment.NewLine & "length cm: " & LengthBox.Text _
                                & Environment.NewLine & "Bead type: " & BeadTypeBox.Text _
                                & Environment.NewLine & "Bead size: " & BeadSizeBox.Text _
                                & Environment.NewLine & "Operator ID: " & OperatorIdBox.Text _
                                & Environment.NewLine & "userlabel: " & UserLabelBox.Text _
                                & Environment.NewLine & "userid: " & UserIdBox.Text _
                                & Environment.NewLine & "Use count: " & UseCountBox.Text _
                                & Environment.NewLine & "Use minutes: " & UseMinutesBox.Text _
                                & Environment.NewLine & "Use cycles: " & UseCyclesBox.Text _
                                & Environment.NewLine & "Tag data:  " & Format(CurrentData.TagMatchValue, "dd/MM/yyyy") & "/" & CStr(CurrentData.SonationID) _
                                & Environment.NewLine & "Tag version: " & CStr(CurrentData.Version) _
                                & Environment.NewLine)

    End Sub

    'Delegate declarations
    Private Delegate Sub StringInvoker(ByVal value As String)
    ''' <summary>
    ''' Delegates that let the handlers and refresh methods be run on the UI thread through Invoke.
    ''' </summary>
    Private Delegate Sub VoidInvoker()
    ''' <summary>
    ''' One entry in CommandQueue. Code and Text are formatted into the message PollTimer_Tick
    ''' sends.
    ''' </summary>
    Friend Structure QueuedMessage
        Friend Code As Integer
        Friend Text As String
    End Structure
    Private Delegate Sub TagStateInvoker(ByVal success As Boolean, ByVal state As TagMonitor.TagState)
    Private Delegate Sub RefreshInvoker()
End Class
