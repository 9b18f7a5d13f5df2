<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend NotInheritable Class ParameterForm
  Inherits System.Windows.Forms.Form

  <System.Diagnostics.DebuggerNonUserCode()>
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  Private components As System.ComponentModel.IContainer

  <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Me.ParmList = New System.Windows.Forms.DataGridView()
    Me.No = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Parameter = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.Value = New System.Windows.Forms.DataGridViewTextBoxColumn()
    Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
    Me.ActionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.SaveParametersToRegulatorMemoryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ExitWithoutSavingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ReadParametersFromRegulatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.ResetRegulatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
    Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
    CType(Me.ParmList, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.MenuStrip1.SuspendLayout()
    Me.SuspendLayout()
    '
    'ParmList
    '
    Me.ParmList.AllowUserToAddRows = False
    Me.ParmList.AllowUserToDeleteRows = False
    Me.ParmList.AllowUserToResizeRows = False
    Me.ParmList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.ParmList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.No, Me.Parameter, Me.Value})
    Me.ParmList.Dock = System.Windows.Forms.DockStyle.Fill
    Me.ParmList.Location = New System.Drawing.Point(0, 24)
    Me.ParmList.Name = StringResolver.ResolveString(1738891220)
    Me.ParmList.Size = New System.Drawing.Size(405, 479)
    Me.ParmList.TabIndex = 0
    '
    'No
    '
    Me.No.HeaderText = StringResolver.ResolveString(1738891237)
    Me.No.Name = StringResolver.ResolveString(1738891237)
    Me.No.ReadOnly = True
    Me.No.Width = 30
    '
    'Parameter
    '
    Me.Parameter.HeaderText = StringResolver.ResolveString(1738891260)
    Me.Parameter.Name = StringResolver.ResolveString(1738891260)
    Me.Parameter.ReadOnly = True
    Me.Parameter.Width = 200
    '
    'Value
    '
    Me.Value.HeaderText = StringResolver.ResolveString(1738890764)
    Me.Value.Name = StringResolver.ResolveString(1738890764)
    '
    'MenuStrip1
    '
    Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActionsToolStripMenuItem})
    Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
    Me.MenuStrip1.Name = StringResolver.ResolveString(1738893247)
    Me.MenuStrip1.Size = New System.Drawing.Size(405, 24)
    Me.MenuStrip1.TabIndex = 1
    Me.MenuStrip1.Text = StringResolver.ResolveString(1738893247)
    '
    'ActionsToolStripMenuItem
    '
    Me.ActionsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetRegulatorToolStripMenuItem, Me.ReadParametersFromRegulatorToolStripMenuItem, Me.SaveParametersToRegulatorMemoryToolStripMenuItem, Me.ExitWithoutSavingToolStripMenuItem})
    Me.ActionsToolStripMenuItem.Name = StringResolver.ResolveString(1738890776)
    Me.ActionsToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
    Me.ActionsToolStripMenuItem.Text = StringResolver.ResolveString(1738890809)
    '
    'SaveParametersToRegulatorMemoryToolStripMenuItem
    '
    Me.SaveParametersToRegulatorMemoryToolStripMenuItem.Name = StringResolver.ResolveString(1738890827)
    Me.SaveParametersToRegulatorMemoryToolStripMenuItem.Size = New System.Drawing.Size(332, 22)
    Me.SaveParametersToRegulatorMemoryToolStripMenuItem.Text = StringResolver.ResolveString(1738890876)
    '
    'ExitWithoutSavingToolStripMenuItem
    '
    Me.ExitWithoutSavingToolStripMenuItem.Name = StringResolver.ResolveString(1738890920)
    Me.ExitWithoutSavingToolStripMenuItem.Size = New System.Drawing.Size(332, 22)
    Me.ExitWithoutSavingToolStripMenuItem.Text = StringResolver.ResolveString(1738890951)
    '
    'ReadParametersFromRegulatorToolStripMenuItem
    '
    Me.ReadParametersFromRegulatorToolStripMenuItem.Name = StringResolver.ResolveString(1738890981)
    Me.ReadParametersFromRegulatorToolStripMenuItem.Size = New System.Drawing.Size(285, 22)
    Me.ReadParametersFromRegulatorToolStripMenuItem.Text = StringResolver.ResolveString(1738890538)
    '
    'ResetRegulatorToolStripMenuItem
    '
    Me.ResetRegulatorToolStripMenuItem.Name = StringResolver.ResolveString(1738890573)
    Me.ResetRegulatorToolStripMenuItem.Size = New System.Drawing.Size(332, 22)
    Me.ResetRegulatorToolStripMenuItem.Text = StringResolver.ResolveString(1738890599)
    '
    'Timer1
    '
    Me.Timer1.Interval = 4000
    '
    'ParameterForm
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(405, 503)
    Me.Controls.Add(Me.ParmList)
    Me.Controls.Add(Me.MenuStrip1)
    Me.MainMenuStrip = Me.MenuStrip1
    Me.Name = StringResolver.ResolveString(1738890671)
    Me.Text = StringResolver.ResolveString(1738890671)
    CType(Me.ParmList, System.ComponentModel.ISupportInitialize).EndInit()
    Me.MenuStrip1.ResumeLayout(False)
    Me.MenuStrip1.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub

  Friend WithEvents ParmList As System.Windows.Forms.DataGridView
  Friend WithEvents No As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Parameter As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Value As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
  Friend WithEvents ActionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ReadParametersFromRegulatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents SaveParametersToRegulatorMemoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ExitWithoutSavingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ResetRegulatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents Timer1 As System.Windows.Forms.Timer

End Class
