<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
	Inherits System.Windows.Forms.Form

	'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

	'Wird vom Windows Form-Designer benötigt.
	Private components As System.ComponentModel.IContainer

	'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
	'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
	'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lstConsole = New System.Windows.Forms.ListBox()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnAddExtra = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblUserID = New System.Windows.Forms.TextBox()
        Me.lblUseCount = New System.Windows.Forms.TextBox()
        Me.btnWriteTag = New System.Windows.Forms.Button()
        Me.btnSound = New System.Windows.Forms.Button()
        Me.lblTCPosition = New System.Windows.Forms.Label()
        Me.btnWorkPos = New System.Windows.Forms.Button()
        Me.btnTiltPos = New System.Windows.Forms.Button()
        Me.tbHighTemp = New System.Windows.Forms.TextBox()
        Me.tbNormTemp = New System.Windows.Forms.TextBox()
        Me.tbCOMPort = New System.Windows.Forms.TextBox()
        Me.IncUseCount = New System.Windows.Forms.Button()
        Me.SetTemp = New System.Windows.Forms.Button()
        Me.SetOptionCode = New System.Windows.Forms.Button()
        Me.PollTest = New System.Windows.Forms.Button()
        Me.lblRegOnState = New System.Windows.Forms.Label()
        Me.btnSetRegOff = New System.Windows.Forms.Button()
        Me.btnSetRegOn = New System.Windows.Forms.Button()
        Me.lblLockUI = New System.Windows.Forms.Label()
        Me.btnUnlockUI = New System.Windows.Forms.Button()
        Me.btnLockUI = New System.Windows.Forms.Button()
        Me.lblConnected = New System.Windows.Forms.Label()
        Me.btnCommDisconnect = New System.Windows.Forms.Button()
        Me.btnCommConnect = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lstConsole
        '
        Me.lstConsole.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstConsole.FormattingEnabled = True
        Me.lstConsole.Location = New System.Drawing.Point(0, 0)
        Me.lstConsole.Name = "lstConsole"
        Me.lstConsole.Size = New System.Drawing.Size(652, 212)
        Me.lstConsole.TabIndex = 1
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(12, 7)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(100, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "Add Callback"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnAddExtra
        '
        Me.btnAddExtra.Location = New System.Drawing.Point(12, 36)
        Me.btnAddExtra.Name = "btnAddExtra"
        Me.btnAddExtra.Size = New System.Drawing.Size(100, 23)
        Me.btnAddExtra.TabIndex = 3
        Me.btnAddExtra.Text = "Add Extra"
        Me.btnAddExtra.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.lblUserID)
        Me.Panel1.Controls.Add(Me.lblUseCount)
        Me.Panel1.Controls.Add(Me.btnWriteTag)
        Me.Panel1.Controls.Add(Me.btnSound)
        Me.Panel1.Controls.Add(Me.lblTCPosition)
        Me.Panel1.Controls.Add(Me.btnWorkPos)
        Me.Panel1.Controls.Add(Me.btnTiltPos)
        Me.Panel1.Controls.Add(Me.tbHighTemp)
        Me.Panel1.Controls.Add(Me.tbNormTemp)
        Me.Panel1.Controls.Add(Me.tbCOMPort)
        Me.Panel1.Controls.Add(Me.IncUseCount)
        Me.Panel1.Controls.Add(Me.SetTemp)
        Me.Panel1.Controls.Add(Me.SetOptionCode)
        Me.Panel1.Controls.Add(Me.PollTest)
        Me.Panel1.Controls.Add(Me.lblRegOnState)
        Me.Panel1.Controls.Add(Me.btnSetRegOff)
        Me.Panel1.Controls.Add(Me.btnSetRegOn)
        Me.Panel1.Controls.Add(Me.lblLockUI)
        Me.Panel1.Controls.Add(Me.btnUnlockUI)
        Me.Panel1.Controls.Add(Me.btnLockUI)
        Me.Panel1.Controls.Add(Me.lblConnected)
        Me.Panel1.Controls.Add(Me.btnCommDisconnect)
        Me.Panel1.Controls.Add(Me.btnCommConnect)
        Me.Panel1.Controls.Add(Me.btnAddExtra)
        Me.Panel1.Controls.Add(Me.btnAdd)
        Me.Panel1.Location = New System.Drawing.Point(0, 214)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(652, 123)
        Me.Panel1.TabIndex = 4
        '
        'lblUserID
        '
        Me.lblUserID.Enabled = False
        Me.lblUserID.Location = New System.Drawing.Point(330, 96)
        Me.lblUserID.Name = "lblUserID"
        Me.lblUserID.Size = New System.Drawing.Size(100, 20)
        Me.lblUserID.TabIndex = 26
        Me.lblUserID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblUseCount
        '
        Me.lblUseCount.Enabled = False
        Me.lblUseCount.Location = New System.Drawing.Point(330, 68)
        Me.lblUseCount.Name = "lblUseCount"
        Me.lblUseCount.Size = New System.Drawing.Size(100, 20)
        Me.lblUseCount.TabIndex = 25
        Me.lblUseCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnWriteTag
        '
        Me.btnWriteTag.Location = New System.Drawing.Point(227, 93)
        Me.btnWriteTag.Name = "btnWriteTag"
        Me.btnWriteTag.Size = New System.Drawing.Size(100, 23)
        Me.btnWriteTag.TabIndex = 24
        Me.btnWriteTag.Text = "Write Tag Data"
        Me.btnWriteTag.UseVisualStyleBackColor = True
        '
        'btnSound
        '
        Me.btnSound.Location = New System.Drawing.Point(543, 93)
        Me.btnSound.Name = "btnSound"
        Me.btnSound.Size = New System.Drawing.Size(100, 23)
        Me.btnSound.TabIndex = 23
        Me.btnSound.Text = "Sound"
        Me.btnSound.UseVisualStyleBackColor = True
        '
        'lblTCPosition
        '
        Me.lblTCPosition.Location = New System.Drawing.Point(543, 66)
        Me.lblTCPosition.Name = "lblTCPosition"
        Me.lblTCPosition.Size = New System.Drawing.Size(100, 23)
        Me.lblTCPosition.TabIndex = 22
        Me.lblTCPosition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnWorkPos
        '
        Me.btnWorkPos.Location = New System.Drawing.Point(543, 36)
        Me.btnWorkPos.Name = "btnWorkPos"
        Me.btnWorkPos.Size = New System.Drawing.Size(100, 23)
        Me.btnWorkPos.TabIndex = 20
        Me.btnWorkPos.Text = "Work"
        Me.btnWorkPos.UseVisualStyleBackColor = True
        '
        'btnTiltPos
        '
        Me.btnTiltPos.Location = New System.Drawing.Point(543, 7)
        Me.btnTiltPos.Name = "btnTiltPos"
        Me.btnTiltPos.Size = New System.Drawing.Size(100, 23)
        Me.btnTiltPos.TabIndex = 19
        Me.btnTiltPos.Text = "Tilt"
        Me.btnTiltPos.UseVisualStyleBackColor = True
        '
        'tbHighTemp
        '
        Me.tbHighTemp.Location = New System.Drawing.Point(436, 95)
        Me.tbHighTemp.Name = "tbHighTemp"
        Me.tbHighTemp.Size = New System.Drawing.Size(100, 20)
        Me.tbHighTemp.TabIndex = 18
        Me.tbHighTemp.Text = "40"
        Me.tbHighTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbNormTemp
        '
        Me.tbNormTemp.Location = New System.Drawing.Point(436, 68)
        Me.tbNormTemp.Name = "tbNormTemp"
        Me.tbNormTemp.Size = New System.Drawing.Size(100, 20)
        Me.tbNormTemp.TabIndex = 17
        Me.tbNormTemp.Text = "30"
        Me.tbNormTemp.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbCOMPort
        '
        Me.tbCOMPort.Location = New System.Drawing.Point(118, 68)
        Me.tbCOMPort.Name = "tbCOMPort"
        Me.tbCOMPort.Size = New System.Drawing.Size(100, 20)
        Me.tbCOMPort.TabIndex = 16
        Me.tbCOMPort.Text = "COM12"
        Me.tbCOMPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'IncUseCount
        '
        Me.IncUseCount.Location = New System.Drawing.Point(227, 66)
        Me.IncUseCount.Name = "IncUseCount"
        Me.IncUseCount.Size = New System.Drawing.Size(100, 23)
        Me.IncUseCount.TabIndex = 16
        Me.IncUseCount.Text = "Incr. Use Count"
        Me.IncUseCount.UseVisualStyleBackColor = True
        '
        'SetTemp
        '
        Me.SetTemp.Location = New System.Drawing.Point(437, 36)
        Me.SetTemp.Name = "SetTemp"
        Me.SetTemp.Size = New System.Drawing.Size(100, 23)
        Me.SetTemp.TabIndex = 15
        Me.SetTemp.Text = "SetTemp"
        Me.SetTemp.UseVisualStyleBackColor = True
        '
        'SetOptionCode
        '
        Me.SetOptionCode.Location = New System.Drawing.Point(437, 7)
        Me.SetOptionCode.Name = "SetOptionCode"
        Me.SetOptionCode.Size = New System.Drawing.Size(100, 23)
        Me.SetOptionCode.TabIndex = 14
        Me.SetOptionCode.Text = "SetOptionCode"
        Me.SetOptionCode.UseVisualStyleBackColor = True
        '
        'PollTest
        '
        Me.PollTest.Enabled = False
        Me.PollTest.Location = New System.Drawing.Point(12, 66)
        Me.PollTest.Name = "PollTest"
        Me.PollTest.Size = New System.Drawing.Size(100, 23)
        Me.PollTest.TabIndex = 13
        Me.PollTest.Text = "Poll Test"
        Me.PollTest.UseVisualStyleBackColor = True
        '
        'lblRegOnState
        '
        Me.lblRegOnState.Location = New System.Drawing.Point(330, 93)
        Me.lblRegOnState.Name = "lblRegOnState"
        Me.lblRegOnState.Size = New System.Drawing.Size(100, 23)
        Me.lblRegOnState.TabIndex = 12
        Me.lblRegOnState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSetRegOff
        '
        Me.btnSetRegOff.Location = New System.Drawing.Point(330, 36)
        Me.btnSetRegOff.Name = "btnSetRegOff"
        Me.btnSetRegOff.Size = New System.Drawing.Size(100, 23)
        Me.btnSetRegOff.TabIndex = 11
        Me.btnSetRegOff.Text = "SetRegOff"
        Me.btnSetRegOff.UseVisualStyleBackColor = True
        '
        'btnSetRegOn
        '
        Me.btnSetRegOn.Location = New System.Drawing.Point(330, 7)
        Me.btnSetRegOn.Name = "btnSetRegOn"
        Me.btnSetRegOn.Size = New System.Drawing.Size(100, 23)
        Me.btnSetRegOn.TabIndex = 10
        Me.btnSetRegOn.Text = "SetRegOn"
        Me.btnSetRegOn.UseVisualStyleBackColor = True
        '
        'lblLockUI
        '
        Me.lblLockUI.Location = New System.Drawing.Point(224, 93)
        Me.lblLockUI.Name = "lblLockUI"
        Me.lblLockUI.Size = New System.Drawing.Size(100, 23)
        Me.lblLockUI.TabIndex = 9
        Me.lblLockUI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnUnlockUI
        '
        Me.btnUnlockUI.Location = New System.Drawing.Point(224, 36)
        Me.btnUnlockUI.Name = "btnUnlockUI"
        Me.btnUnlockUI.Size = New System.Drawing.Size(100, 23)
        Me.btnUnlockUI.TabIndex = 8
        Me.btnUnlockUI.Text = "UnlockUI"
        Me.btnUnlockUI.UseVisualStyleBackColor = True
        '
        'btnLockUI
        '
        Me.btnLockUI.Location = New System.Drawing.Point(224, 7)
        Me.btnLockUI.Name = "btnLockUI"
        Me.btnLockUI.Size = New System.Drawing.Size(100, 23)
        Me.btnLockUI.TabIndex = 7
        Me.btnLockUI.Text = "LockUI"
        Me.btnLockUI.UseVisualStyleBackColor = True
        '
        'lblConnected
        '
        Me.lblConnected.Location = New System.Drawing.Point(118, 93)
        Me.lblConnected.Name = "lblConnected"
        Me.lblConnected.Size = New System.Drawing.Size(100, 23)
        Me.lblConnected.TabIndex = 6
        Me.lblConnected.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCommDisconnect
        '
        Me.btnCommDisconnect.Location = New System.Drawing.Point(118, 36)
        Me.btnCommDisconnect.Name = "btnCommDisconnect"
        Me.btnCommDisconnect.Size = New System.Drawing.Size(100, 23)
        Me.btnCommDisconnect.TabIndex = 5
        Me.btnCommDisconnect.Text = "CommDisconnect"
        Me.btnCommDisconnect.UseVisualStyleBackColor = True
        '
        'btnCommConnect
        '
        Me.btnCommConnect.Location = New System.Drawing.Point(118, 7)
        Me.btnCommConnect.Name = "btnCommConnect"
        Me.btnCommConnect.Size = New System.Drawing.Size(100, 23)
        Me.btnCommConnect.TabIndex = 4
        Me.btnCommConnect.Text = "CommConnect"
        Me.btnCommConnect.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(652, 337)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lstConsole)
        Me.Name = "MainForm"
        Me.Text = "COClient"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents lstConsole As System.Windows.Forms.ListBox
	Friend WithEvents btnAdd As System.Windows.Forms.Button
	Friend WithEvents btnAddExtra As System.Windows.Forms.Button
	Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCommConnect As System.Windows.Forms.Button
    Friend WithEvents btnCommDisconnect As System.Windows.Forms.Button
    Friend WithEvents lblConnected As System.Windows.Forms.Label
    Friend WithEvents lblLockUI As System.Windows.Forms.Label
    Friend WithEvents btnUnlockUI As System.Windows.Forms.Button
    Friend WithEvents btnLockUI As System.Windows.Forms.Button
    Friend WithEvents lblRegOnState As System.Windows.Forms.Label
    Friend WithEvents btnSetRegOff As System.Windows.Forms.Button
    Friend WithEvents btnSetRegOn As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents PollTest As System.Windows.Forms.Button
    Friend WithEvents SetOptionCode As System.Windows.Forms.Button
    Friend WithEvents SetTemp As System.Windows.Forms.Button
    Friend WithEvents IncUseCount As System.Windows.Forms.Button
    Friend WithEvents tbCOMPort As System.Windows.Forms.TextBox
    Friend WithEvents tbHighTemp As System.Windows.Forms.TextBox
    Friend WithEvents tbNormTemp As System.Windows.Forms.TextBox
    Friend WithEvents btnWorkPos As System.Windows.Forms.Button
    Friend WithEvents btnTiltPos As System.Windows.Forms.Button
    Friend WithEvents lblTCPosition As System.Windows.Forms.Label
    Friend WithEvents btnSound As System.Windows.Forms.Button
    Friend WithEvents btnWriteTag As System.Windows.Forms.Button
    Friend WithEvents lblUserID As System.Windows.Forms.TextBox
    Friend WithEvents lblUseCount As System.Windows.Forms.TextBox

End Class
