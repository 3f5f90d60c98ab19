' Edits one Write To Device logic cell, chosen by the shared indexes intCurrentLogicIndex and
' intCurrentLogicCellIndex, by reading and writing the shared two-dimensional
' strLogicCell_WriteToDevice_* string arrays. On load the caption is built and LoadData fills the
' combo boxes with variable and device names, applies defaults, then overlays whatever the cell
' already stores. OK validates the prefix, source, suffix, carriage-return and destination choices
' and writes the type strings ("Constant", "Variable", "Device") and their values back before
' closing. Cancel closes without touching the arrays. The three variable combo boxes are
' owner-drawn through CommonComboBoxLogic.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class dlgWriteToDeviceCell
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Every check runs even after an earlier one fails, and each failure overwrites strTempString,
	''' so only the last failing message is shown; for example, with no prefix option chosen and an
	''' empty device box, the user sees only the device message. Nothing is stored unless all checks
	''' pass.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		Dim blnOK As Boolean
		Dim strTempString As String
		Dim intVarIndex As Short
		
		'perform some simple data validation
		
		blnOK = True
		
		'---check the prefix
		
		If optPrefixTypeConstant.Checked = False And optPrefixTypeVariable.Checked = False Then
			strTempString = "You must choose a Prefix Source Type of Constant or Variable"
			blnOK = False
		End If
		
		If optPrefixTypeVariable.Checked = True Then
			' A result below 1 means the typed name did not match a known variable; the index is
			' only tested here, not saved, because the name itself is what gets stored.
			intVarIndex = GetVariableIndex(cboPrefixVariable.Text)
			If intVarIndex < 1 Then
				strTempString = "You must have a valid Prefix Variable"
				blnOK = False
			End If
		End If
		
		'---check the source
		If optSourceTypeDevice.Checked = False And optSourceTypeConstant.Checked = False And optSourceTypeVariable.Checked = False Then
			strTempString = "You must choose a Source Type of Constant, Device or Variable"
			blnOK = False
		End If
		
		If optSourceTypeVariable.Checked = True Then
			intVarIndex = GetVariableIndex(cboSourceVariable.Text)
			If intVarIndex < 1 Then
				strTempString = "You must have a valid Source Variable"
				blnOK = False
			End If
		End If
		
		
		'---check the suffix
		If optSuffixTypeConstant.Checked = False And optSuffixTypeVariable.Checked = False Then
			strTempString = "You must choose a Suffix Source Type of Constant or Variable"
			blnOK = False
		End If
		
		If optSuffixTypeVariable.Checked = True Then
			intVarIndex = GetVariableIndex(cboSuffixVariable.Text)
			If intVarIndex < 1 Then
				strTempString = "You must have a valid Suffix Variable"
				blnOK = False
			End If
		End If
		
		'---check the crlf
		If optAddcrlfYes.Checked = False And optAddcrlfNo.Checked = False Then
			strTempString = "You must choose if you want to add a Carriage Return"
			blnOK = False
		End If
		
		'---check the device picked
		If cboDestDevice.Text = "" Then
			strTempString = "You must have a valid Device Selected to write to"
			blnOK = False
		End If
		
		
		'we are good to go
		
		
		If blnOK = True Then
			
			' Each section stores its type string first and then the matching value; LoadData
			' later uses these exact type strings to pick which option to restore.
			If optPrefixTypeConstant.Checked = True Then
				strLogicCell_WriteToDevice_Prefix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
				strLogicCell_WriteToDevice_Prefix(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtPrefixConstant.Text
			End If
			
			If optPrefixTypeVariable.Checked = True Then
				strLogicCell_WriteToDevice_Prefix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
				strLogicCell_WriteToDevice_Prefix(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboPrefixVariable.Text
			End If
			
			If optSourceTypeConstant.Checked = True Then
				strLogicCell_WriteToDevice_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
				strLogicCell_WriteToDevice_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtSourceConstant.Text
			End If
			
			If optSourceTypeDevice.Checked = True Then
				strLogicCell_WriteToDevice_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
				' A Device source has no value of its own, so any old constant or variable name is
				' blanked.
				strLogicCell_WriteToDevice_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
			End If
			
			If optSourceTypeVariable.Checked = True Then
				strLogicCell_WriteToDevice_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
				strLogicCell_WriteToDevice_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSourceVariable.Text
			End If
			
			If optSuffixTypeConstant.Checked = True Then
				strLogicCell_WriteToDevice_Suffix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
				strLogicCell_WriteToDevice_Suffix(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtSuffixConstant.Text
			End If
			
			If optSuffixTypeVariable.Checked = True Then
				strLogicCell_WriteToDevice_Suffix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
				strLogicCell_WriteToDevice_Suffix(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSuffixVariable.Text
			End If
			
			If optAddcrlfYes.Checked = True Then
				strLogicCell_WriteToDevice_Addcrlf(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Yes"
			End If
			
			If optAddcrlfNo.Checked = True Then
				strLogicCell_WriteToDevice_Addcrlf(intCurrentLogicIndex, intCurrentLogicCellIndex) = "No"
			End If
			
			' The destination is stored as the combo text itself, not as an index into
			' strDeviceName.
			strLogicCell_WriteToDevice_Device(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboDestDevice.Text
			
			
			' The shared arrays are the form's only output, so the form closes only after every
			' field has been written.
			Me.Close()
			
		Else
			
			MsgBox(strTempString)
			
		End If
		
	End Sub

	
	''' <summary>
	''' Closing here leaves the cell's stored values exactly as they were.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub
	
	Private Sub dlgWriteToDeviceCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		'IF WE GOT THIS FAR, WE SHOULD GO AHEAD AND LOAD UP THE REST OF THE FORM
		Me.Text = "Write To Device Cell Editor - [Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"
		' LoadData runs after the caption is set and is what puts the stored cell values into the
		' controls.
		LoadData()
		
	End Sub
	
	''' <summary>
	''' Gives a fresh cell constant-type prefix, source and suffix with empty text, a carriage
	''' return, and the first device, since strDeviceName is indexed from 1.
	''' </summary>
	Public Sub SetDefaultValues()
		
		txtPrefixConstant.Text = ""
		optPrefixTypeConstant.Checked = True
		
		txtSourceConstant.Text = ""
		optSourceTypeConstant.Checked = True
		
		txtSuffixConstant.Text = ""
		optSuffixTypeConstant.Checked = True
		
		optAddcrlfYes.Checked = True
		
		' LoadData later sets this box again from the stored device name, so this default lasts
		' only until then.
		cboDestDevice.Text = strDeviceName(1)
		
	End Sub
	
	''' <summary>
	''' Order matters: defaults first, then lists, then stored values, so any field whose stored
	''' type is not a recognised string keeps its default. The CRLF field is the exception: anything
	''' other than "Yes", including an empty value in a new cell, selects No, overriding the Yes
	''' default.
	''' </summary>
	Public Sub LoadData()
		
		Dim intFillCounter As Short
		
		'---set variable combobox drawmode
		cboPrefixVariable.DrawMode = Windows.Forms.DrawMode.OwnerDrawVariable
		cboSourceVariable.DrawMode = Windows.Forms.DrawMode.OwnerDrawVariable
		cboSuffixVariable.DrawMode = Windows.Forms.DrawMode.OwnerDrawVariable
		
		'---set the default values
		SetDefaultValues()
		
		'---clear all values from the comboboxes
		cboPrefixVariable.Items.Clear()
		cboSourceVariable.Items.Clear()
		cboSuffixVariable.Items.Clear()
		cboDestDevice.Items.Clear()
		
		'---fill the forms combo boxes with variable values
		If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
			' User and system variables share one 1-based array, user ones first; with 3 user and
			' 2 system variables the loop visits entries 1 to 5. Entries whose type is "Array" are
			' left out of all three lists, so the lists hold the same names in the same order.
			For intFillCounter = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
				If strVarType(intFillCounter) <> "Array" Then
					cboSourceVariable.Items.Add(strVarName(intFillCounter))
					cboPrefixVariable.Items.Add(strVarName(intFillCounter))
					cboSuffixVariable.Items.Add(strVarName(intFillCounter))
				End If
			Next 
		End If
		
		'---fill the form combo boxes with device values
		If intCurrentNumberOfDevices > 0 Then
			For intFillCounter = 1 To intCurrentNumberOfDevices
				cboDestDevice.Items.Add(strDeviceName(intFillCounter))
			Next 
		End If
		
		'---read in the values to the form
		
		'---PREFIX---
		
		'Type
		If strLogicCell_WriteToDevice_Prefix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
			' The value is shown only in the control that matches its stored type, so a constant
			' never appears in a variable combo and vice versa.
			txtPrefixConstant.Text = strLogicCell_WriteToDevice_Prefix(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optPrefixTypeConstant.Checked = True
		End If
		If strLogicCell_WriteToDevice_Prefix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
			cboPrefixVariable.Text = strLogicCell_WriteToDevice_Prefix(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optPrefixTypeVariable.Checked = True
		End If
		
		'---SOURCE---
		If strLogicCell_WriteToDevice_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
			txtSourceConstant.Text = strLogicCell_WriteToDevice_Source(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optSourceTypeConstant.Checked = True
		End If
		If strLogicCell_WriteToDevice_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
			' A Device source only selects the option; there is no stored value to display.
			optSourceTypeDevice.Checked = True
		End If
		If strLogicCell_WriteToDevice_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
			cboSourceVariable.Text = strLogicCell_WriteToDevice_Source(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optSourceTypeVariable.Checked = True
		End If
		
		'---SUFFIX---
		If strLogicCell_WriteToDevice_Suffix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
			txtSuffixConstant.Text = strLogicCell_WriteToDevice_Suffix(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optSuffixTypeConstant.Checked = True
		End If
		If strLogicCell_WriteToDevice_Suffix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
			cboSuffixVariable.Text = strLogicCell_WriteToDevice_Suffix(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optSuffixTypeVariable.Checked = True
		End If
		
		'---CRLF---
		If strLogicCell_WriteToDevice_Addcrlf(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Yes" Then
			optAddcrlfYes.Checked = True
		Else
			optAddcrlfNo.Checked = True
		End If
		
		'---DEVICES---
		cboDestDevice.Text = strLogicCell_WriteToDevice_Device(intCurrentLogicIndex, intCurrentLogicCellIndex)
		
	End Sub
	
	''' <summary>
	''' All three variable combos share one drawing routine, so any change to how items look belongs
	''' in CommonComboBoxLogic.
	''' </summary>
	Private Sub cboPrefixVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboPrefixVariable.DrawItem
		CommonComboBoxLogic(sender, e)
	End Sub
	
	Private Sub cboSourceVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboSourceVariable.DrawItem
		CommonComboBoxLogic(sender, e)
	End Sub
	
	Private Sub cboSuffixVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboSuffixVariable.DrawItem
		CommonComboBoxLogic(sender, e)
	End Sub
End Class
