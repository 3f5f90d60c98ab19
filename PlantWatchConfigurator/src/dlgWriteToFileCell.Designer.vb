<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgWriteToFileCell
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
	Public WithEvents cboValueVariable As System.Windows.Forms.ComboBox
	Public WithEvents txtValueConstant As System.Windows.Forms.TextBox
	Public WithEvents optValueTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents optValueTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optValueTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents optAddcrlfNo As System.Windows.Forms.RadioButton
	Public WithEvents optAddcrlfYes As System.Windows.Forms.RadioButton
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents txtFileSpecPathConstant As System.Windows.Forms.TextBox
	Public WithEvents cboFileSpecPathVariable As System.Windows.Forms.ComboBox
	Public WithEvents optFileSpecPathTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optFileSpecPathTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optFileSpecPathTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents optFileSpecAppend As System.Windows.Forms.RadioButton
	Public WithEvents optFileSpecNew As System.Windows.Forms.RadioButton
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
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
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Frame1 = New System.Windows.Forms.GroupBox
		Me.cboValueVariable = New System.Windows.Forms.ComboBox
		Me.txtValueConstant = New System.Windows.Forms.TextBox
		Me.optValueTypeVariable = New System.Windows.Forms.RadioButton
		Me.optValueTypeDevice = New System.Windows.Forms.RadioButton
		Me.optValueTypeConstant = New System.Windows.Forms.RadioButton
		Me.Label1 = New System.Windows.Forms.Label
		Me.Frame2 = New System.Windows.Forms.GroupBox
		Me.optAddcrlfNo = New System.Windows.Forms.RadioButton
		Me.optAddcrlfYes = New System.Windows.Forms.RadioButton
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.txtFileSpecPathConstant = New System.Windows.Forms.TextBox
		Me.cboFileSpecPathVariable = New System.Windows.Forms.ComboBox
		Me.optFileSpecPathTypeConstant = New System.Windows.Forms.RadioButton
		Me.optFileSpecPathTypeDevice = New System.Windows.Forms.RadioButton
		Me.optFileSpecPathTypeVariable = New System.Windows.Forms.RadioButton
		Me.Label2 = New System.Windows.Forms.Label
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.optFileSpecAppend = New System.Windows.Forms.RadioButton
		Me.optFileSpecNew = New System.Windows.Forms.RadioButton
		Me.Frame5 = New System.Windows.Forms.GroupBox
		Me.optFileSpecFilenameTypeVariable = New System.Windows.Forms.RadioButton
		Me.optFileSpecFilenameTypeDevice = New System.Windows.Forms.RadioButton
		Me.optFileSpecFileNameTypeConstant = New System.Windows.Forms.RadioButton
		Me.cboFileSpecFilenameVariable = New System.Windows.Forms.ComboBox
		Me.txtFileSpecFilenameConstant = New System.Windows.Forms.TextBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.Frame6 = New System.Windows.Forms.GroupBox
		Me.txtFileSpecFileextensionConstant = New System.Windows.Forms.TextBox
		Me.cboFileSpecFileExtensionVariable = New System.Windows.Forms.ComboBox
		Me.optFileSpecFileextensionTypeConstant = New System.Windows.Forms.RadioButton
		Me.optFileSpecFileextensionTypeDevice = New System.Windows.Forms.RadioButton
		Me.optFileSpecFileextensionTypeVariable = New System.Windows.Forms.RadioButton
		Me.Label5 = New System.Windows.Forms.Label
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOk = New System.Windows.Forms.Button
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame5.SuspendLayout()
		Me.Frame6.SuspendLayout()
		Me.SuspendLayout()
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(cboValueVariable)
		Me.Frame1.Controls.Add(txtValueConstant)
		Me.Frame1.Controls.Add(optValueTypeVariable)
		Me.Frame1.Controls.Add(optValueTypeDevice)
		Me.Frame1.Controls.Add(optValueTypeConstant)
		Me.Frame1.Controls.Add(Label1)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(151, 76)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(345, 105)
		Me.Frame1.TabIndex = 29
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Value To Write"
		Me.cboValueVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboValueVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboValueVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboValueVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboValueVariable.Location = New System.Drawing.Point(96, 56)
		Me.cboValueVariable.Name = "cboValueVariable"
		Me.cboValueVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboValueVariable.Size = New System.Drawing.Size(217, 24)
		Me.cboValueVariable.TabIndex = 34
		Me.txtValueConstant.AcceptsReturn = True
		Me.txtValueConstant.BackColor = System.Drawing.SystemColors.Window
		Me.txtValueConstant.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtValueConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtValueConstant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtValueConstant.Location = New System.Drawing.Point(96, 32)
		Me.txtValueConstant.MaxLength = 0
		Me.txtValueConstant.Name = "txtValueConstant"
		Me.txtValueConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtValueConstant.Size = New System.Drawing.Size(217, 23)
		Me.txtValueConstant.TabIndex = 33
		Me.optValueTypeVariable.BackColor = System.Drawing.SystemColors.Control
		Me.optValueTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.optValueTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optValueTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optValueTypeVariable.Location = New System.Drawing.Point(24, 56)
		Me.optValueTypeVariable.Name = "optValueTypeVariable"
		Me.optValueTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optValueTypeVariable.Size = New System.Drawing.Size(65, 17)
		Me.optValueTypeVariable.TabIndex = 32
		Me.optValueTypeVariable.TabStop = True
		Me.optValueTypeVariable.Text = "Variable"
		Me.optValueTypeVariable.UseVisualStyleBackColor = False
		Me.optValueTypeDevice.BackColor = System.Drawing.SystemColors.Control
		Me.optValueTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
		Me.optValueTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optValueTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optValueTypeDevice.Location = New System.Drawing.Point(24, 80)
		Me.optValueTypeDevice.Name = "optValueTypeDevice"
		Me.optValueTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optValueTypeDevice.Size = New System.Drawing.Size(57, 17)
		Me.optValueTypeDevice.TabIndex = 31
		Me.optValueTypeDevice.TabStop = True
		Me.optValueTypeDevice.Text = "Device"
		Me.optValueTypeDevice.UseVisualStyleBackColor = False
		Me.optValueTypeConstant.BackColor = System.Drawing.SystemColors.Control
		Me.optValueTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
		Me.optValueTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optValueTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optValueTypeConstant.Location = New System.Drawing.Point(24, 32)
		Me.optValueTypeConstant.Name = "optValueTypeConstant"
		Me.optValueTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optValueTypeConstant.Size = New System.Drawing.Size(74, 17)
		Me.optValueTypeConstant.TabIndex = 30
		Me.optValueTypeConstant.TabStop = True
		Me.optValueTypeConstant.Text = "Constant"
		Me.optValueTypeConstant.UseVisualStyleBackColor = False
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(16, 16)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(113, 17)
		Me.Label1.TabIndex = 35
		Me.Label1.Text = "Type"
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(optAddcrlfNo)
		Me.Frame2.Controls.Add(optAddcrlfYes)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(329, 432)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(273, 57)
		Me.Frame2.TabIndex = 26
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Add CR\LF ?"
		Me.optAddcrlfNo.BackColor = System.Drawing.SystemColors.Control
		Me.optAddcrlfNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAddcrlfNo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optAddcrlfNo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optAddcrlfNo.Location = New System.Drawing.Point(120, 20)
		Me.optAddcrlfNo.Name = "optAddcrlfNo"
		Me.optAddcrlfNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAddcrlfNo.Size = New System.Drawing.Size(57, 25)
		Me.optAddcrlfNo.TabIndex = 28
		Me.optAddcrlfNo.TabStop = True
		Me.optAddcrlfNo.Text = "No"
		Me.optAddcrlfNo.UseVisualStyleBackColor = False
		Me.optAddcrlfYes.BackColor = System.Drawing.SystemColors.Control
		Me.optAddcrlfYes.Cursor = System.Windows.Forms.Cursors.Default
		Me.optAddcrlfYes.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optAddcrlfYes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optAddcrlfYes.Location = New System.Drawing.Point(32, 20)
		Me.optAddcrlfYes.Name = "optAddcrlfYes"
		Me.optAddcrlfYes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optAddcrlfYes.Size = New System.Drawing.Size(97, 25)
		Me.optAddcrlfYes.TabIndex = 27
		Me.optAddcrlfYes.TabStop = True
		Me.optAddcrlfYes.Text = "Yes"
		Me.optAddcrlfYes.UseVisualStyleBackColor = False
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(txtFileSpecPathConstant)
		Me.Frame3.Controls.Add(cboFileSpecPathVariable)
		Me.Frame3.Controls.Add(optFileSpecPathTypeConstant)
		Me.Frame3.Controls.Add(optFileSpecPathTypeDevice)
		Me.Frame3.Controls.Add(optFileSpecPathTypeVariable)
		Me.Frame3.Controls.Add(Label2)
		Me.Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(33, 200)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(289, 105)
		Me.Frame3.TabIndex = 19
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "File Spec Path"
		Me.txtFileSpecPathConstant.AcceptsReturn = True
		Me.txtFileSpecPathConstant.BackColor = System.Drawing.SystemColors.Window
		Me.txtFileSpecPathConstant.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFileSpecPathConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFileSpecPathConstant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFileSpecPathConstant.Location = New System.Drawing.Point(80, 32)
		Me.txtFileSpecPathConstant.MaxLength = 0
		Me.txtFileSpecPathConstant.Name = "txtFileSpecPathConstant"
		Me.txtFileSpecPathConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFileSpecPathConstant.Size = New System.Drawing.Size(169, 23)
		Me.txtFileSpecPathConstant.TabIndex = 24
		Me.cboFileSpecPathVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboFileSpecPathVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboFileSpecPathVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboFileSpecPathVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboFileSpecPathVariable.Location = New System.Drawing.Point(80, 56)
		Me.cboFileSpecPathVariable.Name = "cboFileSpecPathVariable"
		Me.cboFileSpecPathVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboFileSpecPathVariable.Size = New System.Drawing.Size(169, 24)
		Me.cboFileSpecPathVariable.TabIndex = 23
		Me.optFileSpecPathTypeConstant.BackColor = System.Drawing.SystemColors.Control
		Me.optFileSpecPathTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
		Me.optFileSpecPathTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optFileSpecPathTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFileSpecPathTypeConstant.Location = New System.Drawing.Point(8, 32)
		Me.optFileSpecPathTypeConstant.Name = "optFileSpecPathTypeConstant"
		Me.optFileSpecPathTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optFileSpecPathTypeConstant.Size = New System.Drawing.Size(74, 17)
		Me.optFileSpecPathTypeConstant.TabIndex = 22
		Me.optFileSpecPathTypeConstant.TabStop = True
		Me.optFileSpecPathTypeConstant.Text = "Constant"
		Me.optFileSpecPathTypeConstant.UseVisualStyleBackColor = False
		Me.optFileSpecPathTypeDevice.BackColor = System.Drawing.SystemColors.Control
		Me.optFileSpecPathTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
		Me.optFileSpecPathTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optFileSpecPathTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFileSpecPathTypeDevice.Location = New System.Drawing.Point(8, 80)
		Me.optFileSpecPathTypeDevice.Name = "optFileSpecPathTypeDevice"
		Me.optFileSpecPathTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optFileSpecPathTypeDevice.Size = New System.Drawing.Size(57, 17)
		Me.optFileSpecPathTypeDevice.TabIndex = 21
		Me.optFileSpecPathTypeDevice.TabStop = True
		Me.optFileSpecPathTypeDevice.Text = "Device"
		Me.optFileSpecPathTypeDevice.UseVisualStyleBackColor = False
		Me.optFileSpecPathTypeVariable.BackColor = System.Drawing.SystemColors.Control
		Me.optFileSpecPathTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.optFileSpecPathTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optFileSpecPathTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFileSpecPathTypeVariable.Location = New System.Drawing.Point(8, 56)
		Me.optFileSpecPathTypeVariable.Name = "optFileSpecPathTypeVariable"
		Me.optFileSpecPathTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optFileSpecPathTypeVariable.Size = New System.Drawing.Size(65, 17)
		Me.optFileSpecPathTypeVariable.TabIndex = 20
		Me.optFileSpecPathTypeVariable.TabStop = True
		Me.optFileSpecPathTypeVariable.Text = "Variable"
		Me.optFileSpecPathTypeVariable.UseVisualStyleBackColor = False
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(16, 16)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(57, 17)
		Me.Label2.TabIndex = 25
		Me.Label2.Text = "Type"
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(optFileSpecAppend)
		Me.Frame4.Controls.Add(optFileSpecNew)
		Me.Frame4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(33, 433)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(289, 57)
		Me.Frame4.TabIndex = 16
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "File Create Mode"
		Me.optFileSpecAppend.BackColor = System.Drawing.SystemColors.Control
		Me.optFileSpecAppend.Cursor = System.Windows.Forms.Cursors.Default
		Me.optFileSpecAppend.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optFileSpecAppend.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFileSpecAppend.Location = New System.Drawing.Point(16, 24)
		Me.optFileSpecAppend.Name = "optFileSpecAppend"
		Me.optFileSpecAppend.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optFileSpecAppend.Size = New System.Drawing.Size(138, 21)
		Me.optFileSpecAppend.TabIndex = 18
		Me.optFileSpecAppend.TabStop = True
		Me.optFileSpecAppend.Text = "Append To Existing File"
		Me.optFileSpecAppend.UseVisualStyleBackColor = False
		Me.optFileSpecNew.BackColor = System.Drawing.SystemColors.Control
		Me.optFileSpecNew.Cursor = System.Windows.Forms.Cursors.Default
		Me.optFileSpecNew.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optFileSpecNew.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFileSpecNew.Location = New System.Drawing.Point(168, 24)
		Me.optFileSpecNew.Name = "optFileSpecNew"
		Me.optFileSpecNew.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optFileSpecNew.Size = New System.Drawing.Size(113, 17)
		Me.optFileSpecNew.TabIndex = 17
		Me.optFileSpecNew.TabStop = True
		Me.optFileSpecNew.Text = "Create New File"
		Me.optFileSpecNew.UseVisualStyleBackColor = False
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(optFileSpecFilenameTypeVariable)
		Me.Frame5.Controls.Add(optFileSpecFilenameTypeDevice)
		Me.Frame5.Controls.Add(optFileSpecFileNameTypeConstant)
		Me.Frame5.Controls.Add(cboFileSpecFilenameVariable)
		Me.Frame5.Controls.Add(txtFileSpecFilenameConstant)
		Me.Frame5.Controls.Add(Label3)
		Me.Frame5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(329, 200)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(273, 105)
		Me.Frame5.TabIndex = 9
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "File Spec File Name"
		Me.optFileSpecFilenameTypeVariable.BackColor = System.Drawing.SystemColors.Control
		Me.optFileSpecFilenameTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.optFileSpecFilenameTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optFileSpecFilenameTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFileSpecFilenameTypeVariable.Location = New System.Drawing.Point(8, 56)
		Me.optFileSpecFilenameTypeVariable.Name = "optFileSpecFilenameTypeVariable"
		Me.optFileSpecFilenameTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optFileSpecFilenameTypeVariable.Size = New System.Drawing.Size(65, 17)
		Me.optFileSpecFilenameTypeVariable.TabIndex = 14
		Me.optFileSpecFilenameTypeVariable.TabStop = True
		Me.optFileSpecFilenameTypeVariable.Text = "Variable"
		Me.optFileSpecFilenameTypeVariable.UseVisualStyleBackColor = False
		Me.optFileSpecFilenameTypeDevice.BackColor = System.Drawing.SystemColors.Control
		Me.optFileSpecFilenameTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
		Me.optFileSpecFilenameTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optFileSpecFilenameTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFileSpecFilenameTypeDevice.Location = New System.Drawing.Point(8, 80)
		Me.optFileSpecFilenameTypeDevice.Name = "optFileSpecFilenameTypeDevice"
		Me.optFileSpecFilenameTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optFileSpecFilenameTypeDevice.Size = New System.Drawing.Size(57, 17)
		Me.optFileSpecFilenameTypeDevice.TabIndex = 13
		Me.optFileSpecFilenameTypeDevice.TabStop = True
		Me.optFileSpecFilenameTypeDevice.Text = "Device"
		Me.optFileSpecFilenameTypeDevice.UseVisualStyleBackColor = False
		Me.optFileSpecFileNameTypeConstant.BackColor = System.Drawing.SystemColors.Control
		Me.optFileSpecFileNameTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
		Me.optFileSpecFileNameTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optFileSpecFileNameTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFileSpecFileNameTypeConstant.Location = New System.Drawing.Point(8, 32)
		Me.optFileSpecFileNameTypeConstant.Name = "optFileSpecFileNameTypeConstant"
		Me.optFileSpecFileNameTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optFileSpecFileNameTypeConstant.Size = New System.Drawing.Size(73, 17)
		Me.optFileSpecFileNameTypeConstant.TabIndex = 12
		Me.optFileSpecFileNameTypeConstant.TabStop = True
		Me.optFileSpecFileNameTypeConstant.Text = "Constant"
		Me.optFileSpecFileNameTypeConstant.UseVisualStyleBackColor = False
		Me.cboFileSpecFilenameVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboFileSpecFilenameVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboFileSpecFilenameVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboFileSpecFilenameVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboFileSpecFilenameVariable.Location = New System.Drawing.Point(80, 56)
		Me.cboFileSpecFilenameVariable.Name = "cboFileSpecFilenameVariable"
		Me.cboFileSpecFilenameVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboFileSpecFilenameVariable.Size = New System.Drawing.Size(185, 24)
		Me.cboFileSpecFilenameVariable.TabIndex = 11
		Me.txtFileSpecFilenameConstant.AcceptsReturn = True
		Me.txtFileSpecFilenameConstant.BackColor = System.Drawing.SystemColors.Window
		Me.txtFileSpecFilenameConstant.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFileSpecFilenameConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFileSpecFilenameConstant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFileSpecFilenameConstant.Location = New System.Drawing.Point(80, 32)
		Me.txtFileSpecFilenameConstant.MaxLength = 0
		Me.txtFileSpecFilenameConstant.Name = "txtFileSpecFilenameConstant"
		Me.txtFileSpecFilenameConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFileSpecFilenameConstant.Size = New System.Drawing.Size(185, 23)
		Me.txtFileSpecFilenameConstant.TabIndex = 10
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(16, 16)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(113, 17)
		Me.Label3.TabIndex = 15
		Me.Label3.Text = "Type"
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(txtFileSpecFileextensionConstant)
		Me.Frame6.Controls.Add(cboFileSpecFileExtensionVariable)
		Me.Frame6.Controls.Add(optFileSpecFileextensionTypeConstant)
		Me.Frame6.Controls.Add(optFileSpecFileextensionTypeDevice)
		Me.Frame6.Controls.Add(optFileSpecFileextensionTypeVariable)
		Me.Frame6.Controls.Add(Label5)
		Me.Frame6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.Location = New System.Drawing.Point(151, 320)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame6.Size = New System.Drawing.Size(345, 105)
		Me.Frame6.TabIndex = 2
		Me.Frame6.TabStop = False
		Me.Frame6.Text = "File Spec File Extension"
		Me.txtFileSpecFileextensionConstant.AcceptsReturn = True
		Me.txtFileSpecFileextensionConstant.BackColor = System.Drawing.SystemColors.Window
		Me.txtFileSpecFileextensionConstant.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtFileSpecFileextensionConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtFileSpecFileextensionConstant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtFileSpecFileextensionConstant.Location = New System.Drawing.Point(80, 32)
		Me.txtFileSpecFileextensionConstant.MaxLength = 0
		Me.txtFileSpecFileextensionConstant.Name = "txtFileSpecFileextensionConstant"
		Me.txtFileSpecFileextensionConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFileSpecFileextensionConstant.Size = New System.Drawing.Size(209, 23)
		Me.txtFileSpecFileextensionConstant.TabIndex = 7
		Me.cboFileSpecFileExtensionVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboFileSpecFileExtensionVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboFileSpecFileExtensionVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboFileSpecFileExtensionVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboFileSpecFileExtensionVariable.Location = New System.Drawing.Point(80, 56)
		Me.cboFileSpecFileExtensionVariable.Name = "cboFileSpecFileExtensionVariable"
		Me.cboFileSpecFileExtensionVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboFileSpecFileExtensionVariable.Size = New System.Drawing.Size(209, 24)
		Me.cboFileSpecFileExtensionVariable.TabIndex = 6
		Me.optFileSpecFileextensionTypeConstant.BackColor = System.Drawing.SystemColors.Control
		Me.optFileSpecFileextensionTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
		Me.optFileSpecFileextensionTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optFileSpecFileextensionTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFileSpecFileextensionTypeConstant.Location = New System.Drawing.Point(8, 32)
		Me.optFileSpecFileextensionTypeConstant.Name = "optFileSpecFileextensionTypeConstant"
		Me.optFileSpecFileextensionTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optFileSpecFileextensionTypeConstant.Size = New System.Drawing.Size(74, 17)
		Me.optFileSpecFileextensionTypeConstant.TabIndex = 5
		Me.optFileSpecFileextensionTypeConstant.TabStop = True
		Me.optFileSpecFileextensionTypeConstant.Text = "Constant"
		Me.optFileSpecFileextensionTypeConstant.UseVisualStyleBackColor = False
		Me.optFileSpecFileextensionTypeDevice.BackColor = System.Drawing.SystemColors.Control
		Me.optFileSpecFileextensionTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
		Me.optFileSpecFileextensionTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optFileSpecFileextensionTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFileSpecFileextensionTypeDevice.Location = New System.Drawing.Point(8, 80)
		Me.optFileSpecFileextensionTypeDevice.Name = "optFileSpecFileextensionTypeDevice"
		Me.optFileSpecFileextensionTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optFileSpecFileextensionTypeDevice.Size = New System.Drawing.Size(57, 17)
		Me.optFileSpecFileextensionTypeDevice.TabIndex = 4
		Me.optFileSpecFileextensionTypeDevice.TabStop = True
		Me.optFileSpecFileextensionTypeDevice.Text = "Device"
		Me.optFileSpecFileextensionTypeDevice.UseVisualStyleBackColor = False
		Me.optFileSpecFileextensionTypeVariable.BackColor = System.Drawing.SystemColors.Control
		Me.optFileSpecFileextensionTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.optFileSpecFileextensionTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optFileSpecFileextensionTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optFileSpecFileextensionTypeVariable.Location = New System.Drawing.Point(8, 56)
		Me.optFileSpecFileextensionTypeVariable.Name = "optFileSpecFileextensionTypeVariable"
		Me.optFileSpecFileextensionTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optFileSpecFileextensionTypeVariable.Size = New System.Drawing.Size(65, 17)
		Me.optFileSpecFileextensionTypeVariable.TabIndex = 3
		Me.optFileSpecFileextensionTypeVariable.TabStop = True
		Me.optFileSpecFileextensionTypeVariable.Text = "Variable"
		Me.optFileSpecFileextensionTypeVariable.UseVisualStyleBackColor = False
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(24, 16)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(113, 17)
		Me.Label5.TabIndex = 8
		Me.Label5.Text = "Type"
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(354, 511)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
		Me.cmdCancel.TabIndex = 1
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = False
		Me.cmdOk.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdOk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOk.Location = New System.Drawing.Point(223, 511)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOk.Size = New System.Drawing.Size(81, 25)
		Me.cmdOk.TabIndex = 0
		Me.cmdOk.Text = "OK"
		Me.cmdOk.UseVisualStyleBackColor = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(631, 570)
		Me.Controls.Add(Frame1)
		Me.Controls.Add(Frame2)
		Me.Controls.Add(Frame3)
		Me.Controls.Add(Frame4)
		Me.Controls.Add(Frame5)
		Me.Controls.Add(Frame6)
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(cmdOk)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(184, 96)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "dlgWriteToFileCell"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Write To File Editor"
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.Frame4.ResumeLayout(False)
		Me.Frame5.ResumeLayout(False)
		Me.Frame5.PerformLayout()
		Me.Frame6.ResumeLayout(False)
		Me.Frame6.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
