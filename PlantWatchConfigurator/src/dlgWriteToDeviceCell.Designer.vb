<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgWriteToDeviceCell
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
	Public WithEvents txtSuffixConstant As System.Windows.Forms.TextBox
	Public WithEvents cboSuffixVariable As System.Windows.Forms.ComboBox
	Public WithEvents optSuffixTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optSuffixTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents txtPrefixConstant As System.Windows.Forms.TextBox
	Public WithEvents cboPrefixVariable As System.Windows.Forms.ComboBox
	Public WithEvents optPrefixTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optPrefixTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cboSourceVariable As System.Windows.Forms.ComboBox
	Public WithEvents txtSourceConstant As System.Windows.Forms.TextBox
	Public WithEvents optSourceTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optSourceTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optSourceTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents optAddcrlfYes As System.Windows.Forms.RadioButton
	Public WithEvents optAddcrlfNo As System.Windows.Forms.RadioButton
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents cboDestDevice As System.Windows.Forms.ComboBox
	Public WithEvents Frame5 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
Me.Frame3 = New System.Windows.Forms.GroupBox
Me.txtSuffixConstant = New System.Windows.Forms.TextBox
Me.cboSuffixVariable = New System.Windows.Forms.ComboBox
Me.optSuffixTypeConstant = New System.Windows.Forms.RadioButton
Me.optSuffixTypeVariable = New System.Windows.Forms.RadioButton
Me.Label5 = New System.Windows.Forms.Label
Me.Frame1 = New System.Windows.Forms.GroupBox
Me.txtPrefixConstant = New System.Windows.Forms.TextBox
Me.cboPrefixVariable = New System.Windows.Forms.ComboBox
Me.optPrefixTypeConstant = New System.Windows.Forms.RadioButton
Me.optPrefixTypeVariable = New System.Windows.Forms.RadioButton
Me.Label7 = New System.Windows.Forms.Label
Me.Frame2 = New System.Windows.Forms.GroupBox
Me.cboSourceVariable = New System.Windows.Forms.ComboBox
Me.txtSourceConstant = New System.Windows.Forms.TextBox
Me.optSourceTypeConstant = New System.Windows.Forms.RadioButton
Me.optSourceTypeDevice = New System.Windows.Forms.RadioButton
Me.optSourceTypeVariable = New System.Windows.Forms.RadioButton
Me.Label1 = New System.Windows.Forms.Label
Me.Frame4 = New System.Windows.Forms.GroupBox
Me.optAddcrlfYes = New System.Windows.Forms.RadioButton
Me.optAddcrlfNo = New System.Windows.Forms.RadioButton
Me.Frame5 = New System.Windows.Forms.GroupBox
Me.cboDestDevice = New System.Windows.Forms.ComboBox
Me.cmdCancel = New System.Windows.Forms.Button
Me.cmdOk = New System.Windows.Forms.Button
Me.Frame0 = New System.Windows.Forms.GroupBox
Me.lblCurrentCellName = New System.Windows.Forms.Label
Me.lblCurrentDevice = New System.Windows.Forms.Label
Me.lblCurrentLogicName = New System.Windows.Forms.Label
Me.lbldlgLogicChart = New System.Windows.Forms.Label
Me.lbldlgCellName = New System.Windows.Forms.Label
Me.lbldlgDeviceName = New System.Windows.Forms.Label
Me.Frame3.SuspendLayout()
Me.Frame1.SuspendLayout()
Me.Frame2.SuspendLayout()
Me.Frame4.SuspendLayout()
Me.Frame5.SuspendLayout()
Me.Frame0.SuspendLayout()
Me.SuspendLayout()
Me.Frame3.BackColor = System.Drawing.SystemColors.Control
Me.Frame3.Controls.Add(Me.txtSuffixConstant)
Me.Frame3.Controls.Add(Me.cboSuffixVariable)
Me.Frame3.Controls.Add(Me.optSuffixTypeConstant)
Me.Frame3.Controls.Add(Me.optSuffixTypeVariable)
Me.Frame3.Controls.Add(Me.Label5)
Me.Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame3.Location = New System.Drawing.Point(616, 58)
Me.Frame3.Name = "Frame3"
Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Frame3.Size = New System.Drawing.Size(265, 137)
Me.Frame3.TabIndex = 20
Me.Frame3.TabStop = False
Me.Frame3.Text = "Suffix Info"
Me.txtSuffixConstant.AcceptsReturn = True
Me.txtSuffixConstant.BackColor = System.Drawing.SystemColors.Window
Me.txtSuffixConstant.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtSuffixConstant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtSuffixConstant.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtSuffixConstant.Location = New System.Drawing.Point(88, 40)
Me.txtSuffixConstant.MaxLength = 0
Me.txtSuffixConstant.Name = "txtSuffixConstant"
Me.txtSuffixConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtSuffixConstant.Size = New System.Drawing.Size(153, 23)
Me.txtSuffixConstant.TabIndex = 24
Me.cboSuffixVariable.BackColor = System.Drawing.SystemColors.Window
Me.cboSuffixVariable.Cursor = System.Windows.Forms.Cursors.Default
Me.cboSuffixVariable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cboSuffixVariable.ForeColor = System.Drawing.SystemColors.WindowText
Me.cboSuffixVariable.Location = New System.Drawing.Point(88, 80)
Me.cboSuffixVariable.Name = "cboSuffixVariable"
Me.cboSuffixVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cboSuffixVariable.Size = New System.Drawing.Size(169, 24)
Me.cboSuffixVariable.TabIndex = 23
Me.optSuffixTypeConstant.BackColor = System.Drawing.SystemColors.Control
Me.optSuffixTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
Me.optSuffixTypeConstant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optSuffixTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
Me.optSuffixTypeConstant.Location = New System.Drawing.Point(16, 40)
Me.optSuffixTypeConstant.Name = "optSuffixTypeConstant"
Me.optSuffixTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optSuffixTypeConstant.Size = New System.Drawing.Size(73, 17)
Me.optSuffixTypeConstant.TabIndex = 22
Me.optSuffixTypeConstant.TabStop = True
Me.optSuffixTypeConstant.Text = "Constant"
Me.optSuffixTypeConstant.UseVisualStyleBackColor = False
Me.optSuffixTypeVariable.BackColor = System.Drawing.SystemColors.Control
Me.optSuffixTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
Me.optSuffixTypeVariable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optSuffixTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
Me.optSuffixTypeVariable.Location = New System.Drawing.Point(16, 80)
Me.optSuffixTypeVariable.Name = "optSuffixTypeVariable"
Me.optSuffixTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optSuffixTypeVariable.Size = New System.Drawing.Size(81, 17)
Me.optSuffixTypeVariable.TabIndex = 21
Me.optSuffixTypeVariable.TabStop = True
Me.optSuffixTypeVariable.Text = "Variable"
Me.optSuffixTypeVariable.UseVisualStyleBackColor = False
Me.Label5.BackColor = System.Drawing.SystemColors.Control
Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
Me.Label5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label5.Location = New System.Drawing.Point(16, 16)
Me.Label5.Name = "Label5"
Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label5.Size = New System.Drawing.Size(113, 17)
Me.Label5.TabIndex = 25
Me.Label5.Text = "Type"
Me.Frame1.BackColor = System.Drawing.SystemColors.Control
Me.Frame1.Controls.Add(Me.txtPrefixConstant)
Me.Frame1.Controls.Add(Me.cboPrefixVariable)
Me.Frame1.Controls.Add(Me.optPrefixTypeConstant)
Me.Frame1.Controls.Add(Me.optPrefixTypeVariable)
Me.Frame1.Controls.Add(Me.Label7)
Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame1.Location = New System.Drawing.Point(24, 58)
Me.Frame1.Name = "Frame1"
Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Frame1.Size = New System.Drawing.Size(281, 137)
Me.Frame1.TabIndex = 14
Me.Frame1.TabStop = False
Me.Frame1.Text = "Prefix Info"
Me.txtPrefixConstant.AcceptsReturn = True
Me.txtPrefixConstant.BackColor = System.Drawing.SystemColors.Window
Me.txtPrefixConstant.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtPrefixConstant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtPrefixConstant.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtPrefixConstant.Location = New System.Drawing.Point(96, 40)
Me.txtPrefixConstant.MaxLength = 0
Me.txtPrefixConstant.Name = "txtPrefixConstant"
Me.txtPrefixConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtPrefixConstant.Size = New System.Drawing.Size(177, 23)
Me.txtPrefixConstant.TabIndex = 18
Me.cboPrefixVariable.BackColor = System.Drawing.SystemColors.Window
Me.cboPrefixVariable.Cursor = System.Windows.Forms.Cursors.Default
Me.cboPrefixVariable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cboPrefixVariable.ForeColor = System.Drawing.SystemColors.WindowText
Me.cboPrefixVariable.Location = New System.Drawing.Point(96, 80)
Me.cboPrefixVariable.Name = "cboPrefixVariable"
Me.cboPrefixVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cboPrefixVariable.Size = New System.Drawing.Size(177, 24)
Me.cboPrefixVariable.TabIndex = 17
Me.optPrefixTypeConstant.BackColor = System.Drawing.SystemColors.Control
Me.optPrefixTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
Me.optPrefixTypeConstant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optPrefixTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
Me.optPrefixTypeConstant.Location = New System.Drawing.Point(24, 40)
Me.optPrefixTypeConstant.Name = "optPrefixTypeConstant"
Me.optPrefixTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optPrefixTypeConstant.Size = New System.Drawing.Size(65, 17)
Me.optPrefixTypeConstant.TabIndex = 16
Me.optPrefixTypeConstant.TabStop = True
Me.optPrefixTypeConstant.Text = "Constant"
Me.optPrefixTypeConstant.UseVisualStyleBackColor = False
Me.optPrefixTypeVariable.BackColor = System.Drawing.SystemColors.Control
Me.optPrefixTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
Me.optPrefixTypeVariable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optPrefixTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
Me.optPrefixTypeVariable.Location = New System.Drawing.Point(24, 80)
Me.optPrefixTypeVariable.Name = "optPrefixTypeVariable"
Me.optPrefixTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optPrefixTypeVariable.Size = New System.Drawing.Size(73, 17)
Me.optPrefixTypeVariable.TabIndex = 15
Me.optPrefixTypeVariable.TabStop = True
Me.optPrefixTypeVariable.Text = "Variable"
Me.optPrefixTypeVariable.UseVisualStyleBackColor = False
Me.Label7.BackColor = System.Drawing.SystemColors.Control
Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
Me.Label7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label7.Location = New System.Drawing.Point(24, 16)
Me.Label7.Name = "Label7"
Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label7.Size = New System.Drawing.Size(65, 17)
Me.Label7.TabIndex = 19
Me.Label7.Text = "Type"
Me.Frame2.BackColor = System.Drawing.SystemColors.Control
Me.Frame2.Controls.Add(Me.cboSourceVariable)
Me.Frame2.Controls.Add(Me.txtSourceConstant)
Me.Frame2.Controls.Add(Me.optSourceTypeConstant)
Me.Frame2.Controls.Add(Me.optSourceTypeDevice)
Me.Frame2.Controls.Add(Me.optSourceTypeVariable)
Me.Frame2.Controls.Add(Me.Label1)
Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame2.Location = New System.Drawing.Point(312, 58)
Me.Frame2.Name = "Frame2"
Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Frame2.Size = New System.Drawing.Size(297, 137)
Me.Frame2.TabIndex = 7
Me.Frame2.TabStop = False
Me.Frame2.Text = "Source Info"
Me.cboSourceVariable.BackColor = System.Drawing.SystemColors.Window
Me.cboSourceVariable.Cursor = System.Windows.Forms.Cursors.Default
Me.cboSourceVariable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cboSourceVariable.ForeColor = System.Drawing.SystemColors.WindowText
Me.cboSourceVariable.Location = New System.Drawing.Point(104, 80)
Me.cboSourceVariable.Name = "cboSourceVariable"
Me.cboSourceVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cboSourceVariable.Size = New System.Drawing.Size(177, 24)
Me.cboSourceVariable.TabIndex = 12
Me.txtSourceConstant.AcceptsReturn = True
Me.txtSourceConstant.BackColor = System.Drawing.SystemColors.Window
Me.txtSourceConstant.Cursor = System.Windows.Forms.Cursors.IBeam
Me.txtSourceConstant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.txtSourceConstant.ForeColor = System.Drawing.SystemColors.WindowText
Me.txtSourceConstant.Location = New System.Drawing.Point(104, 40)
Me.txtSourceConstant.MaxLength = 0
Me.txtSourceConstant.Name = "txtSourceConstant"
Me.txtSourceConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.txtSourceConstant.Size = New System.Drawing.Size(177, 23)
Me.txtSourceConstant.TabIndex = 11
Me.optSourceTypeConstant.BackColor = System.Drawing.SystemColors.Control
Me.optSourceTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
Me.optSourceTypeConstant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optSourceTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
Me.optSourceTypeConstant.Location = New System.Drawing.Point(24, 40)
Me.optSourceTypeConstant.Name = "optSourceTypeConstant"
Me.optSourceTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optSourceTypeConstant.Size = New System.Drawing.Size(73, 17)
Me.optSourceTypeConstant.TabIndex = 10
Me.optSourceTypeConstant.TabStop = True
Me.optSourceTypeConstant.Text = "Constant"
Me.optSourceTypeConstant.UseVisualStyleBackColor = False
Me.optSourceTypeDevice.BackColor = System.Drawing.SystemColors.Control
Me.optSourceTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
Me.optSourceTypeDevice.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optSourceTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
Me.optSourceTypeDevice.Location = New System.Drawing.Point(24, 64)
Me.optSourceTypeDevice.Name = "optSourceTypeDevice"
Me.optSourceTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optSourceTypeDevice.Size = New System.Drawing.Size(89, 17)
Me.optSourceTypeDevice.TabIndex = 9
Me.optSourceTypeDevice.TabStop = True
Me.optSourceTypeDevice.Text = "Device"
Me.optSourceTypeDevice.UseVisualStyleBackColor = False
Me.optSourceTypeVariable.BackColor = System.Drawing.SystemColors.Control
Me.optSourceTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
Me.optSourceTypeVariable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optSourceTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
Me.optSourceTypeVariable.Location = New System.Drawing.Point(24, 88)
Me.optSourceTypeVariable.Name = "optSourceTypeVariable"
Me.optSourceTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optSourceTypeVariable.Size = New System.Drawing.Size(65, 17)
Me.optSourceTypeVariable.TabIndex = 8
Me.optSourceTypeVariable.TabStop = True
Me.optSourceTypeVariable.Text = "Variable"
Me.optSourceTypeVariable.UseVisualStyleBackColor = False
Me.Label1.BackColor = System.Drawing.SystemColors.Control
Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Label1.Location = New System.Drawing.Point(24, 16)
Me.Label1.Name = "Label1"
Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Label1.Size = New System.Drawing.Size(113, 17)
Me.Label1.TabIndex = 13
Me.Label1.Text = "Type"
Me.Frame4.BackColor = System.Drawing.SystemColors.Control
Me.Frame4.Controls.Add(Me.optAddcrlfYes)
Me.Frame4.Controls.Add(Me.optAddcrlfNo)
Me.Frame4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame4.Location = New System.Drawing.Point(312, 203)
Me.Frame4.Name = "Frame4"
Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Frame4.Size = New System.Drawing.Size(297, 65)
Me.Frame4.TabIndex = 4
Me.Frame4.TabStop = False
Me.Frame4.Text = "Add CR\LF ?"
Me.optAddcrlfYes.BackColor = System.Drawing.SystemColors.Control
Me.optAddcrlfYes.Cursor = System.Windows.Forms.Cursors.Default
Me.optAddcrlfYes.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optAddcrlfYes.ForeColor = System.Drawing.SystemColors.ControlText
Me.optAddcrlfYes.Location = New System.Drawing.Point(56, 24)
Me.optAddcrlfYes.Name = "optAddcrlfYes"
Me.optAddcrlfYes.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optAddcrlfYes.Size = New System.Drawing.Size(73, 25)
Me.optAddcrlfYes.TabIndex = 6
Me.optAddcrlfYes.TabStop = True
Me.optAddcrlfYes.Text = "Yes"
Me.optAddcrlfYes.UseVisualStyleBackColor = False
Me.optAddcrlfNo.BackColor = System.Drawing.SystemColors.Control
Me.optAddcrlfNo.Cursor = System.Windows.Forms.Cursors.Default
Me.optAddcrlfNo.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optAddcrlfNo.ForeColor = System.Drawing.SystemColors.ControlText
Me.optAddcrlfNo.Location = New System.Drawing.Point(192, 24)
Me.optAddcrlfNo.Name = "optAddcrlfNo"
Me.optAddcrlfNo.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optAddcrlfNo.Size = New System.Drawing.Size(65, 25)
Me.optAddcrlfNo.TabIndex = 5
Me.optAddcrlfNo.TabStop = True
Me.optAddcrlfNo.Text = "No"
Me.optAddcrlfNo.UseVisualStyleBackColor = False
Me.Frame5.BackColor = System.Drawing.SystemColors.Control
Me.Frame5.Controls.Add(Me.cboDestDevice)
Me.Frame5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame5.Location = New System.Drawing.Point(312, 274)
Me.Frame5.Name = "Frame5"
Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Frame5.Size = New System.Drawing.Size(297, 65)
Me.Frame5.TabIndex = 2
Me.Frame5.TabStop = False
Me.Frame5.Text = "Destination Device"
Me.cboDestDevice.BackColor = System.Drawing.SystemColors.Window
Me.cboDestDevice.Cursor = System.Windows.Forms.Cursors.Default
Me.cboDestDevice.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cboDestDevice.ForeColor = System.Drawing.SystemColors.WindowText
Me.cboDestDevice.Location = New System.Drawing.Point(15, 24)
Me.cboDestDevice.Name = "cboDestDevice"
Me.cboDestDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cboDestDevice.Size = New System.Drawing.Size(266, 24)
Me.cboDestDevice.TabIndex = 3
Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdCancel.Location = New System.Drawing.Point(508, 362)
Me.cmdCancel.Name = "cmdCancel"
Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
Me.cmdCancel.TabIndex = 1
Me.cmdCancel.Text = "Cancel"
Me.cmdCancel.UseVisualStyleBackColor = False
Me.cmdOk.BackColor = System.Drawing.SystemColors.ActiveCaption
Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
Me.cmdOk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdOk.Location = New System.Drawing.Point(332, 362)
Me.cmdOk.Name = "cmdOk"
Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdOk.Size = New System.Drawing.Size(81, 25)
Me.cmdOk.TabIndex = 0
Me.cmdOk.Text = "OK"
Me.cmdOk.UseVisualStyleBackColor = False
Me.Frame0.BackColor = System.Drawing.SystemColors.Control
Me.Frame0.Controls.Add(Me.lblCurrentCellName)
Me.Frame0.Controls.Add(Me.lblCurrentDevice)
Me.Frame0.Controls.Add(Me.lblCurrentLogicName)
Me.Frame0.Controls.Add(Me.lbldlgLogicChart)
Me.Frame0.Controls.Add(Me.lbldlgCellName)
Me.Frame0.Controls.Add(Me.lbldlgDeviceName)
Me.Frame0.Location = New System.Drawing.Point(24, 13)
Me.Frame0.Name = "Frame0"
Me.Frame0.Size = New System.Drawing.Size(857, 35)
Me.Frame0.TabIndex = 23
Me.Frame0.TabStop = False
Me.Frame0.Text = "Details"
Me.lblCurrentCellName.AutoSize = True
Me.lblCurrentCellName.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
Me.lblCurrentCellName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lblCurrentCellName.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblCurrentCellName.Location = New System.Drawing.Point(455, 14)
Me.lblCurrentCellName.Name = "lblCurrentCellName"
Me.lblCurrentCellName.Size = New System.Drawing.Size(25, 18)
Me.lblCurrentCellName.TabIndex = 24
Me.lblCurrentCellName.Text = "***"
Me.lblCurrentDevice.AutoSize = True
Me.lblCurrentDevice.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
Me.lblCurrentDevice.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lblCurrentDevice.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblCurrentDevice.Location = New System.Drawing.Point(292, 14)
Me.lblCurrentDevice.Name = "lblCurrentDevice"
Me.lblCurrentDevice.Size = New System.Drawing.Size(25, 18)
Me.lblCurrentDevice.TabIndex = 23
Me.lblCurrentDevice.Text = "***"
Me.lblCurrentLogicName.AutoSize = True
Me.lblCurrentLogicName.BackColor = System.Drawing.Color.FromArgb(192, 255, 192)
Me.lblCurrentLogicName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
Me.lblCurrentLogicName.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblCurrentLogicName.Location = New System.Drawing.Point(108, 12)
Me.lblCurrentLogicName.Name = "lblCurrentLogicName"
Me.lblCurrentLogicName.Size = New System.Drawing.Size(25, 18)
Me.lblCurrentLogicName.TabIndex = 22
Me.lblCurrentLogicName.Text = "***"
Me.lbldlgLogicChart.AutoSize = True
Me.lbldlgLogicChart.Location = New System.Drawing.Point(5, 14)
Me.lbldlgLogicChart.Name = "lbldlgLogicChart"
Me.lbldlgLogicChart.Size = New System.Drawing.Size(121, 16)
Me.lbldlgLogicChart.TabIndex = 19
Me.lbldlgLogicChart.Text = "Logic Chart Name"
Me.lbldlgCellName.AutoSize = True
Me.lbldlgCellName.Location = New System.Drawing.Point(398, 14)
Me.lbldlgCellName.Name = "lbldlgCellName"
Me.lbldlgCellName.Size = New System.Drawing.Size(72, 16)
Me.lbldlgCellName.TabIndex = 21
Me.lbldlgCellName.Text = "Cell Name"
Me.lbldlgDeviceName.AutoSize = True
Me.lbldlgDeviceName.Location = New System.Drawing.Point(219, 14)
Me.lbldlgDeviceName.Name = "lbldlgDeviceName"
Me.lbldlgDeviceName.Size = New System.Drawing.Size(91, 16)
Me.lbldlgDeviceName.TabIndex = 20
Me.lbldlgDeviceName.Text = "Device Name"
Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(895, 401)
Me.Controls.Add(Me.Frame0)
Me.Controls.Add(Me.Frame3)
Me.Controls.Add(Me.Frame1)
Me.Controls.Add(Me.Frame2)
Me.Controls.Add(Me.Frame4)
Me.Controls.Add(Me.Frame5)
Me.Controls.Add(Me.cmdCancel)
Me.Controls.Add(Me.cmdOk)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.Location = New System.Drawing.Point(70, 250)
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "dlgWriteToDeviceCell"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.ShowInTaskbar = False
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "Write to Device Editor"
Me.Frame3.ResumeLayout(False)
Me.Frame3.PerformLayout()
Me.Frame1.ResumeLayout(False)
Me.Frame1.PerformLayout()
Me.Frame2.ResumeLayout(False)
Me.Frame2.PerformLayout()
Me.Frame4.ResumeLayout(False)
Me.Frame5.ResumeLayout(False)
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
