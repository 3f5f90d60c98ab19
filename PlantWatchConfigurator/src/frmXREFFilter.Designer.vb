<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmXREFFilter
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblColumn = New System.Windows.Forms.Label
        Me.cboFilterColumn = New System.Windows.Forms.ComboBox
        Me.lblSelection = New System.Windows.Forms.Label
        Me.cboFilterSelection = New System.Windows.Forms.ComboBox
        Me.cmdApply = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lblColumn.Location = New System.Drawing.Point(12, 15)
        Me.lblColumn.Size = New System.Drawing.Size(110, 20)
        Me.lblColumn.Text = "Column"
        Me.cboFilterColumn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilterColumn.Location = New System.Drawing.Point(130, 12)
        Me.cboFilterColumn.Size = New System.Drawing.Size(220, 21)
        Me.lblSelection.Location = New System.Drawing.Point(12, 45)
        Me.lblSelection.Size = New System.Drawing.Size(110, 20)
        Me.lblSelection.Text = "Show rows with"
        Me.cboFilterSelection.Location = New System.Drawing.Point(130, 42)
        Me.cboFilterSelection.Size = New System.Drawing.Size(220, 21)
        Me.cmdApply.Location = New System.Drawing.Point(130, 80)
        Me.cmdApply.Size = New System.Drawing.Size(105, 28)
        Me.cmdApply.Text = "Apply Filter"
        Me.cmdCancel.Location = New System.Drawing.Point(245, 80)
        Me.cmdCancel.Size = New System.Drawing.Size(105, 28)
        Me.cmdCancel.Text = "Cancel"
        Me.AcceptButton = Me.cmdApply
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(365, 120)
        Me.Controls.Add(Me.lblColumn)
        Me.Controls.Add(Me.cboFilterColumn)
        Me.Controls.Add(Me.lblSelection)
        Me.Controls.Add(Me.cboFilterSelection)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmXREFFilter"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cross Reference Filter"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents lblColumn As System.Windows.Forms.Label
    Friend WithEvents cboFilterColumn As System.Windows.Forms.ComboBox
    Friend WithEvents lblSelection As System.Windows.Forms.Label
    Friend WithEvents cboFilterSelection As System.Windows.Forms.ComboBox
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
End Class
