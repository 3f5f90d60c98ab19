Option Strict Off
Option Explicit On

''' <summary>
''' Editor for one lot-management logic cell. It reads and writes the LotManagement_* entry at
''' intCurrentLogicIndex and intCurrentLogicCellIndex. The source types offered per field are the
''' ones the runtime reads for that field.
''' </summary>
Friend Class dlgLotManagementCell
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closing here writes nothing, so the LotManagement arrays keep their previous values.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        ' Each failing check overwrites StrError, so the user sees only the last failure found.
        ' Example: an empty action and a bad status variable report only the status message.
        Dim StrError As String = ""
        Dim OK_To_Save As Boolean = True

        ' The four source fields are checked only when their Variable option is chosen. Constant
        ' text is free, except for the lot quantity.
        If optPartNumberTypeVariable.Checked = True AndAlso GetVariableIndex(cboPartNumberVariable.Text) < 1 Then
            StrError = "You must enter a valid Variable Name for the Part Number"
            OK_To_Save = False
        End If
        If optPartProducerTypeVariable.Checked = True AndAlso GetVariableIndex(cboPartProducerVariable.Text) < 1 Then
            StrError = "You must enter a valid Variable Name for the Part Producer"
            OK_To_Save = False
        End If
        If optPartSerialNumberTypeVariable.Checked = True AndAlso GetVariableIndex(cboPartSerialNumberVariable.Text) < 1 Then
            StrError = "You must enter a valid Variable Name for the Serial Number"
            OK_To_Save = False
        End If
        If optLotQuantityTypeVariable.Checked = True AndAlso GetVariableIndex(cboLotQuantityVariable.Text) < 1 Then
            StrError = "You must enter a valid Variable Name for the Lot Quantity"
            OK_To_Save = False
        End If
        ' The runtime converts a constant quantity with CInt.
        If optLotQuantityTypeConstant.Checked = True AndAlso Not IsNumeric(txtLotQuantityConstant.Text) Then
            StrError = "The Lot Quantity must be numeric"
            OK_To_Save = False
        End If
        ' Only an empty action is rejected, and the action text is saved as it stands.
        If cboAction.Text = "" Then
            StrError = "You must choose an Action"
            OK_To_Save = False
        End If
        ' The result and status variables are always required, whatever the other options are.
        If GetVariableIndex(cboResultVariable.Text) < 1 Then
            StrError = "You must enter a valid Variable Name for the Result Variable"
            OK_To_Save = False
        End If
        If GetVariableIndex(cboStatusVariable.Text) < 1 Then
            StrError = "You must enter a valid Variable Name for the Status Variable"
            OK_To_Save = False
        End If

        ' All twelve entries are written together or not at all.
        If OK_To_Save = True Then
            strLogicCell_LotManagement_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = SourceType(optPartNumberTypeConstant, optPartNumberTypeVariable)
            strLogicCell_LotManagement_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = SourceValue(optPartNumberTypeConstant, txtPartNumberConstant, optPartNumberTypeVariable, cboPartNumberVariable)
            strLogicCell_LotManagement_PartProducer_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = SourceType(optPartProducerTypeConstant, optPartProducerTypeVariable)
            strLogicCell_LotManagement_PartProducer(intCurrentLogicIndex, intCurrentLogicCellIndex) = SourceValue(optPartProducerTypeConstant, txtPartProducerConstant, optPartProducerTypeVariable, cboPartProducerVariable)
            ' The serial number has no Constant option, so Nothing takes the place of the constant
            ' option and text box. The type is then decided by the Variable option alone.
            strLogicCell_LotManagement_PartSerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = SourceType(Nothing, optPartSerialNumberTypeVariable)
            strLogicCell_LotManagement_PartSerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = SourceValue(Nothing, Nothing, optPartSerialNumberTypeVariable, cboPartSerialNumberVariable)
            strLogicCell_LotManagement_LotQuantity_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = SourceType(optLotQuantityTypeConstant, optLotQuantityTypeVariable)
            strLogicCell_LotManagement_LotQuantity(intCurrentLogicIndex, intCurrentLogicCellIndex) = SourceValue(optLotQuantityTypeConstant, txtLotQuantityConstant, optLotQuantityTypeVariable, cboLotQuantityVariable)
            strLogicCell_LotManagement_Action(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboAction.Text
            ' AutoBirth is stored as "Yes" or "No", and LoadData checks the box only for "Yes".
            strLogicCell_LotManagement_AutoBirth(intCurrentLogicIndex, intCurrentLogicCellIndex) = IIf(chkAutoBirth.Checked, "Yes", "No")
            strLogicCell_LotManagement_ResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboResultVariable.Text
            strLogicCell_LotManagement_StatusVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboStatusVariable.Text
            Me.Close()
        Else
            MsgBox(StrError)
        End If
    End Sub

    Private Sub dlgLotManagementCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Text = "Lot Management Cell Editor - [Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"
        LoadData()
    End Sub

    Public Sub LoadData()
        Dim i As Integer
        ' c and k are short copies of the current chart and cell indexes, used for every array
        ' access below.
        Dim c As Integer = intCurrentLogicIndex
        Dim k As Integer = intCurrentLogicCellIndex
        ' These six combos are filled in the same way and all share the DrawItem handler at the
        ' end.
        Dim lists() As ComboBox = {cboPartNumberVariable, cboPartProducerVariable, cboPartSerialNumberVariable, cboLotQuantityVariable, cboResultVariable, cboStatusVariable}

        cboAction.Items.Clear()
        cboAction.Items.AddRange(New Object() {"SetLotQuantityToValue", "IncrementLotQuantityValue", "DecrementLotQuantityValue", "GetLotQuantityValue"})
        ' Each combo is cleared before it is filled, so loading again adds no duplicates. It then
        ' gets every non-Array variable, with the user variables first and the system variables
        ' after them.
        For Each cbo As ComboBox In lists
            cbo.DrawMode = DrawMode.OwnerDrawVariable
            cbo.Items.Clear()
            ' With no variables at all, the combos stay empty.
            If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
                For i = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
                    If strVarType(i) <> "Array" Then cbo.Items.Add(strVarName(i))
                Next i
            End If
        Next

        ' The controls passed decide what each field can show. Part number gets constant, variable
        ' and device. Part producer and lot quantity get Nothing for device. Serial number gets
        ' Nothing for both constant controls.
        ShowSource(strLogicCell_LotManagement_PartNumber_Type(c, k), strLogicCell_LotManagement_PartNumber(c, k), optPartNumberTypeConstant, txtPartNumberConstant, optPartNumberTypeVariable, cboPartNumberVariable, optPartNumberTypeDevice)
        ShowSource(strLogicCell_LotManagement_PartProducer_Type(c, k), strLogicCell_LotManagement_PartProducer(c, k), optPartProducerTypeConstant, txtPartProducerConstant, optPartProducerTypeVariable, cboPartProducerVariable, Nothing)
        ShowSource(strLogicCell_LotManagement_PartSerialNumber_Type(c, k), strLogicCell_LotManagement_PartSerialNumber(c, k), Nothing, Nothing, optPartSerialNumberTypeVariable, cboPartSerialNumberVariable, optPartSerialNumberTypeDevice)
        ShowSource(strLogicCell_LotManagement_LotQuantity_Type(c, k), strLogicCell_LotManagement_LotQuantity(c, k), optLotQuantityTypeConstant, txtLotQuantityConstant, optLotQuantityTypeVariable, cboLotQuantityVariable, Nothing)
        ' Appending "" makes an unset action an empty string. IndexOf then returns -1, which
        ' leaves no action selected.
        cboAction.SelectedIndex = cboAction.Items.IndexOf(strLogicCell_LotManagement_Action(c, k) & "")
        ' Empty or any value other than "Yes" leaves AutoBirth unchecked.
        chkAutoBirth.Checked = (strLogicCell_LotManagement_AutoBirth(c, k) = "Yes")
        ' The result and status names are set as text, so a name that is missing from the list
        ' still shows and fails the check on OK.
        cboResultVariable.Text = strLogicCell_LotManagement_ResultVariable(c, k)
        cboStatusVariable.Text = strLogicCell_LotManagement_StatusVariable(c, k)
    End Sub

    Private Sub cboVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboPartNumberVariable.DrawItem, cboPartProducerVariable.DrawItem, cboPartSerialNumberVariable.DrawItem, cboLotQuantityVariable.DrawItem, cboResultVariable.DrawItem, cboStatusVariable.DrawItem
        ' Index -1 means there is no item to draw, so it is skipped before CommonComboBoxLogic is
        ' called.
        If e.Index >= 0 Then CommonComboBoxLogic(sender, e)
    End Sub
End Class
