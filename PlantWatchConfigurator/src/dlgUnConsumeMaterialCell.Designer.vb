<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgUnConsumeMaterialCell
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
	Public WithEvents optModeRemoveSpecificItem As System.Windows.Forms.RadioButton
	Public WithEvents optModeRemoveAll As System.Windows.Forms.RadioButton
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents cmdOk As System.Windows.Forms.Button
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cboStatusVariable As System.Windows.Forms.ComboBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents frmStatus As System.Windows.Forms.GroupBox
	Public WithEvents optParentPartNumberTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optParentPartNumberTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents txtParentPartNumberConstant As System.Windows.Forms.TextBox
	Public WithEvents cboParentPartNumberVariable As System.Windows.Forms.ComboBox
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents cboParentSerialNumberVariable As System.Windows.Forms.ComboBox
	Public WithEvents optParentSerialNumberTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents optParentSerialNumberTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents cboUnconsumedMaterialPartNumberVariable As System.Windows.Forms.ComboBox
	Public WithEvents txtUnconsumedMaterialPartNumberConstant As System.Windows.Forms.TextBox
	Public WithEvents optUnconsumedMaterialPartNumberTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents optUnconsumedMaterialPartNumberTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents optUnconsumedMaterialSerialNumberTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optUnconsumedMaterialSerialNumberTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents cboUnconsumedMaterialSerialNumberVariable As System.Windows.Forms.ComboBox
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Frame5 = New System.Windows.Forms.GroupBox()
		Me.optModeRemoveSpecificItem = New System.Windows.Forms.RadioButton()
		Me.optModeRemoveAll = New System.Windows.Forms.RadioButton()
		Me.cmdOk = New System.Windows.Forms.Button()
		Me.cmdCancel = New System.Windows.Forms.Button()
		Me.frmStatus = New System.Windows.Forms.GroupBox()
		Me.cboStatusVariable = New System.Windows.Forms.ComboBox()
		Me.Label7 = New System.Windows.Forms.Label()
		Me.Frame4 = New System.Windows.Forms.GroupBox()
		Me.optParentPartNumberTypeConstant = New System.Windows.Forms.RadioButton()
		Me.optParentPartNumberTypeVariable = New System.Windows.Forms.RadioButton()
		Me.txtParentPartNumberConstant = New System.Windows.Forms.TextBox()
		Me.cboParentPartNumberVariable = New System.Windows.Forms.ComboBox()
		Me.Label6 = New System.Windows.Forms.Label()
		Me.Label3 = New System.Windows.Forms.Label()
		Me.Frame3 = New System.Windows.Forms.GroupBox()
		Me.cboParentSerialNumberVariable = New System.Windows.Forms.ComboBox()
		Me.optParentSerialNumberTypeVariable = New System.Windows.Forms.RadioButton()
		Me.optParentSerialNumberTypeDevice = New System.Windows.Forms.RadioButton()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Frame2 = New System.Windows.Forms.GroupBox()
		Me.cboUnconsumedMaterialPartNumberVariable = New System.Windows.Forms.ComboBox()
		Me.txtUnconsumedMaterialPartNumberConstant = New System.Windows.Forms.TextBox()
		Me.optUnconsumedMaterialPartNumberTypeVariable = New System.Windows.Forms.RadioButton()
		Me.optUnconsumedMaterialPartNumberTypeConstant = New System.Windows.Forms.RadioButton()
		Me.Label5 = New System.Windows.Forms.Label()
		Me.Label4 = New System.Windows.Forms.Label()
		Me.Frame1 = New System.Windows.Forms.GroupBox()
		Me.optUnconsumedMaterialSerialNumberTypeDevice = New System.Windows.Forms.RadioButton()
		Me.optUnconsumedMaterialSerialNumberTypeVariable = New System.Windows.Forms.RadioButton()
		Me.cboUnconsumedMaterialSerialNumberVariable = New System.Windows.Forms.ComboBox()
		Me.Frame0 = New System.Windows.Forms.GroupBox()
		Me.lblCurrentCellName = New System.Windows.Forms.Label()
		Me.lblCurrentDevice = New System.Windows.Forms.Label()
		Me.lblCurrentLogicName = New System.Windows.Forms.Label()
		Me.lbldlgLogicChart = New System.Windows.Forms.Label()
		Me.lbldlgCellName = New System.Windows.Forms.Label()
		Me.lbldlgDeviceName = New System.Windows.Forms.Label()
		Me.Frame5.SuspendLayout()
		Me.frmStatus.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame1.SuspendLayout()
		Me.Frame0.SuspendLayout()
		Me.SuspendLayout()
		'
		'Frame5
		'
		Me.Frame5.BackColor = System.Drawing.SystemColors.Control
		Me.Frame5.Controls.Add(optModeRemoveSpecificItem)
		Me.Frame5.Controls.Add(optModeRemoveAll)
		Me.Frame5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.Location = New System.Drawing.Point(24, 72)
		Me.Frame5.Name = "Frame5"
		Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame5.Size = New System.Drawing.Size(409, 59)
		Me.Frame5.TabIndex = 28
		Me.Frame5.TabStop = False
		Me.Frame5.Text = "Unconsume Method"
		'
		'optModeRemoveSpecificItem
		'
		Me.optModeRemoveSpecificItem.BackColor = System.Drawing.SystemColors.Control
		Me.optModeRemoveSpecificItem.Cursor = System.Windows.Forms.Cursors.Default
		Me.optModeRemoveSpecificItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optModeRemoveSpecificItem.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optModeRemoveSpecificItem.Location = New System.Drawing.Point(128, 37)
		Me.optModeRemoveSpecificItem.Name = "optModeRemoveSpecificItem"
		Me.optModeRemoveSpecificItem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optModeRemoveSpecificItem.Size = New System.Drawing.Size(129, 17)
		Me.optModeRemoveSpecificItem.TabIndex = 30
		Me.optModeRemoveSpecificItem.TabStop = True
		Me.optModeRemoveSpecificItem.Text = "RemoveSpecificItem"
		Me.optModeRemoveSpecificItem.UseVisualStyleBackColor = False
		'
		'optModeRemoveAll
		'
		Me.optModeRemoveAll.BackColor = System.Drawing.SystemColors.Control
		Me.optModeRemoveAll.Cursor = System.Windows.Forms.Cursors.Default
		Me.optModeRemoveAll.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optModeRemoveAll.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optModeRemoveAll.Location = New System.Drawing.Point(128, 13)
		Me.optModeRemoveAll.Name = "optModeRemoveAll"
		Me.optModeRemoveAll.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optModeRemoveAll.Size = New System.Drawing.Size(81, 17)
		Me.optModeRemoveAll.TabIndex = 29
		Me.optModeRemoveAll.TabStop = True
		Me.optModeRemoveAll.Text = "Remove All"
		Me.optModeRemoveAll.UseVisualStyleBackColor = False
		'
		'cmdOk
		'
		Me.cmdOk.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdOk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOk.Location = New System.Drawing.Point(352, 552)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOk.Size = New System.Drawing.Size(81, 25)
		Me.cmdOk.TabIndex = 27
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
		Me.cmdCancel.Location = New System.Drawing.Point(352, 584)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
		Me.cmdCancel.TabIndex = 26
		Me.cmdCancel.Text = "Cancel"
		Me.cmdCancel.UseVisualStyleBackColor = False
		'
		'frmStatus
		'
		Me.frmStatus.BackColor = System.Drawing.SystemColors.Control
		Me.frmStatus.Controls.Add(cboStatusVariable)
		Me.frmStatus.Controls.Add(Label7)
		Me.frmStatus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmStatus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmStatus.Location = New System.Drawing.Point(24, 552)
		Me.frmStatus.Name = "frmStatus"
		Me.frmStatus.Padding = New System.Windows.Forms.Padding(0)
		Me.frmStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmStatus.Size = New System.Drawing.Size(305, 57)
		Me.frmStatus.TabIndex = 23
		Me.frmStatus.TabStop = False
		Me.frmStatus.Text = "Status Variable"
		'
		'cboStatusVariable
		'
		Me.cboStatusVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboStatusVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboStatusVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboStatusVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboStatusVariable.Location = New System.Drawing.Point(72, 24)
		Me.cboStatusVariable.Name = "cboStatusVariable"
		Me.cboStatusVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboStatusVariable.Size = New System.Drawing.Size(225, 24)
		Me.cboStatusVariable.TabIndex = 24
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
		Me.Label7.TabIndex = 25
		Me.Label7.Text = "Variable"
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(optParentPartNumberTypeConstant)
		Me.Frame4.Controls.Add(optParentPartNumberTypeVariable)
		Me.Frame4.Controls.Add(txtParentPartNumberConstant)
		Me.Frame4.Controls.Add(cboParentPartNumberVariable)
		Me.Frame4.Controls.Add(Label6)
		Me.Frame4.Controls.Add(Label3)
		Me.Frame4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(24, 336)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(409, 105)
		Me.Frame4.TabIndex = 16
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
		Me.optParentPartNumberTypeConstant.TabIndex = 20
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
		Me.optParentPartNumberTypeVariable.TabIndex = 19
		Me.optParentPartNumberTypeVariable.TabStop = True
		Me.optParentPartNumberTypeVariable.Text = "Variable"
		Me.optParentPartNumberTypeVariable.UseVisualStyleBackColor = False
		'
		'txtParentPartNumberConstant
		'
		Me.txtParentPartNumberConstant.AcceptsReturn = True
		Me.txtParentPartNumberConstant.BackColor = System.Drawing.SystemColors.Window
		Me.txtParentPartNumberConstant.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtParentPartNumberConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtParentPartNumberConstant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtParentPartNumberConstant.Location = New System.Drawing.Point(136, 48)
		Me.txtParentPartNumberConstant.MaxLength = 0
		Me.txtParentPartNumberConstant.Name = "txtParentPartNumberConstant"
		Me.txtParentPartNumberConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtParentPartNumberConstant.Size = New System.Drawing.Size(257, 23)
		Me.txtParentPartNumberConstant.TabIndex = 18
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
		Me.cboParentPartNumberVariable.Size = New System.Drawing.Size(257, 24)
		Me.cboParentPartNumberVariable.TabIndex = 17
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
		Me.Label6.TabIndex = 22
		Me.Label6.Text = "Data Type"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(208, 24)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(137, 17)
		Me.Label3.TabIndex = 21
		Me.Label3.Text = "Current Part  #"
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(cboParentSerialNumberVariable)
		Me.Frame3.Controls.Add(optParentSerialNumberTypeVariable)
		Me.Frame3.Controls.Add(optParentSerialNumberTypeDevice)
		Me.Frame3.Controls.Add(Label1)
		Me.Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(24, 448)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(409, 97)
		Me.Frame3.TabIndex = 11
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Serial Number of Parent Part"
		'
		'cboParentSerialNumberVariable
		'
		Me.cboParentSerialNumberVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboParentSerialNumberVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboParentSerialNumberVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboParentSerialNumberVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboParentSerialNumberVariable.Location = New System.Drawing.Point(136, 68)
		Me.cboParentSerialNumberVariable.Name = "cboParentSerialNumberVariable"
		Me.cboParentSerialNumberVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboParentSerialNumberVariable.Size = New System.Drawing.Size(257, 24)
		Me.cboParentSerialNumberVariable.TabIndex = 14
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
		Me.optParentSerialNumberTypeVariable.TabIndex = 13
		Me.optParentSerialNumberTypeVariable.TabStop = True
		Me.optParentSerialNumberTypeVariable.Text = "Variable"
		Me.optParentSerialNumberTypeVariable.UseVisualStyleBackColor = False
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
		Me.optParentSerialNumberTypeDevice.TabIndex = 12
		Me.optParentSerialNumberTypeDevice.TabStop = True
		Me.optParentSerialNumberTypeDevice.Text = "Device"
		Me.optParentSerialNumberTypeDevice.UseVisualStyleBackColor = False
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
		Me.Label1.TabIndex = 15
		Me.Label1.Text = "DataType"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(cboUnconsumedMaterialPartNumberVariable)
		Me.Frame2.Controls.Add(txtUnconsumedMaterialPartNumberConstant)
		Me.Frame2.Controls.Add(optUnconsumedMaterialPartNumberTypeVariable)
		Me.Frame2.Controls.Add(optUnconsumedMaterialPartNumberTypeConstant)
		Me.Frame2.Controls.Add(Label5)
		Me.Frame2.Controls.Add(Label4)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(24, 136)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(409, 105)
		Me.Frame2.TabIndex = 4
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Unconsumed Material Part Number"
		'
		'cboUnconsumedMaterialPartNumberVariable
		'
		Me.cboUnconsumedMaterialPartNumberVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboUnconsumedMaterialPartNumberVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboUnconsumedMaterialPartNumberVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboUnconsumedMaterialPartNumberVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboUnconsumedMaterialPartNumberVariable.Location = New System.Drawing.Point(144, 72)
		Me.cboUnconsumedMaterialPartNumberVariable.Name = "cboUnconsumedMaterialPartNumberVariable"
		Me.cboUnconsumedMaterialPartNumberVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboUnconsumedMaterialPartNumberVariable.Size = New System.Drawing.Size(249, 24)
		Me.cboUnconsumedMaterialPartNumberVariable.TabIndex = 8
		'
		'txtUnconsumedMaterialPartNumberConstant
		'
		Me.txtUnconsumedMaterialPartNumberConstant.AcceptsReturn = True
		Me.txtUnconsumedMaterialPartNumberConstant.BackColor = System.Drawing.SystemColors.Window
		Me.txtUnconsumedMaterialPartNumberConstant.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtUnconsumedMaterialPartNumberConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtUnconsumedMaterialPartNumberConstant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtUnconsumedMaterialPartNumberConstant.Location = New System.Drawing.Point(144, 48)
		Me.txtUnconsumedMaterialPartNumberConstant.MaxLength = 0
		Me.txtUnconsumedMaterialPartNumberConstant.Name = "txtUnconsumedMaterialPartNumberConstant"
		Me.txtUnconsumedMaterialPartNumberConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUnconsumedMaterialPartNumberConstant.Size = New System.Drawing.Size(249, 23)
		Me.txtUnconsumedMaterialPartNumberConstant.TabIndex = 7
		'
		'optUnconsumedMaterialPartNumberTypeVariable
		'
		Me.optUnconsumedMaterialPartNumberTypeVariable.BackColor = System.Drawing.SystemColors.Control
		Me.optUnconsumedMaterialPartNumberTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUnconsumedMaterialPartNumberTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optUnconsumedMaterialPartNumberTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUnconsumedMaterialPartNumberTypeVariable.Location = New System.Drawing.Point(40, 72)
		Me.optUnconsumedMaterialPartNumberTypeVariable.Name = "optUnconsumedMaterialPartNumberTypeVariable"
		Me.optUnconsumedMaterialPartNumberTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUnconsumedMaterialPartNumberTypeVariable.Size = New System.Drawing.Size(73, 17)
		Me.optUnconsumedMaterialPartNumberTypeVariable.TabIndex = 6
		Me.optUnconsumedMaterialPartNumberTypeVariable.TabStop = True
		Me.optUnconsumedMaterialPartNumberTypeVariable.Text = "Variable"
		Me.optUnconsumedMaterialPartNumberTypeVariable.UseVisualStyleBackColor = False
		'
		'optUnconsumedMaterialPartNumberTypeConstant
		'
		Me.optUnconsumedMaterialPartNumberTypeConstant.BackColor = System.Drawing.SystemColors.Control
		Me.optUnconsumedMaterialPartNumberTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUnconsumedMaterialPartNumberTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optUnconsumedMaterialPartNumberTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUnconsumedMaterialPartNumberTypeConstant.Location = New System.Drawing.Point(40, 48)
		Me.optUnconsumedMaterialPartNumberTypeConstant.Name = "optUnconsumedMaterialPartNumberTypeConstant"
		Me.optUnconsumedMaterialPartNumberTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUnconsumedMaterialPartNumberTypeConstant.Size = New System.Drawing.Size(81, 17)
		Me.optUnconsumedMaterialPartNumberTypeConstant.TabIndex = 5
		Me.optUnconsumedMaterialPartNumberTypeConstant.TabStop = True
		Me.optUnconsumedMaterialPartNumberTypeConstant.Text = "Constant"
		Me.optUnconsumedMaterialPartNumberTypeConstant.UseVisualStyleBackColor = False
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(208, 24)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(137, 17)
		Me.Label5.TabIndex = 10
		Me.Label5.Text = "Current Part  #"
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
		Me.Label4.TabIndex = 9
		Me.Label4.Text = "Data Type"
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(optUnconsumedMaterialSerialNumberTypeDevice)
		Me.Frame1.Controls.Add(optUnconsumedMaterialSerialNumberTypeVariable)
		Me.Frame1.Controls.Add(cboUnconsumedMaterialSerialNumberVariable)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(24, 248)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(409, 81)
		Me.Frame1.TabIndex = 0
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Unconsumed Materiall Serial  Number or Lot Number"
		'
		'optUnconsumedMaterialSerialNumberTypeDevice
		'
		Me.optUnconsumedMaterialSerialNumberTypeDevice.BackColor = System.Drawing.SystemColors.Control
		Me.optUnconsumedMaterialSerialNumberTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUnconsumedMaterialSerialNumberTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optUnconsumedMaterialSerialNumberTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUnconsumedMaterialSerialNumberTypeDevice.Location = New System.Drawing.Point(8, 24)
		Me.optUnconsumedMaterialSerialNumberTypeDevice.Name = "optUnconsumedMaterialSerialNumberTypeDevice"
		Me.optUnconsumedMaterialSerialNumberTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUnconsumedMaterialSerialNumberTypeDevice.Size = New System.Drawing.Size(81, 17)
		Me.optUnconsumedMaterialSerialNumberTypeDevice.TabIndex = 3
		Me.optUnconsumedMaterialSerialNumberTypeDevice.TabStop = True
		Me.optUnconsumedMaterialSerialNumberTypeDevice.Text = "Device"
		Me.optUnconsumedMaterialSerialNumberTypeDevice.UseVisualStyleBackColor = False
		'
		'optUnconsumedMaterialSerialNumberTypeVariable
		'
		Me.optUnconsumedMaterialSerialNumberTypeVariable.BackColor = System.Drawing.SystemColors.Control
		Me.optUnconsumedMaterialSerialNumberTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.optUnconsumedMaterialSerialNumberTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optUnconsumedMaterialSerialNumberTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optUnconsumedMaterialSerialNumberTypeVariable.Location = New System.Drawing.Point(8, 48)
		Me.optUnconsumedMaterialSerialNumberTypeVariable.Name = "optUnconsumedMaterialSerialNumberTypeVariable"
		Me.optUnconsumedMaterialSerialNumberTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optUnconsumedMaterialSerialNumberTypeVariable.Size = New System.Drawing.Size(105, 17)
		Me.optUnconsumedMaterialSerialNumberTypeVariable.TabIndex = 2
		Me.optUnconsumedMaterialSerialNumberTypeVariable.TabStop = True
		Me.optUnconsumedMaterialSerialNumberTypeVariable.Text = "Variable"
		Me.optUnconsumedMaterialSerialNumberTypeVariable.UseVisualStyleBackColor = False
		'
		'cboUnconsumedMaterialSerialNumberVariable
		'
		Me.cboUnconsumedMaterialSerialNumberVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboUnconsumedMaterialSerialNumberVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboUnconsumedMaterialSerialNumberVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboUnconsumedMaterialSerialNumberVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboUnconsumedMaterialSerialNumberVariable.Location = New System.Drawing.Point(144, 48)
		Me.cboUnconsumedMaterialSerialNumberVariable.Name = "cboUnconsumedMaterialSerialNumberVariable"
		Me.cboUnconsumedMaterialSerialNumberVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboUnconsumedMaterialSerialNumberVariable.Size = New System.Drawing.Size(257, 24)
		Me.cboUnconsumedMaterialSerialNumberVariable.TabIndex = 1
		'
		'Frame0
		'
		Me.Frame0.BackColor = System.Drawing.SystemColors.Control
		Me.Frame0.Controls.Add(lblCurrentCellName)
		Me.Frame0.Controls.Add(lblCurrentDevice)
		Me.Frame0.Controls.Add(lblCurrentLogicName)
		Me.Frame0.Controls.Add(lbldlgLogicChart)
		Me.Frame0.Controls.Add(lbldlgCellName)
		Me.Frame0.Controls.Add(lbldlgDeviceName)
		Me.Frame0.Location = New System.Drawing.Point(25, 7)
		Me.Frame0.Name = "Frame0"
		Me.Frame0.Size = New System.Drawing.Size(408, 59)
		Me.Frame0.TabIndex = 29
		Me.Frame0.TabStop = False
		Me.Frame0.Text = "Details"
		'
		'lblCurrentCellName
		'
		Me.lblCurrentCellName.AutoSize = True
		Me.lblCurrentCellName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblCurrentCellName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblCurrentCellName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCurrentCellName.Location = New System.Drawing.Point(107, 38)
		Me.lblCurrentCellName.Name = "lblCurrentCellName"
		Me.lblCurrentCellName.Size = New System.Drawing.Size(25, 18)
		Me.lblCurrentCellName.TabIndex = 24
		Me.lblCurrentCellName.Text = "***"
		'
		'lblCurrentDevice
		'
		Me.lblCurrentDevice.AutoSize = True
		Me.lblCurrentDevice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblCurrentDevice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblCurrentDevice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCurrentDevice.Location = New System.Drawing.Point(292, 14)
		Me.lblCurrentDevice.Name = "lblCurrentDevice"
		Me.lblCurrentDevice.Size = New System.Drawing.Size(25, 18)
		Me.lblCurrentDevice.TabIndex = 23
		Me.lblCurrentDevice.Text = "***"
		'
		'lblCurrentLogicName
		'
		Me.lblCurrentLogicName.AutoSize = True
		Me.lblCurrentLogicName.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me.lblCurrentLogicName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
		Me.lblCurrentLogicName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCurrentLogicName.Location = New System.Drawing.Point(108, 12)
		Me.lblCurrentLogicName.Name = "lblCurrentLogicName"
		Me.lblCurrentLogicName.Size = New System.Drawing.Size(25, 18)
		Me.lblCurrentLogicName.TabIndex = 22
		Me.lblCurrentLogicName.Text = "***"
		'
		'lbldlgLogicChart
		'
		Me.lbldlgLogicChart.AutoSize = True
		Me.lbldlgLogicChart.Location = New System.Drawing.Point(5, 14)
		Me.lbldlgLogicChart.Name = "lbldlgLogicChart"
		Me.lbldlgLogicChart.Size = New System.Drawing.Size(121, 16)
		Me.lbldlgLogicChart.TabIndex = 19
		Me.lbldlgLogicChart.Text = "Logic Chart Name"
		'
		'lbldlgCellName
		'
		Me.lbldlgCellName.AutoSize = True
		Me.lbldlgCellName.Location = New System.Drawing.Point(12, 38)
		Me.lbldlgCellName.Name = "lbldlgCellName"
		Me.lbldlgCellName.Size = New System.Drawing.Size(72, 16)
		Me.lbldlgCellName.TabIndex = 21
		Me.lbldlgCellName.Text = "Cell Name"
		'
		'lbldlgDeviceName
		'
		Me.lbldlgDeviceName.AutoSize = True
		Me.lbldlgDeviceName.Location = New System.Drawing.Point(219, 14)
		Me.lbldlgDeviceName.Name = "lbldlgDeviceName"
		Me.lbldlgDeviceName.Size = New System.Drawing.Size(91, 16)
		Me.lbldlgDeviceName.TabIndex = 20
		Me.lbldlgDeviceName.Text = "Device Name"
		'
		'dlgUnConsumeMaterialCell
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(468, 629)
		Me.Controls.Add(Frame0)
		Me.Controls.Add(Frame5)
		Me.Controls.Add(cmdOk)
		Me.Controls.Add(cmdCancel)
		Me.Controls.Add(frmStatus)
		Me.Controls.Add(Frame4)
		Me.Controls.Add(Frame3)
		Me.Controls.Add(Frame2)
		Me.Controls.Add(Frame1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(208, 50)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "dlgUnConsumeMaterialCell"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Unconsume Cell"
		Me.Frame5.ResumeLayout(False)
		Me.frmStatus.ResumeLayout(False)
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		Me.Frame3.ResumeLayout(False)
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame1.ResumeLayout(False)
		Me.Frame0.ResumeLayout(False)
		Me.Frame0.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents Frame0 As System.Windows.Forms.GroupBox
	Friend WithEvents lblCurrentCellName As System.Windows.Forms.Label
	Friend WithEvents lblCurrentDevice As System.Windows.Forms.Label
	Friend WithEvents lblCurrentLogicName As System.Windows.Forms.Label
	Friend WithEvents lbldlgLogicChart As System.Windows.Forms.Label
	Friend WithEvents lbldlgCellName As System.Windows.Forms.Label
	Friend WithEvents lbldlgDeviceName As System.Windows.Forms.Label
#End Region
End Class
