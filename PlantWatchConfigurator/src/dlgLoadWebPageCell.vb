''' <summary>
''' Edits the settings of one web-page-loading logic cell, which are kept in shared two-dimensional
''' string arrays indexed by intCurrentLogicIndex and intCurrentLogicCellIndex. On load, the caption
''' names the current chart, device and cell, and LoadData then fills both variable lists and copies
''' the stored URL, argument and result choice into the controls. OK validates the inputs, writes
''' the control state back to the arrays as strings ("Constant", "Device", "Variable", "None",
''' "True" or "False") and closes the form. Cancel closes without writing anything. Both combo boxes
''' are owner drawn, and their items are painted by CommonComboBoxLogic.
''' </summary>
Friend Class dlgLoadWebPageCell
	Inherits System.Windows.Forms.Form

	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		'Close the Form
		Me.Close()
	End Sub

	Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		Dim blnProceed As Boolean = True
		Dim strMessage As String = ""
		Dim sVarIndex As Short

		' A variable argument is accepted only when GetVariableIndex returns 1 or more for the
		' typed name; anything below 1 counts as no variable chosen.
		If Me.optArgumentTypeVariable.Checked = True Then
			sVarIndex = GetVariableIndex(Me.cboArgument.Text)
			If sVarIndex < 1 Then
				strMessage = "You must choose a Variable for the Argument Parameter"
				blnProceed = False
			End If
		End If

		' This check runs after the argument check, so when both fail, its message overwrites the
		' first one and only the result message is shown.
		If Me.optUseResult.Checked = True Then
			'User indicated that they would like to use a result variable
			sVarIndex = GetVariableIndex(Me.cboResult.Text)
			If sVarIndex < 1 Then
				strMessage = "You must choose a Variable for the Result Parameter"
				blnProceed = False
			End If
		End If

		' The URL is checked only if the earlier checks passed, so its message never replaces a
		' variable message. Only an empty string is rejected; spaces alone pass.
		If blnProceed AndAlso Me.txtWebURL.Text = "" Then
			strMessage = "You must specify a Web URL for the Web Address (URL) Parameter"
			blnProceed = False
		End If

		If blnProceed Then
			'User entered in valid data
			strLogicCell_LoadWebPage_Name(intCurrentLogicIndex, intCurrentLogicCellIndex) = Me.txtWebURL.Text
			' Device and None store an empty argument so that an old constant or variable name
			' does not stay attached to the cell.
			If Me.optArgumentTypeConstant.Checked = True Then
				strLogicCell_LoadWebPage_Argument_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
				strLogicCell_LoadWebPage_Argument(intCurrentLogicIndex, intCurrentLogicCellIndex) = Me.txtArgument.Text
			End If
			If Me.optArgumentTypeDevice.Checked = True Then
				strLogicCell_LoadWebPage_Argument_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
				strLogicCell_LoadWebPage_Argument(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
			End If
			If Me.optArgumentTypeVariable.Checked = True Then
				strLogicCell_LoadWebPage_Argument_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
				strLogicCell_LoadWebPage_Argument(intCurrentLogicIndex, intCurrentLogicCellIndex) = Me.cboArgument.Text
			End If
			If Me.optArgumentTypeNone.Checked = True Then
				strLogicCell_LoadWebPage_Argument_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "None"
				strLogicCell_LoadWebPage_Argument(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
			End If
			' If neither result option is checked, the stored result settings are left unchanged.
			If Me.optUseResult.Checked = True Then
				strLogicCell_LoadWebPage_UseResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = "True"
				strLogicCell_LoadWebPage_ResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = Me.cboResult.Text
			End If
			If Me.optDoNotUseResult.Checked = True Then
				strLogicCell_LoadWebPage_UseResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = "False"
				strLogicCell_LoadWebPage_ResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
			End If

			'Close the Form
			Me.Close()
		Else
			' Invalid data given, notify user and don't close the form
			MsgBox(strMessage)
		End If
	End Sub

	Private Sub dlgLoadWebPageCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'Begin by loading the controls to their default values
		Me.Text = "Load Webpage Cell Editor - [Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"

		LoadData()
	End Sub

	Public Sub SetDefaultValues()
		txtWebURL.Text = ""
		optArgumentTypeNone.Checked = True
		txtArgument.Text = ""
		optUseResult.Checked = False
		cboResult.Text = ""
	End Sub

	Public Sub LoadData()
		' With this draw mode the combo boxes do not paint their own items; the DrawItem handlers
		' at the end of the class must do it.
		cboResult.DrawMode = DrawMode.OwnerDrawVariable
		cboArgument.DrawMode = DrawMode.OwnerDrawVariable

		'First set the default values
		SetDefaultValues()

		Dim w As Short
		cboArgument.Items.Clear()
		cboResult.Items.Clear()

		' Array variables are left out of both lists.
		If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
			'Step through the variable list and add all valid variables to the arguments list

			For w = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
				If strVarType(w) <> "Array" Then
					cboArgument.Items.Add(strVarName(w))
					cboResult.Items.Add(strVarName(w))
				End If
			Next w
		End If

		' Now load the values from the engine
		txtWebURL.Text = strLogicCell_LoadWebPage_Name(intCurrentLogicIndex, intCurrentLogicCellIndex)
		' These are separate Ifs, not ElseIf. At most one can match, and it sets its own option
		' button and clears the inputs that belong to the other types.
		If strLogicCell_LoadWebPage_Argument_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
			txtArgument.Text = strLogicCell_LoadWebPage_Argument(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optArgumentTypeConstant.Checked = True
			optArgumentTypeDevice.Checked = False
			optArgumentTypeVariable.Checked = False
			optArgumentTypeNone.Checked = False
			cboArgument.Text = ""
		End If

		If strLogicCell_LoadWebPage_Argument_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
			optArgumentTypeConstant.Checked = False
			optArgumentTypeDevice.Checked = True
			optArgumentTypeVariable.Checked = False
			optArgumentTypeNone.Checked = False
			txtArgument.Text = ""
			cboArgument.Text = ""
		End If

		If strLogicCell_LoadWebPage_Argument_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
			cboArgument.Text = strLogicCell_LoadWebPage_Argument(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optArgumentTypeConstant.Checked = False
			optArgumentTypeDevice.Checked = False
			optArgumentTypeVariable.Checked = True
			optArgumentTypeNone.Checked = False
			txtArgument.Text = ""
		End If

		If strLogicCell_LoadWebPage_Argument_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "None" Then
			optArgumentTypeConstant.Checked = False
			optArgumentTypeDevice.Checked = False
			optArgumentTypeVariable.Checked = False
			optArgumentTypeNone.Checked = True
			txtArgument.Text = ""
			cboArgument.Text = ""
		End If

		' Any stored value other than exactly "True", including an empty string, selects "do not
		' use result" and clears the result box.
		If strLogicCell_LoadWebPage_UseResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = "True" Then
			cboResult.Text = strLogicCell_LoadWebPage_ResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optUseResult.Checked = True
			optDoNotUseResult.Checked = False
		Else
			cboResult.Text = ""
			optUseResult.Checked = False
			optDoNotUseResult.Checked = True
		End If

	End Sub

	''' <summary>
	''' Both lists share one drawing routine, so any change to item rendering in CommonComboBoxLogic
	''' affects both of them.
	''' </summary>
	Private Sub cboArgument_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboArgument.DrawItem
		CommonComboBoxLogic(sender, e)
	End Sub

	Private Sub cboResult_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboResult.DrawItem
		CommonComboBoxLogic(sender, e)
	End Sub
End Class
