<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgMathCell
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
	Public WithEvents txtClearLength As System.Windows.Forms.TextBox
	Public WithEvents txtClearStartIndex As System.Windows.Forms.TextBox
	Public WithEvents optArrayIndexVariable As System.Windows.Forms.RadioButton
	Public WithEvents optArrayIndexConstant As System.Windows.Forms.RadioButton
	Public WithEvents txtArrayIndexConstant As System.Windows.Forms.TextBox
	Public WithEvents cboArrayIndexVariable As System.Windows.Forms.ComboBox
	Public WithEvents cboOutputVariable As System.Windows.Forms.ComboBox
	Public WithEvents lblClearLength As System.Windows.Forms.Label
	Public WithEvents lblClearStartIndex As System.Windows.Forms.Label
	Public WithEvents lblArrayIndexType As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents cboOperator As System.Windows.Forms.ComboBox
	Public WithEvents optSourceTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents optSourceTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optSourceTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents txtSourceConstant As System.Windows.Forms.TextBox
	Public WithEvents cboSourceVariable As System.Windows.Forms.ComboBox
	Public WithEvents lblNonPrintableASCIIEnabled As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cboSource2Variable As System.Windows.Forms.ComboBox
	Public WithEvents txtSource2Constant As System.Windows.Forms.TextBox
	Public WithEvents optSource2TypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optSource2TypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optSource2TypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents Label2 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame3 = New System.Windows.Forms.GroupBox
        Me.txtClearLength = New System.Windows.Forms.TextBox
        Me.txtClearStartIndex = New System.Windows.Forms.TextBox
        Me.optArrayIndexVariable = New System.Windows.Forms.RadioButton
        Me.optArrayIndexConstant = New System.Windows.Forms.RadioButton
        Me.txtArrayIndexConstant = New System.Windows.Forms.TextBox
        Me.cboArrayIndexVariable = New System.Windows.Forms.ComboBox
        Me.cboOutputVariable = New System.Windows.Forms.ComboBox
        Me.lblClearLength = New System.Windows.Forms.Label
        Me.lblClearStartIndex = New System.Windows.Forms.Label
        Me.lblArrayIndexType = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cboOperator = New System.Windows.Forms.ComboBox
        Me.Frame1 = New System.Windows.Forms.GroupBox
        Me.optSourceTypeVariable = New System.Windows.Forms.RadioButton
        Me.optSourceTypeDevice = New System.Windows.Forms.RadioButton
        Me.optSourceTypeConstant = New System.Windows.Forms.RadioButton
        Me.txtSourceConstant = New System.Windows.Forms.TextBox
        Me.cboSourceVariable = New System.Windows.Forms.ComboBox
        Me.lblNonPrintableASCIIEnabled = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Frame2 = New System.Windows.Forms.GroupBox
        Me.cboSource2Variable = New System.Windows.Forms.ComboBox
        Me.txtSource2Constant = New System.Windows.Forms.TextBox
        Me.optSource2TypeConstant = New System.Windows.Forms.RadioButton
        Me.optSource2TypeDevice = New System.Windows.Forms.RadioButton
        Me.optSource2TypeVariable = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.Frame3.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.txtClearLength)
        Me.Frame3.Controls.Add(Me.txtClearStartIndex)
        Me.Frame3.Controls.Add(Me.optArrayIndexVariable)
        Me.Frame3.Controls.Add(Me.optArrayIndexConstant)
        Me.Frame3.Controls.Add(Me.txtArrayIndexConstant)
        Me.Frame3.Controls.Add(Me.cboArrayIndexVariable)
        Me.Frame3.Controls.Add(Me.cboOutputVariable)
        Me.Frame3.Controls.Add(Me.lblClearLength)
        Me.Frame3.Controls.Add(Me.lblClearStartIndex)
        Me.Frame3.Controls.Add(Me.lblArrayIndexType)
        Me.Frame3.Controls.Add(Me.Label5)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(6, 344)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(651, 153)
        Me.Frame3.TabIndex = 0
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Output Variable"
        '
        'txtClearLength
        '
        Me.txtClearLength.AcceptsReturn = True
        Me.txtClearLength.BackColor = System.Drawing.SystemColors.Window
        Me.txtClearLength.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtClearLength.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClearLength.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtClearLength.Location = New System.Drawing.Point(288, 123)
        Me.txtClearLength.MaxLength = 0
        Me.txtClearLength.Name = "txtClearLength"
        Me.txtClearLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtClearLength.Size = New System.Drawing.Size(41, 23)
        Me.txtClearLength.TabIndex = 29
        '
        'txtClearStartIndex
        '
        Me.txtClearStartIndex.AcceptsReturn = True
        Me.txtClearStartIndex.BackColor = System.Drawing.SystemColors.Window
        Me.txtClearStartIndex.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtClearStartIndex.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtClearStartIndex.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtClearStartIndex.Location = New System.Drawing.Point(138, 123)
        Me.txtClearStartIndex.MaxLength = 0
        Me.txtClearStartIndex.Name = "txtClearStartIndex"
        Me.txtClearStartIndex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtClearStartIndex.Size = New System.Drawing.Size(33, 23)
        Me.txtClearStartIndex.TabIndex = 27
        '
        'optArrayIndexVariable
        '
        Me.optArrayIndexVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optArrayIndexVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optArrayIndexVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArrayIndexVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArrayIndexVariable.Location = New System.Drawing.Point(16, 96)
        Me.optArrayIndexVariable.Name = "optArrayIndexVariable"
        Me.optArrayIndexVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optArrayIndexVariable.Size = New System.Drawing.Size(89, 17)
        Me.optArrayIndexVariable.TabIndex = 24
        Me.optArrayIndexVariable.TabStop = True
        Me.optArrayIndexVariable.Text = "Variable"
        Me.optArrayIndexVariable.UseVisualStyleBackColor = False
        Me.optArrayIndexVariable.Visible = False
        '
        'optArrayIndexConstant
        '
        Me.optArrayIndexConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optArrayIndexConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optArrayIndexConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optArrayIndexConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optArrayIndexConstant.Location = New System.Drawing.Point(16, 72)
        Me.optArrayIndexConstant.Name = "optArrayIndexConstant"
        Me.optArrayIndexConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optArrayIndexConstant.Size = New System.Drawing.Size(89, 17)
        Me.optArrayIndexConstant.TabIndex = 23
        Me.optArrayIndexConstant.TabStop = True
        Me.optArrayIndexConstant.Text = "Constant"
        Me.optArrayIndexConstant.UseVisualStyleBackColor = False
        Me.optArrayIndexConstant.Visible = False
        '
        'txtArrayIndexConstant
        '
        Me.txtArrayIndexConstant.AcceptsReturn = True
        Me.txtArrayIndexConstant.BackColor = System.Drawing.SystemColors.Window
        Me.txtArrayIndexConstant.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtArrayIndexConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArrayIndexConstant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtArrayIndexConstant.Location = New System.Drawing.Point(139, 72)
        Me.txtArrayIndexConstant.MaxLength = 0
        Me.txtArrayIndexConstant.Name = "txtArrayIndexConstant"
        Me.txtArrayIndexConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtArrayIndexConstant.Size = New System.Drawing.Size(488, 23)
        Me.txtArrayIndexConstant.TabIndex = 1
        Me.txtArrayIndexConstant.Visible = False
        '
        'cboArrayIndexVariable
        '
        Me.cboArrayIndexVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboArrayIndexVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboArrayIndexVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboArrayIndexVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboArrayIndexVariable.Location = New System.Drawing.Point(138, 96)
        Me.cboArrayIndexVariable.Name = "cboArrayIndexVariable"
        Me.cboArrayIndexVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboArrayIndexVariable.Size = New System.Drawing.Size(488, 24)
        Me.cboArrayIndexVariable.TabIndex = 2
        Me.cboArrayIndexVariable.Visible = False
        '
        'cboOutputVariable
        '
        Me.cboOutputVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboOutputVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboOutputVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOutputVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOutputVariable.Location = New System.Drawing.Point(138, 24)
        Me.cboOutputVariable.Name = "cboOutputVariable"
        Me.cboOutputVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboOutputVariable.Size = New System.Drawing.Size(489, 24)
        Me.cboOutputVariable.TabIndex = 0
        '
        'lblClearLength
        '
        Me.lblClearLength.BackColor = System.Drawing.SystemColors.Control
        Me.lblClearLength.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblClearLength.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClearLength.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblClearLength.Location = New System.Drawing.Point(200, 123)
        Me.lblClearLength.Name = "lblClearLength"
        Me.lblClearLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblClearLength.Size = New System.Drawing.Size(73, 17)
        Me.lblClearLength.TabIndex = 28
        Me.lblClearLength.Text = "Clear Length"
        '
        'lblClearStartIndex
        '
        Me.lblClearStartIndex.BackColor = System.Drawing.SystemColors.Control
        Me.lblClearStartIndex.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblClearStartIndex.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClearStartIndex.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblClearStartIndex.Location = New System.Drawing.Point(16, 123)
        Me.lblClearStartIndex.Name = "lblClearStartIndex"
        Me.lblClearStartIndex.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblClearStartIndex.Size = New System.Drawing.Size(89, 17)
        Me.lblClearStartIndex.TabIndex = 26
        Me.lblClearStartIndex.Text = "Clear Start Index"
        '
        'lblArrayIndexType
        '
        Me.lblArrayIndexType.BackColor = System.Drawing.SystemColors.Control
        Me.lblArrayIndexType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblArrayIndexType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArrayIndexType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblArrayIndexType.Location = New System.Drawing.Point(8, 48)
        Me.lblArrayIndexType.Name = "lblArrayIndexType"
        Me.lblArrayIndexType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblArrayIndexType.Size = New System.Drawing.Size(113, 17)
        Me.lblArrayIndexType.TabIndex = 25
        Me.lblArrayIndexType.Text = "Array Index Type"
        Me.lblArrayIndexType.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(24, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(81, 17)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Variable"
        '
        'cboOperator
        '
        Me.cboOperator.BackColor = System.Drawing.SystemColors.Window
        Me.cboOperator.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboOperator.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOperator.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOperator.Items.AddRange(New Object() {"SetToValue", "AddAsNumbers", "AddStringToEnd", "Add2StringsToEnd", "AddStringToBegining", "StringLength", "SubtractFromVariableAsNumber", "MutiplyAsNumber", "DevideAsNumber", "IncrementAsNumber", "DecrementAsNumber"})
        Me.cboOperator.Location = New System.Drawing.Point(265, 62)
        Me.cboOperator.Name = "cboOperator"
        Me.cboOperator.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboOperator.Size = New System.Drawing.Size(256, 24)
        Me.cboOperator.TabIndex = 1
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optSourceTypeVariable)
        Me.Frame1.Controls.Add(Me.optSourceTypeDevice)
        Me.Frame1.Controls.Add(Me.optSourceTypeConstant)
        Me.Frame1.Controls.Add(Me.txtSourceConstant)
        Me.Frame1.Controls.Add(Me.cboSourceVariable)
        Me.Frame1.Controls.Add(Me.lblNonPrintableASCIIEnabled)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(9, 86)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(648, 121)
        Me.Frame1.TabIndex = 9
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Source Value 1"
        '
        'optSourceTypeVariable
        '
        Me.optSourceTypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optSourceTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSourceTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSourceTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSourceTypeVariable.Location = New System.Drawing.Point(40, 64)
        Me.optSourceTypeVariable.Name = "optSourceTypeVariable"
        Me.optSourceTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSourceTypeVariable.Size = New System.Drawing.Size(89, 17)
        Me.optSourceTypeVariable.TabIndex = 14
        Me.optSourceTypeVariable.TabStop = True
        Me.optSourceTypeVariable.Text = "Variable"
        Me.optSourceTypeVariable.UseVisualStyleBackColor = False
        '
        'optSourceTypeDevice
        '
        Me.optSourceTypeDevice.BackColor = System.Drawing.SystemColors.Control
        Me.optSourceTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSourceTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSourceTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSourceTypeDevice.Location = New System.Drawing.Point(40, 88)
        Me.optSourceTypeDevice.Name = "optSourceTypeDevice"
        Me.optSourceTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSourceTypeDevice.Size = New System.Drawing.Size(97, 17)
        Me.optSourceTypeDevice.TabIndex = 13
        Me.optSourceTypeDevice.TabStop = True
        Me.optSourceTypeDevice.Text = "Device"
        Me.optSourceTypeDevice.UseVisualStyleBackColor = False
        '
        'optSourceTypeConstant
        '
        Me.optSourceTypeConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optSourceTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSourceTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSourceTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSourceTypeConstant.Location = New System.Drawing.Point(40, 40)
        Me.optSourceTypeConstant.Name = "optSourceTypeConstant"
        Me.optSourceTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSourceTypeConstant.Size = New System.Drawing.Size(89, 17)
        Me.optSourceTypeConstant.TabIndex = 12
        Me.optSourceTypeConstant.TabStop = True
        Me.optSourceTypeConstant.Text = "Constant"
        Me.optSourceTypeConstant.UseVisualStyleBackColor = False
        '
        'txtSourceConstant
        '
        Me.txtSourceConstant.AcceptsReturn = True
        Me.txtSourceConstant.BackColor = System.Drawing.SystemColors.Window
        Me.txtSourceConstant.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSourceConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSourceConstant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSourceConstant.Location = New System.Drawing.Point(136, 40)
        Me.txtSourceConstant.MaxLength = 0
        Me.txtSourceConstant.Name = "txtSourceConstant"
        Me.txtSourceConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSourceConstant.Size = New System.Drawing.Size(487, 23)
        Me.txtSourceConstant.TabIndex = 2
        '
        'cboSourceVariable
        '
        Me.cboSourceVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboSourceVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSourceVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSourceVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSourceVariable.Location = New System.Drawing.Point(135, 66)
        Me.cboSourceVariable.Name = "cboSourceVariable"
        Me.cboSourceVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSourceVariable.Size = New System.Drawing.Size(489, 24)
        Me.cboSourceVariable.TabIndex = 3
        '
        'lblNonPrintableASCIIEnabled
        '
        Me.lblNonPrintableASCIIEnabled.BackColor = System.Drawing.SystemColors.Control
        Me.lblNonPrintableASCIIEnabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNonPrintableASCIIEnabled.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonPrintableASCIIEnabled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNonPrintableASCIIEnabled.Location = New System.Drawing.Point(160, 96)
        Me.lblNonPrintableASCIIEnabled.Name = "lblNonPrintableASCIIEnabled"
        Me.lblNonPrintableASCIIEnabled.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNonPrintableASCIIEnabled.Size = New System.Drawing.Size(169, 17)
        Me.lblNonPrintableASCIIEnabled.TabIndex = 30
        Me.lblNonPrintableASCIIEnabled.Text = "* Non Printable ASCII Enabled *"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(113, 17)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Type"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(160, 62)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(81, 22)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Operator"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.cboSource2Variable)
        Me.Frame2.Controls.Add(Me.txtSource2Constant)
        Me.Frame2.Controls.Add(Me.optSource2TypeConstant)
        Me.Frame2.Controls.Add(Me.optSource2TypeDevice)
        Me.Frame2.Controls.Add(Me.optSource2TypeVariable)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(6, 218)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(649, 120)
        Me.Frame2.TabIndex = 2
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Source Value 2"
        '
        'cboSource2Variable
        '
        Me.cboSource2Variable.BackColor = System.Drawing.SystemColors.Window
        Me.cboSource2Variable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSource2Variable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSource2Variable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSource2Variable.Location = New System.Drawing.Point(136, 64)
        Me.cboSource2Variable.Name = "cboSource2Variable"
        Me.cboSource2Variable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSource2Variable.Size = New System.Drawing.Size(491, 24)
        Me.cboSource2Variable.TabIndex = 1
        '
        'txtSource2Constant
        '
        Me.txtSource2Constant.AcceptsReturn = True
        Me.txtSource2Constant.BackColor = System.Drawing.SystemColors.Window
        Me.txtSource2Constant.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSource2Constant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSource2Constant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSource2Constant.Location = New System.Drawing.Point(136, 40)
        Me.txtSource2Constant.MaxLength = 0
        Me.txtSource2Constant.Name = "txtSource2Constant"
        Me.txtSource2Constant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSource2Constant.Size = New System.Drawing.Size(490, 23)
        Me.txtSource2Constant.TabIndex = 0
        '
        'optSource2TypeConstant
        '
        Me.optSource2TypeConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optSource2TypeConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSource2TypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSource2TypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSource2TypeConstant.Location = New System.Drawing.Point(40, 40)
        Me.optSource2TypeConstant.Name = "optSource2TypeConstant"
        Me.optSource2TypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSource2TypeConstant.Size = New System.Drawing.Size(89, 17)
        Me.optSource2TypeConstant.TabIndex = 5
        Me.optSource2TypeConstant.TabStop = True
        Me.optSource2TypeConstant.Text = "Constant"
        Me.optSource2TypeConstant.UseVisualStyleBackColor = False
        '
        'optSource2TypeDevice
        '
        Me.optSource2TypeDevice.BackColor = System.Drawing.SystemColors.Control
        Me.optSource2TypeDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSource2TypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSource2TypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSource2TypeDevice.Location = New System.Drawing.Point(40, 88)
        Me.optSource2TypeDevice.Name = "optSource2TypeDevice"
        Me.optSource2TypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSource2TypeDevice.Size = New System.Drawing.Size(97, 17)
        Me.optSource2TypeDevice.TabIndex = 4
        Me.optSource2TypeDevice.TabStop = True
        Me.optSource2TypeDevice.Text = "Device"
        Me.optSource2TypeDevice.UseVisualStyleBackColor = False
        '
        'optSource2TypeVariable
        '
        Me.optSource2TypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optSource2TypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSource2TypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSource2TypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSource2TypeVariable.Location = New System.Drawing.Point(40, 64)
        Me.optSource2TypeVariable.Name = "optSource2TypeVariable"
        Me.optSource2TypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSource2TypeVariable.Size = New System.Drawing.Size(89, 17)
        Me.optSource2TypeVariable.TabIndex = 3
        Me.optSource2TypeVariable.TabStop = True
        Me.optSource2TypeVariable.Text = "Variable"
        Me.optSource2TypeVariable.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(24, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(113, 17)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Type"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(372, 511)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(220, 511)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(81, 25)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'dlgMathCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(670, 557)
        Me.Controls.Add(Me.cboOperator)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Frame1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(184, 96)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgMathCell"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Math Cell Editor"
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
