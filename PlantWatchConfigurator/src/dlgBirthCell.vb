' Lets the user edit the settings of one birth logic cell: part number, part producer, serial
' number source, array start and length, lot quantity and status variable. Every value is read
' from and written back to shared two-dimensional arrays indexed by intCurrentLogicIndex and
' intCurrentLogicCellIndex. On load the form fills its combo boxes from the shared variable, part
' number and entity lists and then restores the stored choices. OK runs CheckForValidNewDataEntry
' and copies the controls back into the arrays only when it returns "DataOK"; Cancel closes
' without writing anything.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
''' <summary>
''' Each source setting is saved as a pair: a _Type string ("Constant", "Variable", "Device" or
''' "Array") and a value string. LoadData and cmdOk_Click must agree on these exact type spellings,
''' or a stored setting will not be restored.
''' </summary>
Friend Class dlgBirthCell
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes the dialog without touching the shared logic cell arrays, so any edits made on the
    ''' form are discarded.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        Me.Visible = False
        Me.Close()

    End Sub

    ''' <summary>
    ''' Validates the form and then writes each option group back into the current cell's arrays. On
    ''' failure the message box shows the error and the dialog stays open with the user's entries
    ''' intact.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click

        Dim strErrMsg As String
        Dim blnOK As Boolean

        ' The validator returns either the literal "DataOK" or a single error text, so this string
        ' comparison is the only success test.
        strErrMsg = CheckForValidNewDataEntry()
        If strErrMsg = "DataOK" Then
            blnOK = True
        Else
            blnOK = False
        End If

        If blnOK = True Then
            ' Each pair of radio buttons is tested separately rather than with Else. If neither is
            ' checked, the stored type and value for that setting are left as they were, although
            ' validation normally rejects that case first.
            If optPartNumberConstant.Checked = True Then
                strLogicCell_Birth_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_Birth_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboPartNumberConstant.Text

            End If
            If optPartNumberVariable.Checked = True Then
                strLogicCell_Birth_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_Birth_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboPartNumberVariable.Text

            End If

            If optPartProducerConstant.Checked = True Then
                strLogicCell_Birth_PartProducer_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_Birth_PartProducer(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboPartProducerConstant.Text

            End If
            If optPartProducerVariable.Checked = True Then
                strLogicCell_Birth_PartProducer_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_Birth_PartProducer(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboPartProducerVariable.Text

            End If

            ' A Device serial number has no variable behind it, so its stored value is set to the
            ' empty string.
            If optSerialNumberDevice.Checked = True Then
                strLogicCell_Birth_PartSerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
                strLogicCell_Birth_PartSerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""

            End If
            If optSerialNumberVariable.Checked = True Then
                strLogicCell_Birth_PartSerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_Birth_PartSerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSerialNumberVariable.Text

            End If
            ' This If/Else covers only the Array option. When the source is Device or Variable,
            ' the Else branch blanks all four array start and length fields before the blocks
            ' below run.
            If optSerialNumberArray.Checked = True Then
                strLogicCell_Birth_PartSerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Array"
                ' The Array case stores the same combo as the Variable case. The difference lies
                ' in which variables the combo lists, since optSerialNumberArray_Leave and
                ' LoadData fill it with Array-type variables only.
                strLogicCell_Birth_PartSerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSerialNumberVariable.Text

            Else

                strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
                strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
                strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
                strLogicCell_Birth_PartSerialNumber_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""

            End If

            ' These blocks run even when the serial number is not an array, and they overwrite the
            ' blanks set just above. For example, with Device chosen, validation has already
            ' checked optArrayStartConstant and put "1" in txtArrayStartConstant, so the cell is
            ' saved with start type "Constant" and start value "1", and likewise for the length.
            If optArrayStartConstant.Checked = True Then
                strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtArrayStartConstant.Text()

            End If
            If optArrayStartVariable.Checked = True Then
                strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboArrayStartVariable.Text()

            End If

            If optArrayLengthConstant.Checked = True Then
                strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_Birth_PartSerialNumber_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtArrayLengthConstant.Text()

            End If
            If optArrayLengthVariable.Checked = True Then
                strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_Birth_PartSerialNumber_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboArrayLengthVariable.Text()

            End If

            If optLotQuantityConstant.Checked = True Then
                strLogicCell_Birth_LotQuantity_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_Birth_LotQuantity(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtLotQuantityConstant.Text

            End If
            If optLotQuantityVariable.Checked = True Then
                strLogicCell_Birth_LotQuantity_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_Birth_LotQuantity(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboLotQuantityVariable.Text

            End If

            ' The status variable has no type selector and is always stored from its combo text.
            strLogicCell_Birth_StatusVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboStatusVariable.Text
            ' Close is reached only after every array has been written, so a half-saved cell
            ' cannot come from this path.
            Me.Close()

        Else
            MsgBox(strErrMsg)
        End If

    End Sub


    ''' <summary>
    ''' Rebuilds the serial number variable list when focus leaves the Array radio button. It lists
    ''' only Array-type variables while Array is checked, and every other variable otherwise.
    ''' Because it runs on Leave, the list reflects the Array option as it stood when focus moved
    ''' away, not each change of the option.
    ''' </summary>
    Private Sub optSerialNumberArray_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSerialNumberArray.Leave

        Dim i As Short

        ' The old items are cleared first so that switching between array and non-array mode never
        ' mixes the two kinds of variables.
        cboSerialNumberVariable.Items.Clear()

        ' This guard counts both user and system variables, matching the loop below.
        If (intCurrentNumberOfVars + intCurrentNumberOfSystemVars) > 0 Then

            ' Variables are indexed from 1 up to the combined count of user and system variables,
            ' in the shared strVarName and strVarType arrays.
            For i = 1 To (intCurrentNumberOfVars + intCurrentNumberOfSystemVars)

                If optSerialNumberArray.Checked = False Then
                    If strVarType(i) <> "Array" Then
                        cboSerialNumberVariable.Items.Add(strVarName(i))
                    End If
                End If

                If optSerialNumberArray.Checked = True Then
                    If strVarType(i) = "Array" Then
                        cboSerialNumberVariable.Items.Add(strVarName(i))
                    End If

                End If

            Next i

        End If


    End Sub

    ''' <summary>
    ''' Resets every control and then refills it from the shared lists and the current cell's stored
    ''' settings. It is called from the Load handler. Defaults are applied before the stored values
    ''' so that any setting whose stored type matches none of the expected strings falls back to the
    ''' default option.
    ''' </summary>
    Public Sub LoadData()

        Dim i As Short

        cboPartNumberVariable.Items.Clear()
        cboPartNumberConstant.Items.Clear()
        cboPartProducerVariable.Items.Clear()
        cboPartProducerConstant.Items.Clear()
        cboSerialNumberVariable.Items.Clear()
        cboLotQuantityVariable.Items.Clear()
        txtArrayStartConstant.Text = ""
        cboArrayStartVariable.Items.Clear()
        cboArrayLengthVariable.Items.Clear()
        txtArrayLengthConstant.Text = ""
        cboStatusVariable.Items.Clear()
        ' Owner-draw mode makes each of these combos raise DrawItem, and the handlers at the end
        ' of the class pass that event to CommonComboBoxLogic.
        cboPartNumberVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboPartProducerVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboSerialNumberVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboArrayStartVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboArrayLengthVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboStatusVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboLotQuantityVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable

        ' SetDefaultValues sets Constant or Device as the starting choice for the part number,
        ' producer, serial number and lot quantity groups. It does not touch the array start or
        ' length options, so those keep whatever state the designer gave them unless a stored type
        ' is restored below.
        SetDefaultValues()

        ' Restores the array start and length settings when the stored serial source is Array. The
        ' same stored values are checked again after the lists are filled, from the serial number
        ' blocks onward.
        If strLogicCell_Birth_PartSerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Array" Then

            cboSerialNumberVariable.Text = strLogicCell_Birth_PartSerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)

            If strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
                txtArrayStartConstant.Text = strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)
                optArrayStartConstant.Checked = True

            End If

            If strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
                cboArrayStartVariable.Text = strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)
                optArrayStartVariable.Checked = True

            End If

            If strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
                txtArrayLengthConstant.Text = strLogicCell_Birth_PartSerialNumber_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex)
                optArrayLengthConstant.Checked = True

            End If

            If strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
                cboArrayLengthVariable.Text = strLogicCell_Birth_PartSerialNumber_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex)
                optArrayLengthVariable.Checked = True

            End If

            optSerialNumberDevice.Checked = False
            optSerialNumberVariable.Checked = False
            optSerialNumberArray.Checked = True

        End If

        If (intCurrentNumberOfVars + intCurrentNumberOfSystemVars) > 0 Then

            ' A single pass over all variables fills every variable combo. Non-array variables go
            ' to the part number, producer, status, array start and array length lists.
            For i = 1 To (intCurrentNumberOfVars + intCurrentNumberOfSystemVars)

                If strVarType(i) <> "Array" Then
                    cboPartNumberVariable.Items.Add(strVarName(i))
                    cboPartProducerVariable.Items.Add(strVarName(i))
                    cboStatusVariable.Items.Add(strVarName(i))
                    cboArrayStartVariable.Items.Add(strVarName(i))
                    cboArrayLengthVariable.Items.Add(strVarName(i))

                End If

                ' The serial number and lot quantity lists follow the stored serial type. For a
                ' stored Array cell they list only Array-type variables, and for any other cell
                ' only non-array variables, matching what optSerialNumberArray_Leave later
                ' produces for the serial list.
                If strLogicCell_Birth_PartSerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) <> "Array" Then
                    If strVarType(i) <> "Array" Then
                        cboSerialNumberVariable.Items.Add(strVarName(i))
                        cboLotQuantityVariable.Items.Add(strVarName(i))
                    End If
                End If

                If strLogicCell_Birth_PartSerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Array" Then

                    If strVarType(i) = "Array" Then
                        cboSerialNumberVariable.Items.Add(strVarName(i))
                        cboLotQuantityVariable.Items.Add(strVarName(i))
                    End If

                End If


            Next i

        End If

        ' Part number constants come from the shared part number name list, indexed from 1. With a
        ' count of zero the list stays empty.
        If intCurrentNumberOfPartnumbers > 0 Then

            For i = 1 To (intCurrentNumberOfPartnumbers)
                cboPartNumberConstant.Items.Add(strPartnumberName(i))
            Next i

        End If

        ' Setting Text restores the stored part number even when it is not among the listed items.
        ' Both radio buttons are set explicitly so that the group ends up in a known state.
        If strLogicCell_Birth_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then

            cboPartNumberConstant.Text = strLogicCell_Birth_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optPartNumberConstant.Checked = True
            optPartNumberVariable.Checked = False
        End If

        If strLogicCell_Birth_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then

            cboPartNumberVariable.Text = strLogicCell_Birth_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optPartNumberConstant.Checked = False
            optPartNumberVariable.Checked = True
        End If

        ' Producer constants are drawn from the shared entity name list, indexed from 1 to
        ' intCurrentNumberOfEntitys.
        If intCurrentNumberOfEntitys > 0 Then

            For i = 1 To (intCurrentNumberOfEntitys)
                cboPartProducerConstant.Items.Add(strEntityName(i))
            Next i

        End If


        If strLogicCell_Birth_PartProducer_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            cboPartProducerConstant.Text = strLogicCell_Birth_PartProducer(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optPartProducerConstant.Checked = True
            optPartProducerVariable.Checked = False
        End If

        If strLogicCell_Birth_PartProducer_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboPartProducerVariable.Text = strLogicCell_Birth_PartProducer(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optPartProducerConstant.Checked = False
            optPartProducerVariable.Checked = True
        End If

        ' For a Device serial source only the radio buttons change, because no variable name is
        ' stored for that case.
        If strLogicCell_Birth_PartSerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optSerialNumberDevice.Checked = True
            optSerialNumberVariable.Checked = False
            optSerialNumberArray.Checked = False
        End If

        If strLogicCell_Birth_PartSerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboSerialNumberVariable.Text = strLogicCell_Birth_PartSerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optSerialNumberDevice.Checked = False
            optSerialNumberVariable.Checked = True
            optSerialNumberArray.Checked = False
        End If

        If strLogicCell_Birth_PartSerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Array" Then
            cboSerialNumberVariable.Text = strLogicCell_Birth_PartSerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optSerialNumberDevice.Checked = False
            optSerialNumberVariable.Checked = False
            optSerialNumberArray.Checked = True
        End If

        ' The array start and length settings are restored whatever the serial source is. That is
        ' why a non-array cell saved by cmdOk_Click with Constant "1" comes back showing 1 in both
        ' text boxes.
        If strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtArrayStartConstant.Text = strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optArrayStartConstant.Checked = True
        End If

        If strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboArrayStartVariable.Text = strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optArrayStartVariable.Checked = True
        End If

        If strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtArrayLengthConstant.Text = strLogicCell_Birth_PartSerialNumber_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optArrayLengthConstant.Checked = True
        End If

        If strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboArrayLengthVariable.Text = strLogicCell_Birth_PartSerialNumber_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optArrayLengthVariable.Checked = True
        End If

        ' Lot quantity is restored the same way as part number and producer. A constant is kept as
        ' free text in a text box rather than picked from a list.
        If strLogicCell_Birth_LotQuantity_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtLotQuantityConstant.Text = strLogicCell_Birth_LotQuantity(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optLotQuantityConstant.Checked = True
            optLotQuantityVariable.Checked = False
        End If

        If strLogicCell_Birth_LotQuantity_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboLotQuantityVariable.Text = strLogicCell_Birth_LotQuantity(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optLotQuantityConstant.Checked = False
            optLotQuantityVariable.Checked = True
        End If

        ' The status variable is restored unconditionally, so a new cell shows whatever its stored
        ' string holds.
        cboStatusVariable.Text = strLogicCell_Birth_StatusVariable(intCurrentLogicIndex, intCurrentLogicCellIndex)

    End Sub

    ''' <summary>
    ''' Puts the part number, producer, serial number and lot quantity groups on their first option
    ''' with empty entries. LoadData overrides these with any stored settings that follow.
    ''' </summary>
    Public Sub SetDefaultValues()

        cboPartNumberConstant.Text = ""
        optPartNumberConstant.Checked = True
        cboPartProducerConstant.Text = ""
        optPartProducerConstant.Checked = True
        optSerialNumberDevice.Checked = True
        txtLotQuantityConstant.Text = ""
        optLotQuantityConstant.Checked = True

    End Sub

    ''' <summary>
    ''' Each check below may overwrite ErrMessage, so when several fields are wrong only the message
    ''' from the last failing check is returned. For example, a blank part number constant together
    ''' with a missing status variable reports only the status variable error.
    ''' </summary>
    Public Function CheckForValidNewDataEntry() As String

        '*****************************************************************************************************
        'This  function checks for errors in the data the user entered into the screen
        '*****************************************************************************************************

        Dim ErrMessage As String
        Dim intVarIndex As Short

        ' The function result is set to "DataOK" at the start and replaced by ErrMessage only at
        ' the end, so an early exit would report success.
        CheckForValidNewDataEntry = "DataOK"

        ErrMessage = "DataOK"

        If optPartNumberConstant.Checked = False And optPartNumberVariable.Checked = False Then
            ErrMessage = "You must choose a Part Number Source Type of Constant or Variable"
        End If

        If optPartNumberConstant.Checked = True Then
            If cboPartNumberConstant.Text = "" Then
                ErrMessage = "You must have a valid Part Number Constant"
            End If

        End If

        If optPartNumberVariable.Checked = True Then
            ' A variable reference is accepted only when GetVariableIndex returns 1 or more. The
            ' combo text must resolve to a known variable; it need not have been chosen from the
            ' list.
            intVarIndex = GetVariableIndex(cboPartNumberVariable.Text)
            If intVarIndex < 1 Then
                ErrMessage = "You must have a valid Part Number Variable"
            End If

        End If

        If optPartProducerConstant.Checked = False And optPartProducerVariable.Checked = False Then
            ErrMessage = "You must choose a Part Producer Source Type of Constant or Variable"
        End If

        If optPartProducerConstant.Checked = True Then
            If cboPartProducerConstant.Text = "" Then
                ErrMessage = "You must have a valid Part Producer Constant"
            End If

        End If

        If optPartProducerVariable.Checked = True Then
            intVarIndex = GetVariableIndex(cboPartProducerVariable.Text)
            If intVarIndex < 1 Then
                ErrMessage = "You must have a valid Part Producer Variable"
            End If

        End If

        If optSerialNumberDevice.Checked = False And optSerialNumberVariable.Checked = False And optSerialNumberArray.Checked = False Then
            ErrMessage = "You must choose a optSerialNumber Source Type of Device or Variable"
        End If

        ' Variable and Array serial sources both need the combo text to resolve to a known
        ' variable. Whether that variable is of Array type is not checked here.
        If optSerialNumberVariable.Checked = True Or optSerialNumberArray.Checked = True Then

            intVarIndex = GetVariableIndex(cboSerialNumberVariable.Text)
            If intVarIndex < 1 Then
                ErrMessage = "You must have a valid Part Serial Number Variable"
            End If

        End If

        If optSerialNumberArray.Checked = True Then

            If optArrayStartConstant.Checked = False And optArrayStartVariable.Checked = False Then
                ErrMessage = "You must select a Array Variable - Start Index Type"
            End If

            If optArrayStartConstant.Checked = True Then
                ' IsNumeric accepts any text Visual Basic can convert to a number, so values such
                ' as "2.5" or "-1" pass. Blank text fails.
                If IsNumeric(txtArrayStartConstant.Text) = True Then

                Else
                    ErrMessage = "You must enter a numeric entry for Array Variable - Start Index Type constant value"
                End If

            End If

            If optArrayStartVariable.Checked = True Then

                intVarIndex = GetVariableIndex(cboArrayStartVariable.Text)
                If intVarIndex < 1 Then
                    ErrMessage = "You must enter a numeric entry for Array Variable - Start Index Type variable"

                End If

            End If

            If optArrayLengthConstant.Checked = False And optArrayLengthVariable.Checked = False Then
                ErrMessage = "You must select a Array Variable - Length Type"
            End If

            If optArrayLengthConstant.Checked = True Then
                If IsNumeric(txtArrayLengthConstant.Text) = True Then

                Else
                    ErrMessage = "You must enter a numeric entry for Array Variable - Length Type constant value"
                End If

            End If

            If optArrayLengthVariable.Checked = True Then

                intVarIndex = GetVariableIndex(cboArrayLengthVariable.Text)
                If intVarIndex < 1 Then
                    ErrMessage = "You must enter a numeric entry for Array Variable - Length Type variable"
                End If

            End If

        Else

            ' Besides validating, this branch changes the form: for a non-array serial source it
            ' resets the start and length groups to Constant with the value 1. cmdOk_Click then
            ' saves those values. The integer 1 is assigned to Text through the implicit
            ' conversion that Option Strict Off allows.
            optArrayStartConstant.Checked = True
            optArrayStartVariable.Checked = False
            txtArrayStartConstant.Text = 1
            cboArrayStartVariable.Text = ""
            optArrayLengthConstant.Checked = True
            optArrayLengthVariable.Checked = False
            txtArrayLengthConstant.Text = 1
            cboArrayLengthVariable.Text = ""

        End If

        If optLotQuantityConstant.Checked = False And optLotQuantityVariable.Checked = False Then
            ErrMessage = "You must choose a Lot Quantity Source Type of Constant or Variable"
        End If


        If optLotQuantityConstant.Checked = True Then
            ' Unlike the array constants, the lot quantity constant is only checked for being
            ' non-empty, so any non-blank text is accepted.
            If txtLotQuantityConstant.Text = "" Then
                ErrMessage = "You must have a valid Lot Quantity Constant"
            End If

        End If

        If optLotQuantityVariable.Checked = True Then
            intVarIndex = GetVariableIndex(cboLotQuantityVariable.Text)
            If intVarIndex < 1 Then
                ErrMessage = "You must have a valid Lot Quantity Variable"
            End If

        End If

        ' The status variable is checked on every call, whatever options are selected.
        intVarIndex = GetVariableIndex(cboStatusVariable.Text)

        If intVarIndex < 1 Then
            ErrMessage = "You must have a valid Status Variable"
        End If

        CheckForValidNewDataEntry = ErrMessage

    End Function

    ''' <summary>
    ''' Shows the current logic chart, device and cell names in the title bar from shared values,
    ''' then loads the form so the controls are filled before the dialog is shown.
    ''' </summary>
    Private Sub dlgBirthCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Me.Text = "Birth Cell Editor - [Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"

        LoadData()

    End Sub

    ''' <summary>
    ''' All the DrawItem handlers below pass their event to the shared CommonComboBoxLogic routine.
    ''' DrawItem is raised only for owner-drawn combos; LoadData sets that mode on the seven
    ''' variable combos but not on the two constant combos.
    ''' </summary>
    Private Sub cboArrayLengthVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboArrayLengthVariable.DrawItem

        Call CommonComboBoxLogic(sender, e)

    End Sub
    Private Sub cboPartNumberVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboPartNumberVariable.DrawItem

        Call CommonComboBoxLogic(sender, e)

    End Sub

    Private Sub cboArrayStartVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboArrayStartVariable.DrawItem

        Call CommonComboBoxLogic(sender, e)

    End Sub

    Private Sub cboPartNumberConstant_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboPartNumberConstant.DrawItem

        Call CommonComboBoxLogic(sender, e)

    End Sub

    Private Sub cboPartProducerConstant_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboPartProducerConstant.DrawItem

        Call CommonComboBoxLogic(sender, e)

    End Sub

    Private Sub cboPartProducerVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboPartProducerVariable.DrawItem

        Call CommonComboBoxLogic(sender, e)

    End Sub

    Private Sub cboSerialNumberVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboSerialNumberVariable.DrawItem

        Call CommonComboBoxLogic(sender, e)

    End Sub

    Private Sub cboStatusVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboStatusVariable.DrawItem

        Call CommonComboBoxLogic(sender, e)

    End Sub
    Private Sub cboLotQuantityVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboLotQuantityVariable.DrawItem

        Call CommonComboBoxLogic(sender, e)

    End Sub
End Class
