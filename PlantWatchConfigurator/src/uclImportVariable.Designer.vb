<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class uclImportVariable
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.ImportedCountText = New System.Windows.Forms.TextBox()
        Me.Append_Option = New System.Windows.Forms.RadioButton()
        Me.Insert_Option = New System.Windows.Forms.RadioButton()
        Me.btnOkay = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ImportedCountText
        '
        Me.ImportedCountText.Location = New System.Drawing.Point(64, 44)
        Me.ImportedCountText.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.ImportedCountText.Name = "ImportedCountText"
        Me.ImportedCountText.Size = New System.Drawing.Size(515, 22)
        Me.ImportedCountText.TabIndex = 0
        '
        'Append_Option
        '
        Me.Append_Option.AutoSize = True
        Me.Append_Option.Location = New System.Drawing.Point(64, 107)
        Me.Append_Option.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Append_Option.Name = "Append_Option"
        Me.Append_Option.Size = New System.Drawing.Size(268, 21)
        Me.Append_Option.TabIndex = 1
        Me.Append_Option.TabStop = True
        Me.Append_Option.Text = "Append to Existing, Ignore Duplicates."
        Me.Append_Option.UseVisualStyleBackColor = True
        '
        'Insert_Option
        '
        Me.Insert_Option.AutoSize = True
        Me.Insert_Option.Location = New System.Drawing.Point(64, 151)
        Me.Insert_Option.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Insert_Option.Name = "Insert_Option"
        Me.Insert_Option.Size = New System.Drawing.Size(219, 21)
        Me.Insert_Option.TabIndex = 2
        Me.Insert_Option.TabStop = True
        Me.Insert_Option.Text = "Insert as New, Delete Existing."
        Me.Insert_Option.UseVisualStyleBackColor = True
        '
        'btnOkay
        '
        Me.btnOkay.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnOkay.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnOkay.Location = New System.Drawing.Point(153, 242)
        Me.btnOkay.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnOkay.Name = "btnOkay"
        Me.btnOkay.Size = New System.Drawing.Size(136, 31)
        Me.btnOkay.TabIndex = 3
        Me.btnOkay.Text = "Ok"
        Me.btnOkay.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancel.Location = New System.Drawing.Point(351, 242)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(145, 31)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.FileName = "OpenFileDialog1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(92, 336)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(255, 17)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "    'ImportFileFormat   'header signature"
        '
        'uclImportVariable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOkay)
        Me.Controls.Add(Me.Insert_Option)
        Me.Controls.Add(Me.Append_Option)
        Me.Controls.Add(Me.ImportedCountText)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "uclImportVariable"
        Me.Size = New System.Drawing.Size(652, 508)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents ImportedCountText As TextBox
    Friend WithEvents Append_Option As RadioButton
    Friend WithEvents Insert_Option As RadioButton
    Friend WithEvents btnOkay As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents OpenFileDialog As OpenFileDialog
    Friend WithEvents Label1 As Label
End Class
