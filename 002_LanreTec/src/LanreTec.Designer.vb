<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LanreTec
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LanreTec))
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtTempHigh = New System.Windows.Forms.TextBox()
        Me.txtCurrTemp = New System.Windows.Forms.TextBox()
        Me.txtTempNorm = New System.Windows.Forms.TextBox()
        Me.OptionsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowGraphMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TagEditorMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditParametersMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateParametersMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimeLabel = New System.Windows.Forms.Label()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimeGroup = New System.Windows.Forms.GroupBox()
        Me.RiseTimeLabel = New System.Windows.Forms.Label()
        Me.FallTimeLabel = New System.Windows.Forms.Label()
        Me.TempGroup = New System.Windows.Forms.GroupBox()
        Me.TempHeaderLabel = New System.Windows.Forms.Label()
        Me.lblTempNorm = New System.Windows.Forms.Label()
        Me.MainMenu = New System.Windows.Forms.MenuStrip()
        Me.RegulatorButton = New System.Windows.Forms.Button()
        Me.ComOutputBox = New System.Windows.Forms.TextBox()
        Me.CurrentTempLabel = New System.Windows.Forms.Label()
        Me.HintLabel = New System.Windows.Forms.Label()
        Me.PollTimer = New System.Windows.Forms.Timer(Me.components)
        Me.OvenSerialPort = New System.IO.Ports.SerialPort(Me.components)
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.ConsoleList = New System.Windows.Forms.ListBox()
        Me.MainTabs = New System.Windows.Forms.TabControl()
        Me.MainTab = New System.Windows.Forms.TabPage()
        Me.LedRadioButton = New System.Windows.Forms.RadioButton()
        Me.ColumnMainStatusLabel = New System.Windows.Forms.Label()
        Me.ColumnTab = New System.Windows.Forms.TabPage()
        Me.CopyButton = New System.Windows.Forms.Button()
        Me.UseGroup = New System.Windows.Forms.GroupBox()
        Me.UseCountCaption = New System.Windows.Forms.Label()
        Me.UseCountBox = New System.Windows.Forms.TextBox()
        Me.UseCyclesBox = New System.Windows.Forms.TextBox()
        Me.UseCyclesCaption = New System.Windows.Forms.Label()
        Me.UseMinutesCaption = New System.Windows.Forms.Label()
        Me.UseMinutesBox = New System.Windows.Forms.TextBox()
        Me.ColumnDataStatusLabel = New System.Windows.Forms.Label()
        Me.UserIdBox = New System.Windows.Forms.TextBox()
        Me.UserIdCaption = New System.Windows.Forms.Label()
        Me.UserLabelBox = New System.Windows.Forms.TextBox()
        Me.UserLabelCaption = New System.Windows.Forms.Label()
        Me.OperatorIdBox = New System.Windows.Forms.TextBox()
        Me.OperatorIdCaption = New System.Windows.Forms.Label()
        Me.BeadSizeBox = New System.Windows.Forms.TextBox()
        Me.BeadSizeCaption = New System.Windows.Forms.Label()
        Me.BeadTypeBox = New System.Windows.Forms.TextBox()
        Me.BeadTypeCaption = New System.Windows.Forms.Label()
        Me.LengthBox = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.OuterDiameterBox = New System.Windows.Forms.TextBox()
        Me.OuterDiameterCaption = New System.Windows.Forms.Label()
        Me.InnerDiam = New System.Windows.Forms.TextBox()
        Me.InnerDiameterCaption = New System.Windows.Forms.Label()
        Me.PullDateBox = New System.Windows.Forms.TextBox()
        Me.PullDateCaption = New System.Windows.Forms.Label()
        Me.ComTab = New System.Windows.Forms.TabPage()
        Me.RescanPortsButton = New System.Windows.Forms.Button()
        Me.ColumnPortGroup = New System.Windows.Forms.GroupBox()
        Me.cboCOMportCol = New System.Windows.Forms.ComboBox()
        Me.ColumnStatusLabel = New System.Windows.Forms.Label()
        Me.DisconnectColumnButton = New System.Windows.Forms.Button()
        Me.ConnectColumnButton = New System.Windows.Forms.Button()
        Me.lblCOMportC = New System.Windows.Forms.Label()
        Me.OvenPortGroup = New System.Windows.Forms.GroupBox()
        Me.OvenStatusLabel = New System.Windows.Forms.Label()
        Me.DisconnectOvenButton = New System.Windows.Forms.Button()
        Me.ConnectOvenButton = New System.Windows.Forms.Button()
        Me.cboCOMportOven = New System.Windows.Forms.ComboBox()
        Me.lblCOMportO = New System.Windows.Forms.Label()
        Me.ComLogTab = New System.Windows.Forms.TabPage()
        Me.ComLogList = New System.Windows.Forms.ListBox()
        Me.ServerLogTab = New System.Windows.Forms.TabPage()
        Me.TiltTab = New System.Windows.Forms.TabPage()
        Me.SecondsCaption = New System.Windows.Forms.Label()
        Me.TiltGroup = New System.Windows.Forms.GroupBox()
        Me.TiltCaption = New System.Windows.Forms.Label()
        Me.ReturnTimeBox = New System.Windows.Forms.TextBox()
        Me.SpeedCaption = New System.Windows.Forms.Label()
        Me.ReturnCaption = New System.Windows.Forms.Label()
        Me.TiltStatusLabel = New System.Windows.Forms.Label()
        Me.TiltSpeedBox = New System.Windows.Forms.TextBox()
        Me.TiltPositionCaption = New System.Windows.Forms.Label()
        Me.WorkPositionBox = New System.Windows.Forms.TextBox()
        Me.TiltPositionBox = New System.Windows.Forms.TextBox()
        Me.WorkPositionCaption = New System.Windows.Forms.Label()
        Me.TiltSpeedCaption = New System.Windows.Forms.Label()
        Me.TiltButton = New System.Windows.Forms.Button()
        Me.btnWork = New System.Windows.Forms.Button()
        Me.StatusTimer = New System.Windows.Forms.Timer(Me.components)
        Me.HelpToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.BottomLineLabel = New System.Windows.Forms.Label()
        Me.TimeGroup.SuspendLayout()
        Me.TempGroup.SuspendLayout()
        Me.MainMenu.SuspendLayout()
        Me.MainTabs.SuspendLayout()
        Me.MainTab.SuspendLayout()
        Me.ColumnTab.SuspendLayout()
        Me.UseGroup.SuspendLayout()
        Me.ComTab.SuspendLayout()
        Me.ColumnPortGroup.SuspendLayout()
        Me.OvenPortGroup.SuspendLayout()
        Me.ComLogTab.SuspendLayout()
        Me.ServerLogTab.SuspendLayout()
        Me.TiltTab.SuspendLayout()
        Me.TiltGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(293, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 16)
        Me.Label3.TabIndex = 16
        Me.Label3.Text = "C"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(132, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 16)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "C"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTempHigh
        '
        Me.txtTempHigh.Location = New System.Drawing.Point(232, 15)
        Me.txtTempHigh.Name = "txtTempHigh"
        Me.txtTempHigh.Size = New System.Drawing.Size(53, 20)
        Me.txtTempHigh.TabIndex = 4
        Me.HelpToolTip.SetToolTip(Me.txtTempHigh, "Enter and click on other control to change value")
        '
        'txtCurrTemp
        '
        Me.txtCurrTemp.BackColor = System.Drawing.Color.Beige
        Me.txtCurrTemp.CausesValidation = False
        Me.txtCurrTemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCurrTemp.ForeColor = System.Drawing.Color.Navy
        Me.txtCurrTemp.Location = New System.Drawing.Point(239, 6)
        Me.txtCurrTemp.Name = "txtCurrTemp"
        Me.txtCurrTemp.ReadOnly = True
        Me.txtCurrTemp.Size = New System.Drawing.Size(104, 29)
        Me.txtCurrTemp.TabIndex = 55
        Me.txtCurrTemp.TabStop = False
        Me.txtCurrTemp.Text = "Not communicating"
        Me.txtCurrTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCurrTemp.WordWrap = False
        '
        'txtTempNorm
        '
        Me.txtTempNorm.Location = New System.Drawing.Point(87, 15)
        Me.txtTempNorm.Name = "txtTempNorm"
        Me.txtTempNorm.Size = New System.Drawing.Size(40, 20)
        Me.txtTempNorm.TabIndex = 3
        Me.HelpToolTip.SetToolTip(Me.txtTempNorm, "Enter and click on other control to change value")
        '
        'OptionsMenu
        '
        Me.OptionsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowGraphMenu, Me.SettingsMenu, Me.TagEditorMenu, Me.EditParametersMenu, Me.UpdateParametersMenu})
        Me.OptionsMenu.Name = "OptionsMenu"
        Me.OptionsMenu.Size = New System.Drawing.Size(61, 20)
        Me.OptionsMenu.Text = "Options"
        '
        'ShowGraphMenu
        '
        Me.ShowGraphMenu.Name = "ShowGraphMenu"
        Me.ShowGraphMenu.Size = New System.Drawing.Size(183, 22)
        Me.ShowGraphMenu.Text = "Show temperature graph"
        '
        'SettingsMenu
        '
        Me.SettingsMenu.Name = "SettingsMenu"
        Me.SettingsMenu.Size = New System.Drawing.Size(183, 22)
        Me.SettingsMenu.Text = "Column control settings"
        '
        'TagEditorMenu
        '
        Me.TagEditorMenu.Name = "TagEditorMenu"
        Me.TagEditorMenu.Size = New System.Drawing.Size(183, 22)
        Me.TagEditorMenu.Text = "Tag Editor"
        '
        'EditParametersMenu
        '
        Me.EditParametersMenu.Name = "EditParametersMenu"
        Me.EditParametersMenu.Size = New System.Drawing.Size(183, 22)
        Me.EditParametersMenu.Text = "Move parameter limits"
        '
        'UpdateParametersMenu
        '
        Me.UpdateParametersMenu.Name = "UpdateParametersMenu"
        Me.UpdateParametersMenu.Size = New System.Drawing.Size(183, 22)
        Me.UpdateParametersMenu.Text = "Server logs"
        Me.UpdateParametersMenu.Visible = False
        '
        'TimeLabel
        '
        Me.TimeLabel.Location = New System.Drawing.Point(6, 12)
        Me.TimeLabel.Name = "TimeLabel"
        Me.TimeLabel.Size = New System.Drawing.Size(87, 17)
        Me.TimeLabel.TabIndex = 44
        Me.TimeLabel.Text = "temp check"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutMenu})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenu.Text = "Help"
        '
        'AboutMenu
        '
        Me.AboutMenu.Name = "AboutMenu"
        Me.AboutMenu.Size = New System.Drawing.Size(107, 22)
        Me.AboutMenu.Text = "H2000"
        '
        'TimeGroup
        '
        Me.TimeGroup.Controls.Add(Me.TimeLabel)
        Me.TimeGroup.Controls.Add(Me.RiseTimeLabel)
        Me.TimeGroup.Controls.Add(Me.FallTimeLabel)
        Me.TimeGroup.Location = New System.Drawing.Point(23, 140)
        Me.TimeGroup.Name = "TimeGroup"
        Me.TimeGroup.Size = New System.Drawing.Size(320, 34)
        Me.TimeGroup.TabIndex = 60
        Me.TimeGroup.TabStop = False
        '
        'RiseTimeLabel
        '
        Me.RiseTimeLabel.Location = New System.Drawing.Point(99, 12)
        Me.RiseTimeLabel.Name = "RiseTimeLabel"
        Me.RiseTimeLabel.Size = New System.Drawing.Size(104, 17)
        Me.RiseTimeLabel.TabIndex = 42
        Me.RiseTimeLabel.Text = "n/a"
        '
        'FallTimeLabel
        '
        Me.FallTimeLabel.Location = New System.Drawing.Point(210, 12)
        Me.FallTimeLabel.Name = "FallTimeLabel"
        Me.FallTimeLabel.Size = New System.Drawing.Size(104, 17)
        Me.FallTimeLabel.TabIndex = 43
        Me.FallTimeLabel.Text = "n/a"
        '
        'TempGroup
        '
        Me.TempGroup.Controls.Add(Me.Label3)
        Me.TempGroup.Controls.Add(Me.Label2)
        Me.TempGroup.Controls.Add(Me.txtTempHigh)
        Me.TempGroup.Controls.Add(Me.txtTempNorm)
        Me.TempGroup.Controls.Add(Me.TempHeaderLabel)
        Me.TempGroup.Controls.Add(Me.lblTempNorm)
        Me.TempGroup.Location = New System.Drawing.Point(23, 41)
        Me.TempGroup.Name = "TempGroup"
        Me.TempGroup.Size = New System.Drawing.Size(320, 44)
        Me.TempGroup.TabIndex = 59
        Me.TempGroup.TabStop = False
        '
        'TempHeaderLabel
        '
        Me.TempHeaderLabel.Location = New System.Drawing.Point(162, 13)
        Me.TempHeaderLabel.Name = "TempHeaderLabel"
        Me.TempHeaderLabel.Size = New System.Drawing.Size(64, 23)
        Me.TempHeaderLabel.TabIndex = 13
        Me.TempHeaderLabel.Text = "High Temp"
        Me.TempHeaderLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTempNorm
        '
        Me.lblTempNorm.Location = New System.Drawing.Point(6, 13)
        Me.lblTempNorm.Name = "lblTempNorm"
        Me.lblTempNorm.Size = New System.Drawing.Size(80, 23)
        Me.lblTempNorm.TabIndex = 11
        Me.lblTempNorm.Text = "Normal Temp"
        Me.lblTempNorm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MainMenu
        '
        Me.MainMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsMenu, Me.HelpMenu})
        Me.MainMenu.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu.Name = "MainMenu"
        Me.MainMenu.Size = New System.Drawing.Size(379, 24)
        Me.MainMenu.TabIndex = 61
        Me.MainMenu.Text = "MainMenu"
        '
        'RegulatorButton
        '
        Me.RegulatorButton.Enabled = False
        Me.RegulatorButton.Location = New System.Drawing.Point(23, 89)
        Me.RegulatorButton.Name = "RegulatorButton"
        Me.RegulatorButton.Size = New System.Drawing.Size(320, 23)
        Me.RegulatorButton.TabIndex = 5
        Me.RegulatorButton.Text = "TURN OVEN ON"
        Me.HelpToolTip.SetToolTip(Me.RegulatorButton, "Allow temperature change and display temperature changes")
        '
        'ComOutputBox
        '
        Me.ComOutputBox.BackColor = System.Drawing.SystemColors.Control
        Me.ComOutputBox.CausesValidation = False
        Me.ComOutputBox.Cursor = System.Windows.Forms.Cursors.Default
        Me.ComOutputBox.Enabled = False
        Me.ComOutputBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComOutputBox.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ComOutputBox.Location = New System.Drawing.Point(6, 215)
        Me.ComOutputBox.MaxLength = 256
        Me.ComOutputBox.Multiline = True
        Me.ComOutputBox.Name = "ComOutputBox"
        Me.ComOutputBox.ReadOnly = True
        Me.ComOutputBox.Size = New System.Drawing.Size(238, 47)
        Me.ComOutputBox.TabIndex = 56
        Me.ComOutputBox.TabStop = False
        '
        'CurrentTempLabel
        '
        Me.CurrentTempLabel.CausesValidation = False
        Me.CurrentTempLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CurrentTempLabel.Location = New System.Drawing.Point(23, 6)
        Me.CurrentTempLabel.Name = "CurrentTempLabel"
        Me.CurrentTempLabel.Size = New System.Drawing.Size(208, 24)
        Me.CurrentTempLabel.TabIndex = 54
        Me.CurrentTempLabel.Text = "Temperature (column) (C):"
        Me.CurrentTempLabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HintLabel
        '
        Me.HintLabel.Image = CType(resources.GetObject("Label4.Image"), System.Drawing.Image)
        Me.HintLabel.Location = New System.Drawing.Point(250, 215)
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.Size = New System.Drawing.Size(113, 47)
        Me.HintLabel.TabIndex = 58
        '
        'PollTimer
        '
        Me.PollTimer.Enabled = True
        Me.PollTimer.Interval = 1000
        '
        'OvenSerialPort
        '
        Me.OvenSerialPort.BaudRate = 115200
        Me.OvenSerialPort.ReadTimeout = 400
        Me.OvenSerialPort.WriteTimeout = 400
        '
        'StatusLabel
        '
        Me.StatusLabel.BackColor = System.Drawing.Color.Gainsboro
        Me.StatusLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.StatusLabel.Location = New System.Drawing.Point(23, 118)
        Me.StatusLabel.Name = "StatusLabel"
        Me.StatusLabel.Size = New System.Drawing.Size(320, 24)
        Me.StatusLabel.TabIndex = 57
        Me.StatusLabel.Text = "Oven Com port inactive"
        Me.StatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ConsoleList
        '
        Me.ConsoleList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ConsoleList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ConsoleList.FormattingEnabled = True
        Me.ConsoleList.Location = New System.Drawing.Point(3, 3)
        Me.ConsoleList.Name = "ConsoleList"
        Me.ConsoleList.Size = New System.Drawing.Size(363, 263)
        Me.ConsoleList.TabIndex = 62
        '
        'MainTabs
        '
        Me.MainTabs.Controls.Add(Me.MainTab)
        Me.MainTabs.Controls.Add(Me.ColumnTab)
        Me.MainTabs.Controls.Add(Me.ComTab)
        Me.MainTabs.Controls.Add(Me.ComLogTab)
        Me.MainTabs.Controls.Add(Me.ServerLogTab)
        Me.MainTabs.Controls.Add(Me.TiltTab)
        Me.MainTabs.ItemSize = New System.Drawing.Size(42, 18)
        Me.MainTabs.Location = New System.Drawing.Point(2, 24)
        Me.MainTabs.Name = "MainTabs"
        Me.MainTabs.SelectedIndex = 0
        Me.MainTabs.Size = New System.Drawing.Size(377, 295)
        Me.MainTabs.TabIndex = 63
        '
        'MainTab
        '
        Me.MainTab.Controls.Add(Me.LedRadioButton)
        Me.MainTab.Controls.Add(Me.ColumnMainStatusLabel)
        Me.MainTab.Controls.Add(Me.CurrentTempLabel)
        Me.MainTab.Controls.Add(Me.StatusLabel)
        Me.MainTab.Controls.Add(Me.txtCurrTemp)
        Me.MainTab.Controls.Add(Me.HintLabel)
        Me.MainTab.Controls.Add(Me.TimeGroup)
        Me.MainTab.Controls.Add(Me.TempGroup)
        Me.MainTab.Controls.Add(Me.ComOutputBox)
        Me.MainTab.Controls.Add(Me.RegulatorButton)
        Me.MainTab.Location = New System.Drawing.Point(4, 22)
        Me.MainTab.Name = "MainTab"
        Me.MainTab.Padding = New System.Windows.Forms.Padding(3)
        Me.MainTab.Size = New System.Drawing.Size(369, 269)
        Me.MainTab.TabIndex = 0
        Me.MainTab.Text = "Main"
        Me.MainTab.UseVisualStyleBackColor = True
        '
        'LedRadioButton
        '
        Me.LedRadioButton.AutoSize = True
        Me.LedRadioButton.Enabled = False
        Me.LedRadioButton.Location = New System.Drawing.Point(30, 182)
        Me.LedRadioButton.Name = "LedRadioButton"
        Me.LedRadioButton.Size = New System.Drawing.Size(14, 13)
        Me.LedRadioButton.TabIndex = 62
        Me.LedRadioButton.TabStop = True
        Me.LedRadioButton.UseVisualStyleBackColor = True
        '
        'ColumnMainStatusLabel
        '
        Me.ColumnMainStatusLabel.BackColor = System.Drawing.Color.Gainsboro
        Me.ColumnMainStatusLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ColumnMainStatusLabel.Location = New System.Drawing.Point(51, 177)
        Me.ColumnMainStatusLabel.Name = "ColumnMainStatusLabel"
        Me.ColumnMainStatusLabel.Size = New System.Drawing.Size(292, 24)
        Me.ColumnMainStatusLabel.TabIndex = 61
        Me.ColumnMainStatusLabel.Text = "00:00:00"
        Me.ColumnMainStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ColumnTab
        '
        Me.ColumnTab.Controls.Add(Me.CopyButton)
        Me.ColumnTab.Controls.Add(Me.UseGroup)
        Me.ColumnTab.Controls.Add(Me.ColumnDataStatusLabel)
        Me.ColumnTab.Controls.Add(Me.UserIdBox)
        Me.ColumnTab.Controls.Add(Me.UserIdCaption)
        Me.ColumnTab.Controls.Add(Me.UserLabelBox)
        Me.ColumnTab.Controls.Add(Me.UserLabelCaption)
        Me.ColumnTab.Controls.Add(Me.OperatorIdBox)
        Me.ColumnTab.Controls.Add(Me.OperatorIdCaption)
        Me.ColumnTab.Controls.Add(Me.BeadSizeBox)
        Me.ColumnTab.Controls.Add(Me.BeadSizeCaption)
        Me.ColumnTab.Controls.Add(Me.BeadTypeBox)
        Me.ColumnTab.Controls.Add(Me.BeadTypeCaption)
        Me.ColumnTab.Controls.Add(Me.LengthBox)
        Me.ColumnTab.Controls.Add(Me.Label11)
        Me.ColumnTab.Controls.Add(Me.OuterDiameterBox)
        Me.ColumnTab.Controls.Add(Me.OuterDiameterCaption)
        Me.ColumnTab.Controls.Add(Me.InnerDiam)
        Me.ColumnTab.Controls.Add(Me.InnerDiameterCaption)
        Me.ColumnTab.Controls.Add(Me.PullDateBox)
        Me.ColumnTab.Controls.Add(Me.PullDateCaption)
        Me.ColumnTab.Location = New System.Drawing.Point(4, 22)
        Me.ColumnTab.Name = "ColumnTab"
        Me.ColumnTab.Padding = New System.Windows.Forms.Padding(3)
        Me.ColumnTab.Size = New System.Drawing.Size(369, 269)
        Me.ColumnTab.TabIndex = 2
        Me.ColumnTab.Text = "Col ID"
        Me.ColumnTab.UseVisualStyleBackColor = True
        '
        'CopyButton
        '
        Me.CopyButton.Location = New System.Drawing.Point(227, 216)
        Me.CopyButton.Name = "CopyButton"
        Me.CopyButton.Size = New System.Drawing.Size(133, 28)
        Me.CopyButton.TabIndex = 70
        Me.CopyButton.Text = "Copy to Clipboard"
        Me.CopyButton.UseVisualStyleBackColor = True
        '
        'UseGroup
        '
        Me.UseGroup.Controls.Add(Me.UseCountCaption)
        Me.UseGroup.Controls.Add(Me.UseCountBox)
        Me.UseGroup.Controls.Add(Me.UseCyclesBox)
        Me.UseGroup.Controls.Add(Me.UseCyclesCaption)
        Me.UseGroup.Controls.Add(Me.UseMinutesCaption)
        Me.UseGroup.Controls.Add(Me.UseMinutesBox)
        Me.UseGroup.Location = New System.Drawing.Point(227, 13)
        Me.UseGroup.Name = "UseGroup"
        Me.UseGroup.Size = New System.Drawing.Size(134, 120)
        Me.UseGroup.TabIndex = 69
        Me.UseGroup.TabStop = False
        Me.UseGroup.Text = "Column Identification"
        '
        'UseCountCaption
        '
        Me.UseCountCaption.AutoSize = True
        Me.UseCountCaption.Location = New System.Drawing.Point(7, 81)
        Me.UseCountCaption.Name = "UseCountCaption"
        Me.UseCountCaption.Size = New System.Drawing.Size(28, 13)
        Me.UseCountCaption.TabIndex = 69
        Me.UseCountCaption.Text = "n/a"
        Me.HelpToolTip.SetToolTip(Me.UseCountCaption, "Batch number: column number,ml, date")
        '
        'UseCountBox
        '
        Me.UseCountBox.Enabled = False
        Me.UseCountBox.Location = New System.Drawing.Point(40, 26)
        Me.UseCountBox.Name = "UseCountBox"
        Me.UseCountBox.Size = New System.Drawing.Size(65, 20)
        Me.UseCountBox.TabIndex = 64
        Me.UseCountBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HelpToolTip.SetToolTip(Me.UseCountBox, "Last user to log on")
        '
        'UseCyclesBox
        '
        Me.UseCyclesBox.AcceptsReturn = True
        Me.UseCyclesBox.Enabled = False
        Me.UseCyclesBox.Location = New System.Drawing.Point(40, 78)
        Me.UseCyclesBox.Name = "UseCyclesBox"
        Me.UseCyclesBox.Size = New System.Drawing.Size(65, 20)
        Me.UseCyclesBox.TabIndex = 66
        Me.UseCyclesBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HelpToolTip.SetToolTip(Me.UseCyclesBox, "Username who made Fused silica")
        '
        'UseCyclesCaption
        '
        Me.UseCyclesCaption.AutoSize = True
        Me.UseCyclesCaption.Location = New System.Drawing.Point(7, 55)
        Me.UseCyclesCaption.Name = "UseCyclesCaption"
        Me.UseCyclesCaption.Size = New System.Drawing.Size(27, 13)
        Me.UseCyclesCaption.TabIndex = 68
        Me.UseCyclesCaption.Text = "Size"
        Me.HelpToolTip.SetToolTip(Me.UseCyclesCaption, "Column authorised usage label")
        '
        'UseMinutesCaption
        '
        Me.UseMinutesCaption.AutoSize = True
        Me.UseMinutesCaption.Location = New System.Drawing.Point(8, 29)
        Me.UseMinutesCaption.Name = "UseMinutesCaption"
        Me.UseMinutesCaption.Size = New System.Drawing.Size(26, 13)
        Me.UseMinutesCaption.TabIndex = 67
        Me.UseMinutesCaption.Text = "User"
        Me.HelpToolTip.SetToolTip(Me.UseMinutesCaption, "Last user to log on")
        '
        'UseMinutesBox
        '
        Me.UseMinutesBox.Enabled = False
        Me.UseMinutesBox.Location = New System.Drawing.Point(40, 52)
        Me.UseMinutesBox.Name = "UseMinutesBox"
        Me.UseMinutesBox.Size = New System.Drawing.Size(65, 20)
        Me.UseMinutesBox.TabIndex = 65
        Me.UseMinutesBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.HelpToolTip.SetToolTip(Me.UseMinutesBox, "Column authorised usage label")
        '
        'ColumnDataStatusLabel
        '
        Me.ColumnDataStatusLabel.BackColor = System.Drawing.Color.Transparent
        Me.ColumnDataStatusLabel.Location = New System.Drawing.Point(227, 143)
        Me.ColumnDataStatusLabel.Name = "ColumnDataStatusLabel"
        Me.ColumnDataStatusLabel.Size = New System.Drawing.Size(134, 98)
        Me.ColumnDataStatusLabel.TabIndex = 62
        Me.ColumnDataStatusLabel.Text = "Oven Com port inactive"
        Me.ColumnDataStatusLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'UserIdBox
        '
        Me.UserIdBox.Enabled = False
        Me.UserIdBox.Location = New System.Drawing.Point(120, 221)
        Me.UserIdBox.Name = "UserIdBox"
        Me.UserIdBox.Size = New System.Drawing.Size(84, 20)
        Me.UserIdBox.TabIndex = 39
        Me.UserIdBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UserIdCaption
        '
        Me.UserIdCaption.AutoSize = True
        Me.UserIdCaption.Location = New System.Drawing.Point(7, 224)
        Me.UserIdCaption.Name = "UserIdCaption"
        Me.UserIdCaption.Size = New System.Drawing.Size(43, 13)
        Me.UserIdCaption.TabIndex = 38
        Me.UserIdCaption.Text = "User ID"
        '
        'UserLabelBox
        '
        Me.UserLabelBox.Enabled = False
        Me.UserLabelBox.Location = New System.Drawing.Point(120, 195)
        Me.UserLabelBox.Name = "UserLabelBox"
        Me.UserLabelBox.Size = New System.Drawing.Size(84, 20)
        Me.UserLabelBox.TabIndex = 37
        Me.UserLabelBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UserLabelCaption
        '
        Me.UserLabelCaption.AutoSize = True
        Me.UserLabelCaption.Location = New System.Drawing.Point(7, 198)
        Me.UserLabelCaption.Name = "UserLabelCaption"
        Me.UserLabelCaption.Size = New System.Drawing.Size(91, 13)
        Me.UserLabelCaption.TabIndex = 36
        Me.UserLabelCaption.Text = "User label"
        '
        'OperatorIdBox
        '
        Me.OperatorIdBox.Enabled = False
        Me.OperatorIdBox.Location = New System.Drawing.Point(120, 169)
        Me.OperatorIdBox.Name = "OperatorIdBox"
        Me.OperatorIdBox.Size = New System.Drawing.Size(84, 20)
        Me.OperatorIdBox.TabIndex = 35
        Me.OperatorIdBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OperatorIdCaption
        '
        Me.OperatorIdCaption.AutoSize = True
        Me.OperatorIdCaption.Location = New System.Drawing.Point(6, 172)
        Me.OperatorIdCaption.Name = "OperatorIdCaption"
        Me.OperatorIdCaption.Size = New System.Drawing.Size(83, 13)
        Me.OperatorIdCaption.TabIndex = 34
        Me.OperatorIdCaption.Text = "Use Count)/min/"
        '
        'BeadSizeBox
        '
        Me.BeadSizeBox.Enabled = False
        Me.BeadSizeBox.Location = New System.Drawing.Point(120, 143)
        Me.BeadSizeBox.Name = "BeadSizeBox"
        Me.BeadSizeBox.Size = New System.Drawing.Size(84, 20)
        Me.BeadSizeBox.TabIndex = 33
        Me.BeadSizeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BeadSizeCaption
        '
        Me.BeadSizeCaption.AutoSize = True
        Me.BeadSizeCaption.Location = New System.Drawing.Point(6, 146)
        Me.BeadSizeCaption.Name = "BeadSizeCaption"
        Me.BeadSizeCaption.Size = New System.Drawing.Size(78, 13)
        Me.BeadSizeCaption.TabIndex = 32
        Me.BeadSizeCaption.Text = "Pull date (dmy)"
        '
        'BeadTypeBox
        '
        Me.BeadTypeBox.Enabled = False
        Me.BeadTypeBox.Location = New System.Drawing.Point(120, 117)
        Me.BeadTypeBox.Name = "BeadTypeBox"
        Me.BeadTypeBox.Size = New System.Drawing.Size(84, 20)
        Me.BeadTypeBox.TabIndex = 31
        Me.BeadTypeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BeadTypeCaption
        '
        Me.BeadTypeCaption.AutoSize = True
        Me.BeadTypeCaption.Location = New System.Drawing.Point(6, 120)
        Me.BeadTypeCaption.Name = "BeadTypeCaption"
        Me.BeadTypeCaption.Size = New System.Drawing.Size(80, 13)
        Me.BeadTypeCaption.TabIndex = 30
        Me.BeadTypeCaption.Text = "Column details"
        '
        'LengthBox
        '
        Me.LengthBox.Enabled = False
        Me.LengthBox.Location = New System.Drawing.Point(120, 91)
        Me.LengthBox.Name = "LengthBox"
        Me.LengthBox.Size = New System.Drawing.Size(84, 20)
        Me.LengthBox.TabIndex = 29
        Me.LengthBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 94)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 13)
        Me.Label11.TabIndex = 28
        Me.Label11.Text = "Outer Diam (mm)"
        '
        'OuterDiameterBox
        '
        Me.OuterDiameterBox.Enabled = False
        Me.OuterDiameterBox.Location = New System.Drawing.Point(120, 65)
        Me.OuterDiameterBox.Name = "OuterDiameterBox"
        Me.OuterDiameterBox.Size = New System.Drawing.Size(84, 20)
        Me.OuterDiameterBox.TabIndex = 27
        Me.OuterDiameterBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OuterDiameterCaption
        '
        Me.OuterDiameterCaption.AutoSize = True
        Me.OuterDiameterCaption.Location = New System.Drawing.Point(6, 68)
        Me.OuterDiameterCaption.Name = "OuterDiameterCaption"
        Me.OuterDiameterCaption.Size = New System.Drawing.Size(103, 13)
        Me.OuterDiameterCaption.TabIndex = 26
        Me.OuterDiameterCaption.Text = "Inner Diameter (mm)"
        '
        'InnerDiam
        '
        Me.InnerDiam.Enabled = False
        Me.InnerDiam.Location = New System.Drawing.Point(120, 39)
        Me.InnerDiam.Name = "InnerDiam"
        Me.InnerDiam.Size = New System.Drawing.Size(84, 20)
        Me.InnerDiam.TabIndex = 25
        Me.InnerDiam.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'InnerDiameterCaption
        '
        Me.InnerDiameterCaption.AutoSize = True
        Me.InnerDiameterCaption.Location = New System.Drawing.Point(6, 42)
        Me.InnerDiameterCaption.Name = "InnerDiameterCaption"
        Me.InnerDiameterCaption.Size = New System.Drawing.Size(99, 13)
        Me.InnerDiameterCaption.TabIndex = 24
        Me.InnerDiameterCaption.Text = "Column length (cm)"
        '
        'PullDateBox
        '
        Me.PullDateBox.Enabled = False
        Me.PullDateBox.Location = New System.Drawing.Point(120, 13)
        Me.PullDateBox.Name = "PullDateBox"
        Me.PullDateBox.Size = New System.Drawing.Size(84, 20)
        Me.PullDateBox.TabIndex = 23
        Me.PullDateBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PullDateCaption
        '
        Me.PullDateCaption.AutoSize = True
        Me.PullDateCaption.Location = New System.Drawing.Point(6, 16)
        Me.PullDateCaption.Name = "PullDateCaption"
        Me.PullDateCaption.Size = New System.Drawing.Size(107, 13)
        Me.PullDateCaption.TabIndex = 22
        Me.PullDateCaption.Text = "Column operator ID"
        '
        'ComTab
        '
        Me.ComTab.Controls.Add(Me.RescanPortsButton)
        Me.ComTab.Controls.Add(Me.ColumnPortGroup)
        Me.ComTab.Controls.Add(Me.OvenPortGroup)
        Me.ComTab.Location = New System.Drawing.Point(4, 22)
        Me.ComTab.Name = "ComTab"
        Me.ComTab.Padding = New System.Windows.Forms.Padding(3)
        Me.ComTab.Size = New System.Drawing.Size(369, 269)
        Me.ComTab.TabIndex = 3
        Me.ComTab.Text = "COM"
        Me.ComTab.UseVisualStyleBackColor = True
        '
        'RescanPortsButton
        '
        Me.RescanPortsButton.Location = New System.Drawing.Point(101, 223)
        Me.RescanPortsButton.Name = "RescanPortsButton"
        Me.RescanPortsButton.Size = New System.Drawing.Size(169, 24)
        Me.RescanPortsButton.TabIndex = 0
        Me.RescanPortsButton.Text = "Rescan Ports"
        '
        'ColumnPortGroup
        '
        Me.ColumnPortGroup.Controls.Add(Me.cboCOMportCol)
        Me.ColumnPortGroup.Controls.Add(Me.ColumnStatusLabel)
        Me.ColumnPortGroup.Controls.Add(Me.DisconnectColumnButton)
        Me.ColumnPortGroup.Controls.Add(Me.ConnectColumnButton)
        Me.ColumnPortGroup.Controls.Add(Me.lblCOMportC)
        Me.ColumnPortGroup.Location = New System.Drawing.Point(6, 113)
        Me.ColumnPortGroup.Name = "ColumnPortGroup"
        Me.ColumnPortGroup.Size = New System.Drawing.Size(355, 104)
        Me.ColumnPortGroup.TabIndex = 59
        Me.ColumnPortGroup.TabStop = False
        Me.ColumnPortGroup.Text = "Column COM port control"
        '
        'cboCOMportCol
        '
        Me.cboCOMportCol.Location = New System.Drawing.Point(57, 24)
        Me.cboCOMportCol.Name = "cboCOMportCol"
        Me.cboCOMportCol.Size = New System.Drawing.Size(83, 21)
        Me.cboCOMportCol.Sorted = True
        Me.cboCOMportCol.TabIndex = 0
        '
        'ColumnStatusLabel
        '
        Me.ColumnStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.ColumnStatusLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ColumnStatusLabel.Location = New System.Drawing.Point(6, 58)
        Me.ColumnStatusLabel.Name = "ColumnStatusLabel"
        Me.ColumnStatusLabel.Size = New System.Drawing.Size(343, 36)
        Me.ColumnStatusLabel.TabIndex = 61
        Me.ColumnStatusLabel.Text = "Oven Com port inactive"
        Me.ColumnStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DisconnectColumnButton
        '
        Me.DisconnectColumnButton.Location = New System.Drawing.Point(233, 23)
        Me.DisconnectColumnButton.Name = "DisconnectColumnButton"
        Me.DisconnectColumnButton.Size = New System.Drawing.Size(81, 24)
        Me.DisconnectColumnButton.TabIndex = 2
        Me.DisconnectColumnButton.Text = "stop monitor"
        '
        'ConnectColumnButton
        '
        Me.ConnectColumnButton.Location = New System.Drawing.Point(146, 23)
        Me.ConnectColumnButton.Name = "ConnectColumnButton"
        Me.ConnectColumnButton.Size = New System.Drawing.Size(81, 24)
        Me.ConnectColumnButton.TabIndex = 1
        Me.ConnectColumnButton.Text = "start monitor"
        '
        'lblCOMportC
        '
        Me.lblCOMportC.CausesValidation = False
        Me.lblCOMportC.Location = New System.Drawing.Point(11, 21)
        Me.lblCOMportC.Name = "lblCOMportC"
        Me.lblCOMportC.Size = New System.Drawing.Size(40, 23)
        Me.lblCOMportC.TabIndex = 60
        Me.lblCOMportC.Text = "COM"
        Me.lblCOMportC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OvenPortGroup
        '
        Me.OvenPortGroup.Controls.Add(Me.OvenStatusLabel)
        Me.OvenPortGroup.Controls.Add(Me.DisconnectOvenButton)
        Me.OvenPortGroup.Controls.Add(Me.ConnectOvenButton)
        Me.OvenPortGroup.Controls.Add(Me.cboCOMportOven)
        Me.OvenPortGroup.Controls.Add(Me.lblCOMportO)
        Me.OvenPortGroup.Location = New System.Drawing.Point(6, 6)
        Me.OvenPortGroup.Name = "OvenPortGroup"
        Me.OvenPortGroup.Size = New System.Drawing.Size(355, 101)
        Me.OvenPortGroup.TabIndex = 58
        Me.OvenPortGroup.TabStop = False
        Me.OvenPortGroup.Text = "Oven COM port control"
        '
        'OvenStatusLabel
        '
        Me.OvenStatusLabel.BackColor = System.Drawing.SystemColors.Control
        Me.OvenStatusLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.OvenStatusLabel.Location = New System.Drawing.Point(6, 55)
        Me.OvenStatusLabel.Name = "OvenStatusLabel"
        Me.OvenStatusLabel.Size = New System.Drawing.Size(343, 36)
        Me.OvenStatusLabel.TabIndex = 58
        Me.OvenStatusLabel.Text = "Oven Com port inactive"
        Me.OvenStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DisconnectOvenButton
        '
        Me.DisconnectOvenButton.Location = New System.Drawing.Point(233, 23)
        Me.DisconnectOvenButton.Name = "DisconnectOvenButton"
        Me.DisconnectOvenButton.Size = New System.Drawing.Size(81, 24)
        Me.DisconnectOvenButton.TabIndex = 2
        Me.DisconnectOvenButton.Text = "stop monitor"
        '
        'ConnectOvenButton
        '
        Me.ConnectOvenButton.Location = New System.Drawing.Point(146, 23)
        Me.ConnectOvenButton.Name = "ConnectOvenButton"
        Me.ConnectOvenButton.Size = New System.Drawing.Size(81, 24)
        Me.ConnectOvenButton.TabIndex = 1
        Me.ConnectOvenButton.Text = "start monitor"
        '
        'cboCOMportOven
        '
        Me.cboCOMportOven.Location = New System.Drawing.Point(57, 24)
        Me.cboCOMportOven.Name = "cboCOMportOven"
        Me.cboCOMportOven.Size = New System.Drawing.Size(83, 21)
        Me.cboCOMportOven.Sorted = True
        Me.cboCOMportOven.TabIndex = 0
        '
        'lblCOMportO
        '
        Me.lblCOMportO.CausesValidation = False
        Me.lblCOMportO.Location = New System.Drawing.Point(11, 21)
        Me.lblCOMportO.Name = "lblCOMportO"
        Me.lblCOMportO.Size = New System.Drawing.Size(40, 23)
        Me.lblCOMportO.TabIndex = 56
        Me.lblCOMportO.Text = "COM"
        Me.lblCOMportO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComLogTab
        '
        Me.ComLogTab.Controls.Add(Me.ComLogList)
        Me.ComLogTab.Location = New System.Drawing.Point(4, 22)
        Me.ComLogTab.Name = "ComLogTab"
        Me.ComLogTab.Size = New System.Drawing.Size(369, 269)
        Me.ComLogTab.TabIndex = 4
        Me.ComLogTab.Text = "COM Log"
        Me.ComLogTab.UseVisualStyleBackColor = True
        '
        'ComLogList
        '
        Me.ComLogList.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ComLogList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ComLogList.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComLogList.FormattingEnabled = True
        Me.ComLogList.ItemHeight = 12
        Me.ComLogList.Location = New System.Drawing.Point(0, 0)
        Me.ComLogList.Name = "ComLogList"
        Me.ComLogList.Size = New System.Drawing.Size(369, 269)
        Me.ComLogList.TabIndex = 63
        '
        'ServerLogTab
        '
        Me.ServerLogTab.Controls.Add(Me.ConsoleList)
        Me.ServerLogTab.Location = New System.Drawing.Point(4, 22)
        Me.ServerLogTab.Name = "ServerLogTab"
        Me.ServerLogTab.Padding = New System.Windows.Forms.Padding(3)
        Me.ServerLogTab.Size = New System.Drawing.Size(369, 269)
        Me.ServerLogTab.TabIndex = 1
        Me.ServerLogTab.Text = "Server log"
        Me.ServerLogTab.UseVisualStyleBackColor = True
        '
        'TiltTab
        '
        Me.TiltTab.Controls.Add(Me.SecondsCaption)
        Me.TiltTab.Controls.Add(Me.TiltGroup)
        Me.TiltTab.Controls.Add(Me.TiltButton)
        Me.TiltTab.Controls.Add(Me.btnWork)
        Me.TiltTab.Location = New System.Drawing.Point(4, 22)
        Me.TiltTab.Name = "TiltTab"
        Me.TiltTab.Padding = New System.Windows.Forms.Padding(3)
        Me.TiltTab.Size = New System.Drawing.Size(369, 269)
        Me.TiltTab.TabIndex = 5
        Me.TiltTab.Text = "Tilt"
        Me.TiltTab.UseVisualStyleBackColor = True
        '
        'SecondsCaption
        '
        Me.SecondsCaption.Location = New System.Drawing.Point(6, 227)
        Me.SecondsCaption.Name = "SecondsCaption"
        Me.SecondsCaption.Size = New System.Drawing.Size(355, 23)
        Me.SecondsCaption.TabIndex = 68
        Me.SecondsCaption.Text = "Times are in seconds"
        Me.SecondsCaption.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TiltGroup
        '
        Me.TiltGroup.Controls.Add(Me.TiltCaption)
        Me.TiltGroup.Controls.Add(Me.ReturnTimeBox)
        Me.TiltGroup.Controls.Add(Me.SpeedCaption)
        Me.TiltGroup.Controls.Add(Me.ReturnCaption)
        Me.TiltGroup.Controls.Add(Me.TiltStatusLabel)
        Me.TiltGroup.Controls.Add(Me.TiltSpeedBox)
        Me.TiltGroup.Controls.Add(Me.TiltPositionCaption)
        Me.TiltGroup.Controls.Add(Me.WorkPositionBox)
        Me.TiltGroup.Controls.Add(Me.TiltPositionBox)
        Me.TiltGroup.Controls.Add(Me.WorkPositionCaption)
        Me.TiltGroup.Controls.Add(Me.TiltSpeedCaption)
        Me.TiltGroup.Location = New System.Drawing.Point(6, 6)
        Me.TiltGroup.Name = "TiltGroup"
        Me.TiltGroup.Size = New System.Drawing.Size(355, 161)
        Me.TiltGroup.TabIndex = 59
        Me.TiltGroup.TabStop = False
        Me.TiltGroup.Text = "Tilt control"
        '
        'TiltCaption
        '
        Me.TiltCaption.Location = New System.Drawing.Point(220, 101)
        Me.TiltCaption.Name = "TiltCaption"
        Me.TiltCaption.Size = New System.Drawing.Size(91, 23)
        Me.TiltCaption.TabIndex = 67
        Me.TiltCaption.Text = "seconds"
        Me.TiltCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ReturnTimeBox
        '
        Me.ReturnTimeBox.Location = New System.Drawing.Point(142, 103)
        Me.ReturnTimeBox.Name = "ReturnTimeBox"
        Me.ReturnTimeBox.Size = New System.Drawing.Size(72, 20)
        Me.ReturnTimeBox.TabIndex = 66
        Me.ReturnTimeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'SpeedCaption
        '
        Me.SpeedCaption.Location = New System.Drawing.Point(50, 101)
        Me.SpeedCaption.Name = "SpeedCaption"
        Me.SpeedCaption.Size = New System.Drawing.Size(86, 23)
        Me.SpeedCaption.TabIndex = 65
        Me.SpeedCaption.Text = "Return time"
        Me.SpeedCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ReturnCaption
        '
        Me.ReturnCaption.Location = New System.Drawing.Point(50, 128)
        Me.ReturnCaption.Name = "ReturnCaption"
        Me.ReturnCaption.Size = New System.Drawing.Size(86, 23)
        Me.ReturnCaption.TabIndex = 64
        Me.ReturnCaption.Text = "Status"
        Me.ReturnCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TiltStatusLabel
        '
        Me.TiltStatusLabel.BackColor = System.Drawing.Color.Gainsboro
        Me.TiltStatusLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TiltStatusLabel.Location = New System.Drawing.Point(142, 129)
        Me.TiltStatusLabel.Name = "TiltStatusLabel"
        Me.TiltStatusLabel.Size = New System.Drawing.Size(72, 21)
        Me.TiltStatusLabel.TabIndex = 63
        Me.TiltStatusLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TiltSpeedBox
        '
        Me.TiltSpeedBox.Location = New System.Drawing.Point(142, 77)
        Me.TiltSpeedBox.Name = "TiltSpeedBox"
        Me.TiltSpeedBox.Size = New System.Drawing.Size(72, 20)
        Me.TiltSpeedBox.TabIndex = 62
        Me.TiltSpeedBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TiltPositionCaption
        '
        Me.TiltPositionCaption.Location = New System.Drawing.Point(50, 75)
        Me.TiltPositionCaption.Name = "TiltPositionCaption"
        Me.TiltPositionCaption.Size = New System.Drawing.Size(86, 23)
        Me.TiltPositionCaption.TabIndex = 61
        Me.TiltPositionCaption.Text = "Tilt speed"
        Me.TiltPositionCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'WorkPositionBox
        '
        Me.WorkPositionBox.Location = New System.Drawing.Point(142, 50)
        Me.WorkPositionBox.Name = "WorkPositionBox"
        Me.WorkPositionBox.Size = New System.Drawing.Size(72, 20)
        Me.WorkPositionBox.TabIndex = 60
        Me.WorkPositionBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TiltPositionBox
        '
        Me.TiltPositionBox.Location = New System.Drawing.Point(142, 23)
        Me.TiltPositionBox.Name = "TiltPositionBox"
        Me.TiltPositionBox.Size = New System.Drawing.Size(72, 20)
        Me.TiltPositionBox.TabIndex = 59
        Me.TiltPositionBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'WorkPositionCaption
        '
        Me.WorkPositionCaption.CausesValidation = False
        Me.WorkPositionCaption.Location = New System.Drawing.Point(50, 48)
        Me.WorkPositionCaption.Name = "WorkPositionCaption"
        Me.WorkPositionCaption.Size = New System.Drawing.Size(86, 23)
        Me.WorkPositionCaption.TabIndex = 58
        Me.WorkPositionCaption.Text = "Work position"
        Me.WorkPositionCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TiltSpeedCaption
        '
        Me.TiltSpeedCaption.CausesValidation = False
        Me.TiltSpeedCaption.Location = New System.Drawing.Point(50, 21)
        Me.TiltSpeedCaption.Name = "TiltSpeedCaption"
        Me.TiltSpeedCaption.Size = New System.Drawing.Size(86, 23)
        Me.TiltSpeedCaption.TabIndex = 56
        Me.TiltSpeedCaption.Text = "Tilt position"
        Me.TiltSpeedCaption.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TiltButton
        '
        Me.TiltButton.Location = New System.Drawing.Point(29, 187)
        Me.TiltButton.Name = "TiltButton"
        Me.TiltButton.Size = New System.Drawing.Size(139, 24)
        Me.TiltButton.TabIndex = 1
        Me.TiltButton.Text = "HOLD"
        '
        'btnWork
        '
        Me.btnWork.Location = New System.Drawing.Point(199, 187)
        Me.btnWork.Name = "btnWork"
        Me.btnWork.Size = New System.Drawing.Size(139, 24)
        Me.btnWork.TabIndex = 2
        Me.btnWork.Text = "NOT HOLDING"
        '
        'StatusTimer
        '
        Me.StatusTimer.Enabled = True
        Me.StatusTimer.Interval = 2500
        '
        'HelpToolTip
        '
        Me.HelpToolTip.ToolTipTitle = "Temperature"
        '
        'BottomLineLabel
        '
        Me.BottomLineLabel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BottomLineLabel.Location = New System.Drawing.Point(0, 316)
        Me.BottomLineLabel.Name = "BottomLineLabel"
        Me.BottomLineLabel.Size = New System.Drawing.Size(379, 26)
        Me.BottomLineLabel.TabIndex = 64
        Me.BottomLineLabel.Text = "COMMAND STRING"
        Me.BottomLineLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LanreTec
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(379, 342)
        Me.Controls.Add(Me.BottomLineLabel)
        Me.Controls.Add(Me.MainTabs)
        Me.Controls.Add(Me.MainMenu)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MainMenu
        Me.MaximizeBox = False
        Me.Name = "LanreTec"
        Me.Text = "Temperature"
        Me.TimeGroup.ResumeLayout(False)
        Me.TempGroup.ResumeLayout(False)
        Me.TempGroup.PerformLayout()
        Me.MainMenu.ResumeLayout(False)
        Me.MainMenu.PerformLayout()
        Me.MainTabs.ResumeLayout(False)
        Me.MainTab.ResumeLayout(False)
        Me.MainTab.PerformLayout()
        Me.ColumnTab.ResumeLayout(False)
        Me.ColumnTab.PerformLayout()
        Me.UseGroup.ResumeLayout(False)
        Me.UseGroup.PerformLayout()
        Me.ComTab.ResumeLayout(False)
        Me.ColumnPortGroup.ResumeLayout(False)
        Me.OvenPortGroup.ResumeLayout(False)
        Me.ComLogTab.ResumeLayout(False)
        Me.ServerLogTab.ResumeLayout(False)
        Me.TiltTab.ResumeLayout(False)
        Me.TiltGroup.ResumeLayout(False)
        Me.TiltGroup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTempHigh As System.Windows.Forms.TextBox
    Friend WithEvents txtCurrTemp As System.Windows.Forms.TextBox
    Friend WithEvents txtTempNorm As System.Windows.Forms.TextBox
    Friend WithEvents OptionsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowGraphMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateParametersMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimeLabel As System.Windows.Forms.Label
    Friend WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimeGroup As System.Windows.Forms.GroupBox
    Friend WithEvents RiseTimeLabel As System.Windows.Forms.Label
    Friend WithEvents FallTimeLabel As System.Windows.Forms.Label
    Friend WithEvents TempGroup As System.Windows.Forms.GroupBox
    Friend WithEvents TempHeaderLabel As System.Windows.Forms.Label
    Friend WithEvents lblTempNorm As System.Windows.Forms.Label
    Friend WithEvents MainMenu As System.Windows.Forms.MenuStrip
    Friend WithEvents RegulatorButton As System.Windows.Forms.Button
    Friend WithEvents ComOutputBox As System.Windows.Forms.TextBox
    Friend WithEvents CurrentTempLabel As System.Windows.Forms.Label
    Friend WithEvents HintLabel As System.Windows.Forms.Label
    Friend WithEvents PollTimer As System.Windows.Forms.Timer
    Friend WithEvents OvenSerialPort As System.IO.Ports.SerialPort
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents EditParametersMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConsoleList As System.Windows.Forms.ListBox
    Friend WithEvents MainTabs As System.Windows.Forms.TabControl
    Friend WithEvents MainTab As System.Windows.Forms.TabPage
    Friend WithEvents ServerLogTab As System.Windows.Forms.TabPage
    Friend WithEvents ColumnTab As System.Windows.Forms.TabPage
    Friend WithEvents ComTab As System.Windows.Forms.TabPage
    Friend WithEvents DisconnectOvenButton As System.Windows.Forms.Button
    Friend WithEvents lblCOMportO As System.Windows.Forms.Label
    Protected WithEvents cboCOMportOven As System.Windows.Forms.ComboBox
    Friend WithEvents ConnectOvenButton As System.Windows.Forms.Button
    Friend WithEvents ColumnPortGroup As System.Windows.Forms.GroupBox
    Friend WithEvents OvenPortGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DisconnectColumnButton As System.Windows.Forms.Button
    Friend WithEvents ConnectColumnButton As System.Windows.Forms.Button
    Friend WithEvents lblCOMportC As System.Windows.Forms.Label
    Protected WithEvents cboCOMportCol As System.Windows.Forms.ComboBox
    Friend WithEvents RescanPortsButton As System.Windows.Forms.Button
    Friend WithEvents OvenStatusLabel As System.Windows.Forms.Label
    Friend WithEvents ColumnStatusLabel As System.Windows.Forms.Label
    Friend WithEvents UserIdBox As System.Windows.Forms.TextBox
    Friend WithEvents UserIdCaption As System.Windows.Forms.Label
    Friend WithEvents UserLabelBox As System.Windows.Forms.TextBox
    Friend WithEvents UserLabelCaption As System.Windows.Forms.Label
    Friend WithEvents OperatorIdBox As System.Windows.Forms.TextBox
    Friend WithEvents OperatorIdCaption As System.Windows.Forms.Label
    Friend WithEvents BeadSizeBox As System.Windows.Forms.TextBox
    Friend WithEvents BeadSizeCaption As System.Windows.Forms.Label
    Friend WithEvents BeadTypeBox As System.Windows.Forms.TextBox
    Friend WithEvents BeadTypeCaption As System.Windows.Forms.Label
    Friend WithEvents LengthBox As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents OuterDiameterBox As System.Windows.Forms.TextBox
    Friend WithEvents OuterDiameterCaption As System.Windows.Forms.Label
    Friend WithEvents InnerDiam As System.Windows.Forms.TextBox
    Friend WithEvents InnerDiameterCaption As System.Windows.Forms.Label
    Friend WithEvents PullDateBox As System.Windows.Forms.TextBox
    Friend WithEvents PullDateCaption As System.Windows.Forms.Label
    Friend WithEvents ColumnDataStatusLabel As System.Windows.Forms.Label
    Friend WithEvents ColumnMainStatusLabel As System.Windows.Forms.Label
    Friend WithEvents StatusTimer As System.Windows.Forms.Timer
    Friend WithEvents UseGroup As System.Windows.Forms.GroupBox
    Friend WithEvents UseCountCaption As System.Windows.Forms.Label
    Friend WithEvents UseCountBox As System.Windows.Forms.TextBox
    Friend WithEvents UseCyclesBox As System.Windows.Forms.TextBox
    Friend WithEvents UseCyclesCaption As System.Windows.Forms.Label
    Friend WithEvents UseMinutesCaption As System.Windows.Forms.Label
    Friend WithEvents UseMinutesBox As System.Windows.Forms.TextBox
    Friend WithEvents TagEditorMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LedRadioButton As System.Windows.Forms.RadioButton
    Friend WithEvents ComLogTab As System.Windows.Forms.TabPage
    Friend WithEvents ComLogList As System.Windows.Forms.ListBox
    Friend WithEvents TiltTab As System.Windows.Forms.TabPage
    Friend WithEvents TiltGroup As System.Windows.Forms.GroupBox
    Friend WithEvents WorkPositionBox As System.Windows.Forms.TextBox
    Friend WithEvents TiltPositionBox As System.Windows.Forms.TextBox
    Friend WithEvents WorkPositionCaption As System.Windows.Forms.Label
    Friend WithEvents btnWork As System.Windows.Forms.Button
    Friend WithEvents TiltButton As System.Windows.Forms.Button
    Friend WithEvents TiltSpeedCaption As System.Windows.Forms.Label
    Friend WithEvents TiltSpeedBox As System.Windows.Forms.TextBox
    Friend WithEvents TiltPositionCaption As System.Windows.Forms.Label
    Friend WithEvents TiltStatusLabel As System.Windows.Forms.Label
    Friend WithEvents ReturnCaption As System.Windows.Forms.Label
    Friend WithEvents TiltCaption As System.Windows.Forms.Label
    Friend WithEvents ReturnTimeBox As System.Windows.Forms.TextBox
    Friend WithEvents SpeedCaption As System.Windows.Forms.Label
    Friend WithEvents SecondsCaption As System.Windows.Forms.Label
    Friend WithEvents HelpToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents CopyButton As System.Windows.Forms.Button
    Friend WithEvents BottomLineLabel As System.Windows.Forms.Label

End Class
