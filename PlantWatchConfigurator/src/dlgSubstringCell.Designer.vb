<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgSubstringCell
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
	Public WithEvents cboLengthVariable As System.Windows.Forms.ComboBox
	Public WithEvents txtLengthConstant As System.Windows.Forms.TextBox
	Public WithEvents optLengthTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents optLengthTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optLengthTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents cboSourceVariable As System.Windows.Forms.ComboBox
	Public WithEvents txtSourceConstant As System.Windows.Forms.TextBox
	Public WithEvents optSourceTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents optSourceTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optSourceTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cboDestVariable As System.Windows.Forms.ComboBox
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents optStartCharTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optStartCharTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optStartCharTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents txtStartcharConstant As System.Windows.Forms.TextBox
	Public WithEvents cboStartCharVariable As System.Windows.Forms.ComboBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancell As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me.cboLengthVariable = New System.Windows.Forms.ComboBox
		Me.txtLengthConstant = New System.Windows.Forms.TextBox
		Me.optLengthTypeVariable = New System.Windows.Forms.RadioButton
		Me.optLengthTypeDevice = New System.Windows.Forms.RadioButton
		Me.optLengthTypeConstant = New System.Windows.Forms.RadioButton
		Me.Label3 = New System.Windows.Forms.Label
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.cboSourceVariable = New System.Windows.Forms.ComboBox
		Me.txtSourceConstant = New System.Windows.Forms.TextBox
		Me.optSourceTypeVariable = New System.Windows.Forms.RadioButton
		Me.optSourceTypeDevice = New System.Windows.Forms.RadioButton
		Me.optSourceTypeConstant = New System.Windows.Forms.RadioButton
		Me.Label1 = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.cboDestVariable = New System.Windows.Forms.ComboBox
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.optStartCharTypeConstant = New System.Windows.Forms.RadioButton
		Me.optStartCharTypeDevice = New System.Windows.Forms.RadioButton
		Me.optStartCharTypeVariable = New System.Windows.Forms.RadioButton
		Me.txtStartcharConstant = New System.Windows.Forms.TextBox
		Me.cboStartCharVariable = New System.Windows.Forms.ComboBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.cmdCancell = New System.Windows.Forms.Button
		Me.cmdOk = New System.Windows.Forms.Button
		Me.Frame5.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.SuspendLayout()
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(cboLengthVariable)
		Me.Frame5.Controls.Add(txtLengthConstant)
		Me.Frame5.Controls.Add(optLengthTypeVariable)
		Me.Frame5.Controls.Add(optLengthTypeDevice)
		Me.Frame5.Controls.Add(optLengthTypeConstant)
		Me.Frame5.Controls.Add(Label3)
		Me.Frame5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(604, 78)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(275, 137)
		Me.Frame5.TabIndex = 18
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Length"
		Me.cboLengthVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboLengthVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboLengthVariable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboLengthVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboLengthVariable.Location = New System.Drawing.Point(101, 72)
		Me.cboLengthVariable.Name = "cboLengthVariable"
		Me.cboLengthVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboLengthVariable.Size = New System.Drawing.Size(161, 24)
		Me.cboLengthVariable.TabIndex = 23
		Me.txtLengthConstant.AcceptsReturn = True
		Me.txtLengthConstant.BackColor = System.Drawing.SystemColors.Window
		Me.txtLengthConstant.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLengthConstant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLengthConstant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLengthConstant.Location = New System.Drawing.Point(101, 48)
		Me.txtLengthConstant.MaxLength = 0
		Me.txtLengthConstant.Name = "txtLengthConstant"
		Me.txtLengthConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLengthConstant.Size = New System.Drawing.Size(161, 23)
		Me.txtLengthConstant.TabIndex = 22
		Me.optLengthTypeVariable.BackColor = System.Drawing.SystemColors.Control
		Me.optLengthTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLengthTypeVariable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optLengthTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLengthTypeVariable.Location = New System.Drawing.Point(24, 72)
		Me.optLengthTypeVariable.Name = "optLengthTypeVariable"
		Me.optLengthTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLengthTypeVariable.Size = New System.Drawing.Size(65, 17)
		Me.optLengthTypeVariable.TabIndex = 21
		Me.optLengthTypeVariable.TabStop = True
		Me.optLengthTypeVariable.Text = "Variable"
		Me.optLengthTypeVariable.UseVisualStyleBackColor = False
		Me.optLengthTypeDevice.BackColor = System.Drawing.SystemColors.Control
		Me.optLengthTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLengthTypeDevice.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optLengthTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLengthTypeDevice.Location = New System.Drawing.Point(24, 96)
		Me.optLengthTypeDevice.Name = "optLengthTypeDevice"
		Me.optLengthTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLengthTypeDevice.Size = New System.Drawing.Size(71, 17)
		Me.optLengthTypeDevice.TabIndex = 20
		Me.optLengthTypeDevice.TabStop = True
		Me.optLengthTypeDevice.Text = "Device"
		Me.optLengthTypeDevice.UseVisualStyleBackColor = False
		Me.optLengthTypeConstant.BackColor = System.Drawing.SystemColors.Control
		Me.optLengthTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
		Me.optLengthTypeConstant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optLengthTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optLengthTypeConstant.Location = New System.Drawing.Point(24, 48)
		Me.optLengthTypeConstant.Name = "optLengthTypeConstant"
		Me.optLengthTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optLengthTypeConstant.Size = New System.Drawing.Size(71, 17)
		Me.optLengthTypeConstant.TabIndex = 19
		Me.optLengthTypeConstant.TabStop = True
		Me.optLengthTypeConstant.Text = "Constant"
		Me.optLengthTypeConstant.UseVisualStyleBackColor = False
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(16, 24)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(113, 17)
		Me.Label3.TabIndex = 24
		Me.Label3.Text = "Type"
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(cboSourceVariable)
		Me.Frame1.Controls.Add(txtSourceConstant)
		Me.Frame1.Controls.Add(optSourceTypeVariable)
		Me.Frame1.Controls.Add(optSourceTypeDevice)
		Me.Frame1.Controls.Add(optSourceTypeConstant)
		Me.Frame1.Controls.Add(Label1)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(9, 78)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(273, 137)
		Me.Frame1.TabIndex = 11
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Source String"
		Me.cboSourceVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboSourceVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboSourceVariable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSourceVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSourceVariable.Location = New System.Drawing.Point(101, 72)
		Me.cboSourceVariable.Name = "cboSourceVariable"
		Me.cboSourceVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSourceVariable.Size = New System.Drawing.Size(161, 24)
		Me.cboSourceVariable.TabIndex = 16
		Me.txtSourceConstant.AcceptsReturn = True
		Me.txtSourceConstant.BackColor = System.Drawing.SystemColors.Window
		Me.txtSourceConstant.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSourceConstant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSourceConstant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSourceConstant.Location = New System.Drawing.Point(101, 48)
		Me.txtSourceConstant.MaxLength = 0
		Me.txtSourceConstant.Name = "txtSourceConstant"
		Me.txtSourceConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSourceConstant.Size = New System.Drawing.Size(161, 23)
		Me.txtSourceConstant.TabIndex = 15
		Me.optSourceTypeVariable.BackColor = System.Drawing.SystemColors.Control
		Me.optSourceTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSourceTypeVariable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSourceTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSourceTypeVariable.Location = New System.Drawing.Point(24, 72)
		Me.optSourceTypeVariable.Name = "optSourceTypeVariable"
		Me.optSourceTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSourceTypeVariable.Size = New System.Drawing.Size(73, 17)
		Me.optSourceTypeVariable.TabIndex = 14
		Me.optSourceTypeVariable.TabStop = True
		Me.optSourceTypeVariable.Text = "Variable"
		Me.optSourceTypeVariable.UseVisualStyleBackColor = False
		Me.optSourceTypeDevice.BackColor = System.Drawing.SystemColors.Control
		Me.optSourceTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSourceTypeDevice.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSourceTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSourceTypeDevice.Location = New System.Drawing.Point(24, 96)
		Me.optSourceTypeDevice.Name = "optSourceTypeDevice"
		Me.optSourceTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSourceTypeDevice.Size = New System.Drawing.Size(73, 17)
		Me.optSourceTypeDevice.TabIndex = 13
		Me.optSourceTypeDevice.TabStop = True
		Me.optSourceTypeDevice.Text = "Device"
		Me.optSourceTypeDevice.UseVisualStyleBackColor = False
		Me.optSourceTypeConstant.BackColor = System.Drawing.SystemColors.Control
		Me.optSourceTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSourceTypeConstant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSourceTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSourceTypeConstant.Location = New System.Drawing.Point(24, 48)
		Me.optSourceTypeConstant.Name = "optSourceTypeConstant"
		Me.optSourceTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSourceTypeConstant.Size = New System.Drawing.Size(73, 17)
		Me.optSourceTypeConstant.TabIndex = 12
		Me.optSourceTypeConstant.TabStop = True
		Me.optSourceTypeConstant.Text = "Constant"
		Me.optSourceTypeConstant.UseVisualStyleBackColor = False
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(16, 24)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(113, 17)
		Me.Label1.TabIndex = 17
		Me.Label1.Text = "Type"
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(cboDestVariable)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(305, 230)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(273, 73)
		Me.Frame2.TabIndex = 9
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Output Variable"
		Me.cboDestVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboDestVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboDestVariable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDestVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboDestVariable.Location = New System.Drawing.Point(24, 32)
		Me.cboDestVariable.Name = "cboDestVariable"
		Me.cboDestVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboDestVariable.Size = New System.Drawing.Size(225, 24)
		Me.cboDestVariable.TabIndex = 10
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(optStartCharTypeConstant)
		Me.Frame4.Controls.Add(optStartCharTypeDevice)
		Me.Frame4.Controls.Add(optStartCharTypeVariable)
		Me.Frame4.Controls.Add(txtStartcharConstant)
		Me.Frame4.Controls.Add(cboStartCharVariable)
		Me.Frame4.Controls.Add(Label5)
		Me.Frame4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(305, 78)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(273, 137)
		Me.Frame4.TabIndex = 2
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Starting Character Position"
		Me.optStartCharTypeConstant.BackColor = System.Drawing.SystemColors.Control
		Me.optStartCharTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
		Me.optStartCharTypeConstant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optStartCharTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optStartCharTypeConstant.Location = New System.Drawing.Point(24, 48)
		Me.optStartCharTypeConstant.Name = "optStartCharTypeConstant"
		Me.optStartCharTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optStartCharTypeConstant.Size = New System.Drawing.Size(71, 17)
		Me.optStartCharTypeConstant.TabIndex = 7
		Me.optStartCharTypeConstant.TabStop = True
		Me.optStartCharTypeConstant.Text = "Constant"
		Me.optStartCharTypeConstant.UseVisualStyleBackColor = False
		Me.optStartCharTypeDevice.BackColor = System.Drawing.SystemColors.Control
		Me.optStartCharTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
		Me.optStartCharTypeDevice.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optStartCharTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optStartCharTypeDevice.Location = New System.Drawing.Point(24, 96)
		Me.optStartCharTypeDevice.Name = "optStartCharTypeDevice"
		Me.optStartCharTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optStartCharTypeDevice.Size = New System.Drawing.Size(65, 17)
		Me.optStartCharTypeDevice.TabIndex = 6
		Me.optStartCharTypeDevice.TabStop = True
		Me.optStartCharTypeDevice.Text = "Device"
		Me.optStartCharTypeDevice.UseVisualStyleBackColor = False
		Me.optStartCharTypeVariable.BackColor = System.Drawing.SystemColors.Control
		Me.optStartCharTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.optStartCharTypeVariable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optStartCharTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optStartCharTypeVariable.Location = New System.Drawing.Point(24, 72)
		Me.optStartCharTypeVariable.Name = "optStartCharTypeVariable"
		Me.optStartCharTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optStartCharTypeVariable.Size = New System.Drawing.Size(65, 17)
		Me.optStartCharTypeVariable.TabIndex = 5
		Me.optStartCharTypeVariable.TabStop = True
		Me.optStartCharTypeVariable.Text = "Variable"
		Me.optStartCharTypeVariable.UseVisualStyleBackColor = False
		Me.txtStartcharConstant.AcceptsReturn = True
		Me.txtStartcharConstant.BackColor = System.Drawing.SystemColors.Window
		Me.txtStartcharConstant.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtStartcharConstant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtStartcharConstant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtStartcharConstant.Location = New System.Drawing.Point(101, 48)
		Me.txtStartcharConstant.MaxLength = 0
		Me.txtStartcharConstant.Name = "txtStartcharConstant"
		Me.txtStartcharConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtStartcharConstant.Size = New System.Drawing.Size(161, 23)
		Me.txtStartcharConstant.TabIndex = 4
		Me.cboStartCharVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboStartCharVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboStartCharVariable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboStartCharVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboStartCharVariable.Location = New System.Drawing.Point(101, 72)
		Me.cboStartCharVariable.Name = "cboStartCharVariable"
		Me.cboStartCharVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboStartCharVariable.Size = New System.Drawing.Size(161, 24)
		Me.cboStartCharVariable.TabIndex = 3
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(16, 24)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(113, 17)
		Me.Label5.TabIndex = 8
		Me.Label5.Text = "Type"
		Me.cmdCancell.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdCancell.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancell.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdCancell.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancell.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancell.Location = New System.Drawing.Point(489, 318)
		Me.cmdCancell.Name = "cmdCancell"
		Me.cmdCancell.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancell.Size = New System.Drawing.Size(81, 25)
		Me.cmdCancell.TabIndex = 1
		Me.cmdCancell.Text = "Cancel"
		Me.cmdCancell.UseVisualStyleBackColor = False
		Me.cmdOk.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdOk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOk.Location = New System.Drawing.Point(313, 318)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOk.Size = New System.Drawing.Size(81, 25)
		Me.cmdOk.TabIndex = 0
		Me.cmdOk.Text = "OK"
		Me.cmdOk.UseVisualStyleBackColor = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(895, 514)
		Me.Controls.Add(Frame5)
		Me.Controls.Add(Frame1)
		Me.Controls.Add(Frame2)
		Me.Controls.Add(Frame4)
		Me.Controls.Add(cmdCancell)
		Me.Controls.Add(cmdOk)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(95, 133)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "dlgSubstringCell"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Substring Editor"
		Me.Frame5.ResumeLayout(False)
		Me.Frame5.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
