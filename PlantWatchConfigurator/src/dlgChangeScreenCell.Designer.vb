<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgChangeScreenCell
#Region "Windows Form Designer generated code "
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
	Public WithEvents optMaximize As System.Windows.Forms.RadioButton
	Public WithEvents optMinimize As System.Windows.Forms.RadioButton
	Public WithEvents optPrintScreenInt As System.Windows.Forms.RadioButton
	Public WithEvents optPrintScreen As System.Windows.Forms.RadioButton
	Public WithEvents optChangeScreen As System.Windows.Forms.RadioButton
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdOk As System.Windows.Forms.Button
	Public WithEvents cmdCancell As System.Windows.Forms.Button
	Public WithEvents cboSourceConstant As System.Windows.Forms.ComboBox
	Public WithEvents optSourceTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents optSourceTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optSourceTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents cboSourceVariable As System.Windows.Forms.ComboBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.optMaximize = New System.Windows.Forms.RadioButton
		Me.optMinimize = New System.Windows.Forms.RadioButton
		Me.optPrintScreenInt = New System.Windows.Forms.RadioButton
		Me.optPrintScreen = New System.Windows.Forms.RadioButton
		Me.optChangeScreen = New System.Windows.Forms.RadioButton
		Me.cmdOk = New System.Windows.Forms.Button
		Me.cmdCancell = New System.Windows.Forms.Button
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.cboSourceConstant = New System.Windows.Forms.ComboBox
		Me.optSourceTypeVariable = New System.Windows.Forms.RadioButton
		Me.optSourceTypeDevice = New System.Windows.Forms.RadioButton
		Me.optSourceTypeConstant = New System.Windows.Forms.RadioButton
		Me.cboSourceVariable = New System.Windows.Forms.ComboBox
		Me.Label4 = New System.Windows.Forms.Label
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.SuspendLayout()
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.Text = "Screen Control"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7!, 16!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(375, 394)
		Me.Location = New System.Drawing.Point(184, 250)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Name = "dlgChangeScreenCell"
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Text = "Action"
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Size = New System.Drawing.Size(185, 137)
		Me.Frame2.Location = New System.Drawing.Point(80, 16)
		Me.Frame2.TabIndex = 9
		Me.Frame2.TabStop = False
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Dock = System.Windows.Forms.DockStyle.None
		Me.Frame2.Enabled = True
		Me.Frame2.Visible = True
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.Name = "Frame2"
		Me.optMaximize.BackColor = System.Drawing.SystemColors.Control
		Me.optMaximize.Text = "Maximize"
		Me.optMaximize.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optMaximize.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optMaximize.Size = New System.Drawing.Size(65, 17)
		Me.optMaximize.Location = New System.Drawing.Point(24, 112)
		Me.optMaximize.TabIndex = 14
		Me.optMaximize.TabStop = True
		Me.optMaximize.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.optMaximize.Checked = False
		Me.optMaximize.Cursor = System.Windows.Forms.Cursors.Default
		Me.optMaximize.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optMaximize.Appearance = System.Windows.Forms.Appearance.Normal
		Me.optMaximize.Dock = System.Windows.Forms.DockStyle.None
		Me.optMaximize.Enabled = True
		Me.optMaximize.Visible = True
		Me.optMaximize.UseVisualStyleBackColor = False
		Me.optMaximize.Name = "optMaximize"
		Me.optMinimize.BackColor = System.Drawing.SystemColors.Control
		Me.optMinimize.Text = "Minimize"
		Me.optMinimize.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optMinimize.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optMinimize.Size = New System.Drawing.Size(129, 17)
		Me.optMinimize.Location = New System.Drawing.Point(24, 88)
		Me.optMinimize.TabIndex = 13
		Me.optMinimize.TabStop = True
		Me.optMinimize.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.optMinimize.Checked = False
		Me.optMinimize.Cursor = System.Windows.Forms.Cursors.Default
		Me.optMinimize.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optMinimize.Appearance = System.Windows.Forms.Appearance.Normal
		Me.optMinimize.Dock = System.Windows.Forms.DockStyle.None
		Me.optMinimize.Enabled = True
		Me.optMinimize.Visible = True
		Me.optMinimize.UseVisualStyleBackColor = False
		Me.optMinimize.Name = "optMinimize"
		Me.optPrintScreenInt.BackColor = System.Drawing.SystemColors.Control
		Me.optPrintScreenInt.Text = "Print Screen Interactive"
		Me.optPrintScreenInt.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPrintScreenInt.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPrintScreenInt.Size = New System.Drawing.Size(153, 17)
		Me.optPrintScreenInt.Location = New System.Drawing.Point(24, 64)
		Me.optPrintScreenInt.TabIndex = 12
		Me.optPrintScreenInt.TabStop = True
		Me.optPrintScreenInt.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.optPrintScreenInt.Checked = False
		Me.optPrintScreenInt.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPrintScreenInt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPrintScreenInt.Appearance = System.Windows.Forms.Appearance.Normal
		Me.optPrintScreenInt.Dock = System.Windows.Forms.DockStyle.None
		Me.optPrintScreenInt.Enabled = True
		Me.optPrintScreenInt.Visible = True
		Me.optPrintScreenInt.UseVisualStyleBackColor = False
		Me.optPrintScreenInt.Name = "optPrintScreenInt"
		Me.optPrintScreen.BackColor = System.Drawing.SystemColors.Control
		Me.optPrintScreen.Text = "Print Screen"
		Me.optPrintScreen.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPrintScreen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPrintScreen.Size = New System.Drawing.Size(97, 25)
		Me.optPrintScreen.Location = New System.Drawing.Point(24, 40)
		Me.optPrintScreen.TabIndex = 11
		Me.optPrintScreen.TabStop = True
		Me.optPrintScreen.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.optPrintScreen.Checked = False
		Me.optPrintScreen.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPrintScreen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPrintScreen.Appearance = System.Windows.Forms.Appearance.Normal
		Me.optPrintScreen.Dock = System.Windows.Forms.DockStyle.None
		Me.optPrintScreen.Enabled = True
		Me.optPrintScreen.Visible = True
		Me.optPrintScreen.UseVisualStyleBackColor = False
		Me.optPrintScreen.Name = "optPrintScreen"
		Me.optChangeScreen.BackColor = System.Drawing.SystemColors.Control
		Me.optChangeScreen.Text = "Change Screen"
		Me.optChangeScreen.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optChangeScreen.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optChangeScreen.Size = New System.Drawing.Size(113, 25)
		Me.optChangeScreen.Location = New System.Drawing.Point(24, 16)
		Me.optChangeScreen.TabIndex = 10
		Me.optChangeScreen.TabStop = True
		Me.optChangeScreen.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.optChangeScreen.Checked = False
		Me.optChangeScreen.Cursor = System.Windows.Forms.Cursors.Default
		Me.optChangeScreen.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optChangeScreen.Appearance = System.Windows.Forms.Appearance.Normal
		Me.optChangeScreen.Dock = System.Windows.Forms.DockStyle.None
		Me.optChangeScreen.Enabled = True
		Me.optChangeScreen.Visible = True
		Me.optChangeScreen.UseVisualStyleBackColor = False
		Me.optChangeScreen.Name = "optChangeScreen"
		Me.cmdOk.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdOk.Text = "OK"
		Me.cmdOk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOk.Size = New System.Drawing.Size(81, 25)
		Me.cmdOk.Location = New System.Drawing.Point(80, 320)
		Me.cmdOk.TabIndex = 7
		Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdOk.Dock = System.Windows.Forms.DockStyle.None
		Me.cmdOk.Enabled = True
		Me.cmdOk.Visible = True
		Me.cmdOk.UseVisualStyleBackColor = False
		Me.cmdOk.Name = "cmdOk"
		Me.cmdCancell.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdCancell.Text = "Cancel"
		Me.cmdCancell.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancell.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancell.Size = New System.Drawing.Size(81, 25)
		Me.cmdCancell.Location = New System.Drawing.Point(192, 320)
		Me.cmdCancell.TabIndex = 6
		Me.cmdCancell.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancell.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancell.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdCancell.Dock = System.Windows.Forms.DockStyle.None
		Me.cmdCancell.Enabled = True
		Me.cmdCancell.Visible = True
		Me.cmdCancell.UseVisualStyleBackColor = False
		Me.cmdCancell.Name = "cmdCancell"
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Text = "Source Value"
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Size = New System.Drawing.Size(353, 139)
		Me.Frame1.Location = New System.Drawing.Point(8, 160)
		Me.Frame1.TabIndex = 0
		Me.Frame1.TabStop = False
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Dock = System.Windows.Forms.DockStyle.None
		Me.Frame1.Enabled = True
		Me.Frame1.Visible = True
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.Name = "Frame1"
		Me.cboSourceConstant.BackColor = System.Drawing.SystemColors.Window
		Me.cboSourceConstant.Text = "Combo1"
		Me.cboSourceConstant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSourceConstant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSourceConstant.Size = New System.Drawing.Size(233, 24)
		Me.cboSourceConstant.Location = New System.Drawing.Point(96, 48)
		Me.cboSourceConstant.TabIndex = 8
		Me.cboSourceConstant.Dock = System.Windows.Forms.DockStyle.None
		Me.cboSourceConstant.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboSourceConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSourceConstant.Name = "cboSourceConstant"
		Me.optSourceTypeVariable.BackColor = System.Drawing.SystemColors.Control
		Me.optSourceTypeVariable.Text = "Variable"
		Me.optSourceTypeVariable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSourceTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSourceTypeVariable.Size = New System.Drawing.Size(73, 17)
		Me.optSourceTypeVariable.Location = New System.Drawing.Point(24, 72)
		Me.optSourceTypeVariable.TabIndex = 4
		Me.optSourceTypeVariable.TabStop = True
		Me.optSourceTypeVariable.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.optSourceTypeVariable.Checked = False
		Me.optSourceTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSourceTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSourceTypeVariable.Appearance = System.Windows.Forms.Appearance.Normal
		Me.optSourceTypeVariable.Dock = System.Windows.Forms.DockStyle.None
		Me.optSourceTypeVariable.Enabled = True
		Me.optSourceTypeVariable.Visible = True
		Me.optSourceTypeVariable.UseVisualStyleBackColor = False
		Me.optSourceTypeVariable.Name = "optSourceTypeVariable"
		Me.optSourceTypeDevice.BackColor = System.Drawing.SystemColors.Control
		Me.optSourceTypeDevice.Text = "Device"
		Me.optSourceTypeDevice.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSourceTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSourceTypeDevice.Size = New System.Drawing.Size(73, 17)
		Me.optSourceTypeDevice.Location = New System.Drawing.Point(24, 96)
		Me.optSourceTypeDevice.TabIndex = 3
		Me.optSourceTypeDevice.TabStop = True
		Me.optSourceTypeDevice.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.optSourceTypeDevice.Checked = False
		Me.optSourceTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSourceTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSourceTypeDevice.Appearance = System.Windows.Forms.Appearance.Normal
		Me.optSourceTypeDevice.Dock = System.Windows.Forms.DockStyle.None
		Me.optSourceTypeDevice.Enabled = True
		Me.optSourceTypeDevice.Visible = True
		Me.optSourceTypeDevice.UseVisualStyleBackColor = False
		Me.optSourceTypeDevice.Name = "optSourceTypeDevice"
		Me.optSourceTypeConstant.BackColor = System.Drawing.SystemColors.Control
		Me.optSourceTypeConstant.Text = "Constant"
		Me.optSourceTypeConstant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSourceTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSourceTypeConstant.Size = New System.Drawing.Size(73, 17)
		Me.optSourceTypeConstant.Location = New System.Drawing.Point(24, 48)
		Me.optSourceTypeConstant.TabIndex = 2
		Me.optSourceTypeConstant.TabStop = True
		Me.optSourceTypeConstant.CheckAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.optSourceTypeConstant.Checked = False
		Me.optSourceTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSourceTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSourceTypeConstant.Appearance = System.Windows.Forms.Appearance.Normal
		Me.optSourceTypeConstant.Dock = System.Windows.Forms.DockStyle.None
		Me.optSourceTypeConstant.Enabled = True
		Me.optSourceTypeConstant.Visible = True
		Me.optSourceTypeConstant.UseVisualStyleBackColor = False
		Me.optSourceTypeConstant.Name = "optSourceTypeConstant"
		Me.cboSourceVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboSourceVariable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSourceVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSourceVariable.Size = New System.Drawing.Size(233, 24)
		Me.cboSourceVariable.Location = New System.Drawing.Point(96, 72)
		Me.cboSourceVariable.TabIndex = 1
		Me.cboSourceVariable.Dock = System.Windows.Forms.DockStyle.None
		Me.cboSourceVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboSourceVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSourceVariable.Name = "cboSourceVariable"
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Text = "Type"
		Me.Label4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Size = New System.Drawing.Size(57, 17)
		Me.Label4.Location = New System.Drawing.Point(8, 24)
		Me.Label4.TabIndex = 5
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopLeft
		Me.Label4.Dock = System.Windows.Forms.DockStyle.None
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Enabled = True
		Me.Label4.UseMnemonic = True
		Me.Label4.Visible = True
		Me.Label4.AutoSize = False
		Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.Label4.Name = "Label4"
		Me.Controls.Add(Frame2)
		Me.Controls.Add(cmdOk)
		Me.Controls.Add(cmdCancell)
		Me.Controls.Add(Frame1)
		Me.Frame2.Controls.Add(optMaximize)
		Me.Frame2.Controls.Add(optMinimize)
		Me.Frame2.Controls.Add(optPrintScreenInt)
		Me.Frame2.Controls.Add(optPrintScreen)
		Me.Frame2.Controls.Add(optChangeScreen)
		Me.Frame1.Controls.Add(cboSourceConstant)
		Me.Frame1.Controls.Add(optSourceTypeVariable)
		Me.Frame1.Controls.Add(optSourceTypeDevice)
		Me.Frame1.Controls.Add(optSourceTypeConstant)
		Me.Frame1.Controls.Add(cboSourceVariable)
		Me.Frame1.Controls.Add(Label4)
		Me.Frame2.ResumeLayout(False)
		Me.Frame1.ResumeLayout(False)
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
