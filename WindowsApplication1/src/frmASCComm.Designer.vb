<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmASCComm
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
        Me.listBoxMessage = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'listBoxMessage
        '
        Me.listBoxMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listBoxMessage.HorizontalScrollbar = True
        Me.listBoxMessage.Name = "listBoxMessage"
        Me.listBoxMessage.TabIndex = 0
        '
        'frmASCComm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(640, 400)
        Me.Controls.Add(Me.listBoxMessage)
        Me.Name = "frmASCComm"
        Me.Text = "PLC Communication Messages"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents listBoxMessage As System.Windows.Forms.ListBox
End Class
