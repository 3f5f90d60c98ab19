<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class dlgNewVariable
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
    Public WithEvents txtNewVarArrayLength As System.Windows.Forms.TextBox
    Public WithEvents cboNewVarOPCGroupName As System.Windows.Forms.ComboBox
    Public WithEvents txtNewVarOPCAddress As System.Windows.Forms.TextBox
    Public WithEvents txtNewVarDescription As System.Windows.Forms.TextBox
    Public WithEvents cboNewVarType As System.Windows.Forms.ComboBox
    Public WithEvents cmdCancelNewVar As System.Windows.Forms.Button
    Public WithEvents cmdAcceptNewVar As System.Windows.Forms.Button
    Public WithEvents txtNewVarName As System.Windows.Forms.TextBox
    Public WithEvents lblNewVarArrayLength As System.Windows.Forms.Label
    Public WithEvents lblNewVarOPCGroupName As System.Windows.Forms.Label
    Public WithEvents lblNewVarOPCAddress As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.txtNewVarArrayLength = New System.Windows.Forms.TextBox
        Me.cboNewVarOPCGroupName = New System.Windows.Forms.ComboBox
        Me.txtNewVarOPCAddress = New System.Windows.Forms.TextBox
        Me.txtNewVarDescription = New System.Windows.Forms.TextBox
        Me.cboNewVarType = New System.Windows.Forms.ComboBox
        Me.cmdCancelNewVar = New System.Windows.Forms.Button
        Me.cmdAcceptNewVar = New System.Windows.Forms.Button
        Me.txtNewVarName = New System.Windows.Forms.TextBox
        Me.lblNewVarArrayLength = New System.Windows.Forms.Label
        Me.lblNewVarOPCGroupName = New System.Windows.Forms.Label
        Me.lblNewVarOPCAddress = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cboNewVarPLCGroupName = New System.Windows.Forms.ComboBox
        Me.txtNewVarPLCItemAddress = New System.Windows.Forms.TextBox
        Me.lblNewVarPLCGroupName = New System.Windows.Forms.Label
        Me.lblNewVarPLCAddress = New System.Windows.Forms.Label
        Me.cboPLCDataType = New System.Windows.Forms.ComboBox
        Me.lblPLCDataType = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'txtNewVarArrayLength
        '
        Me.txtNewVarArrayLength.AcceptsReturn = True
        Me.txtNewVarArrayLength.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewVarArrayLength.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewVarArrayLength.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewVarArrayLength.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewVarArrayLength.Location = New System.Drawing.Point(139, 148)
        Me.txtNewVarArrayLength.MaxLength = 0
        Me.txtNewVarArrayLength.Name = "txtNewVarArrayLength"
        Me.txtNewVarArrayLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewVarArrayLength.Size = New System.Drawing.Size(129, 23)
        Me.txtNewVarArrayLength.TabIndex = 12
        '
        'cboNewVarOPCGroupName
        '
        Me.cboNewVarOPCGroupName.BackColor = System.Drawing.SystemColors.Window
        Me.cboNewVarOPCGroupName.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboNewVarOPCGroupName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNewVarOPCGroupName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboNewVarOPCGroupName.Location = New System.Drawing.Point(137, 183)
        Me.cboNewVarOPCGroupName.Name = "cboNewVarOPCGroupName"
        Me.cboNewVarOPCGroupName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboNewVarOPCGroupName.Size = New System.Drawing.Size(129, 24)
        Me.cboNewVarOPCGroupName.TabIndex = 10
        Me.cboNewVarOPCGroupName.Text = "Combo1"
        '
        'txtNewVarOPCAddress
        '
        Me.txtNewVarOPCAddress.AcceptsReturn = True
        Me.txtNewVarOPCAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewVarOPCAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewVarOPCAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewVarOPCAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewVarOPCAddress.Location = New System.Drawing.Point(137, 218)
        Me.txtNewVarOPCAddress.MaxLength = 0
        Me.txtNewVarOPCAddress.Name = "txtNewVarOPCAddress"
        Me.txtNewVarOPCAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewVarOPCAddress.Size = New System.Drawing.Size(313, 23)
        Me.txtNewVarOPCAddress.TabIndex = 8
        Me.txtNewVarOPCAddress.Text = "Text1"
        '
        'txtNewVarDescription
        '
        Me.txtNewVarDescription.AcceptsReturn = True
        Me.txtNewVarDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewVarDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewVarDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewVarDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewVarDescription.Location = New System.Drawing.Point(137, 77)
        Me.txtNewVarDescription.MaxLength = 0
        Me.txtNewVarDescription.Name = "txtNewVarDescription"
        Me.txtNewVarDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewVarDescription.Size = New System.Drawing.Size(313, 23)
        Me.txtNewVarDescription.TabIndex = 4
        '
        'cboNewVarType
        '
        Me.cboNewVarType.BackColor = System.Drawing.SystemColors.Window
        Me.cboNewVarType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboNewVarType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNewVarType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboNewVarType.Location = New System.Drawing.Point(139, 111)
        Me.cboNewVarType.Name = "cboNewVarType"
        Me.cboNewVarType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboNewVarType.Size = New System.Drawing.Size(127, 24)
        Me.cboNewVarType.TabIndex = 3
        '
        'cmdCancelNewVar
        '
        Me.cmdCancelNewVar.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancelNewVar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancelNewVar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancelNewVar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancelNewVar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancelNewVar.Location = New System.Drawing.Point(256, 299)
        Me.cmdCancelNewVar.Name = "cmdCancelNewVar"
        Me.cmdCancelNewVar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancelNewVar.Size = New System.Drawing.Size(129, 41)
        Me.cmdCancelNewVar.TabIndex = 2
        Me.cmdCancelNewVar.Text = "Cancel"
        Me.cmdCancelNewVar.UseVisualStyleBackColor = False
        '
        'cmdAcceptNewVar
        '
        Me.cmdAcceptNewVar.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdAcceptNewVar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAcceptNewVar.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAcceptNewVar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAcceptNewVar.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAcceptNewVar.Location = New System.Drawing.Point(102, 299)
        Me.cmdAcceptNewVar.Name = "cmdAcceptNewVar"
        Me.cmdAcceptNewVar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAcceptNewVar.Size = New System.Drawing.Size(129, 41)
        Me.cmdAcceptNewVar.TabIndex = 1
        Me.cmdAcceptNewVar.Text = "Ok"
        Me.cmdAcceptNewVar.UseVisualStyleBackColor = False
        '
        'txtNewVarName
        '
        Me.txtNewVarName.AcceptsReturn = True
        Me.txtNewVarName.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewVarName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewVarName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewVarName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewVarName.Location = New System.Drawing.Point(137, 43)
        Me.txtNewVarName.MaxLength = 0
        Me.txtNewVarName.Name = "txtNewVarName"
        Me.txtNewVarName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewVarName.Size = New System.Drawing.Size(313, 23)
        Me.txtNewVarName.TabIndex = 0
        '
        'lblNewVarArrayLength
        '
        Me.lblNewVarArrayLength.BackColor = System.Drawing.SystemColors.Control
        Me.lblNewVarArrayLength.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNewVarArrayLength.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewVarArrayLength.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNewVarArrayLength.Location = New System.Drawing.Point(18, 151)
        Me.lblNewVarArrayLength.Name = "lblNewVarArrayLength"
        Me.lblNewVarArrayLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNewVarArrayLength.Size = New System.Drawing.Size(92, 17)
        Me.lblNewVarArrayLength.TabIndex = 13
        Me.lblNewVarArrayLength.Text = "Array Length"
        Me.lblNewVarArrayLength.Visible = False
        '
        'lblNewVarOPCGroupName
        '
        Me.lblNewVarOPCGroupName.BackColor = System.Drawing.SystemColors.Control
        Me.lblNewVarOPCGroupName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNewVarOPCGroupName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewVarOPCGroupName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNewVarOPCGroupName.Location = New System.Drawing.Point(14, 185)
        Me.lblNewVarOPCGroupName.Name = "lblNewVarOPCGroupName"
        Me.lblNewVarOPCGroupName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNewVarOPCGroupName.Size = New System.Drawing.Size(97, 18)
        Me.lblNewVarOPCGroupName.TabIndex = 11
        Me.lblNewVarOPCGroupName.Text = "OPC Group"
        Me.lblNewVarOPCGroupName.Visible = False
        '
        'lblNewVarOPCAddress
        '
        Me.lblNewVarOPCAddress.BackColor = System.Drawing.SystemColors.Control
        Me.lblNewVarOPCAddress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNewVarOPCAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewVarOPCAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNewVarOPCAddress.Location = New System.Drawing.Point(16, 221)
        Me.lblNewVarOPCAddress.Name = "lblNewVarOPCAddress"
        Me.lblNewVarOPCAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNewVarOPCAddress.Size = New System.Drawing.Size(57, 17)
        Me.lblNewVarOPCAddress.TabIndex = 9
        Me.lblNewVarOPCAddress.Text = "OPC Item"
        Me.lblNewVarOPCAddress.Visible = False
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(106, 17)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Variable  Name"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(16, 114)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(106, 25)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Variable Type"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(16, 80)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(92, 17)
        Me.Label11.TabIndex = 5
        Me.Label11.Text = "Description"
        '
        'cboNewVarPLCGroupName
        '
        Me.cboNewVarPLCGroupName.BackColor = System.Drawing.SystemColors.Window
        Me.cboNewVarPLCGroupName.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboNewVarPLCGroupName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboNewVarPLCGroupName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboNewVarPLCGroupName.Location = New System.Drawing.Point(139, 182)
        Me.cboNewVarPLCGroupName.Name = "cboNewVarPLCGroupName"
        Me.cboNewVarPLCGroupName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboNewVarPLCGroupName.Size = New System.Drawing.Size(129, 24)
        Me.cboNewVarPLCGroupName.TabIndex = 16
        '
        'txtNewVarPLCItemAddress
        '
        Me.txtNewVarPLCItemAddress.AcceptsReturn = True
        Me.txtNewVarPLCItemAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtNewVarPLCItemAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtNewVarPLCItemAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNewVarPLCItemAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtNewVarPLCItemAddress.Location = New System.Drawing.Point(137, 218)
        Me.txtNewVarPLCItemAddress.MaxLength = 0
        Me.txtNewVarPLCItemAddress.Name = "txtNewVarPLCItemAddress"
        Me.txtNewVarPLCItemAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNewVarPLCItemAddress.Size = New System.Drawing.Size(313, 23)
        Me.txtNewVarPLCItemAddress.TabIndex = 14
        '
        'lblNewVarPLCGroupName
        '
        Me.lblNewVarPLCGroupName.BackColor = System.Drawing.SystemColors.Control
        Me.lblNewVarPLCGroupName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNewVarPLCGroupName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewVarPLCGroupName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNewVarPLCGroupName.Location = New System.Drawing.Point(16, 187)
        Me.lblNewVarPLCGroupName.Name = "lblNewVarPLCGroupName"
        Me.lblNewVarPLCGroupName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNewVarPLCGroupName.Size = New System.Drawing.Size(97, 18)
        Me.lblNewVarPLCGroupName.TabIndex = 17
        Me.lblNewVarPLCGroupName.Text = "PLC Group"
        Me.lblNewVarPLCGroupName.Visible = False
        '
        'lblNewVarPLCAddress
        '
        Me.lblNewVarPLCAddress.BackColor = System.Drawing.SystemColors.Control
        Me.lblNewVarPLCAddress.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNewVarPLCAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNewVarPLCAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNewVarPLCAddress.Location = New System.Drawing.Point(16, 221)
        Me.lblNewVarPLCAddress.Name = "lblNewVarPLCAddress"
        Me.lblNewVarPLCAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNewVarPLCAddress.Size = New System.Drawing.Size(73, 23)
        Me.lblNewVarPLCAddress.TabIndex = 15
        Me.lblNewVarPLCAddress.Text = "PLC Item"
        Me.lblNewVarPLCAddress.Visible = False
        '
        'cboPLCDataType
        '
        Me.cboPLCDataType.BackColor = System.Drawing.SystemColors.Window
        Me.cboPLCDataType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPLCDataType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPLCDataType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPLCDataType.Location = New System.Drawing.Point(139, 250)
        Me.cboPLCDataType.Name = "cboPLCDataType"
        Me.cboPLCDataType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPLCDataType.Size = New System.Drawing.Size(129, 24)
        Me.cboPLCDataType.TabIndex = 18
        '
        'lblPLCDataType
        '
        Me.lblPLCDataType.BackColor = System.Drawing.SystemColors.Control
        Me.lblPLCDataType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPLCDataType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPLCDataType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPLCDataType.Location = New System.Drawing.Point(12, 256)
        Me.lblPLCDataType.Name = "lblPLCDataType"
        Me.lblPLCDataType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPLCDataType.Size = New System.Drawing.Size(110, 18)
        Me.lblPLCDataType.TabIndex = 19
        Me.lblPLCDataType.Text = "PLC Data Type"
        Me.lblPLCDataType.Visible = False
        '
        'dlgNewVariable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(486, 353)
        Me.Controls.Add(Me.cboPLCDataType)
        Me.Controls.Add(Me.lblPLCDataType)
        Me.Controls.Add(Me.cboNewVarPLCGroupName)
        Me.Controls.Add(Me.txtNewVarPLCItemAddress)
        Me.Controls.Add(Me.lblNewVarPLCGroupName)
        Me.Controls.Add(Me.lblNewVarPLCAddress)
        Me.Controls.Add(Me.txtNewVarArrayLength)
        Me.Controls.Add(Me.cboNewVarOPCGroupName)
        Me.Controls.Add(Me.txtNewVarOPCAddress)
        Me.Controls.Add(Me.txtNewVarDescription)
        Me.Controls.Add(Me.cboNewVarType)
        Me.Controls.Add(Me.cmdCancelNewVar)
        Me.Controls.Add(Me.cmdAcceptNewVar)
        Me.Controls.Add(Me.txtNewVarName)
        Me.Controls.Add(Me.lblNewVarArrayLength)
        Me.Controls.Add(Me.lblNewVarOPCGroupName)
        Me.Controls.Add(Me.lblNewVarOPCAddress)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label11)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(184, 250)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgNewVariable"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Editor - New Variable"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents cboNewVarPLCGroupName As System.Windows.Forms.ComboBox
    Public WithEvents txtNewVarPLCItemAddress As System.Windows.Forms.TextBox
    Public WithEvents lblNewVarPLCGroupName As System.Windows.Forms.Label
    Public WithEvents lblNewVarPLCAddress As System.Windows.Forms.Label
    Public WithEvents cboPLCDataType As System.Windows.Forms.ComboBox
    Public WithEvents lblPLCDataType As System.Windows.Forms.Label
#End Region
End Class
