<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class dlgCollectDataPointCell
    Inherits System.Windows.Forms.Form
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
    Public WithEvents chkQualifiedChildrenOfPartInherit As System.Windows.Forms.CheckBox
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents cboValueVariable As System.Windows.Forms.ComboBox
    Public WithEvents optValueDevice As System.Windows.Forms.RadioButton
    Public WithEvents optValueVariable As System.Windows.Forms.RadioButton
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents optNameDevice As System.Windows.Forms.RadioButton
    Public WithEvents optNameVariable As System.Windows.Forms.RadioButton
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents cboValueArrayStartVariable As System.Windows.Forms.ComboBox
    Public WithEvents optValueArrayStartConstant As System.Windows.Forms.RadioButton
    Public WithEvents optValueArrayStartVariable As System.Windows.Forms.RadioButton
    Public WithEvents txtValueArrayStartConstant As System.Windows.Forms.TextBox
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    Public WithEvents txtValueArrayLengthConstant As System.Windows.Forms.TextBox
    Public WithEvents optValueArrayLengthVariable As System.Windows.Forms.RadioButton
    Public WithEvents optValueArrayLengthConstant As System.Windows.Forms.RadioButton
    Public WithEvents cboValueArrayLengthVariable As System.Windows.Forms.ComboBox
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents optValueArrayVariable As System.Windows.Forms.RadioButton
    Public WithEvents cboSerialNumberVariable As System.Windows.Forms.ComboBox
    Public WithEvents optSerialNumberVariable As System.Windows.Forms.RadioButton
    Public WithEvents optSerialNumberDevice As System.Windows.Forms.RadioButton
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents cboPartNumberConstant As System.Windows.Forms.ComboBox
    Public WithEvents optPartNumberConstant As System.Windows.Forms.RadioButton
    Public WithEvents optPartNumberVariable As System.Windows.Forms.RadioButton
    Public WithEvents cboPartNumberVariable As System.Windows.Forms.ComboBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents cboStatusVariable As System.Windows.Forms.ComboBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents frmStatus As System.Windows.Forms.GroupBox
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdOk As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.chkQualifiedChildrenOfPartInherit = New System.Windows.Forms.CheckBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.cboValueArrayStartVariable = New System.Windows.Forms.ComboBox()
        Me.optValueArrayStartConstant = New System.Windows.Forms.RadioButton()
        Me.optValueArrayStartVariable = New System.Windows.Forms.RadioButton()
        Me.txtValueArrayStartConstant = New System.Windows.Forms.TextBox()
        Me.cboValueVariable = New System.Windows.Forms.ComboBox()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.txtValueArrayLengthConstant = New System.Windows.Forms.TextBox()
        Me.optValueArrayLengthVariable = New System.Windows.Forms.RadioButton()
        Me.optValueArrayLengthConstant = New System.Windows.Forms.RadioButton()
        Me.cboValueArrayLengthVariable = New System.Windows.Forms.ComboBox()
        Me.optValueDevice = New System.Windows.Forms.RadioButton()
        Me.optValueArrayVariable = New System.Windows.Forms.RadioButton()
        Me.optValueVariable = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtNameArrayLengthConstant = New System.Windows.Forms.TextBox()
        Me.optNameArrayLengthVariable = New System.Windows.Forms.RadioButton()
        Me.optNameArrayLengthConstant = New System.Windows.Forms.RadioButton()
        Me.cboNameArrayLengthVariable = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cboNameArrayStartVariable = New System.Windows.Forms.ComboBox()
        Me.optNameArrayStartConstant = New System.Windows.Forms.RadioButton()
        Me.optNameArrayStartVariable = New System.Windows.Forms.RadioButton()
        Me.txtNameArrayStartConstant = New System.Windows.Forms.TextBox()
        Me.cboNameVariable = New System.Windows.Forms.ComboBox()
        Me.optNameArrayVariable = New System.Windows.Forms.RadioButton()
        Me.optNameDevice = New System.Windows.Forms.RadioButton()
        Me.optNameVariable = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.cboSerialNumberVariable = New System.Windows.Forms.ComboBox()
        Me.optSerialNumberVariable = New System.Windows.Forms.RadioButton()
        Me.optSerialNumberDevice = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.cboPartNumberVariable = New System.Windows.Forms.ComboBox()
        Me.cboPartNumberConstant = New System.Windows.Forms.ComboBox()
        Me.optPartNumberConstant = New System.Windows.Forms.RadioButton()
        Me.optPartNumberVariable = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.frmStatus = New System.Windows.Forms.GroupBox()
        Me.cboStatusVariable = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.Frame7.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.frmStatus.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.chkQualifiedChildrenOfPartInherit)
        Me.Frame7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(48, 627)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(513, 41)
        Me.Frame7.TabIndex = 38
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Inheritance"
        '
        'chkQualifiedChildrenOfPartInherit
        '
        Me.chkQualifiedChildrenOfPartInherit.BackColor = System.Drawing.SystemColors.Control
        Me.chkQualifiedChildrenOfPartInherit.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkQualifiedChildrenOfPartInherit.Enabled = False
        Me.chkQualifiedChildrenOfPartInherit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkQualifiedChildrenOfPartInherit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkQualifiedChildrenOfPartInherit.Location = New System.Drawing.Point(16, 16)
        Me.chkQualifiedChildrenOfPartInherit.Name = "chkQualifiedChildrenOfPartInherit"
        Me.chkQualifiedChildrenOfPartInherit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkQualifiedChildrenOfPartInherit.Size = New System.Drawing.Size(265, 17)
        Me.chkQualifiedChildrenOfPartInherit.TabIndex = 39
        Me.chkQualifiedChildrenOfPartInherit.Text = "Qualified Children Of Part Inherit Data Point"
        Me.chkQualifiedChildrenOfPartInherit.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.Frame6)
        Me.Frame1.Controls.Add(Me.cboValueVariable)
        Me.Frame1.Controls.Add(Me.Frame5)
        Me.Frame1.Controls.Add(Me.optValueDevice)
        Me.Frame1.Controls.Add(Me.optValueArrayVariable)
        Me.Frame1.Controls.Add(Me.optValueVariable)
        Me.Frame1.Controls.Add(Me.Label1)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(48, 264)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(513, 176)
        Me.Frame1.TabIndex = 20
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Value To Collect"
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.cboValueArrayStartVariable)
        Me.Frame6.Controls.Add(Me.optValueArrayStartConstant)
        Me.Frame6.Controls.Add(Me.optValueArrayStartVariable)
        Me.Frame6.Controls.Add(Me.txtValueArrayStartConstant)
        Me.Frame6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(218, 10)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(281, 73)
        Me.Frame6.TabIndex = 33
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Array Variable - Start Index Type"
        '
        'cboValueArrayStartVariable
        '
        Me.cboValueArrayStartVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboValueArrayStartVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboValueArrayStartVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboValueArrayStartVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboValueArrayStartVariable.Location = New System.Drawing.Point(104, 48)
        Me.cboValueArrayStartVariable.Name = "cboValueArrayStartVariable"
        Me.cboValueArrayStartVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboValueArrayStartVariable.Size = New System.Drawing.Size(169, 24)
        Me.cboValueArrayStartVariable.TabIndex = 37
        '
        'optValueArrayStartConstant
        '
        Me.optValueArrayStartConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optValueArrayStartConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optValueArrayStartConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optValueArrayStartConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optValueArrayStartConstant.Location = New System.Drawing.Point(16, 24)
        Me.optValueArrayStartConstant.Name = "optValueArrayStartConstant"
        Me.optValueArrayStartConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optValueArrayStartConstant.Size = New System.Drawing.Size(73, 17)
        Me.optValueArrayStartConstant.TabIndex = 36
        Me.optValueArrayStartConstant.TabStop = True
        Me.optValueArrayStartConstant.Text = "Constant"
        Me.optValueArrayStartConstant.UseVisualStyleBackColor = False
        '
        'optValueArrayStartVariable
        '
        Me.optValueArrayStartVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optValueArrayStartVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optValueArrayStartVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optValueArrayStartVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optValueArrayStartVariable.Location = New System.Drawing.Point(16, 48)
        Me.optValueArrayStartVariable.Name = "optValueArrayStartVariable"
        Me.optValueArrayStartVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optValueArrayStartVariable.Size = New System.Drawing.Size(73, 17)
        Me.optValueArrayStartVariable.TabIndex = 35
        Me.optValueArrayStartVariable.TabStop = True
        Me.optValueArrayStartVariable.Text = "Variable"
        Me.optValueArrayStartVariable.UseVisualStyleBackColor = False
        '
        'txtValueArrayStartConstant
        '
        Me.txtValueArrayStartConstant.AcceptsReturn = True
        Me.txtValueArrayStartConstant.BackColor = System.Drawing.SystemColors.Window
        Me.txtValueArrayStartConstant.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValueArrayStartConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueArrayStartConstant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtValueArrayStartConstant.Location = New System.Drawing.Point(104, 24)
        Me.txtValueArrayStartConstant.MaxLength = 0
        Me.txtValueArrayStartConstant.Name = "txtValueArrayStartConstant"
        Me.txtValueArrayStartConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtValueArrayStartConstant.Size = New System.Drawing.Size(169, 23)
        Me.txtValueArrayStartConstant.TabIndex = 34
        '
        'cboValueVariable
        '
        Me.cboValueVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboValueVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboValueVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboValueVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboValueVariable.Location = New System.Drawing.Point(16, 112)
        Me.cboValueVariable.Name = "cboValueVariable"
        Me.cboValueVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboValueVariable.Size = New System.Drawing.Size(177, 24)
        Me.cboValueVariable.TabIndex = 23
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.txtValueArrayLengthConstant)
        Me.Frame5.Controls.Add(Me.optValueArrayLengthVariable)
        Me.Frame5.Controls.Add(Me.optValueArrayLengthConstant)
        Me.Frame5.Controls.Add(Me.cboValueArrayLengthVariable)
        Me.Frame5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(218, 89)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(281, 73)
        Me.Frame5.TabIndex = 28
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Array Variable - Length Type"
        '
        'txtValueArrayLengthConstant
        '
        Me.txtValueArrayLengthConstant.AcceptsReturn = True
        Me.txtValueArrayLengthConstant.BackColor = System.Drawing.SystemColors.Window
        Me.txtValueArrayLengthConstant.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtValueArrayLengthConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtValueArrayLengthConstant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtValueArrayLengthConstant.Location = New System.Drawing.Point(104, 20)
        Me.txtValueArrayLengthConstant.MaxLength = 0
        Me.txtValueArrayLengthConstant.Name = "txtValueArrayLengthConstant"
        Me.txtValueArrayLengthConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtValueArrayLengthConstant.Size = New System.Drawing.Size(169, 23)
        Me.txtValueArrayLengthConstant.TabIndex = 32
        '
        'optValueArrayLengthVariable
        '
        Me.optValueArrayLengthVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optValueArrayLengthVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optValueArrayLengthVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optValueArrayLengthVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optValueArrayLengthVariable.Location = New System.Drawing.Point(16, 43)
        Me.optValueArrayLengthVariable.Name = "optValueArrayLengthVariable"
        Me.optValueArrayLengthVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optValueArrayLengthVariable.Size = New System.Drawing.Size(73, 17)
        Me.optValueArrayLengthVariable.TabIndex = 31
        Me.optValueArrayLengthVariable.TabStop = True
        Me.optValueArrayLengthVariable.Text = "Variable"
        Me.optValueArrayLengthVariable.UseVisualStyleBackColor = False
        '
        'optValueArrayLengthConstant
        '
        Me.optValueArrayLengthConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optValueArrayLengthConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optValueArrayLengthConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optValueArrayLengthConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optValueArrayLengthConstant.Location = New System.Drawing.Point(16, 20)
        Me.optValueArrayLengthConstant.Name = "optValueArrayLengthConstant"
        Me.optValueArrayLengthConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optValueArrayLengthConstant.Size = New System.Drawing.Size(73, 17)
        Me.optValueArrayLengthConstant.TabIndex = 30
        Me.optValueArrayLengthConstant.TabStop = True
        Me.optValueArrayLengthConstant.Text = "Constant"
        Me.optValueArrayLengthConstant.UseVisualStyleBackColor = False
        '
        'cboValueArrayLengthVariable
        '
        Me.cboValueArrayLengthVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboValueArrayLengthVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboValueArrayLengthVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboValueArrayLengthVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboValueArrayLengthVariable.Location = New System.Drawing.Point(104, 43)
        Me.cboValueArrayLengthVariable.Name = "cboValueArrayLengthVariable"
        Me.cboValueArrayLengthVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboValueArrayLengthVariable.Size = New System.Drawing.Size(169, 24)
        Me.cboValueArrayLengthVariable.TabIndex = 29
        '
        'optValueDevice
        '
        Me.optValueDevice.BackColor = System.Drawing.SystemColors.Control
        Me.optValueDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.optValueDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optValueDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optValueDevice.Location = New System.Drawing.Point(24, 64)
        Me.optValueDevice.Name = "optValueDevice"
        Me.optValueDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optValueDevice.Size = New System.Drawing.Size(105, 17)
        Me.optValueDevice.TabIndex = 22
        Me.optValueDevice.TabStop = True
        Me.optValueDevice.Text = "Device"
        Me.optValueDevice.UseVisualStyleBackColor = False
        '
        'optValueArrayVariable
        '
        Me.optValueArrayVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optValueArrayVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optValueArrayVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optValueArrayVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optValueArrayVariable.Location = New System.Drawing.Point(24, 89)
        Me.optValueArrayVariable.Name = "optValueArrayVariable"
        Me.optValueArrayVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optValueArrayVariable.Size = New System.Drawing.Size(97, 17)
        Me.optValueArrayVariable.TabIndex = 27
        Me.optValueArrayVariable.TabStop = True
        Me.optValueArrayVariable.Text = "Array Variable"
        Me.optValueArrayVariable.UseVisualStyleBackColor = False
        '
        'optValueVariable
        '
        Me.optValueVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optValueVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optValueVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optValueVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optValueVariable.Location = New System.Drawing.Point(24, 40)
        Me.optValueVariable.Name = "optValueVariable"
        Me.optValueVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optValueVariable.Size = New System.Drawing.Size(105, 17)
        Me.optValueVariable.TabIndex = 21
        Me.optValueVariable.TabStop = True
        Me.optValueVariable.Text = "Variable"
        Me.optValueVariable.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(81, 21)
        Me.Label1.TabIndex = 24
        Me.Label1.Text = "Source Type"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.GroupBox2)
        Me.Frame2.Controls.Add(Me.GroupBox1)
        Me.Frame2.Controls.Add(Me.cboNameVariable)
        Me.Frame2.Controls.Add(Me.optNameArrayVariable)
        Me.Frame2.Controls.Add(Me.optNameDevice)
        Me.Frame2.Controls.Add(Me.optNameVariable)
        Me.Frame2.Controls.Add(Me.Label7)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(48, 446)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(513, 178)
        Me.Frame2.TabIndex = 15
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Name of Data Point"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.txtNameArrayLengthConstant)
        Me.GroupBox2.Controls.Add(Me.optNameArrayLengthVariable)
        Me.GroupBox2.Controls.Add(Me.optNameArrayLengthConstant)
        Me.GroupBox2.Controls.Add(Me.cboNameArrayLengthVariable)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(211, 99)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(281, 73)
        Me.GroupBox2.TabIndex = 35
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Array Variable - Length Type"
        '
        'txtNameArrayLengthConstant
        '
        Me.txtNameArrayLengthConstant.AcceptsReturn = True
        Me.txtNameArrayLengthConstant.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameArrayLengthConstant.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameArrayLengthConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameArrayLengthConstant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameArrayLengthConstant.Location = New System.Drawing.Point(104, 20)
        Me.txtNameArrayLengthConstant.MaxLength = 0
        Me.txtNameArrayLengthConstant.Name = "txtNameArrayLengthConstant"
        Me.txtNameArrayLengthConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameArrayLengthConstant.Size = New System.Drawing.Size(169, 23)
        Me.txtNameArrayLengthConstant.TabIndex = 32
        '
        'optNameArrayLengthVariable
        '
        Me.optNameArrayLengthVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optNameArrayLengthVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optNameArrayLengthVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNameArrayLengthVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNameArrayLengthVariable.Location = New System.Drawing.Point(16, 43)
        Me.optNameArrayLengthVariable.Name = "optNameArrayLengthVariable"
        Me.optNameArrayLengthVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optNameArrayLengthVariable.Size = New System.Drawing.Size(73, 17)
        Me.optNameArrayLengthVariable.TabIndex = 31
        Me.optNameArrayLengthVariable.TabStop = True
        Me.optNameArrayLengthVariable.Text = "Variable"
        Me.optNameArrayLengthVariable.UseVisualStyleBackColor = False
        '
        'optNameArrayLengthConstant
        '
        Me.optNameArrayLengthConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optNameArrayLengthConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optNameArrayLengthConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNameArrayLengthConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNameArrayLengthConstant.Location = New System.Drawing.Point(16, 20)
        Me.optNameArrayLengthConstant.Name = "optNameArrayLengthConstant"
        Me.optNameArrayLengthConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optNameArrayLengthConstant.Size = New System.Drawing.Size(73, 17)
        Me.optNameArrayLengthConstant.TabIndex = 30
        Me.optNameArrayLengthConstant.TabStop = True
        Me.optNameArrayLengthConstant.Text = "Constant"
        Me.optNameArrayLengthConstant.UseVisualStyleBackColor = False
        '
        'cboNameArrayLengthVariable
        '
        Me.cboNameArrayLengthVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboNameArrayLengthVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboNameArrayLengthVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNameArrayLengthVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboNameArrayLengthVariable.Location = New System.Drawing.Point(104, 43)
        Me.cboNameArrayLengthVariable.Name = "cboNameArrayLengthVariable"
        Me.cboNameArrayLengthVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboNameArrayLengthVariable.Size = New System.Drawing.Size(169, 24)
        Me.cboNameArrayLengthVariable.TabIndex = 29
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.cboNameArrayStartVariable)
        Me.GroupBox1.Controls.Add(Me.optNameArrayStartConstant)
        Me.GroupBox1.Controls.Add(Me.optNameArrayStartVariable)
        Me.GroupBox1.Controls.Add(Me.txtNameArrayStartConstant)
        Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(214, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox1.Size = New System.Drawing.Size(281, 81)
        Me.GroupBox1.TabIndex = 34
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Array Variable - Start Index Type"
        '
        'cboNameArrayStartVariable
        '
        Me.cboNameArrayStartVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboNameArrayStartVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboNameArrayStartVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNameArrayStartVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboNameArrayStartVariable.Location = New System.Drawing.Point(104, 48)
        Me.cboNameArrayStartVariable.Name = "cboNameArrayStartVariable"
        Me.cboNameArrayStartVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboNameArrayStartVariable.Size = New System.Drawing.Size(169, 24)
        Me.cboNameArrayStartVariable.TabIndex = 37
        '
        'optNameArrayStartConstant
        '
        Me.optNameArrayStartConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optNameArrayStartConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optNameArrayStartConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNameArrayStartConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNameArrayStartConstant.Location = New System.Drawing.Point(16, 24)
        Me.optNameArrayStartConstant.Name = "optNameArrayStartConstant"
        Me.optNameArrayStartConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optNameArrayStartConstant.Size = New System.Drawing.Size(73, 17)
        Me.optNameArrayStartConstant.TabIndex = 36
        Me.optNameArrayStartConstant.TabStop = True
        Me.optNameArrayStartConstant.Text = "Constant"
        Me.optNameArrayStartConstant.UseVisualStyleBackColor = False
        '
        'optNameArrayStartVariable
        '
        Me.optNameArrayStartVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optNameArrayStartVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optNameArrayStartVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNameArrayStartVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNameArrayStartVariable.Location = New System.Drawing.Point(16, 48)
        Me.optNameArrayStartVariable.Name = "optNameArrayStartVariable"
        Me.optNameArrayStartVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optNameArrayStartVariable.Size = New System.Drawing.Size(73, 17)
        Me.optNameArrayStartVariable.TabIndex = 35
        Me.optNameArrayStartVariable.TabStop = True
        Me.optNameArrayStartVariable.Text = "Variable"
        Me.optNameArrayStartVariable.UseVisualStyleBackColor = False
        '
        'txtNameArrayStartConstant
        '
        Me.txtNameArrayStartConstant.AcceptsReturn = True
        Me.txtNameArrayStartConstant.BackColor = System.Drawing.SystemColors.Window
        Me.txtNameArrayStartConstant.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNameArrayStartConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNameArrayStartConstant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNameArrayStartConstant.Location = New System.Drawing.Point(104, 24)
        Me.txtNameArrayStartConstant.MaxLength = 0
        Me.txtNameArrayStartConstant.Name = "txtNameArrayStartConstant"
        Me.txtNameArrayStartConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNameArrayStartConstant.Size = New System.Drawing.Size(169, 23)
        Me.txtNameArrayStartConstant.TabIndex = 34
        '
        'cboNameVariable
        '
        Me.cboNameVariable.FormattingEnabled = True
        Me.cboNameVariable.Location = New System.Drawing.Point(8, 118)
        Me.cboNameVariable.Name = "cboNameVariable"
        Me.cboNameVariable.Size = New System.Drawing.Size(169, 24)
        Me.cboNameVariable.TabIndex = 27
        '
        'optNameArrayVariable
        '
        Me.optNameArrayVariable.AutoSize = True
        Me.optNameArrayVariable.Location = New System.Drawing.Point(23, 94)
        Me.optNameArrayVariable.Name = "optNameArrayVariable"
        Me.optNameArrayVariable.Size = New System.Drawing.Size(125, 20)
        Me.optNameArrayVariable.TabIndex = 26
        Me.optNameArrayVariable.TabStop = True
        Me.optNameArrayVariable.Text = "Array Variable"
        Me.optNameArrayVariable.UseVisualStyleBackColor = True
        '
        'optNameDevice
        '
        Me.optNameDevice.BackColor = System.Drawing.SystemColors.Control
        Me.optNameDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.optNameDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNameDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNameDevice.Location = New System.Drawing.Point(24, 68)
        Me.optNameDevice.Name = "optNameDevice"
        Me.optNameDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optNameDevice.Size = New System.Drawing.Size(74, 18)
        Me.optNameDevice.TabIndex = 17
        Me.optNameDevice.TabStop = True
        Me.optNameDevice.Text = "Device"
        Me.optNameDevice.UseVisualStyleBackColor = False
        '
        'optNameVariable
        '
        Me.optNameVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optNameVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optNameVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNameVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optNameVariable.Location = New System.Drawing.Point(24, 45)
        Me.optNameVariable.Name = "optNameVariable"
        Me.optNameVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optNameVariable.Size = New System.Drawing.Size(81, 17)
        Me.optNameVariable.TabIndex = 16
        Me.optNameVariable.TabStop = True
        Me.optNameVariable.Text = "Variable"
        Me.optNameVariable.UseVisualStyleBackColor = False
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
        Me.Label7.Size = New System.Drawing.Size(113, 17)
        Me.Label7.TabIndex = 19
        Me.Label7.Text = "Source Type"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cboSerialNumberVariable)
        Me.Frame3.Controls.Add(Me.optSerialNumberVariable)
        Me.Frame3.Controls.Add(Me.optSerialNumberDevice)
        Me.Frame3.Controls.Add(Me.Label8)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(48, 160)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(513, 94)
        Me.Frame3.TabIndex = 10
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Serial Number"
        '
        'cboSerialNumberVariable
        '
        Me.cboSerialNumberVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboSerialNumberVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSerialNumberVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSerialNumberVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSerialNumberVariable.Location = New System.Drawing.Point(121, 48)
        Me.cboSerialNumberVariable.Name = "cboSerialNumberVariable"
        Me.cboSerialNumberVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSerialNumberVariable.Size = New System.Drawing.Size(161, 24)
        Me.cboSerialNumberVariable.TabIndex = 13
        '
        'optSerialNumberVariable
        '
        Me.optSerialNumberVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optSerialNumberVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSerialNumberVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSerialNumberVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSerialNumberVariable.Location = New System.Drawing.Point(32, 48)
        Me.optSerialNumberVariable.Name = "optSerialNumberVariable"
        Me.optSerialNumberVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSerialNumberVariable.Size = New System.Drawing.Size(93, 18)
        Me.optSerialNumberVariable.TabIndex = 12
        Me.optSerialNumberVariable.TabStop = True
        Me.optSerialNumberVariable.Text = "Variable"
        Me.optSerialNumberVariable.UseVisualStyleBackColor = False
        '
        'optSerialNumberDevice
        '
        Me.optSerialNumberDevice.BackColor = System.Drawing.SystemColors.Control
        Me.optSerialNumberDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSerialNumberDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSerialNumberDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSerialNumberDevice.Location = New System.Drawing.Point(32, 72)
        Me.optSerialNumberDevice.Name = "optSerialNumberDevice"
        Me.optSerialNumberDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSerialNumberDevice.Size = New System.Drawing.Size(73, 17)
        Me.optSerialNumberDevice.TabIndex = 11
        Me.optSerialNumberDevice.TabStop = True
        Me.optSerialNumberDevice.Text = "Device"
        Me.optSerialNumberDevice.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(16, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(73, 17)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Source Type"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cboPartNumberVariable)
        Me.Frame4.Controls.Add(Me.cboPartNumberConstant)
        Me.Frame4.Controls.Add(Me.optPartNumberConstant)
        Me.Frame4.Controls.Add(Me.optPartNumberVariable)
        Me.Frame4.Controls.Add(Me.Label2)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(48, 55)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(513, 98)
        Me.Frame4.TabIndex = 5
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Part Number"
        '
        'cboPartNumberVariable
        '
        Me.cboPartNumberVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboPartNumberVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPartNumberVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPartNumberVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPartNumberVariable.Location = New System.Drawing.Point(121, 59)
        Me.cboPartNumberVariable.Name = "cboPartNumberVariable"
        Me.cboPartNumberVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPartNumberVariable.Size = New System.Drawing.Size(161, 24)
        Me.cboPartNumberVariable.TabIndex = 6
        '
        'cboPartNumberConstant
        '
        Me.cboPartNumberConstant.BackColor = System.Drawing.SystemColors.Window
        Me.cboPartNumberConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPartNumberConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPartNumberConstant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPartNumberConstant.Location = New System.Drawing.Point(121, 29)
        Me.cboPartNumberConstant.Name = "cboPartNumberConstant"
        Me.cboPartNumberConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPartNumberConstant.Size = New System.Drawing.Size(161, 24)
        Me.cboPartNumberConstant.TabIndex = 26
        '
        'optPartNumberConstant
        '
        Me.optPartNumberConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optPartNumberConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPartNumberConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPartNumberConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPartNumberConstant.Location = New System.Drawing.Point(16, 34)
        Me.optPartNumberConstant.Name = "optPartNumberConstant"
        Me.optPartNumberConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPartNumberConstant.Size = New System.Drawing.Size(74, 17)
        Me.optPartNumberConstant.TabIndex = 8
        Me.optPartNumberConstant.Text = "Constant"
        Me.optPartNumberConstant.UseVisualStyleBackColor = False
        '
        'optPartNumberVariable
        '
        Me.optPartNumberVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optPartNumberVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPartNumberVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPartNumberVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPartNumberVariable.Location = New System.Drawing.Point(16, 61)
        Me.optPartNumberVariable.Name = "optPartNumberVariable"
        Me.optPartNumberVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPartNumberVariable.Size = New System.Drawing.Size(71, 17)
        Me.optPartNumberVariable.TabIndex = 7
        Me.optPartNumberVariable.Text = "Variable"
        Me.optPartNumberVariable.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(73, 17)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Source Type"
        '
        'frmStatus
        '
        Me.frmStatus.BackColor = System.Drawing.SystemColors.Control
        Me.frmStatus.Controls.Add(Me.cboStatusVariable)
        Me.frmStatus.Controls.Add(Me.Label4)
        Me.frmStatus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmStatus.Location = New System.Drawing.Point(48, 667)
        Me.frmStatus.Name = "frmStatus"
        Me.frmStatus.Padding = New System.Windows.Forms.Padding(0)
        Me.frmStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmStatus.Size = New System.Drawing.Size(513, 57)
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
        Me.cboStatusVariable.Location = New System.Drawing.Point(80, 24)
        Me.cboStatusVariable.Name = "cboStatusVariable"
        Me.cboStatusVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboStatusVariable.Size = New System.Drawing.Size(201, 24)
        Me.cboStatusVariable.TabIndex = 3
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
        Me.Label4.Size = New System.Drawing.Size(113, 17)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Variable"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(340, 728)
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
        Me.cmdOk.Location = New System.Drawing.Point(160, 728)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(81, 25)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "OK"
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'dlgCollectDataPointCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(593, 764)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.frmStatus)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(249, 112)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgCollectDataPointCell"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Collect Data Point Editor"
        Me.Frame7.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.frmStatus.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
    Friend WithEvents cboNameVariable As System.Windows.Forms.ComboBox
    Friend WithEvents optNameArrayVariable As System.Windows.Forms.RadioButton
    Public WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Public WithEvents txtNameArrayLengthConstant As System.Windows.Forms.TextBox
    Public WithEvents optNameArrayLengthVariable As System.Windows.Forms.RadioButton
    Public WithEvents optNameArrayLengthConstant As System.Windows.Forms.RadioButton
    Public WithEvents cboNameArrayLengthVariable As System.Windows.Forms.ComboBox
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents cboNameArrayStartVariable As System.Windows.Forms.ComboBox
    Public WithEvents optNameArrayStartConstant As System.Windows.Forms.RadioButton
    Public WithEvents optNameArrayStartVariable As System.Windows.Forms.RadioButton
    Public WithEvents txtNameArrayStartConstant As System.Windows.Forms.TextBox
End Class
