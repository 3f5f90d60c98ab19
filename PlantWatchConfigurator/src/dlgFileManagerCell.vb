' Provides the editor dialog for one file-manager logic cell. It reads the cell's settings from
' shared arrays indexed by intCurrentLogicIndex and intCurrentLogicCellIndex, shows them, and on
' OK validates the inputs and writes them back to the same arrays. The Load handler sets the
' caption and calls LoadData. LoadData calls SetDefaultValues, fills the combo boxes from the
' shared variable tables, and then overlays the stored cell values. Each of the six path parts
' (source and destination prefix, main part and suffix) is stored as a type string of "Constant",
' "Variable" or "Device" plus a value, and the type decides whether the text box or the combo box
' supplies the value. Cancel closes without writing, so nothing reaches the arrays unless every
' check in the OK handler passes.
Option Strict Off
Option Explicit On
''' <summary>
''' The form declares no fields of its own. The cell indices and storage arrays it reads and writes
''' are referenced from shared scope, so the caller must set intCurrentLogicIndex and
''' intCurrentLogicCellIndex before the form loads.
''' </summary>
Friend Class dlgFileManagerCell
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Closes without touching the storage arrays, so any edits made in the controls are dropped;
	''' the next open reloads from the stored values.
	''' </summary>
	Private Sub cmdCancell_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancell.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Validates every input in a fixed order, then either writes all fields for the current cell
	''' and closes, or shows one message and leaves the form open. Return_Renamed is a pass flag
	''' that any failing check clears. Checks never stop early, so later checks still run after a
	''' failure.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        Dim Return_Renamed As Boolean
        Dim strErrorMessage As String
        Dim intVarIndex As Short

        ' Each failing check below overwrites strErrorMessage, so only the last failure in this
        ' order is shown. Example: if no Source type is chosen and the Status Variable is empty,
        ' both checks fail, and the box reports only the Status Variable message.
        Return_Renamed = True
        strErrorMessage = ""

        ' Prefix and suffix parts offer only Constant or Variable. The main source and destination
        ' parts also offer Device, hence the three-way tests for those two.
        If optSourcePrefixTypeVariable.Checked = False Then
            If optSourcePrefixTypeConstant.Checked = False Then
                strErrorMessage = "You must choose a type for the Source Prefix"
                Return_Renamed = False
            End If
        End If
        If optSourceTypeVariable.Checked = False Then
            If optSourceTypeConstant.Checked = False Then
                If optSourceTypeDevice.Checked = False Then
                    strErrorMessage = "You must choose a type for the Source"
                    Return_Renamed = False
                End If
            End If
        End If
        ' The suffix check mirrors the prefix check: only Constant and Variable count as a choice.
        If optSourceSuffixTypeVariable.Checked = False Then
            If optSourceSuffixTypeConstant.Checked = False Then
                    strErrorMessage = "You must choose a type for the Source Suffix"
                    Return_Renamed = False
            End If
        End If

        If optDestPrefixTypeVariable.Checked = False Then
            If optDestPrefixTypeConstant.Checked = False Then
                strErrorMessage = "You must choose a type for the Dest Prefix"
                Return_Renamed = False
            End If
        End If
        If optDestTypeVariable.Checked = False Then
            If optDestTypeConstant.Checked = False Then
                If optDestTypeDevice.Checked = False Then
                    strErrorMessage = "You must choose a type for the Dest"
                    Return_Renamed = False
                End If
            End If
        End If
        If optDestSuffixTypeVariable.Checked = False Then
            If optDestSuffixTypeConstant.Checked = False Then
                    strErrorMessage = "You must choose a type for the Dest Suffix"
                    Return_Renamed = False
            End If
        End If


        ' A Variable-typed part must name a known variable, and a GetVariableIndex result below 1
        ' is treated as not found. intVarIndex is only scratch here and its value is not kept.
        If optSourcePrefixTypeVariable.Checked = True Then
            intVarIndex = GetVariableIndex(cboSourcePrefix.Text)
            If intVarIndex < 1 Then
                strErrorMessage = "You must choose a Variable for the Source Prefix"
                Return_Renamed = False
            End If
        End If
        If optSourceTypeVariable.Checked = True Then
            intVarIndex = GetVariableIndex(cboSource.Text)
            If intVarIndex < 1 Then
                strErrorMessage = "You must choose a Variable for the Source"
                Return_Renamed = False
            End If
        End If
        If optSourceSuffixTypeVariable.Checked = True Then
            intVarIndex = GetVariableIndex(cboSourceSuffix.Text)
            If intVarIndex < 1 Then
                strErrorMessage = "You must choose a Variable for the Source Suffix"
                Return_Renamed = False
            End If
        End If
        If optDestPrefixTypeVariable.Checked = True Then
            intVarIndex = GetVariableIndex(cboDestPrefix.Text)
            If intVarIndex < 1 Then
                strErrorMessage = "You must choose a Variable for the Dest Prefix"
                Return_Renamed = False
            End If
        End If
        If optDestTypeVariable.Checked = True Then
            intVarIndex = GetVariableIndex(cboDest.Text)
            If intVarIndex < 1 Then
                strErrorMessage = "You must choose a Variable for the Dest"
                Return_Renamed = False
            End If
        End If
        If optDestSuffixTypeVariable.Checked = True Then
            intVarIndex = GetVariableIndex(cboDestSuffix.Text)
            If intVarIndex < 1 Then
                strErrorMessage = "You must choose a Variable for the Dest Suffix"
                Return_Renamed = False
            End If
        End If

        ' The status and result variables are required for every operator, whatever the other
        ' choices are.
        intVarIndex = GetVariableIndex(cboStatusVariable.Text)
        If intVarIndex < 1 Then
            strErrorMessage = "You must enter a valid Variable Name for Status Variable"
            Return_Renamed = False
        End If

        intVarIndex = GetVariableIndex(cboResultVariable.Text)
        If intVarIndex < 1 Then
            strErrorMessage = "You must enter a valid Variable Name for Result Variable"
            Return_Renamed = False
        End If

        ' The result type is checked separately from the result name. A valid name can therefore
        ' still fail here when LoadData left both result radios unchecked.
        If optResultVariable.Checked = False Then
            If optResultArrayVariable.Checked = False Then
                strErrorMessage = "You must choose a type for the Result"
                Return_Renamed = False
            End If
        End If

        'data check
        If Not LogicDataCheck_FileManager_Operator(cboOperator.Text) Then
            ' Reached when LogicDataCheck_FileManager_Operator rejects the text in cboOperator.
            strErrorMessage = "You must have a valid Operator"
            Return_Renamed = False
        End If

        ' Writing starts only after all checks have passed, so a rejected form leaves the stored
        ' cell unchanged.
        If Return_Renamed = True Then

            ' For each part, the checked radio picks both the type string and the control that
            ' supplies the value: the text box for Constant, the combo box for Variable.
            If optSourcePrefixTypeConstant.Checked = True Then
                strLogicCell_FileManager_SourcePrefix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_FileManager_SourcePrefix(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtSourcePrefix.Text
            End If
            If optSourcePrefixTypeVariable.Checked = True Then
                strLogicCell_FileManager_SourcePrefix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_FileManager_SourcePrefix(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSourcePrefix.Text
            End If

            If optSourceTypeConstant.Checked = True Then
                strLogicCell_FileManager_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_FileManager_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtSource.Text
            End If
            ' A Device part stores an empty value; only the type string carries the choice.
            If optSourceTypeDevice.Checked = True Then
                strLogicCell_FileManager_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
                strLogicCell_FileManager_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
            End If
            If optSourceTypeVariable.Checked = True Then
                strLogicCell_FileManager_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_FileManager_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSource.Text
            End If

            If optSourceSuffixTypeConstant.Checked = True Then
                strLogicCell_FileManager_SourceSuffix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_FileManager_SourceSuffix(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtSourceSuffix.Text
            End If
            If optSourceSuffixTypeVariable.Checked = True Then
                strLogicCell_FileManager_SourceSuffix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_FileManager_SourceSuffix(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSourceSuffix.Text
            End If

            ' The destination parts are written exactly like the source parts, with the same type
            ' strings, so LoadData can restore them with the same tests.
            If optDestPrefixTypeConstant.Checked = True Then
                strLogicCell_FileManager_DestPrefix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_FileManager_DestPrefix(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtDestPrefix.Text
            End If
            If optDestPrefixTypeVariable.Checked = True Then
                strLogicCell_FileManager_DestPrefix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_FileManager_DestPrefix(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboDestPrefix.Text
            End If

            If optDestTypeConstant.Checked = True Then
                strLogicCell_FileManager_Dest_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_FileManager_Dest(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtDest.Text
            End If
            If optDestTypeDevice.Checked = True Then
                strLogicCell_FileManager_Dest_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
                strLogicCell_FileManager_Dest(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
            End If
            If optDestTypeVariable.Checked = True Then
                strLogicCell_FileManager_Dest_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_FileManager_Dest(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboDest.Text
            End If

            If optDestSuffixTypeConstant.Checked = True Then
                strLogicCell_FileManager_DestSuffix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_FileManager_DestSuffix(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtDestSuffix.Text
            End If
            If optDestSuffixTypeVariable.Checked = True Then
                strLogicCell_FileManager_DestSuffix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_FileManager_DestSuffix(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboDestSuffix.Text
            End If

            ' The search pattern is stored as typed with no check; the operator passed the data
            ' check above.
            strLogicCell_FileManager_Operator(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboOperator.Text
            strLogicCell_FileManager_DirSearchPattern(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtDirSearchPattern.Text

            strLogicCell_FileManager_StatusVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboStatusVariable.Text
            strLogicCell_FileManager_ResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboResultVariable.Text

            ' For an array result, the start index and the length each come from a constant text
            ' box or a variable combo, chosen independently. Neither pair is validated above, and
            ' if no option in a pair is checked, that pair keeps its earlier stored values.
            If optResultArrayVariable.Checked = True Then
                strLogicCell_FileManager_ResultVariable_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Array"

                If optArrayStartConstant.Checked = True Then
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtArrayStartConstant.Text
                End If
                If optArrayStartVariable.Checked = True Then
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboArrayStartVariable.Text
                End If

                If optArrayLengthConstant.Checked = True Then
                    strLogicCell_FileManager_ResultVariable_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                    strLogicCell_FileManager_ResultVariable_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtArrayLengthConstant.Text
                End If
                If optArrayLengthVariable.Checked = True Then
                    strLogicCell_FileManager_ResultVariable_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                    strLogicCell_FileManager_ResultVariable_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboArrayLengthVariable.Text
                End If
            Else
                ' A plain result always stores start 1 and length 1 as constants, so these are the
                ' values shown if the cell is later switched to Array.
                strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_FileManager_ResultVariable_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = "1"
                strLogicCell_FileManager_ResultVariable_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_FileManager_ResultVariable_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex) = "1"
            End If
            ' This runs after the array branch. When optResultArrayVariable is checked, the type
            ' has already been set to Array above and this line does nothing.
            If optResultVariable.Checked = True Then strLogicCell_FileManager_ResultVariable_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"

            ' The form closes only after all writes, so the arrays already hold the new values
            ' when control returns to the caller.
            Me.Close()
        Else
            MsgBox(strErrorMessage)
        End If
	End Sub
	
	''' <summary>
	''' Builds the caption from the shared current chart name, device and cell name, then loads the
	''' cell.
	''' </summary>
	Private Sub dlgFileManagerCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Text = "File Manager Cell Editor - [Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"
        LoadData()
    End Sub

    ''' <summary>
    ''' Resets every path part to Constant with empty text and sets the search pattern to *.*, so a
    ''' new cell starts in a usable state before LoadData overlays the stored values. The result and
    ''' array-index controls are not touched here.
    ''' </summary>
    Public Sub SetDefaultValues()
        optSourcePrefixTypeConstant.Checked = True
        txtSourcePrefix.Text = ""

        optSourceTypeConstant.Checked = True
        txtSource.Text = ""

        optSourceSuffixTypeConstant.Checked = True
        txtSourceSuffix.Text = ""

        optDestPrefixTypeConstant.Checked = True
        txtDestPrefix.Text = ""

        optDestTypeConstant.Checked = True
        txtDest.Text = ""

        optDestSuffixTypeConstant.Checked = True
        txtDestSuffix.Text = ""

        txtDirSearchPattern.Text = "*.*"

    End Sub

    ''' <summary>
    ''' Fills the form for the current cell in three stages: defaults, combo item lists, then stored
    ''' values. The order matters, because the last stage overrides a part only when its stored type
    ''' matches a known string; anything else keeps the defaults.
    ''' </summary>
    Public Sub LoadData()
        SetDefaultValues()

        ' Owner-draw mode makes these combo boxes raise DrawItem, which the handlers at the end of
        ' the class pass to modFunctions.CommonComboBoxLogic; without it those handlers never run.
        ' cboOperator is not switched and keeps standard drawing.
        cboArrayLengthVariable.DrawMode = DrawMode.OwnerDrawVariable
        cboArrayStartVariable.DrawMode = DrawMode.OwnerDrawVariable
        cboDest.DrawMode = DrawMode.OwnerDrawVariable
        cboDestPrefix.DrawMode = DrawMode.OwnerDrawVariable
        cboDestSuffix.DrawMode = DrawMode.OwnerDrawVariable
        cboResultVariable.DrawMode = DrawMode.OwnerDrawVariable
        cboSource.DrawMode = DrawMode.OwnerDrawVariable
        cboSourcePrefix.DrawMode = DrawMode.OwnerDrawVariable
        cboSourceSuffix.DrawMode = DrawMode.OwnerDrawVariable
        cboStatusVariable.DrawMode = DrawMode.OwnerDrawVariable

        ' The lists are cleared first, so calling LoadData again does not add each variable twice.
        cboSourcePrefix.Items.Clear()
        cboSource.Items.Clear()
        cboSourceSuffix.Items.Clear()

        cboDestPrefix.Items.Clear()
        cboDest.Items.Clear()
        cboDestSuffix.Items.Clear()

        cboResultVariable.Items.Clear()
        cboStatusVariable.Items.Clear()

        cboArrayStartVariable.Items.Clear()
        cboArrayLengthVariable.Items.Clear()

        Dim intCounter As Short

        ' Variables are numbered from 1 through the user count plus the system count, so both
        ' kinds are read from the same strVarName and strVarType tables. When the sum is 0, the
        ' loop is skipped and every variable list stays empty.
        If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
            For intCounter = 1 To CShort(intCurrentNumberOfVars + intCurrentNumberOfSystemVars)
                ' Array variables are kept out of every list except the result list. The path
                ' parts, the status variable and the array bounds all take single values.
                If strVarType(intCounter) <> "Array" Then
                    cboSourcePrefix.Items.Add(strVarName(intCounter))
                    cboSource.Items.Add(strVarName(intCounter))
                    cboSourceSuffix.Items.Add(strVarName(intCounter))

                    cboDestPrefix.Items.Add(strVarName(intCounter))
                    cboDest.Items.Add(strVarName(intCounter))
                    cboDestSuffix.Items.Add(strVarName(intCounter))

                    cboStatusVariable.Items.Add(strVarName(intCounter))

                    cboArrayStartVariable.Items.Add(strVarName(intCounter))
                    cboArrayLengthVariable.Items.Add(strVarName(intCounter))
                End If

                ' The result list follows the stored result type, not the current radio. A stored
                ' type of Array lists only array variables, and any other type lists only
                ' non-array ones. Example: with three variables where only the second is an Array
                ' and the stored type is Variable, the list gets the first and third. Changing the
                ' radio later does not refill the list.
                If strLogicCell_FileManager_ResultVariable_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) <> "Array" Then
                    If strVarType(intCounter) <> "Array" Then cboResultVariable.Items.Add(strVarName(intCounter))
                End If

                If strLogicCell_FileManager_ResultVariable_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Array" Then
                    If strVarType(intCounter) = "Array" Then cboResultVariable.Items.Add(strVarName(intCounter))
                End If
            Next
        End If

        ' The operator list is fixed. The stored operator text is set further down and is shown
        ' even if it matches none of these items.
        cboOperator.Items.Clear()
        cboOperator.Items.Add("Dir")
        cboOperator.Items.Add("Copy")
        cboOperator.Items.Add("Rename")
        cboOperator.Items.Add("DeleteDir")
        cboOperator.Items.Add("Delete")
        cboOperator.Items.Add("Move")
        cboOperator.Items.Add("CheckForExistance")
        cboOperator.Items.Add("DirectoryExists")
        cboOperator.Items.Add("CreateDirectory")
        cboOperator.Items.Add("PrintTextFile")

        ' Each part is restored by three tests on its stored type. Constant fills the text box;
        ' any other type blanks it. Device clears both radios, because prefix and suffix parts
        ' have no Device option, so OK will then ask for a type. Variable sets the combo text. An
        ' unknown or empty type leaves the Constant default from SetDefaultValues checked.
        If strLogicCell_FileManager_SourcePrefix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtSourcePrefix.Text = strLogicCell_FileManager_SourcePrefix(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optSourcePrefixTypeConstant.Checked = True
            optSourcePrefixTypeVariable.Checked = False
        Else
            txtSourcePrefix.Text = ""
        End If
        If strLogicCell_FileManager_SourcePrefix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optSourcePrefixTypeConstant.Checked = False
            optSourcePrefixTypeVariable.Checked = False
        End If
        If strLogicCell_FileManager_SourcePrefix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboSourcePrefix.Text = strLogicCell_FileManager_SourcePrefix(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optSourcePrefixTypeConstant.Checked = False
            optSourcePrefixTypeVariable.Checked = True
        End If

        ' The main source part has a Device radio, so a stored Device type checks that radio
        ' instead of clearing all the options.
        If strLogicCell_FileManager_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtSource.Text = strLogicCell_FileManager_Source(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optSourceTypeConstant.Checked = True
            optSourceTypeDevice.Checked = False
            optSourceTypeVariable.Checked = False
        Else
            txtSource.Text = ""
        End If
        If strLogicCell_FileManager_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optSourceTypeConstant.Checked = False
            optSourceTypeDevice.Checked = True
            optSourceTypeVariable.Checked = False
        End If
        If strLogicCell_FileManager_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboSource.Text = strLogicCell_FileManager_Source(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optSourceTypeConstant.Checked = False
            optSourceTypeDevice.Checked = False
            optSourceTypeVariable.Checked = True
        End If

        ' The source suffix follows the same three tests as the prefix, including the
        ' both-radios-cleared result for a stored Device type.
        If strLogicCell_FileManager_SourceSuffix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtSourceSuffix.Text = strLogicCell_FileManager_SourceSuffix(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optSourceSuffixTypeConstant.Checked = True
            optSourceSuffixTypeVariable.Checked = False
        Else
            txtSourceSuffix.Text = ""
        End If
        If strLogicCell_FileManager_SourceSuffix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optSourceSuffixTypeConstant.Checked = False
            optSourceSuffixTypeVariable.Checked = False
        End If
        If strLogicCell_FileManager_SourceSuffix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboSourceSuffix.Text = strLogicCell_FileManager_SourceSuffix(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optSourceSuffixTypeConstant.Checked = False
            optSourceSuffixTypeVariable.Checked = True
        End If

        If strLogicCell_FileManager_DestPrefix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtDestPrefix.Text = strLogicCell_FileManager_DestPrefix(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optDestPrefixTypeConstant.Checked = True
            optDestPrefixTypeVariable.Checked = False
        Else
            txtDestPrefix.Text = ""
        End If
        If strLogicCell_FileManager_DestPrefix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optDestPrefixTypeConstant.Checked = False
            optDestPrefixTypeVariable.Checked = False
        End If
        If strLogicCell_FileManager_DestPrefix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboDestPrefix.Text = strLogicCell_FileManager_DestPrefix(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optDestPrefixTypeConstant.Checked = False
            optDestPrefixTypeVariable.Checked = True
        End If

        ' The destination is restored like the source: a stored Device type checks
        ' optDestTypeDevice directly.
        If strLogicCell_FileManager_Dest_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtDest.Text = strLogicCell_FileManager_Dest(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optDestTypeConstant.Checked = True
            optDestTypeDevice.Checked = False
            optDestTypeVariable.Checked = False
        Else
            txtDest.Text = ""
        End If
        If strLogicCell_FileManager_Dest_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optDestTypeConstant.Checked = False
            optDestTypeDevice.Checked = True
            optDestTypeVariable.Checked = False
        End If
        If strLogicCell_FileManager_Dest_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboDest.Text = strLogicCell_FileManager_Dest(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optDestTypeConstant.Checked = False
            optDestTypeDevice.Checked = False
            optDestTypeVariable.Checked = True
        End If

        If strLogicCell_FileManager_DestSuffix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtDestSuffix.Text = strLogicCell_FileManager_DestSuffix(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optDestSuffixTypeConstant.Checked = True
            optDestSuffixTypeVariable.Checked = False
        Else
            txtDestSuffix.Text = ""
        End If
        If strLogicCell_FileManager_DestSuffix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optDestSuffixTypeConstant.Checked = False
            optDestSuffixTypeVariable.Checked = False
        End If
        If strLogicCell_FileManager_DestSuffix_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboDestSuffix.Text = strLogicCell_FileManager_DestSuffix(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optDestSuffixTypeConstant.Checked = False
            optDestSuffixTypeVariable.Checked = True
        End If

        ' These overwrite the defaults unconditionally, so a stored empty search pattern replaces
        ' *.* with an empty box.
        cboOperator.Text = strLogicCell_FileManager_Operator(intCurrentLogicIndex, intCurrentLogicCellIndex)
        txtDirSearchPattern.Text = strLogicCell_FileManager_DirSearchPattern(intCurrentLogicIndex, intCurrentLogicCellIndex)
        cboStatusVariable.Text = strLogicCell_FileManager_StatusVariable(intCurrentLogicIndex, intCurrentLogicCellIndex)

        ' Only the matching result radio is set. If the stored type is neither Variable nor Array,
        ' neither radio is set here, and OK will ask for a result type unless the user picks one.
        If strLogicCell_FileManager_ResultVariable_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then optResultVariable.Checked = True
        If strLogicCell_FileManager_ResultVariable_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Array" Then optResultArrayVariable.Checked = True
        cboResultVariable.Text = strLogicCell_FileManager_ResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex)

        ' Start and length are restored only for Constant or Variable types. For a plain result,
        ' these read back the 1 and 1 that OK saved.
        If strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtArrayStartConstant.Text = strLogicCell_FileManager_ResultVariable_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optArrayStartConstant.Checked = True
        End If
        If strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboArrayStartVariable.Text = strLogicCell_FileManager_ResultVariable_ArrayStartIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optArrayStartVariable.Checked = True
        End If

        If strLogicCell_FileManager_ResultVariable_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtArrayLengthConstant.Text = strLogicCell_FileManager_ResultVariable_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optArrayLengthConstant.Checked = True
        End If
        If strLogicCell_FileManager_ResultVariable_ArrayLength_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboArrayLengthVariable.Text = strLogicCell_FileManager_ResultVariable_ArrayLength(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optArrayLengthVariable.Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Each DrawItem handler passes the drawing of one owner-drawn combo box to
    ''' modFunctions.CommonComboBoxLogic. It fires only because LoadData set that box to
    ''' OwnerDrawVariable.
    ''' </summary>
    Private Sub cboArrayLengthVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboArrayLengthVariable.DrawItem
        modFunctions.CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboArrayStartVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboArrayStartVariable.DrawItem
        modFunctions.CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboDest_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboDest.DrawItem
        modFunctions.CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboDestPrefix_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboDestPrefix.DrawItem
        modFunctions.CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboDestSuffix_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboDestSuffix.DrawItem
        modFunctions.CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboResultVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboResultVariable.DrawItem
        modFunctions.CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboSource_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboSource.DrawItem
        modFunctions.CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboSourcePrefix_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboSourcePrefix.DrawItem
        modFunctions.CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboSourceSuffix_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboSourceSuffix.DrawItem
        modFunctions.CommonComboBoxLogic(sender, e)
    End Sub

    ''' <summary>
    ''' The status variable list uses the same delegation; it is the last of the ten owner-drawn
    ''' combo boxes set up in LoadData.
    ''' </summary>
    Private Sub cboStatusVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboStatusVariable.DrawItem
        modFunctions.CommonComboBoxLogic(sender, e)
    End Sub
End Class
