''' <summary>
''' An editor form for one "write to PLC" logic cell, holding its state in shared arrays indexed by
''' intCurrentLogicIndex and intCurrentLogicCellIndex, which must be set before the form loads. Load
''' fills the device list and the PLC-tag list, then restores the cell's saved data type, value,
''' device and item address. Picking a tag copies that tag's PLC item address into the address box.
''' OK runs the checks and, only if all of them pass, writes the edits back into the arrays and
''' closes the form. Cancel closes the form without writing anything.
''' </summary>
Friend Class dlgWriteToPLCCell
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' tmpStr keeps only the message of the last check that failed, so a later failure overwrites
    ''' an earlier one.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        Dim passedTests As Boolean
        Dim passedVariableFound As Boolean
        Dim tmpStr As String
        Dim tmpVariableIndex As Short
        Dim g As Integer
        Dim foundVarIndex As Integer
        passedTests = True
        passedVariableFound = False
        If plcDataTypeVariable.Checked = False And plcDataTypeConstant.Checked = False Then
            tmpStr = "You must choose a data source Type of Constant or Variable"
            passedTests = False
        End If
        If plcDataTypeVariable.Checked Then
            ' An empty tag box skips this check here; in Variable mode the tag search below still
            ' fails it.
            If cboPWVars.Text <> "" Then
                tmpVariableIndex = GetVariableIndex(cboPWVars.Text)
                If tmpVariableIndex < 1 Then
                    tmpStr = "You must have a valid  Variable"
                    passedTests = False
                End If
            End If
        Else
            ' This only sets the message and does not fail the checks, so a later failing check
            ' decides what is shown.
            tmpStr = "You must have a valid  Variable"
        End If
        If cboPLCDevices.Text = "" Then
            tmpStr = "You must have a valid PLC Device"
            passedTests = False
        End If
        If txtItemAddress.Text = "" Then
            tmpStr = "You must have a valid Item Address"
            passedTests = False
        End If
        ' The found variable index is kept locally and written to the cell only once all checks
        ' pass. A constant with no tag picked keeps the stored index.
        foundVarIndex = 0

        ' The search covers user and system variables, 1-based, and stops at the first "PLC Tag"
        ' with this name; with 10 user and 3 system variables, g runs from 1 to 13.
        For g = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
            If strVarType(g) = "PLC Tag" Then
                If strVarName(g) = cboPWVars.Text Then
                    foundVarIndex = g
                    passedVariableFound = True
                    Exit For
                End If
            End If
        Next

        ' A missing PLC tag fails the checks only in Variable mode.
        If plcDataTypeVariable.Checked And passedVariableFound = False Then
            tmpStr = "You must specify a valid  Variable"
            passedTests = False
        End If
        If passedTests Then
            ' In Constant mode a tag name left in the box that matches a tag still updates the
            ' stored index.
            If passedVariableFound Then strLogicCell_WriteToPLC_VarIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = CStr(foundVarIndex)
            If plcDataTypeConstant.Checked Then
                strLogicCell_WriteToPLC_Data_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_WriteToPLC_Data(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtConstantValue.Text
                ' The radio visibility is changed just before the form closes.
                plcDataTypeVariable.Visible = True
                plcDataTypeConstant.Visible = False
            Else
                strLogicCell_WriteToPLC_Data_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_WriteToPLC_Data(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboPWVars.Text
                plcDataTypeVariable.Visible = False
                plcDataTypeConstant.Visible = True
            End If
            strLogicCell_WriteToPLC_DeviceName(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboPLCDevices.Text
            strLogicCell_WriteToPLC_ItemAddress(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtItemAddress.Text
            Me.Close()
        Else
            ' No data is written, and the form stays open for correction.
            MsgBox(tmpStr)
        End If


    End Sub
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

		Me.Close()

	End Sub

	Private Sub dlgWriteToPLCCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' The title is built from public globals describing the current chart, device and cell.
        Me.Text = "Write to PLC Cell Editor - [Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"

        Call LoadData()


    End Sub
    ''' <summary>
    ''' The lists are cleared first, so calling this again rebuilds them without duplicates.
    ''' </summary>
    Public Sub LoadData()
        Dim i As Integer
        Dim Devices As Integer
        Dim ItemNames As Integer


        cboPLCDevices.Items.Clear()

        cboPWVars.Items.Clear()
        txtConstantValue.Text = ""


        If intCurrentNumberOf_PLC_Devices > 0 Then
            Devices = intCurrentNumberOf_PLC_Devices
            For i = 1 To Devices
                cboPLCDevices.Items.Add(strPLC_Device(i))
            Next
        End If

        ' Only user variables are offered here, although OK also searches the system variables.
        ItemNames = intCurrentNumberOfVars
        For i = 1 To ItemNames
            If strVarType(i) = "PLC Tag" Then
                cboPWVars.Items.Add(strVarName(i))
            End If
        Next


        ' A saved type that is neither "Constant" nor "Variable" leaves both radios unchecked, so
        ' OK asks for a choice.
        If strLogicCell_WriteToPLC_Data_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtConstantValue.Text = strLogicCell_WriteToPLC_Data(intCurrentLogicIndex, intCurrentLogicCellIndex)
            plcDataTypeConstant.Checked = True
        End If
        If strLogicCell_WriteToPLC_Data_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboPWVars.Text = strLogicCell_WriteToPLC_Data(intCurrentLogicIndex, intCurrentLogicCellIndex)
            plcDataTypeVariable.Checked = True
        End If
        ' Setting Text restores the saved device even when it is not among the listed devices.
        cboPLCDevices.Text = strLogicCell_WriteToPLC_DeviceName(intCurrentLogicIndex, intCurrentLogicCellIndex)
        txtItemAddress.Text = strLogicCell_WriteToPLC_ItemAddress(intCurrentLogicIndex, intCurrentLogicCellIndex)
    End Sub


    Private Sub cboPLCDevices_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPLCDevices.SelectedIndexChanged
        Dim ItemNames As Integer
        Dim i As Integer

        cboPWVars.Items.Clear()
        ' Every device rebuilds the same list of all PLC tags, because the list is not filtered by
        ' device; clearing the device box leaves the tag list empty.
        If cboPLCDevices.Text <> "" Then
            ItemNames = intCurrentNumberOfVars
            For i = 1 To ItemNames
                If strVarType(i) = "PLC Tag" Then
                    cboPWVars.Items.Add(strVarName(i))
                End If
            Next
        End If

    End Sub

    Private Sub cboPWVars_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboPWVars.SelectedIndexChanged
        Dim ItemNames As Integer
        Dim i As Integer

        If cboPWVars.Text <> "" Then
            ItemNames = intCurrentNumberOfVars
            ' There is no early exit, so if names repeat, the address comes from the last match;
            ' the type of the variable is not checked.
            For i = 1 To ItemNames
                If strVarName(i) = cboPWVars.Text Then
                    txtItemAddress.Text = strVarPLCItemAddress(i)
                End If
            Next
        End If

    End Sub

End Class
