<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgWriteToOPCCell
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
	Public WithEvents txtSuffixConstant As System.Windows.Forms.TextBox
	Public WithEvents cboSuffixVariable As System.Windows.Forms.ComboBox
	Public WithEvents optSuffixTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optSuffixTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Frame3 As System.Windows.Forms.GroupBox
	Public WithEvents cboServers As System.Windows.Forms.ComboBox
	Public WithEvents txtServerDesc As System.Windows.Forms.TextBox
	Public WithEvents txtItemAddress As System.Windows.Forms.TextBox
	Public WithEvents lblServerDesc As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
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
		Me.Frame3 = New System.Windows.Forms.GroupBox
		Me.txtSuffixConstant = New System.Windows.Forms.TextBox
		Me.cboSuffixVariable = New System.Windows.Forms.ComboBox
		Me.optSuffixTypeConstant = New System.Windows.Forms.RadioButton
		Me.optSuffixTypeVariable = New System.Windows.Forms.RadioButton
		Me.Label5 = New System.Windows.Forms.Label
		Me.Frame4 = New System.Windows.Forms.GroupBox
		Me.cboServers = New System.Windows.Forms.ComboBox
		Me.txtServerDesc = New System.Windows.Forms.TextBox
		Me.txtItemAddress = New System.Windows.Forms.TextBox
		Me.lblServerDesc = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.cmdCancel = New System.Windows.Forms.Button
		Me.cmdOk = New System.Windows.Forms.Button
		Me.Frame1.SuspendLayout()
		Me.Frame2.SuspendLayout()
		Me.Frame3.SuspendLayout()
		Me.Frame4.SuspendLayout()
		Me.SuspendLayout()
		'
		'Frame1
		'
		Me.Frame1.BackColor = System.Drawing.SystemColors.Control
		Me.Frame1.Controls.Add(Me.txtPrefixConstant)
		Me.Frame1.Controls.Add(Me.cboPrefixVariable)
		Me.Frame1.Controls.Add(Me.optPrefixTypeConstant)
		Me.Frame1.Controls.Add(Me.optPrefixTypeVariable)
		Me.Frame1.Controls.Add(Me.Label7)
		Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.Location = New System.Drawing.Point(130, 63)
		Me.Frame1.Name = "Frame1"
		Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame1.Size = New System.Drawing.Size(646, 105)
		Me.Frame1.TabIndex = 22
		Me.Frame1.TabStop = False
		Me.Frame1.Text = "Prefix Info"
		'
		'txtPrefixConstant
		'
		Me.txtPrefixConstant.AcceptsReturn = True
		Me.txtPrefixConstant.BackColor = System.Drawing.SystemColors.Window
		Me.txtPrefixConstant.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPrefixConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPrefixConstant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPrefixConstant.Location = New System.Drawing.Point(168, 40)
		Me.txtPrefixConstant.MaxLength = 0
		Me.txtPrefixConstant.Name = "txtPrefixConstant"
		Me.txtPrefixConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPrefixConstant.Size = New System.Drawing.Size(401, 23)
		Me.txtPrefixConstant.TabIndex = 26
		'
		'cboPrefixVariable
		'
		Me.cboPrefixVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboPrefixVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboPrefixVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboPrefixVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboPrefixVariable.Location = New System.Drawing.Point(168, 64)
		Me.cboPrefixVariable.Name = "cboPrefixVariable"
		Me.cboPrefixVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboPrefixVariable.Size = New System.Drawing.Size(401, 24)
		Me.cboPrefixVariable.TabIndex = 25
		'
		'optPrefixTypeConstant
		'
		Me.optPrefixTypeConstant.BackColor = System.Drawing.SystemColors.Control
		Me.optPrefixTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPrefixTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPrefixTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPrefixTypeConstant.Location = New System.Drawing.Point(16, 40)
		Me.optPrefixTypeConstant.Name = "optPrefixTypeConstant"
		Me.optPrefixTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPrefixTypeConstant.Size = New System.Drawing.Size(89, 19)
		Me.optPrefixTypeConstant.TabIndex = 24
		Me.optPrefixTypeConstant.TabStop = True
		Me.optPrefixTypeConstant.Text = "Constant"
		Me.optPrefixTypeConstant.UseVisualStyleBackColor = False
		'
		'optPrefixTypeVariable
		'
		Me.optPrefixTypeVariable.BackColor = System.Drawing.SystemColors.Control
		Me.optPrefixTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.optPrefixTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optPrefixTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPrefixTypeVariable.Location = New System.Drawing.Point(16, 64)
		Me.optPrefixTypeVariable.Name = "optPrefixTypeVariable"
		Me.optPrefixTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optPrefixTypeVariable.Size = New System.Drawing.Size(96, 17)
		Me.optPrefixTypeVariable.TabIndex = 23
		Me.optPrefixTypeVariable.TabStop = True
		Me.optPrefixTypeVariable.Text = "Variable"
		Me.optPrefixTypeVariable.UseVisualStyleBackColor = False
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(16, 16)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(65, 17)
		Me.Label7.TabIndex = 27
		Me.Label7.Text = "Source Type"
		'
		'Frame2
		'
		Me.Frame2.BackColor = System.Drawing.SystemColors.Control
		Me.Frame2.Controls.Add(Me.cboSourceVariable)
		Me.Frame2.Controls.Add(Me.txtSourceConstant)
		Me.Frame2.Controls.Add(Me.optSourceTypeConstant)
		Me.Frame2.Controls.Add(Me.optSourceTypeDevice)
		Me.Frame2.Controls.Add(Me.optSourceTypeVariable)
		Me.Frame2.Controls.Add(Me.Label1)
		Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.Location = New System.Drawing.Point(130, 173)
		Me.Frame2.Name = "Frame2"
		Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame2.Size = New System.Drawing.Size(646, 113)
		Me.Frame2.TabIndex = 15
		Me.Frame2.TabStop = False
		Me.Frame2.Text = "Source Info"
		'
		'cboSourceVariable
		'
		Me.cboSourceVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboSourceVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboSourceVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSourceVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSourceVariable.Location = New System.Drawing.Point(168, 64)
		Me.cboSourceVariable.Name = "cboSourceVariable"
		Me.cboSourceVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSourceVariable.Size = New System.Drawing.Size(401, 24)
		Me.cboSourceVariable.TabIndex = 20
		'
		'txtSourceConstant
		'
		Me.txtSourceConstant.AcceptsReturn = True
		Me.txtSourceConstant.BackColor = System.Drawing.SystemColors.Window
		Me.txtSourceConstant.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSourceConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSourceConstant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSourceConstant.Location = New System.Drawing.Point(168, 40)
		Me.txtSourceConstant.MaxLength = 0
		Me.txtSourceConstant.Name = "txtSourceConstant"
		Me.txtSourceConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSourceConstant.Size = New System.Drawing.Size(401, 23)
		Me.txtSourceConstant.TabIndex = 19
		'
		'optSourceTypeConstant
		'
		Me.optSourceTypeConstant.BackColor = System.Drawing.SystemColors.Control
		Me.optSourceTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSourceTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSourceTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSourceTypeConstant.Location = New System.Drawing.Point(16, 40)
		Me.optSourceTypeConstant.Name = "optSourceTypeConstant"
		Me.optSourceTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSourceTypeConstant.Size = New System.Drawing.Size(89, 17)
		Me.optSourceTypeConstant.TabIndex = 18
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
		Me.optSourceTypeDevice.Location = New System.Drawing.Point(16, 88)
		Me.optSourceTypeDevice.Name = "optSourceTypeDevice"
		Me.optSourceTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSourceTypeDevice.Size = New System.Drawing.Size(89, 17)
		Me.optSourceTypeDevice.TabIndex = 17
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
		Me.optSourceTypeVariable.Location = New System.Drawing.Point(16, 64)
		Me.optSourceTypeVariable.Name = "optSourceTypeVariable"
		Me.optSourceTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSourceTypeVariable.Size = New System.Drawing.Size(89, 17)
		Me.optSourceTypeVariable.TabIndex = 16
		Me.optSourceTypeVariable.TabStop = True
		Me.optSourceTypeVariable.Text = "Variable"
		Me.optSourceTypeVariable.UseVisualStyleBackColor = False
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
		Me.Label1.TabIndex = 21
		Me.Label1.Text = "Source Type"
		'
		'Frame3
		'
		Me.Frame3.BackColor = System.Drawing.SystemColors.Control
		Me.Frame3.Controls.Add(Me.txtSuffixConstant)
		Me.Frame3.Controls.Add(Me.cboSuffixVariable)
		Me.Frame3.Controls.Add(Me.optSuffixTypeConstant)
		Me.Frame3.Controls.Add(Me.optSuffixTypeVariable)
		Me.Frame3.Controls.Add(Me.Label5)
		Me.Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.Location = New System.Drawing.Point(130, 295)
		Me.Frame3.Name = "Frame3"
		Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame3.Size = New System.Drawing.Size(646, 113)
		Me.Frame3.TabIndex = 9
		Me.Frame3.TabStop = False
		Me.Frame3.Text = "Suffix Info"
		'
		'txtSuffixConstant
		'
		Me.txtSuffixConstant.AcceptsReturn = True
		Me.txtSuffixConstant.BackColor = System.Drawing.SystemColors.Window
		Me.txtSuffixConstant.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSuffixConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSuffixConstant.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSuffixConstant.Location = New System.Drawing.Point(176, 40)
		Me.txtSuffixConstant.MaxLength = 0
		Me.txtSuffixConstant.Name = "txtSuffixConstant"
		Me.txtSuffixConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSuffixConstant.Size = New System.Drawing.Size(393, 23)
		Me.txtSuffixConstant.TabIndex = 13
		'
		'cboSuffixVariable
		'
		Me.cboSuffixVariable.BackColor = System.Drawing.SystemColors.Window
		Me.cboSuffixVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboSuffixVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSuffixVariable.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSuffixVariable.Location = New System.Drawing.Point(176, 64)
		Me.cboSuffixVariable.Name = "cboSuffixVariable"
		Me.cboSuffixVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSuffixVariable.Size = New System.Drawing.Size(393, 24)
		Me.cboSuffixVariable.TabIndex = 12
		'
		'optSuffixTypeConstant
		'
		Me.optSuffixTypeConstant.BackColor = System.Drawing.SystemColors.Control
		Me.optSuffixTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSuffixTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSuffixTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSuffixTypeConstant.Location = New System.Drawing.Point(16, 40)
		Me.optSuffixTypeConstant.Name = "optSuffixTypeConstant"
		Me.optSuffixTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSuffixTypeConstant.Size = New System.Drawing.Size(89, 17)
		Me.optSuffixTypeConstant.TabIndex = 11
		Me.optSuffixTypeConstant.TabStop = True
		Me.optSuffixTypeConstant.Text = "Constant"
		Me.optSuffixTypeConstant.UseVisualStyleBackColor = False
		'
		'optSuffixTypeVariable
		'
		Me.optSuffixTypeVariable.BackColor = System.Drawing.SystemColors.Control
		Me.optSuffixTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSuffixTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSuffixTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSuffixTypeVariable.Location = New System.Drawing.Point(16, 64)
		Me.optSuffixTypeVariable.Name = "optSuffixTypeVariable"
		Me.optSuffixTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSuffixTypeVariable.Size = New System.Drawing.Size(81, 17)
		Me.optSuffixTypeVariable.TabIndex = 10
		Me.optSuffixTypeVariable.TabStop = True
		Me.optSuffixTypeVariable.Text = "Variable"
		Me.optSuffixTypeVariable.UseVisualStyleBackColor = False
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(24, 16)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(113, 17)
		Me.Label5.TabIndex = 14
		Me.Label5.Text = "Source Type"
		'
		'Frame4
		'
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.cboServers)
		Me.Frame4.Controls.Add(Me.txtServerDesc)
		Me.Frame4.Controls.Add(Me.txtItemAddress)
		Me.Frame4.Controls.Add(Me.lblServerDesc)
		Me.Frame4.Controls.Add(Me.Label2)
		Me.Frame4.Controls.Add(Me.Label3)
		Me.Frame4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(130, 417)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(646, 121)
		Me.Frame4.TabIndex = 2
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "OPC"
		'
		'cboServers
		'
		Me.cboServers.BackColor = System.Drawing.SystemColors.Window
		Me.cboServers.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboServers.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboServers.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboServers.Location = New System.Drawing.Point(178, 24)
		Me.cboServers.Name = "cboServers"
		Me.cboServers.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboServers.Size = New System.Drawing.Size(391, 24)
		Me.cboServers.TabIndex = 5
		'
		'txtServerDesc
		'
		Me.txtServerDesc.AcceptsReturn = True
		Me.txtServerDesc.BackColor = System.Drawing.SystemColors.Window
		Me.txtServerDesc.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtServerDesc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtServerDesc.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtServerDesc.Location = New System.Drawing.Point(178, 56)
		Me.txtServerDesc.MaxLength = 0
		Me.txtServerDesc.Name = "txtServerDesc"
		Me.txtServerDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtServerDesc.Size = New System.Drawing.Size(391, 23)
		Me.txtServerDesc.TabIndex = 4
		'
		'txtItemAddress
		'
		Me.txtItemAddress.AcceptsReturn = True
		Me.txtItemAddress.BackColor = System.Drawing.SystemColors.Window
		Me.txtItemAddress.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtItemAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtItemAddress.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtItemAddress.Location = New System.Drawing.Point(178, 88)
		Me.txtItemAddress.MaxLength = 0
		Me.txtItemAddress.Name = "txtItemAddress"
		Me.txtItemAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtItemAddress.Size = New System.Drawing.Size(391, 23)
		Me.txtItemAddress.TabIndex = 3
		'
		'lblServerDesc
		'
		Me.lblServerDesc.BackColor = System.Drawing.SystemColors.Control
		Me.lblServerDesc.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblServerDesc.Font = New System.Drawing.Font("Arial", 8.0!)
		Me.lblServerDesc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblServerDesc.Location = New System.Drawing.Point(8, 56)
		Me.lblServerDesc.Name = "lblServerDesc"
		Me.lblServerDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblServerDesc.Size = New System.Drawing.Size(129, 17)
		Me.lblServerDesc.TabIndex = 8
		Me.lblServerDesc.Text = "Server Description"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!)
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 88)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(129, 17)
		Me.Label2.TabIndex = 7
		Me.Label2.Text = " OPC Item  Address"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!)
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(8, 24)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(193, 17)
		Me.Label3.TabIndex = 6
		Me.Label3.Text = "Selected OPC Server"
		'
		'cmdCancel
		'
		Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancel.Location = New System.Drawing.Point(506, 557)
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
		Me.cmdOk.Location = New System.Drawing.Point(331, 557)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOk.Size = New System.Drawing.Size(81, 25)
		Me.cmdOk.TabIndex = 0
		Me.cmdOk.Text = "OK"
		Me.cmdOk.UseVisualStyleBackColor = False
		'
		'dlgWriteToOPCCell
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(904, 623)
		Me.Controls.Add(Me.Frame1)
		Me.Controls.Add(Me.Frame2)
		Me.Controls.Add(Me.Frame3)
		Me.Controls.Add(Me.Frame4)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.cmdOk)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(184, 250)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "dlgWriteToOPCCell"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Write to OPC Editor"
		Me.Frame1.ResumeLayout(False)
		Me.Frame1.PerformLayout()
		Me.Frame2.ResumeLayout(False)
		Me.Frame2.PerformLayout()
		Me.Frame3.ResumeLayout(False)
		Me.Frame3.PerformLayout()
		Me.Frame4.ResumeLayout(False)
		Me.Frame4.PerformLayout()
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
