<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dlgPrintNetworkCell
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.cboPrinter = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.frameSourceData = New System.Windows.Forms.GroupBox()
        Me.optSourceTypeConstant = New System.Windows.Forms.RadioButton()
        Me.optSourceTypeVariable = New System.Windows.Forms.RadioButton()
        Me.txtSource = New System.Windows.Forms.TextBox()
        Me.cboSource = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdOk = New System.Windows.Forms.Button()
        Me.cmdCancell = New System.Windows.Forms.Button()
        Me.frameSourceData.SuspendLayout()
        Me.SuspendLayout()
        '
        'cboPrinter
        '
        Me.cboPrinter.BackColor = System.Drawing.SystemColors.Window
        Me.cboPrinter.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboPrinter.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboPrinter.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPrinter.Location = New System.Drawing.Point(111, 93)
        Me.cboPrinter.Name = "cboPrinter"
        Me.cboPrinter.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboPrinter.Size = New System.Drawing.Size(129, 24)
        Me.cboPrinter.TabIndex = 77
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(47, 96)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(57, 17)
        Me.Label6.TabIndex = 78
        Me.Label6.Text = "Printer"
        '
        'frameSourceData
        '
        Me.frameSourceData.BackColor = System.Drawing.SystemColors.Control
        Me.frameSourceData.Controls.Add(Me.optSourceTypeConstant)
        Me.frameSourceData.Controls.Add(Me.optSourceTypeVariable)
        Me.frameSourceData.Controls.Add(Me.txtSource)
        Me.frameSourceData.Controls.Add(Me.cboSource)
        Me.frameSourceData.Controls.Add(Me.Label3)
        Me.frameSourceData.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frameSourceData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frameSourceData.Location = New System.Drawing.Point(52, 142)
        Me.frameSourceData.Name = "frameSourceData"
        Me.frameSourceData.Padding = New System.Windows.Forms.Padding(0)
        Me.frameSourceData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frameSourceData.Size = New System.Drawing.Size(570, 118)
        Me.frameSourceData.TabIndex = 79
        Me.frameSourceData.TabStop = False
        Me.frameSourceData.Text = "Source Data"
        '
        'optSourceTypeConstant
        '
        Me.optSourceTypeConstant.BackColor = System.Drawing.SystemColors.Control
        Me.optSourceTypeConstant.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSourceTypeConstant.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSourceTypeConstant.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSourceTypeConstant.Location = New System.Drawing.Point(24, 40)
        Me.optSourceTypeConstant.Name = "optSourceTypeConstant"
        Me.optSourceTypeConstant.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSourceTypeConstant.Size = New System.Drawing.Size(94, 23)
        Me.optSourceTypeConstant.TabIndex = 7
        Me.optSourceTypeConstant.TabStop = True
        Me.optSourceTypeConstant.Text = "Constant"
        Me.optSourceTypeConstant.UseVisualStyleBackColor = False
        '
        'optSourceTypeVariable
        '
        Me.optSourceTypeVariable.BackColor = System.Drawing.SystemColors.Control
        Me.optSourceTypeVariable.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSourceTypeVariable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSourceTypeVariable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSourceTypeVariable.Location = New System.Drawing.Point(24, 76)
        Me.optSourceTypeVariable.Name = "optSourceTypeVariable"
        Me.optSourceTypeVariable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSourceTypeVariable.Size = New System.Drawing.Size(94, 24)
        Me.optSourceTypeVariable.TabIndex = 5
        Me.optSourceTypeVariable.TabStop = True
        Me.optSourceTypeVariable.Text = "Variable"
        Me.optSourceTypeVariable.UseVisualStyleBackColor = False
        '
        'txtSource
        '
        Me.txtSource.AcceptsReturn = True
        Me.txtSource.BackColor = System.Drawing.SystemColors.Window
        Me.txtSource.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSource.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSource.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSource.Location = New System.Drawing.Point(124, 40)
        Me.txtSource.MaxLength = 0
        Me.txtSource.Name = "txtSource"
        Me.txtSource.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSource.Size = New System.Drawing.Size(416, 23)
        Me.txtSource.TabIndex = 4
        '
        'cboSource
        '
        Me.cboSource.BackColor = System.Drawing.SystemColors.Window
        Me.cboSource.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboSource.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSource.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSource.Location = New System.Drawing.Point(126, 76)
        Me.cboSource.Name = "cboSource"
        Me.cboSource.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboSource.Size = New System.Drawing.Size(279, 24)
        Me.cboSource.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(16, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(113, 17)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Type"
        '
        'cmdOk
        '
        Me.cmdOk.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOk.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOk.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOk.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOk.Location = New System.Drawing.Point(300, 327)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(81, 25)
        Me.cmdOk.TabIndex = 81
        Me.cmdOk.Text = "OK"
        Me.cmdOk.UseVisualStyleBackColor = False
        '
        'cmdCancell
        '
        Me.cmdCancell.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancell.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancell.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancell.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancell.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancell.Location = New System.Drawing.Point(420, 327)
        Me.cmdCancell.Name = "cmdCancell"
        Me.cmdCancell.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancell.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancell.TabIndex = 80
        Me.cmdCancell.Text = "Cancel"
        Me.cmdCancell.UseVisualStyleBackColor = False
        '
        'dlgPrintNetworkCell
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.cmdCancell)
        Me.Controls.Add(Me.frameSourceData)
        Me.Controls.Add(Me.cboPrinter)
        Me.Controls.Add(Me.Label6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dlgPrintNetworkCell"
        Me.ShowIcon = False
        Me.Text = "Network Print Editor"
        Me.frameSourceData.ResumeLayout(False)
        Me.frameSourceData.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents cboPrinter As System.Windows.Forms.ComboBox
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents frameSourceData As System.Windows.Forms.GroupBox
    Public WithEvents optSourceTypeConstant As System.Windows.Forms.RadioButton
    Public WithEvents optSourceTypeVariable As System.Windows.Forms.RadioButton
    Public WithEvents txtSource As System.Windows.Forms.TextBox
    Public WithEvents cboSource As System.Windows.Forms.ComboBox
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents cmdOk As System.Windows.Forms.Button
    Public WithEvents cmdCancell As System.Windows.Forms.Button
End Class
