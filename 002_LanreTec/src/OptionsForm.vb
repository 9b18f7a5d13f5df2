''' <summary>
''' Lets the user view and edit the application settings returned by SettingsAccess.GetSettings().
''' Load copies each setting into its control. OK copies the controls back, converts the numeric
''' boxes, saves and closes, while Cancel closes without writing anything. BetaFunctions hands the
''' option code text to the shared controller and then reads its PCTestOptions, Expert and Limits to
''' show, hide or enable the test controls, so it runs after loading, after saving and whenever the
''' option code box loses focus.
''' </summary>
Friend NotInheritable Class OptionsForm

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Try
            ' The check-box values are written before the numeric conversions, so if a conversion
            ' fails they stay changed in memory even though Save is not reached.
            SettingsAccess.GetSettings().AutoconnectCOM = Me.AutoconnectCheck.Checked
            SettingsAccess.GetSettings().ShowGraph = Me.ShowGraphCheck.Checked
            SettingsAccess.GetSettings().LogCOMToFile = Me.LogComToFileCheck.Checked
            SettingsAccess.GetSettings().CyclicTestMode = Me.CyclicTestCheck.Checked
            SettingsAccess.GetSettings().ExpertMode = Me.ExpertModeCheck.Checked

            ' CUInt and CInt throw on empty, non-numeric or out-of-range text; the Catch then
            ' skips Save and Close and tells why, so the dialog stays open for a correction.
            SettingsAccess.GetSettings().TestCycleTime = CUInt(Me.TestCycleTimeBox.Text)
            SettingsAccess.GetSettings().COMLogLevel = CInt(Me.ComLogLevelBox.Text)
            SettingsAccess.GetSettings().ServerLogLevel = CInt(Me.ServerLogLevelBox.Text)
            SettingsAccess.GetSettings().OptionCode = Me.OptionCodeBox.Text
            SettingsAccess.GetSettings().Save()
            ' Pushes the saved option code to the controller again after Save.
            Me.BetaFunctions()
            DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub OptionsForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AutoconnectCheck.Checked = SettingsAccess.GetSettings().AutoconnectCOM
        Me.ShowGraphCheck.Checked = SettingsAccess.GetSettings().ShowGraph
        Me.LogComToFileCheck.Checked = SettingsAccess.GetSettings().LogCOMToFile
        Me.CyclicTestCheck.Checked = SettingsAccess.GetSettings().CyclicTestMode

        Me.ExpertModeCheck.Checked = SettingsAccess.GetSettings().ExpertMode

        Me.TestCycleTimeBox.Text = SettingsAccess.GetSettings().TestCycleTime
        Me.ComLogLevelBox.Text = SettingsAccess.GetSettings().COMLogLevel
        Me.ServerLogLevelBox.Text = SettingsAccess.GetSettings().ServerLogLevel

        Me.OptionCodeBox.Text = SettingsAccess.GetSettings().OptionCode
        ' Runs after the settings are loaded, so a stored cyclic-test flag is cleared in the
        ' dialog when the controller reports no PCTestOptions for the loaded code.
        Me.BetaFunctions()
    End Sub


    Private Sub OptionCode_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionCodeBox.Leave
        Me.BetaFunctions()
        If ApplicationHost.Controllers.theController.Limits.Maximum > 80 Then
            ' Any answer other than OK clears the code and calls BetaFunctions again, so the
            ' controller and the controls fall back to the empty option code.
            If MessageBox.Show("Maximale Kanalanzahl ist 80." & vbNewLine & "Weitere Kanäle bei Bedarf durch Galrotec anfordern.", "LanreTec", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) <> Windows.Forms.DialogResult.OK Then
                Me.OptionCodeBox.Text = ""
                Me.BetaFunctions()
            End If
        End If
    End Sub
    Private Sub BetaFunctions()
        ' This assignment comes first so the controller values read below match the current text.
        ApplicationHost.Controllers.theController.TestOptionString = Me.OptionCodeBox.Text
        Me.CyclicTestCheck.Enabled = ApplicationHost.Controllers.theController.PCTestOptions
        Me.TestCycleTimeBox.Visible = ApplicationHost.Controllers.theController.PCTestOptions
        Me.CycleTimeLabel.Visible = ApplicationHost.Controllers.theController.PCTestOptions
        If ApplicationHost.Controllers.theController.PCTestOptions = False Then
            ' Keeps a disabled check box from carrying True into the settings when OK is pressed.
            Me.CyclicTestCheck.Checked = False
        End If

        Me.ExpertModeCheck.Visible = ApplicationHost.Controllers.theController.Expert
        ' Format with "0" rounds to whole numbers, so a Minimum of -40 and a Maximum of 125
        ' display as "Temp. Rating:-40... +125".
        Me.TempRangeLabel.Text = "Temp. Rating:" & Format(ApplicationHost.Controllers.theController.Limits.Minimum, "0") & "... +" & Format(ApplicationHost.Controllers.theController.Limits.Maximum, "0")
    End Sub


End Class
