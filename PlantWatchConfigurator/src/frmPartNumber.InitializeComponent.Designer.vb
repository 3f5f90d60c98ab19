Partial Class frmPartNumber
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip
		Me.mnuExitPartNumber = New System.Windows.Forms.ToolStripMenuItem
		Me.framePartType = New System.Windows.Forms.GroupBox
		Me.txtPartDescriptionDisplay = New System.Windows.Forms.TextBox
		Me.cmdPartTypeAcceptChanges = New System.Windows.Forms.Button
		Me.chkIsActiveDisplay = New System.Windows.Forms.CheckBox
		Me.chkIsProductionDisplay = New System.Windows.Forms.CheckBox
		Me.chkIsPrototypeDisplay = New System.Windows.Forms.CheckBox
		Me.chkUniqueSerialNumbersDisplay = New System.Windows.Forms.CheckBox
		Me.Label12 = New System.Windows.Forms.Label
		Me.frameAddAttribute = New System.Windows.Forms.GroupBox
		Me.txtAddAttributeDescription = New System.Windows.Forms.TextBox
		Me.txtAddAttributeName = New System.Windows.Forms.TextBox
		Me.cmdAddNewAttributeCancel = New System.Windows.Forms.Button
		Me.cmdAddNewAttributeAccept = New System.Windows.Forms.Button
		Me.Label11 = New System.Windows.Forms.Label
		Me.Label10 = New System.Windows.Forms.Label
		Me.cmdRemoveAttribute = New System.Windows.Forms.Button
		Me.cmdAddAttribute = New System.Windows.Forms.Button
		Me.frameExistingAttributes = New System.Windows.Forms.GroupBox
		Me.cmdAttributePageUp = New System.Windows.Forms.Button
		Me.cmdAttributePageDown = New System.Windows.Forms.Button
		Me.Label14 = New System.Windows.Forms.Label
		Me.Label13 = New System.Windows.Forms.Label
		Me._lblExistingAttributeDescription_10 = New System.Windows.Forms.Label
		Me._lblExistingAttributeName_10 = New System.Windows.Forms.Label
		Me._lblExistingAttributeDescription_9 = New System.Windows.Forms.Label
		Me._lblExistingAttributeName_9 = New System.Windows.Forms.Label
		Me._lblExistingAttributeDescription_8 = New System.Windows.Forms.Label
		Me._lblExistingAttributeName_8 = New System.Windows.Forms.Label
		Me._lblExistingAttributeDescription_7 = New System.Windows.Forms.Label
		Me._lblExistingAttributeName_7 = New System.Windows.Forms.Label
		Me._lblExistingAttributeDescription_6 = New System.Windows.Forms.Label
		Me._lblExistingAttributeName_6 = New System.Windows.Forms.Label
		Me._lblExistingAttributeDescription_5 = New System.Windows.Forms.Label
		Me._lblExistingAttributeName_5 = New System.Windows.Forms.Label
		Me._lblExistingAttributeDescription_4 = New System.Windows.Forms.Label
		Me._lblExistingAttributeName_4 = New System.Windows.Forms.Label
		Me._lblExistingAttributeDescription_3 = New System.Windows.Forms.Label
		Me._lblExistingAttributeName_3 = New System.Windows.Forms.Label
		Me._lblExistingAttributeDescription_2 = New System.Windows.Forms.Label
		Me._lblExistingAttributeName_2 = New System.Windows.Forms.Label
		Me._lblExistingAttributeDescription_1 = New System.Windows.Forms.Label
		Me._lblExistingAttributeName_1 = New System.Windows.Forms.Label
		Me.cboPartnumber = New System.Windows.Forms.ComboBox
		Me.frameExistingSubParts = New System.Windows.Forms.GroupBox
		Me.cmdSubpartPageUp = New System.Windows.Forms.Button
		Me.cmdSubpartPageDown = New System.Windows.Forms.Button
		Me._lblExistingSubpartQuantity_10 = New System.Windows.Forms.Label
		Me._lblExistingSubpartDescription_10 = New System.Windows.Forms.Label
		Me._lblExistingSubpartName_10 = New System.Windows.Forms.Label
		Me._lblExistingSubpartQuantity_9 = New System.Windows.Forms.Label
		Me._lblExistingSubpartDescription_9 = New System.Windows.Forms.Label
		Me._lblExistingSubpartName_9 = New System.Windows.Forms.Label
		Me._lblExistingSubpartQuantity_8 = New System.Windows.Forms.Label
		Me._lblExistingSubpartDescription_8 = New System.Windows.Forms.Label
		Me._lblExistingSubpartName_8 = New System.Windows.Forms.Label
		Me._lblExistingSubpartQuantity_7 = New System.Windows.Forms.Label
		Me._lblExistingSubpartDescription_7 = New System.Windows.Forms.Label
		Me._lblExistingSubpartName_7 = New System.Windows.Forms.Label
		Me._lblExistingSubpartQuantity_6 = New System.Windows.Forms.Label
		Me._lblExistingSubpartDescription_6 = New System.Windows.Forms.Label
		Me._lblExistingSubpartName_6 = New System.Windows.Forms.Label
		Me._lblExistingSubpartQuantity_5 = New System.Windows.Forms.Label
		Me._lblExistingSubpartQuantity_4 = New System.Windows.Forms.Label
		Me._lblExistingSubpartQuantity_3 = New System.Windows.Forms.Label
		Me._lblExistingSubpartQuantity_2 = New System.Windows.Forms.Label
		Me._lblExistingSubpartQuantity_1 = New System.Windows.Forms.Label
		Me._lblExistingSubpartName_5 = New System.Windows.Forms.Label
		Me._lblExistingSubpartDescription_5 = New System.Windows.Forms.Label
		Me._lblExistingSubpartDescription_4 = New System.Windows.Forms.Label
		Me._lblExistingSubpartDescription_3 = New System.Windows.Forms.Label
		Me._lblExistingSubpartDescription_2 = New System.Windows.Forms.Label
		Me._lblExistingSubpartDescription_1 = New System.Windows.Forms.Label
		Me._lblExistingSubpartName_4 = New System.Windows.Forms.Label
		Me._lblExistingSubpartName_3 = New System.Windows.Forms.Label
		Me._lblExistingSubpartName_2 = New System.Windows.Forms.Label
		Me._lblExistingSubpartName_1 = New System.Windows.Forms.Label
		Me.Label3 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Label1 = New System.Windows.Forms.Label
		Me.frameAddSubPart = New System.Windows.Forms.GroupBox
		Me.txtAddSubpartnumberQuantity = New System.Windows.Forms.TextBox
		Me.cboAddSubpartnumber = New System.Windows.Forms.ComboBox
		Me.cmdAddNewSubpartAccept = New System.Windows.Forms.Button
		Me.cmdAddNewSubpartCancel = New System.Windows.Forms.Button
		Me.Label8 = New System.Windows.Forms.Label
		Me.lblAddSubpartDescription = New System.Windows.Forms.Label
		Me.Label7 = New System.Windows.Forms.Label
		Me.Label6 = New System.Windows.Forms.Label
		Me.frameAddNewPartnumber = New System.Windows.Forms.GroupBox
		Me.chkUniqueSerialNumbers = New System.Windows.Forms.CheckBox
		Me.chkIsPrototype = New System.Windows.Forms.CheckBox
		Me.chkIsProduction = New System.Windows.Forms.CheckBox
		Me.chkIsActive = New System.Windows.Forms.CheckBox
		Me.cmdAddNewPartCancel = New System.Windows.Forms.Button
		Me.cmdAddNewPartAccept = New System.Windows.Forms.Button
		Me.txtNewpartDescription = New System.Windows.Forms.TextBox
		Me.txtNewPartPartNumber = New System.Windows.Forms.TextBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.cmdRemoveSubPartnumber = New System.Windows.Forms.Button
		Me.cmdAddSubPartnumber = New System.Windows.Forms.Button
		Me.cmdAddNewPart = New System.Windows.Forms.Button
		Me.Label9 = New System.Windows.Forms.Label
		Me.lblPartDescription = New System.Windows.Forms.Label
		Me.Button1 = New System.Windows.Forms.Button
		Me.MainMenu1.SuspendLayout()
		Me.framePartType.SuspendLayout()
		Me.frameAddAttribute.SuspendLayout()
		Me.frameExistingAttributes.SuspendLayout()
		Me.frameExistingSubParts.SuspendLayout()
		Me.frameAddSubPart.SuspendLayout()
		Me.frameAddNewPartnumber.SuspendLayout()
		Me.SuspendLayout()
		'
		'MainMenu1
		'
		Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(20, 20)
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuExitPartNumber})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(1212, 28)
		Me.MainMenu1.TabIndex = 91
		'
		'mnuExitPartNumber
		'
		Me.mnuExitPartNumber.Name = "mnuExitPartNumber"
		Me.mnuExitPartNumber.Size = New System.Drawing.Size(134, 24)
		Me.mnuExitPartNumber.Text = "Exit Part Number"
		'
		'framePartType
		'
		Me.framePartType.BackColor = System.Drawing.SystemColors.Control
		Me.framePartType.Controls.Add(Me.txtPartDescriptionDisplay)
		Me.framePartType.Controls.Add(Me.cmdPartTypeAcceptChanges)
		Me.framePartType.Controls.Add(Me.chkIsActiveDisplay)
		Me.framePartType.Controls.Add(Me.chkIsProductionDisplay)
		Me.framePartType.Controls.Add(Me.chkIsPrototypeDisplay)
		Me.framePartType.Controls.Add(Me.chkUniqueSerialNumbersDisplay)
		Me.framePartType.Controls.Add(Me.Label12)
		Me.framePartType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.framePartType.ForeColor = System.Drawing.SystemColors.ControlText
		Me.framePartType.Location = New System.Drawing.Point(659, 168)
		Me.framePartType.Name = "framePartType"
		Me.framePartType.Padding = New System.Windows.Forms.Padding(0)
		Me.framePartType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.framePartType.Size = New System.Drawing.Size(241, 233)
		Me.framePartType.TabIndex = 90
		Me.framePartType.TabStop = False
		Me.framePartType.Text = "Part Type"
		'
		'txtPartDescriptionDisplay
		'
		Me.txtPartDescriptionDisplay.AcceptsReturn = True
		Me.txtPartDescriptionDisplay.BackColor = System.Drawing.SystemColors.Window
		Me.txtPartDescriptionDisplay.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPartDescriptionDisplay.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPartDescriptionDisplay.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPartDescriptionDisplay.Location = New System.Drawing.Point(16, 128)
		Me.txtPartDescriptionDisplay.MaxLength = 0
		Me.txtPartDescriptionDisplay.Name = "txtPartDescriptionDisplay"
		Me.txtPartDescriptionDisplay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPartDescriptionDisplay.Size = New System.Drawing.Size(185, 23)
		Me.txtPartDescriptionDisplay.TabIndex = 96
		'
		'cmdPartTypeAcceptChanges
		'
		Me.cmdPartTypeAcceptChanges.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdPartTypeAcceptChanges.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdPartTypeAcceptChanges.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdPartTypeAcceptChanges.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdPartTypeAcceptChanges.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdPartTypeAcceptChanges.Location = New System.Drawing.Point(64, 195)
		Me.cmdPartTypeAcceptChanges.Name = "cmdPartTypeAcceptChanges"
		Me.cmdPartTypeAcceptChanges.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdPartTypeAcceptChanges.Size = New System.Drawing.Size(105, 25)
		Me.cmdPartTypeAcceptChanges.TabIndex = 95
		Me.cmdPartTypeAcceptChanges.Text = "Accept Changes"
		Me.cmdPartTypeAcceptChanges.UseVisualStyleBackColor = False
		'
		'chkIsActiveDisplay
		'
		Me.chkIsActiveDisplay.BackColor = System.Drawing.SystemColors.Control
		Me.chkIsActiveDisplay.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkIsActiveDisplay.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkIsActiveDisplay.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkIsActiveDisplay.Location = New System.Drawing.Point(64, 24)
		Me.chkIsActiveDisplay.Name = "chkIsActiveDisplay"
		Me.chkIsActiveDisplay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkIsActiveDisplay.Size = New System.Drawing.Size(105, 17)
		Me.chkIsActiveDisplay.TabIndex = 94
		Me.chkIsActiveDisplay.Text = "Active Part"
		Me.chkIsActiveDisplay.UseVisualStyleBackColor = False
		'
		'chkIsProductionDisplay
		'
		Me.chkIsProductionDisplay.BackColor = System.Drawing.SystemColors.Control
		Me.chkIsProductionDisplay.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkIsProductionDisplay.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkIsProductionDisplay.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkIsProductionDisplay.Location = New System.Drawing.Point(64, 48)
		Me.chkIsProductionDisplay.Name = "chkIsProductionDisplay"
		Me.chkIsProductionDisplay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkIsProductionDisplay.Size = New System.Drawing.Size(105, 17)
		Me.chkIsProductionDisplay.TabIndex = 93
		Me.chkIsProductionDisplay.Text = "Production Part"
		Me.chkIsProductionDisplay.UseVisualStyleBackColor = False
		'
		'chkIsPrototypeDisplay
		'
		Me.chkIsPrototypeDisplay.BackColor = System.Drawing.SystemColors.Control
		Me.chkIsPrototypeDisplay.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkIsPrototypeDisplay.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkIsPrototypeDisplay.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkIsPrototypeDisplay.Location = New System.Drawing.Point(64, 72)
		Me.chkIsPrototypeDisplay.Name = "chkIsPrototypeDisplay"
		Me.chkIsPrototypeDisplay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkIsPrototypeDisplay.Size = New System.Drawing.Size(105, 17)
		Me.chkIsPrototypeDisplay.TabIndex = 92
		Me.chkIsPrototypeDisplay.Text = "Prototype Part"
		Me.chkIsPrototypeDisplay.UseVisualStyleBackColor = False
		'
		'chkUniqueSerialNumbersDisplay
		'
		Me.chkUniqueSerialNumbersDisplay.BackColor = System.Drawing.SystemColors.Control
		Me.chkUniqueSerialNumbersDisplay.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUniqueSerialNumbersDisplay.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkUniqueSerialNumbersDisplay.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUniqueSerialNumbersDisplay.Location = New System.Drawing.Point(64, 96)
		Me.chkUniqueSerialNumbersDisplay.Name = "chkUniqueSerialNumbersDisplay"
		Me.chkUniqueSerialNumbersDisplay.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUniqueSerialNumbersDisplay.Size = New System.Drawing.Size(129, 17)
		Me.chkUniqueSerialNumbersDisplay.TabIndex = 91
		Me.chkUniqueSerialNumbersDisplay.Text = "Unique Serial Numbers"
		Me.chkUniqueSerialNumbersDisplay.UseVisualStyleBackColor = False
		'
		'Label12
		'
		Me.Label12.BackColor = System.Drawing.SystemColors.Control
		Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label12.Location = New System.Drawing.Point(16, 112)
		Me.Label12.Name = "Label12"
		Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label12.Size = New System.Drawing.Size(73, 17)
		Me.Label12.TabIndex = 97
		Me.Label12.Text = "Description"
		'
		'frameAddAttribute
		'
		Me.frameAddAttribute.BackColor = System.Drawing.SystemColors.Control
		Me.frameAddAttribute.Controls.Add(Me.txtAddAttributeDescription)
		Me.frameAddAttribute.Controls.Add(Me.txtAddAttributeName)
		Me.frameAddAttribute.Controls.Add(Me.cmdAddNewAttributeCancel)
		Me.frameAddAttribute.Controls.Add(Me.cmdAddNewAttributeAccept)
		Me.frameAddAttribute.Controls.Add(Me.Label11)
		Me.frameAddAttribute.Controls.Add(Me.Label10)
		Me.frameAddAttribute.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameAddAttribute.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameAddAttribute.Location = New System.Drawing.Point(368, 448)
		Me.frameAddAttribute.Name = "frameAddAttribute"
		Me.frameAddAttribute.Padding = New System.Windows.Forms.Padding(0)
		Me.frameAddAttribute.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameAddAttribute.Size = New System.Drawing.Size(281, 153)
		Me.frameAddAttribute.TabIndex = 81
		Me.frameAddAttribute.TabStop = False
		Me.frameAddAttribute.Text = "Add Attribute"
		Me.frameAddAttribute.Visible = False
		'
		'txtAddAttributeDescription
		'
		Me.txtAddAttributeDescription.AcceptsReturn = True
		Me.txtAddAttributeDescription.BackColor = System.Drawing.SystemColors.Window
		Me.txtAddAttributeDescription.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAddAttributeDescription.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAddAttributeDescription.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAddAttributeDescription.Location = New System.Drawing.Point(144, 56)
		Me.txtAddAttributeDescription.MaxLength = 0
		Me.txtAddAttributeDescription.Name = "txtAddAttributeDescription"
		Me.txtAddAttributeDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAddAttributeDescription.Size = New System.Drawing.Size(129, 23)
		Me.txtAddAttributeDescription.TabIndex = 87
		'
		'txtAddAttributeName
		'
		Me.txtAddAttributeName.AcceptsReturn = True
		Me.txtAddAttributeName.BackColor = System.Drawing.SystemColors.Window
		Me.txtAddAttributeName.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAddAttributeName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAddAttributeName.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAddAttributeName.Location = New System.Drawing.Point(24, 56)
		Me.txtAddAttributeName.MaxLength = 0
		Me.txtAddAttributeName.Name = "txtAddAttributeName"
		Me.txtAddAttributeName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAddAttributeName.Size = New System.Drawing.Size(105, 23)
		Me.txtAddAttributeName.TabIndex = 86
		'
		'cmdAddNewAttributeCancel
		'
		Me.cmdAddNewAttributeCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdAddNewAttributeCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAddNewAttributeCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdAddNewAttributeCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAddNewAttributeCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAddNewAttributeCancel.Location = New System.Drawing.Point(147, 104)
		Me.cmdAddNewAttributeCancel.Name = "cmdAddNewAttributeCancel"
		Me.cmdAddNewAttributeCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAddNewAttributeCancel.Size = New System.Drawing.Size(89, 25)
		Me.cmdAddNewAttributeCancel.TabIndex = 83
		Me.cmdAddNewAttributeCancel.Text = "Cancel"
		Me.cmdAddNewAttributeCancel.UseVisualStyleBackColor = False
		'
		'cmdAddNewAttributeAccept
		'
		Me.cmdAddNewAttributeAccept.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdAddNewAttributeAccept.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAddNewAttributeAccept.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdAddNewAttributeAccept.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAddNewAttributeAccept.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAddNewAttributeAccept.Location = New System.Drawing.Point(24, 104)
		Me.cmdAddNewAttributeAccept.Name = "cmdAddNewAttributeAccept"
		Me.cmdAddNewAttributeAccept.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAddNewAttributeAccept.Size = New System.Drawing.Size(105, 25)
		Me.cmdAddNewAttributeAccept.TabIndex = 82
		Me.cmdAddNewAttributeAccept.Text = "Accept"
		Me.cmdAddNewAttributeAccept.UseVisualStyleBackColor = False
		'
		'Label11
		'
		Me.Label11.BackColor = System.Drawing.SystemColors.Control
		Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label11.Location = New System.Drawing.Point(144, 32)
		Me.Label11.Name = "Label11"
		Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label11.Size = New System.Drawing.Size(73, 17)
		Me.Label11.TabIndex = 85
		Me.Label11.Text = "Description"
		'
		'Label10
		'
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(24, 32)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(97, 17)
		Me.Label10.TabIndex = 84
		Me.Label10.Text = "Attribute Name"
		'
		'cmdRemoveAttribute
		'
		Me.cmdRemoveAttribute.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdRemoveAttribute.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRemoveAttribute.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdRemoveAttribute.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRemoveAttribute.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRemoveAttribute.Location = New System.Drawing.Point(515, 408)
		Me.cmdRemoveAttribute.Name = "cmdRemoveAttribute"
		Me.cmdRemoveAttribute.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRemoveAttribute.Size = New System.Drawing.Size(121, 33)
		Me.cmdRemoveAttribute.TabIndex = 80
		Me.cmdRemoveAttribute.Text = "Remove Attribute"
		Me.cmdRemoveAttribute.UseVisualStyleBackColor = False
		'
		'cmdAddAttribute
		'
		Me.cmdAddAttribute.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdAddAttribute.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAddAttribute.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdAddAttribute.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAddAttribute.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAddAttribute.Location = New System.Drawing.Point(381, 408)
		Me.cmdAddAttribute.Name = "cmdAddAttribute"
		Me.cmdAddAttribute.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAddAttribute.Size = New System.Drawing.Size(121, 33)
		Me.cmdAddAttribute.TabIndex = 79
		Me.cmdAddAttribute.Text = "Add Attribute"
		Me.cmdAddAttribute.UseVisualStyleBackColor = False
		'
		'frameExistingAttributes
		'
		Me.frameExistingAttributes.BackColor = System.Drawing.SystemColors.Control
		Me.frameExistingAttributes.Controls.Add(Me.cmdAttributePageUp)
		Me.frameExistingAttributes.Controls.Add(Me.cmdAttributePageDown)
		Me.frameExistingAttributes.Controls.Add(Me.Label14)
		Me.frameExistingAttributes.Controls.Add(Me.Label13)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeDescription_10)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeName_10)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeDescription_9)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeName_9)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeDescription_8)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeName_8)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeDescription_7)
		Me.frameExistingAttributes.Controls.Add(Me.Button1)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeName_7)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeDescription_6)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeName_6)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeDescription_5)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeName_5)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeDescription_4)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeName_4)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeDescription_3)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeName_3)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeDescription_2)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeName_2)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeDescription_1)
		Me.frameExistingAttributes.Controls.Add(Me._lblExistingAttributeName_1)
		Me.frameExistingAttributes.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameExistingAttributes.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameExistingAttributes.Location = New System.Drawing.Point(368, 168)
		Me.frameExistingAttributes.Name = "frameExistingAttributes"
		Me.frameExistingAttributes.Padding = New System.Windows.Forms.Padding(0)
		Me.frameExistingAttributes.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameExistingAttributes.Size = New System.Drawing.Size(281, 233)
		Me.frameExistingAttributes.TabIndex = 58
		Me.frameExistingAttributes.TabStop = False
		Me.frameExistingAttributes.Text = "Existing Attributes"
		'
		'cmdAttributePageUp
		'
		Me.cmdAttributePageUp.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdAttributePageUp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAttributePageUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdAttributePageUp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAttributePageUp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAttributePageUp.Location = New System.Drawing.Point(147, 207)
		Me.cmdAttributePageUp.Name = "cmdAttributePageUp"
		Me.cmdAttributePageUp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAttributePageUp.Size = New System.Drawing.Size(81, 26)
		Me.cmdAttributePageUp.TabIndex = 103
		Me.cmdAttributePageUp.Text = "Page Up"
		Me.cmdAttributePageUp.UseVisualStyleBackColor = False
		'
		'cmdAttributePageDown
		'
		Me.cmdAttributePageDown.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdAttributePageDown.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAttributePageDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdAttributePageDown.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAttributePageDown.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAttributePageDown.Location = New System.Drawing.Point(49, 204)
		Me.cmdAttributePageDown.Name = "cmdAttributePageDown"
		Me.cmdAttributePageDown.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAttributePageDown.Size = New System.Drawing.Size(81, 26)
		Me.cmdAttributePageDown.TabIndex = 102
		Me.cmdAttributePageDown.Text = "Page Down"
		Me.cmdAttributePageDown.UseVisualStyleBackColor = False
		'
		'Label14
		'
		Me.Label14.BackColor = System.Drawing.SystemColors.Control
		Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label14.Location = New System.Drawing.Point(16, 24)
		Me.Label14.Name = "Label14"
		Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label14.Size = New System.Drawing.Size(57, 17)
		Me.Label14.TabIndex = 99
		Me.Label14.Text = "Name"
		'
		'Label13
		'
		Me.Label13.BackColor = System.Drawing.SystemColors.Control
		Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label13.Location = New System.Drawing.Point(120, 24)
		Me.Label13.Name = "Label13"
		Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label13.Size = New System.Drawing.Size(49, 17)
		Me.Label13.TabIndex = 98
		Me.Label13.Text = "Description"
		'
		'_lblExistingAttributeDescription_10
		'
		Me._lblExistingAttributeDescription_10.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeDescription_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeDescription_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeDescription_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeDescription_10.Location = New System.Drawing.Point(112, 184)
		Me._lblExistingAttributeDescription_10.Name = "_lblExistingAttributeDescription_10"
		Me._lblExistingAttributeDescription_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeDescription_10.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingAttributeDescription_10.TabIndex = 78
		Me._lblExistingAttributeDescription_10.Text = "Descx"
		'
		'_lblExistingAttributeName_10
		'
		Me._lblExistingAttributeName_10.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeName_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeName_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeName_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeName_10.Location = New System.Drawing.Point(16, 184)
		Me._lblExistingAttributeName_10.Name = "_lblExistingAttributeName_10"
		Me._lblExistingAttributeName_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeName_10.Size = New System.Drawing.Size(65, 17)
		Me._lblExistingAttributeName_10.TabIndex = 77
		Me._lblExistingAttributeName_10.Text = "Namex"
		'
		'_lblExistingAttributeDescription_9
		'
		Me._lblExistingAttributeDescription_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeDescription_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeDescription_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeDescription_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeDescription_9.Location = New System.Drawing.Point(112, 168)
		Me._lblExistingAttributeDescription_9.Name = "_lblExistingAttributeDescription_9"
		Me._lblExistingAttributeDescription_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeDescription_9.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingAttributeDescription_9.TabIndex = 76
		Me._lblExistingAttributeDescription_9.Text = "Descx"
		'
		'_lblExistingAttributeName_9
		'
		Me._lblExistingAttributeName_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeName_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeName_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeName_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeName_9.Location = New System.Drawing.Point(16, 168)
		Me._lblExistingAttributeName_9.Name = "_lblExistingAttributeName_9"
		Me._lblExistingAttributeName_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeName_9.Size = New System.Drawing.Size(65, 17)
		Me._lblExistingAttributeName_9.TabIndex = 75
		Me._lblExistingAttributeName_9.Text = "Namex"
		'
		'_lblExistingAttributeDescription_8
		'
		Me._lblExistingAttributeDescription_8.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeDescription_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeDescription_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeDescription_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeDescription_8.Location = New System.Drawing.Point(112, 152)
		Me._lblExistingAttributeDescription_8.Name = "_lblExistingAttributeDescription_8"
		Me._lblExistingAttributeDescription_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeDescription_8.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingAttributeDescription_8.TabIndex = 74
		Me._lblExistingAttributeDescription_8.Text = "Descx"
		'
		'_lblExistingAttributeName_8
		'
		Me._lblExistingAttributeName_8.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeName_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeName_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeName_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeName_8.Location = New System.Drawing.Point(16, 152)
		Me._lblExistingAttributeName_8.Name = "_lblExistingAttributeName_8"
		Me._lblExistingAttributeName_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeName_8.Size = New System.Drawing.Size(65, 17)
		Me._lblExistingAttributeName_8.TabIndex = 73
		Me._lblExistingAttributeName_8.Text = "Namex"
		'
		'_lblExistingAttributeDescription_7
		'
		Me._lblExistingAttributeDescription_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeDescription_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeDescription_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeDescription_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeDescription_7.Location = New System.Drawing.Point(112, 136)
		Me._lblExistingAttributeDescription_7.Name = "_lblExistingAttributeDescription_7"
		Me._lblExistingAttributeDescription_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeDescription_7.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingAttributeDescription_7.TabIndex = 72
		Me._lblExistingAttributeDescription_7.Text = "Descx"
		'
		'_lblExistingAttributeName_7
		'
		Me._lblExistingAttributeName_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeName_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeName_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeName_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeName_7.Location = New System.Drawing.Point(16, 136)
		Me._lblExistingAttributeName_7.Name = "_lblExistingAttributeName_7"
		Me._lblExistingAttributeName_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeName_7.Size = New System.Drawing.Size(65, 17)
		Me._lblExistingAttributeName_7.TabIndex = 71
		Me._lblExistingAttributeName_7.Text = "Namex"
		'
		'_lblExistingAttributeDescription_6
		'
		Me._lblExistingAttributeDescription_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeDescription_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeDescription_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeDescription_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeDescription_6.Location = New System.Drawing.Point(112, 120)
		Me._lblExistingAttributeDescription_6.Name = "_lblExistingAttributeDescription_6"
		Me._lblExistingAttributeDescription_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeDescription_6.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingAttributeDescription_6.TabIndex = 70
		Me._lblExistingAttributeDescription_6.Text = "Descx"
		'
		'_lblExistingAttributeName_6
		'
		Me._lblExistingAttributeName_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeName_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeName_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeName_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeName_6.Location = New System.Drawing.Point(16, 120)
		Me._lblExistingAttributeName_6.Name = "_lblExistingAttributeName_6"
		Me._lblExistingAttributeName_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeName_6.Size = New System.Drawing.Size(65, 17)
		Me._lblExistingAttributeName_6.TabIndex = 69
		Me._lblExistingAttributeName_6.Text = "Namex"
		'
		'_lblExistingAttributeDescription_5
		'
		Me._lblExistingAttributeDescription_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeDescription_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeDescription_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeDescription_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeDescription_5.Location = New System.Drawing.Point(112, 104)
		Me._lblExistingAttributeDescription_5.Name = "_lblExistingAttributeDescription_5"
		Me._lblExistingAttributeDescription_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeDescription_5.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingAttributeDescription_5.TabIndex = 68
		Me._lblExistingAttributeDescription_5.Text = "Descx"
		'
		'_lblExistingAttributeName_5
		'
		Me._lblExistingAttributeName_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeName_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeName_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeName_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeName_5.Location = New System.Drawing.Point(16, 104)
		Me._lblExistingAttributeName_5.Name = "_lblExistingAttributeName_5"
		Me._lblExistingAttributeName_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeName_5.Size = New System.Drawing.Size(65, 17)
		Me._lblExistingAttributeName_5.TabIndex = 67
		Me._lblExistingAttributeName_5.Text = "Namex"
		'
		'_lblExistingAttributeDescription_4
		'
		Me._lblExistingAttributeDescription_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeDescription_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeDescription_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeDescription_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeDescription_4.Location = New System.Drawing.Point(112, 88)
		Me._lblExistingAttributeDescription_4.Name = "_lblExistingAttributeDescription_4"
		Me._lblExistingAttributeDescription_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeDescription_4.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingAttributeDescription_4.TabIndex = 66
		Me._lblExistingAttributeDescription_4.Text = "Descx"
		'
		'_lblExistingAttributeName_4
		'
		Me._lblExistingAttributeName_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeName_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeName_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeName_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeName_4.Location = New System.Drawing.Point(16, 88)
		Me._lblExistingAttributeName_4.Name = "_lblExistingAttributeName_4"
		Me._lblExistingAttributeName_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeName_4.Size = New System.Drawing.Size(65, 17)
		Me._lblExistingAttributeName_4.TabIndex = 65
		Me._lblExistingAttributeName_4.Text = "Namex"
		'
		'_lblExistingAttributeDescription_3
		'
		Me._lblExistingAttributeDescription_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeDescription_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeDescription_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeDescription_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeDescription_3.Location = New System.Drawing.Point(112, 72)
		Me._lblExistingAttributeDescription_3.Name = "_lblExistingAttributeDescription_3"
		Me._lblExistingAttributeDescription_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeDescription_3.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingAttributeDescription_3.TabIndex = 64
		Me._lblExistingAttributeDescription_3.Text = "Descx"
		'
		'_lblExistingAttributeName_3
		'
		Me._lblExistingAttributeName_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeName_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeName_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeName_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeName_3.Location = New System.Drawing.Point(16, 72)
		Me._lblExistingAttributeName_3.Name = "_lblExistingAttributeName_3"
		Me._lblExistingAttributeName_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeName_3.Size = New System.Drawing.Size(65, 17)
		Me._lblExistingAttributeName_3.TabIndex = 63
		Me._lblExistingAttributeName_3.Text = "Namex"
		'
		'_lblExistingAttributeDescription_2
		'
		Me._lblExistingAttributeDescription_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeDescription_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeDescription_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeDescription_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeDescription_2.Location = New System.Drawing.Point(112, 56)
		Me._lblExistingAttributeDescription_2.Name = "_lblExistingAttributeDescription_2"
		Me._lblExistingAttributeDescription_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeDescription_2.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingAttributeDescription_2.TabIndex = 62
		Me._lblExistingAttributeDescription_2.Text = "Descx"
		'
		'_lblExistingAttributeName_2
		'
		Me._lblExistingAttributeName_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeName_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeName_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeName_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeName_2.Location = New System.Drawing.Point(16, 56)
		Me._lblExistingAttributeName_2.Name = "_lblExistingAttributeName_2"
		Me._lblExistingAttributeName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeName_2.Size = New System.Drawing.Size(65, 17)
		Me._lblExistingAttributeName_2.TabIndex = 61
		Me._lblExistingAttributeName_2.Text = "Namex"
		'
		'_lblExistingAttributeDescription_1
		'
		Me._lblExistingAttributeDescription_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeDescription_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeDescription_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeDescription_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeDescription_1.Location = New System.Drawing.Point(112, 40)
		Me._lblExistingAttributeDescription_1.Name = "_lblExistingAttributeDescription_1"
		Me._lblExistingAttributeDescription_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeDescription_1.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingAttributeDescription_1.TabIndex = 60
		Me._lblExistingAttributeDescription_1.Text = "Descx"
		'
		'_lblExistingAttributeName_1
		'
		Me._lblExistingAttributeName_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingAttributeName_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingAttributeName_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingAttributeName_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingAttributeName_1.Location = New System.Drawing.Point(16, 40)
		Me._lblExistingAttributeName_1.Name = "_lblExistingAttributeName_1"
		Me._lblExistingAttributeName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingAttributeName_1.Size = New System.Drawing.Size(65, 17)
		Me._lblExistingAttributeName_1.TabIndex = 59
		Me._lblExistingAttributeName_1.Text = "Namex"
		'
		'cboPartnumber
		'
		Me.cboPartnumber.BackColor = System.Drawing.SystemColors.Window
		Me.cboPartnumber.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboPartnumber.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboPartnumber.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboPartnumber.Location = New System.Drawing.Point(120, 80)
		Me.cboPartnumber.Name = "cboPartnumber"
		Me.cboPartnumber.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboPartnumber.Size = New System.Drawing.Size(193, 24)
		Me.cboPartnumber.TabIndex = 57
		'
		'frameExistingSubParts
		'
		Me.frameExistingSubParts.BackColor = System.Drawing.SystemColors.Control
		Me.frameExistingSubParts.Controls.Add(Me.cmdSubpartPageUp)
		Me.frameExistingSubParts.Controls.Add(Me.cmdSubpartPageDown)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartQuantity_10)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartDescription_10)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartName_10)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartQuantity_9)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartDescription_9)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartName_9)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartQuantity_8)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartDescription_8)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartName_8)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartQuantity_7)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartDescription_7)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartName_7)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartQuantity_6)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartDescription_6)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartName_6)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartQuantity_5)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartQuantity_4)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartQuantity_3)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartQuantity_2)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartQuantity_1)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartName_5)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartDescription_5)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartDescription_4)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartDescription_3)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartDescription_2)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartDescription_1)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartName_4)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartName_3)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartName_2)
		Me.frameExistingSubParts.Controls.Add(Me._lblExistingSubpartName_1)
		Me.frameExistingSubParts.Controls.Add(Me.Label3)
		Me.frameExistingSubParts.Controls.Add(Me.Label2)
		Me.frameExistingSubParts.Controls.Add(Me.Label1)
		Me.frameExistingSubParts.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameExistingSubParts.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameExistingSubParts.Location = New System.Drawing.Point(32, 168)
		Me.frameExistingSubParts.Name = "frameExistingSubParts"
		Me.frameExistingSubParts.Padding = New System.Windows.Forms.Padding(0)
		Me.frameExistingSubParts.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameExistingSubParts.Size = New System.Drawing.Size(329, 233)
		Me.frameExistingSubParts.TabIndex = 0
		Me.frameExistingSubParts.TabStop = False
		Me.frameExistingSubParts.Text = "Existing Sub Parts"
		'
		'cmdSubpartPageUp
		'
		Me.cmdSubpartPageUp.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdSubpartPageUp.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSubpartPageUp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdSubpartPageUp.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSubpartPageUp.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSubpartPageUp.Location = New System.Drawing.Point(171, 204)
		Me.cmdSubpartPageUp.Name = "cmdSubpartPageUp"
		Me.cmdSubpartPageUp.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSubpartPageUp.Size = New System.Drawing.Size(81, 26)
		Me.cmdSubpartPageUp.TabIndex = 101
		Me.cmdSubpartPageUp.Text = "Page Up"
		Me.cmdSubpartPageUp.UseVisualStyleBackColor = False
		'
		'cmdSubpartPageDown
		'
		Me.cmdSubpartPageDown.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdSubpartPageDown.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSubpartPageDown.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdSubpartPageDown.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSubpartPageDown.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSubpartPageDown.Location = New System.Drawing.Point(78, 204)
		Me.cmdSubpartPageDown.Name = "cmdSubpartPageDown"
		Me.cmdSubpartPageDown.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSubpartPageDown.Size = New System.Drawing.Size(81, 26)
		Me.cmdSubpartPageDown.TabIndex = 100
		Me.cmdSubpartPageDown.Text = "Page Down"
		Me.cmdSubpartPageDown.UseVisualStyleBackColor = False
		'
		'_lblExistingSubpartQuantity_10
		'
		Me._lblExistingSubpartQuantity_10.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartQuantity_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartQuantity_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartQuantity_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartQuantity_10.Location = New System.Drawing.Point(256, 184)
		Me._lblExistingSubpartQuantity_10.Name = "_lblExistingSubpartQuantity_10"
		Me._lblExistingSubpartQuantity_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartQuantity_10.Size = New System.Drawing.Size(41, 17)
		Me._lblExistingSubpartQuantity_10.TabIndex = 37
		Me._lblExistingSubpartQuantity_10.Text = "qtyx"
		'
		'_lblExistingSubpartDescription_10
		'
		Me._lblExistingSubpartDescription_10.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartDescription_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartDescription_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartDescription_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartDescription_10.Location = New System.Drawing.Point(128, 184)
		Me._lblExistingSubpartDescription_10.Name = "_lblExistingSubpartDescription_10"
		Me._lblExistingSubpartDescription_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartDescription_10.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingSubpartDescription_10.TabIndex = 36
		Me._lblExistingSubpartDescription_10.Text = "Descx"
		'
		'_lblExistingSubpartName_10
		'
		Me._lblExistingSubpartName_10.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartName_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartName_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartName_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartName_10.Location = New System.Drawing.Point(24, 184)
		Me._lblExistingSubpartName_10.Name = "_lblExistingSubpartName_10"
		Me._lblExistingSubpartName_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartName_10.Size = New System.Drawing.Size(81, 17)
		Me._lblExistingSubpartName_10.TabIndex = 35
		Me._lblExistingSubpartName_10.Text = "Namex"
		'
		'_lblExistingSubpartQuantity_9
		'
		Me._lblExistingSubpartQuantity_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartQuantity_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartQuantity_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartQuantity_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartQuantity_9.Location = New System.Drawing.Point(256, 168)
		Me._lblExistingSubpartQuantity_9.Name = "_lblExistingSubpartQuantity_9"
		Me._lblExistingSubpartQuantity_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartQuantity_9.Size = New System.Drawing.Size(41, 17)
		Me._lblExistingSubpartQuantity_9.TabIndex = 34
		Me._lblExistingSubpartQuantity_9.Text = "qtyx"
		'
		'_lblExistingSubpartDescription_9
		'
		Me._lblExistingSubpartDescription_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartDescription_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartDescription_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartDescription_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartDescription_9.Location = New System.Drawing.Point(128, 168)
		Me._lblExistingSubpartDescription_9.Name = "_lblExistingSubpartDescription_9"
		Me._lblExistingSubpartDescription_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartDescription_9.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingSubpartDescription_9.TabIndex = 33
		Me._lblExistingSubpartDescription_9.Text = "Descx"
		'
		'_lblExistingSubpartName_9
		'
		Me._lblExistingSubpartName_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartName_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartName_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartName_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartName_9.Location = New System.Drawing.Point(24, 168)
		Me._lblExistingSubpartName_9.Name = "_lblExistingSubpartName_9"
		Me._lblExistingSubpartName_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartName_9.Size = New System.Drawing.Size(81, 17)
		Me._lblExistingSubpartName_9.TabIndex = 32
		Me._lblExistingSubpartName_9.Text = "Namex"
		'
		'_lblExistingSubpartQuantity_8
		'
		Me._lblExistingSubpartQuantity_8.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartQuantity_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartQuantity_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartQuantity_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartQuantity_8.Location = New System.Drawing.Point(256, 152)
		Me._lblExistingSubpartQuantity_8.Name = "_lblExistingSubpartQuantity_8"
		Me._lblExistingSubpartQuantity_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartQuantity_8.Size = New System.Drawing.Size(41, 17)
		Me._lblExistingSubpartQuantity_8.TabIndex = 31
		Me._lblExistingSubpartQuantity_8.Text = "qtyx"
		'
		'_lblExistingSubpartDescription_8
		'
		Me._lblExistingSubpartDescription_8.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartDescription_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartDescription_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartDescription_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartDescription_8.Location = New System.Drawing.Point(128, 152)
		Me._lblExistingSubpartDescription_8.Name = "_lblExistingSubpartDescription_8"
		Me._lblExistingSubpartDescription_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartDescription_8.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingSubpartDescription_8.TabIndex = 30
		Me._lblExistingSubpartDescription_8.Text = "Descx"
		'
		'_lblExistingSubpartName_8
		'
		Me._lblExistingSubpartName_8.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartName_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartName_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartName_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartName_8.Location = New System.Drawing.Point(24, 152)
		Me._lblExistingSubpartName_8.Name = "_lblExistingSubpartName_8"
		Me._lblExistingSubpartName_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartName_8.Size = New System.Drawing.Size(81, 17)
		Me._lblExistingSubpartName_8.TabIndex = 29
		Me._lblExistingSubpartName_8.Text = "Namex"
		'
		'_lblExistingSubpartQuantity_7
		'
		Me._lblExistingSubpartQuantity_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartQuantity_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartQuantity_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartQuantity_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartQuantity_7.Location = New System.Drawing.Point(256, 136)
		Me._lblExistingSubpartQuantity_7.Name = "_lblExistingSubpartQuantity_7"
		Me._lblExistingSubpartQuantity_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartQuantity_7.Size = New System.Drawing.Size(41, 17)
		Me._lblExistingSubpartQuantity_7.TabIndex = 28
		Me._lblExistingSubpartQuantity_7.Text = "qtyx"
		'
		'_lblExistingSubpartDescription_7
		'
		Me._lblExistingSubpartDescription_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartDescription_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartDescription_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartDescription_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartDescription_7.Location = New System.Drawing.Point(128, 136)
		Me._lblExistingSubpartDescription_7.Name = "_lblExistingSubpartDescription_7"
		Me._lblExistingSubpartDescription_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartDescription_7.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingSubpartDescription_7.TabIndex = 27
		Me._lblExistingSubpartDescription_7.Text = "Descx"
		'
		'_lblExistingSubpartName_7
		'
		Me._lblExistingSubpartName_7.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartName_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartName_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartName_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartName_7.Location = New System.Drawing.Point(24, 136)
		Me._lblExistingSubpartName_7.Name = "_lblExistingSubpartName_7"
		Me._lblExistingSubpartName_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartName_7.Size = New System.Drawing.Size(81, 17)
		Me._lblExistingSubpartName_7.TabIndex = 26
		Me._lblExistingSubpartName_7.Text = "Namex"
		'
		'_lblExistingSubpartQuantity_6
		'
		Me._lblExistingSubpartQuantity_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartQuantity_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartQuantity_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartQuantity_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartQuantity_6.Location = New System.Drawing.Point(256, 120)
		Me._lblExistingSubpartQuantity_6.Name = "_lblExistingSubpartQuantity_6"
		Me._lblExistingSubpartQuantity_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartQuantity_6.Size = New System.Drawing.Size(41, 17)
		Me._lblExistingSubpartQuantity_6.TabIndex = 25
		Me._lblExistingSubpartQuantity_6.Text = "qtyx"
		'
		'_lblExistingSubpartDescription_6
		'
		Me._lblExistingSubpartDescription_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartDescription_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartDescription_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartDescription_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartDescription_6.Location = New System.Drawing.Point(128, 120)
		Me._lblExistingSubpartDescription_6.Name = "_lblExistingSubpartDescription_6"
		Me._lblExistingSubpartDescription_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartDescription_6.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingSubpartDescription_6.TabIndex = 24
		Me._lblExistingSubpartDescription_6.Text = "Descx"
		'
		'_lblExistingSubpartName_6
		'
		Me._lblExistingSubpartName_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartName_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartName_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartName_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartName_6.Location = New System.Drawing.Point(24, 120)
		Me._lblExistingSubpartName_6.Name = "_lblExistingSubpartName_6"
		Me._lblExistingSubpartName_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartName_6.Size = New System.Drawing.Size(81, 17)
		Me._lblExistingSubpartName_6.TabIndex = 23
		Me._lblExistingSubpartName_6.Text = "Namex"
		'
		'_lblExistingSubpartQuantity_5
		'
		Me._lblExistingSubpartQuantity_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartQuantity_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartQuantity_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartQuantity_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartQuantity_5.Location = New System.Drawing.Point(256, 104)
		Me._lblExistingSubpartQuantity_5.Name = "_lblExistingSubpartQuantity_5"
		Me._lblExistingSubpartQuantity_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartQuantity_5.Size = New System.Drawing.Size(41, 17)
		Me._lblExistingSubpartQuantity_5.TabIndex = 18
		Me._lblExistingSubpartQuantity_5.Text = "qtyx"
		'
		'_lblExistingSubpartQuantity_4
		'
		Me._lblExistingSubpartQuantity_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartQuantity_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartQuantity_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartQuantity_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartQuantity_4.Location = New System.Drawing.Point(256, 88)
		Me._lblExistingSubpartQuantity_4.Name = "_lblExistingSubpartQuantity_4"
		Me._lblExistingSubpartQuantity_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartQuantity_4.Size = New System.Drawing.Size(41, 17)
		Me._lblExistingSubpartQuantity_4.TabIndex = 17
		Me._lblExistingSubpartQuantity_4.Text = "qtyx"
		'
		'_lblExistingSubpartQuantity_3
		'
		Me._lblExistingSubpartQuantity_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartQuantity_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartQuantity_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartQuantity_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartQuantity_3.Location = New System.Drawing.Point(256, 72)
		Me._lblExistingSubpartQuantity_3.Name = "_lblExistingSubpartQuantity_3"
		Me._lblExistingSubpartQuantity_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartQuantity_3.Size = New System.Drawing.Size(41, 17)
		Me._lblExistingSubpartQuantity_3.TabIndex = 16
		Me._lblExistingSubpartQuantity_3.Text = "qtyx"
		'
		'_lblExistingSubpartQuantity_2
		'
		Me._lblExistingSubpartQuantity_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartQuantity_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartQuantity_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartQuantity_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartQuantity_2.Location = New System.Drawing.Point(256, 56)
		Me._lblExistingSubpartQuantity_2.Name = "_lblExistingSubpartQuantity_2"
		Me._lblExistingSubpartQuantity_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartQuantity_2.Size = New System.Drawing.Size(41, 17)
		Me._lblExistingSubpartQuantity_2.TabIndex = 15
		Me._lblExistingSubpartQuantity_2.Text = "qtyx"
		'
		'_lblExistingSubpartQuantity_1
		'
		Me._lblExistingSubpartQuantity_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartQuantity_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartQuantity_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartQuantity_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartQuantity_1.Location = New System.Drawing.Point(256, 40)
		Me._lblExistingSubpartQuantity_1.Name = "_lblExistingSubpartQuantity_1"
		Me._lblExistingSubpartQuantity_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartQuantity_1.Size = New System.Drawing.Size(41, 17)
		Me._lblExistingSubpartQuantity_1.TabIndex = 14
		Me._lblExistingSubpartQuantity_1.Text = "qtyx"
		'
		'_lblExistingSubpartName_5
		'
		Me._lblExistingSubpartName_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartName_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartName_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartName_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartName_5.Location = New System.Drawing.Point(24, 104)
		Me._lblExistingSubpartName_5.Name = "_lblExistingSubpartName_5"
		Me._lblExistingSubpartName_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartName_5.Size = New System.Drawing.Size(81, 17)
		Me._lblExistingSubpartName_5.TabIndex = 13
		Me._lblExistingSubpartName_5.Text = "Namex"
		'
		'_lblExistingSubpartDescription_5
		'
		Me._lblExistingSubpartDescription_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartDescription_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartDescription_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartDescription_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartDescription_5.Location = New System.Drawing.Point(128, 104)
		Me._lblExistingSubpartDescription_5.Name = "_lblExistingSubpartDescription_5"
		Me._lblExistingSubpartDescription_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartDescription_5.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingSubpartDescription_5.TabIndex = 12
		Me._lblExistingSubpartDescription_5.Text = "Descx"
		'
		'_lblExistingSubpartDescription_4
		'
		Me._lblExistingSubpartDescription_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartDescription_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartDescription_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartDescription_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartDescription_4.Location = New System.Drawing.Point(128, 88)
		Me._lblExistingSubpartDescription_4.Name = "_lblExistingSubpartDescription_4"
		Me._lblExistingSubpartDescription_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartDescription_4.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingSubpartDescription_4.TabIndex = 11
		Me._lblExistingSubpartDescription_4.Text = "Descx"
		'
		'_lblExistingSubpartDescription_3
		'
		Me._lblExistingSubpartDescription_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartDescription_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartDescription_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartDescription_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartDescription_3.Location = New System.Drawing.Point(128, 72)
		Me._lblExistingSubpartDescription_3.Name = "_lblExistingSubpartDescription_3"
		Me._lblExistingSubpartDescription_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartDescription_3.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingSubpartDescription_3.TabIndex = 10
		Me._lblExistingSubpartDescription_3.Text = "Descx"
		'
		'_lblExistingSubpartDescription_2
		'
		Me._lblExistingSubpartDescription_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartDescription_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartDescription_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartDescription_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartDescription_2.Location = New System.Drawing.Point(128, 56)
		Me._lblExistingSubpartDescription_2.Name = "_lblExistingSubpartDescription_2"
		Me._lblExistingSubpartDescription_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartDescription_2.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingSubpartDescription_2.TabIndex = 9
		Me._lblExistingSubpartDescription_2.Text = "Descx"
		'
		'_lblExistingSubpartDescription_1
		'
		Me._lblExistingSubpartDescription_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartDescription_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartDescription_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartDescription_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartDescription_1.Location = New System.Drawing.Point(128, 40)
		Me._lblExistingSubpartDescription_1.Name = "_lblExistingSubpartDescription_1"
		Me._lblExistingSubpartDescription_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartDescription_1.Size = New System.Drawing.Size(89, 17)
		Me._lblExistingSubpartDescription_1.TabIndex = 8
		Me._lblExistingSubpartDescription_1.Text = "Descx"
		'
		'_lblExistingSubpartName_4
		'
		Me._lblExistingSubpartName_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartName_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartName_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartName_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartName_4.Location = New System.Drawing.Point(24, 88)
		Me._lblExistingSubpartName_4.Name = "_lblExistingSubpartName_4"
		Me._lblExistingSubpartName_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartName_4.Size = New System.Drawing.Size(81, 17)
		Me._lblExistingSubpartName_4.TabIndex = 7
		Me._lblExistingSubpartName_4.Text = "Namex"
		'
		'_lblExistingSubpartName_3
		'
		Me._lblExistingSubpartName_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartName_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartName_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartName_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartName_3.Location = New System.Drawing.Point(24, 72)
		Me._lblExistingSubpartName_3.Name = "_lblExistingSubpartName_3"
		Me._lblExistingSubpartName_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartName_3.Size = New System.Drawing.Size(81, 17)
		Me._lblExistingSubpartName_3.TabIndex = 6
		Me._lblExistingSubpartName_3.Text = "Namex"
		'
		'_lblExistingSubpartName_2
		'
		Me._lblExistingSubpartName_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartName_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartName_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartName_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartName_2.Location = New System.Drawing.Point(24, 56)
		Me._lblExistingSubpartName_2.Name = "_lblExistingSubpartName_2"
		Me._lblExistingSubpartName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartName_2.Size = New System.Drawing.Size(81, 17)
		Me._lblExistingSubpartName_2.TabIndex = 5
		Me._lblExistingSubpartName_2.Text = "Namex"
		'
		'_lblExistingSubpartName_1
		'
		Me._lblExistingSubpartName_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblExistingSubpartName_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblExistingSubpartName_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblExistingSubpartName_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblExistingSubpartName_1.Location = New System.Drawing.Point(24, 40)
		Me._lblExistingSubpartName_1.Name = "_lblExistingSubpartName_1"
		Me._lblExistingSubpartName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblExistingSubpartName_1.Size = New System.Drawing.Size(81, 17)
		Me._lblExistingSubpartName_1.TabIndex = 4
		Me._lblExistingSubpartName_1.Text = "Namex"
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(256, 24)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(33, 17)
		Me.Label3.TabIndex = 3
		Me.Label3.Text = "Qty"
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(128, 24)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(49, 17)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "Description"
		'
		'Label1
		'
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(24, 24)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(57, 17)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Name"
		'
		'frameAddSubPart
		'
		Me.frameAddSubPart.BackColor = System.Drawing.SystemColors.Control
		Me.frameAddSubPart.Controls.Add(Me.txtAddSubpartnumberQuantity)
		Me.frameAddSubPart.Controls.Add(Me.cboAddSubpartnumber)
		Me.frameAddSubPart.Controls.Add(Me.cmdAddNewSubpartAccept)
		Me.frameAddSubPart.Controls.Add(Me.cmdAddNewSubpartCancel)
		Me.frameAddSubPart.Controls.Add(Me.Label8)
		Me.frameAddSubPart.Controls.Add(Me.lblAddSubpartDescription)
		Me.frameAddSubPart.Controls.Add(Me.Label7)
		Me.frameAddSubPart.Controls.Add(Me.Label6)
		Me.frameAddSubPart.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameAddSubPart.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameAddSubPart.Location = New System.Drawing.Point(24, 448)
		Me.frameAddSubPart.Name = "frameAddSubPart"
		Me.frameAddSubPart.Padding = New System.Windows.Forms.Padding(0)
		Me.frameAddSubPart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameAddSubPart.Size = New System.Drawing.Size(337, 153)
		Me.frameAddSubPart.TabIndex = 45
		Me.frameAddSubPart.TabStop = False
		Me.frameAddSubPart.Text = "Add Sub Part"
		Me.frameAddSubPart.Visible = False
		'
		'txtAddSubpartnumberQuantity
		'
		Me.txtAddSubpartnumberQuantity.AcceptsReturn = True
		Me.txtAddSubpartnumberQuantity.BackColor = System.Drawing.SystemColors.Window
		Me.txtAddSubpartnumberQuantity.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtAddSubpartnumberQuantity.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtAddSubpartnumberQuantity.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtAddSubpartnumberQuantity.Location = New System.Drawing.Point(283, 56)
		Me.txtAddSubpartnumberQuantity.MaxLength = 0
		Me.txtAddSubpartnumberQuantity.Name = "txtAddSubpartnumberQuantity"
		Me.txtAddSubpartnumberQuantity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtAddSubpartnumberQuantity.Size = New System.Drawing.Size(33, 23)
		Me.txtAddSubpartnumberQuantity.TabIndex = 52
		'
		'cboAddSubpartnumber
		'
		Me.cboAddSubpartnumber.BackColor = System.Drawing.SystemColors.Window
		Me.cboAddSubpartnumber.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboAddSubpartnumber.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboAddSubpartnumber.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboAddSubpartnumber.Location = New System.Drawing.Point(24, 56)
		Me.cboAddSubpartnumber.Name = "cboAddSubpartnumber"
		Me.cboAddSubpartnumber.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboAddSubpartnumber.Size = New System.Drawing.Size(97, 24)
		Me.cboAddSubpartnumber.TabIndex = 50
		'
		'cmdAddNewSubpartAccept
		'
		Me.cmdAddNewSubpartAccept.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdAddNewSubpartAccept.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAddNewSubpartAccept.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdAddNewSubpartAccept.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAddNewSubpartAccept.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAddNewSubpartAccept.Location = New System.Drawing.Point(16, 104)
		Me.cmdAddNewSubpartAccept.Name = "cmdAddNewSubpartAccept"
		Me.cmdAddNewSubpartAccept.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAddNewSubpartAccept.Size = New System.Drawing.Size(105, 25)
		Me.cmdAddNewSubpartAccept.TabIndex = 47
		Me.cmdAddNewSubpartAccept.Text = "Accept"
		Me.cmdAddNewSubpartAccept.UseVisualStyleBackColor = False
		'
		'cmdAddNewSubpartCancel
		'
		Me.cmdAddNewSubpartCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdAddNewSubpartCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAddNewSubpartCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdAddNewSubpartCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAddNewSubpartCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAddNewSubpartCancel.Location = New System.Drawing.Point(144, 104)
		Me.cmdAddNewSubpartCancel.Name = "cmdAddNewSubpartCancel"
		Me.cmdAddNewSubpartCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAddNewSubpartCancel.Size = New System.Drawing.Size(89, 25)
		Me.cmdAddNewSubpartCancel.TabIndex = 46
		Me.cmdAddNewSubpartCancel.Text = "Cancel"
		Me.cmdAddNewSubpartCancel.UseVisualStyleBackColor = False
		'
		'Label8
		'
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(280, 32)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(49, 17)
		Me.Label8.TabIndex = 53
		Me.Label8.Text = "Quantity"
		'
		'lblAddSubpartDescription
		'
		Me.lblAddSubpartDescription.BackColor = System.Drawing.SystemColors.Control
		Me.lblAddSubpartDescription.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblAddSubpartDescription.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblAddSubpartDescription.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblAddSubpartDescription.Location = New System.Drawing.Point(157, 59)
		Me.lblAddSubpartDescription.Name = "lblAddSubpartDescription"
		Me.lblAddSubpartDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblAddSubpartDescription.Size = New System.Drawing.Size(105, 25)
		Me.lblAddSubpartDescription.TabIndex = 51
		Me.lblAddSubpartDescription.Text = "Label8"
		'
		'Label7
		'
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(19, 32)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(97, 17)
		Me.Label7.TabIndex = 49
		Me.Label7.Text = "Part Number"
		'
		'Label6
		'
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(152, 32)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(73, 17)
		Me.Label6.TabIndex = 48
		Me.Label6.Text = "Description"
		'
		'frameAddNewPartnumber
		'
		Me.frameAddNewPartnumber.BackColor = System.Drawing.SystemColors.Control
		Me.frameAddNewPartnumber.Controls.Add(Me.chkUniqueSerialNumbers)
		Me.frameAddNewPartnumber.Controls.Add(Me.chkIsPrototype)
		Me.frameAddNewPartnumber.Controls.Add(Me.chkIsProduction)
		Me.frameAddNewPartnumber.Controls.Add(Me.chkIsActive)
		Me.frameAddNewPartnumber.Controls.Add(Me.cmdAddNewPartCancel)
		Me.frameAddNewPartnumber.Controls.Add(Me.cmdAddNewPartAccept)
		Me.frameAddNewPartnumber.Controls.Add(Me.txtNewpartDescription)
		Me.frameAddNewPartnumber.Controls.Add(Me.txtNewPartPartNumber)
		Me.frameAddNewPartnumber.Controls.Add(Me.Label5)
		Me.frameAddNewPartnumber.Controls.Add(Me.Label4)
		Me.frameAddNewPartnumber.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frameAddNewPartnumber.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frameAddNewPartnumber.Location = New System.Drawing.Point(456, 40)
		Me.frameAddNewPartnumber.Name = "frameAddNewPartnumber"
		Me.frameAddNewPartnumber.Padding = New System.Windows.Forms.Padding(0)
		Me.frameAddNewPartnumber.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frameAddNewPartnumber.Size = New System.Drawing.Size(449, 113)
		Me.frameAddNewPartnumber.TabIndex = 38
		Me.frameAddNewPartnumber.TabStop = False
		Me.frameAddNewPartnumber.Text = "Add New Part"
		Me.frameAddNewPartnumber.Visible = False
		'
		'chkUniqueSerialNumbers
		'
		Me.chkUniqueSerialNumbers.BackColor = System.Drawing.SystemColors.Control
		Me.chkUniqueSerialNumbers.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUniqueSerialNumbers.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkUniqueSerialNumbers.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUniqueSerialNumbers.Location = New System.Drawing.Point(296, 88)
		Me.chkUniqueSerialNumbers.Name = "chkUniqueSerialNumbers"
		Me.chkUniqueSerialNumbers.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUniqueSerialNumbers.Size = New System.Drawing.Size(129, 17)
		Me.chkUniqueSerialNumbers.TabIndex = 89
		Me.chkUniqueSerialNumbers.Text = "Unique Serial Numbers"
		Me.chkUniqueSerialNumbers.UseVisualStyleBackColor = False
		'
		'chkIsPrototype
		'
		Me.chkIsPrototype.BackColor = System.Drawing.SystemColors.Control
		Me.chkIsPrototype.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkIsPrototype.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkIsPrototype.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkIsPrototype.Location = New System.Drawing.Point(296, 64)
		Me.chkIsPrototype.Name = "chkIsPrototype"
		Me.chkIsPrototype.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkIsPrototype.Size = New System.Drawing.Size(105, 17)
		Me.chkIsPrototype.TabIndex = 56
		Me.chkIsPrototype.Text = "Prototype Part"
		Me.chkIsPrototype.UseVisualStyleBackColor = False
		'
		'chkIsProduction
		'
		Me.chkIsProduction.BackColor = System.Drawing.SystemColors.Control
		Me.chkIsProduction.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkIsProduction.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkIsProduction.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkIsProduction.Location = New System.Drawing.Point(296, 40)
		Me.chkIsProduction.Name = "chkIsProduction"
		Me.chkIsProduction.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkIsProduction.Size = New System.Drawing.Size(105, 17)
		Me.chkIsProduction.TabIndex = 55
		Me.chkIsProduction.Text = "Production Part"
		Me.chkIsProduction.UseVisualStyleBackColor = False
		'
		'chkIsActive
		'
		Me.chkIsActive.BackColor = System.Drawing.SystemColors.Control
		Me.chkIsActive.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkIsActive.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkIsActive.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkIsActive.Location = New System.Drawing.Point(296, 16)
		Me.chkIsActive.Name = "chkIsActive"
		Me.chkIsActive.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkIsActive.Size = New System.Drawing.Size(105, 17)
		Me.chkIsActive.TabIndex = 54
		Me.chkIsActive.Text = "Active Part"
		Me.chkIsActive.UseVisualStyleBackColor = False
		'
		'cmdAddNewPartCancel
		'
		Me.cmdAddNewPartCancel.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdAddNewPartCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAddNewPartCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdAddNewPartCancel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAddNewPartCancel.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAddNewPartCancel.Location = New System.Drawing.Point(166, 71)
		Me.cmdAddNewPartCancel.Name = "cmdAddNewPartCancel"
		Me.cmdAddNewPartCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAddNewPartCancel.Size = New System.Drawing.Size(105, 25)
		Me.cmdAddNewPartCancel.TabIndex = 44
		Me.cmdAddNewPartCancel.Text = "Cancel"
		Me.cmdAddNewPartCancel.UseVisualStyleBackColor = False
		'
		'cmdAddNewPartAccept
		'
		Me.cmdAddNewPartAccept.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdAddNewPartAccept.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAddNewPartAccept.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdAddNewPartAccept.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAddNewPartAccept.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAddNewPartAccept.Location = New System.Drawing.Point(39, 72)
		Me.cmdAddNewPartAccept.Name = "cmdAddNewPartAccept"
		Me.cmdAddNewPartAccept.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAddNewPartAccept.Size = New System.Drawing.Size(105, 25)
		Me.cmdAddNewPartAccept.TabIndex = 43
		Me.cmdAddNewPartAccept.Text = "Accept"
		Me.cmdAddNewPartAccept.UseVisualStyleBackColor = False
		'
		'txtNewpartDescription
		'
		Me.txtNewpartDescription.AcceptsReturn = True
		Me.txtNewpartDescription.BackColor = System.Drawing.SystemColors.Window
		Me.txtNewpartDescription.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNewpartDescription.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNewpartDescription.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNewpartDescription.Location = New System.Drawing.Point(163, 40)
		Me.txtNewpartDescription.MaxLength = 0
		Me.txtNewpartDescription.Name = "txtNewpartDescription"
		Me.txtNewpartDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNewpartDescription.Size = New System.Drawing.Size(110, 23)
		Me.txtNewpartDescription.TabIndex = 42
		'
		'txtNewPartPartNumber
		'
		Me.txtNewPartPartNumber.AcceptsReturn = True
		Me.txtNewPartPartNumber.BackColor = System.Drawing.SystemColors.Window
		Me.txtNewPartPartNumber.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtNewPartPartNumber.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtNewPartPartNumber.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtNewPartPartNumber.Location = New System.Drawing.Point(35, 40)
		Me.txtNewPartPartNumber.MaxLength = 0
		Me.txtNewPartPartNumber.Name = "txtNewPartPartNumber"
		Me.txtNewPartPartNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtNewPartPartNumber.Size = New System.Drawing.Size(113, 23)
		Me.txtNewPartPartNumber.TabIndex = 41
		'
		'Label5
		'
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(181, 20)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(73, 17)
		Me.Label5.TabIndex = 40
		Me.Label5.Text = "Description"
		'
		'Label4
		'
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(51, 20)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(97, 17)
		Me.Label4.TabIndex = 39
		Me.Label4.Text = "Part Number"
		'
		'cmdRemoveSubPartnumber
		'
		Me.cmdRemoveSubPartnumber.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdRemoveSubPartnumber.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRemoveSubPartnumber.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdRemoveSubPartnumber.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRemoveSubPartnumber.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRemoveSubPartnumber.Location = New System.Drawing.Point(203, 408)
		Me.cmdRemoveSubPartnumber.Name = "cmdRemoveSubPartnumber"
		Me.cmdRemoveSubPartnumber.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRemoveSubPartnumber.Size = New System.Drawing.Size(121, 33)
		Me.cmdRemoveSubPartnumber.TabIndex = 22
		Me.cmdRemoveSubPartnumber.Text = "Remove Sub Part No"
		Me.cmdRemoveSubPartnumber.UseVisualStyleBackColor = False
		'
		'cmdAddSubPartnumber
		'
		Me.cmdAddSubPartnumber.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.cmdAddSubPartnumber.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAddSubPartnumber.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.cmdAddSubPartnumber.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAddSubPartnumber.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAddSubPartnumber.Location = New System.Drawing.Point(70, 408)
		Me.cmdAddSubPartnumber.Name = "cmdAddSubPartnumber"
		Me.cmdAddSubPartnumber.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAddSubPartnumber.Size = New System.Drawing.Size(121, 33)
		Me.cmdAddSubPartnumber.TabIndex = 21
		Me.cmdAddSubPartnumber.Text = "Add Sub Part Number"
		Me.cmdAddSubPartnumber.UseVisualStyleBackColor = False
		'
		'cmdAddNewPart
		'
		Me.cmdAddNewPart.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAddNewPart.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAddNewPart.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAddNewPart.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAddNewPart.Location = New System.Drawing.Point(153, 108)
		Me.cmdAddNewPart.Name = "cmdAddNewPart"
		Me.cmdAddNewPart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAddNewPart.Size = New System.Drawing.Size(129, 25)
		Me.cmdAddNewPart.TabIndex = 20
		Me.cmdAddNewPart.Text = "Add New part"
		Me.cmdAddNewPart.UseVisualStyleBackColor = False
		'
		'Label9
		'
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(120, 56)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(97, 17)
		Me.Label9.TabIndex = 88
		Me.Label9.Text = "Select Part to Edit"
		'
		'lblPartDescription
		'
		Me.lblPartDescription.BackColor = System.Drawing.SystemColors.Control
		Me.lblPartDescription.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPartDescription.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblPartDescription.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPartDescription.Location = New System.Drawing.Point(320, 80)
		Me.lblPartDescription.Name = "lblPartDescription"
		Me.lblPartDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPartDescription.Size = New System.Drawing.Size(177, 17)
		Me.lblPartDescription.TabIndex = 19
		Me.lblPartDescription.Text = "Label4"
		'
		'Button1
		'
		Me.Button1.BackColor = System.Drawing.SystemColors.ActiveCaption
		Me.Button1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
		Me.Button1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Button1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Button1.Location = New System.Drawing.Point(-215, -57)
		Me.Button1.Name = "Button1"
		Me.Button1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Button1.Size = New System.Drawing.Size(129, 25)
		Me.Button1.TabIndex = 20
		Me.Button1.Text = "Add New part"
		Me.Button1.UseVisualStyleBackColor = False
		'
		'frmPartNumber
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(1212, 707)
		Me.Controls.Add(Me.framePartType)
		Me.Controls.Add(Me.frameAddAttribute)
		Me.Controls.Add(Me.cmdRemoveAttribute)
		Me.Controls.Add(Me.cmdAddAttribute)
		Me.Controls.Add(Me.frameExistingAttributes)
		Me.Controls.Add(Me.cboPartnumber)
		Me.Controls.Add(Me.frameExistingSubParts)
		Me.Controls.Add(Me.frameAddSubPart)
		Me.Controls.Add(Me.frameAddNewPartnumber)
		Me.Controls.Add(Me.cmdRemoveSubPartnumber)
		Me.Controls.Add(Me.cmdAddSubPartnumber)
		Me.Controls.Add(Me.cmdAddNewPart)
		Me.Controls.Add(Me.Label9)
		Me.Controls.Add(Me.lblPartDescription)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Location = New System.Drawing.Point(11, 57)
		Me.Name = "frmPartNumber"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Part Number Editor "
		Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.framePartType.ResumeLayout(False)
		Me.framePartType.PerformLayout()
		Me.frameAddAttribute.ResumeLayout(False)
		Me.frameAddAttribute.PerformLayout()
		Me.frameExistingAttributes.ResumeLayout(False)
		Me.frameExistingSubParts.ResumeLayout(False)
		Me.frameAddSubPart.ResumeLayout(False)
		Me.frameAddSubPart.PerformLayout()
		Me.frameAddNewPartnumber.ResumeLayout(False)
		Me.frameAddNewPartnumber.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
