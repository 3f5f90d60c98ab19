<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgBirthCell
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
	Public WithEvents txtLotQuantityConstant As System.Windows.Forms.TextBox
	Public WithEvents optLotQuantityVariable As System.Windows.Forms.RadioButton
	Public WithEvents optLotQuantityConstant As System.Windows.Forms.RadioButton
	Public WithEvents cboLotQuantityVariable As System.Windows.Forms.ComboBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame6 As System.Windows.Forms.GroupBox
	Public WithEvents cboArrayLengthVariable As System.Windows.Forms.ComboBox
	Public WithEvents optArrayLengthConstant As System.Windows.Forms.RadioButton
	Public WithEvents optArrayLengthVariable As System.Windows.Forms.RadioButton
	Public WithEvents txtArrayLengthConstant As System.Windows.Forms.TextBox
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents txtArrayStartConstant As System.Windows.Forms.TextBox
	Public WithEvents optArrayStartVariable As System.Windows.Forms.RadioButton
	Public WithEvents optArrayStartConstant As System.Windows.Forms.RadioButton
	Public WithEvents cboArrayStartVariable As System.Windows.Forms.ComboBox
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents cboPartNumberConstant As System.Windows.Forms.ComboBox
	Public WithEvents cboPartNumberVariable As System.Windows.Forms.ComboBox
	Public WithEvents optPartNumberConstant As System.Windows.Forms.RadioButton
	Public WithEvents optPartNumberVariable As System.Windows.Forms.RadioButton
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cboPartProducerConstant As System.Windows.Forms.ComboBox
	Public WithEvents cboPartProducerVariable As System.Windows.Forms.ComboBox
	Public WithEvents optPartProducerConstant As System.Windows.Forms.RadioButton
	Public WithEvents optPartProducerVariable As System.Windows.Forms.RadioButton
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents optSerialNumberArray As System.Windows.Forms.RadioButton
	Public WithEvents cboSerialNumberVariable As System.Windows.Forms.ComboBox
	Public WithEvents optSerialNumberVariable As System.Windows.Forms.RadioButton
	Public WithEvents optSerialNumberDevice As System.Windows.Forms.RadioButton
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents cboStatusVariable As System.Windows.Forms.ComboBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents frmStatus As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Frame6 = New System.Windows.Forms.GroupBox
		Me.txtLotQuantityConstant = New System.Windows.Forms.TextBox
		Me.optLotQuantityVariable = New System.Windows.Forms.RadioButton
		Me.optLotQuantityConstant = New System.Windows.Forms.RadioButton
		Me.cboLotQuantityVariable = New System.Windows.Forms.ComboBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me.cboArrayLengthVariable = New System.Windows.Forms.ComboBox
		Me.optArrayLengthConstant = New System.Windows.Forms.RadioButton
		Me.optArrayLengthVariable = New System.Windows.Forms.RadioButton
		Me.txtArrayLengthConstant = New System.Windows.Forms.TextBox
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.txtArrayStartConstant = New System.Windows.Forms.TextBox
		Me.optArrayStartVariable = New System.Windows.Forms.RadioButton
		Me.optArrayStartConstant = New System.Windows.Forms.RadioButton
		Me.cboArrayStartVariable = New System.Windows.Forms.ComboBox
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.cboPartNumberConstant = New System.Windows.Forms.ComboBox
		Me.cboPartNumberVariable = New System.Windows.Forms.ComboBox
		Me.optPartNumberConstant = New System.Windows.Forms.RadioButton
		Me.optPartNumberVariable = New System.Windows.Forms.RadioButton
		Me.Label1 = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.cboPartProducerConstant = New System.Windows.Forms.ComboBox
		Me.cboPartProducerVariable = New System.Windows.Forms.ComboBox
		Me.optPartProducerConstant = New System.Windows.Forms.RadioButton
		Me.optPartProducerVariable = New System.Windows.Forms.RadioButton
		Me.Label7 = New System.Windows.Forms.Label
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.optSerialNumberArray = New System.Windows.Forms.RadioButton
		Me.cboSerialNumberVariable = New System.Windows.Forms.ComboBox
		Me.optSerialNumberVariable = New System.Windows.Forms.RadioButton
		Me.optSerialNumberDevice = New System.Windows.Forms.RadioButton
		Me.Label8 = New System.Windows.Forms.Label
		Me.frmStatus = New System.Windows.Forms.GroupBox
		Me.cboStatusVariable = New System.Windows.Forms.ComboBox
		Me.Label2 = New System.Windows.Forms.Label
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOk = New System.Windows.Forms.Button
		Me.Frame6.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.frmStatus.SuspendLayout()
		Me.SuspendLayout()
		Frame6.BackColor = System.Drawing.SystemColors.Control
		Frame6.Controls.Add(txtLotQuantityConstant)
		Frame6.Controls.Add(optLotQuantityVariable)
		Frame6.Controls.Add(optLotQuantityConstant)
		Frame6.Controls.Add(cboLotQuantityVariable)
		Frame6.Controls.Add(Label3)
		Frame6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Frame6.Location = New System.Drawing.Point(40, 467)
		Frame6.Name = "Frame6"
		Frame6.Padding = New System.Windows.Forms.Padding(0)
		Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Frame6.Size = New System.Drawing.Size(544, 97)
		Frame6.TabIndex = 33
		Frame6.TabStop = False
		Frame6.Text = "Lot Quantity"
		txtLotQuantityConstant.AcceptsReturn = True
		txtLotQuantityConstant.BackColor = System.Drawing.SystemColors.Window
		txtLotQuantityConstant.Cursor = System.Windows.Forms.Cursors.IBeam
		txtLotQuantityConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		txtLotQuantityConstant.ForeColor = System.Drawing.SystemColors.WindowText
		txtLotQuantityConstant.Location = New System.Drawing.Point(152, 32)
		txtLotQuantityConstant.MaxLength = 0
		txtLotQuantityConstant.Name = "txtLotQuantityConstant"
		txtLotQuantityConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		txtLotQuantityConstant.Size = New System.Drawing.Size(145, 23)
		txtLotQuantityConstant.TabIndex = 38
		optLotQuantityVariable.BackColor = System.Drawing.SystemColors.Control
		optLotQuantityVariable.Cursor = System.Windows.Forms.Cursors.Default
		optLotQuantityVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		optLotQuantityVariable.ForeColor = System.Drawing.SystemColors.ControlText
		optLotQuantityVariable.Location = New System.Drawing.Point(32, 65)
		optLotQuantityVariable.Name = "optLotQuantityVariable"
		optLotQuantityVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		optLotQuantityVariable.Size = New System.Drawing.Size(105, 17)
		optLotQuantityVariable.TabIndex = 36
		optLotQuantityVariable.TabStop = True
		optLotQuantityVariable.Text = "Variable"
		optLotQuantityVariable.UseVisualStyleBackColor = False
		optLotQuantityConstant.BackColor = System.Drawing.SystemColors.Control
		optLotQuantityConstant.Cursor = System.Windows.Forms.Cursors.Default
		optLotQuantityConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		optLotQuantityConstant.ForeColor = System.Drawing.SystemColors.ControlText
		optLotQuantityConstant.Location = New System.Drawing.Point(32, 40)
		optLotQuantityConstant.Name = "optLotQuantityConstant"
		optLotQuantityConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		optLotQuantityConstant.Size = New System.Drawing.Size(105, 17)
		optLotQuantityConstant.TabIndex = 35
		optLotQuantityConstant.TabStop = True
		optLotQuantityConstant.Text = "Constant"
		optLotQuantityConstant.UseVisualStyleBackColor = False
		cboLotQuantityVariable.BackColor = System.Drawing.SystemColors.Window
		cboLotQuantityVariable.Cursor = System.Windows.Forms.Cursors.Default
		cboLotQuantityVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cboLotQuantityVariable.ForeColor = System.Drawing.SystemColors.WindowText
		cboLotQuantityVariable.Location = New System.Drawing.Point(152, 65)
		cboLotQuantityVariable.Name = "cboLotQuantityVariable"
		cboLotQuantityVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		cboLotQuantityVariable.Size = New System.Drawing.Size(145, 24)
		cboLotQuantityVariable.TabIndex = 34
		Label3.BackColor = System.Drawing.SystemColors.Control
		Label3.Cursor = System.Windows.Forms.Cursors.Default
		Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Label3.Location = New System.Drawing.Point(16, 21)
		Label3.Name = "Label3"
		Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label3.Size = New System.Drawing.Size(73, 17)
		Label3.TabIndex = 37
		Label3.Text = "Source Type"
		Frame5.BackColor = System.Drawing.SystemColors.Control
		Frame5.Controls.Add(cboArrayLengthVariable)
		Frame5.Controls.Add(optArrayLengthConstant)
		Frame5.Controls.Add(optArrayLengthVariable)
		Frame5.Controls.Add(txtArrayLengthConstant)
		Frame5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Frame5.Location = New System.Drawing.Point(232, 379)
		Frame5.Name = "Frame5"
		Frame5.Padding = New System.Windows.Forms.Padding(0)
		Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Frame5.Size = New System.Drawing.Size(335, 73)
		Frame5.TabIndex = 28
		Frame5.TabStop = False
		Frame5.Text = "Array Variable - Length Type"
		cboArrayLengthVariable.BackColor = System.Drawing.SystemColors.Window
		cboArrayLengthVariable.Cursor = System.Windows.Forms.Cursors.Default
		cboArrayLengthVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cboArrayLengthVariable.ForeColor = System.Drawing.SystemColors.WindowText
		cboArrayLengthVariable.Location = New System.Drawing.Point(104, 43)
		cboArrayLengthVariable.Name = "cboArrayLengthVariable"
		cboArrayLengthVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		cboArrayLengthVariable.Size = New System.Drawing.Size(145, 24)
		cboArrayLengthVariable.TabIndex = 32
		optArrayLengthConstant.BackColor = System.Drawing.SystemColors.Control
		optArrayLengthConstant.Cursor = System.Windows.Forms.Cursors.Default
		optArrayLengthConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		optArrayLengthConstant.ForeColor = System.Drawing.SystemColors.ControlText
		optArrayLengthConstant.Location = New System.Drawing.Point(16, 19)
		optArrayLengthConstant.Name = "optArrayLengthConstant"
		optArrayLengthConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		optArrayLengthConstant.Size = New System.Drawing.Size(73, 17)
		optArrayLengthConstant.TabIndex = 31
		optArrayLengthConstant.TabStop = True
		optArrayLengthConstant.Text = "Constant"
		optArrayLengthConstant.UseVisualStyleBackColor = False
		optArrayLengthVariable.BackColor = System.Drawing.SystemColors.Control
		optArrayLengthVariable.Cursor = System.Windows.Forms.Cursors.Default
		optArrayLengthVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		optArrayLengthVariable.ForeColor = System.Drawing.SystemColors.ControlText
		optArrayLengthVariable.Location = New System.Drawing.Point(16, 43)
		optArrayLengthVariable.Name = "optArrayLengthVariable"
		optArrayLengthVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		optArrayLengthVariable.Size = New System.Drawing.Size(73, 17)
		optArrayLengthVariable.TabIndex = 30
		optArrayLengthVariable.TabStop = True
		optArrayLengthVariable.Text = "Variable"
		optArrayLengthVariable.UseVisualStyleBackColor = False
		txtArrayLengthConstant.AcceptsReturn = True
		txtArrayLengthConstant.BackColor = System.Drawing.SystemColors.Window
		txtArrayLengthConstant.Cursor = System.Windows.Forms.Cursors.IBeam
		txtArrayLengthConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		txtArrayLengthConstant.ForeColor = System.Drawing.SystemColors.WindowText
		txtArrayLengthConstant.Location = New System.Drawing.Point(104, 19)
		txtArrayLengthConstant.MaxLength = 0
		txtArrayLengthConstant.Name = "txtArrayLengthConstant"
		txtArrayLengthConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		txtArrayLengthConstant.Size = New System.Drawing.Size(145, 23)
		txtArrayLengthConstant.TabIndex = 29
		Frame4.BackColor = System.Drawing.SystemColors.Control
		Frame4.Controls.Add(txtArrayStartConstant)
		Frame4.Controls.Add(optArrayStartVariable)
		Frame4.Controls.Add(optArrayStartConstant)
		Frame4.Controls.Add(cboArrayStartVariable)
		Frame4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Frame4.Location = New System.Drawing.Point(232, 301)
		Frame4.Name = "Frame4"
		Frame4.Padding = New System.Windows.Forms.Padding(0)
		Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Frame4.Size = New System.Drawing.Size(335, 73)
		Frame4.TabIndex = 23
		Frame4.TabStop = False
		Frame4.Text = "Array Variable - Start Index Type"
		txtArrayStartConstant.AcceptsReturn = True
		txtArrayStartConstant.BackColor = System.Drawing.SystemColors.Window
		txtArrayStartConstant.Cursor = System.Windows.Forms.Cursors.IBeam
		txtArrayStartConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		txtArrayStartConstant.ForeColor = System.Drawing.SystemColors.WindowText
		txtArrayStartConstant.Location = New System.Drawing.Point(104, 24)
		txtArrayStartConstant.MaxLength = 0
		txtArrayStartConstant.Name = "txtArrayStartConstant"
		txtArrayStartConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		txtArrayStartConstant.Size = New System.Drawing.Size(145, 23)
		txtArrayStartConstant.TabIndex = 27
		optArrayStartVariable.BackColor = System.Drawing.SystemColors.Control
		optArrayStartVariable.Cursor = System.Windows.Forms.Cursors.Default
		optArrayStartVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		optArrayStartVariable.ForeColor = System.Drawing.SystemColors.ControlText
		optArrayStartVariable.Location = New System.Drawing.Point(16, 48)
		optArrayStartVariable.Name = "optArrayStartVariable"
		optArrayStartVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		optArrayStartVariable.Size = New System.Drawing.Size(73, 17)
		optArrayStartVariable.TabIndex = 26
		optArrayStartVariable.TabStop = True
		optArrayStartVariable.Text = "Variable"
		optArrayStartVariable.UseVisualStyleBackColor = False
		optArrayStartConstant.BackColor = System.Drawing.SystemColors.Control
		optArrayStartConstant.Cursor = System.Windows.Forms.Cursors.Default
		optArrayStartConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		optArrayStartConstant.ForeColor = System.Drawing.SystemColors.ControlText
		optArrayStartConstant.Location = New System.Drawing.Point(16, 24)
		optArrayStartConstant.Name = "optArrayStartConstant"
		optArrayStartConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		optArrayStartConstant.Size = New System.Drawing.Size(73, 17)
		optArrayStartConstant.TabIndex = 25
		optArrayStartConstant.TabStop = True
		optArrayStartConstant.Text = "Constant"
		optArrayStartConstant.UseVisualStyleBackColor = False
		cboArrayStartVariable.BackColor = System.Drawing.SystemColors.Window
		cboArrayStartVariable.Cursor = System.Windows.Forms.Cursors.Default
		cboArrayStartVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cboArrayStartVariable.ForeColor = System.Drawing.SystemColors.WindowText
		cboArrayStartVariable.Location = New System.Drawing.Point(104, 48)
		cboArrayStartVariable.Name = "cboArrayStartVariable"
		cboArrayStartVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		cboArrayStartVariable.Size = New System.Drawing.Size(145, 24)
		cboArrayStartVariable.TabIndex = 24
		Frame1.BackColor = System.Drawing.SystemColors.Control
		Frame1.Controls.Add(cboPartNumberConstant)
		Frame1.Controls.Add(cboPartNumberVariable)
		Frame1.Controls.Add(optPartNumberConstant)
		Frame1.Controls.Add(optPartNumberVariable)
		Frame1.Controls.Add(Label1)
		Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Frame1.Location = New System.Drawing.Point(40, 67)
		Frame1.Name = "Frame1"
		Frame1.Padding = New System.Windows.Forms.Padding(0)
		Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Frame1.Size = New System.Drawing.Size(544, 99)
		Frame1.TabIndex = 15
		Frame1.TabStop = False
		Frame1.Text = "Part Number"
		cboPartNumberConstant.BackColor = System.Drawing.SystemColors.Window
		cboPartNumberConstant.Cursor = System.Windows.Forms.Cursors.Default
		cboPartNumberConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cboPartNumberConstant.ForeColor = System.Drawing.SystemColors.WindowText
		cboPartNumberConstant.Location = New System.Drawing.Point(144, 41)
		cboPartNumberConstant.Name = "cboPartNumberConstant"
		cboPartNumberConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		cboPartNumberConstant.Size = New System.Drawing.Size(153, 24)
		cboPartNumberConstant.TabIndex = 20
		cboPartNumberVariable.BackColor = System.Drawing.SystemColors.Window
		cboPartNumberVariable.Cursor = System.Windows.Forms.Cursors.Default
		cboPartNumberVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cboPartNumberVariable.ForeColor = System.Drawing.SystemColors.WindowText
		cboPartNumberVariable.Location = New System.Drawing.Point(144, 68)
		cboPartNumberVariable.Name = "cboPartNumberVariable"
		cboPartNumberVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		cboPartNumberVariable.Size = New System.Drawing.Size(153, 24)
		cboPartNumberVariable.TabIndex = 18
		optPartNumberConstant.BackColor = System.Drawing.SystemColors.Control
		optPartNumberConstant.Cursor = System.Windows.Forms.Cursors.Default
		optPartNumberConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		optPartNumberConstant.ForeColor = System.Drawing.SystemColors.ControlText
		optPartNumberConstant.Location = New System.Drawing.Point(32, 41)
		optPartNumberConstant.Name = "optPartNumberConstant"
		optPartNumberConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		optPartNumberConstant.Size = New System.Drawing.Size(105, 17)
		optPartNumberConstant.TabIndex = 17
		optPartNumberConstant.TabStop = True
		optPartNumberConstant.Text = "Constant"
		optPartNumberConstant.UseVisualStyleBackColor = False
		optPartNumberVariable.BackColor = System.Drawing.SystemColors.Control
		optPartNumberVariable.Cursor = System.Windows.Forms.Cursors.Default
		optPartNumberVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		optPartNumberVariable.ForeColor = System.Drawing.SystemColors.ControlText
		optPartNumberVariable.Location = New System.Drawing.Point(32, 68)
		optPartNumberVariable.Name = "optPartNumberVariable"
		optPartNumberVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		optPartNumberVariable.Size = New System.Drawing.Size(105, 17)
		optPartNumberVariable.TabIndex = 16
		optPartNumberVariable.TabStop = True
		optPartNumberVariable.Text = "Variable"
		optPartNumberVariable.UseVisualStyleBackColor = False
		Label1.BackColor = System.Drawing.SystemColors.Control
		Label1.Cursor = System.Windows.Forms.Cursors.Default
		Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Label1.Location = New System.Drawing.Point(16, 24)
		Label1.Name = "Label1"
		Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label1.Size = New System.Drawing.Size(73, 17)
		Label1.TabIndex = 19
		Label1.Text = "Source Type"
		Frame2.BackColor = System.Drawing.SystemColors.Control
		Frame2.Controls.Add(cboPartProducerConstant)
		Frame2.Controls.Add(cboPartProducerVariable)
		Frame2.Controls.Add(optPartProducerConstant)
		Frame2.Controls.Add(optPartProducerVariable)
		Frame2.Controls.Add(Label7)
		Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Frame2.Location = New System.Drawing.Point(40, 177)
		Frame2.Name = "Frame2"
		Frame2.Padding = New System.Windows.Forms.Padding(0)
		Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Frame2.Size = New System.Drawing.Size(544, 106)
		Frame2.TabIndex = 10
		Frame2.TabStop = False
		Frame2.Text = "Part Producer"
		cboPartProducerConstant.BackColor = System.Drawing.SystemColors.Window
		cboPartProducerConstant.Cursor = System.Windows.Forms.Cursors.Default
		cboPartProducerConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cboPartProducerConstant.ForeColor = System.Drawing.SystemColors.WindowText
		cboPartProducerConstant.Location = New System.Drawing.Point(144, 48)
		cboPartProducerConstant.Name = "cboPartProducerConstant"
		cboPartProducerConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		cboPartProducerConstant.Size = New System.Drawing.Size(153, 24)
		cboPartProducerConstant.TabIndex = 21
		cboPartProducerVariable.BackColor = System.Drawing.SystemColors.Window
		cboPartProducerVariable.Cursor = System.Windows.Forms.Cursors.Default
		cboPartProducerVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cboPartProducerVariable.ForeColor = System.Drawing.SystemColors.WindowText
		cboPartProducerVariable.Location = New System.Drawing.Point(144, 80)
		cboPartProducerVariable.Name = "cboPartProducerVariable"
		cboPartProducerVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		cboPartProducerVariable.Size = New System.Drawing.Size(153, 24)
		cboPartProducerVariable.TabIndex = 13
		optPartProducerConstant.BackColor = System.Drawing.SystemColors.Control
		optPartProducerConstant.Cursor = System.Windows.Forms.Cursors.Default
		optPartProducerConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		optPartProducerConstant.ForeColor = System.Drawing.SystemColors.ControlText
		optPartProducerConstant.Location = New System.Drawing.Point(32, 48)
		optPartProducerConstant.Name = "optPartProducerConstant"
		optPartProducerConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		optPartProducerConstant.Size = New System.Drawing.Size(105, 17)
		optPartProducerConstant.TabIndex = 12
		optPartProducerConstant.TabStop = True
		optPartProducerConstant.Text = "Constant"
		optPartProducerConstant.UseVisualStyleBackColor = False
		optPartProducerVariable.BackColor = System.Drawing.SystemColors.Control
		optPartProducerVariable.Cursor = System.Windows.Forms.Cursors.Default
		optPartProducerVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		optPartProducerVariable.ForeColor = System.Drawing.SystemColors.ControlText
		optPartProducerVariable.Location = New System.Drawing.Point(32, 80)
		optPartProducerVariable.Name = "optPartProducerVariable"
		optPartProducerVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		optPartProducerVariable.Size = New System.Drawing.Size(81, 17)
		optPartProducerVariable.TabIndex = 11
		optPartProducerVariable.TabStop = True
		optPartProducerVariable.Text = "Variable"
		optPartProducerVariable.UseVisualStyleBackColor = False
		Label7.BackColor = System.Drawing.SystemColors.Control
		Label7.Cursor = System.Windows.Forms.Cursors.Default
		Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Label7.Location = New System.Drawing.Point(16, 24)
		Label7.Name = "Label7"
		Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label7.Size = New System.Drawing.Size(73, 17)
		Label7.TabIndex = 14
		Label7.Text = "Source Type"
		Frame3.BackColor = System.Drawing.SystemColors.Control
		Frame3.Controls.Add(optSerialNumberArray)
		Frame3.Controls.Add(cboSerialNumberVariable)
		Frame3.Controls.Add(optSerialNumberVariable)
		Frame3.Controls.Add(optSerialNumberDevice)
		Frame3.Controls.Add(Label8)
		Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Frame3.Location = New System.Drawing.Point(40, 288)
		Frame3.Name = "Frame3"
		Frame3.Padding = New System.Windows.Forms.Padding(0)
		Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Frame3.Size = New System.Drawing.Size(544, 169)
		Frame3.TabIndex = 5
		Frame3.TabStop = False
		Frame3.Text = "Part Serial Number"
		optSerialNumberArray.BackColor = System.Drawing.SystemColors.Control
		optSerialNumberArray.Cursor = System.Windows.Forms.Cursors.Default
		optSerialNumberArray.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		optSerialNumberArray.ForeColor = System.Drawing.SystemColors.ControlText
		optSerialNumberArray.Location = New System.Drawing.Point(32, 88)
		optSerialNumberArray.Name = "optSerialNumberArray"
		optSerialNumberArray.RightToLeft = System.Windows.Forms.RightToLeft.No
		optSerialNumberArray.Size = New System.Drawing.Size(97, 17)
		optSerialNumberArray.TabIndex = 22
		optSerialNumberArray.TabStop = True
		optSerialNumberArray.Text = "Array Variable"
		optSerialNumberArray.UseVisualStyleBackColor = False
		cboSerialNumberVariable.BackColor = System.Drawing.SystemColors.Window
		cboSerialNumberVariable.Cursor = System.Windows.Forms.Cursors.Default
		cboSerialNumberVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cboSerialNumberVariable.ForeColor = System.Drawing.SystemColors.WindowText
		cboSerialNumberVariable.Location = New System.Drawing.Point(8, 112)
		cboSerialNumberVariable.Name = "cboSerialNumberVariable"
		cboSerialNumberVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		cboSerialNumberVariable.Size = New System.Drawing.Size(169, 24)
		cboSerialNumberVariable.TabIndex = 8
		optSerialNumberVariable.BackColor = System.Drawing.SystemColors.Control
		optSerialNumberVariable.Cursor = System.Windows.Forms.Cursors.Default
		optSerialNumberVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		optSerialNumberVariable.ForeColor = System.Drawing.SystemColors.ControlText
		optSerialNumberVariable.Location = New System.Drawing.Point(32, 40)
		optSerialNumberVariable.Name = "optSerialNumberVariable"
		optSerialNumberVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		optSerialNumberVariable.Size = New System.Drawing.Size(105, 17)
		optSerialNumberVariable.TabIndex = 7
		optSerialNumberVariable.TabStop = True
		optSerialNumberVariable.Text = "Variable"
		optSerialNumberVariable.UseVisualStyleBackColor = False
		optSerialNumberDevice.BackColor = System.Drawing.SystemColors.Control
		optSerialNumberDevice.Cursor = System.Windows.Forms.Cursors.Default
		optSerialNumberDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		optSerialNumberDevice.ForeColor = System.Drawing.SystemColors.ControlText
		optSerialNumberDevice.Location = New System.Drawing.Point(32, 64)
		optSerialNumberDevice.Name = "optSerialNumberDevice"
		optSerialNumberDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
		optSerialNumberDevice.Size = New System.Drawing.Size(73, 17)
		optSerialNumberDevice.TabIndex = 6
		optSerialNumberDevice.TabStop = True
		optSerialNumberDevice.Text = "Device"
		optSerialNumberDevice.UseVisualStyleBackColor = False
		Label8.BackColor = System.Drawing.SystemColors.Control
		Label8.Cursor = System.Windows.Forms.Cursors.Default
		Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Label8.Location = New System.Drawing.Point(16, 16)
		Label8.Name = "Label8"
		Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label8.Size = New System.Drawing.Size(113, 17)
		Label8.TabIndex = 9
		Label8.Text = "Source Type"
		frmStatus.BackColor = System.Drawing.SystemColors.Control
		frmStatus.Controls.Add(cboStatusVariable)
		frmStatus.Controls.Add(Label2)
		frmStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		frmStatus.ForeColor = System.Drawing.SystemColors.ControlText
		frmStatus.Location = New System.Drawing.Point(40, 575)
		frmStatus.Name = "frmStatus"
		frmStatus.Padding = New System.Windows.Forms.Padding(0)
		frmStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		frmStatus.Size = New System.Drawing.Size(544, 45)
		frmStatus.TabIndex = 2
		frmStatus.TabStop = False
		frmStatus.Text = "Status Variable"
		cboStatusVariable.BackColor = System.Drawing.SystemColors.Window
		cboStatusVariable.Cursor = System.Windows.Forms.Cursors.Default
		cboStatusVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cboStatusVariable.ForeColor = System.Drawing.SystemColors.WindowText
		cboStatusVariable.Location = New System.Drawing.Point(152, 15)
		cboStatusVariable.Name = "cboStatusVariable"
		cboStatusVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		cboStatusVariable.Size = New System.Drawing.Size(145, 24)
		cboStatusVariable.TabIndex = 3
		Label2.BackColor = System.Drawing.SystemColors.Control
		Label2.Cursor = System.Windows.Forms.Cursors.Default
		Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Label2.Location = New System.Drawing.Point(40, 20)
		Label2.Name = "Label2"
		Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label2.Size = New System.Drawing.Size(97, 17)
		Label2.TabIndex = 4
		Label2.Text = "Variable"
		cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
		cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		cmdCancel.Location = New System.Drawing.Point(333, 636)
		cmdCancel.Name = "cmdCancel"
		cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdCancel.Size = New System.Drawing.Size(81, 25)
		cmdCancel.TabIndex = 1
		cmdCancel.Text = "Cancel"
		cmdCancel.UseVisualStyleBackColor = False
		cmdOk.BackColor = System.Drawing.SystemColors.ActiveCaption
		cmdOk.Cursor = System.Windows.Forms.Cursors.Default
		cmdOk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
		cmdOk.Location = New System.Drawing.Point(149, 636)
		cmdOk.Name = "cmdOk"
		cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdOk.Size = New System.Drawing.Size(81, 25)
		cmdOk.TabIndex = 0
		cmdOk.Text = "OK"
		cmdOk.UseVisualStyleBackColor = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(596, 672)
		Me.Controls.Add(Frame6)
		Me.Controls.Add(Frame5)
		Me.Controls.Add(Frame4)
		Me.Controls.Add(Frame1)
		Me.Controls.Add(Frame2)
		Me.Controls.Add(Frame3)
		Me.Controls.Add(frmStatus)
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(cmdOk)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(203, 91)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "dlgBirthCell"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Birth"
		Me.Frame6.ResumeLayout(False)
		Me.Frame6.PerformLayout()
		Me.Frame5.ResumeLayout(False)
		Me.Frame5.PerformLayout()
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.frmStatus.ResumeLayout(False)
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
