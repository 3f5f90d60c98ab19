<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgDBBrowserCell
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
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents txtDatabase As System.Windows.Forms.TextBox
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents cboArrayStartVariable As System.Windows.Forms.ComboBox
	Public WithEvents optArrayStartConstant As System.Windows.Forms.RadioButton
	Public WithEvents optArrayStartVariable As System.Windows.Forms.RadioButton
	Public WithEvents txtArrayStartConstant As System.Windows.Forms.TextBox
	Public WithEvents Frame7 As System.Windows.Forms.GroupBox
	Public WithEvents txtArrayLengthConstant As System.Windows.Forms.TextBox
	Public WithEvents optArrayLengthVariable As System.Windows.Forms.RadioButton
	Public WithEvents optArrayLengthConstant As System.Windows.Forms.RadioButton
	Public WithEvents cboArrayLengthVariable As System.Windows.Forms.ComboBox
	Public WithEvents Frame6 As System.Windows.Forms.GroupBox
	Public WithEvents optTagIndexingUsed As System.Windows.Forms.RadioButton
	Public WithEvents optTagIndexingNotUsed As System.Windows.Forms.RadioButton
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdNext As System.Windows.Forms.Button
	Public WithEvents cboResult As System.Windows.Forms.ComboBox
	Public WithEvents optUseResult As System.Windows.Forms.RadioButton
	Public WithEvents optDoNotUseResult As System.Windows.Forms.RadioButton
	Public WithEvents Frame8 As System.Windows.Forms.GroupBox
	Public WithEvents cboCommand As System.Windows.Forms.ComboBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cboDatabaseConnection As System.Windows.Forms.ComboBox
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.cboTableNames = New System.Windows.Forms.ComboBox()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.txtDatabase = New System.Windows.Forms.TextBox()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.cboArrayStartVariable = New System.Windows.Forms.ComboBox()
        Me.optArrayStartConstant = New System.Windows.Forms.RadioButton()
        Me.optArrayStartVariable = New System.Windows.Forms.RadioButton()
        Me.txtArrayStartConstant = New System.Windows.Forms.TextBox()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.txtArrayLengthConstant = New System.Windows.Forms.TextBox()
        Me.optArrayLengthVariable = New System.Windows.Forms.RadioButton()
        Me.optArrayLengthConstant = New System.Windows.Forms.RadioButton()
        Me.cboArrayLengthVariable = New System.Windows.Forms.ComboBox()
        Me.optTagIndexingUsed = New System.Windows.Forms.RadioButton()
        Me.optTagIndexingNotUsed = New System.Windows.Forms.RadioButton()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdNext = New System.Windows.Forms.Button()
        Me.Frame8 = New System.Windows.Forms.GroupBox()
        Me.cboResult = New System.Windows.Forms.ComboBox()
        Me.optUseResult = New System.Windows.Forms.RadioButton()
        Me.optDoNotUseResult = New System.Windows.Forms.RadioButton()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.cboCommand = New System.Windows.Forms.ComboBox()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.cboDatabaseConnection = New System.Windows.Forms.ComboBox()
        Me.Frame5.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.cboTableNames)
        Me.Frame5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(51, 114)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(642, 49)
        Me.Frame5.TabIndex = 14
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Database Table"
        '
        'cboTableNames
        '
        Me.cboTableNames.FormattingEnabled = True
        Me.cboTableNames.Location = New System.Drawing.Point(16, 19)
        Me.cboTableNames.Name = "cboTableNames"
        Me.cboTableNames.Size = New System.Drawing.Size(265, 24)
        Me.cboTableNames.TabIndex = 16
        Me.cboTableNames.Text = "  "
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.txtDatabase)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(51, 232)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(642, 49)
        Me.Frame4.TabIndex = 13
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Database"
        Me.Frame4.Visible = False
        '
        'txtDatabase
        '
        Me.txtDatabase.AcceptsReturn = True
        Me.txtDatabase.BackColor = System.Drawing.SystemColors.Window
        Me.txtDatabase.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDatabase.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDatabase.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDatabase.Location = New System.Drawing.Point(16, 16)
        Me.txtDatabase.MaxLength = 0
        Me.txtDatabase.Name = "txtDatabase"
        Me.txtDatabase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDatabase.Size = New System.Drawing.Size(265, 23)
        Me.txtDatabase.TabIndex = 16
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.Frame7)
        Me.Frame3.Controls.Add(Me.Frame6)
        Me.Frame3.Controls.Add(Me.optTagIndexingUsed)
        Me.Frame3.Controls.Add(Me.optTagIndexingNotUsed)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(51, 291)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(642, 249)
        Me.Frame3.TabIndex = 9
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Number of Records Processed"
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.cboArrayStartVariable)
        Me.Frame7.Controls.Add(Me.optArrayStartConstant)
        Me.Frame7.Controls.Add(Me.optArrayStartVariable)
        Me.Frame7.Controls.Add(Me.txtArrayStartConstant)
        Me.Frame7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(24, 80)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(606, 73)
        Me.Frame7.TabIndex = 22
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Array Variable - Start"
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
        Me.cboArrayStartVariable.Size = New System.Drawing.Size(258, 24)
        Me.cboArrayStartVariable.TabIndex = 26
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
        Me.optArrayStartConstant.TabIndex = 25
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
        Me.optArrayStartVariable.TabIndex = 24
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
        Me.txtArrayStartConstant.Size = New System.Drawing.Size(145, 23)
        Me.txtArrayStartConstant.TabIndex = 23
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.txtArrayLengthConstant)
        Me.Frame6.Controls.Add(Me.optArrayLengthVariable)
        Me.Frame6.Controls.Add(Me.optArrayLengthConstant)
        Me.Frame6.Controls.Add(Me.cboArrayLengthVariable)
        Me.Frame6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(24, 160)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(606, 73)
        Me.Frame6.TabIndex = 17
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Array Variable - Length"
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
        Me.txtArrayLengthConstant.Size = New System.Drawing.Size(145, 23)
        Me.txtArrayLengthConstant.TabIndex = 21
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
        Me.optArrayLengthVariable.TabIndex = 20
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
        Me.optArrayLengthConstant.TabIndex = 19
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
        Me.cboArrayLengthVariable.Size = New System.Drawing.Size(258, 24)
        Me.cboArrayLengthVariable.TabIndex = 18
        '
        'optTagIndexingUsed
        '
        Me.optTagIndexingUsed.BackColor = System.Drawing.SystemColors.Control
        Me.optTagIndexingUsed.Cursor = System.Windows.Forms.Cursors.Default
        Me.optTagIndexingUsed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTagIndexingUsed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTagIndexingUsed.Location = New System.Drawing.Point(32, 56)
        Me.optTagIndexingUsed.Name = "optTagIndexingUsed"
        Me.optTagIndexingUsed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optTagIndexingUsed.Size = New System.Drawing.Size(201, 17)
        Me.optTagIndexingUsed.TabIndex = 11
        Me.optTagIndexingUsed.TabStop = True
        Me.optTagIndexingUsed.Text = "MoreThan 1, With Array Variables"
        Me.optTagIndexingUsed.UseVisualStyleBackColor = False
        '
        'optTagIndexingNotUsed
        '
        Me.optTagIndexingNotUsed.BackColor = System.Drawing.SystemColors.Control
        Me.optTagIndexingNotUsed.Cursor = System.Windows.Forms.Cursors.Default
        Me.optTagIndexingNotUsed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optTagIndexingNotUsed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optTagIndexingNotUsed.Location = New System.Drawing.Point(32, 24)
        Me.optTagIndexingNotUsed.Name = "optTagIndexingNotUsed"
        Me.optTagIndexingNotUsed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optTagIndexingNotUsed.Size = New System.Drawing.Size(177, 17)
        Me.optTagIndexingNotUsed.TabIndex = 10
        Me.optTagIndexingNotUsed.TabStop = True
        Me.optTagIndexingNotUsed.Text = "Exactly One, No Array Variables"
        Me.optTagIndexingNotUsed.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(416, 647)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancel.TabIndex = 8
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdNext.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdNext.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdNext.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNext.Location = New System.Drawing.Point(224, 647)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdNext.Size = New System.Drawing.Size(81, 25)
        Me.cmdNext.TabIndex = 7
        Me.cmdNext.Text = "Next"
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.cboResult)
        Me.Frame8.Controls.Add(Me.optUseResult)
        Me.Frame8.Controls.Add(Me.optDoNotUseResult)
        Me.Frame8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(51, 552)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame8.Size = New System.Drawing.Size(642, 89)
        Me.Frame8.TabIndex = 3
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Result Variable"
        '
        'cboResult
        '
        Me.cboResult.BackColor = System.Drawing.SystemColors.Window
        Me.cboResult.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboResult.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboResult.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboResult.Location = New System.Drawing.Point(128, 24)
        Me.cboResult.Name = "cboResult"
        Me.cboResult.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboResult.Size = New System.Drawing.Size(258, 24)
        Me.cboResult.TabIndex = 6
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
        Me.optUseResult.TabIndex = 5
        Me.optUseResult.TabStop = True
        Me.optUseResult.Text = "Use Result"
        Me.optUseResult.UseVisualStyleBackColor = False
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
        Me.optDoNotUseResult.TabIndex = 4
        Me.optDoNotUseResult.TabStop = True
        Me.optDoNotUseResult.Text = "Do Not Use Result"
        Me.optDoNotUseResult.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.cboCommand)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(51, 173)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(642, 49)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Command Type"
        '
        'cboCommand
        '
        Me.cboCommand.BackColor = System.Drawing.SystemColors.Window
        Me.cboCommand.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboCommand.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCommand.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCommand.Location = New System.Drawing.Point(16, 16)
        Me.cboCommand.Name = "cboCommand"
        Me.cboCommand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboCommand.Size = New System.Drawing.Size(265, 24)
        Me.cboCommand.TabIndex = 12
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cboDatabaseConnection)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(51, 51)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(642, 57)
        Me.Frame2.TabIndex = 0
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Database Connection "
        '
        'cboDatabaseConnection
        '
        Me.cboDatabaseConnection.BackColor = System.Drawing.SystemColors.Window
        Me.cboDatabaseConnection.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDatabaseConnection.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDatabaseConnection.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDatabaseConnection.Location = New System.Drawing.Point(16, 24)
        Me.cboDatabaseConnection.Name = "cboDatabaseConnection"
        Me.cboDatabaseConnection.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDatabaseConnection.Size = New System.Drawing.Size(265, 24)
        Me.cboDatabaseConnection.TabIndex = 1
        '
        'dlgDBBrowserCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(712, 681)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdNext)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(208, 62)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgDBBrowserCell"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DB Browser Editor"
        Me.Frame5.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame8.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame2.ResumeLayout(False)
        Me.ResumeLayout(False)

	End Sub
	Friend WithEvents cboTableNames As System.Windows.Forms.ComboBox
#End Region 
End Class
