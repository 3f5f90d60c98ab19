Option Strict Off
Option Explicit On

''' <summary>
''' Editor for one List logic cell. It reads and writes the List_* entry at intCurrentLogicIndex
''' and intCurrentLogicCellIndex, so both must be set before the dialog is shown.
''' </summary>
Friend Class dlgListCell
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closing here writes nothing, so the List arrays keep their previous values.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        ' Every check below overwrites StrError, so only the last failure found is shown. Example:
        ' no operation chosen and an invalid output variable report only the output variable
        ' message.
        Dim StrError As String = ""
        Dim OK_To_Save As Boolean = True

        ' The name is checked only when the Variable option is chosen. Constant text is not
        ' checked, so an empty constant passes.
        If optSourceTypeVariable.Checked = True AndAlso GetVariableIndex(cboSourceVariable.Text) < 1 Then
            StrError = "You must enter a valid Variable Name for the Source"
            OK_To_Save = False
        End If
        If optDefaultValueTypeVariable.Checked = True AndAlso GetVariableIndex(cboDefaultValueVariable.Text) < 1 Then
            StrError = "You must enter a valid Variable Name for the Default Value"
            OK_To_Save = False
        End If
        ' A False result from LogicDataCheck_List_Operation for the chosen text blocks the save.
        If LogicDataCheck_List_Operation(cboOperation.Text) = False Then
            StrError = "You must choose an Operation"
            OK_To_Save = False
        End If
        ' The array variable, the length and the output variable are always required, whatever the
        ' source options are.
        If GetVariableIndex(cboArrayVariable.Text) < 1 Then
            StrError = "You must enter a valid Array Variable"
            OK_To_Save = False
        End If
        ' The length is stored as the typed text. IsNumeric accepts forms such as "10", "-3" or
        ' "1.5", and it rejects empty text.
        If Not IsNumeric(txtLength.Text) Then
            StrError = "The Length must be numeric"
            OK_To_Save = False
        End If
        If GetVariableIndex(cboOutputVariable.Text) < 1 Then
            StrError = "You must enter a valid Variable Name for the Output Variable"
            OK_To_Save = False
        End If

        ' Either all eight entries are written or none are, because any failed check leaves
        ' OK_To_Save False.
        If OK_To_Save = True Then
            ' The type string comes from the Constant and Variable options only. SourceValue is
            ' given the matching text box or combo for each option.
            strLogicCell_List_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = SourceType(optSourceTypeConstant, optSourceTypeVariable)
            strLogicCell_List_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = SourceValue(optSourceTypeConstant, txtSourceConstant, optSourceTypeVariable, cboSourceVariable)
            strLogicCell_List_DefaultValue_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = SourceType(optDefaultValueTypeConstant, optDefaultValueTypeVariable)
            strLogicCell_List_DefaultValue(intCurrentLogicIndex, intCurrentLogicCellIndex) = SourceValue(optDefaultValueTypeConstant, txtDefaultValueConstant, optDefaultValueTypeVariable, cboDefaultValueVariable)
            strLogicCell_List_Operation(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboOperation.Text
            strLogicCell_List_ArrayVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboArrayVariable.Text
            strLogicCell_List_Length(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtLength.Text
            strLogicCell_List_OutputVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboOutputVariable.Text
            Me.Close()
        Else
            MsgBox(StrError)
        End If
    End Sub

    Private Sub dlgListCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The caption is built from the public chart, device and cell names, which the caller sets
        ' before showing the dialog.
        Me.Text = "List Cell Editor - [Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"
        LoadData()
    End Sub

    ''' <summary>
    ''' Fills the lists and shows the stored settings of the current cell. An unset type shows as
    ''' an empty Constant.
    ''' </summary>
    Public Sub LoadData()
        Dim i As Integer

        ' Owner drawn combos paint their items only through the DrawItem handler at the end of the
        ' class.
        cboSourceVariable.DrawMode = DrawMode.OwnerDrawVariable
        cboDefaultValueVariable.DrawMode = DrawMode.OwnerDrawVariable
        cboArrayVariable.DrawMode = DrawMode.OwnerDrawVariable
        cboOutputVariable.DrawMode = DrawMode.OwnerDrawVariable

        cboOperation.Items.Clear()
        ' The stored operation is matched against these exact strings when the cell is loaded, so
        ' renaming one means a saved cell loads with no operation selected.
        cboOperation.Items.AddRange(New Object() {"InsertIntoStartPosition", "InsertIntoEndPosition", "ExtractFromStartPosition",
            "ExtractFromEndPosition", "ExtractFromFoundPosition", "SearchForValue", "ClearList", "GetCurrentCount"})

        cboSourceVariable.Items.Clear()
        cboDefaultValueVariable.Items.Clear()
        cboArrayVariable.Items.Clear()
        cboOutputVariable.Items.Clear()
        ' System variables follow the user ones. Example: 5 user and 3 system variables give
        ' indexes 1 to 8. When the total is 0, all four lists stay empty.
        If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
            ' The list itself is an Array variable; the other fields take single values.
            For i = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
                ' The array combo gets only Array variables, and the three single-value combos get
                ' all the others. No variable appears in both.
                If strVarType(i) = "Array" Then
                    cboArrayVariable.Items.Add(strVarName(i))
                Else
                    cboSourceVariable.Items.Add(strVarName(i))
                    cboDefaultValueVariable.Items.Add(strVarName(i))
                    cboOutputVariable.Items.Add(strVarName(i))
                End If
            Next i
        End If

        ' ShowSource receives the stored type and value with the Constant, Variable and Device
        ' controls of one field. The same call shape is used for the default value below.
        ShowSource(strLogicCell_List_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex), strLogicCell_List_Source(intCurrentLogicIndex, intCurrentLogicCellIndex),
                   optSourceTypeConstant, txtSourceConstant, optSourceTypeVariable, cboSourceVariable, optSourceTypeDevice)
        ShowSource(strLogicCell_List_DefaultValue_Type(intCurrentLogicIndex, intCurrentLogicCellIndex), strLogicCell_List_DefaultValue(intCurrentLogicIndex, intCurrentLogicCellIndex),
                   optDefaultValueTypeConstant, txtDefaultValueConstant, optDefaultValueTypeVariable, cboDefaultValueVariable, optDefaultValueTypeDevice)
        ' Appending "" turns an unset entry into an empty string for IndexOf. No match gives -1,
        ' which leaves no operation selected.
        cboOperation.SelectedIndex = cboOperation.Items.IndexOf(strLogicCell_List_Operation(intCurrentLogicIndex, intCurrentLogicCellIndex) & "")
        ' The text is set directly, so a stored name that is no longer in the list still shows and
        ' fails the index check on OK.
        cboArrayVariable.Text = strLogicCell_List_ArrayVariable(intCurrentLogicIndex, intCurrentLogicCellIndex)
        txtLength.Text = strLogicCell_List_Length(intCurrentLogicIndex, intCurrentLogicCellIndex)
        cboOutputVariable.Text = strLogicCell_List_OutputVariable(intCurrentLogicIndex, intCurrentLogicCellIndex)
    End Sub

    Private Sub cboVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboSourceVariable.DrawItem, cboDefaultValueVariable.DrawItem, cboArrayVariable.DrawItem, cboOutputVariable.DrawItem
        ' Index is -1 when there is no item to draw, for example the edit area with nothing
        ' selected, so CommonComboBoxLogic only ever receives a real item.
        If e.Index >= 0 Then CommonComboBoxLogic(sender, e)
    End Sub
End Class
