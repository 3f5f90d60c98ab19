<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uclTraceDBEditor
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
        Me.chkTraceabilityEnabled = New System.Windows.Forms.CheckBox()
        Me.lblConnectionString = New System.Windows.Forms.Label()
        Me.txtConnectionString = New System.Windows.Forms.TextBox()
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
        Me.cmdTestConnection = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'chkTraceabilityEnabled
        '
        Me.chkTraceabilityEnabled.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTraceabilityEnabled.Location = New System.Drawing.Point(30, 30)
        Me.chkTraceabilityEnabled.Name = "chkTraceabilityEnabled"
        Me.chkTraceabilityEnabled.Size = New System.Drawing.Size(250, 24)
        Me.chkTraceabilityEnabled.TabIndex = 0
        Me.chkTraceabilityEnabled.Text = "Traceability Enabled"
        '
        'lblConnectionString
        '
        Me.lblConnectionString.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnectionString.Location = New System.Drawing.Point(30, 83)
        Me.lblConnectionString.Name = "lblConnectionString"
        Me.lblConnectionString.Size = New System.Drawing.Size(230, 20)
        Me.lblConnectionString.TabIndex = 1
        Me.lblConnectionString.Text = "Connection String"
        '
        'txtConnectionString
        '
        Me.txtConnectionString.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtConnectionString.Location = New System.Drawing.Point(270, 80)
        Me.txtConnectionString.Name = "txtConnectionString"
        Me.txtConnectionString.Size = New System.Drawing.Size(700, 23)
        Me.txtConnectionString.TabIndex = 2
        '
        'chkUseCommandAndStatusVariables
        '
        Me.chkUseCommandAndStatusVariables.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseCommandAndStatusVariables.Location = New System.Drawing.Point(30, 130)
        Me.chkUseCommandAndStatusVariables.Name = "chkUseCommandAndStatusVariables"
        Me.chkUseCommandAndStatusVariables.Size = New System.Drawing.Size(350, 24)
        Me.chkUseCommandAndStatusVariables.TabIndex = 3
        Me.chkUseCommandAndStatusVariables.Text = "Use Command and Status Variables"
        '
        'lblStartCommandVariable
        '
        Me.lblStartCommandVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartCommandVariable.Location = New System.Drawing.Point(30, 183)
        Me.lblStartCommandVariable.Name = "lblStartCommandVariable"
        Me.lblStartCommandVariable.Size = New System.Drawing.Size(230, 20)
        Me.lblStartCommandVariable.TabIndex = 4
        Me.lblStartCommandVariable.Text = "Start Command Variable"
        '
        'cboStartCommandVariable
        '
        Me.cboStartCommandVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStartCommandVariable.Location = New System.Drawing.Point(270, 180)
        Me.cboStartCommandVariable.Name = "cboStartCommandVariable"
        Me.cboStartCommandVariable.Size = New System.Drawing.Size(300, 23)
        Me.cboStartCommandVariable.TabIndex = 5
        '
        'lblStopCommandVariable
        '
        Me.lblStopCommandVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStopCommandVariable.Location = New System.Drawing.Point(30, 223)
        Me.lblStopCommandVariable.Name = "lblStopCommandVariable"
        Me.lblStopCommandVariable.Size = New System.Drawing.Size(230, 20)
        Me.lblStopCommandVariable.TabIndex = 6
        Me.lblStopCommandVariable.Text = "Stop Command Variable"
        '
        'cboStopCommandVariable
        '
        Me.cboStopCommandVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStopCommandVariable.Location = New System.Drawing.Point(270, 220)
        Me.cboStopCommandVariable.Name = "cboStopCommandVariable"
        Me.cboStopCommandVariable.Size = New System.Drawing.Size(300, 23)
        Me.cboStopCommandVariable.TabIndex = 7
        '
        'lblStatusVariable
        '
        Me.lblStatusVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusVariable.Location = New System.Drawing.Point(30, 263)
        Me.lblStatusVariable.Name = "lblStatusVariable"
        Me.lblStatusVariable.Size = New System.Drawing.Size(230, 20)
        Me.lblStatusVariable.TabIndex = 8
        Me.lblStatusVariable.Text = "Status Variable"
        '
        'cboStatusVariable
        '
        Me.cboStatusVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStatusVariable.Location = New System.Drawing.Point(270, 260)
        Me.cboStatusVariable.Name = "cboStatusVariable"
        Me.cboStatusVariable.Size = New System.Drawing.Size(300, 23)
        Me.cboStatusVariable.TabIndex = 9
        '
        'lblLastErrorMsgVariable
        '
        Me.lblLastErrorMsgVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastErrorMsgVariable.Location = New System.Drawing.Point(30, 303)
        Me.lblLastErrorMsgVariable.Name = "lblLastErrorMsgVariable"
        Me.lblLastErrorMsgVariable.Size = New System.Drawing.Size(230, 20)
        Me.lblLastErrorMsgVariable.TabIndex = 10
        Me.lblLastErrorMsgVariable.Text = "Last Error Message Variable"
        '
        'cboLastErrorMsgVariable
        '
        Me.cboLastErrorMsgVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLastErrorMsgVariable.Location = New System.Drawing.Point(270, 300)
        Me.cboLastErrorMsgVariable.Name = "cboLastErrorMsgVariable"
        Me.cboLastErrorMsgVariable.Size = New System.Drawing.Size(300, 23)
        Me.cboLastErrorMsgVariable.TabIndex = 11
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.Location = New System.Drawing.Point(60, 400)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(80, 33)
        Me.cmdOK.TabIndex = 12
        Me.cmdOK.UseVisualStyleBackColor = False
        Me.cmdOK.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(165, 400)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(80, 33)
        Me.cmdCancel.TabIndex = 13
        Me.cmdCancel.UseVisualStyleBackColor = False
        Me.cmdCancel.Text = "Cancel"
        '
        'cmdTestConnection
        '
        Me.cmdTestConnection.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdTestConnection.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdTestConnection.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTestConnection.Location = New System.Drawing.Point(300, 400)
        Me.cmdTestConnection.Name = "cmdTestConnection"
        Me.cmdTestConnection.Size = New System.Drawing.Size(150, 33)
        Me.cmdTestConnection.TabIndex = 14
        Me.cmdTestConnection.UseVisualStyleBackColor = False
        Me.cmdTestConnection.Text = "Test Connection"
        '
        'uclTraceDBEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chkTraceabilityEnabled)
        Me.Controls.Add(Me.lblConnectionString)
        Me.Controls.Add(Me.txtConnectionString)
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
        Me.Controls.Add(Me.cmdTestConnection)
        Me.Name = "uclTraceDBEditor"
        Me.Size = New System.Drawing.Size(1036, 606)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents chkTraceabilityEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents lblConnectionString As System.Windows.Forms.Label
    Friend WithEvents txtConnectionString As System.Windows.Forms.TextBox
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
    Friend WithEvents cmdTestConnection As System.Windows.Forms.Button

End Class
