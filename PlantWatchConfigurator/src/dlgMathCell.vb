''' <summary>
''' Edits one math cell at (intCurrentLogicIndex, intCurrentLogicCellIndex) in the shared
''' strLogicCell_Math_ arrays. Both indexes must be set before the form loads. The form reads the
''' cell on Load and writes it only from cmdOK_Click.
''' </summary>
Friend Class dlgMathCell
    Inherits System.Windows.Forms.Form
    Private Sub cboOperator_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboOperator.SelectedIndexChanged
        Dim OutputVariableIndex As Short

        Dim Source2IsNeeded As Boolean
        Source2IsNeeded = LogicDataCheck_Math_SeeIfSource2IsNeeded(cboOperator.Text)

        If Source2IsNeeded = True Then
            Frame2.Visible = True
        Else
            ' With Frame2 hidden, checking the constant option keeps the source 2 type check in
            ' CheckForValidNewDataEntry passing. cmdOK_Click then stores source 2 as "Constant"
            ' with whatever txtSource2Constant still holds.
            optSource2TypeConstant.Checked = True
            Frame2.Visible = False
        End If
        ' If "IncrementAsNumber" or "DecrementAsNumber" is selected
        ' only allow constant selection
        ' if the constant selection is allowed, then the Frame1 will be invisible
        If cboOperator.Text = "IncrementAsNumber" Or cboOperator.Text = "DecrementAsNumber" Then
            ' With Frame1 hidden, cmdOK_Click stores source 1 as "Constant" with the text left in
            ' txtSourceConstant, which the user can no longer see or edit.
            optSourceTypeConstant.Checked = True
            Frame1.Visible = False
        Else
            Frame1.Visible = True
        End If

        'Fill out the output variable list based on the current operator selected to be appropriate
        If cboOperator.Text = "SetArrayVariableToValue" Then
            'display array related variables for SetArrayVariableToValue operator
            optArrayIndexConstant.Visible = True
            optArrayIndexVariable.Visible = True
            txtArrayIndexConstant.Visible = True
            cboArrayIndexVariable.Visible = True
            lblArrayIndexType.Visible = True

            ' Array operators may only write to array variables, so the output list is rebuilt
            ' with array names only. The variable tables are scanned from index 1; with 5 user and
            ' 3 system variables, entries 1 through 8 are read.
            cboOutputVariable.Items.Clear()
            If intCurrentNumberOfVars > 0 Then
                For OutputVariableIndex = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
                    If strVarType(OutputVariableIndex) = "Array" Then
                        cboOutputVariable.Items.Add(strVarName(OutputVariableIndex))
                    End If
                Next OutputVariableIndex
            End If
            ' This block runs after the LogicDataCheck_Math_SeeIfSource2IsNeeded result is
            ' applied, so array operators end with Frame2 hidden whatever that returned.
            optSource2TypeConstant.Checked = True
            Frame2.Visible = False
        Else 'remove references to array variables if "SetArrayVariableToValue" is not selected
            optArrayIndexConstant.Visible = False
            optArrayIndexVariable.Visible = False
            txtArrayIndexConstant.Visible = False
            cboArrayIndexVariable.Visible = False
            lblArrayIndexType.Visible = False

            ' For ClearArrayVariable, this non-array list is replaced by the array list below. For
            ' the other non-array operators it is built again further down with the same result.
            cboOutputVariable.Items.Clear()
            If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
                For OutputVariableIndex = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
                    If strVarType(OutputVariableIndex) <> "Array" Then
                        cboOutputVariable.Items.Add(strVarName(OutputVariableIndex))
                    End If
                Next OutputVariableIndex
            End If
        End If

        'display clear related variables for ClearArrayVariable operator
        If cboOperator.Text = "ClearArrayVariable" Then
            lblClearStartIndex.Visible = True
            txtClearStartIndex.Visible = True
            lblClearLength.Visible = True
            txtClearLength.Visible = True

            ' This replaces the non-array list built above, so the order of the two blocks decides
            ' what ClearArrayVariable offers.
            cboOutputVariable.Items.Clear()
            If intCurrentNumberOfVars > 0 Then
                For OutputVariableIndex = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
                    If strVarType(OutputVariableIndex) = "Array" Then
                        cboOutputVariable.Items.Add(strVarName(OutputVariableIndex))
                    End If
                Next OutputVariableIndex
            End If
            optSource2TypeConstant.Checked = True
            Frame2.Visible = False
        Else 'remove references to array variables if "ClearArrayVariable" is not selected
            lblClearStartIndex.Visible = False
            txtClearStartIndex.Visible = False
            lblClearLength.Visible = False
            txtClearLength.Visible = False

            'keep the array variable list when "SetArrayVariableToValue" is selected
            If cboOperator.Text <> "SetArrayVariableToValue" Then
                cboOutputVariable.Items.Clear()
                If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
                    For OutputVariableIndex = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
                        If strVarType(OutputVariableIndex) <> "Array" Then
                            cboOutputVariable.Items.Add(strVarName(OutputVariableIndex))
                        End If
                    Next OutputVariableIndex
                End If
            End If
        End If

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' This closes without writing. Only cmdOK_Click changes the strLogicCell_Math_ arrays, so
        ' cancelling leaves the cell as it was loaded.
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        Dim strMessage As String
        Dim boolDataOK As Boolean
        Dim DataErrorMessage As String

        ' Only the exact text "DataOK" counts as valid. Any other return is shown to the user as
        ' the error message.
        DataErrorMessage = CheckForValidNewDataEntry()
        If DataErrorMessage = "DataOK" Then
            boolDataOK = True
        Else
            boolDataOK = False
        End If

        ' save cell data to strings
        If boolDataOK = True Then
            If optSourceTypeConstant.Checked = True Then
                strLogicCell_Math_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_Math_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtSourceConstant.Text
            End If

            If optSourceTypeDevice.Checked = True Then
                strLogicCell_Math_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
                ' A device source keeps no name, so the source string is cleared.
                strLogicCell_Math_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
            End If

            If optSourceTypeVariable.Checked = True Then
                strLogicCell_Math_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_Math_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSourceVariable.Text
            End If

            If optSource2TypeConstant.Checked = True Then
                strLogicCell_Math_Source2_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_Math_Source2(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtSource2Constant.Text
            End If

            If optSource2TypeDevice.Checked = True Then
                strLogicCell_Math_Source2_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
                strLogicCell_Math_Source2(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
            End If

            If optSource2TypeVariable.Checked = True Then
                strLogicCell_Math_Source2_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_Math_Source2(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSource2Variable.Text
            End If

            strLogicCell_Math_Operator(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboOperator.Text
            strLogicCell_Math_Variable(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboOutputVariable.Text

            If optArrayIndexConstant.Checked = True Then
                strLogicCell_Math_Variable_ArrayIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_Math_Variable_ArrayIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtArrayIndexConstant.Text
            End If

            If optArrayIndexVariable.Checked = True Then
                strLogicCell_Math_Variable_ArrayIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_Math_Variable_ArrayIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboArrayIndexVariable.Text
            End If

            ' The clear start and length are written for every operator, not only
            ' ClearArrayVariable, so a cell keeps whatever these boxes hold.
            strLogicCell_Math_ClearStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtClearStartIndex.Text
            strLogicCell_Math_ClearLength(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtClearLength.Text
            ' The dialog closes only after every field is written. On a failed check it stays open
            ' with its entries so the user can correct them.
            Me.Close()

        Else 'problems with data
            strMessage = DataErrorMessage
            MsgBox(strMessage)

        End If

    End Sub

    Private Sub dlgMathCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Text = "Math Cell Editor - [Logic Chart -> " + publicCurrentLogicName + ",  Device -> " _
            + publicCurrentDevice + ",   Cell -> " + publictxtname + "]"
        ' This runs on each Load, so the controls always start from the stored cell rather than
        ' from earlier edits.
        LoadData()
    End Sub

   ' process to set the default values for the screen
    Public Sub SetDefaultValues()
        txtSourceConstant.Text = ""
        optSourceTypeConstant.Checked = True

        txtSource2Constant.Text = ""
        optSource2TypeConstant.Checked = True

        ' LoadData replaces this with the stored operator once the operator list has been rebuilt.
        cboOperator.Text = "SetArrayVariableToValue"

        cboSourceVariable.Text = ""
        cboSource2Variable.Text = ""
        cboOutputVariable.Text = ""

        'set default values when the "ClearArrayVariable" operator is selected
        txtClearStartIndex.Text = 1
        ' The integer becomes the text "1". Within LoadData, both boxes are overwritten later by
        ' the stored clear values.
        txtClearLength.Text = 1
    End Sub

    ' draw item in the source var combo box
    Public Sub cboSourceVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) _
        Handles cboSourceVariable.DrawItem
        ' LoadData switches this box to owner drawing, so without this handler its items are not
        ' painted.
        CommonComboBoxLogic(sender, e)
    End Sub

    ' draw item in the source2 var combo box
    Public Sub cboSource2Variable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) _
        Handles cboSource2Variable.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    ' draw item in the output var combo box
    Public Sub cboOutputVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) _
        Handles cboOutputVariable.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    ' process to load the screen values from the current logic control cell
    Public Sub LoadData()
        Dim VarListIndex As Short

        ' set up the combobox to draw its own items with different colors
        Me.cboSourceVariable.DrawMode = DrawMode.OwnerDrawVariable
        ' Owner drawing makes these three boxes raise DrawItem, so their items appear only as
        ' painted by CommonComboBoxLogic in the DrawItem handlers.
        Me.cboSource2Variable.DrawMode = DrawMode.OwnerDrawVariable
        Me.cboOutputVariable.DrawMode = DrawMode.OwnerDrawVariable

        ' set default form values
        SetDefaultValues()

        ' fill the variable name combo boxes with the current list of variables (no arrays)
        cboSourceVariable.Items.Clear()
        cboSource2Variable.Items.Clear()
        cboOutputVariable.Items.Clear()
        ' This drops the designer's operator list, so the entries added below are the only ones
        ' offered. cmdOK_Click stores the chosen text verbatim, and this form compares several
        ' entries as literal strings. Each entry must match those comparisons character for
        ' character, spelling included.
        cboOperator.Items.Clear()

        If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
            For VarListIndex = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
                If strVarType(VarListIndex) <> "Array" Then
                    cboSourceVariable.Items.Add(strVarName(VarListIndex))
                    cboSource2Variable.Items.Add(strVarName(VarListIndex))
                    cboOutputVariable.Items.Add(strVarName(VarListIndex))
                End If
            Next VarListIndex
        End If

        cboOperator.Items.Add("SetVariableToValue")
        cboOperator.Items.Add("AddAsNumbers")
        cboOperator.Items.Add("AddStringToEnd")
        cboOperator.Items.Add("Add2StringsToEnd")
        cboOperator.Items.Add("AddStringToBegining")
        cboOperator.Items.Add("StringLength")
        cboOperator.Items.Add("SubtractFromVariableAsNumber")
        cboOperator.Items.Add("MutiplyAsNumber")
        cboOperator.Items.Add("DevideAsNumber")
        cboOperator.Items.Add("IncrementAsNumber")
        cboOperator.Items.Add("DecrementAsNumber")
        cboOperator.Items.Add("SetArrayVariableToValue")
        cboOperator.Items.Add("ClearArrayVariable")
        cboOperator.Items.Add("ConvertDecimalToASCII")
        cboOperator.Items.Add("ConvertASCIIToDecimal")
        cboOperator.Items.Add("ConvertToLowerCase")
        cboOperator.Items.Add("ConvertToUpperCase")
        cboOperator.Items.Add("TruncateTo2DecimalPlaces")


        ' set the screen values based on current logic control cell settings
        If strLogicCell_Math_Source_Type(intCurrentLogicIndex, _
        intCurrentLogicCellIndex) = "Constant" Then
            ' A stored source type other than "Constant", "Device" or "Variable" matches none of
            ' these blocks, so the Constant option and the empty text from SetDefaultValues
            ' remain.
            txtSourceConstant.Text = strLogicCell_Math_Source(intCurrentLogicIndex, _
                intCurrentLogicCellIndex)
            optSourceTypeConstant.Checked = True
            optSourceTypeDevice.Checked = False
            optSourceTypeVariable.Checked = False
            txtSourceConstant.Text = strLogicCell_Math_Source(intCurrentLogicIndex, _
                intCurrentLogicCellIndex)
        End If

        If strLogicCell_Math_Source_Type(intCurrentLogicIndex, _
        intCurrentLogicCellIndex) = "Device" Then
            optSourceTypeConstant.Checked = False
            optSourceTypeDevice.Checked = True
            optSourceTypeVariable.Checked = False
        End If

        If strLogicCell_Math_Source_Type(intCurrentLogicIndex, _
        intCurrentLogicCellIndex) = "Variable" Then
            cboSourceVariable.Text = strLogicCell_Math_Source(intCurrentLogicIndex, _
                intCurrentLogicCellIndex)
            optSourceTypeConstant.Checked = False
            optSourceTypeDevice.Checked = False
            optSourceTypeVariable.Checked = True
        End If

        If strLogicCell_Math_Source2_Type(intCurrentLogicIndex, _
        intCurrentLogicCellIndex) = "Constant" Then
            txtSource2Constant.Text = strLogicCell_Math_Source2(intCurrentLogicIndex, _
                intCurrentLogicCellIndex)
            optSource2TypeConstant.Checked = True
            optSource2TypeDevice.Checked = False
            optSource2TypeVariable.Checked = False
            txtSource2Constant.Text = strLogicCell_Math_Source2(intCurrentLogicIndex, _
                intCurrentLogicCellIndex)
        End If

        If strLogicCell_Math_Source2_Type(intCurrentLogicIndex, _
        intCurrentLogicCellIndex) = "Device" Then
            optSource2TypeConstant.Checked = False
            optSource2TypeDevice.Checked = True
            optSource2TypeVariable.Checked = False
        End If

        If strLogicCell_Math_Source2_Type(intCurrentLogicIndex, _
        intCurrentLogicCellIndex) = "Variable" Then
            cboSource2Variable.Text = strLogicCell_Math_Source2(intCurrentLogicIndex, _
                intCurrentLogicCellIndex)
            optSource2TypeConstant.Checked = False
            optSource2TypeDevice.Checked = False
            optSource2TypeVariable.Checked = True
        End If

        cboOperator.Text = strLogicCell_Math_Operator(intCurrentLogicIndex, _
            intCurrentLogicCellIndex)

        ' load values for Array Index Types (index can be either a constant or a variable)
        If strLogicCell_Math_Variable_ArrayIndex_Type(intCurrentLogicIndex, _
          intCurrentLogicCellIndex) = "Constant" Then
            ' When the stored index type is neither "Constant" nor "Variable", both options stay
            ' unchecked until the user picks one. cmdOK_Click then writes neither index field,
            ' leaving the stored values as they were.
            optArrayIndexConstant.Checked = True
            optArrayIndexVariable.Checked = False
            txtArrayIndexConstant.Text = strLogicCell_Math_Variable_ArrayIndex(intCurrentLogicIndex, _
                intCurrentLogicCellIndex)
            cboArrayIndexVariable.Text = ""
        End If

        If strLogicCell_Math_Variable_ArrayIndex_Type(intCurrentLogicIndex, _
          intCurrentLogicCellIndex) = "Variable" Then
            optArrayIndexConstant.Checked = False
            optArrayIndexVariable.Checked = True
            cboArrayIndexVariable.Text = strLogicCell_Math_Variable_ArrayIndex(intCurrentLogicIndex, _
                intCurrentLogicCellIndex)
            txtArrayIndexConstant.Text = ""
        End If

        ' operators that does not need source2 (either hide the Frame or set it as an constant type)
        If cboOperator.Text = "SetVariableToValue" _
        Or cboOperator.Text = "SetArrayVariableToValue" _
        Or cboOperator.Text = "ClearArrayVariable" _
        Or cboOperator.Text = "AddStringToEnd" _
        Or cboOperator.Text = "AddStringToBegining" _
        Or cboOperator.Text = "StringLength" _
        Or cboOperator.Text = "ConvertDecimalToASCII" _
        Or cboOperator.Text = "ConvertASCIIToDecimal" Then
            ' This operator list is kept apart from LogicDataCheck_Math_SeeIfSource2IsNeeded,
            ' which the operator change handler uses. The two must agree, or Frame2 differs
            ' between opening the dialog and reselecting the same operator.
            Frame2.Visible = False
            optSource2TypeConstant.Checked = True

        Else
            Frame2.Visible = True
        End If

        'Fill out the output variable list based on the current operator selected to be appropriate
        If cboOperator.Text = "SetArrayVariableToValue" Then
            'display array related variables for SetArrayVariableToValue operator
            optArrayIndexConstant.Visible = True
            optArrayIndexVariable.Visible = True
            txtArrayIndexConstant.Visible = True
            cboArrayIndexVariable.Visible = True
            lblArrayIndexType.Visible = True

            'output variable to be only array for this operator
            cboOutputVariable.Items.Clear()
            If intCurrentNumberOfVars > 0 Then
                For VarListIndex = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
                    If strVarType(VarListIndex) = "Array" Then
                        cboOutputVariable.Items.Add(strVarName(VarListIndex))
                    End If
                Next VarListIndex
            End If
        End If

        'display clear related variables for ClearArrayVariable operator
        If cboOperator.Text = "ClearArrayVariable" Then
            lblClearStartIndex.Visible = True
            txtClearStartIndex.Visible = True
            lblClearLength.Visible = True
            txtClearLength.Visible = True

            'output variable to be only array for this operator
            cboOutputVariable.Items.Clear()
            If intCurrentNumberOfVars > 0 Then
                For VarListIndex = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
                    If strVarType(VarListIndex) = "Array" Then
                        cboOutputVariable.Items.Add(strVarName(VarListIndex))
                    End If
                Next VarListIndex
            End If
        End If

        cboOutputVariable.Text = strLogicCell_Math_Variable(intCurrentLogicIndex, _
                intCurrentLogicCellIndex)

        ' load values for ClearArrayVariable operator
        txtClearStartIndex.Text = strLogicCell_Math_ClearStartIndex(intCurrentLogicIndex, _
            intCurrentLogicCellIndex)
        txtClearLength.Text = strLogicCell_Math_ClearLength(intCurrentLogicIndex, _
            intCurrentLogicCellIndex)

        ' make a warning if non-printable characters are used
        If strLogicControlCharsEnabled(intCurrentLogicIndex) = "True" Then
            ' Only the stored text "True" shows the warning; any other value hides it.
            lblNonPrintableASCIIEnabled.Visible = True
        Else
            lblNonPrintableASCIIEnabled.Visible = False
        End If
    End Sub

    ' function to verify if the data is valid
    Public Function CheckForValidNewDataEntry() As String
        Dim NewDataEntryOK As String
        ' Every failing check below overwrites this value. The message returned is therefore the
        ' last failing check, not the first, and callers must compare against the exact text
        ' "DataOK".
        NewDataEntryOK = "DataOK"

        Dim VarIndex As Short
        Dim ItemIsValid As Boolean

        ' check to make sure that a source type has been selected
        If optSourceTypeConstant.Checked = False And optSourceTypeDevice.Checked = False And optSourceTypeVariable.Checked = False Then
            NewDataEntryOK = "You must choose a source type"
        End If

        ' check to make sure that a source2 type has been selected
        If optSource2TypeConstant.Checked = False And optSource2TypeDevice.Checked = False And optSource2TypeVariable.Checked = False Then
            NewDataEntryOK = "You must choose a source 2 type"
        End If

        ' check to make sure that the variable entered is a valid variable
        If optSourceTypeVariable.Checked = True Then
            ' A returned index below 1 is taken as an unknown name.
            VarIndex = GetVariableIndex(cboSourceVariable.Text)
            If VarIndex < 1 Then
                NewDataEntryOK = "You must enter a valid Variable Name for Source 1"
            End If
        End If ' end of check for valid source variable

        ' check to make sure that the variable entered is a valid variable
        If optSource2TypeVariable.Checked = True Then
            VarIndex = GetVariableIndex(cboSource2Variable.Text)
            If VarIndex < 1 Then
                NewDataEntryOK = "You must enter a valid Variable Name for Source 2"
            End If
        End If ' end of check for valid source2 variable

        ' check to make sure that the output variable entered is a valid variable
        VarIndex = GetVariableIndex(cboOutputVariable.Text)
        If VarIndex < 1 Then
            NewDataEntryOK = "You must enter a valid Variable Name for Output Variable"
        End If ' end of check for valid output variable

        Dim ClearStartIndexNumeric As Short
        Dim ClearLengthNumeric As Short

        ' check operator values
        ItemIsValid = LogicDataCheck_Math_Operator(cboOperator.Text)
        ' cboOperator keeps the default drop-down style and accepts typed text, so an operator
        ' that is not in the list can reach this check.
        If ItemIsValid = False Then
            NewDataEntryOK = "You must choose a valid Operator"
        End If

        'setup logic to check data when the "ClearArrayVariable" operator is selected during check variables
        ItemIsValid = False
        If cboOperator.Text = "ClearArrayVariable" Then

            'get a safe int representation of the start index
            If IsNumeric(txtClearStartIndex.Text) Then
                ' IsNumeric also accepts text such as "2.5" or "40000". CShort rounds 2.5 to 2 (to
                ' even) and throws an OverflowException outside -32768 to 32767, which is reported
                ' as a message. The start plus length sum below is taken as an Integer.
                Try
                    ClearStartIndexNumeric = CShort(txtClearStartIndex.Text)
                Catch ex As OverflowException
                    NewDataEntryOK = "The value for Clear Start index must be between -32768 and 32767"
                End Try
            Else
                ' A non-numeric field leaves its Short at 0, and the range check below still runs
                ' with that 0. For example, start "abc" with length 10 gives 0 + 10 - 1 = 9, so
                ' against an array of length 5 the range message replaces this one.
                NewDataEntryOK = "You must enter a numeric value for Clear Start index"
            End If

            'get a safe int representation of the length
            If IsNumeric(txtClearLength.Text) Then
                Try
                    ClearLengthNumeric = CShort(txtClearLength.Text)
                Catch ex As OverflowException
                    NewDataEntryOK = "The value for Clear Length must be between -32768 and 32767"
                End Try
            Else
                NewDataEntryOK = "You must enter a numeric value for Clear Length"
            End If

            ' check to make sure that the output variable to be cleared is an array type
            VarIndex = GetVariableIndex(cboOutputVariable.Text)

            'check to make sure that the index for cleared array whill not go outside the variable array length
            If CInt(ClearStartIndexNumeric) + ClearLengthNumeric - 1 > strVarArrayLength(VarIndex) Then
                ' Worked example: start 3 and length 4 clear indexes 3 through 6 (3 + 4 - 1). An
                ' array of length 5 is rejected and one of length 6 passes.
                NewDataEntryOK = "The values for Clear Start and Length result in an index beyond the length of the Variable, " + strVarArrayLength(VarIndex)
            End If
        End If

        'return the string to reflect the status of the data submitted from the user
        CheckForValidNewDataEntry = NewDataEntryOK
    End Function
End Class
