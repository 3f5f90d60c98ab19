<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgLoadWebPageCell
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents optArgumentTypeNone As System.Windows.Forms.RadioButton
	Public WithEvents cboArgument As System.Windows.Forms.ComboBox
	Public WithEvents txtArgument As System.Windows.Forms.TextBox
	Public WithEvents optArgumentTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optArgumentTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optArgumentTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents optDoNotUseResult As System.Windows.Forms.RadioButton
	Public WithEvents optUseResult As System.Windows.Forms.RadioButton
	Public WithEvents cboResult As System.Windows.Forms.ComboBox
	Public WithEvents Frame8 As System.Windows.Forms.GroupBox
	Public WithEvents cmdOk As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.txtWebURL = New System.Windows.Forms.TextBox
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.optArgumentTypeNone = New System.Windows.Forms.RadioButton
		Me.cboArgument = New System.Windows.Forms.ComboBox
		Me.txtArgument = New System.Windows.Forms.TextBox
		Me.optArgumentTypeConstant = New System.Windows.Forms.RadioButton
		Me.optArgumentTypeDevice = New System.Windows.Forms.RadioButton
		Me.optArgumentTypeVariable = New System.Windows.Forms.RadioButton
		Me.Label1 = New System.Windows.Forms.Label
		Me.Frame8 = New System.Windows.Forms.GroupBox
		Me.optDoNotUseResult = New System.Windows.Forms.RadioButton
		Me.optUseResult = New System.Windows.Forms.RadioButton
		Me.cboResult = New System.Windows.Forms.ComboBox
		Me.cmdOk = New System.Windows.Forms.Button
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame8.SuspendLayout()
		Me.SuspendLayout()
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(txtWebURL)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.Color.Red
		Me.Frame2.Location = New System.Drawing.Point(137, 115)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(465, 57)
		Me.Frame2.TabIndex = 31
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Web Address (URL)"
		Me.txtWebURL.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtWebURL.Location = New System.Drawing.Point(69, 22)
		Me.txtWebURL.Name = "txtWebURL"
		Me.txtWebURL.Size = New System.Drawing.Size(381, 25)
		Me.txtWebURL.TabIndex = 0
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(optArgumentTypeNone)
		Me.Frame1.Controls.Add(cboArgument)
		Me.Frame1.Controls.Add(txtArgument)
		Me.Frame1.Controls.Add(optArgumentTypeConstant)
		Me.Frame1.Controls.Add(optArgumentTypeDevice)
		Me.Frame1.Controls.Add(optArgumentTypeVariable)
		Me.Frame1.Controls.Add(Label1)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.Color.Red
		Me.Frame1.Location = New System.Drawing.Point(137, 174)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(465, 145)
		Me.Frame1.TabIndex = 21
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Argument"
		Me.optArgumentTypeNone.BackColor = System.Drawing.SystemColors.Control
		Me.optArgumentTypeNone.Cursor = System.Windows.Forms.Cursors.Default
		Me.optArgumentTypeNone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optArgumentTypeNone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optArgumentTypeNone.Location = New System.Drawing.Point(8, 120)
		Me.optArgumentTypeNone.Name = "optArgumentTypeNone"
		Me.optArgumentTypeNone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optArgumentTypeNone.Size = New System.Drawing.Size(65, 17)
		Me.optArgumentTypeNone.TabIndex = 29
		Me.optArgumentTypeNone.TabStop = True
		Me.optArgumentTypeNone.Text = "None"
		Me.optArgumentTypeNone.UseVisualStyleBackColor = False
		Me.cboArgument.BackColor = System.Drawing.SystemColors.Window
		Me.cboArgument.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboArgument.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboArgument.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboArgument.Location = New System.Drawing.Point(173, 89)
		Me.cboArgument.Name = "cboArgument"
		Me.cboArgument.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboArgument.Size = New System.Drawing.Size(277, 25)
		Me.cboArgument.TabIndex = 26
		Me.txtArgument.AcceptsReturn = True
		Me.txtArgument.BackColor = System.Drawing.SystemColors.Window
		Me.txtArgument.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtArgument.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtArgument.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtArgument.Location = New System.Drawing.Point(173, 48)
		Me.txtArgument.MaxLength = 0
		Me.txtArgument.Name = "txtArgument"
		Me.txtArgument.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtArgument.Size = New System.Drawing.Size(277, 25)
		Me.txtArgument.TabIndex = 25
		Me.optArgumentTypeConstant.BackColor = System.Drawing.SystemColors.Control
		Me.optArgumentTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
		Me.optArgumentTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optArgumentTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optArgumentTypeConstant.Location = New System.Drawing.Point(8, 48)
		Me.optArgumentTypeConstant.Name = "optArgumentTypeConstant"
		Me.optArgumentTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optArgumentTypeConstant.Size = New System.Drawing.Size(113, 17)
		Me.optArgumentTypeConstant.TabIndex = 24
		Me.optArgumentTypeConstant.TabStop = True
		Me.optArgumentTypeConstant.Text = "Constant"
		Me.optArgumentTypeConstant.UseVisualStyleBackColor = False
		Me.optArgumentTypeDevice.BackColor = System.Drawing.SystemColors.Control
		Me.optArgumentTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
		Me.optArgumentTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optArgumentTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optArgumentTypeDevice.Location = New System.Drawing.Point(8, 96)
		Me.optArgumentTypeDevice.Name = "optArgumentTypeDevice"
		Me.optArgumentTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optArgumentTypeDevice.Size = New System.Drawing.Size(113, 17)
		Me.optArgumentTypeDevice.TabIndex = 23
		Me.optArgumentTypeDevice.TabStop = True
		Me.optArgumentTypeDevice.Text = "Device"
		Me.optArgumentTypeDevice.UseVisualStyleBackColor = False
		Me.optArgumentTypeVariable.BackColor = System.Drawing.SystemColors.Control
		Me.optArgumentTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.optArgumentTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optArgumentTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optArgumentTypeVariable.Location = New System.Drawing.Point(8, 72)
		Me.optArgumentTypeVariable.Name = "optArgumentTypeVariable"
		Me.optArgumentTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optArgumentTypeVariable.Size = New System.Drawing.Size(113, 17)
		Me.optArgumentTypeVariable.TabIndex = 22
		Me.optArgumentTypeVariable.TabStop = True
		Me.optArgumentTypeVariable.Text = "Variable"
		Me.optArgumentTypeVariable.UseVisualStyleBackColor = False
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(8, 24)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(113, 17)
		Me.Label1.TabIndex = 27
		Me.Label1.Text = "Type"
		Me.Frame8.BackColor = System.Drawing.SystemColors.Control
		Me.Frame8.Controls.Add(optDoNotUseResult)
		Me.Frame8.Controls.Add(optUseResult)
		Me.Frame8.Controls.Add(cboResult)
		Me.Frame8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame8.Location = New System.Drawing.Point(137, 322)
		Me.Frame8.Name = "Frame8"
		Me.Frame8.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame8.Size = New System.Drawing.Size(465, 89)
		Me.Frame8.TabIndex = 19
		Me.Frame8.TabStop = False
		Me.Frame8.Text = "Result Variable"
		Me.optDoNotUseResult.BackColor = System.Drawing.SystemColors.Control
		Me.optDoNotUseResult.Cursor = System.Windows.Forms.Cursors.Default
		Me.optDoNotUseResult.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optDoNotUseResult.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optDoNotUseResult.Location = New System.Drawing.Point(8, 56)
		Me.optDoNotUseResult.Name = "optDoNotUseResult"
		Me.optDoNotUseResult.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optDoNotUseResult.Size = New System.Drawing.Size(113, 17)
		Me.optDoNotUseResult.TabIndex = 30
		Me.optDoNotUseResult.TabStop = True
		Me.optDoNotUseResult.Text = "Do Not Use Result"
		Me.optDoNotUseResult.UseVisualStyleBackColor = False
		Me.optUseResult.BackColor = System.Drawing.SystemColors.Control
		Me.optUseResult.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUseResult.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optUseResult.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUseResult.Location = New System.Drawing.Point(8, 24)
		Me.optUseResult.Name = "optUseResult"
		Me.optUseResult.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUseResult.Size = New System.Drawing.Size(97, 17)
		Me.optUseResult.TabIndex = 28
		Me.optUseResult.TabStop = True
		Me.optUseResult.Text = "Use Result"
		Me.optUseResult.UseVisualStyleBackColor = False
		Me.cboResult.BackColor = System.Drawing.SystemColors.Window
		Me.cboResult.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboResult.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboResult.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboResult.Location = New System.Drawing.Point(165, 24)
		Me.cboResult.Name = "cboResult"
		Me.cboResult.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboResult.Size = New System.Drawing.Size(285, 25)
		Me.cboResult.TabIndex = 20
		Me.cmdOk.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdOk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOk.Location = New System.Drawing.Point(145, 421)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOk.Size = New System.Drawing.Size(198, 25)
		Me.cmdOk.TabIndex = 18
		Me.cmdOk.Text = "OK"
		Me.cmdOk.UseVisualStyleBackColor = False
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(397, 421)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(198, 25)
		Me.cmdCancel.TabIndex = 17
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(735, 559)
		Me.Controls.Add(Frame2)
		Me.Controls.Add(Frame1)
		Me.Controls.Add(Frame8)
		Me.Controls.Add(cmdOk)
		Me.Controls.Add(cmdCancel)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(136, 91)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "dlgLoadWebPageCell"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Load Web Page"
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame8.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents txtWebURL As System.Windows.Forms.TextBox
#End Region 
End Class
