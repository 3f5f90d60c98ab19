' Edits one If-Then logic cell held in shared two-dimensional string arrays, addressed by
' intCurrentLogicIndex and intCurrentLogicCellIndex, so both indices must be set before the dialog
' is shown. On load the title is built and LoadData resets the controls to defaults, fills the
' variable and operator lists, then restores the cell's stored values. OK runs every validation
' check and, only if all pass, writes each group's type and value back to the arrays and closes.
' Cancel closes without touching the arrays, so edits are discarded.
Option Strict Off
Option Explicit On
Friend Class dlgIfThenCell
	Inherits System.Windows.Forms.Form


	''' <summary>
	''' Closes without writing to any strLogicCell_IfThen_ array, so the stored cell keeps its
	''' previous contents.
	''' </summary>
	Private Sub cmdCancell_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancell.Click
		Me.Close()
	End Sub

	''' <summary>
	''' Every check below runs, and each failure overwrites ErrorString, so only the last failing
	''' check's message is shown. For example, with no source variable and no output variable
	''' chosen, the user sees only the Output Variable message.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		Dim DataOK As Boolean = True
		Dim ErrorString As String = ""
		' Reused by every variable check; only whether it is below 1 matters, and a result below 1
		' counts as no variable chosen.
		Dim VarIndex As Short

		If optSourceTypeVariable.Checked = True Then
			VarIndex = GetVariableIndex(cboSourceVariable.Text)
			If VarIndex < 1 Then
				ErrorString = "You must choose a Variable for the Source Value"
				DataOK = False
			End If
		End If
		If optResultSourceTypeVariable.Checked = True Then
			VarIndex = GetVariableIndex(cboResultSourceVariable.Text)
			If VarIndex < 1 Then
				ErrorString = "You must choose a Variable for the Result Source"
				DataOK = False
			End If
		End If

		If optComparedToTypeVariable.Checked = True Then
			VarIndex = GetVariableIndex(cboComparedToVariable.Text)
			If VarIndex < 1 Then
				ErrorString = "You must choose a Variable for the Compared To Value"
				DataOK = False
			End If
		End If
		' Rejects the case where none of the three options in a group is checked; the And chain is
		' true only when all three are False.
		If optSourceTypeConstant.Checked = False And optSourceTypeDevice.Checked = False And optSourceTypeVariable.Checked = False Then
			ErrorString = "You must choose a Source type"
			DataOK = False
		End If
		If optComparedToTypeConstant.Checked = False And optComparedToTypeDevice.Checked = False And optComparedToTypeVariable.Checked = False Then
			ErrorString = "You must choose a Compared To type"
			DataOK = False
		End If
		If optResultSourceTypeConstant.Checked = False And optResultSourceTypeDevice.Checked = False And optResultSourceTypeVariable.Checked = False Then
			ErrorString = "You must choose a Result Source type"
			DataOK = False
		End If
		' Starts False and becomes True only when the combo text exactly matches one of the ten
		' operators LoadData adds, so free-typed text outside that list fails.
		Dim CompareOperatorOK As Boolean = False
		' Forced to SetToValue here and again before saving, so the stored result operator is
		' SetToValue whatever the combo showed.
		cboResultOperator.Text = "SetToValue"

		'LOGICAL OPERATORS

		If cboCompareOperator.Text = "=" Then
			CompareOperatorOK = True
		End If
		If cboCompareOperator.Text = ">" Then
			CompareOperatorOK = True
		End If
		If cboCompareOperator.Text = "<" Then
			CompareOperatorOK = True
		End If
		If cboCompareOperator.Text = "<>" Then
			CompareOperatorOK = True
		End If
		If cboCompareOperator.Text = "DoesNotContain" Then
			CompareOperatorOK = True
		End If
		If cboCompareOperator.Text = "Contains" Then
			CompareOperatorOK = True
		End If
		If cboCompareOperator.Text = "LogicalOr2Tags" Then
			CompareOperatorOK = True
		End If
		If cboCompareOperator.Text = "LogicalAnd2Tags" Then
			CompareOperatorOK = True
		End If

		If cboCompareOperator.Text = "Prefix- NotDone" Then
			CompareOperatorOK = True
		End If
		If cboCompareOperator.Text = "Suffix- NotDone" Then
			CompareOperatorOK = True
		End If
		If CompareOperatorOK = False Then
			ErrorString = "You must choose a valid Compare Operator"
			DataOK = False
		End If
		If optResultSourceTypeVariable.Checked = True Then
			VarIndex = GetVariableIndex(cboResultSourceVariable.Text)
			If VarIndex < 1 Then
				ErrorString = "You must choose a Variable for the Result Source"
				DataOK = False
			End If
		End If
		' The output variable has no type options; a named variable is always required, and a
		' result below 1 blocks saving.
		VarIndex = GetVariableIndex(cboResultOutputVariable.Text)
		If VarIndex < 1 Then
			ErrorString = "You must choose a Variable for the Output Variable field"
			DataOK = False
		End If
		cboResultOperator.Text = "SetToValue"

		' Nothing is written unless every check passed, so a failed OK leaves the stored cell
		' unchanged.
		If DataOK = True Then

			If optSourceTypeConstant.Checked = True Then
				strLogicCell_IfThen_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
				strLogicCell_IfThen_Source_(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtSourceConstant.Text
			End If
			' Device stores an empty value, so only the type string carries the choice; reloading
			' sets the option and leaves any text box as its default.
			If optSourceTypeDevice.Checked = True Then
				strLogicCell_IfThen_Source_(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
				strLogicCell_IfThen_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
			End If
			If optSourceTypeVariable.Checked = True Then
				strLogicCell_IfThen_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
				strLogicCell_IfThen_Source_(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSourceVariable.Text
			End If
			' Stored as the combo text, which the operator check above has already matched against
			' the known list.
			strLogicCell_IfThen_CompareOperator(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboCompareOperator.Text
			If optComparedToTypeConstant.Checked = True Then
				strLogicCell_IfThen_ComparedTo_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
				strLogicCell_IfThen_ComparedTo(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtComparedToConstant.Text
			End If
			If optComparedToTypeDevice.Checked = True Then
				strLogicCell_IfThen_ComparedTo(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
				strLogicCell_IfThen_ComparedTo_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
			End If
			If optComparedToTypeVariable.Checked = True Then
				strLogicCell_IfThen_ComparedTo_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
				strLogicCell_IfThen_ComparedTo(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboComparedToVariable.Text
			End If
			If optResultSourceTypeConstant.Checked = True Then
				strLogicCell_IfThen_ResultSource_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
				strLogicCell_IfThen_ResultSource_(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtResultSourceConstant.Text
			End If
			If optResultSourceTypeDevice.Checked = True Then
				strLogicCell_IfThen_ResultSource_(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
				strLogicCell_IfThen_ResultSource_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
			End If
			If optResultSourceTypeVariable.Checked = True Then
				strLogicCell_IfThen_ResultSource_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
				strLogicCell_IfThen_ResultSource_(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboResultSourceVariable.Text
			End If

			' Always SetToValue, because of the assignment just before the save block.
			strLogicCell_IfThen_ResultOperator(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboResultOperator.Text
			strLogicCell_IfThen_ResultOutputVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboResultOutputVariable.Text

			' Closing happens only on success; on failure the message box appears and the dialog
			' stays open with the user's entries intact.
			Me.Close()
		Else
			MsgBox(ErrorString)

		End If
	End Sub

	''' <summary>
	''' The title uses public values set elsewhere; LoadData then fills the controls from the
	''' current cell.
	''' </summary>
	Private Sub dlgIfThenCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Text = "If Then Cell Editor - [Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"
		LoadData()

	End Sub
	''' <summary>
	''' Defaults for every group; LoadData calls this first, so a group whose stored type is not
	''' Constant, Device or Variable keeps the Constant option and empty text.
	''' </summary>
	Public Sub SetDefaultValues()
		txtSourceConstant.Text = ""
		optSourceTypeConstant.Checked = True
		cboCompareOperator.Text = "="
		txtComparedToConstant.Text = ""
		optComparedToTypeConstant.Checked = True
		txtResultSourceConstant.Text = ""
		optResultSourceTypeConstant.Checked = True
		cboResultOperator.Text = "SetToValue"
		' Pre-selects the first variable by name; LoadData later overwrites this with the stored
		' output variable.
		cboResultOutputVariable.Text = strVarName(1)
	End Sub
	Public Sub LoadData()
		Dim i As Short
		Dim intEndIndex As Short


		' Owner drawing makes these combos raise DrawItem, which the handlers at the end pass to
		' CommonComboBoxLogic.
		cboComparedToVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
		cboResultOutputVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
		cboResultSourceVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
		cboSourceVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable

		SetDefaultValues()
		' Lists are cleared before filling so that calling LoadData again does not duplicate
		' entries.
		cboSourceVariable.Items.Clear()
		cboComparedToVariable.Items.Clear()
		cboResultSourceVariable.Items.Clear()
		cboResultOutputVariable.Items.Clear()
		cboCompareOperator.Items.Clear()
		cboResultOperator.Items.Clear()

		' The list covers user and system variables together, from 1 to their sum; for example 5
		' user and 3 system variables give indices 1 to 8.
		If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
			intEndIndex = intCurrentNumberOfVars + intCurrentNumberOfSystemVars
			For i = 1 To intEndIndex
				' Array variables are excluded, and the same filtered names go into all four
				' variable combos.
				If Not (strVarType(i) = "Array") Then

					cboSourceVariable.Items.Add(strVarName(i))
					cboComparedToVariable.Items.Add(strVarName(i))
					cboResultSourceVariable.Items.Add(strVarName(i))
					cboResultOutputVariable.Items.Add(strVarName(i))

				End If

			Next i

		End If

		' This list must match the operator strings accepted in cmdOK_Click; an operator added
		' here but not there fails validation.
		cboCompareOperator.Items.Add("=")
		cboCompareOperator.Items.Add(">")
		cboCompareOperator.Items.Add("<")
		cboCompareOperator.Items.Add("<>")
		cboCompareOperator.Items.Add("DoesNotContain")
		cboCompareOperator.Items.Add("Contains")

		cboCompareOperator.Items.Add("LogicalOr2Tags")

		cboCompareOperator.Items.Add("LogicalAnd2Tags")

		cboCompareOperator.Items.Add("Prefix- NotDone")
		cboCompareOperator.Items.Add("Suffix- NotDone")
		cboResultOperator.Items.Add("SetToValue")

		' The three tests per group compare against distinct strings, so at most one branch runs;
		' an unmatched type leaves the defaults.
		If strLogicCell_IfThen_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
			txtSourceConstant.Text = strLogicCell_IfThen_Source_(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optSourceTypeConstant.Checked = True
		End If

		If strLogicCell_IfThen_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
			optSourceTypeDevice.Checked = True
		End If

		If strLogicCell_IfThen_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
			cboSourceVariable.Text = strLogicCell_IfThen_Source_(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optSourceTypeVariable.Checked = True
		End If
		' Assigned as stored, even if the text is not in the list; such text will fail the
		' operator check on OK.
		cboCompareOperator.Text = strLogicCell_IfThen_CompareOperator(intCurrentLogicIndex, intCurrentLogicCellIndex)
		If strLogicCell_IfThen_ComparedTo_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
			txtComparedToConstant.Text = strLogicCell_IfThen_ComparedTo(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optComparedToTypeConstant.Checked = True
		End If

		If strLogicCell_IfThen_ComparedTo_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
			optComparedToTypeDevice.Checked = True
		End If

		If strLogicCell_IfThen_ComparedTo_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
			cboComparedToVariable.Text = strLogicCell_IfThen_ComparedTo(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optComparedToTypeVariable.Checked = True
		End If
		' For the two-tag logical operators both constant text boxes and Frame3 are hidden and the
		' first two frames are relabelled as two source variables. This is decided only from the
		' stored operator when the dialog loads, not from later changes to the combo.
		If strLogicCell_IfThen_CompareOperator(intCurrentLogicIndex, intCurrentLogicCellIndex) = "LogicalOr2Tags" Or strLogicCell_IfThen_CompareOperator(intCurrentLogicIndex, intCurrentLogicCellIndex) = "LogicalAnd2Tags" Then
			txtSourceConstant.Visible = False
			txtComparedToConstant.Visible = False
			Frame1.Text = "Source Variable 1"
			Frame2.Text = "Source Variable 2"
			Frame3.Visible = False
		Else
			Frame1.Text = "Source Value"
			Frame2.Text = "Compared To Value"
		End If
		If strLogicCell_IfThen_ResultSource_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
			txtResultSourceConstant.Text = strLogicCell_IfThen_ResultSource_(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optResultSourceTypeConstant.Checked = True
		End If

		If strLogicCell_IfThen_ResultSource_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
			optResultSourceTypeDevice.Checked = True
		End If

		If strLogicCell_IfThen_ResultSource_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
			cboResultSourceVariable.Text = strLogicCell_IfThen_ResultSource_(intCurrentLogicIndex, intCurrentLogicCellIndex)
			optResultSourceTypeVariable.Checked = True
		End If
		' Whatever is stored here, saving writes SetToValue back.
		cboResultOperator.Text = strLogicCell_IfThen_ResultOperator(intCurrentLogicIndex, intCurrentLogicCellIndex)

		' Restored last, replacing the default set in SetDefaultValues.
		cboResultOutputVariable.Text = strLogicCell_IfThen_ResultOutputVariable(intCurrentLogicIndex, intCurrentLogicCellIndex)

	End Sub
	''' <summary>
	''' Each of the four draw handlers passes its event to CommonComboBoxLogic; the parentheses
	''' around sender make Visual Basic pass it by value.
	''' </summary>
	Private Sub cboComparedToVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboComparedToVariable.DrawItem
		CommonComboBoxLogic((sender), e)
	End Sub
	Private Sub cboResultOutputVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboResultOutputVariable.DrawItem
		CommonComboBoxLogic((sender), e)
	End Sub
	Private Sub cboResultSourceVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboResultSourceVariable.DrawItem
		CommonComboBoxLogic((sender), e)
	End Sub
	Private Sub cboSourceVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboSourceVariable.DrawItem
		CommonComboBoxLogic((sender), e)
	End Sub
End Class
