<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgWriteToIOCell
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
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
	Public WithEvents cboSourceVariable As System.Windows.Forms.ComboBox
	Public WithEvents txtSourceConstant As System.Windows.Forms.TextBox
	Public WithEvents optSourceTypeConstant As System.Windows.Forms.RadioButton
	Public WithEvents optSourceTypeDevice As System.Windows.Forms.RadioButton
	Public WithEvents optSourceTypeVariable As System.Windows.Forms.RadioButton
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Frame2 As System.Windows.Forms.GroupBox
	Public WithEvents cboRack As System.Windows.Forms.ComboBox
	Public WithEvents cboSlot As System.Windows.Forms.ComboBox
	Public WithEvents cboOutput As System.Windows.Forms.ComboBox
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblServerDesc As System.Windows.Forms.Label
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents Frame4 As System.Windows.Forms.GroupBox
	Public WithEvents cmdCancel As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame2 = New System.Windows.Forms.GroupBox()
        Me.cboSourceVariable = New System.Windows.Forms.ComboBox()
        Me.txtSourceConstant = New System.Windows.Forms.TextBox()
        Me.optSourceTypeConstant = New System.Windows.Forms.RadioButton()
        Me.optSourceTypeDevice = New System.Windows.Forms.RadioButton()
        Me.optSourceTypeVariable = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.cboRack = New System.Windows.Forms.ComboBox()
        Me.cboSlot = New System.Windows.Forms.ComboBox()
        Me.cboOutput = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblServerDesc = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.Frame2.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me.SuspendLayout()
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
        Me.Frame2.Location = New System.Drawing.Point(24, 95)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(313, 129)
        Me.Frame2.TabIndex = 7
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Source Info"
        '
        'cboSourceVariable
        '
        Me.cboSourceVariable.BackColor = System.Drawing.SystemColors.Window
        Me.cboSourceVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSourceVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSourceVariable.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSourceVariable.Location = New System.Drawing.Point(112, 72)
        Me.cboSourceVariable.Name = "cboSourceVariable"
        Me.cboSourceVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSourceVariable.Size = New System.Drawing.Size(185, 24)
        Me.cboSourceVariable.TabIndex = 12
        '
        'txtSourceConstant
        '
        Me.txtSourceConstant.AcceptsReturn = True
        Me.txtSourceConstant.BackColor = System.Drawing.SystemColors.Window
        Me.txtSourceConstant.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSourceConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSourceConstant.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSourceConstant.Location = New System.Drawing.Point(112, 48)
        Me.txtSourceConstant.MaxLength = 0
        Me.txtSourceConstant.Name = "txtSourceConstant"
        Me.txtSourceConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSourceConstant.Size = New System.Drawing.Size(185, 23)
        Me.txtSourceConstant.TabIndex = 11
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
        Me.optSourceTypeConstant.Size = New System.Drawing.Size(73, 17)
        Me.optSourceTypeConstant.TabIndex = 10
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
        Me.optSourceTypeDevice.Size = New System.Drawing.Size(89, 17)
        Me.optSourceTypeDevice.TabIndex = 9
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
        Me.optSourceTypeVariable.Size = New System.Drawing.Size(65, 17)
        Me.optSourceTypeVariable.TabIndex = 8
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
        Me.Label1.Location = New System.Drawing.Point(24, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(113, 17)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Source Type"
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.cboRack)
        Me.Frame4.Controls.Add(Me.cboSlot)
        Me.Frame4.Controls.Add(Me.cboOutput)
        Me.Frame4.Controls.Add(Me.Label2)
        Me.Frame4.Controls.Add(Me.lblServerDesc)
        Me.Frame4.Controls.Add(Me.Label3)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(24, 228)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(313, 121)
        Me.Frame4.TabIndex = 2
        Me.Frame4.TabStop = False
        Me.Frame4.Text = "IO Output Point"
        '
        'cboRack
        '
        Me.cboRack.BackColor = System.Drawing.SystemColors.Window
        Me.cboRack.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboRack.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRack.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboRack.Location = New System.Drawing.Point(112, 24)
        Me.cboRack.Name = "cboRack"
        Me.cboRack.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboRack.Size = New System.Drawing.Size(193, 24)
        Me.cboRack.TabIndex = 14
        '
        'cboSlot
        '
        Me.cboSlot.BackColor = System.Drawing.SystemColors.Window
        Me.cboSlot.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSlot.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSlot.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSlot.Location = New System.Drawing.Point(112, 56)
        Me.cboSlot.Name = "cboSlot"
        Me.cboSlot.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSlot.Size = New System.Drawing.Size(193, 24)
        Me.cboSlot.TabIndex = 4
        '
        'cboOutput
        '
        Me.cboOutput.BackColor = System.Drawing.SystemColors.Window
        Me.cboOutput.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboOutput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOutput.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOutput.Location = New System.Drawing.Point(112, 88)
        Me.cboOutput.Name = "cboOutput"
        Me.cboOutput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboOutput.Size = New System.Drawing.Size(193, 24)
        Me.cboOutput.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(8, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(89, 17)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "IO Rack"
        '
        'lblServerDesc
        '
        Me.lblServerDesc.BackColor = System.Drawing.SystemColors.Control
        Me.lblServerDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblServerDesc.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.lblServerDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblServerDesc.Location = New System.Drawing.Point(8, 88)
        Me.lblServerDesc.Name = "lblServerDesc"
        Me.lblServerDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblServerDesc.Size = New System.Drawing.Size(129, 17)
        Me.lblServerDesc.TabIndex = 6
        Me.lblServerDesc.Text = "Output to Write to"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(8, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(145, 17)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Slot in IO Rack"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(205, 356)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(74, 356)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(81, 25)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'dlgWriteToIOCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(357, 401)
        Me.Controls.Add(Me.Frame2)
        Me.Controls.Add(Me.Frame4)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOK)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(184, 250)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgWriteToIOCell"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Write To IO Editor"
        Me.Frame2.ResumeLayout(False)
        Me.Frame2.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region 
End Class
