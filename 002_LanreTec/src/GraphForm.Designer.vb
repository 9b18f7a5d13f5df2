<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class GraphForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal e As Boolean)
        Try
            If e AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(e)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GraphForm))
        Me.PicGraph = New System.Windows.Forms.PictureBox()
        Me.LbSetpoint = New System.Windows.Forms.Label()
        Me.LbT1Oven = New System.Windows.Forms.Label()
        Me.LbT2Heatsink = New System.Windows.Forms.Label()
        Me.LbSecPerDiv = New System.Windows.Forms.Label()
        Me.LbDegPerDiv = New System.Windows.Forms.Label()
        Me.LbD = New System.Windows.Forms.Label()
        Me.LbI = New System.Windows.Forms.Label()
        Me.LbP = New System.Windows.Forms.Label()
        Me.Lb0 = New System.Windows.Forms.Label()
        Me.Lb1 = New System.Windows.Forms.Label()
        Me.Lb2 = New System.Windows.Forms.Label()
        Me.Lb3 = New System.Windows.Forms.Label()
        Me.Lb4 = New System.Windows.Forms.Label()
        Me.Lb5 = New System.Windows.Forms.Label()
        Me.Lb5n = New System.Windows.Forms.Label()
        Me.Lb4n = New System.Windows.Forms.Label()
        Me.Lb3n = New System.Windows.Forms.Label()
        Me.Lb2n = New System.Windows.Forms.Label()
        Me.Lb1n = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Lb6 = New System.Windows.Forms.Label()
        Me.Lb7 = New System.Windows.Forms.Label()
        Me.Lb8 = New System.Windows.Forms.Label()
        CType(Me.PicGraph, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PicGraph
        '
        Me.PicGraph.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PicGraph.BackColor = System.Drawing.Color.Black
        Me.PicGraph.Image = CType(resources.GetObject(StringResolver.ResolveString(1738890689)), System.Drawing.Image)
        Me.PicGraph.InitialImage = Nothing
        Me.PicGraph.Location = New System.Drawing.Point(0, 0)
        Me.PicGraph.Name = StringResolver.ResolveString(1738890708)
        Me.PicGraph.Size = New System.Drawing.Size(533, 250)
        Me.PicGraph.TabIndex = 2
        Me.PicGraph.TabStop = False
        '
        'LbSetpoint
        '
        Me.LbSetpoint.AutoEllipsis = True
        Me.LbSetpoint.BackColor = System.Drawing.Color.Black
        Me.LbSetpoint.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LbSetpoint.ForeColor = System.Drawing.Color.Pink
        Me.LbSetpoint.Location = New System.Drawing.Point(0, 0)
        Me.LbSetpoint.Margin = New System.Windows.Forms.Padding(0)
        Me.LbSetpoint.Name = StringResolver.ResolveString(1738890725)
        Me.LbSetpoint.Size = New System.Drawing.Size(111, 21)
        Me.LbSetpoint.TabIndex = 4
        Me.LbSetpoint.Text = StringResolver.ResolveString(1738890740)
        '
        'LbT1Oven
        '
        Me.LbT1Oven.AutoEllipsis = True
        Me.LbT1Oven.BackColor = System.Drawing.Color.Black
        Me.LbT1Oven.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LbT1Oven.ForeColor = System.Drawing.Color.Orange
        Me.LbT1Oven.Location = New System.Drawing.Point(111, 0)
        Me.LbT1Oven.Margin = New System.Windows.Forms.Padding(0)
        Me.LbT1Oven.Name = StringResolver.ResolveString(1738890244)
        Me.LbT1Oven.Size = New System.Drawing.Size(111, 21)
        Me.LbT1Oven.TabIndex = 5
        Me.LbT1Oven.Text = StringResolver.ResolveString(1738890260)
        '
        'LbT2Heatsink
        '
        Me.LbT2Heatsink.AutoEllipsis = True
        Me.LbT2Heatsink.BackColor = System.Drawing.Color.Black
        Me.LbT2Heatsink.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LbT2Heatsink.ForeColor = System.Drawing.Color.Tomato
        Me.LbT2Heatsink.Location = New System.Drawing.Point(222, 0)
        Me.LbT2Heatsink.Margin = New System.Windows.Forms.Padding(0)
        Me.LbT2Heatsink.Name = StringResolver.ResolveString(1738890272)
        Me.LbT2Heatsink.Size = New System.Drawing.Size(111, 21)
        Me.LbT2Heatsink.TabIndex = 6
        Me.LbT2Heatsink.Text = StringResolver.ResolveString(1738890292)
        '
        'LbSecPerDiv
        '
        Me.LbSecPerDiv.BackColor = System.Drawing.SystemColors.Control
        Me.LbSecPerDiv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbSecPerDiv.Location = New System.Drawing.Point(38, 9)
        Me.LbSecPerDiv.Name = StringResolver.ResolveString(1738890308)
        Me.LbSecPerDiv.Size = New System.Drawing.Size(70, 15)
        Me.LbSecPerDiv.TabIndex = 7
        Me.LbSecPerDiv.Text = StringResolver.ResolveString(1738890346)
        Me.LbSecPerDiv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LbDegPerDiv
        '
        Me.LbDegPerDiv.BackColor = System.Drawing.SystemColors.Control
        Me.LbDegPerDiv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LbDegPerDiv.Location = New System.Drawing.Point(114, 9)
        Me.LbDegPerDiv.Name = StringResolver.ResolveString(1738890366)
        Me.LbDegPerDiv.Size = New System.Drawing.Size(75, 15)
        Me.LbDegPerDiv.TabIndex = 8
        Me.LbDegPerDiv.Text = StringResolver.ResolveString(1738890380)
        Me.LbDegPerDiv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LbD
        '
        Me.LbD.AutoEllipsis = True
        Me.LbD.BackColor = System.Drawing.Color.Black
        Me.LbD.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LbD.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.LbD.Location = New System.Drawing.Point(465, 0)
        Me.LbD.Margin = New System.Windows.Forms.Padding(0)
        Me.LbD.Name = StringResolver.ResolveString(1738890391)
        Me.LbD.Size = New System.Drawing.Size(68, 21)
        Me.LbD.TabIndex = 9
        Me.LbD.Text = StringResolver.ResolveString(1738890412)
        '
        'LbI
        '
        Me.LbI.AutoEllipsis = True
        Me.LbI.BackColor = System.Drawing.Color.Black
        Me.LbI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LbI.ForeColor = System.Drawing.Color.Magenta
        Me.LbI.Location = New System.Drawing.Point(399, 0)
        Me.LbI.Margin = New System.Windows.Forms.Padding(0)
        Me.LbI.Name = StringResolver.ResolveString(1738890427)
        Me.LbI.Size = New System.Drawing.Size(66, 21)
        Me.LbI.TabIndex = 8
        Me.LbI.Text = StringResolver.ResolveString(1738890416)
        '
        'LbP
        '
        Me.LbP.AutoEllipsis = True
        Me.LbP.BackColor = System.Drawing.Color.Black
        Me.LbP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LbP.ForeColor = System.Drawing.Color.Turquoise
        Me.LbP.Location = New System.Drawing.Point(333, 0)
        Me.LbP.Margin = New System.Windows.Forms.Padding(0)
        Me.LbP.Name = StringResolver.ResolveString(1738890447)
        Me.LbP.Size = New System.Drawing.Size(66, 21)
        Me.LbP.TabIndex = 7
        Me.LbP.Text = StringResolver.ResolveString(1738890436)
        '
        'Lb0
        '
        Me.Lb0.BackColor = System.Drawing.Color.Black
        Me.Lb0.ForeColor = System.Drawing.Color.White
        Me.Lb0.Location = New System.Drawing.Point(3, 143)
        Me.Lb0.Name = StringResolver.ResolveString(1738890451)
        Me.Lb0.Size = New System.Drawing.Size(30, 15)
        Me.Lb0.TabIndex = 10
        Me.Lb0.Text = StringResolver.ResolveString(1738891042)
        Me.Lb0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb1
        '
        Me.Lb1.BackColor = System.Drawing.Color.Black
        Me.Lb1.ForeColor = System.Drawing.Color.White
        Me.Lb1.Location = New System.Drawing.Point(3, 128)
        Me.Lb1.Name = StringResolver.ResolveString(1738890473)
        Me.Lb1.Size = New System.Drawing.Size(30, 15)
        Me.Lb1.TabIndex = 11
        Me.Lb1.Text = StringResolver.ResolveString(1738890471)
        Me.Lb1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb2
        '
        Me.Lb2.BackColor = System.Drawing.Color.Black
        Me.Lb2.ForeColor = System.Drawing.Color.White
        Me.Lb2.Location = New System.Drawing.Point(3, 113)
        Me.Lb2.Name = StringResolver.ResolveString(1738890495)
        Me.Lb2.Size = New System.Drawing.Size(30, 15)
        Me.Lb2.TabIndex = 12
        Me.Lb2.Text = StringResolver.ResolveString(1738890485)
        Me.Lb2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb3
        '
        Me.Lb3.BackColor = System.Drawing.Color.Black
        Me.Lb3.ForeColor = System.Drawing.Color.White
        Me.Lb3.Location = New System.Drawing.Point(3, 98)
        Me.Lb3.Name = StringResolver.ResolveString(1738889997)
        Me.Lb3.Size = New System.Drawing.Size(30, 15)
        Me.Lb3.TabIndex = 13
        Me.Lb3.Text = StringResolver.ResolveString(1738890011)
        Me.Lb3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb4
        '
        Me.Lb4.BackColor = System.Drawing.Color.Black
        Me.Lb4.ForeColor = System.Drawing.Color.White
        Me.Lb4.Location = New System.Drawing.Point(3, 83)
        Me.Lb4.Name = StringResolver.ResolveString(1738890003)
        Me.Lb4.Size = New System.Drawing.Size(30, 15)
        Me.Lb4.TabIndex = 14
        Me.Lb4.Text = StringResolver.ResolveString(1738890025)
        Me.Lb4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb5
        '
        Me.Lb5.BackColor = System.Drawing.Color.Black
        Me.Lb5.ForeColor = System.Drawing.Color.White
        Me.Lb5.Location = New System.Drawing.Point(3, 68)
        Me.Lb5.Name = StringResolver.ResolveString(1738890017)
        Me.Lb5.Size = New System.Drawing.Size(30, 15)
        Me.Lb5.TabIndex = 15
        Me.Lb5.Text = StringResolver.ResolveString(1738890047)
        Me.Lb5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb5n
        '
        Me.Lb5n.BackColor = System.Drawing.Color.Black
        Me.Lb5n.ForeColor = System.Drawing.Color.White
        Me.Lb5n.Location = New System.Drawing.Point(39, 68)
        Me.Lb5n.Name = StringResolver.ResolveString(1738890039)
        Me.Lb5n.Size = New System.Drawing.Size(30, 15)
        Me.Lb5n.TabIndex = 20
        Me.Lb5n.Text = StringResolver.ResolveString(1738890047)
        Me.Lb5n.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb4n
        '
        Me.Lb4n.BackColor = System.Drawing.Color.Black
        Me.Lb4n.ForeColor = System.Drawing.Color.White
        Me.Lb4n.Location = New System.Drawing.Point(39, 83)
        Me.Lb4n.Name = StringResolver.ResolveString(1738890060)
        Me.Lb4n.Size = New System.Drawing.Size(30, 15)
        Me.Lb4n.TabIndex = 19
        Me.Lb4n.Text = StringResolver.ResolveString(1738890025)
        Me.Lb4n.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb3n
        '
        Me.Lb3n.BackColor = System.Drawing.Color.Black
        Me.Lb3n.ForeColor = System.Drawing.Color.White
        Me.Lb3n.Location = New System.Drawing.Point(39, 98)
        Me.Lb3n.Name = StringResolver.ResolveString(1738890073)
        Me.Lb3n.Size = New System.Drawing.Size(30, 15)
        Me.Lb3n.TabIndex = 18
        Me.Lb3n.Text = StringResolver.ResolveString(1738890011)
        Me.Lb3n.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb2n
        '
        Me.Lb2n.BackColor = System.Drawing.Color.Black
        Me.Lb2n.ForeColor = System.Drawing.Color.White
        Me.Lb2n.Location = New System.Drawing.Point(39, 113)
        Me.Lb2n.Name = StringResolver.ResolveString(1738890070)
        Me.Lb2n.Size = New System.Drawing.Size(30, 15)
        Me.Lb2n.TabIndex = 17
        Me.Lb2n.Text = StringResolver.ResolveString(1738890485)
        Me.Lb2n.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb1n
        '
        Me.Lb1n.BackColor = System.Drawing.Color.Black
        Me.Lb1n.ForeColor = System.Drawing.Color.White
        Me.Lb1n.Location = New System.Drawing.Point(39, 128)
        Me.Lb1n.Name = StringResolver.ResolveString(1738890083)
        Me.Lb1n.Size = New System.Drawing.Size(30, 15)
        Me.Lb1n.TabIndex = 16
        Me.Lb1n.Text = StringResolver.ResolveString(1738890471)
        Me.Lb1n.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Black
        Me.TableLayoutPanel1.ColumnCount = 6
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.83334!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.83333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.83333!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.Controls.Add(Me.LbD, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LbSetpoint, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LbI, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LbT1Oven, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LbP, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.LbT2Heatsink, 2, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 248)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = StringResolver.ResolveString(1738891066)
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(533, 21)
        Me.TableLayoutPanel1.TabIndex = 10
        '
        'Lb6
        '
        Me.Lb6.BackColor = System.Drawing.Color.Black
        Me.Lb6.ForeColor = System.Drawing.Color.White
        Me.Lb6.Location = New System.Drawing.Point(3, 53)
        Me.Lb6.Name = StringResolver.ResolveString(1738890104)
        Me.Lb6.Size = New System.Drawing.Size(30, 15)
        Me.Lb6.TabIndex = 21
        Me.Lb6.Text = StringResolver.ResolveString(1738890102)
        Me.Lb6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb7
        '
        Me.Lb7.BackColor = System.Drawing.Color.Black
        Me.Lb7.ForeColor = System.Drawing.Color.White
        Me.Lb7.Location = New System.Drawing.Point(3, 38)
        Me.Lb7.Name = StringResolver.ResolveString(1738890126)
        Me.Lb7.Size = New System.Drawing.Size(30, 15)
        Me.Lb7.TabIndex = 22
        Me.Lb7.Text = StringResolver.ResolveString(1738890116)
        Me.Lb7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lb8
        '
        Me.Lb8.BackColor = System.Drawing.Color.Black
        Me.Lb8.ForeColor = System.Drawing.Color.White
        Me.Lb8.Location = New System.Drawing.Point(3, 23)
        Me.Lb8.Name = StringResolver.ResolveString(1738890140)
        Me.Lb8.Size = New System.Drawing.Size(30, 15)
        Me.Lb8.TabIndex = 23
        Me.Lb8.Text = StringResolver.ResolveString(1738890154)
        Me.Lb8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GraphForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(533, 268)
        Me.Controls.Add(Me.Lb8)
        Me.Controls.Add(Me.Lb7)
        Me.Controls.Add(Me.Lb6)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Lb5n)
        Me.Controls.Add(Me.Lb4n)
        Me.Controls.Add(Me.Lb3n)
        Me.Controls.Add(Me.Lb2n)
        Me.Controls.Add(Me.Lb1n)
        Me.Controls.Add(Me.Lb5)
        Me.Controls.Add(Me.Lb4)
        Me.Controls.Add(Me.Lb3)
        Me.Controls.Add(Me.Lb2)
        Me.Controls.Add(Me.Lb1)
        Me.Controls.Add(Me.Lb0)
        Me.Controls.Add(Me.LbDegPerDiv)
        Me.Controls.Add(Me.LbSecPerDiv)
        Me.Controls.Add(Me.PicGraph)
        Me.Icon = CType(resources.GetObject(StringResolver.ResolveString(1738894785)), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(2000, 1200)
        Me.MinimumSize = New System.Drawing.Size(439, 244)
        Me.Name = StringResolver.ResolveString(1738890146)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = StringResolver.ResolveString(1738890163)
        CType(Me.PicGraph, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents PicGraph As System.Windows.Forms.PictureBox
    Friend WithEvents LbSetpoint As System.Windows.Forms.Label
    Friend WithEvents LbT1Oven As System.Windows.Forms.Label
    Friend WithEvents LbT2Heatsink As System.Windows.Forms.Label
    Friend WithEvents LbSecPerDiv As System.Windows.Forms.Label
    Friend WithEvents LbDegPerDiv As System.Windows.Forms.Label
    Friend WithEvents LbP As System.Windows.Forms.Label
    Friend WithEvents LbD As System.Windows.Forms.Label
    Friend WithEvents LbI As System.Windows.Forms.Label
    Friend WithEvents Lb0 As System.Windows.Forms.Label
    Friend WithEvents Lb1 As System.Windows.Forms.Label
    Friend WithEvents Lb2 As System.Windows.Forms.Label
    Friend WithEvents Lb3 As System.Windows.Forms.Label
    Friend WithEvents Lb4 As System.Windows.Forms.Label
    Friend WithEvents Lb5 As System.Windows.Forms.Label
    Friend WithEvents Lb5n As System.Windows.Forms.Label
    Friend WithEvents Lb4n As System.Windows.Forms.Label
    Friend WithEvents Lb3n As System.Windows.Forms.Label
    Friend WithEvents Lb2n As System.Windows.Forms.Label
    Friend WithEvents Lb1n As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lb6 As System.Windows.Forms.Label
    Friend WithEvents Lb7 As System.Windows.Forms.Label
    Friend WithEvents Lb8 As System.Windows.Forms.Label
End Class
