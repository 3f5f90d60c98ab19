<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class dlgTriggerExeCell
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
	Public WithEvents cboWindowStyle As System.Windows.Forms.ComboBox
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
	Public WithEvents cboExtension As System.Windows.Forms.ComboBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Frame6 As System.Windows.Forms.GroupBox
	Public WithEvents txtName As System.Windows.Forms.TextBox
	Public WithEvents cboName As System.Windows.Forms.ComboBox
	Public WithEvents optNameTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optNameTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optNameTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents optPathTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents optPathTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optPathTypeConstant As System.Windows.Forms.RadioButton
    Public WithEvents cboPath As System.Windows.Forms.ComboBox
    Public WithEvents txtPath As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.cboWindowStyle = New System.Windows.Forms.ComboBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.optArgumentTypeNone = New System.Windows.Forms.RadioButton()
        Me.cboArgument = New System.Windows.Forms.ComboBox()
        Me.txtArgument = New System.Windows.Forms.TextBox()
        Me.optArgumentTypeConstant = New System.Windows.Forms.RadioButton()
        Me.optArgumentTypeDevice = New System.Windows.Forms.RadioButton()
        Me.optArgumentTypeVariable = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame8 = New System.Windows.Forms.GroupBox()
        Me.optDoNotUseResult = New System.Windows.Forms.RadioButton()
        Me.optUseResult = New System.Windows.Forms.RadioButton()
        Me.cboResult = New System.Windows.Forms.ComboBox()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.cboExtension = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.cboName = New System.Windows.Forms.ComboBox()
        Me.optNameTypeConstant = New System.Windows.Forms.RadioButton()
        Me.optNameTypeDevice = New System.Windows.Forms.RadioButton()
        Me.optNameTypeVariable = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.optPathTypeVariable = New System.Windows.Forms.RadioButton()
        Me.optPathTypeDevice = New System.Windows.Forms.RadioButton()
        Me.optPathTypeConstant = New System.Windows.Forms.RadioButton()
        Me.cboPath = New System.Windows.Forms.ComboBox()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cboWindowStyle)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.Color.Red
        Me.Frame2.Location = New System.Drawing.Point(168, 214)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(305, 57)
        Me.Frame2.TabIndex = 31
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Window Style"
        '
        'cboWindowStyle
        '
        Me.cboWindowStyle.BackColor = System.Drawing.SystemColors.Window
        Me.cboWindowStyle.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboWindowStyle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboWindowStyle.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboWindowStyle.Location = New System.Drawing.Point(48, 24)
        Me.cboWindowStyle.Name = "cboWindowStyle"
        Me.cboWindowStyle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboWindowStyle.Size = New System.Drawing.Size(201, 24)
        Me.cboWindowStyle.TabIndex = 32
        Me.cboWindowStyle.Text = "Combo1"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optArgumentTypeNone)
        Me.Frame1.Controls.Add(Me.cboArgument)
        Me.Frame1.Controls.Add(Me.txtArgument)
        Me.Frame1.Controls.Add(Me.optArgumentTypeConstant)
        Me.Frame1.Controls.Add(Me.optArgumentTypeDevice)
        Me.Frame1.Controls.Add(Me.optArgumentTypeVariable)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.Color.Red
        Me.Frame1.Location = New System.Drawing.Point(168, 273)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(305, 145)
        Me.Frame1.TabIndex = 21
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Argument"
        '
        'optArgumentTypeNone
        '
        Me.optArgumentTypeNone.BackColor = System.Drawing.SystemColors.Control
        Me.optArgumentTypeNone.Cursor = System.Windows.Forms.Cursors.Default
        Me.optArgumentTypeNone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArgumentTypeNone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArgumentTypeNone.Location = New System.Drawing.Point(40, 120)
        Me.optArgumentTypeNone.Name = "optArgumentTypeNone"
        Me.optArgumentTypeNone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optArgumentTypeNone.Size = New System.Drawing.Size(65, 17)
        Me.optArgumentTypeNone.TabIndex = 29
        Me.optArgumentTypeNone.TabStop = True
        Me.optArgumentTypeNone.Text = "None"
        Me.optArgumentTypeNone.UseVisualStyleBackColor = False
        '
        'cboArgument
        '
        Me.cboArgument.BackColor = System.Drawing.SystemColors.Window
        Me.cboArgument.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboArgument.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboArgument.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboArgument.Location = New System.Drawing.Point(112, 72)
        Me.cboArgument.Name = "cboArgument"
        Me.cboArgument.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboArgument.Size = New System.Drawing.Size(185, 24)
        Me.cboArgument.TabIndex = 26
        '
        'txtArgument
        '
        Me.txtArgument.AcceptsReturn = True
        Me.txtArgument.BackColor = System.Drawing.SystemColors.Window
        Me.txtArgument.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtArgument.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArgument.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtArgument.Location = New System.Drawing.Point(112, 48)
        Me.txtArgument.MaxLength = 0
        Me.txtArgument.Name = "txtArgument"
        Me.txtArgument.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtArgument.Size = New System.Drawing.Size(185, 23)
        Me.txtArgument.TabIndex = 25
        '
        'optArgumentTypeConstant
        '
        Me.optArgumentTypeConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optArgumentTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optArgumentTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArgumentTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArgumentTypeConstant.Location = New System.Drawing.Point(40, 48)
        Me.optArgumentTypeConstant.Name = "optArgumentTypeConstant"
        Me.optArgumentTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optArgumentTypeConstant.Size = New System.Drawing.Size(73, 17)
        Me.optArgumentTypeConstant.TabIndex = 24
        Me.optArgumentTypeConstant.TabStop = True
        Me.optArgumentTypeConstant.Text = "Constant"
        Me.optArgumentTypeConstant.UseVisualStyleBackColor = False
        '
        'optArgumentTypeDevice
        '
        Me.optArgumentTypeDevice.BackColor = System.Drawing.SystemColors.Control
        Me.optArgumentTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.optArgumentTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArgumentTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArgumentTypeDevice.Location = New System.Drawing.Point(40, 96)
        Me.optArgumentTypeDevice.Name = "optArgumentTypeDevice"
        Me.optArgumentTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optArgumentTypeDevice.Size = New System.Drawing.Size(89, 17)
        Me.optArgumentTypeDevice.TabIndex = 23
        Me.optArgumentTypeDevice.TabStop = True
        Me.optArgumentTypeDevice.Text = "Device"
        Me.optArgumentTypeDevice.UseVisualStyleBackColor = False
        '
        'optArgumentTypeVariable
        '
        Me.optArgumentTypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optArgumentTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optArgumentTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArgumentTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArgumentTypeVariable.Location = New System.Drawing.Point(40, 72)
        Me.optArgumentTypeVariable.Name = "optArgumentTypeVariable"
        Me.optArgumentTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optArgumentTypeVariable.Size = New System.Drawing.Size(65, 17)
        Me.optArgumentTypeVariable.TabIndex = 22
        Me.optArgumentTypeVariable.TabStop = True
        Me.optArgumentTypeVariable.Text = "Variable"
        Me.optArgumentTypeVariable.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(40, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(113, 17)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Type"
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.optDoNotUseResult)
        Me.Frame8.Controls.Add(Me.optUseResult)
        Me.Frame8.Controls.Add(Me.cboResult)
        Me.Frame8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(168, 421)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame8.Size = New System.Drawing.Size(305, 89)
        Me.Frame8.TabIndex = 19
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Result Variable"
        '
        'optDoNotUseResult
        '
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
        '
        'optUseResult
        '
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
        '
        'cboResult
        '
        Me.cboResult.BackColor = System.Drawing.SystemColors.Window
        Me.cboResult.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboResult.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboResult.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboResult.Location = New System.Drawing.Point(104, 24)
        Me.cboResult.Name = "cboResult"
        Me.cboResult.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboResult.Size = New System.Drawing.Size(193, 24)
        Me.cboResult.TabIndex = 20
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Location = New System.Drawing.Point(195, 520)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(81, 25)
        Me.cmdOk.TabIndex = 18
        Me.cmdOk.Text = "OK"
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(359, 520)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancel.TabIndex = 17
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.cboExtension)
        Me.Frame6.Controls.Add(Me.Label5)
        Me.Frame6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.Color.Red
        Me.Frame6.Location = New System.Drawing.Point(555, 70)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(168, 137)
        Me.Frame6.TabIndex = 14
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Executable Extension"
        '
        'cboExtension
        '
        Me.cboExtension.BackColor = System.Drawing.SystemColors.Window
        Me.cboExtension.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboExtension.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboExtension.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboExtension.Location = New System.Drawing.Point(16, 48)
        Me.cboExtension.Name = "cboExtension"
        Me.cboExtension.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboExtension.Size = New System.Drawing.Size(138, 24)
        Me.cboExtension.TabIndex = 15
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(48, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(41, 17)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "Type"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.txtName)
        Me.Frame5.Controls.Add(Me.cboName)
        Me.Frame5.Controls.Add(Me.optNameTypeConstant)
        Me.Frame5.Controls.Add(Me.optNameTypeDevice)
        Me.Frame5.Controls.Add(Me.optNameTypeVariable)
        Me.Frame5.Controls.Add(Me.Label3)
        Me.Frame5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.Color.Red
        Me.Frame5.Location = New System.Drawing.Point(300, 70)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(249, 137)
        Me.Frame5.TabIndex = 7
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Executable Name"
        '
        'txtName
        '
        Me.txtName.AcceptsReturn = True
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtName.Location = New System.Drawing.Point(95, 48)
        Me.txtName.MaxLength = 0
        Me.txtName.Name = "txtName"
        Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtName.Size = New System.Drawing.Size(142, 23)
        Me.txtName.TabIndex = 12
        '
        'cboName
        '
        Me.cboName.BackColor = System.Drawing.SystemColors.Window
        Me.cboName.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboName.Location = New System.Drawing.Point(95, 72)
        Me.cboName.Name = "cboName"
        Me.cboName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboName.Size = New System.Drawing.Size(142, 24)
        Me.cboName.TabIndex = 11
        '
        'optNameTypeConstant
        '
        Me.optNameTypeConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optNameTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optNameTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNameTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNameTypeConstant.Location = New System.Drawing.Point(8, 48)
        Me.optNameTypeConstant.Name = "optNameTypeConstant"
        Me.optNameTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optNameTypeConstant.Size = New System.Drawing.Size(81, 17)
        Me.optNameTypeConstant.TabIndex = 10
        Me.optNameTypeConstant.TabStop = True
        Me.optNameTypeConstant.Text = "Constant"
        Me.optNameTypeConstant.UseVisualStyleBackColor = False
        '
        'optNameTypeDevice
        '
        Me.optNameTypeDevice.BackColor = System.Drawing.SystemColors.Control
        Me.optNameTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.optNameTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNameTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNameTypeDevice.Location = New System.Drawing.Point(8, 96)
        Me.optNameTypeDevice.Name = "optNameTypeDevice"
        Me.optNameTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optNameTypeDevice.Size = New System.Drawing.Size(81, 17)
        Me.optNameTypeDevice.TabIndex = 9
        Me.optNameTypeDevice.TabStop = True
        Me.optNameTypeDevice.Text = "Device"
        Me.optNameTypeDevice.UseVisualStyleBackColor = False
        '
        'optNameTypeVariable
        '
        Me.optNameTypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optNameTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optNameTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNameTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNameTypeVariable.Location = New System.Drawing.Point(8, 71)
        Me.optNameTypeVariable.Name = "optNameTypeVariable"
        Me.optNameTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optNameTypeVariable.Size = New System.Drawing.Size(81, 17)
        Me.optNameTypeVariable.TabIndex = 8
        Me.optNameTypeVariable.TabStop = True
        Me.optNameTypeVariable.Text = "Variable"
        Me.optNameTypeVariable.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(113, 17)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Type"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.optPathTypeVariable)
        Me.Frame3.Controls.Add(Me.optPathTypeDevice)
        Me.Frame3.Controls.Add(Me.optPathTypeConstant)
        Me.Frame3.Controls.Add(Me.cboPath)
        Me.Frame3.Controls.Add(Me.txtPath)
        Me.Frame3.Controls.Add(Me.Label2)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.Color.Red
        Me.Frame3.Location = New System.Drawing.Point(8, 70)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(273, 137)
        Me.Frame3.TabIndex = 0
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "File Spec Path"
        '
        'optPathTypeVariable
        '
        Me.optPathTypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optPathTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPathTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPathTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPathTypeVariable.Location = New System.Drawing.Point(8, 72)
        Me.optPathTypeVariable.Name = "optPathTypeVariable"
        Me.optPathTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPathTypeVariable.Size = New System.Drawing.Size(94, 17)
        Me.optPathTypeVariable.TabIndex = 5
        Me.optPathTypeVariable.TabStop = True
        Me.optPathTypeVariable.Text = "Variable"
        Me.optPathTypeVariable.UseVisualStyleBackColor = False
        '
        'optPathTypeDevice
        '
        Me.optPathTypeDevice.BackColor = System.Drawing.SystemColors.Control
        Me.optPathTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPathTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPathTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPathTypeDevice.Location = New System.Drawing.Point(8, 96)
        Me.optPathTypeDevice.Name = "optPathTypeDevice"
        Me.optPathTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPathTypeDevice.Size = New System.Drawing.Size(94, 17)
        Me.optPathTypeDevice.TabIndex = 4
        Me.optPathTypeDevice.TabStop = True
        Me.optPathTypeDevice.Text = "Device"
        Me.optPathTypeDevice.UseVisualStyleBackColor = False
        '
        'optPathTypeConstant
        '
        Me.optPathTypeConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optPathTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPathTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPathTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPathTypeConstant.Location = New System.Drawing.Point(8, 48)
        Me.optPathTypeConstant.Name = "optPathTypeConstant"
        Me.optPathTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPathTypeConstant.Size = New System.Drawing.Size(94, 17)
        Me.optPathTypeConstant.TabIndex = 3
        Me.optPathTypeConstant.TabStop = True
        Me.optPathTypeConstant.Text = "Constant"
        Me.optPathTypeConstant.UseVisualStyleBackColor = False
        '
        'cboPath
        '
        Me.cboPath.BackColor = System.Drawing.SystemColors.Window
        Me.cboPath.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPath.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPath.Location = New System.Drawing.Point(108, 72)
        Me.cboPath.Name = "cboPath"
        Me.cboPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPath.Size = New System.Drawing.Size(153, 24)
        Me.cboPath.TabIndex = 2
        '
        'txtPath
        '
        Me.txtPath.AcceptsReturn = True
        Me.txtPath.BackColor = System.Drawing.SystemColors.Window
        Me.txtPath.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPath.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPath.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPath.Location = New System.Drawing.Point(108, 48)
        Me.txtPath.MaxLength = 0
        Me.txtPath.Name = "txtPath"
        Me.txtPath.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPath.Size = New System.Drawing.Size(153, 23)
        Me.txtPath.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(57, 17)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Type"
        '
        'dlgTriggerExeCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(735, 559)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame3)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(136, 91)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgTriggerExeCell"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Trigger Exe"
        Me.Frame2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame8.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.ResumeLayout(False)

	End Sub
#End Region 
End Class
