<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgNewDeviceType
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
    Public WithEvents cboNewType As System.Windows.Forms.ComboBox
    Public WithEvents CancelButton_Renamed As System.Windows.Forms.Button
    Public WithEvents OKButton As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cboNewType = New System.Windows.Forms.ComboBox
		Me.CancelButton_Renamed = New System.Windows.Forms.Button
		Me.OKButton = New System.Windows.Forms.Button
		Me.SuspendLayout()
		Me.cboNewType.BackColor = System.Drawing.SystemColors.Window
		Me.cboNewType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboNewType.FlatStyle = System.Windows.Forms.FlatStyle.System
		Me.cboNewType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboNewType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboNewType.Items.AddRange(New Object(){"Interval", "Socket", "COMPort", "Variable", "ReadFromFile"})
		Me.cboNewType.Location = New System.Drawing.Point(8, 8)
		Me.cboNewType.Name = "cboNewType"
		Me.cboNewType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboNewType.Size = New System.Drawing.Size(233, 24)
		Me.cboNewType.TabIndex = 2
		Me.CancelButton_Renamed.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.CancelButton_Renamed.Cursor = System.Windows.Forms.Cursors.Default
		Me.CancelButton_Renamed.FlatAppearance.BorderColor = System.Drawing.Color.Gray
		Me.CancelButton_Renamed.FlatAppearance.BorderSize = 2
		Me.CancelButton_Renamed.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.CancelButton_Renamed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CancelButton_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CancelButton_Renamed.Location = New System.Drawing.Point(248, 40)
		Me.CancelButton_Renamed.Name = "CancelButton_Renamed"
		Me.CancelButton_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CancelButton_Renamed.Size = New System.Drawing.Size(81, 25)
		Me.CancelButton_Renamed.TabIndex = 1
		Me.CancelButton_Renamed.Text = "Cancel"
		Me.CancelButton_Renamed.UseVisualStyleBackColor = False
		Me.OKButton.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.OKButton.Cursor = System.Windows.Forms.Cursors.Default
		Me.OKButton.FlatAppearance.BorderColor = System.Drawing.Color.Gray
		Me.OKButton.FlatAppearance.BorderSize = 2
		Me.OKButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.OKButton.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
		Me.OKButton.Location = New System.Drawing.Point(248, 8)
		Me.OKButton.Name = "OKButton"
		Me.OKButton.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.OKButton.Size = New System.Drawing.Size(81, 25)
		Me.OKButton.TabIndex = 0
		Me.OKButton.Text = "OK"
		Me.OKButton.UseVisualStyleBackColor = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(333, 72)
		Me.Controls.Add(Me.cboNewType)
		Me.Controls.Add(Me.CancelButton_Renamed)
		Me.Controls.Add(Me.OKButton)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.Location = New System.Drawing.Point(184, 250)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "dlgNewDeviceType"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Type of Device to Create"
		Me.TopMost = True
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
