<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsForm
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
        Me.ButtonLayout = New System.Windows.Forms.TableLayoutPanel()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.ShowGraphCheck = New System.Windows.Forms.CheckBox()
        Me.OptionCodeBox = New System.Windows.Forms.TextBox()
        Me.OptionCodeLabel = New System.Windows.Forms.Label()
        Me.ExpertModeCheck = New System.Windows.Forms.CheckBox()
        Me.AutoconnectCheck = New System.Windows.Forms.CheckBox()
        Me.LogComToFileCheck = New System.Windows.Forms.CheckBox()
        Me.CyclicTestCheck = New System.Windows.Forms.CheckBox()
        Me.TestCycleTimeBox = New System.Windows.Forms.TextBox()
        Me.CycleTimeLabel = New System.Windows.Forms.Label()
        Me.ComLogLevelLabel = New System.Windows.Forms.Label()
        Me.ComLogLevelBox = New System.Windows.Forms.TextBox()
        Me.ServerLogLevelLabel = New System.Windows.Forms.Label()
        Me.ServerLogLevelBox = New System.Windows.Forms.TextBox()
        Me.TempRangeLabel = New System.Windows.Forms.Label()
        Me.ButtonLayout.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButtonLayout
        '
        Me.ButtonLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonLayout.ColumnCount = 2
        Me.ButtonLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonLayout.Controls.Add(Me.OkButton, 0, 0)
        Me.ButtonLayout.Controls.Add(Me.CancelButton, 1, 0)
        Me.ButtonLayout.Location = New System.Drawing.Point(277, 274)
        Me.ButtonLayout.Name = "TableLayoutPanel1"
        Me.ButtonLayout.RowCount = 1
        Me.ButtonLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.ButtonLayout.Size = New System.Drawing.Size(146, 29)
        Me.ButtonLayout.TabIndex = 0
        '
        'OkButton
        '
        Me.OkButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OkButton.Location = New System.Drawing.Point(3, 3)
        Me.OkButton.Name = "OK_Button"
        Me.OkButton.Size = New System.Drawing.Size(67, 23)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Text = "OK"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton.Location = New System.Drawing.Point(76, 3)
        Me.CancelButton.Name = "Cancel_Button"
        Me.CancelButton.Size = New System.Drawing.Size(67, 23)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.Text = "Abbrechen"
        '
        'ShowGraphCheck
        '
        Me.ShowGraphCheck.AutoSize = True
        Me.ShowGraphCheck.Location = New System.Drawing.Point(30, 35)
        Me.ShowGraphCheck.Name = "ShowGraph"
        Me.ShowGraphCheck.Size = New System.Drawing.Size(198, 17)
        Me.ShowGraphCheck.TabIndex = 1
        Me.ShowGraphCheck.Text = "Liniengraph beim Start anzeigen"
        Me.ShowGraphCheck.UseVisualStyleBackColor = True
        '
        'OptionCodeBox
        '
        Me.OptionCodeBox.Location = New System.Drawing.Point(30, 233)
        Me.OptionCodeBox.Name = "OptionCode"
        Me.OptionCodeBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.OptionCodeBox.Size = New System.Drawing.Size(100, 20)
        Me.OptionCodeBox.TabIndex = 12
        '
        'OptionCodeLabel
        '
        Me.OptionCodeLabel.AutoSize = True
        Me.OptionCodeLabel.Location = New System.Drawing.Point(136, 236)
        Me.OptionCodeLabel.Name = "Label1"
        Me.OptionCodeLabel.Size = New System.Drawing.Size(66, 13)
        Me.OptionCodeLabel.TabIndex = 13
        Me.OptionCodeLabel.Text = "Optionscode"
        '
        'ExpertModeCheck
        '
        Me.ExpertModeCheck.AutoSize = True
        Me.ExpertModeCheck.Checked = True
        Me.ExpertModeCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ExpertModeCheck.Location = New System.Drawing.Point(30, 104)
        Me.ExpertModeCheck.Name = "ExpertMode"
        Me.ExpertModeCheck.Size = New System.Drawing.Size(158, 17)
        Me.ExpertModeCheck.TabIndex = 7
        Me.ExpertModeCheck.Text = "Expertenmodus (beta Feature)"
        Me.ExpertModeCheck.UseVisualStyleBackColor = True
        Me.ExpertModeCheck.Visible = False
        '
        'AutoconnectCheck
        '
        Me.AutoconnectCheck.AutoSize = True
        Me.AutoconnectCheck.Location = New System.Drawing.Point(30, 12)
        Me.AutoconnectCheck.Name = "AutoconnectCOM"
        Me.AutoconnectCheck.Size = New System.Drawing.Size(190, 17)
        Me.AutoconnectCheck.TabIndex = 0
        Me.AutoconnectCheck.Text = "Automatisch mit COM verbinden"
        Me.AutoconnectCheck.UseVisualStyleBackColor = True
        '
        'LogComToFileCheck
        '
        Me.LogComToFileCheck.AutoSize = True
        Me.LogComToFileCheck.Location = New System.Drawing.Point(30, 58)
        Me.LogComToFileCheck.Name = "LogCOMToFile"
        Me.LogComToFileCheck.Size = New System.Drawing.Size(226, 17)
        Me.LogComToFileCheck.TabIndex = 2
        Me.LogComToFileCheck.Text = "COM in Datei loggen (zum Weiterleiten)"
        Me.LogComToFileCheck.UseVisualStyleBackColor = True
        '
        'CyclicTestCheck
        '
        Me.CyclicTestCheck.AutoSize = True
        Me.CyclicTestCheck.Location = New System.Drawing.Point(30, 81)
        Me.CyclicTestCheck.Name = "CyclicTestMode"
        Me.CyclicTestCheck.Size = New System.Drawing.Size(232, 17)
        Me.CyclicTestCheck.TabIndex = 3
        Me.CyclicTestCheck.Text = "Zyklischer Testmodus: Aufzug von/nach 1"
        Me.CyclicTestCheck.UseVisualStyleBackColor = True
        '
        'TestCycleTimeBox
        '
        Me.TestCycleTimeBox.Location = New System.Drawing.Point(268, 79)
        Me.TestCycleTimeBox.Name = "TestCycleTime"
        Me.TestCycleTimeBox.Size = New System.Drawing.Size(52, 20)
        Me.TestCycleTimeBox.TabIndex = 4
        '
        'CycleTimeLabel
        '
        Me.CycleTimeLabel.AutoSize = True
        Me.CycleTimeLabel.Location = New System.Drawing.Point(326, 82)
        Me.CycleTimeLabel.Name = "lblSperCycle"
        Me.CycleTimeLabel.Size = New System.Drawing.Size(59, 13)
        Me.CycleTimeLabel.TabIndex = 5
        Me.CycleTimeLabel.Text = "Sek / Zyklus"
        '
        'ComLogLevelLabel
        '
        Me.ComLogLevelLabel.AutoSize = True
        Me.ComLogLevelLabel.Location = New System.Drawing.Point(136, 159)
        Me.ComLogLevelLabel.Name = "Label2"
        Me.ComLogLevelLabel.Size = New System.Drawing.Size(200, 13)
        Me.ComLogLevelLabel.TabIndex = 9
        Me.ComLogLevelLabel.Text = "Logging der seriellen Verbindung (nur COM)"
        '
        'ComLogLevelBox
        '
        Me.ComLogLevelBox.Location = New System.Drawing.Point(30, 156)
        Me.ComLogLevelBox.Name = "COMLogLevel"
        Me.ComLogLevelBox.Size = New System.Drawing.Size(100, 20)
        Me.ComLogLevelBox.TabIndex = 8
        '
        'ServerLogLevelLabel
        '
        Me.ServerLogLevelLabel.AutoSize = True
        Me.ServerLogLevelLabel.Location = New System.Drawing.Point(136, 185)
        Me.ServerLogLevelLabel.Name = "Label3"
        Me.ServerLogLevelLabel.Size = New System.Drawing.Size(207, 13)
        Me.ServerLogLevelLabel.TabIndex = 11
        Me.ServerLogLevelLabel.Text = "Logging des Server (acMonServerConsole.out)"
        '
        'ServerLogLevelBox
        '
        Me.ServerLogLevelBox.Location = New System.Drawing.Point(30, 182)
        Me.ServerLogLevelBox.Name = "ServerLogLevel"
        Me.ServerLogLevelBox.Size = New System.Drawing.Size(100, 20)
        Me.ServerLogLevelBox.TabIndex = 10
        '
        'TempRangeLabel
        '
        Me.TempRangeLabel.AutoSize = True
        Me.TempRangeLabel.Location = New System.Drawing.Point(27, 130)
        Me.TempRangeLabel.Name = "TempRange"
        Me.TempRangeLabel.Size = New System.Drawing.Size(75, 13)
        Me.TempRangeLabel.TabIndex = 14
        Me.TempRangeLabel.Text = "Temp. Rating:"
        '
        'OptionsForm
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        MyBase.CancelButton = Me.CancelButton
        Me.ClientSize = New System.Drawing.Size(435, 315)
        Me.Controls.Add(Me.TempRangeLabel)
        Me.Controls.Add(Me.ServerLogLevelLabel)
        Me.Controls.Add(Me.ServerLogLevelBox)
        Me.Controls.Add(Me.ComLogLevelLabel)
        Me.Controls.Add(Me.ComLogLevelBox)
        Me.Controls.Add(Me.CycleTimeLabel)
        Me.Controls.Add(Me.TestCycleTimeBox)
        Me.Controls.Add(Me.CyclicTestCheck)
        Me.Controls.Add(Me.LogComToFileCheck)
        Me.Controls.Add(Me.AutoconnectCheck)
        Me.Controls.Add(Me.ExpertModeCheck)
        Me.Controls.Add(Me.OptionCodeLabel)
        Me.Controls.Add(Me.OptionCodeBox)
        Me.Controls.Add(Me.ShowGraphCheck)
        Me.Controls.Add(Me.ButtonLayout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "LanreTec Optionen"
        Me.ButtonLayout.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonLayout As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents ShowGraphCheck As System.Windows.Forms.CheckBox
    Friend WithEvents OptionCodeBox As System.Windows.Forms.TextBox
    Friend WithEvents OptionCodeLabel As System.Windows.Forms.Label
    Friend WithEvents ExpertModeCheck As System.Windows.Forms.CheckBox
    Friend WithEvents AutoconnectCheck As System.Windows.Forms.CheckBox
    Friend WithEvents LogComToFileCheck As System.Windows.Forms.CheckBox
    Friend WithEvents CyclicTestCheck As System.Windows.Forms.CheckBox
    Friend WithEvents TestCycleTimeBox As System.Windows.Forms.TextBox
    Friend WithEvents CycleTimeLabel As System.Windows.Forms.Label
    Friend WithEvents ComLogLevelLabel As System.Windows.Forms.Label
    Friend WithEvents ComLogLevelBox As System.Windows.Forms.TextBox
    Friend WithEvents ServerLogLevelLabel As System.Windows.Forms.Label
    Friend WithEvents ServerLogLevelBox As System.Windows.Forms.TextBox
    Friend WithEvents TempRangeLabel As System.Windows.Forms.Label
End Class
