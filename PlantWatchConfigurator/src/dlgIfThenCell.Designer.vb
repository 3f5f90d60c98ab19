<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class dlgIfThenCell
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
	Public WithEvents txtSourceConstant As System.Windows.Forms.TextBox
	Public WithEvents cboSourceVariable As System.Windows.Forms.ComboBox
	Public WithEvents optSourceTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optSourceTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optSourceTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents optComparedToTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optComparedToTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optComparedToTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents txtComparedToConstant As System.Windows.Forms.TextBox
	Public WithEvents cboComparedToVariable As System.Windows.Forms.ComboBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cboCompareOperator As System.Windows.Forms.ComboBox
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents cboResultOutputVariable As System.Windows.Forms.ComboBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents cboResultOperator As System.Windows.Forms.ComboBox
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents cboResultSourceVariable As System.Windows.Forms.ComboBox
	Public WithEvents txtResultSourceConstant As System.Windows.Forms.TextBox
	Public WithEvents optResultSourceTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optResultSourceTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optResultSourceTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame6 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancell As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.txtSourceConstant = New System.Windows.Forms.TextBox
		Me.cboSourceVariable = New System.Windows.Forms.ComboBox
		Me.optSourceTypeConstant = New System.Windows.Forms.RadioButton
		Me.optSourceTypeDevice = New System.Windows.Forms.RadioButton
		Me.optSourceTypeVariable = New System.Windows.Forms.RadioButton
		Me.Label4 = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.optComparedToTypeConstant = New System.Windows.Forms.RadioButton
		Me.optComparedToTypeDevice = New System.Windows.Forms.RadioButton
		Me.optComparedToTypeVariable = New System.Windows.Forms.RadioButton
		Me.txtComparedToConstant = New System.Windows.Forms.TextBox
		Me.cboComparedToVariable = New System.Windows.Forms.ComboBox
		Me.Label6 = New System.Windows.Forms.Label
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.cboCompareOperator = New System.Windows.Forms.ComboBox
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.cboResultOutputVariable = New System.Windows.Forms.ComboBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me.cboResultOperator = New System.Windows.Forms.ComboBox
		Me.Frame6 = New System.Windows.Forms.GroupBox
		Me.cboResultSourceVariable = New System.Windows.Forms.ComboBox
		Me.txtResultSourceConstant = New System.Windows.Forms.TextBox
		Me.optResultSourceTypeConstant = New System.Windows.Forms.RadioButton
		Me.optResultSourceTypeDevice = New System.Windows.Forms.RadioButton
		Me.optResultSourceTypeVariable = New System.Windows.Forms.RadioButton
		Me.Label2 = New System.Windows.Forms.Label
		Me.cmdCancell = New System.Windows.Forms.Button
		Me.cmdOk = New System.Windows.Forms.Button
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.Frame6.SuspendLayout()
		Me.SuspendLayout()
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(txtSourceConstant)
		Me.Frame1.Controls.Add(cboSourceVariable)
		Me.Frame1.Controls.Add(optSourceTypeConstant)
		Me.Frame1.Controls.Add(optSourceTypeDevice)
		Me.Frame1.Controls.Add(optSourceTypeVariable)
		Me.Frame1.Controls.Add(Label4)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(16, 62)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(465, 137)
		Me.Frame1.TabIndex = 23
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Source Value"
		'
		'txtSourceConstant
		'
		Me.txtSourceConstant.AcceptsReturn = True
		Me.txtSourceConstant.BackColor = System.Drawing.SystemColors.Window
		Me.txtSourceConstant.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSourceConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSourceConstant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSourceConstant.Location = New System.Drawing.Point(128, 48)
		Me.txtSourceConstant.MaxLength = 0
		Me.txtSourceConstant.Name = "txtSourceConstant"
		Me.txtSourceConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSourceConstant.Size = New System.Drawing.Size(321, 23)
		Me.txtSourceConstant.TabIndex = 28
		'
		'cboSourceVariable
		'
		Me.cboSourceVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboSourceVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboSourceVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSourceVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSourceVariable.Location = New System.Drawing.Point(128, 72)
		Me.cboSourceVariable.Name = "cboSourceVariable"
		Me.cboSourceVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSourceVariable.Size = New System.Drawing.Size(321, 24)
		Me.cboSourceVariable.TabIndex = 27
		'
		'optSourceTypeConstant
		'
		Me.optSourceTypeConstant.BackColor = System.Drawing.SystemColors.Control
		Me.optSourceTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSourceTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSourceTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSourceTypeConstant.Location = New System.Drawing.Point(40, 48)
		Me.optSourceTypeConstant.Name = "optSourceTypeConstant"
		Me.optSourceTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSourceTypeConstant.Size = New System.Drawing.Size(73, 17)
		Me.optSourceTypeConstant.TabIndex = 26
		Me.optSourceTypeConstant.TabStop = True
		Me.optSourceTypeConstant.Text = "Constant"
		Me.optSourceTypeConstant.UseVisualStyleBackColor = False
		'
		'optSourceTypeDevice
		'
		Me.optSourceTypeDevice.BackColor = System.Drawing.SystemColors.Control
		Me.optSourceTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSourceTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSourceTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSourceTypeDevice.Location = New System.Drawing.Point(40, 96)
		Me.optSourceTypeDevice.Name = "optSourceTypeDevice"
		Me.optSourceTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSourceTypeDevice.Size = New System.Drawing.Size(73, 17)
		Me.optSourceTypeDevice.TabIndex = 25
		Me.optSourceTypeDevice.TabStop = True
		Me.optSourceTypeDevice.Text = "Device"
		Me.optSourceTypeDevice.UseVisualStyleBackColor = False
		'
		'optSourceTypeVariable
		'
		Me.optSourceTypeVariable.BackColor = System.Drawing.SystemColors.Control
		Me.optSourceTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSourceTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSourceTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSourceTypeVariable.Location = New System.Drawing.Point(40, 72)
		Me.optSourceTypeVariable.Name = "optSourceTypeVariable"
		Me.optSourceTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSourceTypeVariable.Size = New System.Drawing.Size(73, 17)
		Me.optSourceTypeVariable.TabIndex = 24
		Me.optSourceTypeVariable.TabStop = True
		Me.optSourceTypeVariable.Text = "Variable"
		Me.optSourceTypeVariable.UseVisualStyleBackColor = False
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(24, 24)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(57, 17)
		Me.Label4.TabIndex = 29
		Me.Label4.Text = "Type"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(optComparedToTypeConstant)
		Me.Frame2.Controls.Add(optComparedToTypeDevice)
		Me.Frame2.Controls.Add(optComparedToTypeVariable)
		Me.Frame2.Controls.Add(txtComparedToConstant)
		Me.Frame2.Controls.Add(cboComparedToVariable)
		Me.Frame2.Controls.Add(Label6)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(16, 294)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(465, 137)
		Me.Frame2.TabIndex = 16
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Compared To Value"
		'
		'optComparedToTypeConstant
		'
		Me.optComparedToTypeConstant.BackColor = System.Drawing.SystemColors.Control
		Me.optComparedToTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
		Me.optComparedToTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optComparedToTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optComparedToTypeConstant.Location = New System.Drawing.Point(32, 48)
		Me.optComparedToTypeConstant.Name = "optComparedToTypeConstant"
		Me.optComparedToTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optComparedToTypeConstant.Size = New System.Drawing.Size(97, 17)
		Me.optComparedToTypeConstant.TabIndex = 21
		Me.optComparedToTypeConstant.TabStop = True
		Me.optComparedToTypeConstant.Text = "Constant"
		Me.optComparedToTypeConstant.UseVisualStyleBackColor = False
		'
		'optComparedToTypeDevice
		'
		Me.optComparedToTypeDevice.BackColor = System.Drawing.SystemColors.Control
		Me.optComparedToTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
		Me.optComparedToTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optComparedToTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optComparedToTypeDevice.Location = New System.Drawing.Point(32, 96)
		Me.optComparedToTypeDevice.Name = "optComparedToTypeDevice"
		Me.optComparedToTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optComparedToTypeDevice.Size = New System.Drawing.Size(73, 17)
		Me.optComparedToTypeDevice.TabIndex = 20
		Me.optComparedToTypeDevice.TabStop = True
		Me.optComparedToTypeDevice.Text = "Device"
		Me.optComparedToTypeDevice.UseVisualStyleBackColor = False
		'
		'optComparedToTypeVariable
		'
		Me.optComparedToTypeVariable.BackColor = System.Drawing.SystemColors.Control
		Me.optComparedToTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.optComparedToTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optComparedToTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optComparedToTypeVariable.Location = New System.Drawing.Point(32, 72)
		Me.optComparedToTypeVariable.Name = "optComparedToTypeVariable"
		Me.optComparedToTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optComparedToTypeVariable.Size = New System.Drawing.Size(73, 17)
		Me.optComparedToTypeVariable.TabIndex = 19
		Me.optComparedToTypeVariable.TabStop = True
		Me.optComparedToTypeVariable.Text = "Variable"
		Me.optComparedToTypeVariable.UseVisualStyleBackColor = False
		'
		'txtComparedToConstant
		'
		Me.txtComparedToConstant.AcceptsReturn = True
		Me.txtComparedToConstant.BackColor = System.Drawing.SystemColors.Window
		Me.txtComparedToConstant.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtComparedToConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtComparedToConstant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtComparedToConstant.Location = New System.Drawing.Point(128, 48)
		Me.txtComparedToConstant.MaxLength = 0
		Me.txtComparedToConstant.Name = "txtComparedToConstant"
		Me.txtComparedToConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtComparedToConstant.Size = New System.Drawing.Size(321, 23)
		Me.txtComparedToConstant.TabIndex = 18
		'
		'cboComparedToVariable
		'
		Me.cboComparedToVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboComparedToVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboComparedToVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboComparedToVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboComparedToVariable.Location = New System.Drawing.Point(128, 72)
		Me.cboComparedToVariable.Name = "cboComparedToVariable"
		Me.cboComparedToVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboComparedToVariable.Size = New System.Drawing.Size(321, 24)
		Me.cboComparedToVariable.TabIndex = 17
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(16, 24)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(57, 17)
		Me.Label6.TabIndex = 22
		Me.Label6.Text = "Type"
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(cboCompareOperator)
		Me.Frame4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(16, 214)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(465, 65)
		Me.Frame4.TabIndex = 14
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Compare Operator"
		'
		'cboCompareOperator
		'
		Me.cboCompareOperator.BackColor = System.Drawing.SystemColors.Window
		Me.cboCompareOperator.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboCompareOperator.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboCompareOperator.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboCompareOperator.Location = New System.Drawing.Point(96, 24)
		Me.cboCompareOperator.Name = "cboCompareOperator"
		Me.cboCompareOperator.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboCompareOperator.Size = New System.Drawing.Size(241, 24)
		Me.cboCompareOperator.TabIndex = 15
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(cboResultOutputVariable)
		Me.Frame3.Controls.Add(Label5)
		Me.Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(512, 214)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(505, 65)
		Me.Frame3.TabIndex = 11
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Output Variable"
		'
		'cboResultOutputVariable
		'
		Me.cboResultOutputVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboResultOutputVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboResultOutputVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboResultOutputVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboResultOutputVariable.Location = New System.Drawing.Point(136, 24)
		Me.cboResultOutputVariable.Name = "cboResultOutputVariable"
		Me.cboResultOutputVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboResultOutputVariable.Size = New System.Drawing.Size(353, 24)
		Me.cboResultOutputVariable.TabIndex = 12
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(16, 24)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(137, 17)
		Me.Label5.TabIndex = 13
		Me.Label5.Text = "Output Variable"
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(cboResultOperator)
		Me.Frame5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(504, 342)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(509, 73)
		Me.Frame5.TabIndex = 9
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Unused as of 2012- Not visiblet Operator"
		Me.Frame5.Visible = False
		'
		'cboResultOperator
		'
		Me.cboResultOperator.BackColor = System.Drawing.SystemColors.Window
		Me.cboResultOperator.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboResultOperator.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboResultOperator.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboResultOperator.Location = New System.Drawing.Point(104, 32)
		Me.cboResultOperator.Name = "cboResultOperator"
		Me.cboResultOperator.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboResultOperator.Size = New System.Drawing.Size(169, 24)
		Me.cboResultOperator.TabIndex = 10
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(cboResultSourceVariable)
		Me.Frame6.Controls.Add(txtResultSourceConstant)
		Me.Frame6.Controls.Add(optResultSourceTypeConstant)
		Me.Frame6.Controls.Add(optResultSourceTypeDevice)
		Me.Frame6.Controls.Add(optResultSourceTypeVariable)
		Me.Frame6.Controls.Add(Label2)
		Me.Frame6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.Location = New System.Drawing.Point(512, 62)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame6.Size = New System.Drawing.Size(505, 137)
		Me.Frame6.TabIndex = 2
		Me.Frame6.TabStop = False
		Me.Frame6.Text = "Result Value"
		'
		'cboResultSourceVariable
		'
		Me.cboResultSourceVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboResultSourceVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboResultSourceVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboResultSourceVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboResultSourceVariable.Location = New System.Drawing.Point(136, 72)
		Me.cboResultSourceVariable.Name = "cboResultSourceVariable"
		Me.cboResultSourceVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboResultSourceVariable.Size = New System.Drawing.Size(353, 24)
		Me.cboResultSourceVariable.TabIndex = 7
		'
		'txtResultSourceConstant
		'
		Me.txtResultSourceConstant.AcceptsReturn = True
		Me.txtResultSourceConstant.BackColor = System.Drawing.SystemColors.Window
		Me.txtResultSourceConstant.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtResultSourceConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtResultSourceConstant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtResultSourceConstant.Location = New System.Drawing.Point(136, 48)
		Me.txtResultSourceConstant.MaxLength = 0
		Me.txtResultSourceConstant.Name = "txtResultSourceConstant"
		Me.txtResultSourceConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtResultSourceConstant.Size = New System.Drawing.Size(353, 23)
		Me.txtResultSourceConstant.TabIndex = 6
		'
		'optResultSourceTypeConstant
		'
		Me.optResultSourceTypeConstant.BackColor = System.Drawing.SystemColors.Control
		Me.optResultSourceTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
		Me.optResultSourceTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optResultSourceTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optResultSourceTypeConstant.Location = New System.Drawing.Point(40, 48)
		Me.optResultSourceTypeConstant.Name = "optResultSourceTypeConstant"
		Me.optResultSourceTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optResultSourceTypeConstant.Size = New System.Drawing.Size(89, 17)
		Me.optResultSourceTypeConstant.TabIndex = 5
		Me.optResultSourceTypeConstant.TabStop = True
		Me.optResultSourceTypeConstant.Text = "Constant"
		Me.optResultSourceTypeConstant.UseVisualStyleBackColor = False
		'
		'optResultSourceTypeDevice
		'
		Me.optResultSourceTypeDevice.BackColor = System.Drawing.SystemColors.Control
		Me.optResultSourceTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
		Me.optResultSourceTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optResultSourceTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optResultSourceTypeDevice.Location = New System.Drawing.Point(40, 96)
		Me.optResultSourceTypeDevice.Name = "optResultSourceTypeDevice"
		Me.optResultSourceTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optResultSourceTypeDevice.Size = New System.Drawing.Size(97, 17)
		Me.optResultSourceTypeDevice.TabIndex = 4
		Me.optResultSourceTypeDevice.TabStop = True
		Me.optResultSourceTypeDevice.Text = "Device"
		Me.optResultSourceTypeDevice.UseVisualStyleBackColor = False
		'
		'optResultSourceTypeVariable
		'
		Me.optResultSourceTypeVariable.BackColor = System.Drawing.SystemColors.Control
		Me.optResultSourceTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.optResultSourceTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optResultSourceTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optResultSourceTypeVariable.Location = New System.Drawing.Point(40, 72)
		Me.optResultSourceTypeVariable.Name = "optResultSourceTypeVariable"
		Me.optResultSourceTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optResultSourceTypeVariable.Size = New System.Drawing.Size(89, 17)
		Me.optResultSourceTypeVariable.TabIndex = 3
		Me.optResultSourceTypeVariable.TabStop = True
		Me.optResultSourceTypeVariable.Text = "Variable"
		Me.optResultSourceTypeVariable.UseVisualStyleBackColor = False
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(24, 24)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(113, 17)
		Me.Label2.TabIndex = 8
		Me.Label2.Text = "Type"
		'
		'cmdCancell
		'
		Me.cmdCancell.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdCancell.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancell.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdCancell.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancell.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancell.Location = New System.Drawing.Point(564, 448)
		Me.cmdCancell.Name = "cmdCancell"
		Me.cmdCancell.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancell.Size = New System.Drawing.Size(81, 25)
		Me.cmdCancell.TabIndex = 1
		Me.cmdCancell.Text = "Cancel"
		Me.cmdCancell.UseVisualStyleBackColor = False
		'
		'cmdOk
		'
		Me.cmdOk.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdOk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOk.Location = New System.Drawing.Point(340, 448)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOk.Size = New System.Drawing.Size(81, 25)
		Me.cmdOk.TabIndex = 0
		Me.cmdOk.Text = "OK"
		Me.cmdOk.UseVisualStyleBackColor = False
		'
		'dlgIfThenCell
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(1025, 585)
		Me.Controls.Add(Frame1)
		Me.Controls.Add(Frame2)
		Me.Controls.Add(Frame4)
		Me.Controls.Add(Frame3)
		Me.Controls.Add(Frame5)
		Me.Controls.Add(Frame6)
		Me.Controls.Add(cmdCancell)
		Me.Controls.Add(cmdOk)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(167, 60)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "dlgIfThenCell"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "If Then Editor"
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame4.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame5.ResumeLayout(False)
		Me.Frame6.ResumeLayout(False)
		Me.Frame6.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
