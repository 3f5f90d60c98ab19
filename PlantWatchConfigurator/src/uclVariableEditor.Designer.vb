<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uclVariableEditor
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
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
    Friend WithEvents txtArrayLength As System.Windows.Forms.TextBox
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents cboType As System.Windows.Forms.ComboBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtOPCItem As System.Windows.Forms.TextBox
    Friend WithEvents cboOPCGroup As System.Windows.Forms.ComboBox
    Friend WithEvents lblArrayLength As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblPLCDataType As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtArrayLength = New System.Windows.Forms.TextBox()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.cboType = New System.Windows.Forms.ComboBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtOPCItem = New System.Windows.Forms.TextBox()
        Me.cboOPCGroup = New System.Windows.Forms.ComboBox()
        Me.lblArrayLength = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblPLCDataType = New System.Windows.Forms.Label()
        Me.txtPLCItem = New System.Windows.Forms.TextBox()
        Me.lblPLCItem = New System.Windows.Forms.Label()
        Me.lblPLCGroup = New System.Windows.Forms.Label()
        Me.lblOPCGroup = New System.Windows.Forms.Label()
        Me.lblOPCItem = New System.Windows.Forms.Label()
        Me.cboPLCGroup = New System.Windows.Forms.ComboBox()
        Me.cboPLCDataType = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'txtArrayLength
        '
        Me.txtArrayLength.AcceptsReturn = True
        Me.txtArrayLength.BackColor = System.Drawing.SystemColors.Window
        Me.txtArrayLength.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtArrayLength.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArrayLength.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtArrayLength.Location = New System.Drawing.Point(143, 121)
        Me.txtArrayLength.MaxLength = 0
        Me.txtArrayLength.Name = "txtArrayLength"
        Me.txtArrayLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtArrayLength.Size = New System.Drawing.Size(49, 23)
        Me.txtArrayLength.TabIndex = 14
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdDelete.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDelete.Location = New System.Drawing.Point(333, 253)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDelete.Size = New System.Drawing.Size(95, 41)
        Me.cmdDelete.TabIndex = 12
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.UseVisualStyleBackColor = False
        Me.cmdDelete.Visible = False
        '
        'cmdDone
        '
        Me.cmdDone.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdDone.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDone.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDone.Location = New System.Drawing.Point(197, 253)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDone.Size = New System.Drawing.Size(96, 41)
        Me.cmdDone.TabIndex = 11
        Me.cmdDone.Text = "Done"
        Me.cmdDone.UseVisualStyleBackColor = False
        '
        'txtDescription
        '
        Me.txtDescription.AcceptsReturn = True
        Me.txtDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescription.Location = New System.Drawing.Point(143, 67)
        Me.txtDescription.MaxLength = 0
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDescription.Size = New System.Drawing.Size(354, 23)
        Me.txtDescription.TabIndex = 5
        '
        'cboType
        '
        Me.cboType.BackColor = System.Drawing.SystemColors.Window
        Me.cboType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboType.Location = New System.Drawing.Point(143, 94)
        Me.cboType.Name = "cboType"
        Me.cboType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboType.Size = New System.Drawing.Size(150, 24)
        Me.cboType.TabIndex = 4
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(72, 253)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(93, 41)
        Me.cmdOK.TabIndex = 3
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'txtName
        '
        Me.txtName.AcceptsReturn = True
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtName.Location = New System.Drawing.Point(143, 40)
        Me.txtName.MaxLength = 0
        Me.txtName.Name = "txtName"
        Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtName.Size = New System.Drawing.Size(354, 23)
        Me.txtName.TabIndex = 1
        '
        'txtOPCItem
        '
        Me.txtOPCItem.AcceptsReturn = True
        Me.txtOPCItem.BackColor = System.Drawing.SystemColors.Window
        Me.txtOPCItem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOPCItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOPCItem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOPCItem.Location = New System.Drawing.Point(143, 180)
        Me.txtOPCItem.MaxLength = 0
        Me.txtOPCItem.Name = "txtOPCItem"
        Me.txtOPCItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOPCItem.Size = New System.Drawing.Size(354, 23)
        Me.txtOPCItem.TabIndex = 2
        '
        'cboOPCGroup
        '
        Me.cboOPCGroup.BackColor = System.Drawing.SystemColors.Window
        Me.cboOPCGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboOPCGroup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboOPCGroup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboOPCGroup.Location = New System.Drawing.Point(143, 147)
        Me.cboOPCGroup.Name = "cboOPCGroup"
        Me.cboOPCGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboOPCGroup.Size = New System.Drawing.Size(150, 24)
        Me.cboOPCGroup.TabIndex = 0
        '
        'lblArrayLength
        '
        Me.lblArrayLength.BackColor = System.Drawing.SystemColors.Control
        Me.lblArrayLength.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblArrayLength.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArrayLength.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblArrayLength.Location = New System.Drawing.Point(8, 121)
        Me.lblArrayLength.Name = "lblArrayLength"
        Me.lblArrayLength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblArrayLength.Size = New System.Drawing.Size(129, 17)
        Me.lblArrayLength.TabIndex = 13
        Me.lblArrayLength.Text = "Array Length"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 94)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(129, 17)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Variable Type"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(8, 67)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(129, 17)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Description"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(129, 17)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Variable Name"
        '
        'lblPLCDataType
        '
        Me.lblPLCDataType.BackColor = System.Drawing.SystemColors.Control
        Me.lblPLCDataType.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPLCDataType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPLCDataType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPLCDataType.Location = New System.Drawing.Point(8, 216)
        Me.lblPLCDataType.Name = "lblPLCDataType"
        Me.lblPLCDataType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPLCDataType.Size = New System.Drawing.Size(129, 17)
        Me.lblPLCDataType.TabIndex = 7
        Me.lblPLCDataType.Text = "PLC Data Type"
        Me.lblPLCDataType.Visible = False
        '
        'txtPLCItem
        '
        Me.txtPLCItem.AcceptsReturn = True
        Me.txtPLCItem.BackColor = System.Drawing.SystemColors.Window
        Me.txtPLCItem.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPLCItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPLCItem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPLCItem.Location = New System.Drawing.Point(143, 180)
        Me.txtPLCItem.MaxLength = 0
        Me.txtPLCItem.Name = "txtPLCItem"
        Me.txtPLCItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPLCItem.Size = New System.Drawing.Size(354, 23)
        Me.txtPLCItem.TabIndex = 16
        '
        'lblPLCItem
        '
        Me.lblPLCItem.BackColor = System.Drawing.SystemColors.Control
        Me.lblPLCItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPLCItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPLCItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPLCItem.Location = New System.Drawing.Point(8, 186)
        Me.lblPLCItem.Name = "lblPLCItem"
        Me.lblPLCItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPLCItem.Size = New System.Drawing.Size(129, 17)
        Me.lblPLCItem.TabIndex = 18
        Me.lblPLCItem.Text = "PLC Item"
        Me.lblPLCItem.Visible = False
        '
        'lblPLCGroup
        '
        Me.lblPLCGroup.BackColor = System.Drawing.SystemColors.Control
        Me.lblPLCGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblPLCGroup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPLCGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPLCGroup.Location = New System.Drawing.Point(8, 150)
        Me.lblPLCGroup.Name = "lblPLCGroup"
        Me.lblPLCGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPLCGroup.Size = New System.Drawing.Size(129, 17)
        Me.lblPLCGroup.TabIndex = 17
        Me.lblPLCGroup.Text = "PLC Group"
        Me.lblPLCGroup.Visible = False
        '
        'lblOPCGroup
        '
        Me.lblOPCGroup.BackColor = System.Drawing.SystemColors.Control
        Me.lblOPCGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOPCGroup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOPCGroup.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOPCGroup.Location = New System.Drawing.Point(8, 150)
        Me.lblOPCGroup.Name = "lblOPCGroup"
        Me.lblOPCGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOPCGroup.Size = New System.Drawing.Size(129, 17)
        Me.lblOPCGroup.TabIndex = 6
        Me.lblOPCGroup.Text = "OPC Group"
        Me.lblOPCGroup.Visible = False
        '
        'lblOPCItem
        '
        Me.lblOPCItem.BackColor = System.Drawing.SystemColors.Control
        Me.lblOPCItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblOPCItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOPCItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblOPCItem.Location = New System.Drawing.Point(8, 183)
        Me.lblOPCItem.Name = "lblOPCItem"
        Me.lblOPCItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblOPCItem.Size = New System.Drawing.Size(129, 17)
        Me.lblOPCItem.TabIndex = 7
        Me.lblOPCItem.Text = "OPC Item"
        Me.lblOPCItem.Visible = False
        '
        'cboPLCGroup
        '
        Me.cboPLCGroup.BackColor = System.Drawing.SystemColors.Window
        Me.cboPLCGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPLCGroup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPLCGroup.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPLCGroup.Location = New System.Drawing.Point(143, 147)
        Me.cboPLCGroup.Name = "cboPLCGroup"
        Me.cboPLCGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPLCGroup.Size = New System.Drawing.Size(150, 24)
        Me.cboPLCGroup.TabIndex = 15
        '
        'cboPLCDataType
        '
        Me.cboPLCDataType.BackColor = System.Drawing.SystemColors.Window
        Me.cboPLCDataType.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPLCDataType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPLCDataType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPLCDataType.Location = New System.Drawing.Point(143, 209)
        Me.cboPLCDataType.Name = "cboPLCDataType"
        Me.cboPLCDataType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPLCDataType.Size = New System.Drawing.Size(150, 24)
        Me.cboPLCDataType.TabIndex = 19
        '
        'uclVariableEditor
        '
        Me.Controls.Add(Me.cboPLCDataType)
        Me.Controls.Add(Me.txtPLCItem)
        Me.Controls.Add(Me.cboPLCGroup)
        Me.Controls.Add(Me.lblPLCItem)
        Me.Controls.Add(Me.lblPLCGroup)
        Me.Controls.Add(Me.txtArrayLength)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.cboType)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtOPCItem)
        Me.Controls.Add(Me.cboOPCGroup)
        Me.Controls.Add(Me.lblArrayLength)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblOPCItem)
        Me.Controls.Add(Me.lblPLCDataType)
        Me.Controls.Add(Me.lblOPCGroup)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "uclVariableEditor"
        Me.Size = New System.Drawing.Size(537, 341)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPLCItem As TextBox
    Friend WithEvents lblPLCItem As Label
    Friend WithEvents lblPLCGroup As Label
    Friend WithEvents lblOPCGroup As Label
    Friend WithEvents lblOPCItem As Label
    Friend WithEvents cboPLCGroup As ComboBox
    Friend WithEvents cboPLCDataType As ComboBox
End Class
