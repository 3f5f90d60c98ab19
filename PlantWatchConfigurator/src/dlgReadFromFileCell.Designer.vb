<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgReadFromFileCell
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
	Public WithEvents chkResultVariableTypeArray As System.Windows.Forms.CheckBox
	Public WithEvents cboArrayStartVariable As System.Windows.Forms.ComboBox
	Public WithEvents optArrayStartConstant As System.Windows.Forms.RadioButton
	Public WithEvents optArrayStartVariable As System.Windows.Forms.RadioButton
	Public WithEvents txtArrayStartConstant As System.Windows.Forms.TextBox
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents txtArrayLengthConstant As System.Windows.Forms.TextBox
	Public WithEvents optArrayLengthVariable As System.Windows.Forms.RadioButton
	Public WithEvents optArrayLengthConstant As System.Windows.Forms.RadioButton
	Public WithEvents cboArrayLengthVariable As System.Windows.Forms.ComboBox
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cboResultVariable As System.Windows.Forms.ComboBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents txtFileSpecPathConstant As System.Windows.Forms.TextBox
	Public WithEvents cboFileSpecPathVariable As System.Windows.Forms.ComboBox
	Public WithEvents optFileSpecPathTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optFileSpecPathTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optFileSpecPathTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents optFileSpecFilenameTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents optFileSpecFilenameTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optFileSpecFileNameTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents cboFileSpecFilenameVariable As System.Windows.Forms.ComboBox
	Public WithEvents txtFileSpecFilenameConstant As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents txtFileSpecFileextensionConstant As System.Windows.Forms.TextBox
	Public WithEvents cboFileSpecFileExtensionVariable As System.Windows.Forms.ComboBox
	Public WithEvents optFileSpecFileextensionTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optFileSpecFileextensionTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optFileSpecFileextensionTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Frame6 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.chkResultVariableTypeArray = New System.Windows.Forms.CheckBox()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.cboArrayStartVariable = New System.Windows.Forms.ComboBox()
        Me.optArrayStartConstant = New System.Windows.Forms.RadioButton()
        Me.optArrayStartVariable = New System.Windows.Forms.RadioButton()
        Me.txtArrayStartConstant = New System.Windows.Forms.TextBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.txtArrayLengthConstant = New System.Windows.Forms.TextBox()
        Me.optArrayLengthVariable = New System.Windows.Forms.RadioButton()
        Me.optArrayLengthConstant = New System.Windows.Forms.RadioButton()
        Me.cboArrayLengthVariable = New System.Windows.Forms.ComboBox()
        Me.cboResultVariable = New System.Windows.Forms.ComboBox()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.txtFileSpecPathConstant = New System.Windows.Forms.TextBox()
        Me.cboFileSpecPathVariable = New System.Windows.Forms.ComboBox()
        Me.optFileSpecPathTypeConstant = New System.Windows.Forms.RadioButton()
        Me.optFileSpecPathTypeDevice = New System.Windows.Forms.RadioButton()
        Me.optFileSpecPathTypeVariable = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.optFileSpecFilenameTypeVariable = New System.Windows.Forms.RadioButton()
        Me.optFileSpecFilenameTypeDevice = New System.Windows.Forms.RadioButton()
        Me.optFileSpecFileNameTypeConstant = New System.Windows.Forms.RadioButton()
        Me.cboFileSpecFilenameVariable = New System.Windows.Forms.ComboBox()
        Me.txtFileSpecFilenameConstant = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.txtFileSpecFileextensionConstant = New System.Windows.Forms.TextBox()
        Me.cboFileSpecFileExtensionVariable = New System.Windows.Forms.ComboBox()
        Me.optFileSpecFileextensionTypeConstant = New System.Windows.Forms.RadioButton()
        Me.optFileSpecFileextensionTypeDevice = New System.Windows.Forms.RadioButton()
        Me.optFileSpecFileextensionTypeVariable = New System.Windows.Forms.RadioButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.Frame1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.chkResultVariableTypeArray)
        Me.Frame1.Controls.Add(Me.Frame4)
        Me.Frame1.Controls.Add(Me.Frame2)
        Me.Frame1.Controls.Add(Me.cboResultVariable)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(205, 210)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(441, 257)
        Me.Frame1.TabIndex = 23
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Variable To Store Data"
        '
        'chkResultVariableTypeArray
        '
        Me.chkResultVariableTypeArray.BackColor = System.Drawing.SystemColors.Control
        Me.chkResultVariableTypeArray.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkResultVariableTypeArray.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkResultVariableTypeArray.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkResultVariableTypeArray.Location = New System.Drawing.Point(64, 64)
        Me.chkResultVariableTypeArray.Name = "chkResultVariableTypeArray"
        Me.chkResultVariableTypeArray.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkResultVariableTypeArray.Size = New System.Drawing.Size(169, 17)
        Me.chkResultVariableTypeArray.TabIndex = 35
        Me.chkResultVariableTypeArray.Text = "Result Variable Type Array"
        Me.chkResultVariableTypeArray.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cboArrayStartVariable)
        Me.Frame4.Controls.Add(Me.optArrayStartConstant)
        Me.Frame4.Controls.Add(Me.optArrayStartVariable)
        Me.Frame4.Controls.Add(Me.txtArrayStartConstant)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(48, 96)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(345, 73)
        Me.Frame4.TabIndex = 30
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Array Variable - Start Index Type"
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
        Me.cboArrayStartVariable.Size = New System.Drawing.Size(225, 24)
        Me.cboArrayStartVariable.TabIndex = 34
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
        Me.optArrayStartConstant.TabIndex = 33
        Me.optArrayStartConstant.TabStop = True
        Me.optArrayStartConstant.Text = "Constant"
        Me.optArrayStartConstant.UseVisualStyleBackColor = False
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
        Me.optArrayStartVariable.TabIndex = 32
        Me.optArrayStartVariable.TabStop = True
        Me.optArrayStartVariable.Text = "Variable"
        Me.optArrayStartVariable.UseVisualStyleBackColor = False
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
        Me.txtArrayStartConstant.Size = New System.Drawing.Size(225, 23)
        Me.txtArrayStartConstant.TabIndex = 31
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.txtArrayLengthConstant)
        Me.Frame2.Controls.Add(Me.optArrayLengthVariable)
        Me.Frame2.Controls.Add(Me.optArrayLengthConstant)
        Me.Frame2.Controls.Add(Me.cboArrayLengthVariable)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(48, 176)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(345, 73)
        Me.Frame2.TabIndex = 25
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Array Variable - Length Type"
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
        Me.txtArrayLengthConstant.Size = New System.Drawing.Size(225, 23)
        Me.txtArrayLengthConstant.TabIndex = 29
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
        Me.optArrayLengthVariable.TabIndex = 28
        Me.optArrayLengthVariable.TabStop = True
        Me.optArrayLengthVariable.Text = "Variable"
        Me.optArrayLengthVariable.UseVisualStyleBackColor = False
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
        Me.optArrayLengthConstant.TabIndex = 27
        Me.optArrayLengthConstant.TabStop = True
        Me.optArrayLengthConstant.Text = "Constant"
        Me.optArrayLengthConstant.UseVisualStyleBackColor = False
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
        Me.cboArrayLengthVariable.Size = New System.Drawing.Size(225, 24)
        Me.cboArrayLengthVariable.TabIndex = 26
        '
        'cboResultVariable
        '
        Me.cboResultVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboResultVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboResultVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboResultVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboResultVariable.Location = New System.Drawing.Point(56, 24)
        Me.cboResultVariable.Name = "cboResultVariable"
        Me.cboResultVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboResultVariable.Size = New System.Drawing.Size(185, 24)
        Me.cboResultVariable.TabIndex = 24
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.txtFileSpecPathConstant)
        Me.Frame3.Controls.Add(Me.cboFileSpecPathVariable)
        Me.Frame3.Controls.Add(Me.optFileSpecPathTypeConstant)
        Me.Frame3.Controls.Add(Me.optFileSpecPathTypeDevice)
        Me.Frame3.Controls.Add(Me.optFileSpecPathTypeVariable)
        Me.Frame3.Controls.Add(Me.Label2)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(32, 62)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(265, 137)
        Me.Frame3.TabIndex = 16
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "File Spec Path"
        '
        'txtFileSpecPathConstant
        '
        Me.txtFileSpecPathConstant.AcceptsReturn = True
        Me.txtFileSpecPathConstant.BackColor = System.Drawing.SystemColors.Window
        Me.txtFileSpecPathConstant.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFileSpecPathConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileSpecPathConstant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFileSpecPathConstant.Location = New System.Drawing.Point(80, 48)
        Me.txtFileSpecPathConstant.MaxLength = 0
        Me.txtFileSpecPathConstant.Name = "txtFileSpecPathConstant"
        Me.txtFileSpecPathConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFileSpecPathConstant.Size = New System.Drawing.Size(177, 23)
        Me.txtFileSpecPathConstant.TabIndex = 21
        '
        'cboFileSpecPathVariable
        '
        Me.cboFileSpecPathVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboFileSpecPathVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboFileSpecPathVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFileSpecPathVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboFileSpecPathVariable.Location = New System.Drawing.Point(80, 72)
        Me.cboFileSpecPathVariable.Name = "cboFileSpecPathVariable"
        Me.cboFileSpecPathVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboFileSpecPathVariable.Size = New System.Drawing.Size(177, 24)
        Me.cboFileSpecPathVariable.TabIndex = 20
        '
        'optFileSpecPathTypeConstant
        '
        Me.optFileSpecPathTypeConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optFileSpecPathTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFileSpecPathTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFileSpecPathTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFileSpecPathTypeConstant.Location = New System.Drawing.Point(8, 48)
        Me.optFileSpecPathTypeConstant.Name = "optFileSpecPathTypeConstant"
        Me.optFileSpecPathTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optFileSpecPathTypeConstant.Size = New System.Drawing.Size(65, 17)
        Me.optFileSpecPathTypeConstant.TabIndex = 19
        Me.optFileSpecPathTypeConstant.TabStop = True
        Me.optFileSpecPathTypeConstant.Text = "Constant"
        Me.optFileSpecPathTypeConstant.UseVisualStyleBackColor = False
        '
        'optFileSpecPathTypeDevice
        '
        Me.optFileSpecPathTypeDevice.BackColor = System.Drawing.SystemColors.Control
        Me.optFileSpecPathTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFileSpecPathTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFileSpecPathTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFileSpecPathTypeDevice.Location = New System.Drawing.Point(8, 96)
        Me.optFileSpecPathTypeDevice.Name = "optFileSpecPathTypeDevice"
        Me.optFileSpecPathTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optFileSpecPathTypeDevice.Size = New System.Drawing.Size(57, 17)
        Me.optFileSpecPathTypeDevice.TabIndex = 18
        Me.optFileSpecPathTypeDevice.TabStop = True
        Me.optFileSpecPathTypeDevice.Text = "Device"
        Me.optFileSpecPathTypeDevice.UseVisualStyleBackColor = False
        '
        'optFileSpecPathTypeVariable
        '
        Me.optFileSpecPathTypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optFileSpecPathTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFileSpecPathTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFileSpecPathTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFileSpecPathTypeVariable.Location = New System.Drawing.Point(8, 72)
        Me.optFileSpecPathTypeVariable.Name = "optFileSpecPathTypeVariable"
        Me.optFileSpecPathTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optFileSpecPathTypeVariable.Size = New System.Drawing.Size(65, 17)
        Me.optFileSpecPathTypeVariable.TabIndex = 17
        Me.optFileSpecPathTypeVariable.TabStop = True
        Me.optFileSpecPathTypeVariable.Text = "Variable"
        Me.optFileSpecPathTypeVariable.UseVisualStyleBackColor = False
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
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Type"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.optFileSpecFilenameTypeVariable)
        Me.Frame5.Controls.Add(Me.optFileSpecFilenameTypeDevice)
        Me.Frame5.Controls.Add(Me.optFileSpecFileNameTypeConstant)
        Me.Frame5.Controls.Add(Me.cboFileSpecFilenameVariable)
        Me.Frame5.Controls.Add(Me.txtFileSpecFilenameConstant)
        Me.Frame5.Controls.Add(Me.Label3)
        Me.Frame5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(304, 62)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(257, 137)
        Me.Frame5.TabIndex = 9
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "File Spec File Name"
        '
        'optFileSpecFilenameTypeVariable
        '
        Me.optFileSpecFilenameTypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optFileSpecFilenameTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFileSpecFilenameTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFileSpecFilenameTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFileSpecFilenameTypeVariable.Location = New System.Drawing.Point(8, 72)
        Me.optFileSpecFilenameTypeVariable.Name = "optFileSpecFilenameTypeVariable"
        Me.optFileSpecFilenameTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optFileSpecFilenameTypeVariable.Size = New System.Drawing.Size(65, 17)
        Me.optFileSpecFilenameTypeVariable.TabIndex = 14
        Me.optFileSpecFilenameTypeVariable.TabStop = True
        Me.optFileSpecFilenameTypeVariable.Text = "Variable"
        Me.optFileSpecFilenameTypeVariable.UseVisualStyleBackColor = False
        '
        'optFileSpecFilenameTypeDevice
        '
        Me.optFileSpecFilenameTypeDevice.BackColor = System.Drawing.SystemColors.Control
        Me.optFileSpecFilenameTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFileSpecFilenameTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFileSpecFilenameTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFileSpecFilenameTypeDevice.Location = New System.Drawing.Point(8, 96)
        Me.optFileSpecFilenameTypeDevice.Name = "optFileSpecFilenameTypeDevice"
        Me.optFileSpecFilenameTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optFileSpecFilenameTypeDevice.Size = New System.Drawing.Size(57, 17)
        Me.optFileSpecFilenameTypeDevice.TabIndex = 13
        Me.optFileSpecFilenameTypeDevice.TabStop = True
        Me.optFileSpecFilenameTypeDevice.Text = "Device"
        Me.optFileSpecFilenameTypeDevice.UseVisualStyleBackColor = False
        '
        'optFileSpecFileNameTypeConstant
        '
        Me.optFileSpecFileNameTypeConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optFileSpecFileNameTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFileSpecFileNameTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFileSpecFileNameTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFileSpecFileNameTypeConstant.Location = New System.Drawing.Point(8, 48)
        Me.optFileSpecFileNameTypeConstant.Name = "optFileSpecFileNameTypeConstant"
        Me.optFileSpecFileNameTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optFileSpecFileNameTypeConstant.Size = New System.Drawing.Size(65, 17)
        Me.optFileSpecFileNameTypeConstant.TabIndex = 12
        Me.optFileSpecFileNameTypeConstant.TabStop = True
        Me.optFileSpecFileNameTypeConstant.Text = "Constant"
        Me.optFileSpecFileNameTypeConstant.UseVisualStyleBackColor = False
        '
        'cboFileSpecFilenameVariable
        '
        Me.cboFileSpecFilenameVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboFileSpecFilenameVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboFileSpecFilenameVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFileSpecFilenameVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboFileSpecFilenameVariable.Location = New System.Drawing.Point(80, 72)
        Me.cboFileSpecFilenameVariable.Name = "cboFileSpecFilenameVariable"
        Me.cboFileSpecFilenameVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboFileSpecFilenameVariable.Size = New System.Drawing.Size(169, 24)
        Me.cboFileSpecFilenameVariable.TabIndex = 11
        '
        'txtFileSpecFilenameConstant
        '
        Me.txtFileSpecFilenameConstant.AcceptsReturn = True
        Me.txtFileSpecFilenameConstant.BackColor = System.Drawing.SystemColors.Window
        Me.txtFileSpecFilenameConstant.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFileSpecFilenameConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileSpecFilenameConstant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFileSpecFilenameConstant.Location = New System.Drawing.Point(80, 48)
        Me.txtFileSpecFilenameConstant.MaxLength = 0
        Me.txtFileSpecFilenameConstant.Name = "txtFileSpecFilenameConstant"
        Me.txtFileSpecFilenameConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFileSpecFilenameConstant.Size = New System.Drawing.Size(169, 23)
        Me.txtFileSpecFilenameConstant.TabIndex = 10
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
        Me.Label3.Size = New System.Drawing.Size(49, 17)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Type"
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.txtFileSpecFileextensionConstant)
        Me.Frame6.Controls.Add(Me.cboFileSpecFileExtensionVariable)
        Me.Frame6.Controls.Add(Me.optFileSpecFileextensionTypeConstant)
        Me.Frame6.Controls.Add(Me.optFileSpecFileextensionTypeDevice)
        Me.Frame6.Controls.Add(Me.optFileSpecFileextensionTypeVariable)
        Me.Frame6.Controls.Add(Me.Label5)
        Me.Frame6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(568, 62)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(217, 137)
        Me.Frame6.TabIndex = 2
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "File Spec File Extension"
        '
        'txtFileSpecFileextensionConstant
        '
        Me.txtFileSpecFileextensionConstant.AcceptsReturn = True
        Me.txtFileSpecFileextensionConstant.BackColor = System.Drawing.SystemColors.Window
        Me.txtFileSpecFileextensionConstant.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtFileSpecFileextensionConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFileSpecFileextensionConstant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtFileSpecFileextensionConstant.Location = New System.Drawing.Point(80, 48)
        Me.txtFileSpecFileextensionConstant.MaxLength = 0
        Me.txtFileSpecFileextensionConstant.Name = "txtFileSpecFileextensionConstant"
        Me.txtFileSpecFileextensionConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtFileSpecFileextensionConstant.Size = New System.Drawing.Size(113, 23)
        Me.txtFileSpecFileextensionConstant.TabIndex = 7
        '
        'cboFileSpecFileExtensionVariable
        '
        Me.cboFileSpecFileExtensionVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboFileSpecFileExtensionVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboFileSpecFileExtensionVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFileSpecFileExtensionVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboFileSpecFileExtensionVariable.Location = New System.Drawing.Point(80, 72)
        Me.cboFileSpecFileExtensionVariable.Name = "cboFileSpecFileExtensionVariable"
        Me.cboFileSpecFileExtensionVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboFileSpecFileExtensionVariable.Size = New System.Drawing.Size(129, 24)
        Me.cboFileSpecFileExtensionVariable.TabIndex = 6
        '
        'optFileSpecFileextensionTypeConstant
        '
        Me.optFileSpecFileextensionTypeConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optFileSpecFileextensionTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFileSpecFileextensionTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFileSpecFileextensionTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFileSpecFileextensionTypeConstant.Location = New System.Drawing.Point(8, 48)
        Me.optFileSpecFileextensionTypeConstant.Name = "optFileSpecFileextensionTypeConstant"
        Me.optFileSpecFileextensionTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optFileSpecFileextensionTypeConstant.Size = New System.Drawing.Size(65, 17)
        Me.optFileSpecFileextensionTypeConstant.TabIndex = 5
        Me.optFileSpecFileextensionTypeConstant.TabStop = True
        Me.optFileSpecFileextensionTypeConstant.Text = "Constant"
        Me.optFileSpecFileextensionTypeConstant.UseVisualStyleBackColor = False
        '
        'optFileSpecFileextensionTypeDevice
        '
        Me.optFileSpecFileextensionTypeDevice.BackColor = System.Drawing.SystemColors.Control
        Me.optFileSpecFileextensionTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFileSpecFileextensionTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFileSpecFileextensionTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFileSpecFileextensionTypeDevice.Location = New System.Drawing.Point(8, 96)
        Me.optFileSpecFileextensionTypeDevice.Name = "optFileSpecFileextensionTypeDevice"
        Me.optFileSpecFileextensionTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optFileSpecFileextensionTypeDevice.Size = New System.Drawing.Size(57, 17)
        Me.optFileSpecFileextensionTypeDevice.TabIndex = 4
        Me.optFileSpecFileextensionTypeDevice.TabStop = True
        Me.optFileSpecFileextensionTypeDevice.Text = "Device"
        Me.optFileSpecFileextensionTypeDevice.UseVisualStyleBackColor = False
        '
        'optFileSpecFileextensionTypeVariable
        '
        Me.optFileSpecFileextensionTypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optFileSpecFileextensionTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFileSpecFileextensionTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFileSpecFileextensionTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFileSpecFileextensionTypeVariable.Location = New System.Drawing.Point(8, 72)
        Me.optFileSpecFileextensionTypeVariable.Name = "optFileSpecFileextensionTypeVariable"
        Me.optFileSpecFileextensionTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optFileSpecFileextensionTypeVariable.Size = New System.Drawing.Size(65, 17)
        Me.optFileSpecFileextensionTypeVariable.TabIndex = 3
        Me.optFileSpecFileextensionTypeVariable.TabStop = True
        Me.optFileSpecFileextensionTypeVariable.Text = "Variable"
        Me.optFileSpecFileextensionTypeVariable.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(113, 17)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Type"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(452, 482)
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
        Me.cmdOk.Location = New System.Drawing.Point(304, 482)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(81, 25)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "OK"
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'dlgReadFromFileCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(822, 590)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(198, 71)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgReadFromFileCell"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Read From File Editor"
        Me.Frame1.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
