Imports Microsoft.VisualBasic.Compatibility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uclOPCGroupVarEditor
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'UserControl overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		Try
			If Disposing AndAlso components IsNot Nothing Then
				components.Dispose()
			End If
		Finally
			MyBase.Dispose(Disposing)
		End Try
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents txtOPCItemAddress As System.Windows.Forms.TextBox
	Friend WithEvents cmdDelete As System.Windows.Forms.Button
	Friend WithEvents cmdOK As System.Windows.Forms.Button
	Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cboVar As System.Windows.Forms.ComboBox
	Friend WithEvents OPCItemAddress As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtOPCItemAddress = New System.Windows.Forms.TextBox()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cboVar = New System.Windows.Forms.ComboBox()
        Me.OPCItemAddress = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtOPCItemAddress
        '
        Me.txtOPCItemAddress.AcceptsReturn = True
        Me.txtOPCItemAddress.BackColor = System.Drawing.SystemColors.Window
        Me.txtOPCItemAddress.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOPCItemAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOPCItemAddress.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOPCItemAddress.Location = New System.Drawing.Point(158, 68)
        Me.txtOPCItemAddress.MaxLength = 0
        Me.txtOPCItemAddress.Name = "txtOPCItemAddress"
        Me.txtOPCItemAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOPCItemAddress.Size = New System.Drawing.Size(236, 23)
        Me.txtOPCItemAddress.TabIndex = 5
        Me.txtOPCItemAddress.Text = "Text1"
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelete.Location = New System.Drawing.Point(297, 153)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDelete.Size = New System.Drawing.Size(98, 33)
        Me.cmdDelete.TabIndex = 4
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(20, 153)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(87, 33)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(158, 153)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(93, 33)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cboVar
        '
        Me.cboVar.BackColor = System.Drawing.SystemColors.Window
        Me.cboVar.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboVar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVar.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboVar.Location = New System.Drawing.Point(158, 29)
        Me.cboVar.Name = "cboVar"
        Me.cboVar.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboVar.Size = New System.Drawing.Size(236, 24)
        Me.cboVar.TabIndex = 0
        Me.cboVar.Text = "Combo1"
        '
        'OPCItemAddress
        '
        Me.OPCItemAddress.BackColor = System.Drawing.SystemColors.Control
        Me.OPCItemAddress.Cursor = System.Windows.Forms.Cursors.Default
        Me.OPCItemAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OPCItemAddress.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OPCItemAddress.Location = New System.Drawing.Point(16, 71)
        Me.OPCItemAddress.Name = "OPCItemAddress"
        Me.OPCItemAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OPCItemAddress.Size = New System.Drawing.Size(184, 17)
        Me.OPCItemAddress.TabIndex = 6
        Me.OPCItemAddress.Text = "OPC Item Address"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(16, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(176, 17)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Variable to Attach"
        '
        'uclOPCGroupVarEditor
        '
        Me.Controls.Add(Me.txtOPCItemAddress)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cboVar)
        Me.Controls.Add(Me.OPCItemAddress)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "uclOPCGroupVarEditor"
        Me.Size = New System.Drawing.Size(425, 230)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
