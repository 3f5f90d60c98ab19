<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgFileManagerCell
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public WithEvents cboStatusVariable As System.Windows.Forms.ComboBox
    Public WithEvents Frame9 As System.Windows.Forms.GroupBox
    Public WithEvents txtDirSearchPattern As System.Windows.Forms.TextBox
    Public WithEvents cboOperator As System.Windows.Forms.ComboBox
    Public WithEvents lblDirSearchPattern As System.Windows.Forms.Label
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents optResultVariable As System.Windows.Forms.RadioButton
    Public WithEvents optResultArrayVariable As System.Windows.Forms.RadioButton
    Public WithEvents cboArrayStartVariable As System.Windows.Forms.ComboBox
    Public WithEvents optArrayStartConstant As System.Windows.Forms.RadioButton
    Public WithEvents optArrayStartVariable As System.Windows.Forms.RadioButton
    Public WithEvents txtArrayStartConstant As System.Windows.Forms.TextBox
    Public WithEvents Frame11 As System.Windows.Forms.GroupBox
    Public WithEvents txtArrayLengthConstant As System.Windows.Forms.TextBox
    Public WithEvents optArrayLengthVariable As System.Windows.Forms.RadioButton
    Public WithEvents optArrayLengthConstant As System.Windows.Forms.RadioButton
    Public WithEvents cboArrayLengthVariable As System.Windows.Forms.ComboBox
    Public WithEvents Frame10 As System.Windows.Forms.GroupBox
    Public WithEvents cboResultVariable As System.Windows.Forms.ComboBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Frame8 As System.Windows.Forms.GroupBox
    Public WithEvents optDestSuffixTypeVariable As System.Windows.Forms.RadioButton
    Public WithEvents optDestSuffixTypeConstant As System.Windows.Forms.RadioButton
    Public WithEvents cboDestSuffix As System.Windows.Forms.ComboBox
    Public WithEvents txtDestSuffix As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents optDestTypeVariable As System.Windows.Forms.RadioButton
    Public WithEvents optDestTypeDevice As System.Windows.Forms.RadioButton
    Public WithEvents optDestTypeConstant As System.Windows.Forms.RadioButton
    Public WithEvents txtDest As System.Windows.Forms.TextBox
    Public WithEvents cboDest As System.Windows.Forms.ComboBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents optSourcePrefixTypeVariable As System.Windows.Forms.RadioButton
    Public WithEvents optSourcePrefixTypeConstant As System.Windows.Forms.RadioButton
    Public WithEvents cboSourcePrefix As System.Windows.Forms.ComboBox
    Public WithEvents txtSourcePrefix As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents optSourceSuffixTypeVariable As System.Windows.Forms.RadioButton
    Public WithEvents optSourceSuffixTypeConstant As System.Windows.Forms.RadioButton
    Public WithEvents cboSourceSuffix As System.Windows.Forms.ComboBox
    Public WithEvents txtSourceSuffix As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents optSourceTypeVariable As System.Windows.Forms.RadioButton
    Public WithEvents optSourceTypeDevice As System.Windows.Forms.RadioButton
    Public WithEvents optSourceTypeConstant As System.Windows.Forms.RadioButton
    Public WithEvents txtSource As System.Windows.Forms.TextBox
    Public WithEvents cboSource As System.Windows.Forms.ComboBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Frame5 As System.Windows.Forms.GroupBox
    Public WithEvents optDestPrefixTypeVariable As System.Windows.Forms.RadioButton
    Public WithEvents optDestPrefixTypeConstant As System.Windows.Forms.RadioButton
    Public WithEvents cboDestPrefix As System.Windows.Forms.ComboBox
    Public WithEvents txtDestPrefix As System.Windows.Forms.TextBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    Public WithEvents cmdCancell As System.Windows.Forms.Button
    Public WithEvents cmdOk As System.Windows.Forms.Button
    Public ToolTip1 As System.Windows.Forms.ToolTip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame9 = New System.Windows.Forms.GroupBox()
        Me.cboStatusVariable = New System.Windows.Forms.ComboBox()
        Me.Frame7 = New System.Windows.Forms.GroupBox()
        Me.txtDirSearchPattern = New System.Windows.Forms.TextBox()
        Me.cboOperator = New System.Windows.Forms.ComboBox()
        Me.lblDirSearchPattern = New System.Windows.Forms.Label()
        Me.Frame8 = New System.Windows.Forms.GroupBox()
        Me.optResultVariable = New System.Windows.Forms.RadioButton()
        Me.optResultArrayVariable = New System.Windows.Forms.RadioButton()
        Me.Frame11 = New System.Windows.Forms.GroupBox()
        Me.cboArrayStartVariable = New System.Windows.Forms.ComboBox()
        Me.optArrayStartConstant = New System.Windows.Forms.RadioButton()
        Me.optArrayStartVariable = New System.Windows.Forms.RadioButton()
        Me.txtArrayStartConstant = New System.Windows.Forms.TextBox()
        Me.Frame10 = New System.Windows.Forms.GroupBox()
        Me.txtArrayLengthConstant = New System.Windows.Forms.TextBox()
        Me.optArrayLengthVariable = New System.Windows.Forms.RadioButton()
        Me.optArrayLengthConstant = New System.Windows.Forms.RadioButton()
        Me.cboArrayLengthVariable = New System.Windows.Forms.ComboBox()
        Me.cboResultVariable = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Frame3 = New System.Windows.Forms.GroupBox()
        Me.optDestSuffixTypeVariable = New System.Windows.Forms.RadioButton()
        Me.optDestSuffixTypeConstant = New System.Windows.Forms.RadioButton()
        Me.cboDestSuffix = New System.Windows.Forms.ComboBox()
        Me.txtDestSuffix = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.optDestTypeVariable = New System.Windows.Forms.RadioButton()
        Me.optDestTypeDevice = New System.Windows.Forms.RadioButton()
        Me.optDestTypeConstant = New System.Windows.Forms.RadioButton()
        Me.txtDest = New System.Windows.Forms.TextBox()
        Me.cboDest = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.optSourcePrefixTypeVariable = New System.Windows.Forms.RadioButton()
        Me.optSourcePrefixTypeConstant = New System.Windows.Forms.RadioButton()
        Me.cboSourcePrefix = New System.Windows.Forms.ComboBox()
        Me.txtSourcePrefix = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.optSourceSuffixTypeVariable = New System.Windows.Forms.RadioButton()
        Me.optSourceSuffixTypeConstant = New System.Windows.Forms.RadioButton()
        Me.cboSourceSuffix = New System.Windows.Forms.ComboBox()
        Me.txtSourceSuffix = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Frame5 = New System.Windows.Forms.GroupBox()
        Me.optSourceTypeVariable = New System.Windows.Forms.RadioButton()
        Me.optSourceTypeDevice = New System.Windows.Forms.RadioButton()
        Me.optSourceTypeConstant = New System.Windows.Forms.RadioButton()
        Me.txtSource = New System.Windows.Forms.TextBox()
        Me.cboSource = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Frame6 = New System.Windows.Forms.GroupBox()
        Me.optDestPrefixTypeVariable = New System.Windows.Forms.RadioButton()
        Me.optDestPrefixTypeConstant = New System.Windows.Forms.RadioButton()
        Me.cboDestPrefix = New System.Windows.Forms.ComboBox()
        Me.txtDestPrefix = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmdCancell = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.Frame9.SuspendLayout()
        Me.Frame7.SuspendLayout()
        Me.Frame8.SuspendLayout()
        Me.Frame11.SuspendLayout()
        Me.Frame10.SuspendLayout()
        Me.Frame3.SuspendLayout()
        Me.Frame2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.Frame5.SuspendLayout()
        Me.Frame6.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame9
        '
        Me.Frame9.BackColor = System.Drawing.SystemColors.Control
        Me.Frame9.Controls.Add(Me.cboStatusVariable)
        Me.Frame9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame9.Location = New System.Drawing.Point(26, 493)
        Me.Frame9.Name = "Frame9"
        Me.Frame9.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame9.Size = New System.Drawing.Size(255, 57)
        Me.Frame9.TabIndex = 44
        Me.Frame9.TabStop = False
        Me.Frame9.Text = "Operation Status Variable"
        '
        'cboStatusVariable
        '
        Me.cboStatusVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboStatusVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboStatusVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStatusVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboStatusVariable.Location = New System.Drawing.Point(40, 24)
        Me.cboStatusVariable.Name = "cboStatusVariable"
        Me.cboStatusVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboStatusVariable.Size = New System.Drawing.Size(193, 24)
        Me.cboStatusVariable.TabIndex = 45
        '
        'Frame7
        '
        Me.Frame7.BackColor = System.Drawing.SystemColors.Control
        Me.Frame7.Controls.Add(Me.txtDirSearchPattern)
        Me.Frame7.Controls.Add(Me.cboOperator)
        Me.Frame7.Controls.Add(Me.lblDirSearchPattern)
        Me.Frame7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame7.Location = New System.Drawing.Point(26, 395)
        Me.Frame7.Name = "Frame7"
        Me.Frame7.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame7.Size = New System.Drawing.Size(255, 87)
        Me.Frame7.TabIndex = 42
        Me.Frame7.TabStop = False
        Me.Frame7.Text = "Operator"
        '
        'txtDirSearchPattern
        '
        Me.txtDirSearchPattern.AcceptsReturn = True
        Me.txtDirSearchPattern.BackColor = System.Drawing.SystemColors.Window
        Me.txtDirSearchPattern.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDirSearchPattern.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDirSearchPattern.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDirSearchPattern.Location = New System.Drawing.Point(40, 60)
        Me.txtDirSearchPattern.MaxLength = 0
        Me.txtDirSearchPattern.Name = "txtDirSearchPattern"
        Me.txtDirSearchPattern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDirSearchPattern.Size = New System.Drawing.Size(193, 23)
        Me.txtDirSearchPattern.TabIndex = 60
        '
        'cboOperator
        '
        Me.cboOperator.BackColor = System.Drawing.SystemColors.Window
        Me.cboOperator.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboOperator.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOperator.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOperator.Location = New System.Drawing.Point(40, 19)
        Me.cboOperator.Name = "cboOperator"
        Me.cboOperator.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboOperator.Size = New System.Drawing.Size(193, 24)
        Me.cboOperator.TabIndex = 43
        '
        'lblDirSearchPattern
        '
        Me.lblDirSearchPattern.BackColor = System.Drawing.SystemColors.Control
        Me.lblDirSearchPattern.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDirSearchPattern.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDirSearchPattern.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDirSearchPattern.Location = New System.Drawing.Point(72, 44)
        Me.lblDirSearchPattern.Name = "lblDirSearchPattern"
        Me.lblDirSearchPattern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDirSearchPattern.Size = New System.Drawing.Size(105, 17)
        Me.lblDirSearchPattern.TabIndex = 59
        Me.lblDirSearchPattern.Text = "Dir Search Pattern"
        '
        'Frame8
        '
        Me.Frame8.BackColor = System.Drawing.SystemColors.Control
        Me.Frame8.Controls.Add(Me.optResultVariable)
        Me.Frame8.Controls.Add(Me.optResultArrayVariable)
        Me.Frame8.Controls.Add(Me.Frame11)
        Me.Frame8.Controls.Add(Me.Frame10)
        Me.Frame8.Controls.Add(Me.cboResultVariable)
        Me.Frame8.Controls.Add(Me.Label4)
        Me.Frame8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame8.Location = New System.Drawing.Point(296, 395)
        Me.Frame8.Name = "Frame8"
        Me.Frame8.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame8.Size = New System.Drawing.Size(497, 179)
        Me.Frame8.TabIndex = 40
        Me.Frame8.TabStop = False
        Me.Frame8.Text = "Result Variable"
        '
        'optResultVariable
        '
        Me.optResultVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optResultVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optResultVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optResultVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optResultVariable.Location = New System.Drawing.Point(16, 64)
        Me.optResultVariable.Name = "optResultVariable"
        Me.optResultVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optResultVariable.Size = New System.Drawing.Size(105, 17)
        Me.optResultVariable.TabIndex = 57
        Me.optResultVariable.TabStop = True
        Me.optResultVariable.Text = "Variable"
        Me.optResultVariable.UseVisualStyleBackColor = False
        '
        'optResultArrayVariable
        '
        Me.optResultArrayVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optResultArrayVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optResultArrayVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optResultArrayVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optResultArrayVariable.Location = New System.Drawing.Point(16, 88)
        Me.optResultArrayVariable.Name = "optResultArrayVariable"
        Me.optResultArrayVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optResultArrayVariable.Size = New System.Drawing.Size(97, 17)
        Me.optResultArrayVariable.TabIndex = 56
        Me.optResultArrayVariable.TabStop = True
        Me.optResultArrayVariable.Text = "Array Variable"
        Me.optResultArrayVariable.UseVisualStyleBackColor = False
        '
        'Frame11
        '
        Me.Frame11.BackColor = System.Drawing.SystemColors.Control
        Me.Frame11.Controls.Add(Me.cboArrayStartVariable)
        Me.Frame11.Controls.Add(Me.optArrayStartConstant)
        Me.Frame11.Controls.Add(Me.optArrayStartVariable)
        Me.Frame11.Controls.Add(Me.txtArrayStartConstant)
        Me.Frame11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame11.Location = New System.Drawing.Point(226, 16)
        Me.Frame11.Name = "Frame11"
        Me.Frame11.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame11.Size = New System.Drawing.Size(265, 73)
        Me.Frame11.TabIndex = 51
        Me.Frame11.TabStop = False
        Me.Frame11.Text = "Array Variable - Start Index Type"
        '
        'cboArrayStartVariable
        '
        Me.cboArrayStartVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboArrayStartVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboArrayStartVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboArrayStartVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboArrayStartVariable.Location = New System.Drawing.Point(108, 48)
        Me.cboArrayStartVariable.Name = "cboArrayStartVariable"
        Me.cboArrayStartVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboArrayStartVariable.Size = New System.Drawing.Size(153, 24)
        Me.cboArrayStartVariable.TabIndex = 55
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
        Me.optArrayStartConstant.Size = New System.Drawing.Size(87, 17)
        Me.optArrayStartConstant.TabIndex = 54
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
        Me.optArrayStartVariable.Size = New System.Drawing.Size(87, 17)
        Me.optArrayStartVariable.TabIndex = 53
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
        Me.txtArrayStartConstant.Location = New System.Drawing.Point(109, 24)
        Me.txtArrayStartConstant.MaxLength = 0
        Me.txtArrayStartConstant.Name = "txtArrayStartConstant"
        Me.txtArrayStartConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtArrayStartConstant.Size = New System.Drawing.Size(153, 23)
        Me.txtArrayStartConstant.TabIndex = 52
        '
        'Frame10
        '
        Me.Frame10.BackColor = System.Drawing.SystemColors.Control
        Me.Frame10.Controls.Add(Me.txtArrayLengthConstant)
        Me.Frame10.Controls.Add(Me.optArrayLengthVariable)
        Me.Frame10.Controls.Add(Me.optArrayLengthConstant)
        Me.Frame10.Controls.Add(Me.cboArrayLengthVariable)
        Me.Frame10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame10.Location = New System.Drawing.Point(226, 96)
        Me.Frame10.Name = "Frame10"
        Me.Frame10.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame10.Size = New System.Drawing.Size(265, 73)
        Me.Frame10.TabIndex = 46
        Me.Frame10.TabStop = False
        Me.Frame10.Text = "Array Variable - Length Type"
        '
        'txtArrayLengthConstant
        '
        Me.txtArrayLengthConstant.AcceptsReturn = True
        Me.txtArrayLengthConstant.BackColor = System.Drawing.SystemColors.Window
        Me.txtArrayLengthConstant.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtArrayLengthConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArrayLengthConstant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtArrayLengthConstant.Location = New System.Drawing.Point(109, 24)
        Me.txtArrayLengthConstant.MaxLength = 0
        Me.txtArrayLengthConstant.Name = "txtArrayLengthConstant"
        Me.txtArrayLengthConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtArrayLengthConstant.Size = New System.Drawing.Size(153, 23)
        Me.txtArrayLengthConstant.TabIndex = 50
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
        Me.optArrayLengthVariable.Size = New System.Drawing.Size(87, 17)
        Me.optArrayLengthVariable.TabIndex = 49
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
        Me.optArrayLengthConstant.Size = New System.Drawing.Size(87, 17)
        Me.optArrayLengthConstant.TabIndex = 48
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
        Me.cboArrayLengthVariable.Location = New System.Drawing.Point(109, 48)
        Me.cboArrayLengthVariable.Name = "cboArrayLengthVariable"
        Me.cboArrayLengthVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboArrayLengthVariable.Size = New System.Drawing.Size(153, 24)
        Me.cboArrayLengthVariable.TabIndex = 47
        '
        'cboResultVariable
        '
        Me.cboResultVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboResultVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboResultVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboResultVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboResultVariable.Location = New System.Drawing.Point(16, 120)
        Me.cboResultVariable.Name = "cboResultVariable"
        Me.cboResultVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboResultVariable.Size = New System.Drawing.Size(179, 24)
        Me.cboResultVariable.TabIndex = 41
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(24, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(41, 17)
        Me.Label4.TabIndex = 58
        Me.Label4.Text = "Type"
        '
        'Frame3
        '
        Me.Frame3.BackColor = System.Drawing.SystemColors.Control
        Me.Frame3.Controls.Add(Me.optDestSuffixTypeVariable)
        Me.Frame3.Controls.Add(Me.optDestSuffixTypeConstant)
        Me.Frame3.Controls.Add(Me.cboDestSuffix)
        Me.Frame3.Controls.Add(Me.txtDestSuffix)
        Me.Frame3.Controls.Add(Me.Label5)
        Me.Frame3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(418, 295)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(375, 93)
        Me.Frame3.TabIndex = 34
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Destination Suffix"
        '
        'optDestSuffixTypeVariable
        '
        Me.optDestSuffixTypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optDestSuffixTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDestSuffixTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDestSuffixTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDestSuffixTypeVariable.Location = New System.Drawing.Point(32, 64)
        Me.optDestSuffixTypeVariable.Name = "optDestSuffixTypeVariable"
        Me.optDestSuffixTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDestSuffixTypeVariable.Size = New System.Drawing.Size(93, 17)
        Me.optDestSuffixTypeVariable.TabIndex = 38
        Me.optDestSuffixTypeVariable.TabStop = True
        Me.optDestSuffixTypeVariable.Text = "Variable"
        Me.optDestSuffixTypeVariable.UseVisualStyleBackColor = False
        '
        'optDestSuffixTypeConstant
        '
        Me.optDestSuffixTypeConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optDestSuffixTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDestSuffixTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDestSuffixTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDestSuffixTypeConstant.Location = New System.Drawing.Point(32, 40)
        Me.optDestSuffixTypeConstant.Name = "optDestSuffixTypeConstant"
        Me.optDestSuffixTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDestSuffixTypeConstant.Size = New System.Drawing.Size(93, 17)
        Me.optDestSuffixTypeConstant.TabIndex = 37
        Me.optDestSuffixTypeConstant.TabStop = True
        Me.optDestSuffixTypeConstant.Text = "Constant"
        Me.optDestSuffixTypeConstant.UseVisualStyleBackColor = False
        '
        'cboDestSuffix
        '
        Me.cboDestSuffix.BackColor = System.Drawing.SystemColors.Window
        Me.cboDestSuffix.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDestSuffix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDestSuffix.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDestSuffix.Location = New System.Drawing.Point(165, 66)
        Me.cboDestSuffix.Name = "cboDestSuffix"
        Me.cboDestSuffix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDestSuffix.Size = New System.Drawing.Size(185, 24)
        Me.cboDestSuffix.TabIndex = 36
        '
        'txtDestSuffix
        '
        Me.txtDestSuffix.AcceptsReturn = True
        Me.txtDestSuffix.BackColor = System.Drawing.SystemColors.Window
        Me.txtDestSuffix.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDestSuffix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDestSuffix.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDestSuffix.Location = New System.Drawing.Point(165, 42)
        Me.txtDestSuffix.MaxLength = 0
        Me.txtDestSuffix.Name = "txtDestSuffix"
        Me.txtDestSuffix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDestSuffix.Size = New System.Drawing.Size(185, 23)
        Me.txtDestSuffix.TabIndex = 35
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
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "Source Type"
        '
        'Frame2
        '
        Me.Frame2.BackColor = System.Drawing.SystemColors.Control
        Me.Frame2.Controls.Add(Me.optDestTypeVariable)
        Me.Frame2.Controls.Add(Me.optDestTypeDevice)
        Me.Frame2.Controls.Add(Me.optDestTypeConstant)
        Me.Frame2.Controls.Add(Me.txtDest)
        Me.Frame2.Controls.Add(Me.cboDest)
        Me.Frame2.Controls.Add(Me.Label1)
        Me.Frame2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(418, 178)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(375, 113)
        Me.Frame2.TabIndex = 27
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Destination  Source"
        '
        'optDestTypeVariable
        '
        Me.optDestTypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optDestTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDestTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDestTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDestTypeVariable.Location = New System.Drawing.Point(40, 64)
        Me.optDestTypeVariable.Name = "optDestTypeVariable"
        Me.optDestTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDestTypeVariable.Size = New System.Drawing.Size(89, 17)
        Me.optDestTypeVariable.TabIndex = 32
        Me.optDestTypeVariable.TabStop = True
        Me.optDestTypeVariable.Text = "Variable"
        Me.optDestTypeVariable.UseVisualStyleBackColor = False
        '
        'optDestTypeDevice
        '
        Me.optDestTypeDevice.BackColor = System.Drawing.SystemColors.Control
        Me.optDestTypeDevice.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDestTypeDevice.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDestTypeDevice.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDestTypeDevice.Location = New System.Drawing.Point(40, 88)
        Me.optDestTypeDevice.Name = "optDestTypeDevice"
        Me.optDestTypeDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDestTypeDevice.Size = New System.Drawing.Size(89, 17)
        Me.optDestTypeDevice.TabIndex = 31
        Me.optDestTypeDevice.TabStop = True
        Me.optDestTypeDevice.Text = "Device"
        Me.optDestTypeDevice.UseVisualStyleBackColor = False
        '
        'optDestTypeConstant
        '
        Me.optDestTypeConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optDestTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDestTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDestTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDestTypeConstant.Location = New System.Drawing.Point(40, 40)
        Me.optDestTypeConstant.Name = "optDestTypeConstant"
        Me.optDestTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDestTypeConstant.Size = New System.Drawing.Size(89, 17)
        Me.optDestTypeConstant.TabIndex = 30
        Me.optDestTypeConstant.TabStop = True
        Me.optDestTypeConstant.Text = "Constant"
        Me.optDestTypeConstant.UseVisualStyleBackColor = False
        '
        'txtDest
        '
        Me.txtDest.AcceptsReturn = True
        Me.txtDest.BackColor = System.Drawing.SystemColors.Window
        Me.txtDest.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDest.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDest.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDest.Location = New System.Drawing.Point(173, 40)
        Me.txtDest.MaxLength = 0
        Me.txtDest.Name = "txtDest"
        Me.txtDest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDest.Size = New System.Drawing.Size(177, 23)
        Me.txtDest.TabIndex = 29
        '
        'cboDest
        '
        Me.cboDest.BackColor = System.Drawing.SystemColors.Window
        Me.cboDest.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDest.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDest.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDest.Location = New System.Drawing.Point(173, 64)
        Me.cboDest.Name = "cboDest"
        Me.cboDest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDest.Size = New System.Drawing.Size(177, 24)
        Me.cboDest.TabIndex = 28
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(32, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(113, 17)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Source Type"
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.optSourcePrefixTypeVariable)
        Me.Frame1.Controls.Add(Me.optSourcePrefixTypeConstant)
        Me.Frame1.Controls.Add(Me.cboSourcePrefix)
        Me.Frame1.Controls.Add(Me.txtSourcePrefix)
        Me.Frame1.Controls.Add(Me.Label7)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(26, 67)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(383, 105)
        Me.Frame1.TabIndex = 21
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Source Prefix"
        '
        'optSourcePrefixTypeVariable
        '
        Me.optSourcePrefixTypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optSourcePrefixTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSourcePrefixTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSourcePrefixTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSourcePrefixTypeVariable.Location = New System.Drawing.Point(32, 64)
        Me.optSourcePrefixTypeVariable.Name = "optSourcePrefixTypeVariable"
        Me.optSourcePrefixTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSourcePrefixTypeVariable.Size = New System.Drawing.Size(97, 17)
        Me.optSourcePrefixTypeVariable.TabIndex = 25
        Me.optSourcePrefixTypeVariable.TabStop = True
        Me.optSourcePrefixTypeVariable.Text = "Variable"
        Me.optSourcePrefixTypeVariable.UseVisualStyleBackColor = False
        '
        'optSourcePrefixTypeConstant
        '
        Me.optSourcePrefixTypeConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optSourcePrefixTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSourcePrefixTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSourcePrefixTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSourcePrefixTypeConstant.Location = New System.Drawing.Point(32, 41)
        Me.optSourcePrefixTypeConstant.Name = "optSourcePrefixTypeConstant"
        Me.optSourcePrefixTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSourcePrefixTypeConstant.Size = New System.Drawing.Size(100, 17)
        Me.optSourcePrefixTypeConstant.TabIndex = 24
        Me.optSourcePrefixTypeConstant.TabStop = True
        Me.optSourcePrefixTypeConstant.Text = "Constant"
        Me.optSourcePrefixTypeConstant.UseVisualStyleBackColor = False
        '
        'cboSourcePrefix
        '
        Me.cboSourcePrefix.BackColor = System.Drawing.SystemColors.Window
        Me.cboSourcePrefix.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSourcePrefix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSourcePrefix.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSourcePrefix.Location = New System.Drawing.Point(177, 64)
        Me.cboSourcePrefix.Name = "cboSourcePrefix"
        Me.cboSourcePrefix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSourcePrefix.Size = New System.Drawing.Size(184, 24)
        Me.cboSourcePrefix.TabIndex = 23
        '
        'txtSourcePrefix
        '
        Me.txtSourcePrefix.AcceptsReturn = True
        Me.txtSourcePrefix.BackColor = System.Drawing.SystemColors.Window
        Me.txtSourcePrefix.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSourcePrefix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSourcePrefix.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSourcePrefix.Location = New System.Drawing.Point(177, 37)
        Me.txtSourcePrefix.MaxLength = 0
        Me.txtSourcePrefix.Name = "txtSourcePrefix"
        Me.txtSourcePrefix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSourcePrefix.Size = New System.Drawing.Size(184, 23)
        Me.txtSourcePrefix.TabIndex = 22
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
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Source Type"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.optSourceSuffixTypeVariable)
        Me.Frame4.Controls.Add(Me.optSourceSuffixTypeConstant)
        Me.Frame4.Controls.Add(Me.cboSourceSuffix)
        Me.Frame4.Controls.Add(Me.txtSourceSuffix)
        Me.Frame4.Controls.Add(Me.Label2)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(26, 295)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(383, 92)
        Me.Frame4.TabIndex = 15
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "Suffix Info"
        '
        'optSourceSuffixTypeVariable
        '
        Me.optSourceSuffixTypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optSourceSuffixTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSourceSuffixTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSourceSuffixTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSourceSuffixTypeVariable.Location = New System.Drawing.Point(32, 64)
        Me.optSourceSuffixTypeVariable.Name = "optSourceSuffixTypeVariable"
        Me.optSourceSuffixTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSourceSuffixTypeVariable.Size = New System.Drawing.Size(81, 17)
        Me.optSourceSuffixTypeVariable.TabIndex = 19
        Me.optSourceSuffixTypeVariable.TabStop = True
        Me.optSourceSuffixTypeVariable.Text = "Variable"
        Me.optSourceSuffixTypeVariable.UseVisualStyleBackColor = False
        '
        'optSourceSuffixTypeConstant
        '
        Me.optSourceSuffixTypeConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optSourceSuffixTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSourceSuffixTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSourceSuffixTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSourceSuffixTypeConstant.Location = New System.Drawing.Point(32, 40)
        Me.optSourceSuffixTypeConstant.Name = "optSourceSuffixTypeConstant"
        Me.optSourceSuffixTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSourceSuffixTypeConstant.Size = New System.Drawing.Size(97, 17)
        Me.optSourceSuffixTypeConstant.TabIndex = 18
        Me.optSourceSuffixTypeConstant.TabStop = True
        Me.optSourceSuffixTypeConstant.Text = "Constant"
        Me.optSourceSuffixTypeConstant.UseVisualStyleBackColor = False
        '
        'cboSourceSuffix
        '
        Me.cboSourceSuffix.BackColor = System.Drawing.SystemColors.Window
        Me.cboSourceSuffix.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSourceSuffix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSourceSuffix.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSourceSuffix.Location = New System.Drawing.Point(182, 57)
        Me.cboSourceSuffix.Name = "cboSourceSuffix"
        Me.cboSourceSuffix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSourceSuffix.Size = New System.Drawing.Size(179, 24)
        Me.cboSourceSuffix.TabIndex = 17
        '
        'txtSourceSuffix
        '
        Me.txtSourceSuffix.AcceptsReturn = True
        Me.txtSourceSuffix.BackColor = System.Drawing.SystemColors.Window
        Me.txtSourceSuffix.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSourceSuffix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSourceSuffix.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSourceSuffix.Location = New System.Drawing.Point(182, 33)
        Me.txtSourceSuffix.MaxLength = 0
        Me.txtSourceSuffix.Name = "txtSourceSuffix"
        Me.txtSourceSuffix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSourceSuffix.Size = New System.Drawing.Size(179, 23)
        Me.txtSourceSuffix.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(24, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(113, 17)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "Source Type"
        '
        'Frame5
        '
        Me.Frame5.BackColor = System.Drawing.SystemColors.Control
        Me.Frame5.Controls.Add(Me.optSourceTypeVariable)
        Me.Frame5.Controls.Add(Me.optSourceTypeDevice)
        Me.Frame5.Controls.Add(Me.optSourceTypeConstant)
        Me.Frame5.Controls.Add(Me.txtSource)
        Me.Frame5.Controls.Add(Me.cboSource)
        Me.Frame5.Controls.Add(Me.Label3)
        Me.Frame5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame5.Location = New System.Drawing.Point(26, 178)
        Me.Frame5.Name = "Frame5"
        Me.Frame5.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame5.Size = New System.Drawing.Size(383, 113)
        Me.Frame5.TabIndex = 8
        Me.Frame5.TabStop = False
        Me.Frame5.Text = "Source"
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
        Me.optSourceTypeVariable.TabIndex = 13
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
        Me.optSourceTypeDevice.Size = New System.Drawing.Size(89, 17)
        Me.optSourceTypeDevice.TabIndex = 12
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
        Me.optSourceTypeConstant.Size = New System.Drawing.Size(93, 17)
        Me.optSourceTypeConstant.TabIndex = 11
        Me.optSourceTypeConstant.TabStop = True
        Me.optSourceTypeConstant.Text = "Constant"
        Me.optSourceTypeConstant.UseVisualStyleBackColor = False
        '
        'txtSource
        '
        Me.txtSource.AcceptsReturn = True
        Me.txtSource.BackColor = System.Drawing.SystemColors.Window
        Me.txtSource.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSource.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSource.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSource.Location = New System.Drawing.Point(177, 40)
        Me.txtSource.MaxLength = 0
        Me.txtSource.Name = "txtSource"
        Me.txtSource.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSource.Size = New System.Drawing.Size(184, 23)
        Me.txtSource.TabIndex = 10
        '
        'cboSource
        '
        Me.cboSource.BackColor = System.Drawing.SystemColors.Window
        Me.cboSource.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSource.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSource.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSource.Location = New System.Drawing.Point(177, 64)
        Me.cboSource.Name = "cboSource"
        Me.cboSource.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSource.Size = New System.Drawing.Size(184, 24)
        Me.cboSource.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(24, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(113, 17)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Source Type"
        '
        'Frame6
        '
        Me.Frame6.BackColor = System.Drawing.SystemColors.Control
        Me.Frame6.Controls.Add(Me.optDestPrefixTypeVariable)
        Me.Frame6.Controls.Add(Me.optDestPrefixTypeConstant)
        Me.Frame6.Controls.Add(Me.cboDestPrefix)
        Me.Frame6.Controls.Add(Me.txtDestPrefix)
        Me.Frame6.Controls.Add(Me.Label6)
        Me.Frame6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame6.Location = New System.Drawing.Point(418, 67)
        Me.Frame6.Name = "Frame6"
        Me.Frame6.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame6.Size = New System.Drawing.Size(375, 105)
        Me.Frame6.TabIndex = 2
        Me.Frame6.TabStop = False
        Me.Frame6.Text = "Destination Prefix"
        '
        'optDestPrefixTypeVariable
        '
        Me.optDestPrefixTypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optDestPrefixTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDestPrefixTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDestPrefixTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDestPrefixTypeVariable.Location = New System.Drawing.Point(32, 64)
        Me.optDestPrefixTypeVariable.Name = "optDestPrefixTypeVariable"
        Me.optDestPrefixTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDestPrefixTypeVariable.Size = New System.Drawing.Size(97, 17)
        Me.optDestPrefixTypeVariable.TabIndex = 6
        Me.optDestPrefixTypeVariable.TabStop = True
        Me.optDestPrefixTypeVariable.Text = "Variable"
        Me.optDestPrefixTypeVariable.UseVisualStyleBackColor = False
        '
        'optDestPrefixTypeConstant
        '
        Me.optDestPrefixTypeConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optDestPrefixTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDestPrefixTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDestPrefixTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDestPrefixTypeConstant.Location = New System.Drawing.Point(32, 40)
        Me.optDestPrefixTypeConstant.Name = "optDestPrefixTypeConstant"
        Me.optDestPrefixTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDestPrefixTypeConstant.Size = New System.Drawing.Size(97, 17)
        Me.optDestPrefixTypeConstant.TabIndex = 5
        Me.optDestPrefixTypeConstant.TabStop = True
        Me.optDestPrefixTypeConstant.Text = "Constant"
        Me.optDestPrefixTypeConstant.UseVisualStyleBackColor = False
        '
        'cboDestPrefix
        '
        Me.cboDestPrefix.BackColor = System.Drawing.SystemColors.Window
        Me.cboDestPrefix.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboDestPrefix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDestPrefix.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboDestPrefix.Location = New System.Drawing.Point(166, 64)
        Me.cboDestPrefix.Name = "cboDestPrefix"
        Me.cboDestPrefix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboDestPrefix.Size = New System.Drawing.Size(184, 24)
        Me.cboDestPrefix.TabIndex = 4
        '
        'txtDestPrefix
        '
        Me.txtDestPrefix.AcceptsReturn = True
        Me.txtDestPrefix.BackColor = System.Drawing.SystemColors.Window
        Me.txtDestPrefix.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDestPrefix.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDestPrefix.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDestPrefix.Location = New System.Drawing.Point(166, 40)
        Me.txtDestPrefix.MaxLength = 0
        Me.txtDestPrefix.Name = "txtDestPrefix"
        Me.txtDestPrefix.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDestPrefix.Size = New System.Drawing.Size(184, 23)
        Me.txtDestPrefix.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(16, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(65, 17)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Source Type"
        '
        'cmdCancell
        '
        Me.cmdCancell.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancell.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancell.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancell.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancell.Location = New System.Drawing.Point(166, 554)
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
        Me.cmdOk.Location = New System.Drawing.Point(78, 554)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(81, 25)
        Me.cmdOk.TabIndex = 0
        Me.cmdOk.Text = "OK"
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'dlgFileManagerCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(833, 585)
        Me.Controls.Add(Me.Frame9)
        Me.Controls.Add(Me.Frame7)
        Me.Controls.Add(Me.Frame8)
        Me.Controls.Add(Me.Frame3)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.Frame5)
        Me.Controls.Add(Me.Frame6)
        Me.Controls.Add(Me.cmdCancell)
        Me.Controls.Add(Me.cmdOk)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(126, 50)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgFileManagerCell"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "File Manager Editor"
        Me.Frame9.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame8.ResumeLayout(False)
        Me.Frame11.ResumeLayout(False)
        Me.Frame11.PerformLayout()
        Me.Frame10.ResumeLayout(False)
        Me.Frame10.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.Frame5.ResumeLayout(False)
        Me.Frame5.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
