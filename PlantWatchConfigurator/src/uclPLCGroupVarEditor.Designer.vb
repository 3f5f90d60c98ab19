<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uclPLCGroupVarEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblVar = New System.Windows.Forms.Label()
        Me.cboVar = New System.Windows.Forms.ComboBox()
        Me.lblPLCGroup = New System.Windows.Forms.Label()
        Me.cboPLCGroup = New System.Windows.Forms.ComboBox()
        Me.lblPLCAddress = New System.Windows.Forms.Label()
        Me.txtPLCAddress = New System.Windows.Forms.TextBox()
        Me.lblPLCItemAddress = New System.Windows.Forms.Label()
        Me.txtPLCItemAddress = New System.Windows.Forms.TextBox()
        Me.lblPLCDataType = New System.Windows.Forms.Label()
        Me.cboPLCDataType = New System.Windows.Forms.ComboBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblVar
        '
        Me.lblVar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVar.Location = New System.Drawing.Point(20, 18)
        Me.lblVar.Name = "lblVar"
        Me.lblVar.Size = New System.Drawing.Size(140, 20)
        Me.lblVar.TabIndex = 0
        Me.lblVar.Text = "Variable"
        '
        'cboVar
        '
        Me.cboVar.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboVar.Location = New System.Drawing.Point(170, 15)
        Me.cboVar.Name = "cboVar"
        Me.cboVar.Size = New System.Drawing.Size(220, 23)
        Me.cboVar.TabIndex = 1
        '
        'lblPLCGroup
        '
        Me.lblPLCGroup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPLCGroup.Location = New System.Drawing.Point(20, 53)
        Me.lblPLCGroup.Name = "lblPLCGroup"
        Me.lblPLCGroup.Size = New System.Drawing.Size(140, 20)
        Me.lblPLCGroup.TabIndex = 2
        Me.lblPLCGroup.Text = "PLC Group"
        '
        'cboPLCGroup
        '
        Me.cboPLCGroup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPLCGroup.Location = New System.Drawing.Point(170, 50)
        Me.cboPLCGroup.Name = "cboPLCGroup"
        Me.cboPLCGroup.Size = New System.Drawing.Size(220, 23)
        Me.cboPLCGroup.TabIndex = 3
        '
        'lblPLCAddress
        '
        Me.lblPLCAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPLCAddress.Location = New System.Drawing.Point(20, 88)
        Me.lblPLCAddress.Name = "lblPLCAddress"
        Me.lblPLCAddress.Size = New System.Drawing.Size(140, 20)
        Me.lblPLCAddress.TabIndex = 4
        Me.lblPLCAddress.Text = "PLC Address"
        '
        'txtPLCAddress
        '
        Me.txtPLCAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPLCAddress.Location = New System.Drawing.Point(170, 85)
        Me.txtPLCAddress.Name = "txtPLCAddress"
        Me.txtPLCAddress.Size = New System.Drawing.Size(220, 23)
        Me.txtPLCAddress.TabIndex = 5
        '
        'lblPLCItemAddress
        '
        Me.lblPLCItemAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPLCItemAddress.Location = New System.Drawing.Point(20, 123)
        Me.lblPLCItemAddress.Name = "lblPLCItemAddress"
        Me.lblPLCItemAddress.Size = New System.Drawing.Size(140, 20)
        Me.lblPLCItemAddress.TabIndex = 6
        Me.lblPLCItemAddress.Text = "PLC Item Address"
        '
        'txtPLCItemAddress
        '
        Me.txtPLCItemAddress.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPLCItemAddress.Location = New System.Drawing.Point(170, 120)
        Me.txtPLCItemAddress.Name = "txtPLCItemAddress"
        Me.txtPLCItemAddress.Size = New System.Drawing.Size(220, 23)
        Me.txtPLCItemAddress.TabIndex = 7
        '
        'lblPLCDataType
        '
        Me.lblPLCDataType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPLCDataType.Location = New System.Drawing.Point(20, 158)
        Me.lblPLCDataType.Name = "lblPLCDataType"
        Me.lblPLCDataType.Size = New System.Drawing.Size(140, 20)
        Me.lblPLCDataType.TabIndex = 8
        Me.lblPLCDataType.Text = "PLC Data Type"
        '
        'cboPLCDataType
        '
        Me.cboPLCDataType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPLCDataType.Location = New System.Drawing.Point(170, 155)
        Me.cboPLCDataType.Name = "cboPLCDataType"
        Me.cboPLCDataType.Size = New System.Drawing.Size(220, 23)
        Me.cboPLCDataType.TabIndex = 9
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(40, 205)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(80, 33)
        Me.cmdOK.TabIndex = 10
        Me.cmdOK.UseVisualStyleBackColor = False
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(145, 205)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 33)
        Me.cmdCancel.TabIndex = 11
        Me.cmdCancel.UseVisualStyleBackColor = False
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Location = New System.Drawing.Point(250, 205)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(80, 33)
        Me.cmdDelete.TabIndex = 12
        Me.cmdDelete.UseVisualStyleBackColor = False
        Me.cmdDelete.Text = "Delete"
        '
        'uclPLCGroupVarEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblVar)
        Me.Controls.Add(Me.cboVar)
        Me.Controls.Add(Me.lblPLCGroup)
        Me.Controls.Add(Me.cboPLCGroup)
        Me.Controls.Add(Me.lblPLCAddress)
        Me.Controls.Add(Me.txtPLCAddress)
        Me.Controls.Add(Me.lblPLCItemAddress)
        Me.Controls.Add(Me.txtPLCItemAddress)
        Me.Controls.Add(Me.lblPLCDataType)
        Me.Controls.Add(Me.cboPLCDataType)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDelete)
        Me.Name = "uclPLCGroupVarEditor"
        Me.Size = New System.Drawing.Size(427, 263)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblVar As System.Windows.Forms.Label
    Friend WithEvents cboVar As System.Windows.Forms.ComboBox
    Friend WithEvents lblPLCGroup As System.Windows.Forms.Label
    Friend WithEvents cboPLCGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblPLCAddress As System.Windows.Forms.Label
    Friend WithEvents txtPLCAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblPLCItemAddress As System.Windows.Forms.Label
    Friend WithEvents txtPLCItemAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblPLCDataType As System.Windows.Forms.Label
    Friend WithEvents cboPLCDataType As System.Windows.Forms.ComboBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button

End Class
