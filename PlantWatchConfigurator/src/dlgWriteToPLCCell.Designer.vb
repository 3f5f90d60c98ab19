<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgWriteToPLCCell
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing Then
				If Not components Is Nothing Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents cboPLCDevices As System.Windows.Forms.ComboBox
	Public WithEvents txtConstantValue As System.Windows.Forms.TextBox
	Public WithEvents txtItemAddress As System.Windows.Forms.TextBox
	Public WithEvents lblVariable As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOk As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.plcDataTypeConstant = New System.Windows.Forms.RadioButton()
        Me.plcDataTypeVariable = New System.Windows.Forms.RadioButton()
        Me.cboPWVars = New System.Windows.Forms.ComboBox()
        Me.cboPLCDevices = New System.Windows.Forms.ComboBox()
        Me.txtConstantValue = New System.Windows.Forms.TextBox()
        Me.txtItemAddress = New System.Windows.Forms.TextBox()
        Me.lblVariable = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.Frame4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.plcDataTypeConstant)
        Me.Frame4.Controls.Add(Me.plcDataTypeVariable)
        Me.Frame4.Controls.Add(Me.cboPWVars)
        Me.Frame4.Controls.Add(Me.cboPLCDevices)
        Me.Frame4.Controls.Add(Me.txtConstantValue)
        Me.Frame4.Controls.Add(Me.txtItemAddress)
        Me.Frame4.Controls.Add(Me.lblVariable)
        Me.Frame4.Controls.Add(Me.Label2)
        Me.Frame4.Controls.Add(Me.Label3)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(77, 88)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(646, 226)
        Me.Frame4.TabIndex = 18
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "PLC"
        '
        'plcDataTypeConstant
        '
        Me.plcDataTypeConstant.AutoSize = True
        Me.plcDataTypeConstant.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.plcDataTypeConstant.Location = New System.Drawing.Point(23, 126)
        Me.plcDataTypeConstant.Name = "plcDataTypeConstant"
        Me.plcDataTypeConstant.Size = New System.Drawing.Size(86, 20)
        Me.plcDataTypeConstant.TabIndex = 30
        Me.plcDataTypeConstant.Text = "Constant"
        Me.plcDataTypeConstant.UseVisualStyleBackColor = True
        '
        'plcDataTypeVariable
        '
        Me.plcDataTypeVariable.AutoSize = True
        Me.plcDataTypeVariable.Checked = True
        Me.plcDataTypeVariable.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.plcDataTypeVariable.Location = New System.Drawing.Point(23, 93)
        Me.plcDataTypeVariable.Name = "plcDataTypeVariable"
        Me.plcDataTypeVariable.Size = New System.Drawing.Size(80, 20)
        Me.plcDataTypeVariable.TabIndex = 29
        Me.plcDataTypeVariable.TabStop = True
        Me.plcDataTypeVariable.Text = "Variable"
        Me.plcDataTypeVariable.UseVisualStyleBackColor = True
        '
        'cboPWVars
        '
        Me.cboPWVars.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPWVars.FormattingEnabled = True
        Me.cboPWVars.Location = New System.Drawing.Point(178, 91)
        Me.cboPWVars.Name = "cboPWVars"
        Me.cboPWVars.Size = New System.Drawing.Size(391, 24)
        Me.cboPWVars.TabIndex = 28
        '
        'cboPLCDevices
        '
        Me.cboPLCDevices.BackColor = System.Drawing.SystemColors.Window
        Me.cboPLCDevices.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPLCDevices.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPLCDevices.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPLCDevices.Location = New System.Drawing.Point(178, 24)
        Me.cboPLCDevices.Name = "cboPLCDevices"
        Me.cboPLCDevices.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPLCDevices.Size = New System.Drawing.Size(391, 24)
        Me.cboPLCDevices.TabIndex = 5
        '
        'txtConstantValue
        '
        Me.txtConstantValue.AcceptsReturn = True
        Me.txtConstantValue.BackColor = System.Drawing.SystemColors.Window
        Me.txtConstantValue.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtConstantValue.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConstantValue.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtConstantValue.Location = New System.Drawing.Point(178, 121)
        Me.txtConstantValue.MaxLength = 0
        Me.txtConstantValue.Name = "txtConstantValue"
        Me.txtConstantValue.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtConstantValue.Size = New System.Drawing.Size(391, 23)
        Me.txtConstantValue.TabIndex = 4
        '
        'txtItemAddress
        '
        Me.txtItemAddress.AcceptsReturn = True
        Me.txtItemAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtItemAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtItemAddress.Enabled = False
        Me.txtItemAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtItemAddress.Location = New System.Drawing.Point(178, 173)
        Me.txtItemAddress.MaxLength = 0
        Me.txtItemAddress.Name = "txtItemAddress"
        Me.txtItemAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtItemAddress.Size = New System.Drawing.Size(391, 23)
        Me.txtItemAddress.TabIndex = 3
        '
        'lblVariable
        '
        Me.lblVariable.BackColor = System.Drawing.SystemColors.Control
        Me.lblVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVariable.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVariable.Location = New System.Drawing.Point(8, 59)
        Me.lblVariable.Name = "lblVariable"
        Me.lblVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVariable.Size = New System.Drawing.Size(176, 17)
        Me.lblVariable.TabIndex = 8
        Me.lblVariable.Text = "Data to Write"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 173)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(164, 17)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = " PLC Item  Address"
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
        Me.Label3.Text = "Selected PLC Device"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(453, 361)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(87, 38)
        Me.cmdCancel.TabIndex = 17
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
        Me.cmdOk.Location = New System.Drawing.Point(278, 361)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(92, 38)
        Me.cmdOk.TabIndex = 16
        Me.cmdOk.Text = "OK"
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'dlgWriteToPLCCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 621)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Name = "dlgWriteToPLCCell"
        Me.Text = "Write To PLC Editor"
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
	Friend WithEvents cboPWVars As ComboBox
    Friend WithEvents plcDataTypeConstant As RadioButton
    Friend WithEvents plcDataTypeVariable As RadioButton
#End Region
End Class
