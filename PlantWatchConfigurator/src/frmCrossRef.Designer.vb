<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCrossRef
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
        Me.components = New System.ComponentModel.Container()
        Me.xrFlexGrid = New System.Windows.Forms.DataGridView()
        Me.NoOfReferencesFrame = New System.Windows.Forms.GroupBox()
        Me.NoOfReferencesText = New System.Windows.Forms.Label()
        Me.btnDeleteSelected = New System.Windows.Forms.Button()
        Me.mnuXREFPopUp = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddFilter = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRemoveFilter = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.xrFlexGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NoOfReferencesFrame.SuspendLayout()
        Me.mnuXREFPopUp.SuspendLayout()
        Me.SuspendLayout()
        '
        'xrFlexGrid
        '
        Me.xrFlexGrid.AllowUserToAddRows = False
        Me.xrFlexGrid.AllowUserToDeleteRows = False
        Me.xrFlexGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.xrFlexGrid.Location = New System.Drawing.Point(16, 15)
        Me.xrFlexGrid.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.xrFlexGrid.Name = "xrFlexGrid"
        Me.xrFlexGrid.ReadOnly = True
        Me.xrFlexGrid.RowHeadersWidth = 51
        Me.xrFlexGrid.Size = New System.Drawing.Size(1571, 308)
        Me.xrFlexGrid.TabIndex = 0
        '
        'NoOfReferencesFrame
        '
        Me.NoOfReferencesFrame.Controls.Add(Me.NoOfReferencesText)
        Me.NoOfReferencesFrame.Location = New System.Drawing.Point(60, 345)
        Me.NoOfReferencesFrame.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.NoOfReferencesFrame.Name = "NoOfReferencesFrame"
        Me.NoOfReferencesFrame.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.NoOfReferencesFrame.Size = New System.Drawing.Size(164, 70)
        Me.NoOfReferencesFrame.TabIndex = 1
        Me.NoOfReferencesFrame.TabStop = False
        Me.NoOfReferencesFrame.Text = "No. of Refs"
        '
        'NoOfReferencesText
        '
        Me.NoOfReferencesText.AutoSize = True
        Me.NoOfReferencesText.Location = New System.Drawing.Point(48, 34)
        Me.NoOfReferencesText.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NoOfReferencesText.Name = "NoOfReferencesText"
        Me.NoOfReferencesText.Size = New System.Drawing.Size(12, 17)
        Me.NoOfReferencesText.TabIndex = 0
        Me.NoOfReferencesText.Text = " "
        '
        'btnDeleteSelected
        '
        Me.btnDeleteSelected.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnDeleteSelected.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnDeleteSelected.Location = New System.Drawing.Point(1428, 354)
        Me.btnDeleteSelected.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDeleteSelected.Name = "btnDeleteSelected"
        Me.btnDeleteSelected.Size = New System.Drawing.Size(159, 41)
        Me.btnDeleteSelected.TabIndex = 2
        Me.btnDeleteSelected.Text = "Delete Selected Items"
        Me.btnDeleteSelected.UseVisualStyleBackColor = False
        Me.btnDeleteSelected.Visible = False
        '
        'mnuXREFPopUp
        '
        Me.mnuXREFPopUp.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuXREFPopUp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddFilter, Me.mnuRemoveFilter})
        Me.mnuXREFPopUp.Name = "mnuXREFPopUp"
        Me.mnuXREFPopUp.Size = New System.Drawing.Size(170, 52)
        Me.mnuXREFPopUp.Text = "XREF PopUp"
        '
        'mnuAddFilter
        '
        Me.mnuAddFilter.Name = "mnuAddFilter"
        Me.mnuAddFilter.Size = New System.Drawing.Size(169, 24)
        Me.mnuAddFilter.Text = "Add Filter"
        Me.mnuAddFilter.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        '
        'mnuRemoveFilter
        '
        Me.mnuRemoveFilter.Name = "mnuRemoveFilter"
        Me.mnuRemoveFilter.Size = New System.Drawing.Size(169, 24)
        Me.mnuRemoveFilter.Text = "Remove Filter"
        '
        'frmCrossRef
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1603, 428)
        Me.Controls.Add(Me.NoOfReferencesFrame)
        Me.Controls.Add(Me.btnDeleteSelected)
        Me.Controls.Add(Me.xrFlexGrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmCrossRef"
        Me.Text = "PW Cross Reference Map"
        CType(Me.xrFlexGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NoOfReferencesFrame.ResumeLayout(False)
        Me.NoOfReferencesFrame.PerformLayout()
        Me.mnuXREFPopUp.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents xrFlexGrid As DataGridView
    Friend WithEvents NoOfReferencesFrame As GroupBox
    Friend WithEvents NoOfReferencesText As Label
    Friend WithEvents btnDeleteSelected As Button
    Friend WithEvents mnuXREFPopUp As ContextMenuStrip
    Friend WithEvents mnuAddFilter As ToolStripMenuItem
    Friend WithEvents mnuRemoveFilter As ToolStripMenuItem
End Class
