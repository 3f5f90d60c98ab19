<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uclDatabaseEditor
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
        Me.lblName = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.txtDescription = New System.Windows.Forms.TextBox()
        Me.lblConnectionString = New System.Windows.Forms.Label()
        Me.txtConnectionString = New System.Windows.Forms.TextBox()
        Me.lblTimeout = New System.Windows.Forms.Label()
        Me.txtTimeout = New System.Windows.Forms.TextBox()
        Me.lblSQLorODBCType = New System.Windows.Forms.Label()
        Me.cboSQLorODBCType = New System.Windows.Forms.ComboBox()
        Me.lblConnectionTestQuery = New System.Windows.Forms.Label()
        Me.txtConnectionTestQuery = New System.Windows.Forms.TextBox()
        Me.lblConnectionTestQueryPeriod = New System.Windows.Forms.Label()
        Me.txtConnectionTestQueryPeriod = New System.Windows.Forms.TextBox()
        Me.chkDisabled = New System.Windows.Forms.CheckBox()
        Me.chkUseCommandAndStatusVariables = New System.Windows.Forms.CheckBox()
        Me.lblStartCommandVariable = New System.Windows.Forms.Label()
        Me.cboStartCommandVariable = New System.Windows.Forms.ComboBox()
        Me.lblStopCommandVariable = New System.Windows.Forms.Label()
        Me.cboStopCommandVariable = New System.Windows.Forms.ComboBox()
        Me.lblStatusVariable = New System.Windows.Forms.Label()
        Me.cboStatusVariable = New System.Windows.Forms.ComboBox()
        Me.lblLastErrorMsgVariable = New System.Windows.Forms.Label()
        Me.cboLastErrorMsgVariable = New System.Windows.Forms.ComboBox()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdDelete = New System.Windows.Forms.Button()
        Me.cmdTestConnection = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(30, 23)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(230, 20)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Database Name"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(270, 20)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(250, 23)
        Me.txtName.TabIndex = 1
        '
        'lblDescription
        '
        Me.lblDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.Location = New System.Drawing.Point(30, 63)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(230, 20)
        Me.lblDescription.TabIndex = 2
        Me.lblDescription.Text = "Description"
        '
        'txtDescription
        '
        Me.txtDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescription.Location = New System.Drawing.Point(270, 60)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(450, 23)
        Me.txtDescription.TabIndex = 3
        '
        'lblConnectionString
        '
        Me.lblConnectionString.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnectionString.Location = New System.Drawing.Point(30, 103)
        Me.lblConnectionString.Name = "lblConnectionString"
        Me.lblConnectionString.Size = New System.Drawing.Size(230, 20)
        Me.lblConnectionString.TabIndex = 4
        Me.lblConnectionString.Text = "Connection String"
        '
        'txtConnectionString
        '
        Me.txtConnectionString.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConnectionString.Location = New System.Drawing.Point(270, 100)
        Me.txtConnectionString.Name = "txtConnectionString"
        Me.txtConnectionString.Size = New System.Drawing.Size(550, 23)
        Me.txtConnectionString.TabIndex = 5
        '
        'lblTimeout
        '
        Me.lblTimeout.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeout.Location = New System.Drawing.Point(30, 143)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Size = New System.Drawing.Size(230, 20)
        Me.lblTimeout.TabIndex = 6
        Me.lblTimeout.Text = "Timeout"
        '
        'txtTimeout
        '
        Me.txtTimeout.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTimeout.Location = New System.Drawing.Point(270, 140)
        Me.txtTimeout.Name = "txtTimeout"
        Me.txtTimeout.Size = New System.Drawing.Size(80, 23)
        Me.txtTimeout.TabIndex = 7
        '
        'lblSQLorODBCType
        '
        Me.lblSQLorODBCType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSQLorODBCType.Location = New System.Drawing.Point(30, 183)
        Me.lblSQLorODBCType.Name = "lblSQLorODBCType"
        Me.lblSQLorODBCType.Size = New System.Drawing.Size(230, 20)
        Me.lblSQLorODBCType.TabIndex = 8
        Me.lblSQLorODBCType.Text = "Database Type"
        '
        'cboSQLorODBCType
        '
        Me.cboSQLorODBCType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSQLorODBCType.Location = New System.Drawing.Point(270, 180)
        Me.cboSQLorODBCType.Name = "cboSQLorODBCType"
        Me.cboSQLorODBCType.Size = New System.Drawing.Size(150, 23)
        Me.cboSQLorODBCType.TabIndex = 9
        '
        'lblConnectionTestQuery
        '
        Me.lblConnectionTestQuery.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnectionTestQuery.Location = New System.Drawing.Point(30, 223)
        Me.lblConnectionTestQuery.Name = "lblConnectionTestQuery"
        Me.lblConnectionTestQuery.Size = New System.Drawing.Size(230, 20)
        Me.lblConnectionTestQuery.TabIndex = 10
        Me.lblConnectionTestQuery.Text = "Connection Test Query"
        '
        'txtConnectionTestQuery
        '
        Me.txtConnectionTestQuery.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConnectionTestQuery.Location = New System.Drawing.Point(270, 220)
        Me.txtConnectionTestQuery.Name = "txtConnectionTestQuery"
        Me.txtConnectionTestQuery.Size = New System.Drawing.Size(550, 23)
        Me.txtConnectionTestQuery.TabIndex = 11
        '
        'lblConnectionTestQueryPeriod
        '
        Me.lblConnectionTestQueryPeriod.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnectionTestQueryPeriod.Location = New System.Drawing.Point(30, 263)
        Me.lblConnectionTestQueryPeriod.Name = "lblConnectionTestQueryPeriod"
        Me.lblConnectionTestQueryPeriod.Size = New System.Drawing.Size(230, 20)
        Me.lblConnectionTestQueryPeriod.TabIndex = 12
        Me.lblConnectionTestQueryPeriod.Text = "Connection Test Period"
        '
        'txtConnectionTestQueryPeriod
        '
        Me.txtConnectionTestQueryPeriod.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConnectionTestQueryPeriod.Location = New System.Drawing.Point(270, 260)
        Me.txtConnectionTestQueryPeriod.Name = "txtConnectionTestQueryPeriod"
        Me.txtConnectionTestQueryPeriod.Size = New System.Drawing.Size(80, 23)
        Me.txtConnectionTestQueryPeriod.TabIndex = 13
        '
        'chkDisabled
        '
        Me.chkDisabled.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisabled.Location = New System.Drawing.Point(30, 300)
        Me.chkDisabled.Name = "chkDisabled"
        Me.chkDisabled.Size = New System.Drawing.Size(250, 24)
        Me.chkDisabled.TabIndex = 14
        Me.chkDisabled.Text = "Database Disabled"
        '
        'chkUseCommandAndStatusVariables
        '
        Me.chkUseCommandAndStatusVariables.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseCommandAndStatusVariables.Location = New System.Drawing.Point(30, 340)
        Me.chkUseCommandAndStatusVariables.Name = "chkUseCommandAndStatusVariables"
        Me.chkUseCommandAndStatusVariables.Size = New System.Drawing.Size(350, 24)
        Me.chkUseCommandAndStatusVariables.TabIndex = 15
        Me.chkUseCommandAndStatusVariables.Text = "Use Command and Status Variables"
        '
        'lblStartCommandVariable
        '
        Me.lblStartCommandVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartCommandVariable.Location = New System.Drawing.Point(30, 383)
        Me.lblStartCommandVariable.Name = "lblStartCommandVariable"
        Me.lblStartCommandVariable.Size = New System.Drawing.Size(230, 20)
        Me.lblStartCommandVariable.TabIndex = 16
        Me.lblStartCommandVariable.Text = "Start Command Variable"
        '
        'cboStartCommandVariable
        '
        Me.cboStartCommandVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStartCommandVariable.Location = New System.Drawing.Point(270, 380)
        Me.cboStartCommandVariable.Name = "cboStartCommandVariable"
        Me.cboStartCommandVariable.Size = New System.Drawing.Size(300, 23)
        Me.cboStartCommandVariable.TabIndex = 17
        '
        'lblStopCommandVariable
        '
        Me.lblStopCommandVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopCommandVariable.Location = New System.Drawing.Point(30, 423)
        Me.lblStopCommandVariable.Name = "lblStopCommandVariable"
        Me.lblStopCommandVariable.Size = New System.Drawing.Size(230, 20)
        Me.lblStopCommandVariable.TabIndex = 18
        Me.lblStopCommandVariable.Text = "Stop Command Variable"
        '
        'cboStopCommandVariable
        '
        Me.cboStopCommandVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStopCommandVariable.Location = New System.Drawing.Point(270, 420)
        Me.cboStopCommandVariable.Name = "cboStopCommandVariable"
        Me.cboStopCommandVariable.Size = New System.Drawing.Size(300, 23)
        Me.cboStopCommandVariable.TabIndex = 19
        '
        'lblStatusVariable
        '
        Me.lblStatusVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusVariable.Location = New System.Drawing.Point(30, 463)
        Me.lblStatusVariable.Name = "lblStatusVariable"
        Me.lblStatusVariable.Size = New System.Drawing.Size(230, 20)
        Me.lblStatusVariable.TabIndex = 20
        Me.lblStatusVariable.Text = "Status Variable"
        '
        'cboStatusVariable
        '
        Me.cboStatusVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStatusVariable.Location = New System.Drawing.Point(270, 460)
        Me.cboStatusVariable.Name = "cboStatusVariable"
        Me.cboStatusVariable.Size = New System.Drawing.Size(300, 23)
        Me.cboStatusVariable.TabIndex = 21
        '
        'lblLastErrorMsgVariable
        '
        Me.lblLastErrorMsgVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastErrorMsgVariable.Location = New System.Drawing.Point(30, 503)
        Me.lblLastErrorMsgVariable.Name = "lblLastErrorMsgVariable"
        Me.lblLastErrorMsgVariable.Size = New System.Drawing.Size(230, 20)
        Me.lblLastErrorMsgVariable.TabIndex = 22
        Me.lblLastErrorMsgVariable.Text = "Last Error Message Variable"
        '
        'cboLastErrorMsgVariable
        '
        Me.cboLastErrorMsgVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLastErrorMsgVariable.Location = New System.Drawing.Point(270, 500)
        Me.cboLastErrorMsgVariable.Name = "cboLastErrorMsgVariable"
        Me.cboLastErrorMsgVariable.Size = New System.Drawing.Size(300, 23)
        Me.cboLastErrorMsgVariable.TabIndex = 23
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(60, 600)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(80, 33)
        Me.cmdOK.TabIndex = 24
        Me.cmdOK.UseVisualStyleBackColor = False
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(165, 600)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 33)
        Me.cmdCancel.TabIndex = 25
        Me.cmdCancel.UseVisualStyleBackColor = False
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdDelete
        '
        Me.cmdDelete.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdDelete.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDelete.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDelete.Location = New System.Drawing.Point(270, 600)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(80, 33)
        Me.cmdDelete.TabIndex = 26
        Me.cmdDelete.UseVisualStyleBackColor = False
        Me.cmdDelete.Text = "Delete"
        '
        'cmdTestConnection
        '
        Me.cmdTestConnection.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdTestConnection.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdTestConnection.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTestConnection.Location = New System.Drawing.Point(480, 600)
        Me.cmdTestConnection.Name = "cmdTestConnection"
        Me.cmdTestConnection.Size = New System.Drawing.Size(150, 33)
        Me.cmdTestConnection.TabIndex = 27
        Me.cmdTestConnection.UseVisualStyleBackColor = False
        Me.cmdTestConnection.Text = "Test Connection"
        '
        'uclDatabaseEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblConnectionString)
        Me.Controls.Add(Me.txtConnectionString)
        Me.Controls.Add(Me.lblTimeout)
        Me.Controls.Add(Me.txtTimeout)
        Me.Controls.Add(Me.lblSQLorODBCType)
        Me.Controls.Add(Me.cboSQLorODBCType)
        Me.Controls.Add(Me.lblConnectionTestQuery)
        Me.Controls.Add(Me.txtConnectionTestQuery)
        Me.Controls.Add(Me.lblConnectionTestQueryPeriod)
        Me.Controls.Add(Me.txtConnectionTestQueryPeriod)
        Me.Controls.Add(Me.chkDisabled)
        Me.Controls.Add(Me.chkUseCommandAndStatusVariables)
        Me.Controls.Add(Me.lblStartCommandVariable)
        Me.Controls.Add(Me.cboStartCommandVariable)
        Me.Controls.Add(Me.lblStopCommandVariable)
        Me.Controls.Add(Me.cboStopCommandVariable)
        Me.Controls.Add(Me.lblStatusVariable)
        Me.Controls.Add(Me.cboStatusVariable)
        Me.Controls.Add(Me.lblLastErrorMsgVariable)
        Me.Controls.Add(Me.cboLastErrorMsgVariable)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.cmdTestConnection)
        Me.Name = "uclDatabaseEditor"
        Me.Size = New System.Drawing.Size(835, 730)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents txtDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblConnectionString As System.Windows.Forms.Label
    Friend WithEvents txtConnectionString As System.Windows.Forms.TextBox
    Friend WithEvents lblTimeout As System.Windows.Forms.Label
    Friend WithEvents txtTimeout As System.Windows.Forms.TextBox
    Friend WithEvents lblSQLorODBCType As System.Windows.Forms.Label
    Friend WithEvents cboSQLorODBCType As System.Windows.Forms.ComboBox
    Friend WithEvents lblConnectionTestQuery As System.Windows.Forms.Label
    Friend WithEvents txtConnectionTestQuery As System.Windows.Forms.TextBox
    Friend WithEvents lblConnectionTestQueryPeriod As System.Windows.Forms.Label
    Friend WithEvents txtConnectionTestQueryPeriod As System.Windows.Forms.TextBox
    Friend WithEvents chkDisabled As System.Windows.Forms.CheckBox
    Friend WithEvents chkUseCommandAndStatusVariables As System.Windows.Forms.CheckBox
    Friend WithEvents lblStartCommandVariable As System.Windows.Forms.Label
    Friend WithEvents cboStartCommandVariable As System.Windows.Forms.ComboBox
    Friend WithEvents lblStopCommandVariable As System.Windows.Forms.Label
    Friend WithEvents cboStopCommandVariable As System.Windows.Forms.ComboBox
    Friend WithEvents lblStatusVariable As System.Windows.Forms.Label
    Friend WithEvents cboStatusVariable As System.Windows.Forms.ComboBox
    Friend WithEvents lblLastErrorMsgVariable As System.Windows.Forms.Label
    Friend WithEvents cboLastErrorMsgVariable As System.Windows.Forms.ComboBox
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdDelete As System.Windows.Forms.Button
    Friend WithEvents cmdTestConnection As System.Windows.Forms.Button

End Class
