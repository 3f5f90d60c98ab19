' Edits the settings of one write-to-OPC logic cell, chosen by the shared intCurrentLogicIndex and
' intCurrentLogicCellIndex, which must be set before the form loads. On load, LoadData fills the
' variable and server lists from the shared variable and server tables, applies defaults, then
' lays any values already stored for the cell over them. The prefix, source and suffix each have a
' type ("Constant" or "Variable", and for the source also "Device") and a value. These are kept,
' with server name, description and item address, in parallel two-dimensional string arrays
' indexed by logic chart and cell. OK checks the form and writes every field back into those
' arrays before closing, while Cancel closes without writing anything.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Friend Class dlgWriteToOPCCell
	Inherits System.Windows.Forms.Form
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		
		' blnOK starts True and any failed check clears it. Every check still runs, and strError
		' keeps only the last failure's text, so with both server and item address blank the
		' message shown is the item address one.
		Dim blnOK As Boolean
		Dim strError As String
		' Reused by all three variable lookups; only whether it is below 1 matters.
		Dim varIndex As Short
		
		blnOK = True
		
		'CHECK PREFIX INFO FIRST
		If optPrefixTypeConstant.Checked = False And optPrefixTypeVariable.Checked = False Then
			strError = "You must choose a Prefix Source Type of Constant or Variable"
			blnOK = False
		End If
		
		If optPrefixTypeVariable.Checked = True Then
			' GetVariableIndex looks up the name typed or picked in the combo, and a result below
			' 1 is treated as not found.
			varIndex = GetVariableIndex(cboPrefixVariable.Text)
			If varIndex < 1 Then
				strError = "You must have a valid Prefix Variable"
				blnOK = False
			End If
		End If
		
		'CHECK SOURCE INFO SECOND
		If optSourceTypeDevice.Checked = False And optSourceTypeConstant.Checked = False And optSourceTypeVariable.Checked = False Then
			strError = "You must choose a Source Type of Constant, Device or Variable"
			blnOK = False
		End If
		
		If optSourceTypeVariable.Checked = True Then
			varIndex = GetVariableIndex(cboSourceVariable.Text)
			If varIndex < 1 Then
				strError = "You must have a valid Source Variable"
				blnOK = False
			End If
		End If
		
		'CHECK SUFFIX INFO THIRD
		If optSuffixTypeConstant.Checked = False And optSuffixTypeVariable.Checked = False Then
			strError = "You must choose a Suffix Source Type of Constant or Variable"
			blnOK = False
		End If
		
		If optSuffixTypeVariable.Checked = True Then
			varIndex = GetVariableIndex(cboSuffixVariable.Text)
			If varIndex < 1 Then
				strError = "You must have a valid Suffix Variable"
				blnOK = False
			End If
		End If
		
		
		' Server and item address are only tested for being empty, so any typed text passes.
		If cboServers.Text = "" Then
			strError = "You must have a valid Server"
			blnOK = False
		End If
		
		
		If txtItemAddress.Text = "" Then
			strError = "You must have a valid Item Address"
			blnOK = False
		End If
		
		If blnOK = True Then
			' The type strings written here are the ones LoadData compares against, so "Constant",
			' "Variable" and "Device" must be spelled the same on both sides.
			If optPrefixTypeConstant.Checked = True Then
				strLogicCell_WriteToOPC_Prefix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
				strLogicCell_WriteToOPC_Prefix(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtPrefixConstant.Text
				txtPrefixConstant.Visible = True
				cboPrefixVariable.Visible = False
			End If
			
			If optPrefixTypeVariable.Checked = True Then
				strLogicCell_WriteToOPC_Prefix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
				strLogicCell_WriteToOPC_Prefix(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboPrefixVariable.Text
				txtPrefixConstant.Visible = False
				cboPrefixVariable.Visible = True
			End If
			
			If optSourceTypeConstant.Checked = True Then
				strLogicCell_WriteToOPC_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
				strLogicCell_WriteToOPC_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtSourceConstant.Text
				txtSourceConstant.Visible = True
				cboSourceVariable.Visible = False
			End If
			
			If optSourceTypeDevice.Checked = True Then
				strLogicCell_WriteToOPC_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
				' A Device source stores an empty value, and LoadData reads no value back for this
				' type.
				strLogicCell_WriteToOPC_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
				txtSourceConstant.Visible = False
				cboSourceVariable.Visible = False
			End If
			
			If optSourceTypeVariable.Checked = True Then
				strLogicCell_WriteToOPC_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
				strLogicCell_WriteToOPC_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSourceVariable.Text
				txtSourceConstant.Visible = False
				cboSourceVariable.Visible = True
			End If
			
			If optSuffixTypeConstant.Checked = True Then
				strLogicCell_WriteToOPC_Suffix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
				strLogicCell_WriteToOPC_Suffix(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtSuffixConstant.Text
				txtSuffixConstant.Visible = True
				cboSuffixVariable.Visible = False
			End If
			
			If optSuffixTypeVariable.Checked = True Then
				strLogicCell_WriteToOPC_Suffix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
				strLogicCell_WriteToOPC_Suffix(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSuffixVariable.Text
				txtSuffixConstant.Visible = False
				cboSuffixVariable.Visible = True
			End If
			
			' The server description is saved as typed, with no check.
			strLogicCell_WriteToOPC_ServerName(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboServers.Text
			strLogicCell_WriteToOPC_ServerDesc(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtServerDesc.Text
			strLogicCell_WriteToOPC_ItemAddress(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtItemAddress.Text
			
			' Closing here is the only path that saves; a failed check keeps the form open so the
			' user can correct it.
			Me.Close()
			
		Else
			' Only one message is shown, even when several checks failed.
			MsgBox(strError)
		End If
		

	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		
		Me.Close()
		
	End Sub
	
	Private Sub dlgWriteToOPCCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		' The title is built from shared current chart, device and cell names that the caller sets
		' before showing the form.
		Me.Text = "Write to OPC Cell Editor - [Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"
		
		Call LoadData()
		
	End Sub
	
	''' <summary>
	''' Defaults for a cell with no stored settings. LoadData runs this first so that stored values
	''' can replace them.
	''' </summary>
	Public Sub SetDefaultValues()
		txtPrefixConstant.Text = ""
		optPrefixTypeConstant.Checked = True
		
		txtSourceConstant.Text = ""
		optSourceTypeConstant.Checked = True
		
		txtSuffixConstant.Text = ""
		optSuffixTypeConstant.Checked = True
		
		' Uses the first entry of the 1-based server table; LoadData later overwrites this with
		' the cell's stored server name.
		cboServers.Text = strOPC_Server(1)
		
	End Sub
	
	Public Sub LoadData()
		
		Dim intCount As Short
		
		' Owner drawing makes each list raise DrawItem, handled by the three handlers at the end
		' of the class.
		cboPrefixVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
		cboSourceVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
		cboSuffixVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
		
		Call SetDefaultValues()
		
		cboPrefixVariable.Items.Clear()
		cboSourceVariable.Items.Clear()
		cboSuffixVariable.Items.Clear()
		cboServers.Items.Clear()
		
		'INITIALIZE
		txtServerDesc.Text = ""
		
		If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
			' System variables follow the user variables in the same 1-based arrays. Arrays are
			' left out, so all three lists always hold the same names.
			For intCount = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
				
				'ONLY LOAD VARIABLE (NOT ARRAYS)
				If strVarType(intCount) <> "Array" Then
					cboSourceVariable.Items.Add(strVarName(intCount))
					cboPrefixVariable.Items.Add(strVarName(intCount))
					cboSuffixVariable.Items.Add(strVarName(intCount))
				End If
				
			Next 
		End If
		
		' The server table is 1-based, filled from 1 up to the count.
		If intCurrentNumberOf_OPC_Servers > 0 Then
			For intCount = 1 To intCurrentNumberOf_OPC_Servers
				cboServers.Items.Add(strOPC_Server(intCount))
			Next 
		End If
		
		'LOAD CURRENT DATA
		If strLogicCell_WriteToOPC_Prefix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
			txtPrefixConstant.Text = strLogicCell_WriteToOPC_Prefix(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optPrefixTypeConstant.Checked = True
		End If
		
		If strLogicCell_WriteToOPC_Prefix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
			cboPrefixVariable.Text = strLogicCell_WriteToOPC_Prefix(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optPrefixTypeVariable.Checked = True
		End If
		
		If strLogicCell_WriteToOPC_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
			txtSourceConstant.Text = strLogicCell_WriteToOPC_Source(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optSourceTypeConstant.Checked = True
		End If
		
		' Only the option is set for a Device source, since no value is stored for it.
		If strLogicCell_WriteToOPC_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
			optSourceTypeDevice.Checked = True
		End If
		
		If strLogicCell_WriteToOPC_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
			cboSourceVariable.Text = strLogicCell_WriteToOPC_Source(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optSourceTypeVariable.Checked = True
		End If
		
		If strLogicCell_WriteToOPC_Suffix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
			txtSuffixConstant.Text = strLogicCell_WriteToOPC_Suffix(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optSuffixTypeConstant.Checked = True
		End If
		
		If strLogicCell_WriteToOPC_Suffix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
			cboSuffixVariable.Text = strLogicCell_WriteToOPC_Suffix(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optSuffixTypeVariable.Checked = True
		End If
		
		' These three fields are always copied from storage, so an empty stored server name
		' replaces the default server set earlier.
		cboServers.Text = strLogicCell_WriteToOPC_ServerName(intCurrentLogicIndex, intCurrentLogicCellIndex)
		txtServerDesc.Text = strLogicCell_WriteToOPC_ServerDesc(intCurrentLogicIndex, intCurrentLogicCellIndex)
		txtItemAddress.Text = strLogicCell_WriteToOPC_ItemAddress(intCurrentLogicIndex, intCurrentLogicCellIndex)
		
	End Sub
	
	Private Sub cboPrefixVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboPrefixVariable.DrawItem
		' All three variable lists share one drawing routine, so they look the same and any change
		' to it affects all of them.
		Call CommonComboBoxLogic(sender, e)
	End Sub
	
	Private Sub cboSourceVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboSourceVariable.DrawItem
		Call CommonComboBoxLogic(sender, e)
	End Sub
	
	Private Sub cboSuffixVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboSuffixVariable.DrawItem
		Call CommonComboBoxLogic(sender, e)
	End Sub
End Class
