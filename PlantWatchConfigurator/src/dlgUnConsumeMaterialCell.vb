' Edits one unconsume-material logic cell, which is held in shared two-dimensional string arrays
' indexed by intCurrentLogicIndex and intCurrentLogicCellIndex. Those indices must be set before
' the form loads, because LoadData reads them straight away. On load, LoadData sets the controls
' to defaults, fills five owner-drawn combo boxes with variable names, and then lays the cell's
' stored mode and source types over the defaults. OK checks the choices and, only if every check
' passes, writes them back into the arrays and closes. Cancel closes without writing anything.
Option Strict Off
Option Explicit On
Friend Class dlgUnConsumeMaterialCell
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Checks the input first and writes only afterwards. In Remove All mode the
	''' unconsumed-material checks are skipped, but the save block below still stores those fields
	''' from whichever options are checked.
	''' </summary>
	Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		' bGoodData stays True only while every check passes, and each failed check sets it False.
		' Every check runs, so sErrorString ends up holding the message of the last failing check
		' only.
		Dim bGoodData As Boolean = True
		' Left unassigned at declaration. It is read only when bGoodData is False, and by then at
		' least one failing check has set it.
		Dim sErrorString As String
		Dim iTemp As Short
		If optModeRemoveAll.Checked = False And optModeRemoveSpecificItem.Checked = False Then
			sErrorString = "You must choose to Remove All or Remove a Specific Item"
			bGoodData = False
		End If
		
		' The unconsumed-material part and serial sources are checked only when Remove All is not
		' checked. The parent and status checks further down apply in both modes.
		If optModeRemoveAll.Checked = False Then
			If optUnconsumedMaterialPartNumberTypeConstant.Checked = False And optUnconsumedMaterialPartNumberTypeVariable.Checked = False Then
				sErrorString = "You must choose a Unconsumed material Part Number Source Type of Constant or Variable"
				bGoodData = False
			End If
			
			If optUnconsumedMaterialPartNumberTypeConstant.Checked = True And txtUnconsumedMaterialPartNumberConstant.Text = "" Then
				sErrorString = "You must have a valid Unconsumed Material Part Number Constant"
				bGoodData = False
			End If
			
			If optUnconsumedMaterialPartNumberTypeVariable.Checked = True Then
				' A result below 1 counts as no matching variable. So any name typed or loaded
				' into the combo that is not a known variable fails here.
				iTemp = GetVariableIndex(cboUnconsumedMaterialPartNumberVariable.Text)
				If iTemp < 1 Then
					sErrorString = "You must have a valid Unconsumed Material Part Number Variable"
					bGoodData = False
				End If
			End If
			
			' A Device source needs no further input. Only the Variable choice is checked against
			' the variable list.
			If optUnconsumedMaterialSerialNumberTypeDevice.Checked = False And optUnconsumedMaterialSerialNumberTypeVariable.Checked = False Then
				sErrorString = "You must choose a Unconsumed Material Serial Number Source Type of Device or Variable"
				bGoodData = False
			End If
			
			If optUnconsumedMaterialSerialNumberTypeVariable.Checked = True Then
				iTemp = GetVariableIndex(cboUnconsumedMaterialSerialNumberVariable.Text)
				If iTemp < 1 Then
					sErrorString = "You must have a valid Unconsumed Material Part Serial Number Variable"
					bGoodData = False
				End If
			End If
			
		End If
		
		If optParentPartNumberTypeConstant.Checked = False And optParentPartNumberTypeVariable.Checked = False Then
			sErrorString = "You must choose a Parent Part Number Source Type of Constant or Variable"
			bGoodData = False
		End If
		
		If optParentPartNumberTypeConstant.Checked = True And txtParentPartNumberConstant.Text = "" Then
			sErrorString = "You must have a valid Parent Part Number Constant"
			bGoodData = False
		End If
		
		If optParentPartNumberTypeVariable.Checked = True Then
			iTemp = GetVariableIndex(cboParentPartNumberVariable.Text)
			If iTemp < 1 Then
				sErrorString = "You must have a valid Parent Part Number Variable"
				bGoodData = False
			End If
		End If
		
		If optParentSerialNumberTypeDevice.Checked = False And optParentSerialNumberTypeVariable.Checked = False Then
			sErrorString = "You must choose a Parent Serial Number Source Type of Device or Variable"
			bGoodData = False
		End If
		
		If optParentSerialNumberTypeVariable.Checked = True Then
			iTemp = GetVariableIndex(cboParentSerialNumberVariable.Text)
			If iTemp < 1 Then
				sErrorString = "You must have a valid Parent Part Serial Number Variable"
				bGoodData = False
			End If
		End If
		
		' The status variable is required in every mode and has no constant alternative.
		iTemp = GetVariableIndex(cboStatusVariable.Text)
		If iTemp < 1 Then
			sErrorString = "You must have a valid Status Variable"
			bGoodData = False
		End If
		
		' All array writes sit behind this test, so a rejected OK leaves the stored cell exactly
		' as it was.
		If bGoodData = True Then
			If optUnconsumedMaterialPartNumberTypeConstant.Checked = True Then
				' LoadData compares against these exact literals ("Constant", "Variable",
				' "Device", "RemoveAll", "RemoveSpecificItem"). If one spelling changes and the
				' other does not, a saved cell reloads with default choices.
				strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
				strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtUnconsumedMaterialPartNumberConstant.Text
				cboUnconsumedMaterialPartNumberVariable.Visible = False
				txtUnconsumedMaterialPartNumberConstant.Visible = True
			End If
			
			If optUnconsumedMaterialPartNumberTypeVariable.Checked = True Then
				strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
				strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboUnconsumedMaterialPartNumberVariable.Text
				cboUnconsumedMaterialPartNumberVariable.Visible = True
				txtUnconsumedMaterialPartNumberConstant.Visible = False
			End If
			
			If optUnconsumedMaterialSerialNumberTypeDevice.Checked = True Then
				strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
				' A Device source stores an empty serial value, which overwrites any variable name
				' saved earlier for this cell.
				strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
				cboUnconsumedMaterialSerialNumberVariable.Visible = False
			End If
			
			If optUnconsumedMaterialSerialNumberTypeVariable.Checked = True Then
				strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
				strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboUnconsumedMaterialSerialNumberVariable.Text
				cboUnconsumedMaterialSerialNumberVariable.Visible = True
			End If
			
			' In Remove All mode the unconsumed-material fields above are still written. For
			' example, with the defaults left untouched, the type "Constant" with an empty part
			' number and the serial type "Device" with "" are stored alongside "RemoveAll".
			If optModeRemoveAll.Checked = True Then
				strLogicCell_Unconsume_Mode(intCurrentLogicIndex, intCurrentLogicCellIndex) = "RemoveAll"
			End If
			If optModeRemoveSpecificItem.Checked = True Then
				strLogicCell_Unconsume_Mode(intCurrentLogicIndex, intCurrentLogicCellIndex) = "RemoveSpecificItem"
			End If
			
			If optParentPartNumberTypeConstant.Checked = True Then
				strLogicCell_Unconsume_Parent_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
				strLogicCell_Unconsume_Parent_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtParentPartNumberConstant.Text
				cboParentPartNumberVariable.Visible = False
			End If
			
			If optParentPartNumberTypeVariable.Checked = True Then
				strLogicCell_Unconsume_Parent_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
				strLogicCell_Unconsume_Parent_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboParentPartNumberVariable.Text
				cboParentPartNumberVariable.Visible = True
			End If
			
			If optParentSerialNumberTypeDevice.Checked = True Then
				strLogicCell_Unconsume_Parent_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
				strLogicCell_Unconsume_Parent_SerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
				cboParentSerialNumberVariable.Visible = False
			End If
			
			If optParentSerialNumberTypeVariable.Checked = True Then
				strLogicCell_Unconsume_Parent_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
				strLogicCell_Unconsume_Parent_SerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboParentSerialNumberVariable.Text
				cboParentSerialNumberVariable.Visible = True
			End If
			
			' Stored as the raw combo text. The GetVariableIndex check above has already accepted
			' it.
			strLogicCell_Unconsume_StatusVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboStatusVariable.Text
			
			Me.Close()
		Else
			' The form stays open so the entry can be corrected, and nothing has been written to
			' the arrays.
			MsgBox(sErrorString)
		End If
		
	End Sub
	
	''' <summary>
	''' Edits made in the controls are dropped, because the next load rebuilds every control from
	''' the arrays.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		
		Me.Close()
		
	End Sub
	
	Private Sub dlgUnConsumeMaterialCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' Runs on every load, so reopening the form always reflects the arrays' current contents.
		LoadData()
		
	End Sub

    ''' <summary>
    ''' Order matters here. Defaults come first, then the lists are rebuilt, then the stored values
    ''' override the defaults. A field whose stored type matches none of the known literals keeps
    ''' its default. For example, a new cell with all-empty strings shows Remove All, a Constant
    ''' part number with blank text, and Device serial sources.
    ''' </summary>
    Public Sub LoadData()

        ' With owner drawing on, each combo raises DrawItem for its items, and the handlers at the
        ' end of the class pass that drawing to CommonComboBoxLogic.
        cboParentPartNumberVariable.DrawMode = DrawMode.OwnerDrawVariable
        cboParentSerialNumberVariable.DrawMode = DrawMode.OwnerDrawVariable
        cboStatusVariable.DrawMode = DrawMode.OwnerDrawVariable
        cboUnconsumedMaterialPartNumberVariable.DrawMode = DrawMode.OwnerDrawVariable
        cboUnconsumedMaterialSerialNumberVariable.DrawMode = DrawMode.OwnerDrawVariable

        Dim iTemp As Short

        SetDefaultValues()

        ' The lists are cleared before filling, so calling LoadData again does not duplicate
        ' entries.
        cboUnconsumedMaterialPartNumberVariable.Items.Clear()
        cboUnconsumedMaterialSerialNumberVariable.Items.Clear()
        cboParentPartNumberVariable.Items.Clear()
        cboParentSerialNumberVariable.Items.Clear()
        cboStatusVariable.Items.Clear()

        ' System variables are listed even when there are no user variables.
        If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
            ' User and system variables share one 1-based range in strVarName and strVarType. For
            ' example, 3 user and 2 system variables cover indices 1 to 5.
            For iTemp = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
                ' Array-type variables are left out of all five lists. Every other variable
                ' appears in every list, including the status list.
                If strVarType(iTemp) <> "Array" Then
                    cboUnconsumedMaterialPartNumberVariable.Items.Add(strVarName(iTemp))
                    cboUnconsumedMaterialSerialNumberVariable.Items.Add(strVarName(iTemp))
                    cboParentPartNumberVariable.Items.Add(strVarName(iTemp))
                    cboParentSerialNumberVariable.Items.Add(strVarName(iTemp))
                    cboStatusVariable.Items.Add(strVarName(iTemp))
                End If

            Next

        End If

        ' Each stored field below overrides its default only when it equals one of the literals
        ' written by cmdOk_Click.
        If strLogicCell_Unconsume_Mode(intCurrentLogicIndex, intCurrentLogicCellIndex) = "RemoveAll" Then
            optModeRemoveSpecificItem.Checked = False
            optModeRemoveAll.Checked = True
        End If

        If strLogicCell_Unconsume_Mode(intCurrentLogicIndex, intCurrentLogicCellIndex) = "RemoveSpecificItem" Then
            optModeRemoveSpecificItem.Checked = True
            optModeRemoveAll.Checked = False
        End If

        If strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtUnconsumedMaterialPartNumberConstant.Text = strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optUnconsumedMaterialPartNumberTypeConstant.Checked = True
        End If

        If strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            ' The stored name is set as combo text whether or not it is still in the rebuilt list.
            ' A name that no longer exists is caught only when OK runs GetVariableIndex.
            cboUnconsumedMaterialPartNumberVariable.Text = strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optUnconsumedMaterialPartNumberTypeConstant.Checked = False
            optUnconsumedMaterialPartNumberTypeVariable.Checked = True
        End If

        If strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optUnconsumedMaterialSerialNumberTypeDevice.Checked = True
        End If

        If strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboUnconsumedMaterialSerialNumberVariable.Text = strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optUnconsumedMaterialSerialNumberTypeDevice.Checked = False
            optUnconsumedMaterialSerialNumberTypeVariable.Checked = True
        End If

        If strLogicCell_Unconsume_Parent_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtParentPartNumberConstant.Text = strLogicCell_Unconsume_Parent_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optParentPartNumberTypeConstant.Checked = True
        End If

        If strLogicCell_Unconsume_Parent_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboParentPartNumberVariable.Text = strLogicCell_Unconsume_Parent_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optParentPartNumberTypeConstant.Checked = False
            optParentPartNumberTypeVariable.Checked = True
        End If

        ' For a Device source the serial combo text is blanked, matching the empty serial value
        ' that cmdOk_Click stores.
        If strLogicCell_Unconsume_Parent_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            cboParentSerialNumberVariable.Text = ""
            optParentSerialNumberTypeDevice.Checked = True
            optParentSerialNumberTypeVariable.Checked = False
        End If

        If strLogicCell_Unconsume_Parent_SerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboParentSerialNumberVariable.Text = strLogicCell_Unconsume_Parent_SerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optParentSerialNumberTypeDevice.Checked = False
            optParentSerialNumberTypeVariable.Checked = True
        End If

        ' Loaded unconditionally, so an empty stored value shows a blank status combo, which OK
        ' will then reject.
        cboStatusVariable.Text = strLogicCell_Unconsume_StatusVariable(intCurrentLogicIndex, intCurrentLogicCellIndex)


    End Sub

    ''' <summary>
    ''' Gives the baseline state: Remove All mode, Constant part-number sources with empty text, and
    ''' Device serial sources. Only the two part-number text boxes are cleared; the combo texts are
    ''' not touched here.
    ''' </summary>
    Public Sub SetDefaultValues()

        optModeRemoveAll.Checked = True
        optUnconsumedMaterialPartNumberTypeConstant.Checked = True
        txtUnconsumedMaterialPartNumberConstant.Text = ""
        optUnconsumedMaterialSerialNumberTypeDevice.Checked = True
        txtUnconsumedMaterialPartNumberConstant.Text = ""
        optParentPartNumberTypeConstant.Checked = True
        txtParentPartNumberConstant.Text = ""
        optUnconsumedMaterialSerialNumberTypeDevice.Checked = True
        txtUnconsumedMaterialPartNumberConstant.Text = ""
        optParentSerialNumberTypeDevice.Checked = True

    End Sub


    ''' <summary>
    ''' All five DrawItem handlers forward to the same routine. Wrapping sender in parentheses
    ''' passes it as an expression, so it goes by value even if the parameter is ByRef.
    ''' </summary>
    Private Sub cboParentPartNumberVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboParentPartNumberVariable.DrawItem
        CommonComboBoxLogic((sender), e)
    End Sub

    Private Sub cboParentSerialNumberVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboParentSerialNumberVariable.DrawItem
        CommonComboBoxLogic((sender), e)
    End Sub

    Private Sub cboStatusVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboStatusVariable.DrawItem
        CommonComboBoxLogic((sender), e)
    End Sub

    Private Sub cboUnconsumedMaterialPartNumberVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboUnconsumedMaterialPartNumberVariable.DrawItem
        CommonComboBoxLogic((sender), e)
    End Sub

    Private Sub cboUnconsumedMaterialSerialNumberVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboUnconsumedMaterialSerialNumberVariable.DrawItem
        CommonComboBoxLogic((sender), e)
    End Sub


End Class
