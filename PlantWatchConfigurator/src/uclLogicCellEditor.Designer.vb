<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uclLogicCellEditor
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
    Friend WithEvents ringImages As System.Windows.Forms.ImageList
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents txtType As System.Windows.Forms.TextBox
    Friend WithEvents lblNoImage As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(uclLogicCellEditor))
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.lineRight = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lineLeft = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lineTop = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.lineBot = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ringImages = New System.Windows.Forms.ImageList(Me.components)
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtType = New System.Windows.Forms.TextBox()
        Me.lblNoImage = New System.Windows.Forms.Label()
        Me.centImages = New System.Windows.Forms.ImageList(Me.components)
        Me.imgRing = New System.Windows.Forms.PictureBox()
        Me.imgCenter = New System.Windows.Forms.PictureBox()
        CType(Me.imgRing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCenter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.lineRight, Me.lineLeft, Me.lineTop, Me.lineBot})
        Me.ShapeContainer1.Size = New System.Drawing.Size(150, 180)
        Me.ShapeContainer1.TabIndex = 2
        Me.ShapeContainer1.TabStop = False
        '
        'lineRight
        '
        Me.lineRight.BorderColor = System.Drawing.Color.Red
        Me.lineRight.BorderWidth = 5
        Me.lineRight.Name = "lineRight"
        Me.lineRight.Visible = False
        Me.lineRight.X1 = 130
        Me.lineRight.X2 = 150
        Me.lineRight.Y1 = 85
        Me.lineRight.Y2 = 85
        '
        'lineLeft
        '
        Me.lineLeft.BorderColor = System.Drawing.Color.Red
        Me.lineLeft.BorderWidth = 5
        Me.lineLeft.Name = "lineLeft"
        Me.lineLeft.Visible = False
        Me.lineLeft.X1 = 15
        Me.lineLeft.X2 = 0
        Me.lineLeft.Y1 = 85
        Me.lineLeft.Y2 = 85
        '
        'lineTop
        '
        Me.lineTop.BorderColor = System.Drawing.Color.Red
        Me.lineTop.BorderWidth = 5
        Me.lineTop.Name = "lineTop"
        Me.lineTop.Visible = False
        Me.lineTop.X1 = 75
        Me.lineTop.X2 = 75
        Me.lineTop.Y1 = 0
        Me.lineTop.Y2 = 30
        '
        'lineBot
        '
        Me.lineBot.BorderColor = System.Drawing.Color.Red
        Me.lineBot.BorderWidth = 5
        Me.lineBot.Name = "lineBot"
        Me.lineBot.Visible = False
        Me.lineBot.X1 = 75
        Me.lineBot.X2 = 75
        Me.lineBot.Y1 = 150
        Me.lineBot.Y2 = 180
        '
        'ringImages
        '
        Me.ringImages.ImageStream = CType(resources.GetObject("ringImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ringImages.TransparentColor = System.Drawing.Color.Transparent
        Me.ringImages.Images.SetKeyName(0, "MyIconringImages2.ico")
        Me.ringImages.Images.SetKeyName(1, "Green Circle.ico")
        Me.ringImages.Images.SetKeyName(2, "Yellow Circle.ico")
        Me.ringImages.Images.SetKeyName(3, "Gray Circle.ico")
        Me.ringImages.Images.SetKeyName(4, "SelectedGreen Circle.ico")
        Me.ringImages.Images.SetKeyName(5, "SelectedGreen Circle Filled.ico")
        '
        'txtName
        '
        Me.txtName.AcceptsReturn = True
        Me.txtName.BackColor = System.Drawing.SystemColors.Window
        Me.txtName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtName.Enabled = False
        Me.txtName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtName.Location = New System.Drawing.Point(9, 6)
        Me.txtName.MaxLength = 0
        Me.txtName.Name = "txtName"
        Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtName.Size = New System.Drawing.Size(132, 16)
        Me.txtName.TabIndex = 3
        Me.txtName.Text = "-Name-"
        Me.txtName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtType
        '
        Me.txtType.AcceptsReturn = True
        Me.txtType.BackColor = System.Drawing.Color.White
        Me.txtType.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtType.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtType.Enabled = False
        Me.txtType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtType.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtType.Location = New System.Drawing.Point(9, 163)
        Me.txtType.MaxLength = 0
        Me.txtType.Name = "txtType"
        Me.txtType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtType.Size = New System.Drawing.Size(132, 16)
        Me.txtType.TabIndex = 2
        Me.txtType.Text = "-Type-"
        Me.txtType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblNoImage
        '
        Me.lblNoImage.BackColor = System.Drawing.Color.Transparent
        Me.lblNoImage.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblNoImage.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNoImage.ForeColor = System.Drawing.SystemColors.Highlight
        Me.lblNoImage.Location = New System.Drawing.Point(27, 66)
        Me.lblNoImage.Name = "lblNoImage"
        Me.lblNoImage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNoImage.Size = New System.Drawing.Size(91, 47)
        Me.lblNoImage.TabIndex = 0
        Me.lblNoImage.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'centImages
        '
        Me.centImages.ImageStream = CType(resources.GetObject("centImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.centImages.TransparentColor = System.Drawing.Color.White
        Me.centImages.Images.SetKeyName(0, "DALVOTOBanner.jpg")
        Me.centImages.Images.SetKeyName(1, "ActionBirth.png")
        Me.centImages.Images.SetKeyName(2, "ActionConsumeMaterial.png")
        Me.centImages.Images.SetKeyName(3, "ActionUnconsumeMaterial.png")
        Me.centImages.Images.SetKeyName(4, "ActionCollectDataPoint.png")
        Me.centImages.Images.SetKeyName(5, "ActionLotManagement.png")
        Me.centImages.Images.SetKeyName(6, "DBBrowser.png")
        Me.centImages.Images.SetKeyName(7, "ActionWriteToOPC.png")
        Me.centImages.Images.SetKeyName(8, "StoredProcedure.png")
        Me.centImages.Images.SetKeyName(9, "ActionWriteToIO.png")
        Me.centImages.Images.SetKeyName(10, "ScreenControl.png")
        Me.centImages.Images.SetKeyName(11, "SubString.png")
        Me.centImages.Images.SetKeyName(12, "List.png")
        Me.centImages.Images.SetKeyName(13, "PrintBarcode.png")
        Me.centImages.Images.SetKeyName(14, "ActionWriteToDevice.png")
        Me.centImages.Images.SetKeyName(15, "ActionReadFromFile.png")
        Me.centImages.Images.SetKeyName(16, "ActionWriteToFile.png")
        Me.centImages.Images.SetKeyName(17, "NoOperation.png")
        Me.centImages.Images.SetKeyName(18, "UnUsed.png")
        Me.centImages.Images.SetKeyName(19, "FileManager.png")
        Me.centImages.Images.SetKeyName(20, "If.png")
        Me.centImages.Images.SetKeyName(21, "IfThen.png")
        Me.centImages.Images.SetKeyName(22, "Math.png")
        Me.centImages.Images.SetKeyName(23, "ActionTriggerExe.png")
        Me.centImages.Images.SetKeyName(24, "LoadWebPage.png")
        Me.centImages.Images.SetKeyName(25, "Split.png")
        Me.centImages.Images.SetKeyName(26, "NetworkPrint.png")
        '
        'imgRing
        '
        Me.imgRing.BackColor = System.Drawing.Color.Transparent
        Me.imgRing.Location = New System.Drawing.Point(9, 25)
        Me.imgRing.Name = "imgRing"
        Me.imgRing.Size = New System.Drawing.Size(132, 132)
        Me.imgRing.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.imgRing.TabIndex = 5
        Me.imgRing.TabStop = False
        '
        'imgCenter
        '
        Me.imgCenter.BackColor = System.Drawing.Color.Transparent
        Me.imgCenter.Cursor = System.Windows.Forms.Cursors.Default
        Me.imgCenter.Location = New System.Drawing.Point(43, 55)
        Me.imgCenter.Name = "imgCenter"
        Me.imgCenter.Size = New System.Drawing.Size(64, 64)
        Me.imgCenter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.imgCenter.TabIndex = 3
        Me.imgCenter.TabStop = False
        '
        'uclLogicCellEditor
        '
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.imgRing)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtType)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.Controls.Add(Me.lblNoImage)
        Me.Controls.Add(Me.imgCenter)
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "uclLogicCellEditor"
        Me.Size = New System.Drawing.Size(150, 180)
        Me.Tag = "0"
        CType(Me.imgRing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCenter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents lineRight As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents lineLeft As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents lineTop As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents lineBot As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents centImages As System.Windows.Forms.ImageList
    Friend WithEvents imgCenter As System.Windows.Forms.PictureBox
    Friend WithEvents imgRing As System.Windows.Forms.PictureBox
End Class
