' Edits one consume-material logic cell, chosen by the shared intCurrentLogicIndex and
' intCurrentLogicCellIndex, through the strLogicCell_Consume_* arrays that live outside this
' class. On load the title is set and LoadData runs. LoadData first applies defaults, then fills
' the variable combo boxes from strVarName/strVarType and the part number constant combos from
' strPartnumberName, and finally sets radio buttons and text from the stored cell. OK validates
' every field group and writes type/value pairs such as "Constant", "Variable", "Device" or
' "Array" back into the same arrays only if every check passes, then closes. Cancel closes without
' touching the arrays, and every owner-drawn variable combo hands its painting to
' CommonComboBoxLogic.
Option Strict Off
Option Explicit On

Friend Class dlgConsumeMaterialCell
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Validation is all-or-nothing: every check runs in order and any failure clears bGoodData, so
	''' no array is written unless all groups pass. Each failing check overwrites strErrorMessage,
	''' so the user sees only the last failure. For example, with no part number type chosen and an
	''' empty status variable, only the status variable message appears.
	''' </summary>
	Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		' was the user a bad boy?
		Dim bGoodData As Boolean
		Dim strErrorMessage As String
		' Reused for every name lookup. A GetVariableIndex result below 1 is rejected, so each
		' chosen variable must resolve to index 1 or higher, the same 1-based range LoadData fills
		' the combos from.
		Dim intVariableIndex As Short
		bGoodData = True
		
		' build a string in case the user gets an error message
		If optConsumedMaterialPartNumberTypeConstant.Checked = False And optConsumedMaterialPartNumberTypeVariable.Checked = False Then
			strErrorMessage = "You must choose a Consumed Material Part Number Data Type"
			bGoodData = False
		End If
		
		' A constant part number only has to be non-empty text; it is not compared with the part
		' number list loaded into the combo.
		If optConsumedMaterialPartNumberTypeConstant.Checked = True And cboConsumedMaterialPartNumberConstant.Text = "" Then
			strErrorMessage = "You must have a valid Consumed Material Part Number constant"
			bGoodData = False
		End If
		
		If optConsumedMaterialPartNumberTypeVariable.Checked = True Then
			intVariableIndex = GetVariableIndex((cboConsumedMaterialPartNumberVariable.Text))
			If intVariableIndex < 1 Then
				strErrorMessage = "You must have a valid Consumed Material Part Number variable"
				bGoodData = False
			End If
		End If
		
		' Three serial number sources exist. Device needs no further field, and of the other two
		' only the Variable choice has its name checked below.
		If optConsumedMaterialSerialNumberTypeDevice.Checked = False And optConsumedMaterialSerialNumberTypeVariable.Checked = False And optConsumedMaterialSerialNumberTypeArray.Checked = False Then
			strErrorMessage = "You must choose a Consumed Material Serial Number or Lot Number Data Type"
			bGoodData = False
		End If
		
		' The Variable and Array serial choices share cboConsumedMaterialSerialNumberVariable, so
		' this lookup only runs when Variable is the chosen option.
		If optConsumedMaterialSerialNumberTypeVariable.Checked = True Then
			intVariableIndex = GetVariableIndex((cboConsumedMaterialSerialNumberVariable.Text))
			If intVariableIndex < 1 Then
				strErrorMessage = "You must have a valid Consumed Material Serial Number or Lot Number variable"
				bGoodData = False
			End If
		End If
		
		If optBOMCheckTrue.Checked = False And optBOMCheckFalse.Checked = False Then
			strErrorMessage = "You must choose to perform BOM Check or not"
			bGoodData = False
		End If
		
		If optParentPartNumberTypeConstant.Checked = False And optParentPartNumberTypeVariable.Checked = False Then
			strErrorMessage = "You must choose a Part Number of Parent Part Data Type"
			bGoodData = False
		End If
		
		If optParentPartNumberTypeConstant.Checked = True And cboParentPartNumberConstant.Text = "" Then
			strErrorMessage = "You must have a valid Part Number of Parent Part Constant"
			bGoodData = False
		End If
		
		If optParentPartNumberTypeVariable.Checked = True Then
			intVariableIndex = GetVariableIndex((cboParentPartNumberVariable.Text))
			If intVariableIndex < 1 Then
				strErrorMessage = "You must have a valid Part Number of Parent Part variable"
				bGoodData = False
			End If
		End If
		
		' The parent serial number offers only Device or Variable, with no Array option as the
		' consumed material has.
		If optParentSerialNumberTypeDevice.Checked = False And optParentSerialNumberTypeVariable.Checked = False Then
			strErrorMessage = "You must choose a Serial Number of Parent Part Data Type"
			bGoodData = False
		End If
		
		If optParentSerialNumberTypeVariable.Checked = True Then
			intVariableIndex = GetVariableIndex((cboParentSerialNumberVariable.Text))
			If intVariableIndex < 1 Then
				strErrorMessage = "You must have a valid Parent Part Serial Number Variable"
				bGoodData = False
			End If
		End If
		
		' The status variable is required whatever the other choices are, so an empty or unknown
		' name always blocks saving.
		intVariableIndex = GetVariableIndex((cboStatusVariable.Text))
		If intVariableIndex < 1 Then
			strErrorMessage = "You must have a valid Status Variable"
			bGoodData = False
		End If
		
		' Each field is written as a pair: a _Type array holding the kind of source and a value
		' array holding the text. LoadData reads the pairs back together, so the type strings
		' written here must match the ones it compares against.
		If bGoodData Then
			' put the data into the appropriate data ararys
			If optConsumedMaterialPartNumberTypeConstant.Checked = True Then
				strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
				strLogicCell_Consume_ConsumedMaterial_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboConsumedMaterialPartNumberConstant.Text
				' Toggles which part number combo is visible to match the type just stored.
				cboConsumedMaterialPartNumberVariable.Visible = False
				cboConsumedMaterialPartNumberConstant.Visible = True
			End If
			If optConsumedMaterialPartNumberTypeVariable.Checked = True Then
				strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
				strLogicCell_Consume_ConsumedMaterial_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboConsumedMaterialPartNumberVariable.Text
				cboConsumedMaterialPartNumberVariable.Visible = True
				cboConsumedMaterialPartNumberConstant.Visible = False
			End If
			
			' For Device, the serial value is blanked and the array start and length are reset to
			' Constant with empty text. This keeps no leftover array settings from an earlier
			' Array setup of the same cell.
			If optConsumedMaterialSerialNumberTypeDevice.Checked = True Then
				strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
				strLogicCell_Consume_ConsumedMaterial_SerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
				cboConsumedMaterialSerialNumberVariable.Visible = False
				strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
				strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
				strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
				strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
			End If
			' Same reset of the array start and length as the Device branch; only the serial value
			' comes from the variable combo.
			If optConsumedMaterialSerialNumberTypeVariable.Checked = True Then
				strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
				strLogicCell_Consume_ConsumedMaterial_SerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboConsumedMaterialSerialNumberVariable.Text
				cboConsumedMaterialSerialNumberVariable.Visible = True
				strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
				strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
				strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
				strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
			End If
			' Array stores the array's name from the shared serial combo, then the start index and
			' length, each either as typed constant text or as a variable name. If neither radio
			' of a pair is checked, that pair keeps whatever was stored before.
			If optConsumedMaterialSerialNumberTypeArray.Checked = True Then
				strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Array"
				strLogicCell_Consume_ConsumedMaterial_SerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboConsumedMaterialSerialNumberVariable.Text
				If optArrayStartConstant.Checked = True Then
					strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
					strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtArrayStartConstant.Text
				End If
				If optArrayStartVariable.Checked = True Then
					strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
					strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboArrayStartVariable.Text
				End If
				
				If optArrayLengthConstant.Checked = True Then
					strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
					strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtArrayLengthConstant.Text
				End If
				If optArrayLengthVariable.Checked = True Then
					strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
					strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboArrayLengthVariable.Text
				End If
			End If
			
			' BOM check is kept as the strings "True" or "False", the exact values LoadData
			' compares against.
			If optBOMCheckTrue.Checked = True Then strLogicCell_Consume_BOMCheck(intCurrentLogicIndex, intCurrentLogicCellIndex) = "True"
			If optBOMCheckFalse.Checked = True Then strLogicCell_Consume_BOMCheck(intCurrentLogicIndex, intCurrentLogicCellIndex) = "False"
			
			' Constant parent part number: stores the combo text and hides the variable combo.
			If optParentPartNumberTypeConstant.Checked = True Then
				strLogicCell_Consume_Parent_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
				strLogicCell_Consume_Parent_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboParentPartNumberConstant.Text
				cboParentPartNumberVariable.Visible = False
			End If
			If optParentPartNumberTypeVariable.Checked = True Then
				strLogicCell_Consume_Parent_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
				strLogicCell_Consume_Parent_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboParentPartNumberVariable.Text
				cboParentPartNumberVariable.Visible = True
			End If
			
			' Device clears the stored parent serial value, so only the type string carries
			' meaning.
			If optParentSerialNumberTypeDevice.Checked = True Then
				strLogicCell_Consume_Parent_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
				strLogicCell_Consume_Parent_SerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
				cboParentSerialNumberVariable.Visible = False
			End If
			If optParentSerialNumberTypeVariable.Checked = True Then
				strLogicCell_Consume_Parent_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
				strLogicCell_Consume_Parent_SerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboParentSerialNumberVariable.Text
				cboParentSerialNumberVariable.Visible = True
			End If
			' Stored unconditionally because the status variable has already been validated above.
			strLogicCell_Consume_StatusVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboStatusVariable.Text
			
			' Unload the dialog
			Me.Close()
		Else
			' Only reached when a check failed; the dialog stays open with the user's entries
			' intact.
			MsgBox(strErrorMessage)
		End If
	End Sub
	
	''' <summary>
	''' The cell arrays are only written in cmdOk_Click, so closing here discards every edit made in
	''' the dialog.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		' they want to cancel the edit
		Me.Close()
	End Sub
	
	Private Sub dlgConsumeMaterialCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The title shows the current logic chart, device and cell names, which come from shared
		' state set elsewhere before the dialog opens.
		Me.Text = "Consume Material Cell Editor - [Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"
		
		LoadData()
	End Sub
	
	''' <summary>
	''' Order matters. Defaults are applied first so that any stored type found below overrides
	''' them, while a cell whose type strings match none of the known values keeps the defaults. All
	''' lists are cleared before refilling, so calling LoadData again does not duplicate items.
	''' </summary>
	Public Sub LoadData()
		Dim intItemCount As Short
		
		SetDefaultValues()
		
		' load dialog with current cell values
		cboConsumedMaterialPartNumberVariable.Items.Clear()
		cboConsumedMaterialSerialNumberVariable.Items.Clear()
		cboParentPartNumberVariable.Items.Clear()
		cboParentSerialNumberVariable.Items.Clear()
		cboStatusVariable.Items.Clear()
		cboArrayStartVariable.Items.Clear()
		cboArrayLengthVariable.Items.Clear()
		cboConsumedMaterialPartNumberConstant.Items.Clear()
		cboParentPartNumberConstant.Items.Clear()
		
		' OwnerDrawVariable makes each of these seven combos raise DrawItem, which the handlers at
		' the end route to CommonComboBoxLogic. The two part number constant combos keep normal
		' drawing.
		cboArrayLengthVariable.DrawMode = DrawMode.OwnerDrawVariable
		cboArrayStartVariable.DrawMode = DrawMode.OwnerDrawVariable
		cboConsumedMaterialPartNumberVariable.DrawMode = DrawMode.OwnerDrawVariable
		cboConsumedMaterialSerialNumberVariable.DrawMode = DrawMode.OwnerDrawVariable
		cboParentPartNumberVariable.DrawMode = DrawMode.OwnerDrawVariable
		cboParentSerialNumberVariable.DrawMode = DrawMode.OwnerDrawVariable
		cboStatusVariable.DrawMode = DrawMode.OwnerDrawVariable
		
		' add the variables to the apropriate vars listboxes
		If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
			Dim intItemCounter As Short
			For intItemCounter = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars Step 1
				' add the variables to the apropriate components
				If strVarType(intItemCounter) <> "Array" Then
					cboConsumedMaterialPartNumberVariable.Items.Add(strVarName(intItemCounter))
					cboConsumedMaterialSerialNumberVariable.Items.Add(strVarName(intItemCounter))
					cboParentPartNumberVariable.Items.Add(strVarName(intItemCounter))
					cboParentSerialNumberVariable.Items.Add(strVarName(intItemCounter))
					cboStatusVariable.Items.Add(strVarName(intItemCounter))
					cboArrayStartVariable.Items.Add(strVarName(intItemCounter))
					cboArrayLengthVariable.Items.Add(strVarName(intItemCounter))
				End If
				' Array-typed variables go into the serial combo only when the stored cell already
				' uses the Array type. The list therefore follows the saved type, not the radio
				' button chosen now. For example, a cell saved as Device never lists array
				' variables here, even after the user picks Array.
				If strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Array" Then
					If strVarType(intItemCounter) = "Array" Then
						cboConsumedMaterialSerialNumberVariable.Items.Add(strVarName(intItemCounter))
					End If
				End If
			Next 
		End If
		
		' Loaded from strPartnumberName over indices 1 to intCurrentNumberOfPartnumbers; with zero
		' part numbers the combo stays empty.
		If intCurrentNumberOfPartnumbers > 0 Then
			For intItemCount = 1 To intCurrentNumberOfPartnumbers Step 1
				cboConsumedMaterialPartNumberConstant.Items.Add(strPartnumberName(intItemCount))
			Next 
		End If
		If strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
			cboConsumedMaterialPartNumberConstant.Text = strLogicCell_Consume_ConsumedMaterial_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optConsumedMaterialPartNumberTypeConstant.Checked = True
		End If
		' Constant is unchecked explicitly because SetDefaultValues checked it a moment earlier.
		If strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
			cboConsumedMaterialPartNumberVariable.Text = strLogicCell_Consume_ConsumedMaterial_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optConsumedMaterialPartNumberTypeConstant.Checked = False
			optConsumedMaterialPartNumberTypeVariable.Checked = True
		End If
		
		' A Device cell shows no serial variable text; only the radio state is restored.
		If strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
			optConsumedMaterialSerialNumberTypeDevice.Checked = True
			optConsumedMaterialSerialNumberTypeArray.Checked = False
			optConsumedMaterialSerialNumberTypeVariable.Checked = False
		End If
		If strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
			cboConsumedMaterialSerialNumberVariable.Text = strLogicCell_Consume_ConsumedMaterial_SerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optConsumedMaterialSerialNumberTypeDevice.Checked = False
			optConsumedMaterialSerialNumberTypeVariable.Checked = True
			optConsumedMaterialSerialNumberTypeArray.Checked = False
		End If
		' The array start and length are restored whatever the serial type is. For Device or
		' Variable cells, cmdOk_Click stored them as Constant with empty text, so the constant
		' text boxes come up empty and their Constant radios are checked.
		If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
			txtArrayStartConstant.Text = strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optArrayStartConstant.Checked = True
		End If
		If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
			cboArrayStartVariable.Text = strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optArrayStartVariable.Checked = True
		End If
		If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
			txtArrayLengthConstant.Text = strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optArrayLengthConstant.Checked = True
		End If
		If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
			cboArrayLengthVariable.Text = strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optArrayLengthVariable.Checked = True
		End If
		' Restores the array name and the start/length pairs, then selects Array last so it wins
		' over the Device default.
		If strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Array" Then
			cboConsumedMaterialSerialNumberVariable.Text = strLogicCell_Consume_ConsumedMaterial_SerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
			If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
				txtArrayStartConstant.Text = strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)
				optArrayStartConstant.Checked = True
			End If
			If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
				cboArrayStartVariable.Text = strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)
				optArrayStartVariable.Checked = True
			End If
			If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
				txtArrayLengthConstant.Text = strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex)
				optArrayLengthConstant.Checked = True
			End If
			If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
				cboArrayLengthVariable.Text = strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex)
				optArrayLengthVariable.Checked = True
			End If
			optConsumedMaterialSerialNumberTypeDevice.Checked = False
			optConsumedMaterialSerialNumberTypeVariable.Checked = False
			optConsumedMaterialSerialNumberTypeArray.Checked = True
		End If
		
		' Any stored value other than "True" or "False", such as an empty string, leaves the False
		' choice made by SetDefaultValues.
		If strLogicCell_Consume_BOMCheck(intCurrentLogicIndex, intCurrentLogicCellIndex) = "True" Then optBOMCheckTrue.Checked = True
		If strLogicCell_Consume_BOMCheck(intCurrentLogicIndex, intCurrentLogicCellIndex) = "False" Then optBOMCheckFalse.Checked = True
		If optBOMCheckTrue.Checked = False And optBOMCheckTrue.Checked = False Then optBOMCheckFalse.Checked = True
		
		' The parent part number combo is filled from the same list as the consumed material
		' constant combo.
		If intCurrentNumberOfPartnumbers > 0 Then
			For intItemCount = 1 To intCurrentNumberOfPartnumbers Step 1
				cboParentPartNumberConstant.Items.Add(strPartnumberName(intItemCount))
			Next 
		End If
		If strLogicCell_Consume_Parent_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
			cboParentPartNumberConstant.Text = strLogicCell_Consume_Parent_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optParentPartNumberTypeConstant.Checked = True
		End If
		' As with the consumed material, Constant is cleared explicitly because the defaults
		' checked it.
		If strLogicCell_Consume_Parent_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
			cboParentPartNumberVariable.Text = strLogicCell_Consume_Parent_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optParentPartNumberTypeConstant.Checked = False
			optParentPartNumberTypeVariable.Checked = True
		End If
		
		' Device explicitly blanks the parent serial combo text so no earlier name is shown.
		If strLogicCell_Consume_Parent_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
			cboParentSerialNumberVariable.Text = ""
			optParentSerialNumberTypeDevice.Checked = True
			optParentSerialNumberTypeVariable.Checked = False
		End If
		If strLogicCell_Consume_Parent_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
			cboParentSerialNumberVariable.Text = strLogicCell_Consume_Parent_SerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optParentSerialNumberTypeDevice.Checked = False
			optParentSerialNumberTypeVariable.Checked = True
		End If
		
		' Restored directly without a lookup; an empty stored value leaves the combo blank, and OK
		' will then reject it.
		cboStatusVariable.Text = strLogicCell_Consume_StatusVariable(intCurrentLogicIndex, intCurrentLogicCellIndex)
	End Sub
	
	''' <summary>
	''' Defaults for a cell with no stored settings: no BOM check, constant part numbers with empty
	''' text, and Device for both serial numbers. The array start and length and the status variable
	''' get no default here.
	''' </summary>
	Public Sub SetDefaultValues()
		optBOMCheckFalse.Checked = True
		optConsumedMaterialPartNumberTypeConstant.Checked = True
		cboConsumedMaterialPartNumberConstant.Text = ""
		optConsumedMaterialSerialNumberTypeDevice.Checked = True
		optParentPartNumberTypeConstant.Checked = True
		cboParentPartNumberConstant.Text = ""
		optConsumedMaterialSerialNumberTypeDevice.Checked = True
		optParentSerialNumberTypeDevice.Checked = True
	End Sub
	
	''' <summary>
	''' Each owner-drawn combo draws nothing by itself, so every DrawItem handler passes its sender
	''' and event arguments to the shared CommonComboBoxLogic routine.
	''' </summary>
	Private Sub cboArrayLengthVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboArrayLengthVariable.DrawItem
		CommonComboBoxLogic((sender), (e))
	End Sub
	
	''' <summary>
	''' Same delegation for the array start index picker.
	''' </summary>
	Private Sub cboArrayStartVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboArrayStartVariable.DrawItem
		CommonComboBoxLogic((sender), (e))
	End Sub
	
	''' <summary>
	''' Same delegation for the consumed material part number variable combo.
	''' </summary>
	Private Sub cboConsumedMaterialPartNumberVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboConsumedMaterialPartNumberVariable.DrawItem
		CommonComboBoxLogic((sender), (e))
	End Sub
	
	''' <summary>
	''' Same delegation for the combo shared by the serial Variable and Array choices.
	''' </summary>
	Private Sub cboConsumedMaterialSerialNumberVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboConsumedMaterialSerialNumberVariable.DrawItem
		CommonComboBoxLogic((sender), (e))
	End Sub
	
	''' <summary>
	''' Same delegation for the parent part number variable combo.
	''' </summary>
	Private Sub cboParentPartNumberVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboParentPartNumberVariable.DrawItem
		CommonComboBoxLogic((sender), (e))
	End Sub
	
	''' <summary>
	''' Same delegation for the parent serial number variable combo.
	''' </summary>
	Private Sub cboParentSerialNumberVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboParentSerialNumberVariable.DrawItem
		CommonComboBoxLogic((sender), (e))
	End Sub
	
	''' <summary>
	''' Same delegation for the status variable combo.
	''' </summary>
	Private Sub cboStatusVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboStatusVariable.DrawItem
		CommonComboBoxLogic((sender), (e))
	End Sub
End Class
