<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgDBBrowserChildrenCell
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

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents cmdPageDown As System.Windows.Forms.Button
    Public WithEvents cmdPageUp As System.Windows.Forms.Button
	Public WithEvents _txtColumnLength_10 As System.Windows.Forms.TextBox
	Public WithEvents _cboColumnType_10 As System.Windows.Forms.ComboBox
	Public WithEvents _txtColumnLength_9 As System.Windows.Forms.TextBox
	Public WithEvents _cboColumnType_9 As System.Windows.Forms.ComboBox
	Public WithEvents _txtColumnLength_8 As System.Windows.Forms.TextBox
	Public WithEvents _txtColumnLength_7 As System.Windows.Forms.TextBox
	Public WithEvents _cboColumnType_7 As System.Windows.Forms.ComboBox
	Public WithEvents _txtColumnLength_6 As System.Windows.Forms.TextBox
	Public WithEvents _cboColumnType_6 As System.Windows.Forms.ComboBox
	Public WithEvents _txtColumnLength_5 As System.Windows.Forms.TextBox
	Public WithEvents _cboColumnType_5 As System.Windows.Forms.ComboBox
	Public WithEvents _txtColumnLength_4 As System.Windows.Forms.TextBox
	Public WithEvents _cboColumnType_4 As System.Windows.Forms.ComboBox
	Public WithEvents _txtColumnLength_3 As System.Windows.Forms.TextBox
	Public WithEvents _cboColumnType_3 As System.Windows.Forms.ComboBox
	Public WithEvents _txtColumnLength_2 As System.Windows.Forms.TextBox
	Public WithEvents _cboColumnType_2 As System.Windows.Forms.ComboBox
	Public WithEvents _txtColumnLength_1 As System.Windows.Forms.TextBox
	Public WithEvents _cboColumnType_1 As System.Windows.Forms.ComboBox
	Public WithEvents _txtCondition_10 As System.Windows.Forms.TextBox
	Public WithEvents _cboOperator_10 As System.Windows.Forms.ComboBox
	Public WithEvents _txtCondition_9 As System.Windows.Forms.TextBox
	Public WithEvents _cboOperator_9 As System.Windows.Forms.ComboBox
	Public WithEvents _txtCondition_8 As System.Windows.Forms.TextBox
	Public WithEvents _cboOperator_8 As System.Windows.Forms.ComboBox
	Public WithEvents _txtCondition_7 As System.Windows.Forms.TextBox
	Public WithEvents _cboOperator_7 As System.Windows.Forms.ComboBox
	Public WithEvents _txtCondition_6 As System.Windows.Forms.TextBox
	Public WithEvents _cboOperator_6 As System.Windows.Forms.ComboBox
	Public WithEvents _txtCondition_5 As System.Windows.Forms.TextBox
	Public WithEvents _cboOperator_5 As System.Windows.Forms.ComboBox
	Public WithEvents _txtCondition_4 As System.Windows.Forms.TextBox
	Public WithEvents _cboOperator_4 As System.Windows.Forms.ComboBox
	Public WithEvents _txtCondition_3 As System.Windows.Forms.TextBox
	Public WithEvents _cboOperator_3 As System.Windows.Forms.ComboBox
	Public WithEvents _txtCondition_2 As System.Windows.Forms.TextBox
	Public WithEvents _cboOperator_2 As System.Windows.Forms.ComboBox
	Public WithEvents _txtCondition_1 As System.Windows.Forms.TextBox
	Public WithEvents _cboOperator_1 As System.Windows.Forms.ComboBox
	Public WithEvents _cboVariable_1 As System.Windows.Forms.ComboBox
	Public WithEvents CancelButton_Renamed As System.Windows.Forms.Button
	Public WithEvents OKButton As System.Windows.Forms.Button
	Public WithEvents lblColumnLength As System.Windows.Forms.Label
	Public WithEvents lblColumnType As System.Windows.Forms.Label
	Public WithEvents _lblRowIndex_10 As System.Windows.Forms.Label
	Public WithEvents _lblRowIndex_9 As System.Windows.Forms.Label
	Public WithEvents _lblRowIndex_8 As System.Windows.Forms.Label
	Public WithEvents _lblRowIndex_7 As System.Windows.Forms.Label
	Public WithEvents _lblRowIndex_6 As System.Windows.Forms.Label
	Public WithEvents _lblRowIndex_5 As System.Windows.Forms.Label
	Public WithEvents _lblRowIndex_4 As System.Windows.Forms.Label
	Public WithEvents _lblRowIndex_3 As System.Windows.Forms.Label
	Public WithEvents _lblRowIndex_2 As System.Windows.Forms.Label
	Public WithEvents _lblRowIndex_1 As System.Windows.Forms.Label
	Public WithEvents lblCondition As System.Windows.Forms.Label
	Public WithEvents lblOperator As System.Windows.Forms.Label
	Public WithEvents lblFieldName As System.Windows.Forms.Label
	Public WithEvents lblVariable As System.Windows.Forms.Label
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents _cboVariable_2 As System.Windows.Forms.ComboBox
	Public WithEvents _cboVariable_3 As System.Windows.Forms.ComboBox
	Public WithEvents _cboVariable_4 As System.Windows.Forms.ComboBox
	Public WithEvents _cboVariable_5 As System.Windows.Forms.ComboBox
	Public WithEvents _cboVariable_6 As System.Windows.Forms.ComboBox
	Public WithEvents _cboVariable_7 As System.Windows.Forms.ComboBox
	Public WithEvents _cboVariable_8 As System.Windows.Forms.ComboBox
	Public WithEvents _cboVariable_9 As System.Windows.Forms.ComboBox
	Public WithEvents _cboVariable_10 As System.Windows.Forms.ComboBox
	Public WithEvents _cboColumnType_8 As System.Windows.Forms.ComboBox
	Friend WithEvents lblQueryType As System.Windows.Forms.Label
	Friend WithEvents _cboColumn_3 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboColumn_1 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboColumn_2 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboColumn_4 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboColumn_5 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboColumn_6 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboColumn_7 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboColumn_8 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboColumn_9 As System.Windows.Forms.ComboBox
	Friend WithEvents _cboColumn_10 As System.Windows.Forms.ComboBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdPageDown = New System.Windows.Forms.Button()
		Me.cmdPageUp = New System.Windows.Forms.Button()
		Me._txtColumnLength_10 = New System.Windows.Forms.TextBox()
		Me._cboColumnType_10 = New System.Windows.Forms.ComboBox()
		Me._txtColumnLength_9 = New System.Windows.Forms.TextBox()
		Me._cboColumnType_9 = New System.Windows.Forms.ComboBox()
		Me._txtColumnLength_8 = New System.Windows.Forms.TextBox()
		Me._txtColumnLength_7 = New System.Windows.Forms.TextBox()
		Me._cboColumnType_7 = New System.Windows.Forms.ComboBox()
		Me._txtColumnLength_6 = New System.Windows.Forms.TextBox()
		Me._cboColumnType_6 = New System.Windows.Forms.ComboBox()
		Me._txtColumnLength_5 = New System.Windows.Forms.TextBox()
		Me._cboColumnType_5 = New System.Windows.Forms.ComboBox()
		Me._txtColumnLength_4 = New System.Windows.Forms.TextBox()
		Me._cboColumnType_4 = New System.Windows.Forms.ComboBox()
		Me._txtColumnLength_3 = New System.Windows.Forms.TextBox()
		Me._cboColumnType_3 = New System.Windows.Forms.ComboBox()
		Me._txtColumnLength_2 = New System.Windows.Forms.TextBox()
		Me._cboColumnType_2 = New System.Windows.Forms.ComboBox()
		Me._txtColumnLength_1 = New System.Windows.Forms.TextBox()
		Me._cboColumnType_1 = New System.Windows.Forms.ComboBox()
		Me._txtCondition_10 = New System.Windows.Forms.TextBox()
		Me._cboOperator_10 = New System.Windows.Forms.ComboBox()
		Me._txtCondition_9 = New System.Windows.Forms.TextBox()
		Me._cboOperator_9 = New System.Windows.Forms.ComboBox()
		Me._txtCondition_8 = New System.Windows.Forms.TextBox()
		Me._cboOperator_8 = New System.Windows.Forms.ComboBox()
		Me._txtCondition_7 = New System.Windows.Forms.TextBox()
		Me._cboOperator_7 = New System.Windows.Forms.ComboBox()
		Me._txtCondition_6 = New System.Windows.Forms.TextBox()
		Me._cboOperator_6 = New System.Windows.Forms.ComboBox()
		Me._txtCondition_5 = New System.Windows.Forms.TextBox()
		Me._cboOperator_5 = New System.Windows.Forms.ComboBox()
		Me._txtCondition_4 = New System.Windows.Forms.TextBox()
		Me._cboOperator_4 = New System.Windows.Forms.ComboBox()
		Me._txtCondition_3 = New System.Windows.Forms.TextBox()
		Me._cboOperator_3 = New System.Windows.Forms.ComboBox()
		Me._txtCondition_2 = New System.Windows.Forms.TextBox()
		Me._cboOperator_2 = New System.Windows.Forms.ComboBox()
		Me._txtCondition_1 = New System.Windows.Forms.TextBox()
		Me._cboOperator_1 = New System.Windows.Forms.ComboBox()
		Me._cboVariable_1 = New System.Windows.Forms.ComboBox()
		Me.CancelButton_Renamed = New System.Windows.Forms.Button()
		Me.OKButton = New System.Windows.Forms.Button()
		Me.lblColumnLength = New System.Windows.Forms.Label()
		Me.lblColumnType = New System.Windows.Forms.Label()
		Me._lblRowIndex_10 = New System.Windows.Forms.Label()
		Me._lblRowIndex_9 = New System.Windows.Forms.Label()
		Me._lblRowIndex_8 = New System.Windows.Forms.Label()
		Me._lblRowIndex_7 = New System.Windows.Forms.Label()
		Me._lblRowIndex_6 = New System.Windows.Forms.Label()
		Me._lblRowIndex_5 = New System.Windows.Forms.Label()
		Me._lblRowIndex_4 = New System.Windows.Forms.Label()
		Me._lblRowIndex_3 = New System.Windows.Forms.Label()
		Me._lblRowIndex_2 = New System.Windows.Forms.Label()
		Me._lblRowIndex_1 = New System.Windows.Forms.Label()
		Me.lblCondition = New System.Windows.Forms.Label()
		Me.lblOperator = New System.Windows.Forms.Label()
		Me.lblFieldName = New System.Windows.Forms.Label()
		Me.lblVariable = New System.Windows.Forms.Label()
		Me.Label1 = New System.Windows.Forms.Label()
		Me._cboVariable_2 = New System.Windows.Forms.ComboBox()
		Me._cboVariable_3 = New System.Windows.Forms.ComboBox()
		Me._cboVariable_4 = New System.Windows.Forms.ComboBox()
		Me._cboVariable_5 = New System.Windows.Forms.ComboBox()
		Me._cboVariable_6 = New System.Windows.Forms.ComboBox()
		Me._cboVariable_7 = New System.Windows.Forms.ComboBox()
		Me._cboVariable_8 = New System.Windows.Forms.ComboBox()
		Me._cboVariable_9 = New System.Windows.Forms.ComboBox()
		Me._cboVariable_10 = New System.Windows.Forms.ComboBox()
		Me._cboColumnType_8 = New System.Windows.Forms.ComboBox()
		Me.lblQueryType = New System.Windows.Forms.Label()
		Me._cboColumn_3 = New System.Windows.Forms.ComboBox()
		Me._cboColumn_1 = New System.Windows.Forms.ComboBox()
		Me._cboColumn_2 = New System.Windows.Forms.ComboBox()
		Me._cboColumn_4 = New System.Windows.Forms.ComboBox()
		Me._cboColumn_5 = New System.Windows.Forms.ComboBox()
		Me._cboColumn_6 = New System.Windows.Forms.ComboBox()
		Me._cboColumn_7 = New System.Windows.Forms.ComboBox()
		Me._cboColumn_8 = New System.Windows.Forms.ComboBox()
		Me._cboColumn_9 = New System.Windows.Forms.ComboBox()
		Me._cboColumn_10 = New System.Windows.Forms.ComboBox()
		Me.SuspendLayout()
		'
		'cmdPageDown
		'
		Me.cmdPageDown.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdPageDown.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPageDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdPageDown.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPageDown.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPageDown.Location = New System.Drawing.Point(271, 391)
		Me.cmdPageDown.Name = "cmdPageDown"
		Me.cmdPageDown.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPageDown.Size = New System.Drawing.Size(171, 25)
		Me.cmdPageDown.TabIndex = 80
		Me.cmdPageDown.Text = "Save and Page Down"
		Me.cmdPageDown.UseVisualStyleBackColor = False
		'
		'cmdPageUp
		'
		Me.cmdPageUp.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdPageUp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPageUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdPageUp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPageUp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPageUp.Location = New System.Drawing.Point(498, 391)
		Me.cmdPageUp.Name = "cmdPageUp"
		Me.cmdPageUp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPageUp.Size = New System.Drawing.Size(176, 25)
		Me.cmdPageUp.TabIndex = 79
		Me.cmdPageUp.Text = "Save and Page Up"
		Me.cmdPageUp.UseVisualStyleBackColor = False
		'
		'_txtColumnLength_10
		'
		Me._txtColumnLength_10.AcceptsReturn = True
		Me._txtColumnLength_10.BackColor = System.Drawing.SystemColors.Window
		Me._txtColumnLength_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtColumnLength_10.Enabled = False
		Me._txtColumnLength_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtColumnLength_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtColumnLength_10.Location = New System.Drawing.Point(578, 328)
		Me._txtColumnLength_10.MaxLength = 0
		Me._txtColumnLength_10.Name = "_txtColumnLength_10"
		Me._txtColumnLength_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtColumnLength_10.Size = New System.Drawing.Size(57, 23)
		Me._txtColumnLength_10.TabIndex = 78
		Me._txtColumnLength_10.Text = "Text1"
		Me._txtColumnLength_10.Visible = False
		'
		'_cboColumnType_10
		'
		Me._cboColumnType_10.BackColor = System.Drawing.SystemColors.Window
		Me._cboColumnType_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboColumnType_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboColumnType_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboColumnType_10.Location = New System.Drawing.Point(473, 328)
		Me._cboColumnType_10.Name = "_cboColumnType_10"
		Me._cboColumnType_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboColumnType_10.Size = New System.Drawing.Size(92, 24)
		Me._cboColumnType_10.TabIndex = 77
		'
		'_txtColumnLength_9
		'
		Me._txtColumnLength_9.AcceptsReturn = True
		Me._txtColumnLength_9.BackColor = System.Drawing.SystemColors.Window
		Me._txtColumnLength_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtColumnLength_9.Enabled = False
		Me._txtColumnLength_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtColumnLength_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtColumnLength_9.Location = New System.Drawing.Point(578, 304)
		Me._txtColumnLength_9.MaxLength = 0
		Me._txtColumnLength_9.Name = "_txtColumnLength_9"
		Me._txtColumnLength_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtColumnLength_9.Size = New System.Drawing.Size(57, 23)
		Me._txtColumnLength_9.TabIndex = 76
		Me._txtColumnLength_9.Text = "Text1"
		Me._txtColumnLength_9.Visible = False
		'
		'_cboColumnType_9
		'
		Me._cboColumnType_9.BackColor = System.Drawing.SystemColors.Window
		Me._cboColumnType_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboColumnType_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboColumnType_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboColumnType_9.Location = New System.Drawing.Point(473, 304)
		Me._cboColumnType_9.Name = "_cboColumnType_9"
		Me._cboColumnType_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboColumnType_9.Size = New System.Drawing.Size(92, 24)
		Me._cboColumnType_9.TabIndex = 75
		'
		'_txtColumnLength_8
		'
		Me._txtColumnLength_8.AcceptsReturn = True
		Me._txtColumnLength_8.BackColor = System.Drawing.SystemColors.Window
		Me._txtColumnLength_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtColumnLength_8.Enabled = False
		Me._txtColumnLength_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtColumnLength_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtColumnLength_8.Location = New System.Drawing.Point(578, 280)
		Me._txtColumnLength_8.MaxLength = 0
		Me._txtColumnLength_8.Name = "_txtColumnLength_8"
		Me._txtColumnLength_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtColumnLength_8.Size = New System.Drawing.Size(57, 23)
		Me._txtColumnLength_8.TabIndex = 74
		Me._txtColumnLength_8.Text = "Text1"
		Me._txtColumnLength_8.Visible = False
		'
		'_txtColumnLength_7
		'
		Me._txtColumnLength_7.AcceptsReturn = True
		Me._txtColumnLength_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtColumnLength_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtColumnLength_7.Enabled = False
		Me._txtColumnLength_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtColumnLength_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtColumnLength_7.Location = New System.Drawing.Point(578, 256)
		Me._txtColumnLength_7.MaxLength = 0
		Me._txtColumnLength_7.Name = "_txtColumnLength_7"
		Me._txtColumnLength_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtColumnLength_7.Size = New System.Drawing.Size(57, 23)
		Me._txtColumnLength_7.TabIndex = 72
		Me._txtColumnLength_7.Text = "Text1"
		Me._txtColumnLength_7.Visible = False
		'
		'_cboColumnType_7
		'
		Me._cboColumnType_7.BackColor = System.Drawing.SystemColors.Window
		Me._cboColumnType_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboColumnType_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboColumnType_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboColumnType_7.Location = New System.Drawing.Point(473, 256)
		Me._cboColumnType_7.Name = "_cboColumnType_7"
		Me._cboColumnType_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboColumnType_7.Size = New System.Drawing.Size(92, 24)
		Me._cboColumnType_7.TabIndex = 71
		'
		'_txtColumnLength_6
		'
		Me._txtColumnLength_6.AcceptsReturn = True
		Me._txtColumnLength_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtColumnLength_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtColumnLength_6.Enabled = False
		Me._txtColumnLength_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtColumnLength_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtColumnLength_6.Location = New System.Drawing.Point(578, 232)
		Me._txtColumnLength_6.MaxLength = 0
		Me._txtColumnLength_6.Name = "_txtColumnLength_6"
		Me._txtColumnLength_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtColumnLength_6.Size = New System.Drawing.Size(57, 23)
		Me._txtColumnLength_6.TabIndex = 70
		Me._txtColumnLength_6.Text = "Text1"
		Me._txtColumnLength_6.Visible = False
		'
		'_cboColumnType_6
		'
		Me._cboColumnType_6.BackColor = System.Drawing.SystemColors.Window
		Me._cboColumnType_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboColumnType_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboColumnType_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboColumnType_6.Location = New System.Drawing.Point(473, 232)
		Me._cboColumnType_6.Name = "_cboColumnType_6"
		Me._cboColumnType_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboColumnType_6.Size = New System.Drawing.Size(92, 24)
		Me._cboColumnType_6.TabIndex = 69
		'
		'_txtColumnLength_5
		'
		Me._txtColumnLength_5.AcceptsReturn = True
		Me._txtColumnLength_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtColumnLength_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtColumnLength_5.Enabled = False
		Me._txtColumnLength_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtColumnLength_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtColumnLength_5.Location = New System.Drawing.Point(578, 208)
		Me._txtColumnLength_5.MaxLength = 0
		Me._txtColumnLength_5.Name = "_txtColumnLength_5"
		Me._txtColumnLength_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtColumnLength_5.Size = New System.Drawing.Size(57, 23)
		Me._txtColumnLength_5.TabIndex = 68
		Me._txtColumnLength_5.Text = "Text1"
		Me._txtColumnLength_5.Visible = False
		'
		'_cboColumnType_5
		'
		Me._cboColumnType_5.BackColor = System.Drawing.SystemColors.Window
		Me._cboColumnType_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboColumnType_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboColumnType_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboColumnType_5.Location = New System.Drawing.Point(473, 208)
		Me._cboColumnType_5.Name = "_cboColumnType_5"
		Me._cboColumnType_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboColumnType_5.Size = New System.Drawing.Size(92, 24)
		Me._cboColumnType_5.TabIndex = 67
		'
		'_txtColumnLength_4
		'
		Me._txtColumnLength_4.AcceptsReturn = True
		Me._txtColumnLength_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtColumnLength_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtColumnLength_4.Enabled = False
		Me._txtColumnLength_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtColumnLength_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtColumnLength_4.Location = New System.Drawing.Point(578, 184)
		Me._txtColumnLength_4.MaxLength = 0
		Me._txtColumnLength_4.Name = "_txtColumnLength_4"
		Me._txtColumnLength_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtColumnLength_4.Size = New System.Drawing.Size(57, 23)
		Me._txtColumnLength_4.TabIndex = 66
		Me._txtColumnLength_4.Text = "Text1"
		Me._txtColumnLength_4.Visible = False
		'
		'_cboColumnType_4
		'
		Me._cboColumnType_4.BackColor = System.Drawing.SystemColors.Window
		Me._cboColumnType_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboColumnType_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboColumnType_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboColumnType_4.Location = New System.Drawing.Point(473, 184)
		Me._cboColumnType_4.Name = "_cboColumnType_4"
		Me._cboColumnType_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboColumnType_4.Size = New System.Drawing.Size(92, 24)
		Me._cboColumnType_4.TabIndex = 65
		'
		'_txtColumnLength_3
		'
		Me._txtColumnLength_3.AcceptsReturn = True
		Me._txtColumnLength_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtColumnLength_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtColumnLength_3.Enabled = False
		Me._txtColumnLength_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtColumnLength_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtColumnLength_3.Location = New System.Drawing.Point(578, 160)
		Me._txtColumnLength_3.MaxLength = 0
		Me._txtColumnLength_3.Name = "_txtColumnLength_3"
		Me._txtColumnLength_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtColumnLength_3.Size = New System.Drawing.Size(57, 23)
		Me._txtColumnLength_3.TabIndex = 64
		Me._txtColumnLength_3.Text = "Text1"
		Me._txtColumnLength_3.Visible = False
		'
		'_cboColumnType_3
		'
		Me._cboColumnType_3.BackColor = System.Drawing.SystemColors.Window
		Me._cboColumnType_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboColumnType_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboColumnType_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboColumnType_3.Location = New System.Drawing.Point(473, 160)
		Me._cboColumnType_3.Name = "_cboColumnType_3"
		Me._cboColumnType_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboColumnType_3.Size = New System.Drawing.Size(92, 24)
		Me._cboColumnType_3.TabIndex = 63
		'
		'_txtColumnLength_2
		'
		Me._txtColumnLength_2.AcceptsReturn = True
		Me._txtColumnLength_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtColumnLength_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtColumnLength_2.Enabled = False
		Me._txtColumnLength_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtColumnLength_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtColumnLength_2.Location = New System.Drawing.Point(578, 136)
		Me._txtColumnLength_2.MaxLength = 0
		Me._txtColumnLength_2.Name = "_txtColumnLength_2"
		Me._txtColumnLength_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtColumnLength_2.Size = New System.Drawing.Size(57, 23)
		Me._txtColumnLength_2.TabIndex = 62
		Me._txtColumnLength_2.Text = "Text1"
		Me._txtColumnLength_2.Visible = False
		'
		'_cboColumnType_2
		'
		Me._cboColumnType_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboColumnType_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboColumnType_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboColumnType_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboColumnType_2.Location = New System.Drawing.Point(473, 136)
		Me._cboColumnType_2.Name = "_cboColumnType_2"
		Me._cboColumnType_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboColumnType_2.Size = New System.Drawing.Size(92, 24)
		Me._cboColumnType_2.TabIndex = 61
		'
		'_txtColumnLength_1
		'
		Me._txtColumnLength_1.AcceptsReturn = True
		Me._txtColumnLength_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtColumnLength_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtColumnLength_1.Enabled = False
		Me._txtColumnLength_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtColumnLength_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtColumnLength_1.Location = New System.Drawing.Point(578, 112)
		Me._txtColumnLength_1.MaxLength = 0
		Me._txtColumnLength_1.Name = "_txtColumnLength_1"
		Me._txtColumnLength_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtColumnLength_1.Size = New System.Drawing.Size(57, 23)
		Me._txtColumnLength_1.TabIndex = 60
		Me._txtColumnLength_1.Text = "Text1"
		Me._txtColumnLength_1.Visible = False
		'
		'_cboColumnType_1
		'
		Me._cboColumnType_1.BackColor = System.Drawing.SystemColors.Window
		Me._cboColumnType_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboColumnType_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboColumnType_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboColumnType_1.Location = New System.Drawing.Point(473, 112)
		Me._cboColumnType_1.Name = "_cboColumnType_1"
		Me._cboColumnType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboColumnType_1.Size = New System.Drawing.Size(92, 24)
		Me._cboColumnType_1.TabIndex = 59
		'
		'_txtCondition_10
		'
		Me._txtCondition_10.AcceptsReturn = True
		Me._txtCondition_10.BackColor = System.Drawing.SystemColors.Window
		Me._txtCondition_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCondition_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCondition_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCondition_10.Location = New System.Drawing.Point(727, 328)
		Me._txtCondition_10.MaxLength = 0
		Me._txtCondition_10.Name = "_txtCondition_10"
		Me._txtCondition_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCondition_10.Size = New System.Drawing.Size(211, 23)
		Me._txtCondition_10.TabIndex = 56
		Me._txtCondition_10.Text = "Text1"
		'
		'_cboOperator_10
		'
		Me._cboOperator_10.BackColor = System.Drawing.SystemColors.Window
		Me._cboOperator_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOperator_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboOperator_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboOperator_10.Location = New System.Drawing.Point(652, 328)
		Me._cboOperator_10.Name = "_cboOperator_10"
		Me._cboOperator_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOperator_10.Size = New System.Drawing.Size(57, 24)
		Me._cboOperator_10.TabIndex = 55
		'
		'_txtCondition_9
		'
		Me._txtCondition_9.AcceptsReturn = True
		Me._txtCondition_9.BackColor = System.Drawing.SystemColors.Window
		Me._txtCondition_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCondition_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCondition_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCondition_9.Location = New System.Drawing.Point(727, 304)
		Me._txtCondition_9.MaxLength = 0
		Me._txtCondition_9.Name = "_txtCondition_9"
		Me._txtCondition_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCondition_9.Size = New System.Drawing.Size(211, 23)
		Me._txtCondition_9.TabIndex = 51
		Me._txtCondition_9.Text = "Text1"
		'
		'_cboOperator_9
		'
		Me._cboOperator_9.BackColor = System.Drawing.SystemColors.Window
		Me._cboOperator_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOperator_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboOperator_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboOperator_9.Location = New System.Drawing.Point(652, 304)
		Me._cboOperator_9.Name = "_cboOperator_9"
		Me._cboOperator_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOperator_9.Size = New System.Drawing.Size(57, 24)
		Me._cboOperator_9.TabIndex = 50
		'
		'_txtCondition_8
		'
		Me._txtCondition_8.AcceptsReturn = True
		Me._txtCondition_8.BackColor = System.Drawing.SystemColors.Window
		Me._txtCondition_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCondition_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCondition_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCondition_8.Location = New System.Drawing.Point(727, 280)
		Me._txtCondition_8.MaxLength = 0
		Me._txtCondition_8.Name = "_txtCondition_8"
		Me._txtCondition_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCondition_8.Size = New System.Drawing.Size(211, 23)
		Me._txtCondition_8.TabIndex = 46
		Me._txtCondition_8.Text = "Text1"
		'
		'_cboOperator_8
		'
		Me._cboOperator_8.BackColor = System.Drawing.SystemColors.Window
		Me._cboOperator_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOperator_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboOperator_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboOperator_8.Location = New System.Drawing.Point(652, 280)
		Me._cboOperator_8.Name = "_cboOperator_8"
		Me._cboOperator_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOperator_8.Size = New System.Drawing.Size(57, 24)
		Me._cboOperator_8.TabIndex = 45
		'
		'_txtCondition_7
		'
		Me._txtCondition_7.AcceptsReturn = True
		Me._txtCondition_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtCondition_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCondition_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCondition_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCondition_7.Location = New System.Drawing.Point(727, 256)
		Me._txtCondition_7.MaxLength = 0
		Me._txtCondition_7.Name = "_txtCondition_7"
		Me._txtCondition_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCondition_7.Size = New System.Drawing.Size(211, 23)
		Me._txtCondition_7.TabIndex = 41
		Me._txtCondition_7.Text = "Text1"
		'
		'_cboOperator_7
		'
		Me._cboOperator_7.BackColor = System.Drawing.SystemColors.Window
		Me._cboOperator_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOperator_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboOperator_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboOperator_7.Location = New System.Drawing.Point(652, 256)
		Me._cboOperator_7.Name = "_cboOperator_7"
		Me._cboOperator_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOperator_7.Size = New System.Drawing.Size(57, 24)
		Me._cboOperator_7.TabIndex = 40
		'
		'_txtCondition_6
		'
		Me._txtCondition_6.AcceptsReturn = True
		Me._txtCondition_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtCondition_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCondition_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCondition_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCondition_6.Location = New System.Drawing.Point(727, 232)
		Me._txtCondition_6.MaxLength = 0
		Me._txtCondition_6.Name = "_txtCondition_6"
		Me._txtCondition_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCondition_6.Size = New System.Drawing.Size(211, 23)
		Me._txtCondition_6.TabIndex = 36
		Me._txtCondition_6.Text = "Text1"
		'
		'_cboOperator_6
		'
		Me._cboOperator_6.BackColor = System.Drawing.SystemColors.Window
		Me._cboOperator_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOperator_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboOperator_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboOperator_6.Location = New System.Drawing.Point(652, 232)
		Me._cboOperator_6.Name = "_cboOperator_6"
		Me._cboOperator_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOperator_6.Size = New System.Drawing.Size(57, 24)
		Me._cboOperator_6.TabIndex = 35
		'
		'_txtCondition_5
		'
		Me._txtCondition_5.AcceptsReturn = True
		Me._txtCondition_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtCondition_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCondition_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCondition_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCondition_5.Location = New System.Drawing.Point(727, 208)
		Me._txtCondition_5.MaxLength = 0
		Me._txtCondition_5.Name = "_txtCondition_5"
		Me._txtCondition_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCondition_5.Size = New System.Drawing.Size(211, 23)
		Me._txtCondition_5.TabIndex = 31
		Me._txtCondition_5.Text = "Text1"
		'
		'_cboOperator_5
		'
		Me._cboOperator_5.BackColor = System.Drawing.SystemColors.Window
		Me._cboOperator_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOperator_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboOperator_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboOperator_5.Location = New System.Drawing.Point(652, 208)
		Me._cboOperator_5.Name = "_cboOperator_5"
		Me._cboOperator_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOperator_5.Size = New System.Drawing.Size(57, 24)
		Me._cboOperator_5.TabIndex = 30
		'
		'_txtCondition_4
		'
		Me._txtCondition_4.AcceptsReturn = True
		Me._txtCondition_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtCondition_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCondition_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCondition_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCondition_4.Location = New System.Drawing.Point(727, 184)
		Me._txtCondition_4.MaxLength = 0
		Me._txtCondition_4.Name = "_txtCondition_4"
		Me._txtCondition_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCondition_4.Size = New System.Drawing.Size(211, 23)
		Me._txtCondition_4.TabIndex = 26
		Me._txtCondition_4.Text = "Text1"
		'
		'_cboOperator_4
		'
		Me._cboOperator_4.BackColor = System.Drawing.SystemColors.Window
		Me._cboOperator_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOperator_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboOperator_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboOperator_4.Location = New System.Drawing.Point(652, 184)
		Me._cboOperator_4.Name = "_cboOperator_4"
		Me._cboOperator_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOperator_4.Size = New System.Drawing.Size(57, 24)
		Me._cboOperator_4.TabIndex = 25
		'
		'_txtCondition_3
		'
		Me._txtCondition_3.AcceptsReturn = True
		Me._txtCondition_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtCondition_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCondition_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCondition_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCondition_3.Location = New System.Drawing.Point(727, 160)
		Me._txtCondition_3.MaxLength = 0
		Me._txtCondition_3.Name = "_txtCondition_3"
		Me._txtCondition_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCondition_3.Size = New System.Drawing.Size(211, 23)
		Me._txtCondition_3.TabIndex = 21
		Me._txtCondition_3.Text = "Text1"
		'
		'_cboOperator_3
		'
		Me._cboOperator_3.BackColor = System.Drawing.SystemColors.Window
		Me._cboOperator_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOperator_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboOperator_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboOperator_3.Location = New System.Drawing.Point(652, 160)
		Me._cboOperator_3.Name = "_cboOperator_3"
		Me._cboOperator_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOperator_3.Size = New System.Drawing.Size(57, 24)
		Me._cboOperator_3.TabIndex = 20
		'
		'_txtCondition_2
		'
		Me._txtCondition_2.AcceptsReturn = True
		Me._txtCondition_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtCondition_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCondition_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCondition_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCondition_2.Location = New System.Drawing.Point(727, 136)
		Me._txtCondition_2.MaxLength = 0
		Me._txtCondition_2.Name = "_txtCondition_2"
		Me._txtCondition_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCondition_2.Size = New System.Drawing.Size(211, 23)
		Me._txtCondition_2.TabIndex = 16
		Me._txtCondition_2.Text = "Text1"
		'
		'_cboOperator_2
		'
		Me._cboOperator_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboOperator_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOperator_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboOperator_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboOperator_2.Location = New System.Drawing.Point(652, 136)
		Me._cboOperator_2.Name = "_cboOperator_2"
		Me._cboOperator_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOperator_2.Size = New System.Drawing.Size(57, 24)
		Me._cboOperator_2.TabIndex = 15
		'
		'_txtCondition_1
		'
		Me._txtCondition_1.AcceptsReturn = True
		Me._txtCondition_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtCondition_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCondition_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCondition_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCondition_1.Location = New System.Drawing.Point(727, 112)
		Me._txtCondition_1.MaxLength = 0
		Me._txtCondition_1.Name = "_txtCondition_1"
		Me._txtCondition_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCondition_1.Size = New System.Drawing.Size(211, 23)
		Me._txtCondition_1.TabIndex = 11
		Me._txtCondition_1.Text = "Text1"
		'
		'_cboOperator_1
		'
		Me._cboOperator_1.BackColor = System.Drawing.SystemColors.Window
		Me._cboOperator_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboOperator_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboOperator_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboOperator_1.Location = New System.Drawing.Point(652, 112)
		Me._cboOperator_1.Name = "_cboOperator_1"
		Me._cboOperator_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboOperator_1.Size = New System.Drawing.Size(57, 24)
		Me._cboOperator_1.TabIndex = 10
		'
		'_cboVariable_1
		'
		Me._cboVariable_1.BackColor = System.Drawing.SystemColors.Window
		Me._cboVariable_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboVariable_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboVariable_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboVariable_1.Location = New System.Drawing.Point(51, 112)
		Me._cboVariable_1.Name = "_cboVariable_1"
		Me._cboVariable_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboVariable_1.Size = New System.Drawing.Size(169, 24)
		Me._cboVariable_1.TabIndex = 8
		'
		'CancelButton_Renamed
		'
		Me.CancelButton_Renamed.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.CancelButton_Renamed.Cursor = System.Windows.Forms.Cursors.Default
		Me.CancelButton_Renamed.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.CancelButton_Renamed.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CancelButton_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CancelButton_Renamed.Location = New System.Drawing.Point(498, 449)
		Me.CancelButton_Renamed.Name = "CancelButton_Renamed"
		Me.CancelButton_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CancelButton_Renamed.Size = New System.Drawing.Size(81, 25)
		Me.CancelButton_Renamed.TabIndex = 1
		Me.CancelButton_Renamed.Text = "Cancel"
		Me.CancelButton_Renamed.UseVisualStyleBackColor = False
		'
		'OKButton
		'
		Me.OKButton.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.OKButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.OKButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.OKButton.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OKButton.Location = New System.Drawing.Point(361, 449)
		Me.OKButton.Name = "OKButton"
		Me.OKButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OKButton.Size = New System.Drawing.Size(81, 25)
		Me.OKButton.TabIndex = 0
		Me.OKButton.Text = "OK"
		Me.OKButton.UseVisualStyleBackColor = False
		'
		'lblColumnLength
		'
		Me.lblColumnLength.BackColor = System.Drawing.SystemColors.Control
		Me.lblColumnLength.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblColumnLength.Enabled = False
		Me.lblColumnLength.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblColumnLength.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblColumnLength.Location = New System.Drawing.Point(576, 80)
		Me.lblColumnLength.Name = "lblColumnLength"
		Me.lblColumnLength.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblColumnLength.Size = New System.Drawing.Size(57, 33)
		Me.lblColumnLength.TabIndex = 58
		Me.lblColumnLength.Text = "Field Length"
		Me.lblColumnLength.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblColumnLength.Visible = False
		'
		'lblColumnType
		'
		Me.lblColumnType.BackColor = System.Drawing.SystemColors.Control
		Me.lblColumnType.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblColumnType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblColumnType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblColumnType.Location = New System.Drawing.Point(473, 88)
		Me.lblColumnType.Name = "lblColumnType"
		Me.lblColumnType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblColumnType.Size = New System.Drawing.Size(92, 17)
		Me.lblColumnType.TabIndex = 57
		Me.lblColumnType.Text = "Field Type"
		Me.lblColumnType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'_lblRowIndex_10
		'
		Me._lblRowIndex_10.BackColor = System.Drawing.SystemColors.Control
		Me._lblRowIndex_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRowIndex_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRowIndex_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblRowIndex_10.Location = New System.Drawing.Point(16, 328)
		Me._lblRowIndex_10.Name = "_lblRowIndex_10"
		Me._lblRowIndex_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRowIndex_10.Size = New System.Drawing.Size(33, 17)
		Me._lblRowIndex_10.TabIndex = 52
		Me._lblRowIndex_10.Text = "x"
		'
		'_lblRowIndex_9
		'
		Me._lblRowIndex_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblRowIndex_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRowIndex_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRowIndex_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblRowIndex_9.Location = New System.Drawing.Point(16, 304)
		Me._lblRowIndex_9.Name = "_lblRowIndex_9"
		Me._lblRowIndex_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRowIndex_9.Size = New System.Drawing.Size(33, 17)
		Me._lblRowIndex_9.TabIndex = 47
		Me._lblRowIndex_9.Text = "x"
		'
		'_lblRowIndex_8
		'
		Me._lblRowIndex_8.BackColor = System.Drawing.SystemColors.Control
		Me._lblRowIndex_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRowIndex_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRowIndex_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblRowIndex_8.Location = New System.Drawing.Point(16, 280)
		Me._lblRowIndex_8.Name = "_lblRowIndex_8"
		Me._lblRowIndex_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRowIndex_8.Size = New System.Drawing.Size(33, 17)
		Me._lblRowIndex_8.TabIndex = 42
		Me._lblRowIndex_8.Text = "x"
		'
		'_lblRowIndex_7
		'
		Me._lblRowIndex_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblRowIndex_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRowIndex_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRowIndex_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblRowIndex_7.Location = New System.Drawing.Point(16, 256)
		Me._lblRowIndex_7.Name = "_lblRowIndex_7"
		Me._lblRowIndex_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRowIndex_7.Size = New System.Drawing.Size(33, 17)
		Me._lblRowIndex_7.TabIndex = 37
		Me._lblRowIndex_7.Text = "x"
		'
		'_lblRowIndex_6
		'
		Me._lblRowIndex_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblRowIndex_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRowIndex_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRowIndex_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblRowIndex_6.Location = New System.Drawing.Point(16, 232)
		Me._lblRowIndex_6.Name = "_lblRowIndex_6"
		Me._lblRowIndex_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRowIndex_6.Size = New System.Drawing.Size(33, 17)
		Me._lblRowIndex_6.TabIndex = 32
		Me._lblRowIndex_6.Text = "x"
		'
		'_lblRowIndex_5
		'
		Me._lblRowIndex_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblRowIndex_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRowIndex_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRowIndex_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblRowIndex_5.Location = New System.Drawing.Point(16, 208)
		Me._lblRowIndex_5.Name = "_lblRowIndex_5"
		Me._lblRowIndex_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRowIndex_5.Size = New System.Drawing.Size(33, 17)
		Me._lblRowIndex_5.TabIndex = 27
		Me._lblRowIndex_5.Text = "x"
		'
		'_lblRowIndex_4
		'
		Me._lblRowIndex_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblRowIndex_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRowIndex_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRowIndex_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblRowIndex_4.Location = New System.Drawing.Point(16, 184)
		Me._lblRowIndex_4.Name = "_lblRowIndex_4"
		Me._lblRowIndex_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRowIndex_4.Size = New System.Drawing.Size(33, 17)
		Me._lblRowIndex_4.TabIndex = 22
		Me._lblRowIndex_4.Text = "x"
		'
		'_lblRowIndex_3
		'
		Me._lblRowIndex_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblRowIndex_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRowIndex_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRowIndex_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblRowIndex_3.Location = New System.Drawing.Point(16, 160)
		Me._lblRowIndex_3.Name = "_lblRowIndex_3"
		Me._lblRowIndex_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRowIndex_3.Size = New System.Drawing.Size(33, 17)
		Me._lblRowIndex_3.TabIndex = 17
		Me._lblRowIndex_3.Text = "x"
		'
		'_lblRowIndex_2
		'
		Me._lblRowIndex_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblRowIndex_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRowIndex_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRowIndex_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblRowIndex_2.Location = New System.Drawing.Point(16, 136)
		Me._lblRowIndex_2.Name = "_lblRowIndex_2"
		Me._lblRowIndex_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRowIndex_2.Size = New System.Drawing.Size(33, 17)
		Me._lblRowIndex_2.TabIndex = 12
		Me._lblRowIndex_2.Text = "x"
		'
		'_lblRowIndex_1
		'
		Me._lblRowIndex_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblRowIndex_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRowIndex_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRowIndex_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblRowIndex_1.Location = New System.Drawing.Point(16, 112)
		Me._lblRowIndex_1.Name = "_lblRowIndex_1"
		Me._lblRowIndex_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRowIndex_1.Size = New System.Drawing.Size(33, 17)
		Me._lblRowIndex_1.TabIndex = 7
		Me._lblRowIndex_1.Text = "x"
		'
		'lblCondition
		'
		Me.lblCondition.BackColor = System.Drawing.SystemColors.Control
		Me.lblCondition.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCondition.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCondition.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCondition.Location = New System.Drawing.Point(735, 88)
		Me.lblCondition.Name = "lblCondition"
		Me.lblCondition.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCondition.Size = New System.Drawing.Size(203, 17)
		Me.lblCondition.TabIndex = 6
		Me.lblCondition.Text = "Condition"
		Me.lblCondition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblOperator
		'
		Me.lblOperator.BackColor = System.Drawing.SystemColors.Control
		Me.lblOperator.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOperator.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOperator.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOperator.Location = New System.Drawing.Point(640, 88)
		Me.lblOperator.Name = "lblOperator"
		Me.lblOperator.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOperator.Size = New System.Drawing.Size(83, 17)
		Me.lblOperator.TabIndex = 5
		Me.lblOperator.Text = "Operator"
		Me.lblOperator.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblFieldName
		'
		Me.lblFieldName.BackColor = System.Drawing.SystemColors.Control
		Me.lblFieldName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblFieldName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblFieldName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblFieldName.Location = New System.Drawing.Point(235, 88)
		Me.lblFieldName.Name = "lblFieldName"
		Me.lblFieldName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblFieldName.Size = New System.Drawing.Size(217, 17)
		Me.lblFieldName.TabIndex = 4
		Me.lblFieldName.Text = "Field Name"
		Me.lblFieldName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblVariable
		'
		Me.lblVariable.BackColor = System.Drawing.SystemColors.Control
		Me.lblVariable.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblVariable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblVariable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVariable.Location = New System.Drawing.Point(51, 88)
		Me.lblVariable.Name = "lblVariable"
		Me.lblVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblVariable.Size = New System.Drawing.Size(169, 17)
		Me.lblVariable.TabIndex = 3
		Me.lblVariable.Text = "Variable"
		Me.lblVariable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(16, 88)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(57, 17)
		Me.Label1.TabIndex = 2
		Me.Label1.Text = "Row Index"
		'
		'_cboVariable_2
		'
		Me._cboVariable_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboVariable_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboVariable_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboVariable_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboVariable_2.Location = New System.Drawing.Point(51, 136)
		Me._cboVariable_2.Name = "_cboVariable_2"
		Me._cboVariable_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboVariable_2.Size = New System.Drawing.Size(169, 24)
		Me._cboVariable_2.TabIndex = 13
		'
		'_cboVariable_3
		'
		Me._cboVariable_3.BackColor = System.Drawing.SystemColors.Window
		Me._cboVariable_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboVariable_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboVariable_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboVariable_3.Location = New System.Drawing.Point(51, 160)
		Me._cboVariable_3.Name = "_cboVariable_3"
		Me._cboVariable_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboVariable_3.Size = New System.Drawing.Size(169, 24)
		Me._cboVariable_3.TabIndex = 18
		'
		'_cboVariable_4
		'
		Me._cboVariable_4.BackColor = System.Drawing.SystemColors.Window
		Me._cboVariable_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboVariable_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboVariable_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboVariable_4.Location = New System.Drawing.Point(51, 184)
		Me._cboVariable_4.Name = "_cboVariable_4"
		Me._cboVariable_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboVariable_4.Size = New System.Drawing.Size(169, 24)
		Me._cboVariable_4.TabIndex = 23
		'
		'_cboVariable_5
		'
		Me._cboVariable_5.BackColor = System.Drawing.SystemColors.Window
		Me._cboVariable_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboVariable_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboVariable_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboVariable_5.Location = New System.Drawing.Point(51, 208)
		Me._cboVariable_5.Name = "_cboVariable_5"
		Me._cboVariable_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboVariable_5.Size = New System.Drawing.Size(169, 24)
		Me._cboVariable_5.TabIndex = 28
		'
		'_cboVariable_6
		'
		Me._cboVariable_6.BackColor = System.Drawing.SystemColors.Window
		Me._cboVariable_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboVariable_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboVariable_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboVariable_6.Location = New System.Drawing.Point(51, 232)
		Me._cboVariable_6.Name = "_cboVariable_6"
		Me._cboVariable_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboVariable_6.Size = New System.Drawing.Size(169, 24)
		Me._cboVariable_6.TabIndex = 33
		'
		'_cboVariable_7
		'
		Me._cboVariable_7.BackColor = System.Drawing.SystemColors.Window
		Me._cboVariable_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboVariable_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboVariable_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboVariable_7.Location = New System.Drawing.Point(51, 256)
		Me._cboVariable_7.Name = "_cboVariable_7"
		Me._cboVariable_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboVariable_7.Size = New System.Drawing.Size(169, 24)
		Me._cboVariable_7.TabIndex = 38
		'
		'_cboVariable_8
		'
		Me._cboVariable_8.BackColor = System.Drawing.SystemColors.Window
		Me._cboVariable_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboVariable_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboVariable_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboVariable_8.Location = New System.Drawing.Point(51, 280)
		Me._cboVariable_8.Name = "_cboVariable_8"
		Me._cboVariable_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboVariable_8.Size = New System.Drawing.Size(169, 24)
		Me._cboVariable_8.TabIndex = 43
		'
		'_cboVariable_9
		'
		Me._cboVariable_9.BackColor = System.Drawing.SystemColors.Window
		Me._cboVariable_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboVariable_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboVariable_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboVariable_9.Location = New System.Drawing.Point(51, 304)
		Me._cboVariable_9.Name = "_cboVariable_9"
		Me._cboVariable_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboVariable_9.Size = New System.Drawing.Size(169, 24)
		Me._cboVariable_9.TabIndex = 48
		'
		'_cboVariable_10
		'
		Me._cboVariable_10.BackColor = System.Drawing.SystemColors.Window
		Me._cboVariable_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboVariable_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboVariable_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboVariable_10.Location = New System.Drawing.Point(51, 328)
		Me._cboVariable_10.Name = "_cboVariable_10"
		Me._cboVariable_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboVariable_10.Size = New System.Drawing.Size(169, 24)
		Me._cboVariable_10.TabIndex = 53
		'
		'_cboColumnType_8
		'
		Me._cboColumnType_8.BackColor = System.Drawing.SystemColors.Window
		Me._cboColumnType_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboColumnType_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboColumnType_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboColumnType_8.Location = New System.Drawing.Point(473, 280)
		Me._cboColumnType_8.Name = "_cboColumnType_8"
		Me._cboColumnType_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboColumnType_8.Size = New System.Drawing.Size(92, 24)
		Me._cboColumnType_8.TabIndex = 73
		'
		'lblQueryType
		'
		Me.lblQueryType.AutoSize = True
		Me.lblQueryType.Location = New System.Drawing.Point(88, 61)
		Me.lblQueryType.Name = "lblQueryType"
		Me.lblQueryType.Size = New System.Drawing.Size(64, 16)
		Me.lblQueryType.TabIndex = 82
		Me.lblQueryType.Text = "+_+_+_+"
		'
		'_cboColumn_3
		'
		Me._cboColumn_3.FormattingEnabled = True
		Me._cboColumn_3.Location = New System.Drawing.Point(234, 160)
		Me._cboColumn_3.Name = "_cboColumn_3"
		Me._cboColumn_3.Size = New System.Drawing.Size(225, 24)
		Me._cboColumn_3.TabIndex = 83
		'
		'_cboColumn_1
		'
		Me._cboColumn_1.FormattingEnabled = True
		Me._cboColumn_1.Location = New System.Drawing.Point(235, 112)
		Me._cboColumn_1.Name = "_cboColumn_1"
		Me._cboColumn_1.Size = New System.Drawing.Size(224, 24)
		Me._cboColumn_1.TabIndex = 84
		'
		'_cboColumn_2
		'
		Me._cboColumn_2.FormattingEnabled = True
		Me._cboColumn_2.Location = New System.Drawing.Point(235, 136)
		Me._cboColumn_2.Name = "_cboColumn_2"
		Me._cboColumn_2.Size = New System.Drawing.Size(224, 24)
		Me._cboColumn_2.TabIndex = 85
		'
		'_cboColumn_4
		'
		Me._cboColumn_4.FormattingEnabled = True
		Me._cboColumn_4.Location = New System.Drawing.Point(234, 184)
		Me._cboColumn_4.Name = "_cboColumn_4"
		Me._cboColumn_4.Size = New System.Drawing.Size(225, 24)
		Me._cboColumn_4.TabIndex = 86
		'
		'_cboColumn_5
		'
		Me._cboColumn_5.FormattingEnabled = True
		Me._cboColumn_5.Location = New System.Drawing.Point(234, 208)
		Me._cboColumn_5.Name = "_cboColumn_5"
		Me._cboColumn_5.Size = New System.Drawing.Size(225, 24)
		Me._cboColumn_5.TabIndex = 87
		'
		'_cboColumn_6
		'
		Me._cboColumn_6.FormattingEnabled = True
		Me._cboColumn_6.Location = New System.Drawing.Point(234, 232)
		Me._cboColumn_6.Name = "_cboColumn_6"
		Me._cboColumn_6.Size = New System.Drawing.Size(225, 24)
		Me._cboColumn_6.TabIndex = 88
		'
		'_cboColumn_7
		'
		Me._cboColumn_7.FormattingEnabled = True
		Me._cboColumn_7.Location = New System.Drawing.Point(234, 256)
		Me._cboColumn_7.Name = "_cboColumn_7"
		Me._cboColumn_7.Size = New System.Drawing.Size(225, 24)
		Me._cboColumn_7.TabIndex = 89
		'
		'_cboColumn_8
		'
		Me._cboColumn_8.FormattingEnabled = True
		Me._cboColumn_8.Location = New System.Drawing.Point(234, 280)
		Me._cboColumn_8.Name = "_cboColumn_8"
		Me._cboColumn_8.Size = New System.Drawing.Size(225, 24)
		Me._cboColumn_8.TabIndex = 90
		'
		'_cboColumn_9
		'
		Me._cboColumn_9.FormattingEnabled = True
		Me._cboColumn_9.Location = New System.Drawing.Point(234, 304)
		Me._cboColumn_9.Name = "_cboColumn_9"
		Me._cboColumn_9.Size = New System.Drawing.Size(225, 24)
		Me._cboColumn_9.TabIndex = 91
		'
		'_cboColumn_10
		'
		Me._cboColumn_10.FormattingEnabled = True
		Me._cboColumn_10.Location = New System.Drawing.Point(234, 328)
		Me._cboColumn_10.Name = "_cboColumn_10"
		Me._cboColumn_10.Size = New System.Drawing.Size(225, 24)
		Me._cboColumn_10.TabIndex = 92
		'
		'dlgDBBrowserChildrenCell
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(950, 486)
		Me.Controls.Add(Me._cboColumn_10)
		Me.Controls.Add(Me._cboColumn_9)
		Me.Controls.Add(Me._cboColumn_8)
		Me.Controls.Add(Me._cboColumn_7)
		Me.Controls.Add(Me._cboColumn_6)
		Me.Controls.Add(Me._cboColumn_5)
		Me.Controls.Add(Me._cboColumn_4)
		Me.Controls.Add(Me._cboColumn_2)
		Me.Controls.Add(Me._cboColumn_1)
		Me.Controls.Add(Me._cboColumn_3)
		Me.Controls.Add(Me.lblQueryType)
		Me.Controls.Add(Me.cmdPageDown)
		Me.Controls.Add(Me.cmdPageUp)
		Me.Controls.Add(Me._txtColumnLength_10)
		Me.Controls.Add(Me._cboColumnType_10)
		Me.Controls.Add(Me._txtColumnLength_9)
		Me.Controls.Add(Me._cboColumnType_9)
		Me.Controls.Add(Me._txtColumnLength_8)
		Me.Controls.Add(Me._cboColumnType_8)
		Me.Controls.Add(Me._txtColumnLength_7)
		Me.Controls.Add(Me._cboColumnType_7)
		Me.Controls.Add(Me._txtColumnLength_6)
		Me.Controls.Add(Me._cboColumnType_6)
		Me.Controls.Add(Me._txtColumnLength_5)
		Me.Controls.Add(Me._cboColumnType_5)
		Me.Controls.Add(Me._txtColumnLength_4)
		Me.Controls.Add(Me._cboColumnType_4)
		Me.Controls.Add(Me._txtColumnLength_3)
		Me.Controls.Add(Me._cboColumnType_3)
		Me.Controls.Add(Me._txtColumnLength_2)
		Me.Controls.Add(Me._cboColumnType_2)
		Me.Controls.Add(Me._txtColumnLength_1)
		Me.Controls.Add(Me._cboColumnType_1)
		Me.Controls.Add(Me._txtCondition_10)
		Me.Controls.Add(Me._cboOperator_10)
		Me.Controls.Add(Me._cboVariable_10)
		Me.Controls.Add(Me._txtCondition_9)
		Me.Controls.Add(Me._cboOperator_9)
		Me.Controls.Add(Me._cboVariable_9)
		Me.Controls.Add(Me._txtCondition_8)
		Me.Controls.Add(Me._cboOperator_8)
		Me.Controls.Add(Me._cboVariable_8)
		Me.Controls.Add(Me._txtCondition_7)
		Me.Controls.Add(Me._cboOperator_7)
		Me.Controls.Add(Me._cboVariable_7)
		Me.Controls.Add(Me._txtCondition_6)
		Me.Controls.Add(Me._cboOperator_6)
		Me.Controls.Add(Me._cboVariable_6)
		Me.Controls.Add(Me._txtCondition_5)
		Me.Controls.Add(Me._cboOperator_5)
		Me.Controls.Add(Me._cboVariable_5)
		Me.Controls.Add(Me._txtCondition_4)
		Me.Controls.Add(Me._cboOperator_4)
		Me.Controls.Add(Me._cboVariable_4)
		Me.Controls.Add(Me._txtCondition_3)
		Me.Controls.Add(Me._cboOperator_3)
		Me.Controls.Add(Me._cboVariable_3)
		Me.Controls.Add(Me._txtCondition_2)
		Me.Controls.Add(Me._cboOperator_2)
		Me.Controls.Add(Me._cboVariable_2)
		Me.Controls.Add(Me._txtCondition_1)
		Me.Controls.Add(Me._cboOperator_1)
		Me.Controls.Add(Me._cboVariable_1)
		Me.Controls.Add(Me.CancelButton_Renamed)
		Me.Controls.Add(Me.OKButton)
		Me.Controls.Add(Me.lblColumnLength)
		Me.Controls.Add(Me.lblColumnType)
		Me.Controls.Add(Me._lblRowIndex_10)
		Me.Controls.Add(Me._lblRowIndex_9)
		Me.Controls.Add(Me._lblRowIndex_8)
		Me.Controls.Add(Me._lblRowIndex_7)
		Me.Controls.Add(Me._lblRowIndex_6)
		Me.Controls.Add(Me._lblRowIndex_5)
		Me.Controls.Add(Me._lblRowIndex_4)
		Me.Controls.Add(Me._lblRowIndex_3)
		Me.Controls.Add(Me._lblRowIndex_2)
		Me.Controls.Add(Me._lblRowIndex_1)
		Me.Controls.Add(Me.lblCondition)
		Me.Controls.Add(Me.lblOperator)
		Me.Controls.Add(Me.lblFieldName)
		Me.Controls.Add(Me.lblVariable)
		Me.Controls.Add(Me.Label1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(184, 250)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "dlgDBBrowserChildrenCell"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "DBBrowser Record Setup"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
End Class
