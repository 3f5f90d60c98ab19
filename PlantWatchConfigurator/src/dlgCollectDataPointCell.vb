''' <summary>
''' Edits one collect-data-point logic cell. The cell is picked by intCurrentLogicIndex and
''' intCurrentLogicCellIndex, and the code reads and writes the shared two-dimensional
''' strLogicCell_CollectDataPoint_* string arrays at that pair of indices. On Load, the title is
''' built and LoadData runs: it clears the controls, applies SetDefaultValues, fills the combo boxes
''' from the part-number and variable tables, and sets option buttons from the stored type strings.
''' OK runs CheckForValidNewDataEntry, and the selections are written back as type/value string
''' pairs only when the result is exactly "DataOK"; otherwise the message is shown and the dialog
''' stays open. The variable combo boxes are owner-drawn, and every DrawItem handler passes its
''' event to CommonComboBoxLogic.
''' </summary>
Friend Class dlgCollectDataPointCell

    ''' <summary>
    ''' Rebuilds the item list of cboPartNumberConstant from the part-number attribute tables,
    ''' according to the name source type stored for the current cell. It is rerun from the combo
    ''' box's own SelectedIndexChanged and Leave events, so the list follows the current text of
    ''' that combo box.
    ''' </summary>
    Private Sub SetupAttributeNames()
        Dim intloop As Short

        ' Constant case: only attribute names whose part association equals the combo box's
        ' current text are listed. For example, if attribute 2 is associated with "P1" and the
        ' text is "P1", attribute 2's name is added, and blnFound is set if that name equals the
        ' stored name.
        If strLogicCell_CollectDataPoint_Name_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            cboPartNumberConstant.Items.Clear()
            optNameDevice.Checked = True
            optNameVariable.Checked = False
            Dim blnFound As Boolean = False
            ' A count of zero skips the loop, so the list stays empty and blnFound stays False,
            ' which clears the text below.
            If intCurrentNumberOfPartnumberAttributes > 0 Then
                For intloop = 1 To intCurrentNumberOfPartnumberAttributes

                    If cboPartNumberConstant.Text = strPartnumberAttributePartAssociation(intloop) Then
                        cboPartNumberConstant.Items.Add(strPartnumberAttributeName(intloop))

                        If strPartnumberAttributeName(intloop) = strLogicCell_CollectDataPoint_Name(intCurrentLogicIndex, intCurrentLogicCellIndex) Then
                            blnFound = True
                        End If
                    End If

                Next intloop
            End If
            ' The stored name is shown only when it belongs to the filtered list, so a name tied
            ' to a different part is not left displayed.
            If blnFound = True Then
                cboPartNumberConstant.Text = strLogicCell_CollectDataPoint_Name(intCurrentLogicIndex, intCurrentLogicCellIndex)
            Else
                cboPartNumberConstant.Text = ""
            End If
        End If

        ' Variable case: every attribute name is listed without filtering, the stored name goes
        ' into cboNameVariable, and the variable option is selected.
        If strLogicCell_CollectDataPoint_Name_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboPartNumberConstant.Items.Clear()
            If intCurrentNumberOfPartnumberAttributes > 0 Then
                For intloop = 1 To intCurrentNumberOfPartnumberAttributes

                    cboPartNumberConstant.Items.Add(strPartnumberAttributeName(intloop))
                Next intloop
            End If
            cboNameVariable.Text = strLogicCell_CollectDataPoint_Name(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optNameDevice.Checked = False
            optNameVariable.Checked = True
        End If

        ' Any other stored type is handled the same way as "Variable", including a type string
        ' that has never been set.
        If strLogicCell_CollectDataPoint_Name_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) <> "Variable" And strLogicCell_CollectDataPoint_Name_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) <> "Constant" Then
            cboPartNumberConstant.Items.Clear()
            If intCurrentNumberOfPartnumberAttributes > 0 Then
                For intloop = 1 To intCurrentNumberOfPartnumberAttributes

                    cboPartNumberConstant.Items.Add(strPartnumberAttributeName(intloop))
                Next intloop
            End If
            cboNameVariable.Text = strLogicCell_CollectDataPoint_Name(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optNameDevice.Checked = False
            optNameVariable.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Changing the selection re-filters the attribute names against the new text.
    ''' </summary>
    Private Sub cboPartNumberConstant_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPartNumberConstant.SelectedIndexChanged

        SetupAttributeNames()

    End Sub

    ''' <summary>
    ''' Leaving the control also re-filters, which covers text typed by hand that raises no
    ''' selection change.
    ''' </summary>
    Private Sub cboPartNumberConstant_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPartNumberConstant.Leave

        SetupAttributeNames()

    End Sub

    ''' <summary>
    ''' Closes without touching the shared arrays, because nothing is written to them before OK
    ''' passes validation.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Checks the option groups and variable names. The result starts as "DataOK", and each failing
    ''' check overwrites it, so the message returned comes from the last failing check in this
    ''' order, not the first. For example, with no value source chosen and an unknown status
    ''' variable, the status-variable message is returned.
    ''' </summary>
    Private Function CheckForValidNewDataEntry() As String

        CheckForValidNewDataEntry = "DataOK"

        If Me.optValueVariable.Checked = False And Me.optValueDevice.Checked = False Then

            CheckForValidNewDataEntry = "You must choose a Value to Collect Source Type of Device or Variable"

        End If

        ' The value variable is checked only when the variable option is chosen; the device option
        ' needs no further input.
        If Me.optValueVariable.Checked = True Then

            ' GetVariableIndex results below 1 are treated as a name that does not match a defined
            ' variable.
            Dim IntIndex As Short = GetVariableIndex(Me.cboValueVariable.Text)
            If IntIndex < 1 Then

                CheckForValidNewDataEntry = "You must have a valid Value To Collect Variable"

            End If

        End If

        ' The name source must be either the device option or the variable option.
        If Me.optNameDevice.Checked = False And Me.optNameVariable.Checked = False Then

            CheckForValidNewDataEntry = "You must choose a Name of Data Point Source Type of Constant or Variable"

        End If

        If Me.optPartNumberConstant.Checked = True And Me.cboPartNumberConstant.Text = "" Then

            CheckForValidNewDataEntry = "You must have a valid Name of Data Point Constant"

        End If

        ' A name taken from a variable must resolve through GetVariableIndex, just as the value
        ' variable must.
        If Me.optNameVariable.Checked = True Then

            Dim IntIndex As Short = GetVariableIndex(Me.cboNameVariable.Text)
            If IntIndex < 1 Then

                CheckForValidNewDataEntry = "You must have a valid Name of Data Point Variable"

            End If

        End If

        ' The part number source must be either constant or variable.
        If Me.optPartNumberConstant.Checked = False And Me.optPartNumberVariable.Checked = False Then

            CheckForValidNewDataEntry = "You must choose a Part Number Source Type of Constant or Variable"

        End If

        If Me.optPartNumberConstant.Checked = True And Me.cboPartNumberConstant.Text = "" Then

            CheckForValidNewDataEntry = "You must have a valid Part Number Constant"

        End If

        ' A part number taken from a variable must resolve to an index of 1 or more.
        If Me.optPartNumberVariable.Checked = True Then

            Dim IntIndex As Short = GetVariableIndex(Me.cboPartNumberVariable.Text)
            If IntIndex < 1 Then

                CheckForValidNewDataEntry = "You must have a valid Part Number Variable"

            End If

        End If

        If Me.optSerialNumberDevice.Checked = False And Me.optSerialNumberVariable.Checked = False And Me.optValueArrayVariable.Checked = False Then

            CheckForValidNewDataEntry = "You must choose a Part Serial Number Source Type of Device or Variable Or Array"

        End If

        ' A serial number taken from a variable must resolve through GetVariableIndex.
        If Me.optSerialNumberVariable.Checked = True Then

            Dim IntIndex As Short = GetVariableIndex(Me.cboSerialNumberVariable.Text)
            If IntIndex < 1 Then

                CheckForValidNewDataEntry = "You must have a valid Part Serial Number Variable"

            End If

        End If

        ' The status variable is always required and is checked whatever the other groups hold, so
        ' this message wins whenever it applies.
        Dim intStatusVariableIndex As Short = GetVariableIndex(Me.cboStatusVariable.Text)
        If intStatusVariableIndex < 1 Then

            CheckForValidNewDataEntry = "You must have a valid Status Variable"

        End If
    End Function


    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        Dim blnVerified As Boolean
        ' The exact string "DataOK" is the only success result; any other string is shown to the
        ' user unchanged.
        Dim strVerificationMessage As String = CheckForValidNewDataEntry()
        If strVerificationMessage = "DataOK" Then
            blnVerified = True
        Else
            blnVerified = False
        End If

        ' Each group below writes a type string and a value string. A group whose options are all
        ' unchecked leaves the values already stored for the cell as they were.
        If blnVerified Then

            ' The device source has no variable name, so an empty string is stored as its value.
            If Me.optValueDevice.Checked = True Then
                strLogicCell_CollectDataPoint_Value_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
                strLogicCell_CollectDataPoint_Value(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
            End If

            If Me.optValueVariable.Checked = True Then
                strLogicCell_CollectDataPoint_Value_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_CollectDataPoint_Value(intCurrentLogicIndex, intCurrentLogicCellIndex) = Me.cboValueVariable.Text
            End If

            ' The array source stores the array variable's name plus a start index and a length.
            ' Each of these is a constant typed into a text box or a variable name from a combo
            ' box, and only the checked sub-option overwrites the stored pair.
            If Me.optValueArrayVariable.Checked = True Then
                strLogicCell_CollectDataPoint_Value_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Array"
                strLogicCell_CollectDataPoint_Value(intCurrentLogicIndex, intCurrentLogicCellIndex) = Me.cboValueVariable.Text
                If Me.optValueArrayStartConstant.Checked Then
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtValueArrayStartConstant.Text
                End If
                If Me.optValueArrayStartVariable.Checked Then
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboValueArrayStartVariable.Text
                End If
                If Me.optValueArrayLengthConstant.Checked Then
                    strLogicCell_CollectDataPoint_Value_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                    strLogicCell_CollectDataPoint_Value_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtValueArrayLengthConstant.Text
                End If
                If Me.optValueArrayLengthVariable.Checked Then
                    strLogicCell_CollectDataPoint_Value_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                    strLogicCell_CollectDataPoint_Value_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboValueArrayLengthVariable.Text
                End If
            Else
                ' Non-array value sources reset start and length to constant "1". For example,
                ' changing a cell from array to Variable replaces a stored start of "5" with "1",
                ' so LoadData later shows "1" in the constant text boxes.
                strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_CollectDataPoint_Value_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = "1"
                strLogicCell_CollectDataPoint_Value_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_CollectDataPoint_Value_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex) = "1"
            End If


            ' The name device option is stored as type "Constant", taking its text from
            ' cboPartNumberConstant. SetupAttributeNames reads "Constant" back as optNameDevice
            ' being checked.
            If Me.optNameDevice.Checked = True Then
                strLogicCell_CollectDataPoint_Name_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_CollectDataPoint_Name(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboPartNumberConstant.Text
            End If

            If Me.optNameVariable.Checked = True Then
                strLogicCell_CollectDataPoint_Name_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_CollectDataPoint_Name(intCurrentLogicIndex, intCurrentLogicCellIndex) = Me.cboNameVariable.Text
            End If

            ' Array name source: as with the value, the start and length pairs are overwritten
            ' only by their checked sub-options.
            If Me.optNameArrayVariable.Checked = True Then
                strLogicCell_CollectDataPoint_Name_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Array"
                strLogicCell_CollectDataPoint_Name(intCurrentLogicIndex, intCurrentLogicCellIndex) = Me.cboNameVariable.Text
                If Me.optNameArrayStartConstant.Checked Then
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtNameArrayStartConstant.Text
                End If
                If Me.optNameArrayStartVariable.Checked Then
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboNameArrayStartVariable.Text
                End If
                If Me.optNameArrayLengthConstant.Checked Then
                    strLogicCell_CollectDataPoint_Name_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                    strLogicCell_CollectDataPoint_Name_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtNameArrayLengthConstant.Text
                End If
                If Me.optNameArrayLengthVariable.Checked Then
                    strLogicCell_CollectDataPoint_Name_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                    strLogicCell_CollectDataPoint_Name_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboNameArrayLengthVariable.Text
                End If
            Else
                ' Non-array name sources reset the name array start and length to constant "1" in
                ' the same way as for the value.
                strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_CollectDataPoint_Name_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = "1"
                strLogicCell_CollectDataPoint_Name_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_CollectDataPoint_Name_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex) = "1"
            End If

            ' The part number is stored as the constant's text or as the variable's name, tagged
            ' "Constant" or "Variable".
            If Me.optPartNumberConstant.Checked = True Then
                strLogicCell_CollectDataPoint_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_CollectDataPoint_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = Me.cboPartNumberConstant.Text
            End If

            If Me.optPartNumberVariable.Checked = True Then
                strLogicCell_CollectDataPoint_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_CollectDataPoint_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = Me.cboPartNumberVariable.Text
            End If

            ' The device serial-number source stores an empty value, like the device value source.
            If Me.optSerialNumberDevice.Checked = True Then
                strLogicCell_CollectDataPoint_PartSerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
                strLogicCell_CollectDataPoint_PartSerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
            End If

            If Me.optSerialNumberVariable.Checked = True Then
                strLogicCell_CollectDataPoint_PartSerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_CollectDataPoint_PartSerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = Me.cboSerialNumberVariable.Text
            End If

            ' Stored without a condition because validation has already required a resolvable
            ' status variable.
            strLogicCell_CollectDataPoint_StatusVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = Me.cboStatusVariable.Text

            Me.Close()
        Else
            ' Nothing has been written at this point, so the user can correct the input and press
            ' OK again.
            MsgBox(strVerificationMessage)
            Exit Sub
        End If

    End Sub


    ''' <summary>
    ''' Fills the dialog from the stored cell. The order matters: lists are cleared, defaults are
    ''' applied, then stored types override the defaults where they match a tested string, and the
    ''' variable lists are built before the name source is restored.
    ''' </summary>
    Sub LoadData()
        Dim intloop As Integer
        Me.cboPartNumberConstant.Items.Clear()
        Me.cboPartNumberVariable.Items.Clear()
        Me.cboSerialNumberVariable.Items.Clear()
        ' Defaults are applied before any stored type is read, so a group whose stored type
        ' matches none of the tested strings keeps its default option.
        SetDefaultValues()
        Me.cboValueVariable.Items.Clear()
        Me.txtValueArrayStartConstant.Text = ""
        Me.cboValueArrayStartVariable.Items.Clear()
        Me.txtValueArrayLengthConstant.Text = ""
        Me.cboValueArrayLengthVariable.Items.Clear()
        Me.cboNameVariable.Items.Clear()
        Me.txtValueArrayStartConstant.Text = ""
        Me.cboValueArrayStartVariable.Items.Clear()
        Me.txtValueArrayLengthConstant.Text = ""
        Me.cboValueArrayLengthVariable.Items.Clear()
        Me.cboStatusVariable.Items.Clear()
        ' OwnerDrawVariable makes these combo boxes raise DrawItem, which the handlers at the end
        ' of the class route to CommonComboBoxLogic.
        Me.cboPartNumberVariable.DrawMode = DrawMode.OwnerDrawVariable
        Me.cboSerialNumberVariable.DrawMode = DrawMode.OwnerDrawVariable
        Me.cboValueVariable.DrawMode = DrawMode.OwnerDrawVariable
        Me.cboValueArrayStartVariable.DrawMode = DrawMode.OwnerDrawVariable
        Me.cboValueArrayLengthVariable.DrawMode = DrawMode.OwnerDrawVariable
        Me.cboNameVariable.DrawMode = DrawMode.OwnerDrawVariable
        Me.cboNameArrayStartVariable.DrawMode = DrawMode.OwnerDrawVariable
        Me.cboNameArrayLengthVariable.DrawMode = DrawMode.OwnerDrawVariable
        Me.cboStatusVariable.DrawMode = DrawMode.OwnerDrawVariable
        Me.cboPartNumberConstant.Items.Clear()
        ' Part numbers are read from the 1-based strPartnumberName table; a count of zero leaves
        ' the list empty.
        If intCurrentNumberOfPartnumbers > 0 Then
            For intloop = 1 To intCurrentNumberOfPartnumbers
                Me.cboPartNumberConstant.Items.Add(strPartnumberName(intloop))
            Next intloop
        End If
        ' The stored part number is restored to the constant or the variable control, according to
        ' its type string.
        If strLogicCell_CollectDataPoint_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            Me.cboPartNumberConstant.Text = strLogicCell_CollectDataPoint_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
            Me.optPartNumberConstant.Checked = True
            Me.optPartNumberVariable.Checked = False
        End If
        If strLogicCell_CollectDataPoint_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            Me.cboPartNumberVariable.Text = strLogicCell_CollectDataPoint_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
            Me.optPartNumberConstant.Checked = False
            Me.optPartNumberVariable.Checked = True
        End If
        Me.cboSerialNumberVariable.Text = strLogicCell_CollectDataPoint_PartSerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
        ' The serial number option is chosen from the stored type string "Device" or "Variable".
        If strLogicCell_CollectDataPoint_PartSerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            Me.optSerialNumberDevice.Checked = True
            Me.optSerialNumberVariable.Checked = False
        End If
        If strLogicCell_CollectDataPoint_PartSerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            Me.cboValueVariable.Text = strLogicCell_CollectDataPoint_PartSerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)

            Me.optSerialNumberDevice.Checked = False
            Me.optSerialNumberVariable.Checked = True
        End If
        ' The value source option is chosen from the stored type, and all three value options are
        ' set explicitly so only one stays checked.
        If strLogicCell_CollectDataPoint_Value_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            Me.optValueDevice.Checked = True
            Me.optValueVariable.Checked = False
            Me.optValueArrayVariable.Checked = False
        End If
        If strLogicCell_CollectDataPoint_Value_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            Me.cboValueVariable.Text = strLogicCell_CollectDataPoint_Value(intCurrentLogicIndex, intCurrentLogicCellIndex)

            Me.optValueDevice.Checked = False
            Me.optValueVariable.Checked = True
            Me.optValueArrayVariable.Checked = False
        End If
        ' Array start and length are restored whatever the value type. Non-array cells saved
        ' through OK hold constant "1" here.
        If strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            Me.txtValueArrayStartConstant.Text = strLogicCell_CollectDataPoint_Value_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)
            Me.optValueArrayStartConstant.Checked = True
        End If
        If strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            Me.cboValueArrayStartVariable.Text = strLogicCell_CollectDataPoint_Value_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)
            Me.optValueArrayStartVariable.Checked = True
        End If
        If strLogicCell_CollectDataPoint_Value_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            Me.txtValueArrayLengthConstant.Text = strLogicCell_CollectDataPoint_Value_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex)
            Me.optValueArrayLengthConstant.Checked = True
        End If
        If strLogicCell_CollectDataPoint_Value_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            Me.cboValueArrayLengthVariable.Text = strLogicCell_CollectDataPoint_Value_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex)
            Me.optValueArrayLengthVariable.Checked = True
        End If
        Me.optSerialNumberDevice.Checked = False
        Me.optSerialNumberVariable.Checked = False
        Me.optValueArrayVariable.Checked = True
        ' Variables are read from indices 1 up to the user count plus the system count in
        ' strVarType and strVarName. For example, 3 user and 2 system variables give a loop from 1
        ' to 5, and a total of zero skips the loop.
        If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
            For intloop = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
                ' Only non-array variables are offered for value, name, part number, status and
                ' array start/length.
                If strVarType(intloop) <> "Array" Then
                    Me.cboValueVariable.Items.Add(strVarName(intloop))
                    Me.cboNameVariable.Items.Add(strVarName(intloop))
                    Me.cboPartNumberVariable.Items.Add(strVarName(intloop))
                    Me.cboStatusVariable.Items.Add(strVarName(intloop))
                    Me.cboValueArrayStartVariable.Items.Add(strVarName(intloop))
                    Me.cboValueArrayLengthVariable.Items.Add(strVarName(intloop))
                End If
                ' The serial-number list depends on the stored value type: a cell whose value is
                ' an array lists only array variables, and any other cell lists only non-array
                ' variables.
                If strLogicCell_CollectDataPoint_Value_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) <> "Array" Then
                    If strVarType(intloop) <> "Array" Then
                        Me.cboSerialNumberVariable.Items.Add(strVarName(intloop))
                    End If
                End If
                If strLogicCell_CollectDataPoint_Value_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Array" Then
                    If strVarType(intloop) = "Array" Then
                        Me.cboSerialNumberVariable.Items.Add(strVarName(intloop))
                    End If
                End If
            Next intloop
        End If
        ' The name source is restored after the lists are filled, and its three options are set
        ' explicitly.
        If strLogicCell_CollectDataPoint_Name_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            Me.optNameDevice.Checked = True
            Me.optNameVariable.Checked = False
            Me.optNameArrayVariable.Checked = False
        End If
        If strLogicCell_CollectDataPoint_Name_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            Me.cboNameVariable.Text = strLogicCell_CollectDataPoint_Name(intCurrentLogicIndex, intCurrentLogicCellIndex)
            Me.optNameDevice.Checked = False
            Me.optNameVariable.Checked = True
            Me.optNameArrayVariable.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' The title shows the current logic chart, device and cell names from the public fields, and
    ''' then the stored cell is loaded into the controls.
    ''' </summary>
    Private Sub dlgCollectDataPointCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Text = "Collect Data Point Cell Editor - [Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"
        LoadData()
    End Sub

    ''' <summary>
    ''' Baseline choices: device for value, name and serial number, and constant with empty text for
    ''' part number.
    ''' </summary>
    Sub SetDefaultValues()
        Me.optValueDevice.Checked = True
        Me.optNameDevice.Checked = True
        Me.cboPartNumberConstant.Text = ""
        Me.optPartNumberConstant.Checked = True
        Me.cboPartNumberConstant.Text = ""
        Me.optSerialNumberDevice.Checked = True
    End Sub

    ''' <summary>
    ''' Every handler from here to the end passes its DrawItem event to CommonComboBoxLogic, which
    ''' is required because LoadData makes these combo boxes owner-drawn.
    ''' </summary>
    Private Sub cboValueArrayLengthVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboValueArrayLengthVariable.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboValueArrayStartVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboValueArrayStartVariable.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboNameVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
        CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboPartNumberVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboPartNumberVariable.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboSerialNumberVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboSerialNumberVariable.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboStatusVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboStatusVariable.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboValueVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboValueVariable.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboNameArrayLengthVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboNameArrayLengthVariable.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboNameArrayStartVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboNameArrayStartVariable.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    ''' <summary>
    ''' This is the handler wired to cboNameVariable.DrawItem through its Handles clause.
    ''' </summary>
    Private Sub cboNameVariable_DrawItem1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboNameVariable.DrawItem
        CommonComboBoxLogic(sender, e)

    End Sub
End Class
