' Edits the settings of one read-from-file logic cell: where the file path, file name and
' extension come from (a typed constant, the device, or a named variable), and which variable
' receives the result, optionally an array with a start index and length. On load, LoadData resets
' the controls through SetDefaultValues, fills the variable combo boxes from modDeclaration's
' shared variable tables, and then restores the stored settings of the cell. That cell is
' addressed by intCurrentLogicIndex and intCurrentLogicCellIndex, which must be set before the
' form loads, because both loading and saving use them. cmdOk_Click validates the choices and
' copies them back into the same shared two-dimensional arrays, while Cancel closes without
' writing. Toggling the array check box rebuilds the result list so that it offers either array
' variables only or non-array variables only.
Option Strict Off
Option Explicit On
Partial Friend Class dlgReadFromFileCell
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Validates the chosen sources and then writes every setting of the current cell into the
    ''' shared modDeclaration arrays. Nothing is written unless all checks pass. DataOK starts
    ''' True and any failed check sets it False. ErrorStr is overwritten by each failure, so only
    ''' the last failing check's message is shown.
    ''' </summary>
    Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click

        ' Each check below only ever clears this flag, so a single failure blocks the whole save
        ' even if later checks pass.
        Dim DataOK As Boolean = True
        Dim ErrorStr As String

        Dim VarIdx As Short

        ' An index below 1 counts as an unknown name, so an empty or mistyped combo text fails
        ' here. VarIdx is reused by the later checks and only serves as a pass or fail test.
        VarIdx = modFunctions.GetVariableIndex(cboResultVariable.Text)
        If VarIdx < 1 Then
            ErrorStr = "You must have a valid Result Variable"
            DataOK = False
        End If

        ' The three option buttons form a choice of source, and a cell with none of them selected
        ' would have no type to store, so this check requires one of them.
        If optFileSpecPathTypeConstant.Checked = False And optFileSpecPathTypeVariable.Checked = False And optFileSpecPathTypeDevice.Checked = False Then
            ErrorStr = "You must choose a File Spec Path Type of Constant, Device or Variable"
            DataOK = False

        End If
        ' Only a variable source is looked up. Constant text and the Device choice are accepted as
        ' they stand, so an empty constant still passes.
        If optFileSpecPathTypeVariable.Checked = True Then
            VarIdx = modFunctions.GetVariableIndex(cboFileSpecPathVariable.Text)
            If VarIdx < 1 Then
                ErrorStr = "You must have a valid File Spec File Path Variable"
                DataOK = False

            End If
        End If

        If optFileSpecPathTypeConstant.Checked = False And optFileSpecPathTypeVariable.Checked = False And optFileSpecPathTypeDevice.Checked = False Then
            ErrorStr = "You must choose a File Spec Filename Type of Constant, Device or Variable"
            DataOK = False

        End If
        ' Same lookup as for the path, applied to the file name when its source is a variable.
        If optFileSpecFilenameTypeVariable.Checked = True Then
            VarIdx = modFunctions.GetVariableIndex(cboFileSpecFilenameVariable.Text)
            If VarIdx < 1 Then
                ErrorStr = "You must have a valid File Spec File Name Variable"
                DataOK = False

            End If
        End If

        If optFileSpecPathTypeConstant.Checked = False And optFileSpecPathTypeVariable.Checked = False And optFileSpecPathTypeDevice.Checked = False Then
            ErrorStr = "You must choose a File Spec File Extension Type of Constant, Device or Variable"
            DataOK = False

        End If
        ' Same lookup again, for the extension variable.
        If optFileSpecFileextensionTypeVariable.Checked = True Then
            VarIdx = modFunctions.GetVariableIndex(cboFileSpecFileExtensionVariable.Text)
            If VarIdx < 1 Then
                ErrorStr = "You must have a valid File Spec File Extension Variable"
                DataOK = False

            End If
        End If

        ' From here on, each value is stored together with a type string ("Array"/"Variable", or
        ' "Constant"/"Device"/"Variable"). LoadData compares against these exact spellings when it
        ' restores the form, so changing a literal in one place breaks the round trip.
        If DataOK = True Then
            ' CheckState 1 is Checked. An unchecked box stores "Variable", which LoadData treats
            ' as anything other than "Array".
            If chkResultVariableTypeArray.CheckState = 1 Then
                modDeclaration.strLogicCell_ReadFromFile_ResultVariable_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Array"
            Else
                modDeclaration.strLogicCell_ReadFromFile_ResultVariable_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Variable"
            End If
            modDeclaration.strLogicCell_ReadFromFile_ResultVariable(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = cboResultVariable.Text
            ' The start index and length are written even when the result is not an array. If
            ' neither option is selected, the stored values for that cell are left as they were.
            If optArrayStartVariable.Checked = True Then
                modDeclaration.strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Variable"
                modDeclaration.strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = cboArrayStartVariable.Text
            End If
            If optArrayStartConstant.Checked = True Then
                modDeclaration.strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Constant"
                modDeclaration.strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = txtArrayStartConstant.Text
            End If

            ' Constant lengths are stored as raw text with no numeric check. For example, "abc" is
            ' saved unchanged.
            If optArrayLengthVariable.Checked = True Then
                modDeclaration.strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Variable"
                modDeclaration.strLogicCell_ReadFromFile_ResultVariable_ArrayLength(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = cboArrayLengthVariable.Text
            End If
            If optArrayLengthConstant.Checked = True Then
                modDeclaration.strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Constant"
                modDeclaration.strLogicCell_ReadFromFile_ResultVariable_ArrayLength(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = txtArrayLengthConstant.Text
            End If

            ' For each of path, name and extension, the selected option decides both the type
            ' string and which control supplies the value. Constant takes the text box and
            ' Variable takes the combo text.
            If optFileSpecPathTypeConstant.Checked = True Then
                modDeclaration.strLogicCell_ReadFromFile_FileSpecPath_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Constant"
                modDeclaration.strLogicCell_ReadFromFile_FileSpecPath(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = txtFileSpecPathConstant.Text
            End If
            ' Device carries no value of its own, so the stored value is blanked to avoid leaving
            ' an earlier constant or variable name behind.
            If optFileSpecPathTypeDevice.Checked = True Then
                modDeclaration.strLogicCell_ReadFromFile_FileSpecPath(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = ""
                modDeclaration.strLogicCell_ReadFromFile_FileSpecPath_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Device"
            End If
            If optFileSpecPathTypeVariable.Checked = True Then
                modDeclaration.strLogicCell_ReadFromFile_FileSpecPath_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Variable"
                modDeclaration.strLogicCell_ReadFromFile_FileSpecPath(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = cboFileSpecPathVariable.Text
            End If

            ' Same three-way mapping for the file name.
            If optFileSpecFileNameTypeConstant.Checked = True Then
                modDeclaration.strLogicCell_ReadFromFile_FileSpecFilename_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Constant"
                modDeclaration.strLogicCell_ReadFromFile_FileSpecFilename(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = txtFileSpecFilenameConstant.Text
            End If
            If optFileSpecFilenameTypeDevice.Checked = True Then
                modDeclaration.strLogicCell_ReadFromFile_FileSpecFilename(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = ""
                modDeclaration.strLogicCell_ReadFromFile_FileSpecFilename_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Device"
            End If
            If optFileSpecFilenameTypeVariable.Checked = True Then
                modDeclaration.strLogicCell_ReadFromFile_FileSpecFilename_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Variable"
                modDeclaration.strLogicCell_ReadFromFile_FileSpecFilename(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = cboFileSpecFilenameVariable.Text
            End If

            ' Same three-way mapping for the file extension.
            If optFileSpecFileextensionTypeConstant.Checked = True Then
                modDeclaration.strLogicCell_ReadFromFile_FileSpecFileextension_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Constant"
                modDeclaration.strLogicCell_ReadFromFile_FileSpecFileextension(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = txtFileSpecFileextensionConstant.Text
            End If
            If optFileSpecFileextensionTypeDevice.Checked = True Then
                modDeclaration.strLogicCell_ReadFromFile_FileSpecFileextension(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = ""
                modDeclaration.strLogicCell_ReadFromFile_FileSpecFileextension_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Device"
            End If
            If optFileSpecFileextensionTypeVariable.Checked = True Then
                modDeclaration.strLogicCell_ReadFromFile_FileSpecFileextension_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Variable"
                modDeclaration.strLogicCell_ReadFromFile_FileSpecFileextension(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = cboFileSpecFileExtensionVariable.Text
            End If

            ' Closing only after all writes keeps the cell from being left half-updated when the
            ' dialog goes away.
            Me.Close()
        Else
            ' The dialog stays open so the user can correct the input. Nothing has been written to
            ' modDeclaration at this point.
            MsgBox(ErrorStr)
        End If

    End Sub
    ''' <summary>
    ''' Discards every edit: the form only writes to the shared arrays in cmdOk_Click, so the cell
    ''' keeps its previous settings.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Builds the caption from the current chart, device and cell names, then fills the controls.
    ''' This relies on the caller having set modDeclaration's current values before showing the
    ''' form.
    ''' </summary>
    Private Sub dlgReadFromFileCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Text = "Read from File Cell Editor - " & "[Logic Chart -> " & modDeclaration.publicCurrentLogicName & ",  Device -> " & modDeclaration.publicCurrentDevice & ",   Cell -> " & modDeclaration.publictxtname & "]"
        LoadData()
    End Sub
    ''' <summary>
    ''' Gives every option group a selection so that a new cell, whose stored type strings match
    ''' none of "Constant", "Device" or "Variable", still opens with constants selected. LoadData
    ''' calls this before overlaying any stored values.
    ''' </summary>
    Public Sub SetDefaultValues()
        '==============================================================================
        ' Subroutine Name: Set Default Values
        ' Subroutine Description : Fill data with Default Values
        ' Date: 1/10/2006
        '==============================================================================

        txtFileSpecPathConstant.Text = ""
        ' File spec parts default to empty constants, which cmdOk_Click accepts, since constants
        ' are not validated.
        optFileSpecPathTypeConstant.Checked = True
        txtFileSpecFilenameConstant.Text = ""
        optFileSpecFileNameTypeConstant.Checked = True
        txtFileSpecFileextensionConstant.Text = ""
        optFileSpecFileextensionTypeConstant.Checked = True

        ' Array start and length default to the constant 1. For a new cell, a save without edits
        ' therefore stores start "1" and length "1".
        optArrayStartConstant.Checked = True
        txtArrayStartConstant.Text = "1"
        optArrayLengthConstant.Checked = True
        txtArrayLengthConstant.Text = "1"

    End Sub

    ''' <summary>
    ''' Restores the current cell into the controls. Defaults are applied first, and each stored
    ''' type string then overrides its own group only when it matches exactly. An unrecognised or
    ''' empty type keeps the default.
    ''' </summary>
    Public Sub LoadData()
        '==============================================================================
        ' Subroutine Name: Load Data
        ' Subroutine Description : Fill data with values entered before
        ' Date: 1/10/2006
        '==============================================================================

        Dim i As Short
        Dim intMaxVariables As Short

        'default settings 
        cboArrayLengthVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        ' Owner-drawn combo boxes raise DrawItem for each item. The DrawItem handlers at the end
        ' of the class paint them through modFunctions.CommonComboBoxLogic; without those handlers
        ' the lists would show no item text.
        cboArrayStartVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboFileSpecFileExtensionVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboFileSpecFilenameVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboFileSpecPathVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboResultVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable

        ' Must run before the stored values are applied below, or it would overwrite them with
        ' defaults.
        Call SetDefaultValues()

        ' The check box is set before the lists are built because the loop below reads its state
        ' to choose which variables go into the result list. Changing it here can also fire
        ' chkResultVariableTypeArray_CheckedChanged, which clears the result list; the clear below
        ' then rebuilds it anyway.
        If modDeclaration.strLogicCell_ReadFromFile_ResultVariable_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Array" Then
            chkResultVariableTypeArray.CheckState = 1
        Else
            chkResultVariableTypeArray.CheckState = 0
        End If

        'check result variable
        cboResultVariable.Items.Clear()
        ' The three file spec lists are cleared so that reloading does not duplicate entries.
        cboFileSpecPathVariable.Items.Clear()
        cboFileSpecFilenameVariable.Items.Clear()
        cboFileSpecFileExtensionVariable.Items.Clear()

        ' The list covers user variables followed by system variables, indexed from 1. For
        ' example, 10 user and 5 system variables give indexes 1 to 15.
        If modDeclaration.intCurrentNumberOfVars + modDeclaration.intCurrentNumberOfSystemVars > 0 Then
            intMaxVariables = modDeclaration.intCurrentNumberOfVars + modDeclaration.intCurrentNumberOfSystemVars
            For i = 1 To intMaxVariables
                ' Array variables are never offered as a path, file name or extension source,
                ' because those sources take single values only.
                If modDeclaration.strVarType(i) = "Array" Then
                Else

                    cboFileSpecPathVariable.Items.Add((modDeclaration.strVarName(i)))
                    cboFileSpecFilenameVariable.Items.Add((modDeclaration.strVarName(i)))
                    cboFileSpecFileExtensionVariable.Items.Add((modDeclaration.strVarName(i)))
                    ' The result list holds one kind only. With variables A (plain) and B
                    ' ("Array"), an unchecked box lists A and a checked box lists B, while the
                    ' file spec lists show A in both cases.
                    If chkResultVariableTypeArray.CheckState = 0 Then
                        cboResultVariable.Items.Add((modDeclaration.strVarName(i)))
                    End If
                End If
                If chkResultVariableTypeArray.CheckState = 1 Then
                    If modDeclaration.strVarType(i) = "Array" Then
                        cboResultVariable.Items.Add((modDeclaration.strVarName(i)))
                    End If
                End If
            Next i

        End If

        ' Sets the same state as before the loop, so in practice it changes nothing and raises no
        ' further CheckedChanged.
        If modDeclaration.strLogicCell_ReadFromFile_ResultVariable_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Array" Then
            chkResultVariableTypeArray.CheckState = 1
        Else
            chkResultVariableTypeArray.CheckState = 0
        End If
        ' The result name is restored only after the check box has settled, because the
        ' CheckedChanged handler blanks this text. The stored name is shown even if it is missing
        ' from the list just built.
        cboResultVariable.Text = modDeclaration.strLogicCell_ReadFromFile_ResultVariable(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex)

        ' Only the matching option is checked here. Any other option in the group is expected to
        ' clear itself through normal option-button grouping.
        If modDeclaration.strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Constant" Then
            txtArrayStartConstant.Text = modDeclaration.strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex)
            optArrayStartConstant.Checked = True
        End If
        If modDeclaration.strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Variable" Then
            cboArrayStartVariable.Text = modDeclaration.strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex)
            optArrayStartVariable.Checked = True
        End If
        If modDeclaration.strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Constant" Then
            txtArrayLengthConstant.Text = modDeclaration.strLogicCell_ReadFromFile_ResultVariable_ArrayLength(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex)
            optArrayLengthConstant.Checked = True

        End If
        If modDeclaration.strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Variable" Then
            cboArrayLengthVariable.Text = modDeclaration.strLogicCell_ReadFromFile_ResultVariable_ArrayLength(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex)
            optArrayLengthVariable.Checked = True

        End If

        ' For the file spec groups, all three options are set explicitly, so exactly one ends up
        ' selected whatever the container layout. Device restores no text, since cmdOk_Click
        ' stores an empty value for it.
        If modDeclaration.strLogicCell_ReadFromFile_FileSpecPath_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Constant" Then
            txtFileSpecPathConstant.Text = modDeclaration.strLogicCell_ReadFromFile_FileSpecPath(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex)
            optFileSpecPathTypeConstant.Checked = True
            optFileSpecPathTypeDevice.Checked = False
            optFileSpecPathTypeVariable.Checked = False
        End If
        ' A Device path leaves the constant text box at the empty default from SetDefaultValues.
        If modDeclaration.strLogicCell_ReadFromFile_FileSpecPath_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Device" Then
            optFileSpecPathTypeConstant.Checked = False
            optFileSpecPathTypeDevice.Checked = True
            optFileSpecPathTypeVariable.Checked = False
        End If
        ' The variable name goes into the combo text even if it is not among the listed non-array
        ' variables. cmdOk_Click will reject it later if GetVariableIndex cannot find it.
        If modDeclaration.strLogicCell_ReadFromFile_FileSpecPath_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Variable" Then
            cboFileSpecPathVariable.Text = modDeclaration.strLogicCell_ReadFromFile_FileSpecPath(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex)
            optFileSpecPathTypeConstant.Checked = False
            optFileSpecPathTypeDevice.Checked = False
            optFileSpecPathTypeVariable.Checked = True
        End If


        ' Same restoration pattern for the file name, using the file name type string.
        If modDeclaration.strLogicCell_ReadFromFile_FileSpecFilename_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Constant" Then
            txtFileSpecFilenameConstant.Text = modDeclaration.strLogicCell_ReadFromFile_FileSpecFilename(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex)
            optFileSpecFileNameTypeConstant.Checked = True
            optFileSpecFilenameTypeDevice.Checked = False
            optFileSpecFilenameTypeVariable.Checked = False
        End If
        If modDeclaration.strLogicCell_ReadFromFile_FileSpecFilename_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Device" Then
            optFileSpecFileNameTypeConstant.Checked = False
            optFileSpecFilenameTypeDevice.Checked = True
            optFileSpecFilenameTypeVariable.Checked = False
        End If
        If modDeclaration.strLogicCell_ReadFromFile_FileSpecFilename_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Variable" Then
            cboFileSpecFilenameVariable.Text = modDeclaration.strLogicCell_ReadFromFile_FileSpecFilename(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex)
            optFileSpecFileNameTypeConstant.Checked = False
            optFileSpecFilenameTypeDevice.Checked = False
            optFileSpecFilenameTypeVariable.Checked = True
        End If

        ' Same restoration pattern for the file extension.
        If modDeclaration.strLogicCell_ReadFromFile_FileSpecFileextension_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Constant" Then
            txtFileSpecFileextensionConstant.Text = modDeclaration.strLogicCell_ReadFromFile_FileSpecFileextension(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex)
            optFileSpecFileextensionTypeConstant.Checked = True
            optFileSpecFileextensionTypeDevice.Checked = False
            optFileSpecFileextensionTypeVariable.Checked = False
        End If
        If modDeclaration.strLogicCell_ReadFromFile_FileSpecFileextension_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Device" Then
            optFileSpecFileextensionTypeConstant.Checked = False
            optFileSpecFileextensionTypeDevice.Checked = True
            optFileSpecFileextensionTypeVariable.Checked = False
        End If
        If modDeclaration.strLogicCell_ReadFromFile_FileSpecFileextension_Type(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex) = "Variable" Then
            cboFileSpecFileExtensionVariable.Text = modDeclaration.strLogicCell_ReadFromFile_FileSpecFileextension(modDeclaration.intCurrentLogicIndex, modDeclaration.intCurrentLogicCellIndex)
            optFileSpecFileextensionTypeConstant.Checked = False
            optFileSpecFileextensionTypeDevice.Checked = False
            optFileSpecFileextensionTypeVariable.Checked = True

        End If

    End Sub

    ''' <summary>
    ''' All six DrawItem handlers pass the event straight to the shared drawing routine, so every
    ''' owner-drawn list in this form is painted the same way.
    ''' </summary>
    Private Sub cboArrayLengthVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboArrayLengthVariable.DrawItem
        Call modFunctions.CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboArrayStartVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboArrayStartVariable.DrawItem
        Call modFunctions.CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboFileSpecFileExtensionVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboFileSpecFileExtensionVariable.DrawItem
        Call modFunctions.CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboFileSpecFilenameVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboFileSpecFilenameVariable.DrawItem
        Call modFunctions.CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboFileSpecPathVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboFileSpecPathVariable.DrawItem
        Call modFunctions.CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboResultVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboResultVariable.DrawItem
        Call modFunctions.CommonComboBoxLogic(sender, e)
    End Sub

    ''' <summary>
    ''' Rebuilds only the result list, using the same filter as LoadData, so the choices always
    ''' match the current check box state.
    ''' </summary>
    Private Sub chkResultVariableTypeArray_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkResultVariableTypeArray.CheckedChanged
        Dim i As Short
        Dim intMaxVariables As Short

        ' Clearing the list without also clearing the text would leave a name of the wrong kind
        ' selected, such as a plain variable after switching to arrays.
        cboResultVariable.Items.Clear()
        ' This blanking is why LoadData sets the result text only after it has set the check box.
        cboResultVariable.Text = ""

        ' The variable count is the sum of user and system variables. When the sum is zero, the
        ' list stays empty and cmdOk_Click will reject the blank result.
        If modDeclaration.intCurrentNumberOfVars + modDeclaration.intCurrentNumberOfSystemVars > 0 Then
            intMaxVariables = modDeclaration.intCurrentNumberOfVars + modDeclaration.intCurrentNumberOfSystemVars
            For i = 1 To intMaxVariables
                ' The branches select non-array names when the box is unchecked and array names
                ' when it is checked. Each variable therefore lands in the list at most once.
                If modDeclaration.strVarType(i) = "Array" Then
                Else
                    If chkResultVariableTypeArray.CheckState = 0 Then
                        cboResultVariable.Items.Add((modDeclaration.strVarName(i)))
                    End If
                End If
                If chkResultVariableTypeArray.CheckState = 1 Then
                    If modDeclaration.strVarType(i) = "Array" Then
                        cboResultVariable.Items.Add((modDeclaration.strVarName(i)))
                    End If
                End If
            Next i

        End If
    End Sub
End Class
