<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgTagEditor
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
        Me.WriteDataButton = New System.Windows.Forms.Button
        Me.UseGroup = New System.Windows.Forms.GroupBox
        Me.UseCountCaption = New System.Windows.Forms.Label
        Me.UseCountBox = New System.Windows.Forms.TextBox
        Me.ClearUseDataButton = New System.Windows.Forms.Button
        Me.UseCyclesBox = New System.Windows.Forms.TextBox
        Me.UseCyclesCaption = New System.Windows.Forms.Label
        Me.UseMinutesCaption = New System.Windows.Forms.Label
        Me.UseMinutesBox = New System.Windows.Forms.TextBox
        Me.DataGroup = New System.Windows.Forms.GroupBox
        Me.UserIdBox = New System.Windows.Forms.TextBox
        Me.UserIdCaption = New System.Windows.Forms.Label
        Me.UserLabelBox = New System.Windows.Forms.TextBox
        Me.UserLabelCaption = New System.Windows.Forms.Label
        Me.LengthBox = New System.Windows.Forms.TextBox
        Me.LengthCaption = New System.Windows.Forms.Label
        Me.OperatorIdBox = New System.Windows.Forms.TextBox
        Me.OperatorIdCaption = New System.Windows.Forms.Label
        Me.BeadSizeBox = New System.Windows.Forms.TextBox
        Me.BeadSizeCaption = New System.Windows.Forms.Label
        Me.BeadTypeBox = New System.Windows.Forms.TextBox
        Me.BeadTypeCaption = New System.Windows.Forms.Label
        Me.OuterDiamBox = New System.Windows.Forms.TextBox
        Me.OuterDiamCaption = New System.Windows.Forms.Label
        Me.InnerDiamBox = New System.Windows.Forms.TextBox
        Me.InnerDiamCaption = New System.Windows.Forms.Label
        Me.PullDateBox = New System.Windows.Forms.TextBox
        Me.PullDateCaption = New System.Windows.Forms.Label
        Me.SavePresetButton = New System.Windows.Forms.Button
        Me.ChecksumBox = New System.Windows.Forms.TextBox
        Me.LoadPresetButton = New System.Windows.Forms.Button
        Me.ChecksumCaption = New System.Windows.Forms.Label
        Me.DataVersionBox = New System.Windows.Forms.TextBox
        Me.DataVersionCaption = New System.Windows.Forms.Label
        Me.ZaldadorIdBox = New System.Windows.Forms.TextBox
        Me.ZaldadorIdCaption = New System.Windows.Forms.Label
        Me.UniqueBox = New System.Windows.Forms.TextBox
        Me.UniqueCaption = New System.Windows.Forms.Label
        Me.TodayButton = New System.Windows.Forms.Button
        Me.PresetGroup = New System.Windows.Forms.GroupBox
        Me.PreUserIdBox = New System.Windows.Forms.TextBox
        Me.PreUserIdCaption = New System.Windows.Forms.Label
        Me.PreUserLabelBox = New System.Windows.Forms.TextBox
        Me.PreUserLabelCaption = New System.Windows.Forms.Label
        Me.PreLengthBox = New System.Windows.Forms.TextBox
        Me.PreLengthCaption = New System.Windows.Forms.Label
        Me.PreOperatorIdBox = New System.Windows.Forms.TextBox
        Me.PreOperatorIdCaption = New System.Windows.Forms.Label
        Me.PreBeadSizeBox = New System.Windows.Forms.TextBox
        Me.PreBeadSizeCaption = New System.Windows.Forms.Label
        Me.PreBeadTypeBox = New System.Windows.Forms.TextBox
        Me.PreBeadTypeCaption = New System.Windows.Forms.Label
        Me.PreOuterDiamBox = New System.Windows.Forms.TextBox
        Me.PreOuterDiamCaption = New System.Windows.Forms.Label
        Me.PreInnerDiamBox = New System.Windows.Forms.TextBox
        Me.PreInnerDiamCaption = New System.Windows.Forms.Label
        Me.PrePullDateBox = New System.Windows.Forms.TextBox
        Me.PrePullDateCaption = New System.Windows.Forms.Label
        Me.PresetNoteCaption = New System.Windows.Forms.Label
        Me.IdGroup = New System.Windows.Forms.GroupBox
        Me.IdCaption = New System.Windows.Forms.Label
        Me.CopyDataButton = New System.Windows.Forms.Button
        Me.UseGroup.SuspendLayout()
        Me.DataGroup.SuspendLayout()
        Me.PresetGroup.SuspendLayout()
        Me.IdGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'WriteDataButton
        '
        Me.WriteDataButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.WriteDataButton.Location = New System.Drawing.Point(305, 234)
        Me.WriteDataButton.Name = "btnWriteData"
        Me.WriteDataButton.Size = New System.Drawing.Size(67, 23)
        Me.WriteDataButton.TabIndex = 2
        Me.WriteDataButton.Text = "Write"
        '
        'UseGroup
        '
        Me.UseGroup.Controls.Add(Me.UseCountCaption)
        Me.UseGroup.Controls.Add(Me.UseCountBox)
        Me.UseGroup.Controls.Add(Me.ClearUseDataButton)
        Me.UseGroup.Controls.Add(Me.UseCyclesBox)
        Me.UseGroup.Controls.Add(Me.UseCyclesCaption)
        Me.UseGroup.Controls.Add(Me.UseMinutesCaption)
        Me.UseGroup.Controls.Add(Me.UseMinutesBox)
        Me.UseGroup.Location = New System.Drawing.Point(379, 404)
        Me.UseGroup.Name = "grpUse"
        Me.UseGroup.Size = New System.Drawing.Size(259, 134)
        Me.UseGroup.TabIndex = 7
        Me.UseGroup.TabStop = False
        Me.UseGroup.Text = "Use Data"
        '
        'UseCountCaption
        '
        Me.UseCountCaption.AutoSize = True
        Me.UseCountCaption.Location = New System.Drawing.Point(23, 22)
        Me.UseCountCaption.Name = "Label15"
        Me.UseCountCaption.Size = New System.Drawing.Size(38, 13)
        Me.UseCountCaption.TabIndex = 4
        Me.UseCountCaption.Text = "Count"
        '
        'UseCountBox
        '
        Me.UseCountBox.Enabled = False
        Me.UseCountBox.Location = New System.Drawing.Point(137, 19)
        Me.UseCountBox.Name = "UseCount"
        Me.UseCountBox.Size = New System.Drawing.Size(84, 20)
        Me.UseCountBox.TabIndex = 1
        Me.UseCountBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ClearUseDataButton
        '
        Me.ClearUseDataButton.Location = New System.Drawing.Point(26, 97)
        Me.ClearUseDataButton.Name = "btnClearUseData"
        Me.ClearUseDataButton.Size = New System.Drawing.Size(195, 23)
        Me.ClearUseDataButton.TabIndex = 6
        Me.ClearUseDataButton.Text = "Clear Use Data"
        Me.ClearUseDataButton.UseVisualStyleBackColor = True
        '
        'UseCyclesBox
        '
        Me.UseCyclesBox.Enabled = False
        Me.UseCyclesBox.Location = New System.Drawing.Point(137, 71)
        Me.UseCyclesBox.Name = "UseCycles"
        Me.UseCyclesBox.Size = New System.Drawing.Size(84, 20)
        Me.UseCyclesBox.TabIndex = 5
        Me.UseCyclesBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UseCyclesCaption
        '
        Me.UseCyclesCaption.AutoSize = True
        Me.UseCyclesCaption.Location = New System.Drawing.Point(23, 74)
        Me.UseCyclesCaption.Name = "Label16"
        Me.UseCyclesCaption.Size = New System.Drawing.Size(44, 13)
        Me.UseCyclesCaption.TabIndex = 2
        Me.UseCyclesCaption.Text = "Cycles"
        '
        'UseMinutesCaption
        '
        Me.UseMinutesCaption.AutoSize = True
        Me.UseMinutesCaption.Location = New System.Drawing.Point(23, 48)
        Me.UseMinutesCaption.Name = "Label17"
        Me.UseMinutesCaption.Size = New System.Drawing.Size(35, 13)
        Me.UseMinutesCaption.TabIndex = 0
        Me.UseMinutesCaption.Text = "Minutes"
        '
        'UseMinutesBox
        '
        Me.UseMinutesBox.Enabled = False
        Me.UseMinutesBox.Location = New System.Drawing.Point(137, 45)
        Me.UseMinutesBox.Name = "UseMinutes"
        Me.UseMinutesBox.Size = New System.Drawing.Size(84, 20)
        Me.UseMinutesBox.TabIndex = 3
        Me.UseMinutesBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataGroup
        '
        Me.DataGroup.Controls.Add(Me.UserIdBox)
        Me.DataGroup.Controls.Add(Me.UserIdCaption)
        Me.DataGroup.Controls.Add(Me.UserLabelBox)
        Me.DataGroup.Controls.Add(Me.UserLabelCaption)
        Me.DataGroup.Controls.Add(Me.LengthBox)
        Me.DataGroup.Controls.Add(Me.LengthCaption)
        Me.DataGroup.Controls.Add(Me.OperatorIdBox)
        Me.DataGroup.Controls.Add(Me.OperatorIdCaption)
        Me.DataGroup.Controls.Add(Me.BeadSizeBox)
        Me.DataGroup.Controls.Add(Me.BeadSizeCaption)
        Me.DataGroup.Controls.Add(Me.BeadTypeBox)
        Me.DataGroup.Controls.Add(Me.BeadTypeCaption)
        Me.DataGroup.Controls.Add(Me.OuterDiamBox)
        Me.DataGroup.Controls.Add(Me.OuterDiamCaption)
        Me.DataGroup.Controls.Add(Me.InnerDiamBox)
        Me.DataGroup.Controls.Add(Me.InnerDiamCaption)
        Me.DataGroup.Controls.Add(Me.PullDateBox)
        Me.DataGroup.Controls.Add(Me.PullDateCaption)
        Me.DataGroup.Location = New System.Drawing.Point(379, 145)
        Me.DataGroup.Name = "grpData"
        Me.DataGroup.Size = New System.Drawing.Size(259, 253)
        Me.DataGroup.TabIndex = 6
        Me.DataGroup.TabStop = False
        Me.DataGroup.Text = "Tag Data"
        '
        'UserIdBox
        '
        Me.UserIdBox.Enabled = False
        Me.UserIdBox.Location = New System.Drawing.Point(137, 226)
        Me.UserIdBox.Name = "UserID"
        Me.UserIdBox.Size = New System.Drawing.Size(84, 20)
        Me.UserIdBox.TabIndex = 17
        Me.UserIdBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UserIdCaption
        '
        Me.UserIdCaption.AutoSize = True
        Me.UserIdCaption.Location = New System.Drawing.Point(23, 229)
        Me.UserIdCaption.Name = "Label13"
        Me.UserIdCaption.Size = New System.Drawing.Size(43, 13)
        Me.UserIdCaption.TabIndex = 16
        Me.UserIdCaption.Text = "User ID (Written)"
        '
        'UserLabelBox
        '
        Me.UserLabelBox.Enabled = False
        Me.UserLabelBox.Location = New System.Drawing.Point(137, 200)
        Me.UserLabelBox.Name = "UserLbl"
        Me.UserLabelBox.Size = New System.Drawing.Size(84, 20)
        Me.UserLabelBox.TabIndex = 15
        Me.UserLabelBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UserLabelCaption
        '
        Me.UserLabelCaption.AutoSize = True
        Me.UserLabelCaption.Location = New System.Drawing.Point(23, 203)
        Me.UserLabelCaption.Name = "UserLabel"
        Me.UserLabelCaption.Size = New System.Drawing.Size(91, 13)
        Me.UserLabelCaption.TabIndex = 14
        Me.UserLabelCaption.Text = "User Label (Pr)"
        '
        'LengthBox
        '
        Me.LengthBox.Enabled = False
        Me.LengthBox.Location = New System.Drawing.Point(137, 96)
        Me.LengthBox.Name = "Length"
        Me.LengthBox.Size = New System.Drawing.Size(84, 20)
        Me.LengthBox.TabIndex = 7
        Me.LengthBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LengthCaption
        '
        Me.LengthCaption.AutoSize = True
        Me.LengthCaption.Location = New System.Drawing.Point(23, 99)
        Me.LengthCaption.Name = "Label11"
        Me.LengthCaption.Size = New System.Drawing.Size(83, 13)
        Me.LengthCaption.TabIndex = 6
        Me.LengthCaption.Text = "Length (Meters)"
        '
        'OperatorIdBox
        '
        Me.OperatorIdBox.Enabled = False
        Me.OperatorIdBox.Location = New System.Drawing.Point(137, 174)
        Me.OperatorIdBox.Name = "OperatorID"
        Me.OperatorIdBox.Size = New System.Drawing.Size(84, 20)
        Me.OperatorIdBox.TabIndex = 13
        Me.OperatorIdBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OperatorIdCaption
        '
        Me.OperatorIdCaption.AutoSize = True
        Me.OperatorIdCaption.Location = New System.Drawing.Point(23, 177)
        Me.OperatorIdCaption.Name = "Label10"
        Me.OperatorIdCaption.Size = New System.Drawing.Size(83, 13)
        Me.OperatorIdCaption.TabIndex = 12
        Me.OperatorIdCaption.Text = "Operator's ID"
        '
        'BeadSizeBox
        '
        Me.BeadSizeBox.Enabled = False
        Me.BeadSizeBox.Location = New System.Drawing.Point(137, 148)
        Me.BeadSizeBox.Name = "BeadSize"
        Me.BeadSizeBox.Size = New System.Drawing.Size(84, 20)
        Me.BeadSizeBox.TabIndex = 11
        Me.BeadSizeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BeadSizeCaption
        '
        Me.BeadSizeCaption.AutoSize = True
        Me.BeadSizeCaption.Location = New System.Drawing.Point(23, 151)
        Me.BeadSizeCaption.Name = "Label9"
        Me.BeadSizeCaption.Size = New System.Drawing.Size(78, 13)
        Me.BeadSizeCaption.TabIndex = 10
        Me.BeadSizeCaption.Text = "Bead Size (µm)"
        '
        'BeadTypeBox
        '
        Me.BeadTypeBox.Enabled = False
        Me.BeadTypeBox.Location = New System.Drawing.Point(137, 122)
        Me.BeadTypeBox.Name = "BeadType"
        Me.BeadTypeBox.Size = New System.Drawing.Size(84, 20)
        Me.BeadTypeBox.TabIndex = 9
        Me.BeadTypeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BeadTypeCaption
        '
        Me.BeadTypeCaption.AutoSize = True
        Me.BeadTypeCaption.Location = New System.Drawing.Point(23, 125)
        Me.BeadTypeCaption.Name = "Label8"
        Me.BeadTypeCaption.Size = New System.Drawing.Size(80, 13)
        Me.BeadTypeCaption.TabIndex = 8
        Me.BeadTypeCaption.Text = "Bead Type (Maker)"
        '
        'OuterDiamBox
        '
        Me.OuterDiamBox.Enabled = False
        Me.OuterDiamBox.Location = New System.Drawing.Point(137, 70)
        Me.OuterDiamBox.Name = "OuterDiam"
        Me.OuterDiamBox.Size = New System.Drawing.Size(84, 20)
        Me.OuterDiamBox.TabIndex = 5
        Me.OuterDiamBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'OuterDiamCaption
        '
        Me.OuterDiamCaption.AutoSize = True
        Me.OuterDiamCaption.Location = New System.Drawing.Point(23, 73)
        Me.OuterDiamCaption.Name = "Label7"
        Me.OuterDiamCaption.Size = New System.Drawing.Size(103, 13)
        Me.OuterDiamCaption.TabIndex = 4
        Me.OuterDiamCaption.Text = "Outer Diameter (0.D)"
        '
        'InnerDiamBox
        '
        Me.InnerDiamBox.Enabled = False
        Me.InnerDiamBox.Location = New System.Drawing.Point(137, 44)
        Me.InnerDiamBox.Name = "InnerDiam"
        Me.InnerDiamBox.Size = New System.Drawing.Size(84, 20)
        Me.InnerDiamBox.TabIndex = 3
        Me.InnerDiamBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'InnerDiamCaption
        '
        Me.InnerDiamCaption.AutoSize = True
        Me.InnerDiamCaption.Location = New System.Drawing.Point(23, 47)
        Me.InnerDiamCaption.Name = "Label6"
        Me.InnerDiamCaption.Size = New System.Drawing.Size(99, 13)
        Me.InnerDiamCaption.TabIndex = 2
        Me.InnerDiamCaption.Text = "Inner Diameter (I.D)"
        '
        'PullDateBox
        '
        Me.PullDateBox.Enabled = False
        Me.PullDateBox.Location = New System.Drawing.Point(137, 18)
        Me.PullDateBox.Name = "PullDate"
        Me.PullDateBox.Size = New System.Drawing.Size(84, 20)
        Me.PullDateBox.TabIndex = 1
        Me.PullDateBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PullDateCaption
        '
        Me.PullDateCaption.AutoSize = True
        Me.PullDateCaption.Location = New System.Drawing.Point(23, 21)
        Me.PullDateCaption.Name = "Label5"
        Me.PullDateCaption.Size = New System.Drawing.Size(107, 13)
        Me.PullDateCaption.TabIndex = 0
        Me.PullDateCaption.Text = "Pull Date"
        '
        'SavePresetButton
        '
        Me.SavePresetButton.Location = New System.Drawing.Point(152, 259)
        Me.SavePresetButton.Name = "btnSavePreset"
        Me.SavePresetButton.Size = New System.Drawing.Size(125, 23)
        Me.SavePresetButton.TabIndex = 20
        Me.SavePresetButton.Text = "Save Preset"
        Me.SavePresetButton.UseVisualStyleBackColor = True
        '
        'ChecksumBox
        '
        Me.ChecksumBox.Enabled = False
        Me.ChecksumBox.Location = New System.Drawing.Point(137, 96)
        Me.ChecksumBox.Name = "Checksum"
        Me.ChecksumBox.Size = New System.Drawing.Size(84, 20)
        Me.ChecksumBox.TabIndex = 7
        Me.ChecksumBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'LoadPresetButton
        '
        Me.LoadPresetButton.Location = New System.Drawing.Point(6, 259)
        Me.LoadPresetButton.Name = "btnLoadPreset"
        Me.LoadPresetButton.Size = New System.Drawing.Size(125, 23)
        Me.LoadPresetButton.TabIndex = 19
        Me.LoadPresetButton.Text = "Load Preset"
        Me.LoadPresetButton.UseVisualStyleBackColor = True
        '
        'ChecksumCaption
        '
        Me.ChecksumCaption.AutoSize = True
        Me.ChecksumCaption.Location = New System.Drawing.Point(23, 99)
        Me.ChecksumCaption.Name = "Label14"
        Me.ChecksumCaption.Size = New System.Drawing.Size(57, 13)
        Me.ChecksumCaption.TabIndex = 6
        Me.ChecksumCaption.Text = "Checksum"
        '
        'DataVersionBox
        '
        Me.DataVersionBox.Enabled = False
        Me.DataVersionBox.Location = New System.Drawing.Point(137, 70)
        Me.DataVersionBox.Name = "DataVersion"
        Me.DataVersionBox.Size = New System.Drawing.Size(84, 20)
        Me.DataVersionBox.TabIndex = 5
        Me.DataVersionBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DataVersionCaption
        '
        Me.DataVersionCaption.AutoSize = True
        Me.DataVersionCaption.Location = New System.Drawing.Point(23, 73)
        Me.DataVersionCaption.Name = "Label4"
        Me.DataVersionCaption.Size = New System.Drawing.Size(65, 13)
        Me.DataVersionCaption.TabIndex = 4
        Me.DataVersionCaption.Text = "DataVersion"
        '
        'ZaldadorIdBox
        '
        Me.ZaldadorIdBox.Enabled = False
        Me.ZaldadorIdBox.Location = New System.Drawing.Point(137, 44)
        Me.ZaldadorIdBox.Name = "ZaldadorID"
        Me.ZaldadorIdBox.Size = New System.Drawing.Size(84, 20)
        Me.ZaldadorIdBox.TabIndex = 3
        Me.ZaldadorIdBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ZaldadorIdCaption
        '
        Me.ZaldadorIdCaption.AutoSize = True
        Me.ZaldadorIdCaption.Location = New System.Drawing.Point(23, 47)
        Me.ZaldadorIdCaption.Name = "Label3"
        Me.ZaldadorIdCaption.Size = New System.Drawing.Size(63, 13)
        Me.ZaldadorIdCaption.TabIndex = 2
        Me.ZaldadorIdCaption.Text = "Pull Data ID"
        '
        'UniqueBox
        '
        Me.UniqueBox.Enabled = False
        Me.UniqueBox.Location = New System.Drawing.Point(137, 18)
        Me.UniqueBox.Name = "Unique"
        Me.UniqueBox.Size = New System.Drawing.Size(84, 20)
        Me.UniqueBox.TabIndex = 1
        Me.UniqueBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'UniqueCaption
        '
        Me.UniqueCaption.AutoSize = True
        Me.UniqueCaption.Location = New System.Drawing.Point(23, 21)
        Me.UniqueCaption.Name = "Label2"
        Me.UniqueCaption.Size = New System.Drawing.Size(55, 13)
        Me.UniqueCaption.TabIndex = 0
        Me.UniqueCaption.Text = "Unique ID"
        '
        'TodayButton
        '
        Me.TodayButton.Location = New System.Drawing.Point(227, 16)
        Me.TodayButton.Name = "btnToday"
        Me.TodayButton.Size = New System.Drawing.Size(50, 23)
        Me.TodayButton.TabIndex = 2
        Me.TodayButton.Text = "Today"
        Me.TodayButton.UseVisualStyleBackColor = True
        '
        'PresetGroup
        '
        Me.PresetGroup.Controls.Add(Me.LoadPresetButton)
        Me.PresetGroup.Controls.Add(Me.SavePresetButton)
        Me.PresetGroup.Controls.Add(Me.PreUserIdBox)
        Me.PresetGroup.Controls.Add(Me.PreUserIdCaption)
        Me.PresetGroup.Controls.Add(Me.TodayButton)
        Me.PresetGroup.Controls.Add(Me.PreUserLabelBox)
        Me.PresetGroup.Controls.Add(Me.PreUserLabelCaption)
        Me.PresetGroup.Controls.Add(Me.PreLengthBox)
        Me.PresetGroup.Controls.Add(Me.PreLengthCaption)
        Me.PresetGroup.Controls.Add(Me.PreOperatorIdBox)
        Me.PresetGroup.Controls.Add(Me.PreOperatorIdCaption)
        Me.PresetGroup.Controls.Add(Me.PreBeadSizeBox)
        Me.PresetGroup.Controls.Add(Me.PreBeadSizeCaption)
        Me.PresetGroup.Controls.Add(Me.PreBeadTypeBox)
        Me.PresetGroup.Controls.Add(Me.PreBeadTypeCaption)
        Me.PresetGroup.Controls.Add(Me.PreOuterDiamBox)
        Me.PresetGroup.Controls.Add(Me.PreOuterDiamCaption)
        Me.PresetGroup.Controls.Add(Me.PreInnerDiamBox)
        Me.PresetGroup.Controls.Add(Me.PreInnerDiamCaption)
        Me.PresetGroup.Controls.Add(Me.PrePullDateBox)
        Me.PresetGroup.Controls.Add(Me.PrePullDateCaption)
        Me.PresetGroup.Location = New System.Drawing.Point(12, 145)
        Me.PresetGroup.Name = "grpPreset"
        Me.PresetGroup.Size = New System.Drawing.Size(287, 298)
        Me.PresetGroup.TabIndex = 0
        Me.PresetGroup.TabStop = False
        Me.PresetGroup.Text = "Preset Data"
        '
        'PreUserIdBox
        '
        Me.PreUserIdBox.Location = New System.Drawing.Point(137, 226)
        Me.PreUserIdBox.Name = "PreUserID"
        Me.PreUserIdBox.Size = New System.Drawing.Size(84, 20)
        Me.PreUserIdBox.TabIndex = 18
        Me.PreUserIdBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PreUserIdCaption
        '
        Me.PreUserIdCaption.AutoSize = True
        Me.PreUserIdCaption.Location = New System.Drawing.Point(24, 229)
        Me.PreUserIdCaption.Name = "Label12"
        Me.PreUserIdCaption.Size = New System.Drawing.Size(43, 13)
        Me.PreUserIdCaption.TabIndex = 17
        Me.PreUserIdCaption.Text = "User ID (Written)"
        '
        'PreUserLabelBox
        '
        Me.PreUserLabelBox.Location = New System.Drawing.Point(137, 200)
        Me.PreUserLabelBox.Name = "PreUserLbl"
        Me.PreUserLabelBox.Size = New System.Drawing.Size(84, 20)
        Me.PreUserLabelBox.TabIndex = 16
        Me.PreUserLabelBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PreUserLabelCaption
        '
        Me.PreUserLabelCaption.AutoSize = True
        Me.PreUserLabelCaption.Location = New System.Drawing.Point(24, 203)
        Me.PreUserLabelCaption.Name = "Label18"
        Me.PreUserLabelCaption.Size = New System.Drawing.Size(91, 13)
        Me.PreUserLabelCaption.TabIndex = 15
        Me.PreUserLabelCaption.Text = "User Label (Pr)"
        '
        'PreLengthBox
        '
        Me.PreLengthBox.Location = New System.Drawing.Point(137, 96)
        Me.PreLengthBox.Name = "PreLength"
        Me.PreLengthBox.Size = New System.Drawing.Size(84, 20)
        Me.PreLengthBox.TabIndex = 8
        Me.PreLengthBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PreLengthCaption
        '
        Me.PreLengthCaption.AutoSize = True
        Me.PreLengthCaption.Location = New System.Drawing.Point(23, 99)
        Me.PreLengthCaption.Name = "Label19"
        Me.PreLengthCaption.Size = New System.Drawing.Size(83, 13)
        Me.PreLengthCaption.TabIndex = 7
        Me.PreLengthCaption.Text = "Length (Meters)"
        '
        'PreOperatorIdBox
        '
        Me.PreOperatorIdBox.Location = New System.Drawing.Point(137, 174)
        Me.PreOperatorIdBox.Name = "PreOperatorID"
        Me.PreOperatorIdBox.Size = New System.Drawing.Size(84, 20)
        Me.PreOperatorIdBox.TabIndex = 14
        Me.PreOperatorIdBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PreOperatorIdCaption
        '
        Me.PreOperatorIdCaption.AutoSize = True
        Me.PreOperatorIdCaption.Location = New System.Drawing.Point(23, 177)
        Me.PreOperatorIdCaption.Name = "Label20"
        Me.PreOperatorIdCaption.Size = New System.Drawing.Size(83, 13)
        Me.PreOperatorIdCaption.TabIndex = 13
        Me.PreOperatorIdCaption.Text = "Operator's ID"
        '
        'PreBeadSizeBox
        '
        Me.PreBeadSizeBox.Location = New System.Drawing.Point(137, 148)
        Me.PreBeadSizeBox.Name = "PreBeadSize"
        Me.PreBeadSizeBox.Size = New System.Drawing.Size(84, 20)
        Me.PreBeadSizeBox.TabIndex = 12
        Me.PreBeadSizeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PreBeadSizeCaption
        '
        Me.PreBeadSizeCaption.AutoSize = True
        Me.PreBeadSizeCaption.Location = New System.Drawing.Point(23, 151)
        Me.PreBeadSizeCaption.Name = "Label21"
        Me.PreBeadSizeCaption.Size = New System.Drawing.Size(78, 13)
        Me.PreBeadSizeCaption.TabIndex = 11
        Me.PreBeadSizeCaption.Text = "Bead Size (µm)"
        '
        'PreBeadTypeBox
        '
        Me.PreBeadTypeBox.Location = New System.Drawing.Point(137, 122)
        Me.PreBeadTypeBox.Name = "PreBeadType"
        Me.PreBeadTypeBox.Size = New System.Drawing.Size(84, 20)
        Me.PreBeadTypeBox.TabIndex = 10
        Me.PreBeadTypeBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PreBeadTypeCaption
        '
        Me.PreBeadTypeCaption.AutoSize = True
        Me.PreBeadTypeCaption.Location = New System.Drawing.Point(23, 125)
        Me.PreBeadTypeCaption.Name = "Label22"
        Me.PreBeadTypeCaption.Size = New System.Drawing.Size(80, 13)
        Me.PreBeadTypeCaption.TabIndex = 9
        Me.PreBeadTypeCaption.Text = "Bead Type (Maker)"
        '
        'PreOuterDiamBox
        '
        Me.PreOuterDiamBox.Location = New System.Drawing.Point(137, 70)
        Me.PreOuterDiamBox.Name = "PreOuterDiam"
        Me.PreOuterDiamBox.Size = New System.Drawing.Size(84, 20)
        Me.PreOuterDiamBox.TabIndex = 6
        Me.PreOuterDiamBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PreOuterDiamCaption
        '
        Me.PreOuterDiamCaption.AutoSize = True
        Me.PreOuterDiamCaption.Location = New System.Drawing.Point(23, 73)
        Me.PreOuterDiamCaption.Name = "Label23"
        Me.PreOuterDiamCaption.Size = New System.Drawing.Size(103, 13)
        Me.PreOuterDiamCaption.TabIndex = 5
        Me.PreOuterDiamCaption.Text = "Outer Diameter (0.D)"
        '
        'PreInnerDiamBox
        '
        Me.PreInnerDiamBox.Location = New System.Drawing.Point(137, 44)
        Me.PreInnerDiamBox.Name = "PreInnerDiam"
        Me.PreInnerDiamBox.Size = New System.Drawing.Size(84, 20)
        Me.PreInnerDiamBox.TabIndex = 4
        Me.PreInnerDiamBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PreInnerDiamCaption
        '
        Me.PreInnerDiamCaption.AutoSize = True
        Me.PreInnerDiamCaption.Location = New System.Drawing.Point(23, 47)
        Me.PreInnerDiamCaption.Name = "Label24"
        Me.PreInnerDiamCaption.Size = New System.Drawing.Size(99, 13)
        Me.PreInnerDiamCaption.TabIndex = 3
        Me.PreInnerDiamCaption.Text = "Inner Diameter (I.D)"
        '
        'PrePullDateBox
        '
        Me.PrePullDateBox.Location = New System.Drawing.Point(137, 18)
        Me.PrePullDateBox.Name = "PrePullDate"
        Me.PrePullDateBox.Size = New System.Drawing.Size(84, 20)
        Me.PrePullDateBox.TabIndex = 1
        Me.PrePullDateBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'PrePullDateCaption
        '
        Me.PrePullDateCaption.AutoSize = True
        Me.PrePullDateCaption.Location = New System.Drawing.Point(23, 21)
        Me.PrePullDateCaption.Name = "Label25"
        Me.PrePullDateCaption.Size = New System.Drawing.Size(107, 13)
        Me.PrePullDateCaption.TabIndex = 0
        Me.PrePullDateCaption.Text = "Pull Date"
        '
        'PresetNoteCaption
        '
        Me.PresetNoteCaption.AutoSize = True
        Me.PresetNoteCaption.Location = New System.Drawing.Point(306, 218)
        Me.PresetNoteCaption.Name = "Label29"
        Me.PresetNoteCaption.Size = New System.Drawing.Size(66, 13)
        Me.PresetNoteCaption.TabIndex = 1
        Me.PresetNoteCaption.Text = "Pull Length"
        '
        'IdGroup
        '
        Me.IdGroup.Controls.Add(Me.ChecksumBox)
        Me.IdGroup.Controls.Add(Me.ChecksumCaption)
        Me.IdGroup.Controls.Add(Me.UniqueCaption)
        Me.IdGroup.Controls.Add(Me.UniqueBox)
        Me.IdGroup.Controls.Add(Me.ZaldadorIdCaption)
        Me.IdGroup.Controls.Add(Me.ZaldadorIdBox)
        Me.IdGroup.Controls.Add(Me.DataVersionCaption)
        Me.IdGroup.Controls.Add(Me.DataVersionBox)
        Me.IdGroup.Location = New System.Drawing.Point(379, 12)
        Me.IdGroup.Name = "grpID"
        Me.IdGroup.Size = New System.Drawing.Size(259, 127)
        Me.IdGroup.TabIndex = 5
        Me.IdGroup.TabStop = False
        Me.IdGroup.Text = "Tag ID Data"
        '
        'IdCaption
        '
        Me.IdCaption.AutoSize = True
        Me.IdCaption.Location = New System.Drawing.Point(310, 296)
        Me.IdCaption.Name = "Label1"
        Me.IdCaption.Size = New System.Drawing.Size(57, 13)
        Me.IdCaption.TabIndex = 3
        Me.IdCaption.Text = "Tag Label"
        '
        'CopyDataButton
        '
        Me.CopyDataButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CopyDataButton.Location = New System.Drawing.Point(305, 312)
        Me.CopyDataButton.Name = "btnCopyData"
        Me.CopyDataButton.Size = New System.Drawing.Size(67, 23)
        Me.CopyDataButton.TabIndex = 4
        Me.CopyDataButton.Text = "Copy"
        '
        'dlgTagEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(652, 551)
        Me.Controls.Add(Me.IdCaption)
        Me.Controls.Add(Me.CopyDataButton)
        Me.Controls.Add(Me.IdGroup)
        Me.Controls.Add(Me.PresetNoteCaption)
        Me.Controls.Add(Me.WriteDataButton)
        Me.Controls.Add(Me.UseGroup)
        Me.Controls.Add(Me.DataGroup)
        Me.Controls.Add(Me.PresetGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgTagEditor"
        Me.ShowInTaskbar = False
        Me.Text = "Evnerix Reagent Tag Editor"
        Me.UseGroup.ResumeLayout(False)
        Me.UseGroup.PerformLayout()
        Me.DataGroup.ResumeLayout(False)
        Me.DataGroup.PerformLayout()
        Me.PresetGroup.ResumeLayout(False)
        Me.PresetGroup.PerformLayout()
        Me.IdGroup.ResumeLayout(False)
        Me.IdGroup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents WriteDataButton As System.Windows.Forms.Button
    Friend WithEvents UseGroup As System.Windows.Forms.GroupBox
    Friend WithEvents UseCountCaption As System.Windows.Forms.Label
    Friend WithEvents UseCountBox As System.Windows.Forms.TextBox
    Friend WithEvents UseCyclesBox As System.Windows.Forms.TextBox
    Friend WithEvents UseCyclesCaption As System.Windows.Forms.Label
    Friend WithEvents UseMinutesCaption As System.Windows.Forms.Label
    Friend WithEvents UseMinutesBox As System.Windows.Forms.TextBox
    Friend WithEvents DataGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ChecksumBox As System.Windows.Forms.TextBox
    Friend WithEvents ChecksumCaption As System.Windows.Forms.Label
    Friend WithEvents UserIdBox As System.Windows.Forms.TextBox
    Friend WithEvents UserIdCaption As System.Windows.Forms.Label
    Friend WithEvents UserLabelBox As System.Windows.Forms.TextBox
    Friend WithEvents UserLabelCaption As System.Windows.Forms.Label
    Friend WithEvents LengthBox As System.Windows.Forms.TextBox
    Friend WithEvents LengthCaption As System.Windows.Forms.Label
    Friend WithEvents OperatorIdBox As System.Windows.Forms.TextBox
    Friend WithEvents OperatorIdCaption As System.Windows.Forms.Label
    Friend WithEvents BeadSizeBox As System.Windows.Forms.TextBox
    Friend WithEvents BeadSizeCaption As System.Windows.Forms.Label
    Friend WithEvents BeadTypeBox As System.Windows.Forms.TextBox
    Friend WithEvents BeadTypeCaption As System.Windows.Forms.Label
    Friend WithEvents OuterDiamBox As System.Windows.Forms.TextBox
    Friend WithEvents OuterDiamCaption As System.Windows.Forms.Label
    Friend WithEvents InnerDiamBox As System.Windows.Forms.TextBox
    Friend WithEvents InnerDiamCaption As System.Windows.Forms.Label
    Friend WithEvents PullDateBox As System.Windows.Forms.TextBox
    Friend WithEvents PullDateCaption As System.Windows.Forms.Label
    Friend WithEvents DataVersionBox As System.Windows.Forms.TextBox
    Friend WithEvents DataVersionCaption As System.Windows.Forms.Label
    Friend WithEvents ZaldadorIdBox As System.Windows.Forms.TextBox
    Friend WithEvents ZaldadorIdCaption As System.Windows.Forms.Label
    Friend WithEvents UniqueBox As System.Windows.Forms.TextBox
    Friend WithEvents UniqueCaption As System.Windows.Forms.Label
    Friend WithEvents ClearUseDataButton As System.Windows.Forms.Button
    Friend WithEvents TodayButton As System.Windows.Forms.Button
    Friend WithEvents LoadPresetButton As System.Windows.Forms.Button
    Friend WithEvents SavePresetButton As System.Windows.Forms.Button
    Friend WithEvents PresetGroup As System.Windows.Forms.GroupBox
    Friend WithEvents PreUserIdBox As System.Windows.Forms.TextBox
    Friend WithEvents PreUserIdCaption As System.Windows.Forms.Label
    Friend WithEvents PreUserLabelBox As System.Windows.Forms.TextBox
    Friend WithEvents PreUserLabelCaption As System.Windows.Forms.Label
    Friend WithEvents PreLengthBox As System.Windows.Forms.TextBox
    Friend WithEvents PreLengthCaption As System.Windows.Forms.Label
    Friend WithEvents PreOperatorIdBox As System.Windows.Forms.TextBox
    Friend WithEvents PreOperatorIdCaption As System.Windows.Forms.Label
    Friend WithEvents PreBeadSizeBox As System.Windows.Forms.TextBox
    Friend WithEvents PreBeadSizeCaption As System.Windows.Forms.Label
    Friend WithEvents PreBeadTypeBox As System.Windows.Forms.TextBox
    Friend WithEvents PreBeadTypeCaption As System.Windows.Forms.Label
    Friend WithEvents PreOuterDiamBox As System.Windows.Forms.TextBox
    Friend WithEvents PreOuterDiamCaption As System.Windows.Forms.Label
    Friend WithEvents PreInnerDiamBox As System.Windows.Forms.TextBox
    Friend WithEvents PreInnerDiamCaption As System.Windows.Forms.Label
    Friend WithEvents PrePullDateBox As System.Windows.Forms.TextBox
    Friend WithEvents PrePullDateCaption As System.Windows.Forms.Label
    Friend WithEvents PresetNoteCaption As System.Windows.Forms.Label
    Friend WithEvents IdGroup As System.Windows.Forms.GroupBox
    Friend WithEvents IdCaption As System.Windows.Forms.Label
    Friend WithEvents CopyDataButton As System.Windows.Forms.Button
End Class
