<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgConsumeMaterialCell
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
	Public WithEvents optParentPartNumberTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optParentPartNumberTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents cboParentPartNumberVariable As System.Windows.Forms.ComboBox
	Public WithEvents cboParentPartNumberConstant As System.Windows.Forms.ComboBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents cboArrayLengthVariable As System.Windows.Forms.ComboBox
	Public WithEvents optArrayLengthConstant As System.Windows.Forms.RadioButton
	Public WithEvents optArrayLengthVariable As System.Windows.Forms.RadioButton
	Public WithEvents txtArrayLengthConstant As System.Windows.Forms.TextBox
	Public WithEvents Frame7 As System.Windows.Forms.GroupBox
	Public WithEvents txtArrayStartConstant As System.Windows.Forms.TextBox
	Public WithEvents optArrayStartVariable As System.Windows.Forms.RadioButton
	Public WithEvents optArrayStartConstant As System.Windows.Forms.RadioButton
	Public WithEvents cboArrayStartVariable As System.Windows.Forms.ComboBox
	Public WithEvents Frame6 As System.Windows.Forms.GroupBox
	Public WithEvents optConsumedMaterialSerialNumberTypeArray As System.Windows.Forms.RadioButton
	Public WithEvents cboConsumedMaterialSerialNumberVariable As System.Windows.Forms.ComboBox
	Public WithEvents optConsumedMaterialSerialNumberTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents optConsumedMaterialSerialNumberTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cboConsumedMaterialPartNumberConstant As System.Windows.Forms.ComboBox
	Public WithEvents optConsumedMaterialPartNumberTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optConsumedMaterialPartNumberTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents cboConsumedMaterialPartNumberVariable As System.Windows.Forms.ComboBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents optParentSerialNumberTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optParentSerialNumberTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents cboParentSerialNumberVariable As System.Windows.Forms.ComboBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents optBOMCheckTrue As System.Windows.Forms.RadioButton
	Public WithEvents optBOMCheckFalse As System.Windows.Forms.RadioButton
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents cboStatusVariable As System.Windows.Forms.ComboBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents frmStatus As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.optParentPartNumberTypeConstant = New System.Windows.Forms.RadioButton()
        Me.optParentPartNumberTypeVariable = New System.Windows.Forms.RadioButton()
        Me.cboParentPartNumberVariable = New System.Windows.Forms.ComboBox()
        Me.cboParentPartNumberConstant = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.cboArrayLengthVariable = New System.Windows.Forms.ComboBox()
        Me.optArrayLengthConstant = New System.Windows.Forms.RadioButton()
        Me.optArrayLengthVariable = New System.Windows.Forms.RadioButton()
        Me.txtArrayLengthConstant = New System.Windows.Forms.TextBox()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.txtArrayStartConstant = New System.Windows.Forms.TextBox()
        Me.optArrayStartVariable = New System.Windows.Forms.RadioButton()
        Me.optArrayStartConstant = New System.Windows.Forms.RadioButton()
        Me.cboArrayStartVariable = New System.Windows.Forms.ComboBox()
        Me.optConsumedMaterialSerialNumberTypeArray = New System.Windows.Forms.RadioButton()
        Me.cboConsumedMaterialSerialNumberVariable = New System.Windows.Forms.ComboBox()
        Me.optConsumedMaterialSerialNumberTypeVariable = New System.Windows.Forms.RadioButton()
        Me.optConsumedMaterialSerialNumberTypeDevice = New System.Windows.Forms.RadioButton()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.cboConsumedMaterialPartNumberConstant = New System.Windows.Forms.ComboBox()
        Me.optConsumedMaterialPartNumberTypeConstant = New System.Windows.Forms.RadioButton()
        Me.optConsumedMaterialPartNumberTypeVariable = New System.Windows.Forms.RadioButton()
        Me.cboConsumedMaterialPartNumberVariable = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.optParentSerialNumberTypeDevice = New System.Windows.Forms.RadioButton()
        Me.optParentSerialNumberTypeVariable = New System.Windows.Forms.RadioButton()
        Me.cboParentSerialNumberVariable = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.optBOMCheckTrue = New System.Windows.Forms.RadioButton()
        Me.optBOMCheckFalse = New System.Windows.Forms.RadioButton()
        Me.frmStatus = New System.Windows.Forms.GroupBox()
        Me.cboStatusVariable = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.Frame4.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.frmStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.optParentPartNumberTypeConstant)
        Me.Frame4.Controls.Add(Me.optParentPartNumberTypeVariable)
        Me.Frame4.Controls.Add(Me.cboParentPartNumberVariable)
        Me.Frame4.Controls.Add(Me.cboParentPartNumberConstant)
        Me.Frame4.Controls.Add(Me.Label6)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(72, 336)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(345, 105)
        Me.Frame4.TabIndex = 23
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Part Number of Parent Part"
        '
        'optParentPartNumberTypeConstant
        '
        Me.optParentPartNumberTypeConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optParentPartNumberTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optParentPartNumberTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optParentPartNumberTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optParentPartNumberTypeConstant.Location = New System.Drawing.Point(40, 48)
        Me.optParentPartNumberTypeConstant.Name = "optParentPartNumberTypeConstant"
        Me.optParentPartNumberTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optParentPartNumberTypeConstant.Size = New System.Drawing.Size(81, 17)
        Me.optParentPartNumberTypeConstant.TabIndex = 27
        Me.optParentPartNumberTypeConstant.TabStop = True
        Me.optParentPartNumberTypeConstant.Text = "Constant"
        Me.optParentPartNumberTypeConstant.UseVisualStyleBackColor = False
        '
        'optParentPartNumberTypeVariable
        '
        Me.optParentPartNumberTypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optParentPartNumberTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optParentPartNumberTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optParentPartNumberTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optParentPartNumberTypeVariable.Location = New System.Drawing.Point(40, 72)
        Me.optParentPartNumberTypeVariable.Name = "optParentPartNumberTypeVariable"
        Me.optParentPartNumberTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optParentPartNumberTypeVariable.Size = New System.Drawing.Size(73, 17)
        Me.optParentPartNumberTypeVariable.TabIndex = 26
        Me.optParentPartNumberTypeVariable.TabStop = True
        Me.optParentPartNumberTypeVariable.Text = "Variable"
        Me.optParentPartNumberTypeVariable.UseVisualStyleBackColor = False
        '
        'cboParentPartNumberVariable
        '
        Me.cboParentPartNumberVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboParentPartNumberVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboParentPartNumberVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParentPartNumberVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboParentPartNumberVariable.Location = New System.Drawing.Point(136, 72)
        Me.cboParentPartNumberVariable.Name = "cboParentPartNumberVariable"
        Me.cboParentPartNumberVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboParentPartNumberVariable.Size = New System.Drawing.Size(201, 24)
        Me.cboParentPartNumberVariable.TabIndex = 25
        '
        'cboParentPartNumberConstant
        '
        Me.cboParentPartNumberConstant.BackColor = System.Drawing.SystemColors.Window
        Me.cboParentPartNumberConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboParentPartNumberConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParentPartNumberConstant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboParentPartNumberConstant.Location = New System.Drawing.Point(136, 40)
        Me.cboParentPartNumberConstant.Name = "cboParentPartNumberConstant"
        Me.cboParentPartNumberConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboParentPartNumberConstant.Size = New System.Drawing.Size(201, 24)
        Me.cboParentPartNumberConstant.TabIndex = 24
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
        Me.Label6.Size = New System.Drawing.Size(161, 17)
        Me.Label6.TabIndex = 28
        Me.Label6.Text = "Data Type"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Frame7)
        Me.Frame1.Controls.Add(Me.Frame6)
        Me.Frame1.Controls.Add(Me.optConsumedMaterialSerialNumberTypeArray)
        Me.Frame1.Controls.Add(Me.cboConsumedMaterialSerialNumberVariable)
        Me.Frame1.Controls.Add(Me.optConsumedMaterialSerialNumberTypeVariable)
        Me.Frame1.Controls.Add(Me.optConsumedMaterialSerialNumberTypeDevice)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(72, 144)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(646, 185)
        Me.Frame1.TabIndex = 18
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Consumed Material Serial Number or Lot Number"
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.cboArrayLengthVariable)
        Me.Frame7.Controls.Add(Me.optArrayLengthConstant)
        Me.Frame7.Controls.Add(Me.optArrayLengthVariable)
        Me.Frame7.Controls.Add(Me.txtArrayLengthConstant)
        Me.Frame7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(232, 96)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(393, 73)
        Me.Frame7.TabIndex = 35
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Array Variable - Length Type"
        '
        'cboArrayLengthVariable
        '
        Me.cboArrayLengthVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboArrayLengthVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboArrayLengthVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboArrayLengthVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboArrayLengthVariable.Location = New System.Drawing.Point(104, 48)
        Me.cboArrayLengthVariable.Name = "cboArrayLengthVariable"
        Me.cboArrayLengthVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboArrayLengthVariable.Size = New System.Drawing.Size(177, 24)
        Me.cboArrayLengthVariable.TabIndex = 39
        '
        'optArrayLengthConstant
        '
        Me.optArrayLengthConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optArrayLengthConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optArrayLengthConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArrayLengthConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArrayLengthConstant.Location = New System.Drawing.Point(16, 24)
        Me.optArrayLengthConstant.Name = "optArrayLengthConstant"
        Me.optArrayLengthConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optArrayLengthConstant.Size = New System.Drawing.Size(73, 17)
        Me.optArrayLengthConstant.TabIndex = 38
        Me.optArrayLengthConstant.TabStop = True
        Me.optArrayLengthConstant.Text = "Constant"
        Me.optArrayLengthConstant.UseVisualStyleBackColor = False
        '
        'optArrayLengthVariable
        '
        Me.optArrayLengthVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optArrayLengthVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optArrayLengthVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArrayLengthVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArrayLengthVariable.Location = New System.Drawing.Point(16, 48)
        Me.optArrayLengthVariable.Name = "optArrayLengthVariable"
        Me.optArrayLengthVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optArrayLengthVariable.Size = New System.Drawing.Size(73, 17)
        Me.optArrayLengthVariable.TabIndex = 37
        Me.optArrayLengthVariable.TabStop = True
        Me.optArrayLengthVariable.Text = "Variable"
        Me.optArrayLengthVariable.UseVisualStyleBackColor = False
        '
        'txtArrayLengthConstant
        '
        Me.txtArrayLengthConstant.AcceptsReturn = True
        Me.txtArrayLengthConstant.BackColor = System.Drawing.SystemColors.Window
        Me.txtArrayLengthConstant.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtArrayLengthConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArrayLengthConstant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtArrayLengthConstant.Location = New System.Drawing.Point(104, 24)
        Me.txtArrayLengthConstant.MaxLength = 0
        Me.txtArrayLengthConstant.Name = "txtArrayLengthConstant"
        Me.txtArrayLengthConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtArrayLengthConstant.Size = New System.Drawing.Size(177, 23)
        Me.txtArrayLengthConstant.TabIndex = 36
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.txtArrayStartConstant)
        Me.Frame6.Controls.Add(Me.optArrayStartVariable)
        Me.Frame6.Controls.Add(Me.optArrayStartConstant)
        Me.Frame6.Controls.Add(Me.cboArrayStartVariable)
        Me.Frame6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(232, 16)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(393, 73)
        Me.Frame6.TabIndex = 30
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Array Variable - Start Index Type"
        '
        'txtArrayStartConstant
        '
        Me.txtArrayStartConstant.AcceptsReturn = True
        Me.txtArrayStartConstant.BackColor = System.Drawing.SystemColors.Window
        Me.txtArrayStartConstant.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtArrayStartConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArrayStartConstant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtArrayStartConstant.Location = New System.Drawing.Point(104, 24)
        Me.txtArrayStartConstant.MaxLength = 0
        Me.txtArrayStartConstant.Name = "txtArrayStartConstant"
        Me.txtArrayStartConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtArrayStartConstant.Size = New System.Drawing.Size(177, 23)
        Me.txtArrayStartConstant.TabIndex = 34
        '
        'optArrayStartVariable
        '
        Me.optArrayStartVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optArrayStartVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optArrayStartVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArrayStartVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArrayStartVariable.Location = New System.Drawing.Point(16, 48)
        Me.optArrayStartVariable.Name = "optArrayStartVariable"
        Me.optArrayStartVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optArrayStartVariable.Size = New System.Drawing.Size(73, 17)
        Me.optArrayStartVariable.TabIndex = 33
        Me.optArrayStartVariable.TabStop = True
        Me.optArrayStartVariable.Text = "Variable"
        Me.optArrayStartVariable.UseVisualStyleBackColor = False
        '
        'optArrayStartConstant
        '
        Me.optArrayStartConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optArrayStartConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optArrayStartConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArrayStartConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArrayStartConstant.Location = New System.Drawing.Point(16, 24)
        Me.optArrayStartConstant.Name = "optArrayStartConstant"
        Me.optArrayStartConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optArrayStartConstant.Size = New System.Drawing.Size(73, 17)
        Me.optArrayStartConstant.TabIndex = 32
        Me.optArrayStartConstant.TabStop = True
        Me.optArrayStartConstant.Text = "Constant"
        Me.optArrayStartConstant.UseVisualStyleBackColor = False
        '
        'cboArrayStartVariable
        '
        Me.cboArrayStartVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboArrayStartVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboArrayStartVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboArrayStartVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboArrayStartVariable.Location = New System.Drawing.Point(104, 48)
        Me.cboArrayStartVariable.Name = "cboArrayStartVariable"
        Me.cboArrayStartVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboArrayStartVariable.Size = New System.Drawing.Size(177, 24)
        Me.cboArrayStartVariable.TabIndex = 31
        '
        'optConsumedMaterialSerialNumberTypeArray
        '
        Me.optConsumedMaterialSerialNumberTypeArray.BackColor = System.Drawing.SystemColors.Control
        Me.optConsumedMaterialSerialNumberTypeArray.Cursor = System.Windows.Forms.Cursors.Default
        Me.optConsumedMaterialSerialNumberTypeArray.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optConsumedMaterialSerialNumberTypeArray.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optConsumedMaterialSerialNumberTypeArray.Location = New System.Drawing.Point(16, 80)
        Me.optConsumedMaterialSerialNumberTypeArray.Name = "optConsumedMaterialSerialNumberTypeArray"
        Me.optConsumedMaterialSerialNumberTypeArray.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optConsumedMaterialSerialNumberTypeArray.Size = New System.Drawing.Size(89, 17)
        Me.optConsumedMaterialSerialNumberTypeArray.TabIndex = 29
        Me.optConsumedMaterialSerialNumberTypeArray.TabStop = True
        Me.optConsumedMaterialSerialNumberTypeArray.Text = "Array variable"
        Me.optConsumedMaterialSerialNumberTypeArray.UseVisualStyleBackColor = False
        '
        'cboConsumedMaterialSerialNumberVariable
        '
        Me.cboConsumedMaterialSerialNumberVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboConsumedMaterialSerialNumberVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboConsumedMaterialSerialNumberVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboConsumedMaterialSerialNumberVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboConsumedMaterialSerialNumberVariable.Location = New System.Drawing.Point(8, 112)
        Me.cboConsumedMaterialSerialNumberVariable.Name = "cboConsumedMaterialSerialNumberVariable"
        Me.cboConsumedMaterialSerialNumberVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboConsumedMaterialSerialNumberVariable.Size = New System.Drawing.Size(209, 24)
        Me.cboConsumedMaterialSerialNumberVariable.TabIndex = 21
        '
        'optConsumedMaterialSerialNumberTypeVariable
        '
        Me.optConsumedMaterialSerialNumberTypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optConsumedMaterialSerialNumberTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optConsumedMaterialSerialNumberTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optConsumedMaterialSerialNumberTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optConsumedMaterialSerialNumberTypeVariable.Location = New System.Drawing.Point(16, 56)
        Me.optConsumedMaterialSerialNumberTypeVariable.Name = "optConsumedMaterialSerialNumberTypeVariable"
        Me.optConsumedMaterialSerialNumberTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optConsumedMaterialSerialNumberTypeVariable.Size = New System.Drawing.Size(105, 17)
        Me.optConsumedMaterialSerialNumberTypeVariable.TabIndex = 20
        Me.optConsumedMaterialSerialNumberTypeVariable.TabStop = True
        Me.optConsumedMaterialSerialNumberTypeVariable.Text = "Variable"
        Me.optConsumedMaterialSerialNumberTypeVariable.UseVisualStyleBackColor = False
        '
        'optConsumedMaterialSerialNumberTypeDevice
        '
        Me.optConsumedMaterialSerialNumberTypeDevice.BackColor = System.Drawing.SystemColors.Control
        Me.optConsumedMaterialSerialNumberTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.optConsumedMaterialSerialNumberTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optConsumedMaterialSerialNumberTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optConsumedMaterialSerialNumberTypeDevice.Location = New System.Drawing.Point(16, 32)
        Me.optConsumedMaterialSerialNumberTypeDevice.Name = "optConsumedMaterialSerialNumberTypeDevice"
        Me.optConsumedMaterialSerialNumberTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optConsumedMaterialSerialNumberTypeDevice.Size = New System.Drawing.Size(81, 17)
        Me.optConsumedMaterialSerialNumberTypeDevice.TabIndex = 19
        Me.optConsumedMaterialSerialNumberTypeDevice.TabStop = True
        Me.optConsumedMaterialSerialNumberTypeDevice.Text = "Device"
        Me.optConsumedMaterialSerialNumberTypeDevice.UseVisualStyleBackColor = False
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cboConsumedMaterialPartNumberConstant)
        Me.Frame2.Controls.Add(Me.optConsumedMaterialPartNumberTypeConstant)
        Me.Frame2.Controls.Add(Me.optConsumedMaterialPartNumberTypeVariable)
        Me.Frame2.Controls.Add(Me.cboConsumedMaterialPartNumberVariable)
        Me.Frame2.Controls.Add(Me.Label4)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(72, 69)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(646, 72)
        Me.Frame2.TabIndex = 13
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Consumed Material Part Number"
        '
        'cboConsumedMaterialPartNumberConstant
        '
        Me.cboConsumedMaterialPartNumberConstant.BackColor = System.Drawing.SystemColors.Window
        Me.cboConsumedMaterialPartNumberConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboConsumedMaterialPartNumberConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboConsumedMaterialPartNumberConstant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboConsumedMaterialPartNumberConstant.Location = New System.Drawing.Point(136, 39)
        Me.cboConsumedMaterialPartNumberConstant.Name = "cboConsumedMaterialPartNumberConstant"
        Me.cboConsumedMaterialPartNumberConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboConsumedMaterialPartNumberConstant.Size = New System.Drawing.Size(177, 24)
        Me.cboConsumedMaterialPartNumberConstant.TabIndex = 22
        '
        'optConsumedMaterialPartNumberTypeConstant
        '
        Me.optConsumedMaterialPartNumberTypeConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optConsumedMaterialPartNumberTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optConsumedMaterialPartNumberTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optConsumedMaterialPartNumberTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optConsumedMaterialPartNumberTypeConstant.Location = New System.Drawing.Point(40, 48)
        Me.optConsumedMaterialPartNumberTypeConstant.Name = "optConsumedMaterialPartNumberTypeConstant"
        Me.optConsumedMaterialPartNumberTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optConsumedMaterialPartNumberTypeConstant.Size = New System.Drawing.Size(81, 17)
        Me.optConsumedMaterialPartNumberTypeConstant.TabIndex = 16
        Me.optConsumedMaterialPartNumberTypeConstant.TabStop = True
        Me.optConsumedMaterialPartNumberTypeConstant.Text = "Constant"
        Me.optConsumedMaterialPartNumberTypeConstant.UseVisualStyleBackColor = False
        '
        'optConsumedMaterialPartNumberTypeVariable
        '
        Me.optConsumedMaterialPartNumberTypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optConsumedMaterialPartNumberTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optConsumedMaterialPartNumberTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optConsumedMaterialPartNumberTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optConsumedMaterialPartNumberTypeVariable.Location = New System.Drawing.Point(325, 44)
        Me.optConsumedMaterialPartNumberTypeVariable.Name = "optConsumedMaterialPartNumberTypeVariable"
        Me.optConsumedMaterialPartNumberTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optConsumedMaterialPartNumberTypeVariable.Size = New System.Drawing.Size(73, 17)
        Me.optConsumedMaterialPartNumberTypeVariable.TabIndex = 15
        Me.optConsumedMaterialPartNumberTypeVariable.TabStop = True
        Me.optConsumedMaterialPartNumberTypeVariable.Text = "Variable"
        Me.optConsumedMaterialPartNumberTypeVariable.UseVisualStyleBackColor = False
        '
        'cboConsumedMaterialPartNumberVariable
        '
        Me.cboConsumedMaterialPartNumberVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboConsumedMaterialPartNumberVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboConsumedMaterialPartNumberVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboConsumedMaterialPartNumberVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboConsumedMaterialPartNumberVariable.Location = New System.Drawing.Point(421, 39)
        Me.cboConsumedMaterialPartNumberVariable.Name = "cboConsumedMaterialPartNumberVariable"
        Me.cboConsumedMaterialPartNumberVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboConsumedMaterialPartNumberVariable.Size = New System.Drawing.Size(177, 24)
        Me.cboConsumedMaterialPartNumberVariable.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(16, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(161, 17)
        Me.Label4.TabIndex = 17
        Me.Label4.Text = "Data Type"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.optParentSerialNumberTypeDevice)
        Me.Frame3.Controls.Add(Me.optParentSerialNumberTypeVariable)
        Me.Frame3.Controls.Add(Me.cboParentSerialNumberVariable)
        Me.Frame3.Controls.Add(Me.Label1)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(72, 448)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(636, 97)
        Me.Frame3.TabIndex = 8
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Serial Number of Parent Part"
        '
        'optParentSerialNumberTypeDevice
        '
        Me.optParentSerialNumberTypeDevice.BackColor = System.Drawing.SystemColors.Control
        Me.optParentSerialNumberTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.optParentSerialNumberTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optParentSerialNumberTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optParentSerialNumberTypeDevice.Location = New System.Drawing.Point(32, 48)
        Me.optParentSerialNumberTypeDevice.Name = "optParentSerialNumberTypeDevice"
        Me.optParentSerialNumberTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optParentSerialNumberTypeDevice.Size = New System.Drawing.Size(169, 17)
        Me.optParentSerialNumberTypeDevice.TabIndex = 11
        Me.optParentSerialNumberTypeDevice.TabStop = True
        Me.optParentSerialNumberTypeDevice.Text = "Device"
        Me.optParentSerialNumberTypeDevice.UseVisualStyleBackColor = False
        '
        'optParentSerialNumberTypeVariable
        '
        Me.optParentSerialNumberTypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optParentSerialNumberTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optParentSerialNumberTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optParentSerialNumberTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optParentSerialNumberTypeVariable.Location = New System.Drawing.Point(32, 72)
        Me.optParentSerialNumberTypeVariable.Name = "optParentSerialNumberTypeVariable"
        Me.optParentSerialNumberTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optParentSerialNumberTypeVariable.Size = New System.Drawing.Size(105, 17)
        Me.optParentSerialNumberTypeVariable.TabIndex = 10
        Me.optParentSerialNumberTypeVariable.TabStop = True
        Me.optParentSerialNumberTypeVariable.Text = "Variable"
        Me.optParentSerialNumberTypeVariable.UseVisualStyleBackColor = False
        '
        'cboParentSerialNumberVariable
        '
        Me.cboParentSerialNumberVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboParentSerialNumberVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboParentSerialNumberVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboParentSerialNumberVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboParentSerialNumberVariable.Location = New System.Drawing.Point(141, 72)
        Me.cboParentSerialNumberVariable.Name = "cboParentSerialNumberVariable"
        Me.cboParentSerialNumberVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboParentSerialNumberVariable.Size = New System.Drawing.Size(233, 24)
        Me.cboParentSerialNumberVariable.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(281, 17)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Data Type"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.optBOMCheckTrue)
        Me.Frame5.Controls.Add(Me.optBOMCheckFalse)
        Me.Frame5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(432, 336)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(276, 105)
        Me.Frame5.TabIndex = 5
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Consumed Materiall BOM Checking"
        '
        'optBOMCheckTrue
        '
        Me.optBOMCheckTrue.BackColor = System.Drawing.SystemColors.Control
        Me.optBOMCheckTrue.Cursor = System.Windows.Forms.Cursors.Default
        Me.optBOMCheckTrue.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBOMCheckTrue.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBOMCheckTrue.Location = New System.Drawing.Point(24, 16)
        Me.optBOMCheckTrue.Name = "optBOMCheckTrue"
        Me.optBOMCheckTrue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optBOMCheckTrue.Size = New System.Drawing.Size(193, 17)
        Me.optBOMCheckTrue.TabIndex = 7
        Me.optBOMCheckTrue.TabStop = True
        Me.optBOMCheckTrue.Text = "Check  BOM"
        Me.optBOMCheckTrue.UseVisualStyleBackColor = False
        '
        'optBOMCheckFalse
        '
        Me.optBOMCheckFalse.BackColor = System.Drawing.SystemColors.Control
        Me.optBOMCheckFalse.Cursor = System.Windows.Forms.Cursors.Default
        Me.optBOMCheckFalse.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optBOMCheckFalse.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optBOMCheckFalse.Location = New System.Drawing.Point(24, 40)
        Me.optBOMCheckFalse.Name = "optBOMCheckFalse"
        Me.optBOMCheckFalse.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optBOMCheckFalse.Size = New System.Drawing.Size(145, 25)
        Me.optBOMCheckFalse.TabIndex = 6
        Me.optBOMCheckFalse.TabStop = True
        Me.optBOMCheckFalse.Text = "Do Not check  BOM "
        Me.optBOMCheckFalse.UseVisualStyleBackColor = False
        '
        'frmStatus
        '
        Me.frmStatus.BackColor = System.Drawing.SystemColors.Control
        Me.frmStatus.Controls.Add(Me.cboStatusVariable)
        Me.frmStatus.Controls.Add(Me.Label7)
        Me.frmStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmStatus.Location = New System.Drawing.Point(72, 552)
        Me.frmStatus.Name = "frmStatus"
        Me.frmStatus.Padding = New System.Windows.Forms.Padding(0)
        Me.frmStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmStatus.Size = New System.Drawing.Size(544, 57)
        Me.frmStatus.TabIndex = 2
        Me.frmStatus.TabStop = False
        Me.frmStatus.Text = "Status Variable"
        '
        'cboStatusVariable
        '
        Me.cboStatusVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboStatusVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboStatusVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStatusVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboStatusVariable.Location = New System.Drawing.Point(141, 19)
        Me.cboStatusVariable.Name = "cboStatusVariable"
        Me.cboStatusVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboStatusVariable.Size = New System.Drawing.Size(233, 24)
        Me.cboStatusVariable.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(16, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(113, 17)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Variable"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(637, 584)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Location = New System.Drawing.Point(637, 552)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(81, 25)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "OK"
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'dlgConsumeMaterialCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(781, 623)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.frmStatus)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(157, 112)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgConsumeMaterialCell"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Consume Material Editor"
        Me.Frame4.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame5.ResumeLayout(False)
        Me.frmStatus.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
