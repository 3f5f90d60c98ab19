<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNumpad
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
        Me.cmdNumber3 = New System.Windows.Forms.Button()
        Me.cmdNumber2 = New System.Windows.Forms.Button()
        Me.cmdNumber1 = New System.Windows.Forms.Button()
        Me.cmdNumber6 = New System.Windows.Forms.Button()
        Me.cmdNumber5 = New System.Windows.Forms.Button()
        Me.cmdNumber4 = New System.Windows.Forms.Button()
        Me.cmdNumber9 = New System.Windows.Forms.Button()
        Me.cmdNumber8 = New System.Windows.Forms.Button()
        Me.cmdNumber7 = New System.Windows.Forms.Button()
        Me.cmdNumber0 = New System.Windows.Forms.Button()
        Me.txtResult = New System.Windows.Forms.TextBox()
        Me.cmdEnter = New System.Windows.Forms.Button()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdDash = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmdNumber3
        '
        Me.cmdNumber3.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNumber3.Location = New System.Drawing.Point(126, 169)
        Me.cmdNumber3.Name = "cmdNumber3"
        Me.cmdNumber3.Size = New System.Drawing.Size(50, 50)
        Me.cmdNumber3.TabIndex = 0
        Me.cmdNumber3.Text = "3"
        Me.cmdNumber3.UseVisualStyleBackColor = True
        '
        'cmdNumber2
        '
        Me.cmdNumber2.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNumber2.Location = New System.Drawing.Point(70, 169)
        Me.cmdNumber2.Name = "cmdNumber2"
        Me.cmdNumber2.Size = New System.Drawing.Size(50, 50)
        Me.cmdNumber2.TabIndex = 1
        Me.cmdNumber2.Text = "2"
        Me.cmdNumber2.UseVisualStyleBackColor = True
        '
        'cmdNumber1
        '
        Me.cmdNumber1.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNumber1.Location = New System.Drawing.Point(14, 169)
        Me.cmdNumber1.Name = "cmdNumber1"
        Me.cmdNumber1.Size = New System.Drawing.Size(50, 50)
        Me.cmdNumber1.TabIndex = 2
        Me.cmdNumber1.Text = "1"
        Me.cmdNumber1.UseVisualStyleBackColor = True
        '
        'cmdNumber6
        '
        Me.cmdNumber6.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNumber6.Location = New System.Drawing.Point(126, 113)
        Me.cmdNumber6.Name = "cmdNumber6"
        Me.cmdNumber6.Size = New System.Drawing.Size(50, 50)
        Me.cmdNumber6.TabIndex = 3
        Me.cmdNumber6.Text = "6"
        Me.cmdNumber6.UseVisualStyleBackColor = True
        '
        'cmdNumber5
        '
        Me.cmdNumber5.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNumber5.Location = New System.Drawing.Point(70, 113)
        Me.cmdNumber5.Name = "cmdNumber5"
        Me.cmdNumber5.Size = New System.Drawing.Size(50, 50)
        Me.cmdNumber5.TabIndex = 4
        Me.cmdNumber5.Text = "5"
        Me.cmdNumber5.UseVisualStyleBackColor = True
        '
        'cmdNumber4
        '
        Me.cmdNumber4.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNumber4.Location = New System.Drawing.Point(14, 113)
        Me.cmdNumber4.Name = "cmdNumber4"
        Me.cmdNumber4.Size = New System.Drawing.Size(50, 50)
        Me.cmdNumber4.TabIndex = 5
        Me.cmdNumber4.Text = "4"
        Me.cmdNumber4.UseVisualStyleBackColor = True
        '
        'cmdNumber9
        '
        Me.cmdNumber9.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNumber9.Location = New System.Drawing.Point(126, 57)
        Me.cmdNumber9.Name = "cmdNumber9"
        Me.cmdNumber9.Size = New System.Drawing.Size(50, 50)
        Me.cmdNumber9.TabIndex = 6
        Me.cmdNumber9.Text = "9"
        Me.cmdNumber9.UseVisualStyleBackColor = True
        '
        'cmdNumber8
        '
        Me.cmdNumber8.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNumber8.Location = New System.Drawing.Point(70, 57)
        Me.cmdNumber8.Name = "cmdNumber8"
        Me.cmdNumber8.Size = New System.Drawing.Size(50, 50)
        Me.cmdNumber8.TabIndex = 7
        Me.cmdNumber8.Text = "8"
        Me.cmdNumber8.UseVisualStyleBackColor = True
        '
        'cmdNumber7
        '
        Me.cmdNumber7.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNumber7.Location = New System.Drawing.Point(14, 57)
        Me.cmdNumber7.Name = "cmdNumber7"
        Me.cmdNumber7.Size = New System.Drawing.Size(50, 50)
        Me.cmdNumber7.TabIndex = 8
        Me.cmdNumber7.Text = "7"
        Me.cmdNumber7.UseVisualStyleBackColor = True
        '
        'cmdNumber0
        '
        Me.cmdNumber0.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdNumber0.Location = New System.Drawing.Point(70, 225)
        Me.cmdNumber0.Name = "cmdNumber0"
        Me.cmdNumber0.Size = New System.Drawing.Size(50, 50)
        Me.cmdNumber0.TabIndex = 9
        Me.cmdNumber0.Text = "0"
        Me.cmdNumber0.UseVisualStyleBackColor = True
        '
        'txtResult
        '
        Me.txtResult.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResult.Location = New System.Drawing.Point(70, 12)
        Me.txtResult.Name = "txtResult"
        Me.txtResult.Size = New System.Drawing.Size(180, 32)
        Me.txtResult.TabIndex = 10
        '
        'cmdEnter
        '
        Me.cmdEnter.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEnter.Location = New System.Drawing.Point(204, 113)
        Me.cmdEnter.Name = "cmdEnter"
        Me.cmdEnter.Size = New System.Drawing.Size(112, 50)
        Me.cmdEnter.TabIndex = 11
        Me.cmdEnter.Text = "Enter"
        Me.cmdEnter.UseVisualStyleBackColor = True
        '
        'cmdClear
        '
        Me.cmdClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear.Location = New System.Drawing.Point(204, 169)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.Size = New System.Drawing.Size(112, 50)
        Me.cmdClear.TabIndex = 12
        Me.cmdClear.Text = "Clear"
        Me.cmdClear.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(204, 225)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(112, 50)
        Me.cmdCancel.TabIndex = 13
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(126, 225)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(50, 50)
        Me.Button1.TabIndex = 14
        Me.Button1.Text = "."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmdDash
        '
        Me.cmdDash.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDash.Location = New System.Drawing.Point(14, 225)
        Me.cmdDash.Name = "cmdDash"
        Me.cmdDash.Size = New System.Drawing.Size(50, 50)
        Me.cmdDash.TabIndex = 15
        Me.cmdDash.Text = "__"
        Me.cmdDash.UseVisualStyleBackColor = True
        '
        'frmNumpad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(348, 318)
        Me.Controls.Add(Me.cmdDash)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdClear)
        Me.Controls.Add(Me.cmdEnter)
        Me.Controls.Add(Me.txtResult)
        Me.Controls.Add(Me.cmdNumber0)
        Me.Controls.Add(Me.cmdNumber7)
        Me.Controls.Add(Me.cmdNumber8)
        Me.Controls.Add(Me.cmdNumber9)
        Me.Controls.Add(Me.cmdNumber4)
        Me.Controls.Add(Me.cmdNumber5)
        Me.Controls.Add(Me.cmdNumber6)
        Me.Controls.Add(Me.cmdNumber1)
        Me.Controls.Add(Me.cmdNumber2)
        Me.Controls.Add(Me.cmdNumber3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmNumpad"
        Me.Text = "frmNumpad"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmdNumber3 As System.Windows.Forms.Button
    Friend WithEvents cmdNumber2 As System.Windows.Forms.Button
    Friend WithEvents cmdNumber1 As System.Windows.Forms.Button
    Friend WithEvents cmdNumber6 As System.Windows.Forms.Button
    Friend WithEvents cmdNumber5 As System.Windows.Forms.Button
    Friend WithEvents cmdNumber4 As System.Windows.Forms.Button
    Friend WithEvents cmdNumber9 As System.Windows.Forms.Button
    Friend WithEvents cmdNumber8 As System.Windows.Forms.Button
    Friend WithEvents cmdNumber7 As System.Windows.Forms.Button
    Friend WithEvents cmdNumber0 As System.Windows.Forms.Button
    Friend WithEvents txtResult As System.Windows.Forms.TextBox
    Friend WithEvents cmdEnter As System.Windows.Forms.Button
    Friend WithEvents cmdClear As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdDash As System.Windows.Forms.Button
End Class
