<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class uclCompanyEditor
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
        Me.tvCompany = New System.Windows.Forms.TreeView()
        Me.grpEntity = New System.Windows.Forms.GroupBox()
        Me.lblEntityName = New System.Windows.Forms.Label()
        Me.txtEntityName = New System.Windows.Forms.TextBox()
        Me.lblEntityDescription = New System.Windows.Forms.Label()
        Me.txtEntityDescription = New System.Windows.Forms.TextBox()
        Me.lblEntityAddress1 = New System.Windows.Forms.Label()
        Me.txtEntityAddress1 = New System.Windows.Forms.TextBox()
        Me.lblEntityAddress2 = New System.Windows.Forms.Label()
        Me.txtEntityAddress2 = New System.Windows.Forms.TextBox()
        Me.lblEntityCity = New System.Windows.Forms.Label()
        Me.txtEntityCity = New System.Windows.Forms.TextBox()
        Me.lblEntityState = New System.Windows.Forms.Label()
        Me.txtEntityState = New System.Windows.Forms.TextBox()
        Me.lblEntityZip = New System.Windows.Forms.Label()
        Me.txtEntityZip = New System.Windows.Forms.TextBox()
        Me.lblEntityCountry = New System.Windows.Forms.Label()
        Me.txtEntityCountry = New System.Windows.Forms.TextBox()
        Me.grpItem = New System.Windows.Forms.GroupBox()
        Me.lblItemName = New System.Windows.Forms.Label()
        Me.txtItemName = New System.Windows.Forms.TextBox()
        Me.lblItemDescription = New System.Windows.Forms.Label()
        Me.txtItemDescription = New System.Windows.Forms.TextBox()
        Me.lblItemParent = New System.Windows.Forms.Label()
        Me.cboItemParent = New System.Windows.Forms.ComboBox()
        Me.cmdAdd = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cmdDeleteItem = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.grpEntity.SuspendLayout()
        Me.grpItem.SuspendLayout()
        Me.SuspendLayout()
        '
        'tvCompany
        '
        Me.tvCompany.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvCompany.Location = New System.Drawing.Point(16, 16)
        Me.tvCompany.Name = "tvCompany"
        Me.tvCompany.Size = New System.Drawing.Size(300, 640)
        Me.tvCompany.TabIndex = 0
        Me.tvCompany.HideSelection = False
        '
        'grpEntity
        '
        Me.grpEntity.Controls.Add(Me.lblEntityName)
        Me.grpEntity.Controls.Add(Me.txtEntityName)
        Me.grpEntity.Controls.Add(Me.lblEntityDescription)
        Me.grpEntity.Controls.Add(Me.txtEntityDescription)
        Me.grpEntity.Controls.Add(Me.lblEntityAddress1)
        Me.grpEntity.Controls.Add(Me.txtEntityAddress1)
        Me.grpEntity.Controls.Add(Me.lblEntityAddress2)
        Me.grpEntity.Controls.Add(Me.txtEntityAddress2)
        Me.grpEntity.Controls.Add(Me.lblEntityCity)
        Me.grpEntity.Controls.Add(Me.txtEntityCity)
        Me.grpEntity.Controls.Add(Me.lblEntityState)
        Me.grpEntity.Controls.Add(Me.txtEntityState)
        Me.grpEntity.Controls.Add(Me.lblEntityZip)
        Me.grpEntity.Controls.Add(Me.txtEntityZip)
        Me.grpEntity.Controls.Add(Me.lblEntityCountry)
        Me.grpEntity.Controls.Add(Me.txtEntityCountry)
        Me.grpEntity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpEntity.Location = New System.Drawing.Point(330, 10)
        Me.grpEntity.Name = "grpEntity"
        Me.grpEntity.Size = New System.Drawing.Size(450, 330)
        Me.grpEntity.TabIndex = 1
        Me.grpEntity.Text = "Company"
        '
        'lblEntityName
        '
        Me.lblEntityName.BackColor = System.Drawing.SystemColors.Control
        Me.lblEntityName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEntityName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntityName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEntityName.Location = New System.Drawing.Point(16, 28)
        Me.lblEntityName.Name = "lblEntityName"
        Me.lblEntityName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEntityName.Size = New System.Drawing.Size(100, 17)
        Me.lblEntityName.TabIndex = 2
        Me.lblEntityName.Text = "Name"
        '
        'txtEntityName
        '
        Me.txtEntityName.AcceptsReturn = True
        Me.txtEntityName.BackColor = System.Drawing.SystemColors.Window
        Me.txtEntityName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEntityName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntityName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEntityName.Location = New System.Drawing.Point(120, 25)
        Me.txtEntityName.MaxLength = 0
        Me.txtEntityName.Name = "txtEntityName"
        Me.txtEntityName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEntityName.Size = New System.Drawing.Size(310, 23)
        Me.txtEntityName.TabIndex = 3
        '
        'lblEntityDescription
        '
        Me.lblEntityDescription.BackColor = System.Drawing.SystemColors.Control
        Me.lblEntityDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEntityDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntityDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEntityDescription.Location = New System.Drawing.Point(16, 65)
        Me.lblEntityDescription.Name = "lblEntityDescription"
        Me.lblEntityDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEntityDescription.Size = New System.Drawing.Size(100, 17)
        Me.lblEntityDescription.TabIndex = 4
        Me.lblEntityDescription.Text = "Description"
        '
        'txtEntityDescription
        '
        Me.txtEntityDescription.AcceptsReturn = True
        Me.txtEntityDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtEntityDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEntityDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntityDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEntityDescription.Location = New System.Drawing.Point(120, 62)
        Me.txtEntityDescription.MaxLength = 0
        Me.txtEntityDescription.Name = "txtEntityDescription"
        Me.txtEntityDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEntityDescription.Size = New System.Drawing.Size(310, 23)
        Me.txtEntityDescription.TabIndex = 5
        '
        'lblEntityAddress1
        '
        Me.lblEntityAddress1.BackColor = System.Drawing.SystemColors.Control
        Me.lblEntityAddress1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEntityAddress1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntityAddress1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEntityAddress1.Location = New System.Drawing.Point(16, 102)
        Me.lblEntityAddress1.Name = "lblEntityAddress1"
        Me.lblEntityAddress1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEntityAddress1.Size = New System.Drawing.Size(100, 17)
        Me.lblEntityAddress1.TabIndex = 6
        Me.lblEntityAddress1.Text = "Address 1"
        '
        'txtEntityAddress1
        '
        Me.txtEntityAddress1.AcceptsReturn = True
        Me.txtEntityAddress1.BackColor = System.Drawing.SystemColors.Window
        Me.txtEntityAddress1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEntityAddress1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntityAddress1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEntityAddress1.Location = New System.Drawing.Point(120, 99)
        Me.txtEntityAddress1.MaxLength = 0
        Me.txtEntityAddress1.Name = "txtEntityAddress1"
        Me.txtEntityAddress1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEntityAddress1.Size = New System.Drawing.Size(310, 23)
        Me.txtEntityAddress1.TabIndex = 7
        '
        'lblEntityAddress2
        '
        Me.lblEntityAddress2.BackColor = System.Drawing.SystemColors.Control
        Me.lblEntityAddress2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEntityAddress2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntityAddress2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEntityAddress2.Location = New System.Drawing.Point(16, 139)
        Me.lblEntityAddress2.Name = "lblEntityAddress2"
        Me.lblEntityAddress2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEntityAddress2.Size = New System.Drawing.Size(100, 17)
        Me.lblEntityAddress2.TabIndex = 8
        Me.lblEntityAddress2.Text = "Address 2"
        '
        'txtEntityAddress2
        '
        Me.txtEntityAddress2.AcceptsReturn = True
        Me.txtEntityAddress2.BackColor = System.Drawing.SystemColors.Window
        Me.txtEntityAddress2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEntityAddress2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntityAddress2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEntityAddress2.Location = New System.Drawing.Point(120, 136)
        Me.txtEntityAddress2.MaxLength = 0
        Me.txtEntityAddress2.Name = "txtEntityAddress2"
        Me.txtEntityAddress2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEntityAddress2.Size = New System.Drawing.Size(310, 23)
        Me.txtEntityAddress2.TabIndex = 9
        '
        'lblEntityCity
        '
        Me.lblEntityCity.BackColor = System.Drawing.SystemColors.Control
        Me.lblEntityCity.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEntityCity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntityCity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEntityCity.Location = New System.Drawing.Point(16, 176)
        Me.lblEntityCity.Name = "lblEntityCity"
        Me.lblEntityCity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEntityCity.Size = New System.Drawing.Size(100, 17)
        Me.lblEntityCity.TabIndex = 10
        Me.lblEntityCity.Text = "City"
        '
        'txtEntityCity
        '
        Me.txtEntityCity.AcceptsReturn = True
        Me.txtEntityCity.BackColor = System.Drawing.SystemColors.Window
        Me.txtEntityCity.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEntityCity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntityCity.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEntityCity.Location = New System.Drawing.Point(120, 173)
        Me.txtEntityCity.MaxLength = 0
        Me.txtEntityCity.Name = "txtEntityCity"
        Me.txtEntityCity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEntityCity.Size = New System.Drawing.Size(310, 23)
        Me.txtEntityCity.TabIndex = 11
        '
        'lblEntityState
        '
        Me.lblEntityState.BackColor = System.Drawing.SystemColors.Control
        Me.lblEntityState.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEntityState.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntityState.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEntityState.Location = New System.Drawing.Point(16, 213)
        Me.lblEntityState.Name = "lblEntityState"
        Me.lblEntityState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEntityState.Size = New System.Drawing.Size(100, 17)
        Me.lblEntityState.TabIndex = 12
        Me.lblEntityState.Text = "State"
        '
        'txtEntityState
        '
        Me.txtEntityState.AcceptsReturn = True
        Me.txtEntityState.BackColor = System.Drawing.SystemColors.Window
        Me.txtEntityState.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEntityState.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntityState.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEntityState.Location = New System.Drawing.Point(120, 210)
        Me.txtEntityState.MaxLength = 0
        Me.txtEntityState.Name = "txtEntityState"
        Me.txtEntityState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEntityState.Size = New System.Drawing.Size(310, 23)
        Me.txtEntityState.TabIndex = 13
        '
        'lblEntityZip
        '
        Me.lblEntityZip.BackColor = System.Drawing.SystemColors.Control
        Me.lblEntityZip.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEntityZip.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntityZip.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEntityZip.Location = New System.Drawing.Point(16, 250)
        Me.lblEntityZip.Name = "lblEntityZip"
        Me.lblEntityZip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEntityZip.Size = New System.Drawing.Size(100, 17)
        Me.lblEntityZip.TabIndex = 14
        Me.lblEntityZip.Text = "Zip"
        '
        'txtEntityZip
        '
        Me.txtEntityZip.AcceptsReturn = True
        Me.txtEntityZip.BackColor = System.Drawing.SystemColors.Window
        Me.txtEntityZip.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEntityZip.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntityZip.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEntityZip.Location = New System.Drawing.Point(120, 247)
        Me.txtEntityZip.MaxLength = 0
        Me.txtEntityZip.Name = "txtEntityZip"
        Me.txtEntityZip.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEntityZip.Size = New System.Drawing.Size(310, 23)
        Me.txtEntityZip.TabIndex = 15
        '
        'lblEntityCountry
        '
        Me.lblEntityCountry.BackColor = System.Drawing.SystemColors.Control
        Me.lblEntityCountry.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblEntityCountry.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntityCountry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEntityCountry.Location = New System.Drawing.Point(16, 287)
        Me.lblEntityCountry.Name = "lblEntityCountry"
        Me.lblEntityCountry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEntityCountry.Size = New System.Drawing.Size(100, 17)
        Me.lblEntityCountry.TabIndex = 16
        Me.lblEntityCountry.Text = "Country"
        '
        'txtEntityCountry
        '
        Me.txtEntityCountry.AcceptsReturn = True
        Me.txtEntityCountry.BackColor = System.Drawing.SystemColors.Window
        Me.txtEntityCountry.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEntityCountry.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntityCountry.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEntityCountry.Location = New System.Drawing.Point(120, 284)
        Me.txtEntityCountry.MaxLength = 0
        Me.txtEntityCountry.Name = "txtEntityCountry"
        Me.txtEntityCountry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEntityCountry.Size = New System.Drawing.Size(310, 23)
        Me.txtEntityCountry.TabIndex = 17
        '
        'grpItem
        '
        Me.grpItem.Controls.Add(Me.lblItemName)
        Me.grpItem.Controls.Add(Me.txtItemName)
        Me.grpItem.Controls.Add(Me.lblItemDescription)
        Me.grpItem.Controls.Add(Me.txtItemDescription)
        Me.grpItem.Controls.Add(Me.lblItemParent)
        Me.grpItem.Controls.Add(Me.cboItemParent)
        Me.grpItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpItem.Location = New System.Drawing.Point(330, 350)
        Me.grpItem.Name = "grpItem"
        Me.grpItem.Size = New System.Drawing.Size(450, 150)
        Me.grpItem.TabIndex = 18
        Me.grpItem.Text = "Location"
        '
        'lblItemName
        '
        Me.lblItemName.BackColor = System.Drawing.SystemColors.Control
        Me.lblItemName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblItemName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblItemName.Location = New System.Drawing.Point(16, 31)
        Me.lblItemName.Name = "lblItemName"
        Me.lblItemName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItemName.Size = New System.Drawing.Size(100, 17)
        Me.lblItemName.TabIndex = 19
        Me.lblItemName.Text = "Name"
        '
        'txtItemName
        '
        Me.txtItemName.AcceptsReturn = True
        Me.txtItemName.BackColor = System.Drawing.SystemColors.Window
        Me.txtItemName.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtItemName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemName.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtItemName.Location = New System.Drawing.Point(120, 28)
        Me.txtItemName.MaxLength = 0
        Me.txtItemName.Name = "txtItemName"
        Me.txtItemName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtItemName.Size = New System.Drawing.Size(310, 23)
        Me.txtItemName.TabIndex = 20
        '
        'lblItemDescription
        '
        Me.lblItemDescription.BackColor = System.Drawing.SystemColors.Control
        Me.lblItemDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblItemDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblItemDescription.Location = New System.Drawing.Point(16, 68)
        Me.lblItemDescription.Name = "lblItemDescription"
        Me.lblItemDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItemDescription.Size = New System.Drawing.Size(100, 17)
        Me.lblItemDescription.TabIndex = 21
        Me.lblItemDescription.Text = "Description"
        '
        'txtItemDescription
        '
        Me.txtItemDescription.AcceptsReturn = True
        Me.txtItemDescription.BackColor = System.Drawing.SystemColors.Window
        Me.txtItemDescription.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtItemDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemDescription.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtItemDescription.Location = New System.Drawing.Point(120, 65)
        Me.txtItemDescription.MaxLength = 0
        Me.txtItemDescription.Name = "txtItemDescription"
        Me.txtItemDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtItemDescription.Size = New System.Drawing.Size(310, 23)
        Me.txtItemDescription.TabIndex = 22
        '
        'lblItemParent
        '
        Me.lblItemParent.BackColor = System.Drawing.SystemColors.Control
        Me.lblItemParent.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblItemParent.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemParent.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblItemParent.Location = New System.Drawing.Point(16, 105)
        Me.lblItemParent.Name = "lblItemParent"
        Me.lblItemParent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItemParent.Size = New System.Drawing.Size(100, 17)
        Me.lblItemParent.TabIndex = 23
        Me.lblItemParent.Text = "Belongs to"
        '
        'cboItemParent
        '
        Me.cboItemParent.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboItemParent.Location = New System.Drawing.Point(120, 102)
        Me.cboItemParent.Name = "cboItemParent"
        Me.cboItemParent.Size = New System.Drawing.Size(310, 23)
        Me.cboItemParent.TabIndex = 24
        Me.cboItemParent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdAdd.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAdd.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdAdd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAdd.Location = New System.Drawing.Point(330, 565)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAdd.Size = New System.Drawing.Size(170, 33)
        Me.cmdAdd.TabIndex = 25
        Me.cmdAdd.Text = "Add below selected"
        Me.cmdAdd.UseVisualStyleBackColor = False
        '
        'cmdApply
        '
        Me.cmdApply.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdApply.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdApply.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdApply.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdApply.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdApply.Location = New System.Drawing.Point(520, 565)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdApply.Size = New System.Drawing.Size(93, 33)
        Me.cmdApply.TabIndex = 26
        Me.cmdApply.Text = "Apply"
        Me.cmdApply.UseVisualStyleBackColor = False
        '
        'cmdDeleteItem
        '
        Me.cmdDeleteItem.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdDeleteItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDeleteItem.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdDeleteItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDeleteItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDeleteItem.Location = New System.Drawing.Point(633, 565)
        Me.cmdDeleteItem.Name = "cmdDeleteItem"
        Me.cmdDeleteItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDeleteItem.Size = New System.Drawing.Size(93, 33)
        Me.cmdDeleteItem.TabIndex = 27
        Me.cmdDeleteItem.Text = "Delete"
        Me.cmdDeleteItem.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(330, 670)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(83, 33)
        Me.cmdOK.TabIndex = 28
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(443, 670)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(93, 33)
        Me.cmdCancel.TabIndex = 29
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'uclCompanyEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tvCompany)
        Me.Controls.Add(Me.grpEntity)
        Me.Controls.Add(Me.grpItem)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdDeleteItem)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Name = "uclCompanyEditor"
        Me.Size = New System.Drawing.Size(800, 738)
        Me.grpEntity.ResumeLayout(False)
        Me.grpEntity.PerformLayout()
        Me.grpItem.ResumeLayout(False)
        Me.grpItem.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tvCompany As TreeView
    Friend WithEvents grpEntity As GroupBox
    Friend WithEvents lblEntityName As Label
    Friend WithEvents txtEntityName As TextBox
    Friend WithEvents lblEntityDescription As Label
    Friend WithEvents txtEntityDescription As TextBox
    Friend WithEvents lblEntityAddress1 As Label
    Friend WithEvents txtEntityAddress1 As TextBox
    Friend WithEvents lblEntityAddress2 As Label
    Friend WithEvents txtEntityAddress2 As TextBox
    Friend WithEvents lblEntityCity As Label
    Friend WithEvents txtEntityCity As TextBox
    Friend WithEvents lblEntityState As Label
    Friend WithEvents txtEntityState As TextBox
    Friend WithEvents lblEntityZip As Label
    Friend WithEvents txtEntityZip As TextBox
    Friend WithEvents lblEntityCountry As Label
    Friend WithEvents txtEntityCountry As TextBox
    Friend WithEvents grpItem As GroupBox
    Friend WithEvents lblItemName As Label
    Friend WithEvents txtItemName As TextBox
    Friend WithEvents lblItemDescription As Label
    Friend WithEvents txtItemDescription As TextBox
    Friend WithEvents lblItemParent As Label
    Friend WithEvents cboItemParent As ComboBox
    Friend WithEvents cmdAdd As Button
    Friend WithEvents cmdApply As Button
    Friend WithEvents cmdDeleteItem As Button
    Friend WithEvents cmdOK As Button
    Friend WithEvents cmdCancel As Button
End Class
