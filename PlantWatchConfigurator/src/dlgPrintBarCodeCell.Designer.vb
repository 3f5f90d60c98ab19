<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgPrintBarCodeCell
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
	Public WithEvents tmrHousekeeping As System.Windows.Forms.Timer
	Public WithEvents cmdSaveFieldData As System.Windows.Forms.Button
	Public WithEvents txtYPosition As System.Windows.Forms.TextBox
	Public WithEvents txtXPosition As System.Windows.Forms.TextBox
	Public WithEvents cboFieldType As System.Windows.Forms.ComboBox
	Public WithEvents txtName As System.Windows.Forms.TextBox
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents frmCommonDetails As System.Windows.Forms.GroupBox
	Public WithEvents txtTextWidth As System.Windows.Forms.TextBox
	Public WithEvents txtTextHeight As System.Windows.Forms.TextBox
	Public WithEvents cboTextOrientation As System.Windows.Forms.ComboBox
	Public WithEvents cboTextFont As System.Windows.Forms.ComboBox
	Public WithEvents Label30 As System.Windows.Forms.Label
	Public WithEvents Label29 As System.Windows.Forms.Label
	Public WithEvents Label28 As System.Windows.Forms.Label
	Public WithEvents Label27 As System.Windows.Forms.Label
	Public WithEvents frameText As System.Windows.Forms.GroupBox
	Public WithEvents cboC39PrintTextAbove As System.Windows.Forms.ComboBox
	Public WithEvents cboC39PrintText As System.Windows.Forms.ComboBox
	Public WithEvents txtC39Height As System.Windows.Forms.TextBox
	Public WithEvents cboC39Checkdigit As System.Windows.Forms.ComboBox
	Public WithEvents cboC39Orientation As System.Windows.Forms.ComboBox
	Public WithEvents Label26 As System.Windows.Forms.Label
	Public WithEvents Label25 As System.Windows.Forms.Label
	Public WithEvents Label24 As System.Windows.Forms.Label
	Public WithEvents Label23 As System.Windows.Forms.Label
	Public WithEvents Label22 As System.Windows.Forms.Label
	Public WithEvents frameC39 As System.Windows.Forms.GroupBox
	Public WithEvents cboDMXCharSet As System.Windows.Forms.ComboBox
	Public WithEvents cboDMXECC As System.Windows.Forms.ComboBox
	Public WithEvents cboDMXOrientation As System.Windows.Forms.ComboBox
	Public WithEvents cboDMXAspectRatio As System.Windows.Forms.ComboBox
	Public WithEvents txtDMXNonPrintableFlag As System.Windows.Forms.TextBox
	Public WithEvents txtDMXRows As System.Windows.Forms.TextBox
	Public WithEvents txtDMXColumns As System.Windows.Forms.TextBox
	Public WithEvents txtDMXCellHeight As System.Windows.Forms.TextBox
	Public WithEvents Label21 As System.Windows.Forms.Label
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Label19 As System.Windows.Forms.Label
	Public WithEvents Label18 As System.Windows.Forms.Label
	Public WithEvents Label17 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label14 As System.Windows.Forms.Label
	Public WithEvents frameDMX As System.Windows.Forms.GroupBox
	Public WithEvents cboBoxLineColor As System.Windows.Forms.ComboBox
	Public WithEvents cboBoxCornerRounding As System.Windows.Forms.ComboBox
	Public WithEvents txtBoxLineThickness As System.Windows.Forms.TextBox
	Public WithEvents txtBoxHeight As System.Windows.Forms.TextBox
	Public WithEvents txtBoxWidth As System.Windows.Forms.TextBox
	Public WithEvents Label13 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label11 As System.Windows.Forms.Label
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents frameBox As System.Windows.Forms.GroupBox
	Public WithEvents cboNumberOfFields As System.Windows.Forms.ComboBox
	Public WithEvents cboPrinter As System.Windows.Forms.ComboBox
	Public WithEvents cmdOk As System.Windows.Forms.Button
	Public WithEvents cmdCancell As System.Windows.Forms.Button
	Public WithEvents optSourceTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optSourceTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optSourceTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents txtSource As System.Windows.Forms.TextBox
	Public WithEvents cboSource As System.Windows.Forms.ComboBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents frameSourceData As System.Windows.Forms.GroupBox
	Public WithEvents cmdPageDown As System.Windows.Forms.Button
	Public WithEvents cmdPageUp As System.Windows.Forms.Button
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents lblCurrentFieldIndex As System.Windows.Forms.Label
	Public WithEvents Label4 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.tmrHousekeeping = New System.Windows.Forms.Timer(components)
		Me.cmdSaveFieldData = New System.Windows.Forms.Button
		Me.frmCommonDetails = New System.Windows.Forms.GroupBox
		Me.txtYPosition = New System.Windows.Forms.TextBox
		Me.txtXPosition = New System.Windows.Forms.TextBox
		Me.cboFieldType = New System.Windows.Forms.ComboBox
		Me.txtName = New System.Windows.Forms.TextBox
		Me.Label8 = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label5 = New System.Windows.Forms.Label
		Me.frameText = New System.Windows.Forms.GroupBox
		Me.txtTextWidth = New System.Windows.Forms.TextBox
		Me.txtTextHeight = New System.Windows.Forms.TextBox
		Me.cboTextOrientation = New System.Windows.Forms.ComboBox
		Me.cboTextFont = New System.Windows.Forms.ComboBox
		Me.Label30 = New System.Windows.Forms.Label
		Me.Label29 = New System.Windows.Forms.Label
		Me.Label28 = New System.Windows.Forms.Label
		Me.Label27 = New System.Windows.Forms.Label
		Me.frameC39 = New System.Windows.Forms.GroupBox
		Me.cboC39PrintTextAbove = New System.Windows.Forms.ComboBox
		Me.cboC39PrintText = New System.Windows.Forms.ComboBox
		Me.txtC39Height = New System.Windows.Forms.TextBox
		Me.cboC39Checkdigit = New System.Windows.Forms.ComboBox
		Me.cboC39Orientation = New System.Windows.Forms.ComboBox
		Me.Label26 = New System.Windows.Forms.Label
		Me.Label25 = New System.Windows.Forms.Label
		Me.Label24 = New System.Windows.Forms.Label
		Me.Label23 = New System.Windows.Forms.Label
		Me.Label22 = New System.Windows.Forms.Label
		Me.frameDMX = New System.Windows.Forms.GroupBox
		Me.cboDMXCharSet = New System.Windows.Forms.ComboBox
		Me.cboDMXECC = New System.Windows.Forms.ComboBox
		Me.cboDMXOrientation = New System.Windows.Forms.ComboBox
		Me.cboDMXAspectRatio = New System.Windows.Forms.ComboBox
		Me.txtDMXNonPrintableFlag = New System.Windows.Forms.TextBox
		Me.txtDMXRows = New System.Windows.Forms.TextBox
		Me.txtDMXColumns = New System.Windows.Forms.TextBox
		Me.txtDMXCellHeight = New System.Windows.Forms.TextBox
		Me.Label21 = New System.Windows.Forms.Label
		Me.Label20 = New System.Windows.Forms.Label
		Me.Label19 = New System.Windows.Forms.Label
		Me.Label18 = New System.Windows.Forms.Label
		Me.Label17 = New System.Windows.Forms.Label
		Me.Label16 = New System.Windows.Forms.Label
		Me.Label15 = New System.Windows.Forms.Label
		Me.Label14 = New System.Windows.Forms.Label
		Me.frameBox = New System.Windows.Forms.GroupBox
		Me.cboBoxLineColor = New System.Windows.Forms.ComboBox
		Me.cboBoxCornerRounding = New System.Windows.Forms.ComboBox
		Me.txtBoxLineThickness = New System.Windows.Forms.TextBox
		Me.txtBoxHeight = New System.Windows.Forms.TextBox
		Me.txtBoxWidth = New System.Windows.Forms.TextBox
		Me.Label13 = New System.Windows.Forms.Label
		Me.Label12 = New System.Windows.Forms.Label
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label9 = New System.Windows.Forms.Label
		Me.cboNumberOfFields = New System.Windows.Forms.ComboBox
		Me.cboPrinter = New System.Windows.Forms.ComboBox
		Me.cmdOk = New System.Windows.Forms.Button
		Me.cmdCancell = New System.Windows.Forms.Button
		Me.frameSourceData = New System.Windows.Forms.GroupBox
		Me.optSourceTypeConstant = New System.Windows.Forms.RadioButton
		Me.optSourceTypeDevice = New System.Windows.Forms.RadioButton
		Me.optSourceTypeVariable = New System.Windows.Forms.RadioButton
		Me.txtSource = New System.Windows.Forms.TextBox
		Me.cboSource = New System.Windows.Forms.ComboBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.cmdPageDown = New System.Windows.Forms.Button
		Me.cmdPageUp = New System.Windows.Forms.Button
		Me.Label6 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.lblCurrentFieldIndex = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.frmCommonDetails.SuspendLayout()
		Me.frameText.SuspendLayout()
		Me.frameC39.SuspendLayout()
		Me.frameDMX.SuspendLayout()
		Me.frameBox.SuspendLayout()
		Me.frameSourceData.SuspendLayout()
		Me.SuspendLayout()
		Me.tmrHousekeeping.Enabled = True
		Me.tmrHousekeeping.Interval = 300
		Me.cmdSaveFieldData.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdSaveFieldData.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSaveFieldData.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdSaveFieldData.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSaveFieldData.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSaveFieldData.Location = New System.Drawing.Point(184, 563)
		Me.cmdSaveFieldData.Name = "cmdSaveFieldData"
		Me.cmdSaveFieldData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSaveFieldData.Size = New System.Drawing.Size(121, 25)
		Me.cmdSaveFieldData.TabIndex = 74
		Me.cmdSaveFieldData.Text = "Save Field Data"
		Me.cmdSaveFieldData.UseVisualStyleBackColor = False
		Me.frmCommonDetails.BackColor = System.Drawing.SystemColors.Control
		Me.frmCommonDetails.Controls.Add(Me.txtYPosition)
		Me.frmCommonDetails.Controls.Add(Me.txtXPosition)
		Me.frmCommonDetails.Controls.Add(Me.cboFieldType)
		Me.frmCommonDetails.Controls.Add(Me.txtName)
		Me.frmCommonDetails.Controls.Add(Me.Label8)
		Me.frmCommonDetails.Controls.Add(Me.Label7)
		Me.frmCommonDetails.Controls.Add(Me.Label2)
		Me.frmCommonDetails.Controls.Add(Me.Label5)
		Me.frmCommonDetails.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmCommonDetails.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmCommonDetails.Location = New System.Drawing.Point(31, 72)
		Me.frmCommonDetails.Name = "frmCommonDetails"
		Me.frmCommonDetails.Padding = New System.Windows.Forms.Padding(0)
		Me.frmCommonDetails.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmCommonDetails.Size = New System.Drawing.Size(713, 105)
		Me.frmCommonDetails.TabIndex = 65
		Me.frmCommonDetails.TabStop = False
		Me.frmCommonDetails.Text = "Details common to all field types"
		Me.txtYPosition.AcceptsReturn = True
		Me.txtYPosition.BackColor = System.Drawing.SystemColors.Window
		Me.txtYPosition.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtYPosition.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtYPosition.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtYPosition.Location = New System.Drawing.Point(350, 56)
		Me.txtYPosition.MaxLength = 0
		Me.txtYPosition.Name = "txtYPosition"
		Me.txtYPosition.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtYPosition.Size = New System.Drawing.Size(129, 23)
		Me.txtYPosition.TabIndex = 73
		Me.txtXPosition.AcceptsReturn = True
		Me.txtXPosition.BackColor = System.Drawing.SystemColors.Window
		Me.txtXPosition.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtXPosition.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtXPosition.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtXPosition.Location = New System.Drawing.Point(96, 56)
		Me.txtXPosition.MaxLength = 0
		Me.txtXPosition.Name = "txtXPosition"
		Me.txtXPosition.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtXPosition.Size = New System.Drawing.Size(97, 23)
		Me.txtXPosition.TabIndex = 72
		Me.cboFieldType.BackColor = System.Drawing.SystemColors.Window
		Me.cboFieldType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboFieldType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboFieldType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboFieldType.Location = New System.Drawing.Point(349, 24)
		Me.cboFieldType.Name = "cboFieldType"
		Me.cboFieldType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboFieldType.Size = New System.Drawing.Size(129, 24)
		Me.cboFieldType.TabIndex = 67
		Me.txtName.AcceptsReturn = True
		Me.txtName.BackColor = System.Drawing.SystemColors.Window
		Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtName.Location = New System.Drawing.Point(96, 24)
		Me.txtName.MaxLength = 0
		Me.txtName.Name = "txtName"
		Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtName.Size = New System.Drawing.Size(97, 23)
		Me.txtName.TabIndex = 66
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(232, 56)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(94, 17)
		Me.Label8.TabIndex = 71
		Me.Label8.Text = "Y Position"
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(8, 56)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(77, 17)
		Me.Label7.TabIndex = 70
		Me.Label7.Text = "X Position"
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(232, 32)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(94, 17)
		Me.Label2.TabIndex = 69
		Me.Label2.Text = "Field Type "
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(10, 32)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(111, 17)
		Me.Label5.TabIndex = 68
		Me.Label5.Text = "Name"
		Me.frameText.BackColor = System.Drawing.SystemColors.Control
		Me.frameText.Controls.Add(Me.txtTextWidth)
		Me.frameText.Controls.Add(Me.txtTextHeight)
		Me.frameText.Controls.Add(Me.cboTextOrientation)
		Me.frameText.Controls.Add(Me.cboTextFont)
		Me.frameText.Controls.Add(Me.Label30)
		Me.frameText.Controls.Add(Me.Label29)
		Me.frameText.Controls.Add(Me.Label28)
		Me.frameText.Controls.Add(Me.Label27)
		Me.frameText.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameText.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameText.Location = New System.Drawing.Point(407, 184)
		Me.frameText.Name = "frameText"
		Me.frameText.Padding = New System.Windows.Forms.Padding(0)
		Me.frameText.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameText.Size = New System.Drawing.Size(345, 121)
		Me.frameText.TabIndex = 56
		Me.frameText.TabStop = False
		Me.frameText.Text = "Text Details"
		Me.txtTextWidth.AcceptsReturn = True
		Me.txtTextWidth.BackColor = System.Drawing.SystemColors.Window
		Me.txtTextWidth.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTextWidth.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTextWidth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTextWidth.Location = New System.Drawing.Point(160, 88)
		Me.txtTextWidth.MaxLength = 0
		Me.txtTextWidth.Name = "txtTextWidth"
		Me.txtTextWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTextWidth.Size = New System.Drawing.Size(57, 23)
		Me.txtTextWidth.TabIndex = 64
		Me.txtTextHeight.AcceptsReturn = True
		Me.txtTextHeight.BackColor = System.Drawing.SystemColors.Window
		Me.txtTextHeight.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtTextHeight.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtTextHeight.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTextHeight.Location = New System.Drawing.Point(160, 64)
		Me.txtTextHeight.MaxLength = 0
		Me.txtTextHeight.Name = "txtTextHeight"
		Me.txtTextHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtTextHeight.Size = New System.Drawing.Size(57, 23)
		Me.txtTextHeight.TabIndex = 63
		Me.cboTextOrientation.BackColor = System.Drawing.SystemColors.Window
		Me.cboTextOrientation.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboTextOrientation.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboTextOrientation.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboTextOrientation.Location = New System.Drawing.Point(160, 40)
		Me.cboTextOrientation.Name = "cboTextOrientation"
		Me.cboTextOrientation.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboTextOrientation.Size = New System.Drawing.Size(81, 24)
		Me.cboTextOrientation.TabIndex = 62
		Me.cboTextFont.BackColor = System.Drawing.SystemColors.Window
		Me.cboTextFont.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboTextFont.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboTextFont.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboTextFont.Location = New System.Drawing.Point(160, 16)
		Me.cboTextFont.Name = "cboTextFont"
		Me.cboTextFont.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboTextFont.Size = New System.Drawing.Size(81, 24)
		Me.cboTextFont.TabIndex = 61
		Me.Label30.BackColor = System.Drawing.SystemColors.Control
		Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label30.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label30.Location = New System.Drawing.Point(16, 96)
		Me.Label30.Name = "Label30"
		Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label30.Size = New System.Drawing.Size(65, 17)
		Me.Label30.TabIndex = 60
		Me.Label30.Text = "Width"
		Me.Label29.BackColor = System.Drawing.SystemColors.Control
		Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label29.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29.Location = New System.Drawing.Point(16, 72)
		Me.Label29.Name = "Label29"
		Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label29.Size = New System.Drawing.Size(81, 17)
		Me.Label29.TabIndex = 59
		Me.Label29.Text = "Height"
		Me.Label28.BackColor = System.Drawing.SystemColors.Control
		Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label28.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label28.Location = New System.Drawing.Point(16, 48)
		Me.Label28.Name = "Label28"
		Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label28.Size = New System.Drawing.Size(65, 17)
		Me.Label28.TabIndex = 58
		Me.Label28.Text = "Orientation"
		Me.Label27.BackColor = System.Drawing.SystemColors.Control
		Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label27.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label27.Location = New System.Drawing.Point(16, 24)
		Me.Label27.Name = "Label27"
		Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label27.Size = New System.Drawing.Size(65, 17)
		Me.Label27.TabIndex = 57
		Me.Label27.Text = "Font"
		Me.frameC39.BackColor = System.Drawing.SystemColors.Control
		Me.frameC39.Controls.Add(Me.cboC39PrintTextAbove)
		Me.frameC39.Controls.Add(Me.cboC39PrintText)
		Me.frameC39.Controls.Add(Me.txtC39Height)
		Me.frameC39.Controls.Add(Me.cboC39Checkdigit)
		Me.frameC39.Controls.Add(Me.cboC39Orientation)
		Me.frameC39.Controls.Add(Me.Label26)
		Me.frameC39.Controls.Add(Me.Label25)
		Me.frameC39.Controls.Add(Me.Label24)
		Me.frameC39.Controls.Add(Me.Label23)
		Me.frameC39.Controls.Add(Me.Label22)
		Me.frameC39.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameC39.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameC39.Location = New System.Drawing.Point(448, 328)
		Me.frameC39.Name = "frameC39"
		Me.frameC39.Padding = New System.Windows.Forms.Padding(0)
		Me.frameC39.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameC39.Size = New System.Drawing.Size(345, 153)
		Me.frameC39.TabIndex = 45
		Me.frameC39.TabStop = False
		Me.frameC39.Text = "Code 39 Details"
		Me.cboC39PrintTextAbove.BackColor = System.Drawing.SystemColors.Window
		Me.cboC39PrintTextAbove.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboC39PrintTextAbove.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboC39PrintTextAbove.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboC39PrintTextAbove.Location = New System.Drawing.Point(160, 120)
		Me.cboC39PrintTextAbove.Name = "cboC39PrintTextAbove"
		Me.cboC39PrintTextAbove.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboC39PrintTextAbove.Size = New System.Drawing.Size(81, 24)
		Me.cboC39PrintTextAbove.TabIndex = 55
		Me.cboC39PrintText.BackColor = System.Drawing.SystemColors.Window
		Me.cboC39PrintText.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboC39PrintText.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboC39PrintText.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboC39PrintText.Location = New System.Drawing.Point(160, 96)
		Me.cboC39PrintText.Name = "cboC39PrintText"
		Me.cboC39PrintText.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboC39PrintText.Size = New System.Drawing.Size(81, 24)
		Me.cboC39PrintText.TabIndex = 53
		Me.txtC39Height.AcceptsReturn = True
		Me.txtC39Height.BackColor = System.Drawing.SystemColors.Window
		Me.txtC39Height.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtC39Height.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtC39Height.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtC39Height.Location = New System.Drawing.Point(160, 72)
		Me.txtC39Height.MaxLength = 0
		Me.txtC39Height.Name = "txtC39Height"
		Me.txtC39Height.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtC39Height.Size = New System.Drawing.Size(57, 23)
		Me.txtC39Height.TabIndex = 50
		Me.cboC39Checkdigit.BackColor = System.Drawing.SystemColors.Window
		Me.cboC39Checkdigit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboC39Checkdigit.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboC39Checkdigit.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboC39Checkdigit.Location = New System.Drawing.Point(160, 48)
		Me.cboC39Checkdigit.Name = "cboC39Checkdigit"
		Me.cboC39Checkdigit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboC39Checkdigit.Size = New System.Drawing.Size(81, 24)
		Me.cboC39Checkdigit.TabIndex = 49
		Me.cboC39Orientation.BackColor = System.Drawing.SystemColors.Window
		Me.cboC39Orientation.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboC39Orientation.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboC39Orientation.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboC39Orientation.Location = New System.Drawing.Point(160, 24)
		Me.cboC39Orientation.Name = "cboC39Orientation"
		Me.cboC39Orientation.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboC39Orientation.Size = New System.Drawing.Size(81, 24)
		Me.cboC39Orientation.TabIndex = 47
		Me.Label26.BackColor = System.Drawing.SystemColors.Control
		Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label26.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label26.Location = New System.Drawing.Point(32, 120)
		Me.Label26.Name = "Label26"
		Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label26.Size = New System.Drawing.Size(97, 17)
		Me.Label26.TabIndex = 54
		Me.Label26.Text = "Print Text Above"
		Me.Label25.BackColor = System.Drawing.SystemColors.Control
		Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label25.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label25.Location = New System.Drawing.Point(32, 96)
		Me.Label25.Name = "Label25"
		Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label25.Size = New System.Drawing.Size(65, 17)
		Me.Label25.TabIndex = 52
		Me.Label25.Text = "Print Text"
		Me.Label24.BackColor = System.Drawing.SystemColors.Control
		Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label24.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label24.Location = New System.Drawing.Point(32, 72)
		Me.Label24.Name = "Label24"
		Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label24.Size = New System.Drawing.Size(65, 17)
		Me.Label24.TabIndex = 51
		Me.Label24.Text = "Height"
		Me.Label23.BackColor = System.Drawing.SystemColors.Control
		Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label23.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label23.Location = New System.Drawing.Point(32, 48)
		Me.Label23.Name = "Label23"
		Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label23.Size = New System.Drawing.Size(65, 17)
		Me.Label23.TabIndex = 48
		Me.Label23.Text = "Check Digit"
		Me.Label22.BackColor = System.Drawing.SystemColors.Control
		Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label22.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label22.Location = New System.Drawing.Point(32, 24)
		Me.Label22.Name = "Label22"
		Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label22.Size = New System.Drawing.Size(65, 17)
		Me.Label22.TabIndex = 46
		Me.Label22.Text = "Orientation"
		Me.frameDMX.BackColor = System.Drawing.SystemColors.Control
		Me.frameDMX.Controls.Add(Me.cboDMXCharSet)
		Me.frameDMX.Controls.Add(Me.cboDMXECC)
		Me.frameDMX.Controls.Add(Me.cboDMXOrientation)
		Me.frameDMX.Controls.Add(Me.cboDMXAspectRatio)
		Me.frameDMX.Controls.Add(Me.txtDMXNonPrintableFlag)
		Me.frameDMX.Controls.Add(Me.txtDMXRows)
		Me.frameDMX.Controls.Add(Me.txtDMXColumns)
		Me.frameDMX.Controls.Add(Me.txtDMXCellHeight)
		Me.frameDMX.Controls.Add(Me.Label21)
		Me.frameDMX.Controls.Add(Me.Label20)
		Me.frameDMX.Controls.Add(Me.Label19)
		Me.frameDMX.Controls.Add(Me.Label18)
		Me.frameDMX.Controls.Add(Me.Label17)
		Me.frameDMX.Controls.Add(Me.Label16)
		Me.frameDMX.Controls.Add(Me.Label15)
		Me.frameDMX.Controls.Add(Me.Label14)
		Me.frameDMX.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameDMX.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameDMX.Location = New System.Drawing.Point(80, 324)
		Me.frameDMX.Name = "frameDMX"
		Me.frameDMX.Padding = New System.Windows.Forms.Padding(0)
		Me.frameDMX.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameDMX.Size = New System.Drawing.Size(345, 233)
		Me.frameDMX.TabIndex = 26
		Me.frameDMX.TabStop = False
		Me.frameDMX.Text = "Data Matrix Barcode Details"
		Me.cboDMXCharSet.BackColor = System.Drawing.SystemColors.Window
		Me.cboDMXCharSet.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboDMXCharSet.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDMXCharSet.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboDMXCharSet.Location = New System.Drawing.Point(160, 144)
		Me.cboDMXCharSet.Name = "cboDMXCharSet"
		Me.cboDMXCharSet.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboDMXCharSet.Size = New System.Drawing.Size(97, 24)
		Me.cboDMXCharSet.TabIndex = 44
		Me.cboDMXECC.BackColor = System.Drawing.SystemColors.Window
		Me.cboDMXECC.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboDMXECC.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDMXECC.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboDMXECC.Location = New System.Drawing.Point(160, 72)
		Me.cboDMXECC.Name = "cboDMXECC"
		Me.cboDMXECC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboDMXECC.Size = New System.Drawing.Size(81, 24)
		Me.cboDMXECC.TabIndex = 43
		Me.cboDMXOrientation.BackColor = System.Drawing.SystemColors.Window
		Me.cboDMXOrientation.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboDMXOrientation.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDMXOrientation.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboDMXOrientation.Location = New System.Drawing.Point(160, 24)
		Me.cboDMXOrientation.Name = "cboDMXOrientation"
		Me.cboDMXOrientation.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboDMXOrientation.Size = New System.Drawing.Size(81, 24)
		Me.cboDMXOrientation.TabIndex = 42
		Me.cboDMXAspectRatio.BackColor = System.Drawing.SystemColors.Window
		Me.cboDMXAspectRatio.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboDMXAspectRatio.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDMXAspectRatio.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboDMXAspectRatio.Location = New System.Drawing.Point(160, 192)
		Me.cboDMXAspectRatio.Name = "cboDMXAspectRatio"
		Me.cboDMXAspectRatio.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboDMXAspectRatio.Size = New System.Drawing.Size(97, 24)
		Me.cboDMXAspectRatio.TabIndex = 39
		Me.txtDMXNonPrintableFlag.AcceptsReturn = True
		Me.txtDMXNonPrintableFlag.BackColor = System.Drawing.SystemColors.Window
		Me.txtDMXNonPrintableFlag.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDMXNonPrintableFlag.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDMXNonPrintableFlag.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDMXNonPrintableFlag.Location = New System.Drawing.Point(160, 168)
		Me.txtDMXNonPrintableFlag.MaxLength = 0
		Me.txtDMXNonPrintableFlag.Name = "txtDMXNonPrintableFlag"
		Me.txtDMXNonPrintableFlag.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDMXNonPrintableFlag.Size = New System.Drawing.Size(57, 23)
		Me.txtDMXNonPrintableFlag.TabIndex = 36
		Me.txtDMXRows.AcceptsReturn = True
		Me.txtDMXRows.BackColor = System.Drawing.SystemColors.Window
		Me.txtDMXRows.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDMXRows.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDMXRows.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDMXRows.Location = New System.Drawing.Point(160, 120)
		Me.txtDMXRows.MaxLength = 0
		Me.txtDMXRows.Name = "txtDMXRows"
		Me.txtDMXRows.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDMXRows.Size = New System.Drawing.Size(57, 23)
		Me.txtDMXRows.TabIndex = 33
		Me.txtDMXColumns.AcceptsReturn = True
		Me.txtDMXColumns.BackColor = System.Drawing.SystemColors.Window
		Me.txtDMXColumns.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDMXColumns.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDMXColumns.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDMXColumns.Location = New System.Drawing.Point(160, 96)
		Me.txtDMXColumns.MaxLength = 0
		Me.txtDMXColumns.Name = "txtDMXColumns"
		Me.txtDMXColumns.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDMXColumns.Size = New System.Drawing.Size(57, 23)
		Me.txtDMXColumns.TabIndex = 31
		Me.txtDMXCellHeight.AcceptsReturn = True
		Me.txtDMXCellHeight.BackColor = System.Drawing.SystemColors.Window
		Me.txtDMXCellHeight.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDMXCellHeight.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDMXCellHeight.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDMXCellHeight.Location = New System.Drawing.Point(160, 48)
		Me.txtDMXCellHeight.MaxLength = 0
		Me.txtDMXCellHeight.Name = "txtDMXCellHeight"
		Me.txtDMXCellHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDMXCellHeight.Size = New System.Drawing.Size(57, 23)
		Me.txtDMXCellHeight.TabIndex = 28
		Me.Label21.BackColor = System.Drawing.SystemColors.Control
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(32, 192)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(89, 17)
		Me.Label21.TabIndex = 38
		Me.Label21.Text = "Aspect Ratio"
		Me.Label20.BackColor = System.Drawing.SystemColors.Control
		Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label20.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label20.Location = New System.Drawing.Point(32, 168)
		Me.Label20.Name = "Label20"
		Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label20.Size = New System.Drawing.Size(105, 17)
		Me.Label20.TabIndex = 37
		Me.Label20.Text = "Non Printable Flag"
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(32, 144)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(81, 17)
		Me.Label19.TabIndex = 35
		Me.Label19.Text = "Character Set"
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(32, 120)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(89, 17)
		Me.Label18.TabIndex = 34
		Me.Label18.Text = "Rows"
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(32, 96)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(65, 17)
		Me.Label17.TabIndex = 32
		Me.Label17.Text = "Columns"
		Me.Label16.BackColor = System.Drawing.SystemColors.Control
		Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label16.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label16.Location = New System.Drawing.Point(32, 72)
		Me.Label16.Name = "Label16"
		Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label16.Size = New System.Drawing.Size(81, 17)
		Me.Label16.TabIndex = 30
		Me.Label16.Text = "ECC "
		Me.Label15.BackColor = System.Drawing.SystemColors.Control
		Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label15.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label15.Location = New System.Drawing.Point(32, 48)
		Me.Label15.Name = "Label15"
		Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label15.Size = New System.Drawing.Size(65, 17)
		Me.Label15.TabIndex = 29
		Me.Label15.Text = "Cell Height"
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(32, 24)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(65, 17)
		Me.Label14.TabIndex = 27
		Me.Label14.Text = "Orientation"
		Me.frameBox.BackColor = System.Drawing.SystemColors.Control
		Me.frameBox.Controls.Add(Me.cboBoxLineColor)
		Me.frameBox.Controls.Add(Me.cboBoxCornerRounding)
		Me.frameBox.Controls.Add(Me.txtBoxLineThickness)
		Me.frameBox.Controls.Add(Me.txtBoxHeight)
		Me.frameBox.Controls.Add(Me.txtBoxWidth)
		Me.frameBox.Controls.Add(Me.Label13)
		Me.frameBox.Controls.Add(Me.Label12)
		Me.frameBox.Controls.Add(Me.Label11)
		Me.frameBox.Controls.Add(Me.Label10)
		Me.frameBox.Controls.Add(Me.Label9)
		Me.frameBox.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameBox.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameBox.Location = New System.Drawing.Point(447, 440)
		Me.frameBox.Name = "frameBox"
		Me.frameBox.Padding = New System.Windows.Forms.Padding(0)
		Me.frameBox.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameBox.Size = New System.Drawing.Size(345, 145)
		Me.frameBox.TabIndex = 17
		Me.frameBox.TabStop = False
		Me.frameBox.Text = "Graphic Box or Line Details"
		Me.cboBoxLineColor.BackColor = System.Drawing.SystemColors.Window
		Me.cboBoxLineColor.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboBoxLineColor.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboBoxLineColor.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboBoxLineColor.Location = New System.Drawing.Point(152, 96)
		Me.cboBoxLineColor.Name = "cboBoxLineColor"
		Me.cboBoxLineColor.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboBoxLineColor.Size = New System.Drawing.Size(81, 24)
		Me.cboBoxLineColor.TabIndex = 41
		Me.cboBoxCornerRounding.BackColor = System.Drawing.SystemColors.Window
		Me.cboBoxCornerRounding.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboBoxCornerRounding.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboBoxCornerRounding.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboBoxCornerRounding.Location = New System.Drawing.Point(152, 120)
		Me.cboBoxCornerRounding.Name = "cboBoxCornerRounding"
		Me.cboBoxCornerRounding.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboBoxCornerRounding.Size = New System.Drawing.Size(81, 24)
		Me.cboBoxCornerRounding.TabIndex = 40
		Me.txtBoxLineThickness.AcceptsReturn = True
		Me.txtBoxLineThickness.BackColor = System.Drawing.SystemColors.Window
		Me.txtBoxLineThickness.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBoxLineThickness.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBoxLineThickness.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBoxLineThickness.Location = New System.Drawing.Point(152, 72)
		Me.txtBoxLineThickness.MaxLength = 0
		Me.txtBoxLineThickness.Name = "txtBoxLineThickness"
		Me.txtBoxLineThickness.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBoxLineThickness.Size = New System.Drawing.Size(57, 23)
		Me.txtBoxLineThickness.TabIndex = 22
		Me.txtBoxHeight.AcceptsReturn = True
		Me.txtBoxHeight.BackColor = System.Drawing.SystemColors.Window
		Me.txtBoxHeight.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBoxHeight.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBoxHeight.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBoxHeight.Location = New System.Drawing.Point(152, 48)
		Me.txtBoxHeight.MaxLength = 0
		Me.txtBoxHeight.Name = "txtBoxHeight"
		Me.txtBoxHeight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBoxHeight.Size = New System.Drawing.Size(57, 23)
		Me.txtBoxHeight.TabIndex = 20
		Me.txtBoxWidth.AcceptsReturn = True
		Me.txtBoxWidth.BackColor = System.Drawing.SystemColors.Window
		Me.txtBoxWidth.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtBoxWidth.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtBoxWidth.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtBoxWidth.Location = New System.Drawing.Point(152, 24)
		Me.txtBoxWidth.MaxLength = 0
		Me.txtBoxWidth.Name = "txtBoxWidth"
		Me.txtBoxWidth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtBoxWidth.Size = New System.Drawing.Size(57, 23)
		Me.txtBoxWidth.TabIndex = 18
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(24, 120)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(89, 17)
		Me.Label13.TabIndex = 25
		Me.Label13.Text = "CornerRounding"
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(24, 96)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(65, 17)
		Me.Label12.TabIndex = 24
		Me.Label12.Text = "Line Color"
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(24, 72)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(81, 17)
		Me.Label11.TabIndex = 23
		Me.Label11.Text = "Line Thickness"
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(24, 48)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(65, 17)
		Me.Label10.TabIndex = 21
		Me.Label10.Text = "Height"
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(24, 24)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(65, 17)
		Me.Label9.TabIndex = 19
		Me.Label9.Text = "Width"
		Me.cboNumberOfFields.BackColor = System.Drawing.SystemColors.Window
		Me.cboNumberOfFields.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboNumberOfFields.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboNumberOfFields.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboNumberOfFields.Location = New System.Drawing.Point(370, 48)
		Me.cboNumberOfFields.Name = "cboNumberOfFields"
		Me.cboNumberOfFields.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboNumberOfFields.Size = New System.Drawing.Size(57, 24)
		Me.cboNumberOfFields.TabIndex = 15
		Me.cboPrinter.BackColor = System.Drawing.SystemColors.Window
		Me.cboPrinter.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboPrinter.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboPrinter.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboPrinter.Location = New System.Drawing.Point(103, 45)
		Me.cboPrinter.Name = "cboPrinter"
		Me.cboPrinter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboPrinter.Size = New System.Drawing.Size(129, 24)
		Me.cboPrinter.TabIndex = 13
		Me.cmdOk.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdOk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdOk.Location = New System.Drawing.Point(136, 595)
		Me.cmdOk.Name = "cmdOk"
		Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdOk.Size = New System.Drawing.Size(81, 25)
		Me.cmdOk.TabIndex = 12
		Me.cmdOk.Text = "OK"
		Me.cmdOk.UseVisualStyleBackColor = False
		Me.cmdCancell.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdCancell.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancell.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdCancell.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCancell.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCancell.Location = New System.Drawing.Point(256, 595)
		Me.cmdCancell.Name = "cmdCancell"
		Me.cmdCancell.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancell.Size = New System.Drawing.Size(81, 25)
		Me.cmdCancell.TabIndex = 11
		Me.cmdCancell.Text = "Cancel"
		Me.cmdCancell.UseVisualStyleBackColor = False
		Me.frameSourceData.BackColor = System.Drawing.SystemColors.Control
		Me.frameSourceData.Controls.Add(Me.optSourceTypeConstant)
		Me.frameSourceData.Controls.Add(Me.optSourceTypeDevice)
		Me.frameSourceData.Controls.Add(Me.optSourceTypeVariable)
		Me.frameSourceData.Controls.Add(Me.txtSource)
		Me.frameSourceData.Controls.Add(Me.cboSource)
		Me.frameSourceData.Controls.Add(Me.Label3)
		Me.frameSourceData.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameSourceData.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameSourceData.Location = New System.Drawing.Point(39, 184)
		Me.frameSourceData.Name = "frameSourceData"
		Me.frameSourceData.Padding = New System.Windows.Forms.Padding(0)
		Me.frameSourceData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameSourceData.Size = New System.Drawing.Size(345, 121)
		Me.frameSourceData.TabIndex = 2
		Me.frameSourceData.TabStop = False
		Me.frameSourceData.Text = "Source Data"
		Me.optSourceTypeConstant.BackColor = System.Drawing.SystemColors.Control
		Me.optSourceTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSourceTypeConstant.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSourceTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSourceTypeConstant.Location = New System.Drawing.Point(24, 32)
		Me.optSourceTypeConstant.Name = "optSourceTypeConstant"
		Me.optSourceTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSourceTypeConstant.Size = New System.Drawing.Size(65, 17)
		Me.optSourceTypeConstant.TabIndex = 7
		Me.optSourceTypeConstant.TabStop = True
		Me.optSourceTypeConstant.Text = "Constant"
		Me.optSourceTypeConstant.UseVisualStyleBackColor = False
		Me.optSourceTypeDevice.BackColor = System.Drawing.SystemColors.Control
		Me.optSourceTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSourceTypeDevice.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSourceTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSourceTypeDevice.Location = New System.Drawing.Point(24, 80)
		Me.optSourceTypeDevice.Name = "optSourceTypeDevice"
		Me.optSourceTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSourceTypeDevice.Size = New System.Drawing.Size(57, 17)
		Me.optSourceTypeDevice.TabIndex = 6
		Me.optSourceTypeDevice.TabStop = True
		Me.optSourceTypeDevice.Text = "Device"
		Me.optSourceTypeDevice.UseVisualStyleBackColor = False
		Me.optSourceTypeVariable.BackColor = System.Drawing.SystemColors.Control
		Me.optSourceTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.optSourceTypeVariable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optSourceTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSourceTypeVariable.Location = New System.Drawing.Point(24, 56)
		Me.optSourceTypeVariable.Name = "optSourceTypeVariable"
		Me.optSourceTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSourceTypeVariable.Size = New System.Drawing.Size(65, 17)
		Me.optSourceTypeVariable.TabIndex = 5
		Me.optSourceTypeVariable.TabStop = True
		Me.optSourceTypeVariable.Text = "Variable"
		Me.optSourceTypeVariable.UseVisualStyleBackColor = False
		Me.txtSource.AcceptsReturn = True
		Me.txtSource.BackColor = System.Drawing.SystemColors.Window
		Me.txtSource.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtSource.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtSource.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSource.Location = New System.Drawing.Point(96, 32)
		Me.txtSource.MaxLength = 0
		Me.txtSource.Name = "txtSource"
		Me.txtSource.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtSource.Size = New System.Drawing.Size(105, 23)
		Me.txtSource.TabIndex = 4
		Me.cboSource.BackColor = System.Drawing.SystemColors.Window
		Me.cboSource.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboSource.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboSource.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSource.Location = New System.Drawing.Point(96, 56)
		Me.cboSource.Name = "cboSource"
		Me.cboSource.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSource.Size = New System.Drawing.Size(217, 24)
		Me.cboSource.TabIndex = 3
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(16, 16)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(113, 17)
		Me.Label3.TabIndex = 8
		Me.Label3.Text = "Type"
		Me.cmdPageDown.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPageDown.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPageDown.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPageDown.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPageDown.Location = New System.Drawing.Point(706, 43)
		Me.cmdPageDown.Name = "cmdPageDown"
		Me.cmdPageDown.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPageDown.Size = New System.Drawing.Size(73, 25)
		Me.cmdPageDown.TabIndex = 1
		Me.cmdPageDown.Text = "Page Down"
		Me.cmdPageDown.UseVisualStyleBackColor = False
		Me.cmdPageUp.BackColor = System.Drawing.SystemColors.Control
		Me.cmdPageUp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPageUp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPageUp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPageUp.Location = New System.Drawing.Point(618, 43)
		Me.cmdPageUp.Name = "cmdPageUp"
		Me.cmdPageUp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPageUp.Size = New System.Drawing.Size(73, 25)
		Me.cmdPageUp.TabIndex = 0
		Me.cmdPageUp.Text = "Page Up"
		Me.cmdPageUp.UseVisualStyleBackColor = False
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(39, 48)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(57, 17)
		Me.Label6.TabIndex = 16
		Me.Label6.Text = "Printer"
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(243, 48)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(166, 19)
		Me.Label1.TabIndex = 14
		Me.Label1.Text = "Number Of Fields"
		Me.lblCurrentFieldIndex.BackColor = System.Drawing.SystemColors.Control
		Me.lblCurrentFieldIndex.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCurrentFieldIndex.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCurrentFieldIndex.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCurrentFieldIndex.Location = New System.Drawing.Point(571, 51)
		Me.lblCurrentFieldIndex.Name = "lblCurrentFieldIndex"
		Me.lblCurrentFieldIndex.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCurrentFieldIndex.Size = New System.Drawing.Size(41, 17)
		Me.lblCurrentFieldIndex.TabIndex = 10
		Me.lblCurrentFieldIndex.Text = "xx"
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(433, 51)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(129, 17)
		Me.Label4.TabIndex = 9
		Me.Label4.Text = "Currently Editing Field "
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(815, 637)
		Me.Controls.Add(Me.cmdSaveFieldData)
		Me.Controls.Add(Me.frmCommonDetails)
		Me.Controls.Add(Me.frameText)
		Me.Controls.Add(Me.frameC39)
		Me.Controls.Add(Me.frameDMX)
		Me.Controls.Add(Me.frameBox)
		Me.Controls.Add(Me.cboNumberOfFields)
		Me.Controls.Add(Me.cboPrinter)
		Me.Controls.Add(Me.cmdOk)
		Me.Controls.Add(Me.cmdCancell)
		Me.Controls.Add(Me.frameSourceData)
		Me.Controls.Add(Me.cmdPageDown)
		Me.Controls.Add(Me.cmdPageUp)
		Me.Controls.Add(Me.Label6)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.lblCurrentFieldIndex)
		Me.Controls.Add(Me.Label4)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(184, 62)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "dlgPrintBarCodeCell"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Print Bar Code Editor"
		Me.frmCommonDetails.ResumeLayout(False)
		Me.frmCommonDetails.PerformLayout()
		Me.frameText.ResumeLayout(False)
		Me.frameText.PerformLayout()
		Me.frameC39.ResumeLayout(False)
		Me.frameC39.PerformLayout()
		Me.frameDMX.ResumeLayout(False)
		Me.frameDMX.PerformLayout()
		Me.frameBox.ResumeLayout(False)
		Me.frameBox.PerformLayout()
		Me.frameSourceData.ResumeLayout(False)
		Me.frameSourceData.PerformLayout()
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
