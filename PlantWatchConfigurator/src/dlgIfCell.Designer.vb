<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class dlgIfCell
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
    Public WithEvents tmrPositionFoundVisibility As System.Windows.Forms.Timer
        Public WithEvents txtSourceConstant As System.Windows.Forms.TextBox
        Public WithEvents cboSourceVariable As System.Windows.Forms.ComboBox
        Public WithEvents optSourceTypeConstant As System.Windows.Forms.RadioButton
        Public WithEvents optSourceTypeDevice As System.Windows.Forms.RadioButton
        Public WithEvents optSourceTypeVariable As System.Windows.Forms.RadioButton
        Public WithEvents Label4 As System.Windows.Forms.Label
        Public WithEvents Frame1 As System.Windows.Forms.GroupBox
        Public WithEvents optComparedToTypeConstant As System.Windows.Forms.RadioButton
        Public WithEvents optComparedToTypeDevice As System.Windows.Forms.RadioButton
        Public WithEvents optComparedToTypeVariable As System.Windows.Forms.RadioButton
        Public WithEvents txtComparedToConstant As System.Windows.Forms.TextBox
        Public WithEvents cboComparedToVariable As System.Windows.Forms.ComboBox
        Public WithEvents lblNonPrintableASCIIEnabled As System.Windows.Forms.Label
        Public WithEvents Label6 As System.Windows.Forms.Label
        Public WithEvents Frame2 As System.Windows.Forms.GroupBox
        Public WithEvents cboContainsInstancecountVariable As System.Windows.Forms.ComboBox
        Public WithEvents cboContainsStartpositionVariable As System.Windows.Forms.ComboBox
        Public WithEvents Label2 As System.Windows.Forms.Label
        Public WithEvents Label1 As System.Windows.Forms.Label
        Public WithEvents Frame3 As System.Windows.Forms.GroupBox
        Public WithEvents cboCompareOperator As System.Windows.Forms.ComboBox
        Public WithEvents Frame4 As System.Windows.Forms.GroupBox
        Public WithEvents cmdCancell As System.Windows.Forms.Button
        Public WithEvents cmdOk As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tmrPositionFoundVisibility = New System.Windows.Forms.Timer(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.txtSourceConstant = New System.Windows.Forms.TextBox()
        Me.cboSourceVariable = New System.Windows.Forms.ComboBox()
        Me.optSourceTypeConstant = New System.Windows.Forms.RadioButton()
        Me.optSourceTypeDevice = New System.Windows.Forms.RadioButton()
        Me.optSourceTypeVariable = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.optComparedToTypeConstant = New System.Windows.Forms.RadioButton()
        Me.optComparedToTypeDevice = New System.Windows.Forms.RadioButton()
        Me.optComparedToTypeVariable = New System.Windows.Forms.RadioButton()
        Me.txtComparedToConstant = New System.Windows.Forms.TextBox()
        Me.cboComparedToVariable = New System.Windows.Forms.ComboBox()
        Me.lblNonPrintableASCIIEnabled = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.cboContainsInstancecountVariable = New System.Windows.Forms.ComboBox()
        Me.cboContainsStartpositionVariable = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.cboCompareOperator = New System.Windows.Forms.ComboBox()
        Me.cmdCancell = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.Frame1.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.SuspendLayout()
        '
        'tmrPositionFoundVisibility
        '
        Me.tmrPositionFoundVisibility.Enabled = True
        Me.tmrPositionFoundVisibility.Interval = 500
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.txtSourceConstant)
        Me.Frame1.Controls.Add(Me.cboSourceVariable)
        Me.Frame1.Controls.Add(Me.optSourceTypeConstant)
        Me.Frame1.Controls.Add(Me.optSourceTypeDevice)
        Me.Frame1.Controls.Add(Me.optSourceTypeVariable)
        Me.Frame1.Controls.Add(Me.Label4)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(32, 88)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(601, 137)
        Me.Frame1.TabIndex = 13
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Source Value"
        '
        'txtSourceConstant
        '
        Me.txtSourceConstant.AcceptsReturn = True
        Me.txtSourceConstant.BackColor = System.Drawing.SystemColors.Window
        Me.txtSourceConstant.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSourceConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSourceConstant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSourceConstant.Location = New System.Drawing.Point(144, 48)
        Me.txtSourceConstant.MaxLength = 0
        Me.txtSourceConstant.Name = "txtSourceConstant"
        Me.txtSourceConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSourceConstant.Size = New System.Drawing.Size(441, 23)
        Me.txtSourceConstant.TabIndex = 18
        '
        'cboSourceVariable
        '
        Me.cboSourceVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboSourceVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSourceVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSourceVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSourceVariable.Location = New System.Drawing.Point(144, 72)
        Me.cboSourceVariable.Name = "cboSourceVariable"
        Me.cboSourceVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSourceVariable.Size = New System.Drawing.Size(441, 24)
        Me.cboSourceVariable.TabIndex = 17
        '
        'optSourceTypeConstant
        '
        Me.optSourceTypeConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optSourceTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSourceTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSourceTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSourceTypeConstant.Location = New System.Drawing.Point(40, 48)
        Me.optSourceTypeConstant.Name = "optSourceTypeConstant"
        Me.optSourceTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSourceTypeConstant.Size = New System.Drawing.Size(86, 18)
        Me.optSourceTypeConstant.TabIndex = 16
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
        Me.optSourceTypeDevice.Location = New System.Drawing.Point(40, 96)
        Me.optSourceTypeDevice.Name = "optSourceTypeDevice"
        Me.optSourceTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSourceTypeDevice.Size = New System.Drawing.Size(86, 19)
        Me.optSourceTypeDevice.TabIndex = 15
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
        Me.optSourceTypeVariable.Location = New System.Drawing.Point(40, 72)
        Me.optSourceTypeVariable.Name = "optSourceTypeVariable"
        Me.optSourceTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSourceTypeVariable.Size = New System.Drawing.Size(86, 18)
        Me.optSourceTypeVariable.TabIndex = 14
        Me.optSourceTypeVariable.TabStop = True
        Me.optSourceTypeVariable.Text = "Variable"
        Me.optSourceTypeVariable.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(57, 17)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Type"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optComparedToTypeConstant)
        Me.Frame2.Controls.Add(Me.optComparedToTypeDevice)
        Me.Frame2.Controls.Add(Me.optComparedToTypeVariable)
        Me.Frame2.Controls.Add(Me.txtComparedToConstant)
        Me.Frame2.Controls.Add(Me.cboComparedToVariable)
        Me.Frame2.Controls.Add(Me.lblNonPrintableASCIIEnabled)
        Me.Frame2.Controls.Add(Me.Label6)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(32, 325)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(601, 137)
        Me.Frame2.TabIndex = 6
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Compared To Value"
        '
        'optComparedToTypeConstant
        '
        Me.optComparedToTypeConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optComparedToTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optComparedToTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optComparedToTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optComparedToTypeConstant.Location = New System.Drawing.Point(32, 48)
        Me.optComparedToTypeConstant.Name = "optComparedToTypeConstant"
        Me.optComparedToTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optComparedToTypeConstant.Size = New System.Drawing.Size(94, 18)
        Me.optComparedToTypeConstant.TabIndex = 11
        Me.optComparedToTypeConstant.TabStop = True
        Me.optComparedToTypeConstant.Text = "Constant"
        Me.optComparedToTypeConstant.UseVisualStyleBackColor = False
        '
        'optComparedToTypeDevice
        '
        Me.optComparedToTypeDevice.BackColor = System.Drawing.SystemColors.Control
        Me.optComparedToTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.optComparedToTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optComparedToTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optComparedToTypeDevice.Location = New System.Drawing.Point(32, 96)
        Me.optComparedToTypeDevice.Name = "optComparedToTypeDevice"
        Me.optComparedToTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optComparedToTypeDevice.Size = New System.Drawing.Size(94, 18)
        Me.optComparedToTypeDevice.TabIndex = 10
        Me.optComparedToTypeDevice.TabStop = True
        Me.optComparedToTypeDevice.Text = "Device"
        Me.optComparedToTypeDevice.UseVisualStyleBackColor = False
        '
        'optComparedToTypeVariable
        '
        Me.optComparedToTypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optComparedToTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optComparedToTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optComparedToTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optComparedToTypeVariable.Location = New System.Drawing.Point(32, 72)
        Me.optComparedToTypeVariable.Name = "optComparedToTypeVariable"
        Me.optComparedToTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optComparedToTypeVariable.Size = New System.Drawing.Size(94, 18)
        Me.optComparedToTypeVariable.TabIndex = 9
        Me.optComparedToTypeVariable.TabStop = True
        Me.optComparedToTypeVariable.Text = "Variable"
        Me.optComparedToTypeVariable.UseVisualStyleBackColor = False
        '
        'txtComparedToConstant
        '
        Me.txtComparedToConstant.AcceptsReturn = True
        Me.txtComparedToConstant.BackColor = System.Drawing.SystemColors.Window
        Me.txtComparedToConstant.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtComparedToConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtComparedToConstant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtComparedToConstant.Location = New System.Drawing.Point(144, 48)
        Me.txtComparedToConstant.MaxLength = 0
        Me.txtComparedToConstant.Name = "txtComparedToConstant"
        Me.txtComparedToConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtComparedToConstant.Size = New System.Drawing.Size(441, 23)
        Me.txtComparedToConstant.TabIndex = 8
        '
        'cboComparedToVariable
        '
        Me.cboComparedToVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboComparedToVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboComparedToVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboComparedToVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboComparedToVariable.Location = New System.Drawing.Point(144, 72)
        Me.cboComparedToVariable.Name = "cboComparedToVariable"
        Me.cboComparedToVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboComparedToVariable.Size = New System.Drawing.Size(441, 24)
        Me.cboComparedToVariable.TabIndex = 7
        '
        'lblNonPrintableASCIIEnabled
        '
        Me.lblNonPrintableASCIIEnabled.BackColor = System.Drawing.SystemColors.Control
        Me.lblNonPrintableASCIIEnabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNonPrintableASCIIEnabled.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNonPrintableASCIIEnabled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNonPrintableASCIIEnabled.Location = New System.Drawing.Point(88, 117)
        Me.lblNonPrintableASCIIEnabled.Name = "lblNonPrintableASCIIEnabled"
        Me.lblNonPrintableASCIIEnabled.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNonPrintableASCIIEnabled.Size = New System.Drawing.Size(169, 17)
        Me.lblNonPrintableASCIIEnabled.TabIndex = 20
        Me.lblNonPrintableASCIIEnabled.Text = "* Non Printable ASCII Enabled *"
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
        Me.Label6.Size = New System.Drawing.Size(57, 17)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Type"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.cboContainsInstancecountVariable)
        Me.Frame3.Controls.Add(Me.cboContainsStartpositionVariable)
        Me.Frame3.Controls.Add(Me.Label2)
        Me.Frame3.Controls.Add(Me.Label1)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(32, 479)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(601, 89)
        Me.Frame3.TabIndex = 4
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Results"
        '
        'cboContainsInstancecountVariable
        '
        Me.cboContainsInstancecountVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboContainsInstancecountVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboContainsInstancecountVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboContainsInstancecountVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboContainsInstancecountVariable.Location = New System.Drawing.Point(112, 56)
        Me.cboContainsInstancecountVariable.Name = "cboContainsInstancecountVariable"
        Me.cboContainsInstancecountVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboContainsInstancecountVariable.Size = New System.Drawing.Size(473, 24)
        Me.cboContainsInstancecountVariable.TabIndex = 21
        Me.cboContainsInstancecountVariable.Text = "Combo1"
        '
        'cboContainsStartpositionVariable
        '
        Me.cboContainsStartpositionVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboContainsStartpositionVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboContainsStartpositionVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboContainsStartpositionVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboContainsStartpositionVariable.Location = New System.Drawing.Point(112, 24)
        Me.cboContainsStartpositionVariable.Name = "cboContainsStartpositionVariable"
        Me.cboContainsStartpositionVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboContainsStartpositionVariable.Size = New System.Drawing.Size(473, 24)
        Me.cboContainsStartpositionVariable.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(16, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(89, 17)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Instance Count"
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
        Me.Label1.Size = New System.Drawing.Size(73, 17)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "First Position"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cboCompareOperator)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(32, 241)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(601, 65)
        Me.Frame4.TabIndex = 2
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Compare Operator"
        '
        'cboCompareOperator
        '
        Me.cboCompareOperator.BackColor = System.Drawing.SystemColors.Window
        Me.cboCompareOperator.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboCompareOperator.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCompareOperator.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCompareOperator.Location = New System.Drawing.Point(144, 26)
        Me.cboCompareOperator.Name = "cboCompareOperator"
        Me.cboCompareOperator.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboCompareOperator.Size = New System.Drawing.Size(441, 24)
        Me.cboCompareOperator.TabIndex = 3
        '
        'cmdCancell
        '
        Me.cmdCancell.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancell.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancell.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancell.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancell.Location = New System.Drawing.Point(352, 584)
        Me.cmdCancell.Name = "cmdCancell"
        Me.cmdCancell.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancell.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancell.TabIndex = 1
        Me.cmdCancell.Text = "Cancel"
        Me.cmdCancell.UseVisualStyleBackColor = False
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Location = New System.Drawing.Point(176, 584)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(81, 25)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "OK"
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'dlgIfCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(643, 621)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.cmdCancell)
        Me.Controls.Add(Me.cmdOk)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(105, 112)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgIfCell"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "If Editor"
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
