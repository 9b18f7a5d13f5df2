' A Windows Forms test client that reaches an oven server through .NET Remoting via the ICOServer
' interface, takes pushed measurement data through a callback, and offers buttons that call server
' methods and log the results in a list box. Form1_Load configures remoting, gets the proxy from
' the URL in the app settings and creates the callback delegate once, then lists the registered
' service types and channels. Pushes arrive in OnNewData off the UI thread, are stored in mData
' and shown by SetConsole through Invoke. Timer1 polls regulator and tilt state after movement or
' regulator commands.
Imports System.Reflection
Imports System.Runtime.Remoting
Imports System.Runtime.Remoting.Channels
Imports System.Configuration
Imports ICOLib

Public Class MainForm
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Remoting proxy set once in Form1_Load and used by every handler afterwards.
    ''' </summary>
    Dim Server As ICOServer
    ''' <summary>
    ''' Created once, so the same delegate instance is checked, added and removed on the server
    ''' event.
    ''' </summary>
    Dim MyCallBack As NewDataCallbackDel
    ''' <summary>
    ''' Latest push from the server, written on the callback thread and read on the UI thread;
    ''' Nothing until the first push arrives.
    ''' </summary>
    Dim mData As COData
    ''' <summary>
    ''' Counts SetConsole calls, so with the callback registered twice each push raises it by two.
    ''' </summary>
    Dim Count As Integer = 0

	Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Try
            ' Read configuration
            RemotingConfiguration.Configure("COClient.exe.config", False)
            ' RemotingServices.Connect builds a proxy without contacting the server, so an
            ' unreachable server usually shows up only at the first remote call, such as
            ' CommPortOven below.
            Server = DirectCast(RemotingServices.Connect(GetType(ICOServer), _
                                                         ConfigurationManager.AppSettings("COServerURL")), ICOServer)
            If Server Is Nothing Then
                MsgBox("Server not running")
            End If
            ' Register callback and data class
            MyCallBack = COEventProxy.Create(AddressOf OnNewData, "COClient " & CInt(Me.Handle))

            ' Reached only if configuration, connect and callback creation all succeeded;
            ' otherwise the catch logs the error and the diagnostic listing below still runs.
            lstConsole.Items.Add("Connected")
        Catch ex As Exception
            lstConsole.Items.Add("Fehler: " & ex.Message)
        End Try

		' Shows what the config file registered, so a wrong URL or channel setup can be seen in
		' the console.
		lstConsole.Items.Add("Well known service types:")
		For Each HTService As WellKnownServiceTypeEntry _
		In RemotingConfiguration.GetRegisteredWellKnownServiceTypes()
			lstConsole.Items.Add(String.Format("Service: {0}", HTService))
			lstConsole.Items.Add(HTService.ObjectUri)
		Next
		lstConsole.Items.Add("------------------------------------------------------")
		lstConsole.Items.Add("Registered Channels:")
		For Each Channel As IChannel In ChannelServices.RegisteredChannels
			lstConsole.Items.Add(String.Format("Channel='{0}'; Priority='{1}'",
			Channel.ChannelName, Channel.ChannelPriority))
		Next
        lstConsole.Items.Add("------------------------------------------------------")
        ' Shows which copy of ICOLib this client loaded.
        lstConsole.Items.Add(String.Format("Assembly.CodeBase: {0}", _
                                               GetType(ICOServer).Assembly.CodeBase))
        lstConsole.Items.Add(String.Format("Assembly.Location: {0}", _
                                               GetType(ICOServer).Assembly.Location))
        lstConsole.Items.Add(String.Format("FullName: {0}", _
                                               GetType(ICOServer).FullName))
        lstConsole.Items.Add("")
        ' The list box is always non-empty here, so the scroll target is a valid index.
        EnsureVisible()

        ' First real remote call; a missing server is logged here instead of stopping the form.
        Try
            tbCOMPort.Text = Server.CommPortOven
        Catch ex As Exception
            lstConsole.Items.Add("Fehler: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Registers the callback only when CheckCallback reports it absent, then reads status; each
    ''' property read is a separate remote call.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' add callback to instance callback, skip, if already there (last added everytime)
            If Not Server.CheckCallback(MyCallBack) Then
                AddHandler Server.NewDataCallback, MyCallBack
                ' Calls CheckCallback again to confirm that the server now holds the delegate.
                lstConsole.Items.Add("Handler added, Callback " & IIf(Server.CheckCallback(MyCallBack), "set", "not set"))
            End If
            lstConsole.Items.Add("Connection " & _
                                 IIf(Server.Connected = True, "up", "down") & _
                                 ", Regulator " & IIf(Server.RegOnState = True, "on", "off"))
            lstConsole.Items.Add("NormTemp = " & Server.NormTemp & "°C, HighTemp = " & _
                                 Server.HighTemp & "°C")
            lstConsole.Items.Add("Setpoint = " & Server.Data.Setpoint & "°C")
        Catch ex As Exception
            lstConsole.Items.Add(ex.Message)
        Finally
            Cursor.Current = Cursors.Default
            EnsureVisible()
        End Try
    End Sub

    ''' <summary>
    ''' Adds the delegate without checking, so after one click each push calls OnNewData twice.
    ''' </summary>
    Private Sub btnAddExtra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddExtra.Click
        Try
            Cursor.Current = Cursors.WaitCursor
            ' add callback again, event will be called twice
            AddHandler Server.NewDataCallback, MyCallBack
            lstConsole.Items.Add("extra handler added")
        Catch ex As Exception
            lstConsole.Items.Add(ex.Message)
        Finally
            Cursor.Current = Cursors.Default
            EnsureVisible()
        End Try
    End Sub

    ''' <summary>
    ''' Invoke blocks until SetConsole has run on the UI thread; an ObjectDisposedException from a
    ''' closed form ends here silently instead of reaching the caller.
    ''' </summary>
    Private Sub OnNewData(Data As COData)
        Try
            mData = Data ' copy data
            Dim d As New SetConsoleCallback(AddressOf SetConsole)
            ' use synchronous call to keep original memory of data
            Me.Invoke(d, Nothing)
		Catch ex As ObjectDisposedException

		End Try
	End Sub

    ''' <summary>
    ''' Scrolls to the last item unless the user is reading the list box, so browsing older lines is
    ''' not interrupted.
    ''' </summary>
    Private Sub EnsureVisible()
        If Not lstConsole.Focused Then ' only, if listbox is not focused
            lstConsole.TopIndex = lstConsole.Items.Count - 1
        End If
    End Sub

    Public Delegate Sub SetConsoleCallback()
    ''' <summary>
    ''' Runs on the UI thread only, via Invoke from OnNewData; the Valid flag selects a short error
    ''' line or the full temperature line.
    ''' </summary>
    Private Sub SetConsole()
        Try
            Count += 1
            ' Data recived
            If Not mData.Valid Then
                ' On Error
                lstConsole.Items.Add(Count & ", ID: " & mData.ID & _
                                        ", Time: " & mData.TimeStamp & ", no valid data.")
            Else
                ' "00.0 °C" pads to two integer digits and one decimal, e.g. 7.5 gives "07.5 °C"
                ' and 123.4 gives "123.4 °C".
                lstConsole.Items.Add(Count & ", ID: " & mData.ID & _
                                        ", Time: " & mData.TimeStamp & _
                                        ", RegOn: " & mData.RegOn & _
                                        ", Setpoint: " & Format(mData.Setpoint, "00.0 °C") & _
                                        ", Oven: " & Format(mData.T1_Oven, "00.0 °C") & _
                                        ", Heatsink: " & Format(mData.T2_Heatsink, "00.0 °C"))
            End If

            ' pr copy of column to the console
            If mData.ColUnique <> 0 And mData.ColDataVersion = 1 Then
                ' Column data version 1
                lstConsole.Items.Add("Column: " & Format(mData.ColUnique, "X") & "-" & mData.ColSonationID & _
                                        ": l=" & mData.Col.Length & " mm; " & _
                                        "iØ=" & mData.Col.InnerDiam & "µm; " & _
                                        "Bead: " & mData.Col.BeadType & ", " & mData.Col.BeadSize & " µm ")
            End If

            ' The column line above appears only for a nonzero ColUnique with version 1, in hex
            ' (255 gives "FF"); these labels are set on every push, valid or not.
            lblUseCount.Text = mData.Use.Count
            lblUserID.Text = mData.Col.UserID
        Catch ex As Exception
            lstConsole.Items.Add(String.Format("Fehler: {0}", ex.Message))
        Finally
            EnsureVisible()
        End Try
    End Sub

    ''' <summary>
    ''' Unregisters the callback so the server stops calling into the closed form; errors go to the
    ''' list box of the closing form.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As Object,
                                 ByVal e As FormClosedEventArgs) _
                                 Handles Me.FormClosed
        Try
			Cursor.Current = Cursors.WaitCursor
			' On exit remove callback
			RemoveHandler Server.NewDataCallback, MyCallBack
        Catch ex As Exception
            lstConsole.Items.Add(ex.Message)
        Finally
            Cursor.Current = Cursors.Default
            EnsureVisible()
        End Try
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
			Cursor.Current = Cursors.WaitCursor
			' add callback again, event will be called twice
			AddHandler Server.NewDataCallback, MyCallBack
			lstConsole.Items.Add("extra handler added")
        Catch ex As Exception
            lstConsole.Items.Add(ex.Message)
        Finally
            Cursor.Current = Cursors.Default
            EnsureVisible()
        End Try
    End Sub

    ''' <summary>
    ''' The port text comes from tbCOMPort, which Form1_Load filled from CommPortOven; reading
    ''' Connected back shows whether opening worked.
    ''' </summary>
    Private Sub btnCommConnect_Click(ByVal sender As Object, ByVal e As EventArgs) _
                                      Handles btnCommConnect.Click
        ' Open connection to oven
        Server.CommConnect(tbCOMPort.Text)
        ' Update connection label
        lblConnected.Text = Server.Connected
    End Sub

    ''' <summary>
    ''' The label shows the Connected value as the server reports it after disconnecting.
    ''' </summary>
    Private Sub btnCommDisconnect_Click(ByVal sender As Object, ByVal e As EventArgs) _
                                         Handles btnCommDisconnect.Click
        Server.CommDisconnect()
        lblConnected.Text = Server.Connected
    End Sub

    ' UI Lock tests

    Private Sub btnLockUI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLockUI.Click
        ' Lock UI
        Server.LockUI = True
        ' Reads LockUI back from the server, so the label shows what the server holds, not the
        ' value just sent.
        lblLockUI.Text = Server.LockUI
    End Sub

    Private Sub btnUnlockUI_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUnlockUI.Click
        ' Unlock UI
        Server.LockUI = False
        lblLockUI.Text = Server.LockUI
    End Sub

    ' Reg ON Tests

    Private Sub btnSetRegOn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSetRegOn.Click
        ' Reg On
        Server.SetRegOn()
        ' The label shows the server's state directly after the call, which may change later.
        lblRegOnState.Text = Server.RegOnState
        ' Timer1 polls RegOnState and TCPosition every 500 ms until the server cannot be reached.
        Timer1.Enabled = True ' activate timer
    End Sub

    Private Sub btnSetRegOff_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSetRegOff.Click
        ' manual regulator off
        Server.SetRegOff()
        lblRegOnState.Text = Server.RegOnState
        Timer1.Enabled = True ' activate timer
    End Sub

    ''' <summary>
    ''' Each tick makes two remote reads; the first failure stops polling so errors are logged once.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        Try
            lblRegOnState.Text = Server.RegOnState
            lblTCPosition.Text = Server.TCPosition
        Catch ex As Exception
            ' The buttons that start the timer start it again.
            Timer1.Enabled = False
            lstConsole.Items.Add("Fehler: " & ex.Message)
            EnsureVisible()
        End Try
    End Sub

    Private Sub PollTest_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PollTest.Click

    End Sub

    Private Sub SetOptionCode_Click(sender As System.Object, e As System.EventArgs) Handles SetOptionCode.Click
        Server.SetOptionCode("4711-0815-1234")
    End Sub

    Private Sub SetTemp_Click(sender As System.Object, e As System.EventArgs) Handles SetTemp.Click
        ' The text box values are converted to the property types on assignment, then read back
        ' from the server and echoed.
        Server.NormTemp = tbNormTemp.Text
        Server.HighTemp = tbHighTemp.Text
        lstConsole.Items.Add(Server.NormTemp)
        lstConsole.Items.Add(Server.HighTemp)
        EnsureVisible()
    End Sub

    Private Sub IncUseCount_Click(sender As System.Object, e As System.EventArgs) Handles IncUseCount.Click
        ' Increment use count virtually by one run
        Server.UseCount = 1
    End Sub

    ''' <summary>
    ''' Edits the last pushed copy and sends Col and Use back; does nothing before the first push,
    ''' and the next push replaces the edited copy.
    ''' </summary>
    Private Sub btnWriteTag_Click(sender As System.Object, e As System.EventArgs) Handles btnWriteTag.Click
        ' Writes test data to the tag
        If mData IsNot Nothing Then
            mData.Col.UserID += 100
            mData.Use.Cycles += 10
            Server.SetColData(1234, mData.Col)
            Server.SetUseData(1234, mData.Use)
        End If
    End Sub

    Private Sub btnTiltPos_Click(sender As System.Object, e As System.EventArgs) Handles btnTiltPos.Click
        ' Restarts Timer1 so lblTCPosition follows the movement.
        Server.SetTCTiltPos(900, 10, 30)
        Timer1.Enabled = True
    End Sub

    Private Sub btnWorkPos_Click(sender As System.Object, e As System.EventArgs) Handles btnWorkPos.Click
        ' Restarts Timer1 like btnTiltPos_Click.
        Server.SetTCWorkPos(400, 40)
        Timer1.Enabled = True
    End Sub

    Private Sub btnSound_Click(sender As System.Object, e As System.EventArgs) Handles btnSound.Click
        Server.SetTCSound(15)
    End Sub
End Class
