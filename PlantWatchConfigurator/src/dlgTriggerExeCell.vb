''' <summary>
''' Edits the settings of one trigger-exe logic cell, kept in two-dimensional arrays indexed by
''' intCurrentLogicIndex and intCurrentLogicCellIndex. Loading the form sets the caption and calls
''' LoadData. LoadData resets the controls to defaults, fills the pick lists and then overwrites the
''' controls from the stored cell. OK checks the inputs and, only if every check passes, writes each
''' field back as a type string ("Constant", "Variable", "Device" or "None") plus a value, then
''' closes. Cancel closes without writing.
''' </summary>
Friend Class dlgTriggerExeCell
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closes without touching the cell arrays, so the stored settings stay as they were before the
    ''' dialog opened.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every failed check overwrites strError, so when several checks fail only the last one in
    ''' check order is reported. For example, a missing path variable and an empty extension show
    ''' only the extension message.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        Dim ALLOK As Boolean = True
        Dim strError As String
        Dim intVarIndex As Short

        '-------------------check for bad inputs-------------------------
        If optPathTypeVariable.Checked = True Then
            ' Any result below 1 is treated as no usable variable, so text typed into the combo
            ' that gives no index fails here the same as an empty choice.
            intVarIndex = GetVariableIndex(cboPath.Text)
            If intVarIndex < 1 Then
                strError = "You must choose a Variable for the path"
                ALLOK = False
            End If
        End If
        ' With no path type checked, the save block would write no path type and the cell would
        ' keep its previous one, so this case is rejected.
        If (optPathTypeVariable.Checked = False And optPathTypeConstant.Checked = False And optPathTypeDevice.Checked = False) Then
            strError = "You must choose a Path type"
            ALLOK = False
        End If
        If optNameTypeVariable.Checked = True Then
            intVarIndex = GetVariableIndex(cboName.Text)
            If intVarIndex < 1 Then
                strError = "You must choose a Variable for the Name of the Exe"
                ALLOK = False
            End If
        End If
        If (optNameTypeVariable.Checked = False And optNameTypeConstant.Checked = False And optNameTypeDevice.Checked = False) Then
            strError = "You must choose a Name type"
            ALLOK = False
        End If

        ' Only an empty extension is rejected; text typed into the combo that is not one of the
        ' four listed entries is accepted and saved as typed.
        If cboExtension.Text = "" Then
            strError = "You must choose a Extension Type"
            ALLOK = False
        End If

        ' Only the Variable argument type is checked. Constant with empty text, Device and None
        ' all pass without further checks.
        If optArgumentTypeVariable.Checked = True Then
            intVarIndex = GetVariableIndex(cboArgument.Text)
            If intVarIndex < 1 Then
                strError = "You must choose a Variable for the Argument"
                ALLOK = False
            End If
        End If
        ' A result variable is required only when the result option is on; with do-not-use
        ' selected, cboResult is ignored.
        If optUseResult.Checked = True Then
            intVarIndex = GetVariableIndex(cboResult.Text)
            If intVarIndex < 1 Then
                strError = "You must choose a Variable for the Result"
                ALLOK = False
            End If
        End If
        '---------------------------------------------------------------------

        '------------------save if ok------------------------------------------
        If ALLOK = True Then
            ' Each option group saves a type string plus a value. Device stores an empty value, so
            ' LoadData has no text to restore for it.
            If optPathTypeConstant.Checked = True Then
                strLogicCell_TriggerExe_Path_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_TriggerExe_Path(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtPath.Text
            End If
            If optPathTypeVariable.Checked = True Then
                strLogicCell_TriggerExe_Path_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_TriggerExe_Path(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboPath.Text
            End If
            If optPathTypeDevice.Checked = True Then
                strLogicCell_TriggerExe_Path_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
                strLogicCell_TriggerExe_Path(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
            End If
            If optNameTypeConstant.Checked = True Then
                strLogicCell_TriggerExe_Name_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_TriggerExe_Name(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtName.Text
            End If
            If optNameTypeDevice.Checked = True Then
                strLogicCell_TriggerExe_Name_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
                strLogicCell_TriggerExe_Name(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
            End If
            If optNameTypeVariable.Checked = True Then
                strLogicCell_TriggerExe_Name_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_TriggerExe_Name(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboName.Text
            End If
            ' Window style is saved as the combo text without any check against the four listed
            ' styles.
            strLogicCell_TriggerExe_Extension(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboExtension.Text
            strLogicCell_TriggerExe_WindowStyle(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboWindowStyle.Text
            If optArgumentTypeConstant.Checked = True Then
                strLogicCell_TriggerExe_Argument_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_TriggerExe_Argument(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtArgument.Text
            End If
            If optArgumentTypeDevice.Checked = True Then
                strLogicCell_TriggerExe_Argument_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
                strLogicCell_TriggerExe_Argument(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
            End If
            If optArgumentTypeVariable.Checked = True Then
                strLogicCell_TriggerExe_Argument_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_TriggerExe_Argument(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboArgument.Text
            End If
            If optArgumentTypeNone.Checked = True Then
                strLogicCell_TriggerExe_Argument_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "None"
                strLogicCell_TriggerExe_Argument(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
            End If
            ' If neither result option were checked, neither result field would be written.
            ' LoadData always checks one of them, so this does not arise after a normal load.
            If optUseResult.Checked = True Then
                strLogicCell_TriggerExe_UseResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = "True"
                strLogicCell_TriggerExe_ResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboResult.Text
            End If
            If optDoNotUseResult.Checked = True Then
                strLogicCell_TriggerExe_UseResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = "False"
                strLogicCell_TriggerExe_ResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
            End If
            ' The dialog closes only after a successful save. On failure it stays open behind the
            ' message box so the user can correct the input.
            Me.Close()

        Else
            '-------------------------------------if not OK=show error------------------------------------
            MsgBox(strError)
        End If
    End Sub

    Private Sub dlgTriggerExeCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The caption is built from public values describing the logic chart, device and cell
        ' being edited, so they must be set before the form is shown.
        Me.Text = "Trigger EXE Cell Editor - [Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"
        ' Controls are populated on every load, so the dialog always reflects the cell currently
        ' selected by the two index values.
        LoadData()
    End Sub
    ''' <summary>
    ''' Gives a blank cell a constant path and name with empty text, Exe, Normal window, no argument
    ''' and no result. LoadData calls this first and then replaces whatever the stored cell defines.
    ''' </summary>
    Public Sub SetDefaultValues()
        optPathTypeConstant.Checked = True
        txtPath.Text = ""
        optNameTypeConstant.Checked = True
        txtName.Text = ""
        cboExtension.Text = "Exe"
        cboWindowStyle.Text = "Normal"
        optArgumentTypeNone.Checked = True
        txtArgument.Text = ""
        optUseResult.Checked = False
        cboResult.Text = ""
    End Sub
    Public Sub LoadData()
        Dim intCount As Short

        ' With OwnerDrawVariable the combos paint nothing themselves, which is why the DrawItem
        ' handlers at the end of the class must stay wired to these four boxes.
        cboPath.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboName.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboResult.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboArgument.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable

        ' Defaults go in before the stored values, so any field whose stored type string matches
        ' none of the tested values keeps its default. For example, an empty argument type leaves
        ' None checked.
        SetDefaultValues()

        cboPath.Items.Clear()
        cboName.Items.Clear()
        cboArgument.Items.Clear()
        cboResult.Items.Clear()
        ' Variables are numbered from 1 through user plus system count, and arrays are left out of
        ' all four lists. For example, 3 user and 2 system variables with one of type "Array" loop
        ' 1 to 5 and list 4 names.
        If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
            For intCount = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
                If strVarType(intCount) <> "Array" Then
                    cboPath.Items.Add(strVarName(intCount))
                    cboName.Items.Add(strVarName(intCount))
                    cboArgument.Items.Add(strVarName(intCount))
                    cboResult.Items.Add(strVarName(intCount))
                End If
            Next intCount
        End If

        ' Fixed choices; the saved value is the combo text, so these exact spellings are what the
        ' cell stores.
        cboWindowStyle.Items.Clear()
        cboWindowStyle.Items.Add("Normal")
        cboWindowStyle.Items.Add("Hidden")
        cboWindowStyle.Items.Add("Minimized")
        cboWindowStyle.Items.Add("Maximized")

        ' Same here: the chosen entry's text, for example "Bat", is stored directly as the
        ' extension.
        cboExtension.Items.Clear()
        cboExtension.Items.Add("Exe")
        cboExtension.Items.Add("Cmd")
        cboExtension.Items.Add("Bat")
        cboExtension.Items.Add("Vbs")

        ' Each type branch checks its own radio button and unchecks the other two. The Else clears
        ' the constant text so a Variable or Device path does not show stale text.
        If strLogicCell_TriggerExe_Path_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtPath.Text = strLogicCell_TriggerExe_Path(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optPathTypeConstant.Checked = True
            optPathTypeVariable.Checked = False
            optPathTypeDevice.Checked = False
        Else
            txtPath.Text = ""
        End If
        If strLogicCell_TriggerExe_Path_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optPathTypeDevice.Checked = True
            optPathTypeConstant.Checked = False
            optPathTypeVariable.Checked = False
        End If
        If strLogicCell_TriggerExe_Path_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            ' The stored variable name is put in as text, so it appears even if the name is not
            ' among the list items.
            cboPath.Text = strLogicCell_TriggerExe_Path(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optPathTypeConstant.Checked = False
            optPathTypeVariable.Checked = True
            optPathTypeDevice.Checked = False
        End If
        If strLogicCell_TriggerExe_Name_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtName.Text = strLogicCell_TriggerExe_Name(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optNameTypeConstant.Checked = True
            optNameTypeDevice.Checked = False
            optNameTypeVariable.Checked = False
            cboName.Text = ""
        End If
        If strLogicCell_TriggerExe_Name_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optNameTypeConstant.Checked = False
            optNameTypeDevice.Checked = True
            optNameTypeVariable.Checked = False
            txtName.Text = ""
            cboName.Text = ""
        End If
        If strLogicCell_TriggerExe_Name_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboName.Text = strLogicCell_TriggerExe_Name(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optNameTypeConstant.Checked = False
            optNameTypeDevice.Checked = False
            optNameTypeVariable.Checked = True
            txtName.Text = ""
        End If
        ' These two are copied without a type test. An empty stored extension replaces the "Exe"
        ' default with empty text, which OK will then reject.
        cboExtension.Text = strLogicCell_TriggerExe_Extension(intCurrentLogicIndex, intCurrentLogicCellIndex)
        cboWindowStyle.Text = strLogicCell_TriggerExe_WindowStyle(intCurrentLogicIndex, intCurrentLogicCellIndex)

        If strLogicCell_TriggerExe_Argument_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtArgument.Text = strLogicCell_TriggerExe_Argument(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optArgumentTypeConstant.Checked = True
            optArgumentTypeDevice.Checked = False
            optArgumentTypeVariable.Checked = False
            optArgumentTypeNone.Checked = False
            cboArgument.Text = ""
        End If
        If strLogicCell_TriggerExe_Argument_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optArgumentTypeConstant.Checked = False
            optArgumentTypeDevice.Checked = True
            optArgumentTypeVariable.Checked = False
            optArgumentTypeNone.Checked = False
            txtArgument.Text = ""
            cboArgument.Text = ""
        End If
        If strLogicCell_TriggerExe_Argument_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboArgument.Text = strLogicCell_TriggerExe_Argument(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optArgumentTypeConstant.Checked = False
            optArgumentTypeDevice.Checked = False
            optArgumentTypeVariable.Checked = True
            optArgumentTypeNone.Checked = False
            txtArgument.Text = ""
        End If
        If strLogicCell_TriggerExe_Argument_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "None" Then
            optArgumentTypeConstant.Checked = False
            optArgumentTypeDevice.Checked = False
            optArgumentTypeVariable.Checked = False
            optArgumentTypeNone.Checked = True
            txtArgument.Text = ""
            cboArgument.Text = ""
        End If

        ' Only the exact string "True" turns the result on; anything else, including empty,
        ' selects do-not-use and clears the result box.
        If strLogicCell_TriggerExe_UseResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = "True" Then
            cboResult.Text = strLogicCell_TriggerExe_ResultVariable(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optUseResult.Checked = True
            optDoNotUseResult.Checked = False
        Else
            cboResult.Text = ""
            optUseResult.Checked = False
            optDoNotUseResult.Checked = True
        End If
        '--------------------------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' All four owner-drawn combos share one painting routine, so changing how variable names are
    ''' drawn means changing CommonComboBoxLogic once.
    ''' </summary>
    Private Sub cboArgument_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboArgument.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboName_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboName.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboResult_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboResult.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboPath_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboPath.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub
End Class
