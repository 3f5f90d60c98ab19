<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgChangeCellType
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
	Public WithEvents lstType As System.Windows.Forms.ListBox
	Public WithEvents OKButton As System.Windows.Forms.Button
	Public WithEvents txtDescription As System.Windows.Forms.TextBox
	Public WithEvents CancelButton_Renamed As System.Windows.Forms.Button
	Public WithEvents txtName As System.Windows.Forms.TextBox
	Public WithEvents Label1 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents lblDescription As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.lstType = New System.Windows.Forms.ListBox
		Me.OKButton = New System.Windows.Forms.Button
		Me.txtDescription = New System.Windows.Forms.TextBox
		Me.CancelButton_Renamed = New System.Windows.Forms.Button
		Me.txtName = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.lblDescription = New System.Windows.Forms.Label
		Me.pbIconImage = New System.Windows.Forms.PictureBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.btnNotUsed = New System.Windows.Forms.Button
		CType(Me.pbIconImage, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.lstType.BackColor = System.Drawing.SystemColors.Window
		Me.lstType.Cursor = System.Windows.Forms.Cursors.Default
		Me.lstType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.lstType.ItemHeight = 16
		Me.lstType.Location = New System.Drawing.Point(12, 42)
		Me.lstType.Name = "lstType"
		Me.lstType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lstType.Size = New System.Drawing.Size(142, 276)
		Me.lstType.TabIndex = 7
		Me.OKButton.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.OKButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.OKButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.OKButton.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OKButton.Location = New System.Drawing.Point(111, 336)
		Me.OKButton.Name = "OKButton"
		Me.OKButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OKButton.Size = New System.Drawing.Size(81, 25)
		Me.OKButton.TabIndex = 3
		Me.OKButton.Text = "OK"
		Me.OKButton.UseVisualStyleBackColor = False
		Me.txtDescription.AcceptsReturn = True
		Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
		Me.txtDescription.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDescription.Location = New System.Drawing.Point(179, 85)
		Me.txtDescription.MaxLength = 0
		Me.txtDescription.Multiline = True
		Me.txtDescription.Name = "txtDescription"
		Me.txtDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDescription.Size = New System.Drawing.Size(202, 28)
		Me.txtDescription.TabIndex = 2
		Me.CancelButton_Renamed.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.CancelButton_Renamed.Cursor = System.Windows.Forms.Cursors.Default
		Me.CancelButton_Renamed.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.CancelButton_Renamed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CancelButton_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CancelButton_Renamed.Location = New System.Drawing.Point(280, 336)
		Me.CancelButton_Renamed.Name = "CancelButton_Renamed"
		Me.CancelButton_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CancelButton_Renamed.Size = New System.Drawing.Size(81, 25)
		Me.CancelButton_Renamed.TabIndex = 1
		Me.CancelButton_Renamed.Text = "Cancel"
		Me.CancelButton_Renamed.UseVisualStyleBackColor = False
		Me.txtName.AcceptsReturn = True
		Me.txtName.BackColor = System.Drawing.SystemColors.Window
		Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtName.Location = New System.Drawing.Point(179, 27)
		Me.txtName.MaxLength = 0
		Me.txtName.Name = "txtName"
		Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtName.Size = New System.Drawing.Size(202, 23)
		Me.txtName.TabIndex = 0
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(12, 6)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(142, 24)
		Me.Label1.TabIndex = 6
		Me.Label1.Text = "Cell Type"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(179, 6)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(202, 18)
		Me.Label2.TabIndex = 5
		Me.Label2.Text = "Name"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblDescription.BackColor = System.Drawing.SystemColors.Control
		Me.lblDescription.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblDescription.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblDescription.Location = New System.Drawing.Point(179, 54)
		Me.lblDescription.Name = "lblDescription"
		Me.lblDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblDescription.Size = New System.Drawing.Size(202, 23)
		Me.lblDescription.TabIndex = 4
		Me.lblDescription.Text = "Description"
		Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.pbIconImage.Location = New System.Drawing.Point(214, 149)
		Me.pbIconImage.Name = "pbIconImage"
		Me.pbIconImage.Size = New System.Drawing.Size(132, 132)
		Me.pbIconImage.TabIndex = 8
		Me.pbIconImage.TabStop = False
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(179, 116)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(202, 22)
		Me.Label3.TabIndex = 9
		Me.Label3.Text = "Icon"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.btnNotUsed.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.btnNotUsed.Cursor = System.Windows.Forms.Cursors.Default
		Me.btnNotUsed.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.btnNotUsed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnNotUsed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.btnNotUsed.Location = New System.Drawing.Point(214, 293)
		Me.btnNotUsed.Name = "btnNotUsed"
		Me.btnNotUsed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnNotUsed.Size = New System.Drawing.Size(132, 25)
		Me.btnNotUsed.TabIndex = 10
		Me.btnNotUsed.Text = "Set to Not Used"
		Me.btnNotUsed.UseVisualStyleBackColor = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(456, 373)
		Me.Controls.Add(Me.btnNotUsed)
		Me.Controls.Add(Me.Label3)
		Me.Controls.Add(Me.pbIconImage)
		Me.Controls.Add(Me.lstType)
		Me.Controls.Add(Me.OKButton)
		Me.Controls.Add(Me.txtDescription)
		Me.Controls.Add(Me.CancelButton_Renamed)
		Me.Controls.Add(Me.txtName)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.lblDescription)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(184, 250)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "dlgChangeCellType"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Change Cell Type"
		CType(Me.pbIconImage, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents pbIconImage As System.Windows.Forms.PictureBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Public WithEvents btnNotUsed As System.Windows.Forms.Button
#End Region
End Class
