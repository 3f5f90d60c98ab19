Option Strict Off
Option Explicit On
Imports System.Windows.Forms

Friend Class dlgWriteToIOCell
    Inherits System.Windows.Forms.Form
	

    ' *******************************************************************************************
    '
	' ROUTINE: cboRack_Leave
	
	' DESCIPTION: Rebuild the list of valid outputs when the rack changes.
	
	' ARGUMENTS:	eventSender, eventArgs
	
	' MODIFICATIONS:	23 Aug	Moved the Validation of the combo boxes data out 
	'					of the data type check for outputs
	' *******************************************************************************************
	Private Sub cboRack_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboRack.Leave

        ' Leave fires on every focus loss, not only after an edit, so tabbing through the rack box
        ' also clears the output choice.
        Call SetupValidOutputsForAssignment()

    End Sub
	
	
	' *******************************************************************************************
	
	' *******************************************************************************************
	' *******************************************************************************************
	Private Sub cboSlot_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSlot.Leave
		
		Call SetupValidOutputsForAssignment()

    End Sub
	
	
	
	
	
	
	
	
	' *******************************************************************************************
    '
	' ROUTINE: SetupValidOutputsForAssignment
	
	' DESCIPTION: Check the slot type of the selected IO rack and slot.  Fill in
	' a combo box with only valid outputs for this slot.
	
	' ARGUMENTS:	None
	' *******************************************************************************************
	Private Sub SetupValidOutputsForAssignment()
		
		Dim j As Short
		' This holds the rack number as text. CStr(CShort()) normalizes the entry, so "01" becomes
		' "1" and can equal a stored rack number. Numeric text outside the Short range makes
		' CShort throw.
		Dim intCurrentIORackNum As String
		Dim i As Short
		
		
		' Make sure we have some form of entry in the text box
		If IsNumeric(cboSlot.Text) Then
        Else
			' We don't have a valid Slot, so use slot zero until something is entered.
			cboSlot.Text = "0"
		End If
		
		' Set the modDeclaration.intCurrentSlotIndex value
        intCurrentSlotIndex = CShort(cboSlot.Text)
		
		' Make sure we have some form of entry in the text box
		If IsNumeric(cboRack.Text) Then
			' Change the Control data to what can be used with the unit
			intCurrentIORackNum = CStr(CShort(cboRack.Text))
		Else
			' We don't have a valid Rack, so use rack 1 until something is entered.
			cboRack.Text = "1"
			intCurrentIORackNum = cboRack.Text
		End If
		
		' Set the modDeclaration.intCurrentRackIndex
		intCurrentRackIndex = 0
		For j = 1 To CShort(intCurrentNumberOfRacks)
            ' Rack numbers are compared as text. If no entry matches, intCurrentRackIndex stays 0,
            ' and the slot-type lookup below finds no configured rack.
            If intCurrentIORackNum = strIORackNumber(j) Then intCurrentRackIndex = j
        Next j
		
		' Clear the Output combobox
		cboOutput.Items.Clear()
		
		' Load cboOutput.  But only if the slot is a digital slot
		If (InStr(1, modDeclaration.strIOSlotType(intCurrentRackIndex, intCurrentSlotIndex), "8 Dig Ins") Or InStr(1, modDeclaration.strIOSlotType(intCurrentRackIndex, intCurrentSlotIndex), "2108")) Then
			' InStr returns 0 when the text is absent, so the Or of the two positions is nonzero
			' when either text is found.
			For i = 9 To 16
				' Load the combo box
                cboOutput.Items.Add(CStr(i))
			Next i
			cboOutput.Text = ""
		End If
		
		
		' Load cboOutput.  But only if the slot is an analog output slot
		If InStr(1, modDeclaration.strIOSlotType(intCurrentRackIndex, intCurrentSlotIndex), "2304") Then
			' 2304 AOUT  4
			For i = 1 To 4
				' Load the combo box
                cboOutput.Items.Add(CStr(i))
			Next i
			cboOutput.Text = ""
		End If
		
		
		' This runs even when neither slot type matched, so every rebuild drops the chosen output.
		' cmdOk_Click then refuses to save until one is picked again.
		cboOutput.Text = ""
		
	End Sub
	' *******************************************************************************************
	
	
	
	' *******************************************************************************************
	' *******************************************************************************************
	Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		
		Dim AllFieldsOK As Boolean
		' Each failed check overwrites this message, so only the last failure found is shown, even
		' when several fields are wrong.
		Dim strErrorFieldMessage As String = ""
		
		Dim intSourceVarIndex As Short
		
		
		AllFieldsOK = True
		
		' *******************************************************************************************
		' Check for a valid source type
		
        If optSourceTypeDevice.Checked = False And optSourceTypeConstant.Checked = False And optSourceTypeVariable.Checked = False Then
			' One needs to be selected
			strErrorFieldMessage = "You must choose a Source Type of Constant, Device or Variable"
			AllFieldsOK = False
		End If
		
		If optSourceTypeConstant.Checked = True Then
			
			' Check if field is empty
			If txtSourceConstant.Text = "" Then
				strErrorFieldMessage = "You must enter a numeric Source Info constant"
				AllFieldsOK = False
			End If
			
			' Check for a numeric value
			If IsNumeric(txtSourceConstant.Text) = True Then
            Else
                ' Not numeric, assume not OK
                strErrorFieldMessage = "You must enter a numeric Source Info constant"
                ' Empty text also fails IsNumeric, so an empty constant sets the same message
                ' twice.
                AllFieldsOK = False
            End If
        End If

        If optSourceTypeVariable.Checked = True Then
			' Find the index of the variable
            intSourceVarIndex = GetVariableIndex(cboSourceVariable.Text)
			
			' An index below 1 is taken to mean the name matched no variable, including text typed
			' that is not in the list.
			If intSourceVarIndex < 1 Then
				strErrorFieldMessage = "You must have a valid Source Variable"
				AllFieldsOK = False
			End If
		End If
		
		' *******************************************************************************************
		' Verify that the Rack  has been selected
		
		' Check if field is empty
		If cboRack.Text = "" Then
			strErrorFieldMessage = "You must have a valid Rack"
			AllFieldsOK = False
		End If
		
		
		
		' *******************************************************************************************
		' Verify that the Slot has been selected
		
		' Check if field is empty
		If cboSlot.Text = "" Then
			strErrorFieldMessage = "You must have a valid Slot"
			AllFieldsOK = False
		End If
		
		
		
		' *******************************************************************************************
		' Verify that the Output Number has been selected
		
		' Check if field is empty
		If cboOutput.Text = "" Then
			strErrorFieldMessage = "You must have a valid Output"
			AllFieldsOK = False
		End If
		
		
		' *******************************************************************************************
		' Now save the form data in to the variables
		If AllFieldsOK = True Then
			If optSourceTypeConstant.Checked = True Then
                ' Saving goes to the cell at intCurrentLogicIndex, intCurrentLogicCellIndex, the
                ' same pair LoadData reads from.
                strLogicCell_WriteToIO_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_WriteToIO_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtSourceConstant.Text
				txtSourceConstant.Visible = True
				cboSourceVariable.Visible = False
			End If
			
			If optSourceTypeDevice.Checked = True Then
                strLogicCell_WriteToIO_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
                ' A Device source carries no value, so any earlier constant or variable name is
                ' cleared.
                strLogicCell_WriteToIO_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
				txtSourceConstant.Visible = False
				cboSourceVariable.Visible = False
			End If
			
			If optSourceTypeVariable.Checked = True Then
                strLogicCell_WriteToIO_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_WriteToIO_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSourceVariable.Text
				txtSourceConstant.Visible = False
                cboSourceVariable.Visible = True
			End If
			
			'Writes Iocell data to strLogicCell arrays
            strLogicCell_WriteToIO_Rack(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboRack.Text
            ' Slots picked from the list keep the leading space that Str adds, e.g. " 3". CShort
            ' still reads that as 3 when the list is rebuilt.
            strLogicCell_WriteToIO_Slot(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSlot.Text
            strLogicCell_WriteToIO_Output(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboOutput.Text
			
			' Exit the form
            Me.Close()
        Else
            MsgBox(strErrorFieldMessage)
        End If
		
	End Sub
	' *******************************************************************************************
	
	
	' *******************************************************************************************
	' *******************************************************************************************
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Nothing is written back, so the cell keeps its earlier values.
        Me.Close()
	End Sub
	' *******************************************************************************************
	
	
	
	' *******************************************************************************************
	' *******************************************************************************************
	Private Sub dlgWriteToIOCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.Text = "Write to IO Cell Editor - [Logic Chart -> " & modDeclaration.publicCurrentLogicName & ",  Device -> " & modDeclaration.publicCurrentDevice & ",   Cell -> " & modDeclaration.publictxtname & "]"

        Call LoadData()

    End Sub
	' *******************************************************************************************
	
	
	' *******************************************************************************************
	' *******************************************************************************************
    Public Sub SetDefaultValues()

        txtSourceConstant.Text = ""
        optSourceTypeConstant.Checked = True

        cboRack.Text = ""
        cboSlot.Text = ""
        cboOutput.Text = ""
    End Sub
	' *******************************************************************************************
	
	
    Public Sub LoadData()
        Dim i As Short

        ' In an owner-draw mode the combo paints no items itself. cboSourceVariable_DrawItem must
        ' draw every entry.
        cboSourceVariable.DrawMode = DrawMode.OwnerDrawVariable

        ' Defaults are set first, so a cell with no saved or unknown source type opens as Constant
        ' with empty fields.
        SetDefaultValues()

        ' Clear the combo boxes
        cboSourceVariable.Items.Clear()
        cboRack.Items.Clear()
        cboSlot.Items.Clear()
        cboOutput.Items.Clear()

        ' *******************************************************************************************
        ' Load the Source Info (Variables)
        If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
            ' System variables follow the user variables in the same arrays, so one range covers
            ' both. Array variables are left out.
            For i = 1 To CShort(intCurrentNumberOfVars + intCurrentNumberOfSystemVars)
                ' Make this combobox only hold non-array variables
                If strVarType(i) <> "Array" Then
                    ' Load the combo box
                    cboSourceVariable.Items.Add(strVarName(i))
                End If
            Next i
        End If

        ' *******************************************************************************************

        ' *******************************************************************************************
        ' Load cboRack
        For i = 1 To CShort(intCurrentNumberOfRacks)
            ' Load the combo box
            cboRack.Items.Add(strIORackNumber(i))
        Next i

        ' *******************************************************************************************
        ' Load cboSlot
        For i = 1 To 8
            ' Load the combo box
            cboSlot.Items.Add(Str(i))
        Next i

        ' *******************************************************************************************
        ' Set up the Source Info
        ' Check for a constant source
        If strLogicCell_WriteToIO_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtSourceConstant.Text = strLogicCell_WriteToIO_Source(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optSourceTypeConstant.Checked = True
        End If

        ' Check for a device source
        If strLogicCell_WriteToIO_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optSourceTypeDevice.Checked = True
        End If

        ' Check for a variable source
        If strLogicCell_WriteToIO_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboSourceVariable.Text = strLogicCell_WriteToIO_Source(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optSourceTypeVariable.Checked = True
        End If

        ' *******************************************************************************************
        ' Set up the other controls
        ' Setup the Defaults
        cboRack.Text = strLogicCell_WriteToIO_Rack(intCurrentLogicIndex, intCurrentLogicCellIndex)
        cboSlot.Text = strLogicCell_WriteToIO_Slot(intCurrentLogicIndex, intCurrentLogicCellIndex)
        ' This call must come before the saved output is restored, because it always ends by
        ' blanking cboOutput.Text. It also shows an empty saved rack as "1" and an empty saved
        ' slot as "0".
        Call SetupValidOutputsForAssignment()
        cboOutput.Text = strLogicCell_WriteToIO_Output(intCurrentLogicIndex, intCurrentLogicCellIndex)
    End Sub
	' *******************************************************************************************
	
	
	' *******************************************************************************************
	' *******************************************************************************************
	Private Sub cboSourceVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboSourceVariable.DrawItem

        CommonComboBoxLogic(sender, e)

    End Sub
	' *******************************************************************************************
End Class
