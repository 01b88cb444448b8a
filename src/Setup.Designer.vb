Partial Class Setup
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If Not (components Is Nothing) Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	Friend WithEvents uiGrpMethod As System.Windows.Forms.GroupBox
	Friend WithEvents uiRadSendIt As System.Windows.Forms.RadioButton
	Friend WithEvents uiRadCopyPaste As System.Windows.Forms.RadioButton
	Friend WithEvents uiGrpInput As System.Windows.Forms.GroupBox
	Friend WithEvents uiRadClick As System.Windows.Forms.RadioButton
	Friend WithEvents uiRadRollOver As System.Windows.Forms.RadioButton
	Friend WithEvents uiButOK As System.Windows.Forms.Button

	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.uiGrpMethod = New System.Windows.Forms.GroupBox
		Me.uiRadSendIt = New System.Windows.Forms.RadioButton
		Me.uiRadCopyPaste = New System.Windows.Forms.RadioButton
		Me.uiGrpInput = New System.Windows.Forms.GroupBox
		Me.uiRadClick = New System.Windows.Forms.RadioButton
		Me.uiRadRollOver = New System.Windows.Forms.RadioButton
		Me.uiButOK = New System.Windows.Forms.Button
		Me.uiGrpMethod.SuspendLayout()
		Me.uiGrpInput.SuspendLayout()
		Me.SuspendLayout()
		'
		'uiGrpMethod
		'
		Me.uiGrpMethod.Controls.Add(Me.uiRadSendIt)
		Me.uiGrpMethod.Controls.Add(Me.uiRadCopyPaste)
		Me.uiGrpMethod.Location = New System.Drawing.Point(8, 8)
		Me.uiGrpMethod.Name = "uiGrpMethod"
		Me.uiGrpMethod.Size = New System.Drawing.Size(120, 72)
		Me.uiGrpMethod.TabIndex = 0
		Me.uiGrpMethod.TabStop = False
		Me.uiGrpMethod.Text = "Method"
		'
		'uiRadSendIt
		'
		Me.uiRadSendIt.Location = New System.Drawing.Point(12, 20)
		Me.uiRadSendIt.Name = "uiRadSendIt"
		Me.uiRadSendIt.Size = New System.Drawing.Size(100, 20)
		Me.uiRadSendIt.TabIndex = 0
		Me.uiRadSendIt.Text = "Send-It"
		'
		'uiRadCopyPaste
		'
		Me.uiRadCopyPaste.Location = New System.Drawing.Point(12, 44)
		Me.uiRadCopyPaste.Name = "uiRadCopyPaste"
		Me.uiRadCopyPaste.Size = New System.Drawing.Size(100, 20)
		Me.uiRadCopyPaste.TabIndex = 1
		Me.uiRadCopyPaste.Text = "Copy-Paste"
		'
		'uiGrpInput
		'
		Me.uiGrpInput.Controls.Add(Me.uiRadClick)
		Me.uiGrpInput.Controls.Add(Me.uiRadRollOver)
		Me.uiGrpInput.Location = New System.Drawing.Point(136, 8)
		Me.uiGrpInput.Name = "uiGrpInput"
		Me.uiGrpInput.Size = New System.Drawing.Size(120, 72)
		Me.uiGrpInput.TabIndex = 1
		Me.uiGrpInput.TabStop = False
		Me.uiGrpInput.Text = "Input"
		'
		'uiRadClick
		'
		Me.uiRadClick.Location = New System.Drawing.Point(12, 20)
		Me.uiRadClick.Name = "uiRadClick"
		Me.uiRadClick.Size = New System.Drawing.Size(100, 20)
		Me.uiRadClick.TabIndex = 0
		Me.uiRadClick.Text = "Click"
		'
		'uiRadRollOver
		'
		Me.uiRadRollOver.Location = New System.Drawing.Point(12, 44)
		Me.uiRadRollOver.Name = "uiRadRollOver"
		Me.uiRadRollOver.Size = New System.Drawing.Size(100, 20)
		Me.uiRadRollOver.TabIndex = 1
		Me.uiRadRollOver.Text = "Roll-Over"
		'
		'uiButOK
		'
		Me.uiButOK.Location = New System.Drawing.Point(94, 88)
		Me.uiButOK.Name = "uiButOK"
		Me.uiButOK.Size = New System.Drawing.Size(76, 24)
		Me.uiButOK.TabIndex = 2
		Me.uiButOK.Text = "OK"
		'
		'Setup
		'
		Me.AcceptButton = Me.uiButOK
		Me.AutoScale = False
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.ClientSize = New System.Drawing.Size(264, 120)
		Me.Controls.Add(Me.uiGrpMethod)
		Me.Controls.Add(Me.uiGrpInput)
		Me.Controls.Add(Me.uiButOK)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "Setup"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Setup"
		Me.TopMost = True
		Me.uiGrpMethod.ResumeLayout(False)
		Me.uiGrpInput.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub

End Class
