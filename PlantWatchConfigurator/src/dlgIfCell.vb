' Edits one If logic cell, the one picked by intCurrentLogicIndex and intCurrentLogicCellIndex in
' shared two-dimensional string arrays. On load, LoadData sets defaults, fills the combo boxes,
' then overwrites the defaults with whatever the arrays hold for that cell. cmdOK_Click checks the
' choices and writes the source, operator, Contains variables and compared-to values back to the
' same slots only when every check passes. Cancel closes without writing, and a timer keeps Frame3
' shown only while the operator text is "Contains".
Imports VB = Microsoft.VisualBasic

Friend Class dlgIfCell
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closing here leaves the arrays untouched, so the cell keeps its earlier settings.
    ''' </summary>
    Private Sub cmdCancell_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancell.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Every check runs even after one fails, so the user may see several message boxes in a row;
    ''' Result must still be True at the end for anything to be saved.
    ''' </summary>
    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click

        Dim Result As Boolean = True
        Dim tmpVarIndex As Short

        'make sure some variables are chosen  
        'check Source Value
        If optSourceTypeVariable.Checked = True Then
            ' A variable counts as chosen only when GetVariableIndex returns 1 or more for the
            ' combo text, so text typed in that names no listed variable is caught here.
            tmpVarIndex = GetVariableIndex(cboSourceVariable.Text)
            If tmpVarIndex < 1 Then
                MsgBox("You must choose a Variable for the Source Value")
                Result = False
            End If
        End If
        'check Compared To
        If optComparedToTypeVariable.Checked = True Then
            tmpVarIndex = GetVariableIndex(cboComparedToVariable.Text)
            If tmpVarIndex < 1 Then
                MsgBox("You must choose a Variable for the Compared To Value")
                Result = False
            End If
        End If
        'check Type Radio buttons
        If optSourceTypeConstant.Checked = False And optSourceTypeDevice.Checked = False And optSourceTypeVariable.Checked = False Then
            MsgBox("You must choose a Source Value type")
            Result = False
        End If
        If optComparedToTypeConstant.Checked = False And optComparedToTypeDevice.Checked = False And optComparedToTypeVariable.Checked = False Then
            MsgBox("You must choose a Compared To type")
            Result = False
        End If
        'Check Compare Operator
        Dim Result2 As Boolean = False
        ' The operator must match one of the ten strings LoadData puts in the list exactly, so
        ' typed text such as "==" or "contains " fails the check.
        If cboCompareOperator.Text = "=" Then Result2 = True
        If cboCompareOperator.Text = ">" Then Result2 = True
        If cboCompareOperator.Text = "<" Then Result2 = True
        If cboCompareOperator.Text = "<>" Then Result2 = True
        If cboCompareOperator.Text = "DoesNotContain" Then Result2 = True
        If cboCompareOperator.Text = "Contains" Then Result2 = True
        If cboCompareOperator.Text = "LogicalOr2Tags" Then Result2 = True
        If cboCompareOperator.Text = "LogicalAnd2Tags" Then Result2 = True
        If cboCompareOperator.Text = "Prefix- NotDone" Then Result2 = True
        If cboCompareOperator.Text = "Suffix- NotDone" Then Result2 = True
        If Result2 = False Then
            MsgBox("You must choose a valid Compare Operator")
            Result = False
        End If

        If Result = True Then
            'set the source type
            If optSourceTypeConstant.Checked = True Then
                ' Each type stores a tag and a value: Constant keeps the text box, Variable keeps
                ' the variable name, and Device keeps an empty value.
                strLogicCell_If_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_If_Source_(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtSourceConstant.Text
            End If
            If optSourceTypeDevice.Checked = True Then
                ' The value is cleared so that a constant or variable name saved earlier does not
                ' stay behind once the type is Device.
                strLogicCell_If_Source_(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
                strLogicCell_If_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
            End If
            If optSourceTypeVariable.Checked = True Then
                strLogicCell_If_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_If_Source_(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSourceVariable.Text
            End If
            'set the compare operator type
            strLogicCell_If_CompareOperator(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboCompareOperator.Text
            ' Both Contains variable names are saved whatever operator is chosen, so a cell that
            ' used Contains before keeps them after the operator changes.
            strLogicCell_If_ContainsStartPositionVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboContainsStartpositionVariable.Text
            strLogicCell_If_ContainsInstanceCountVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboContainsInstancecountVariable.Text

            'set the compared to type
            If optComparedToTypeConstant.Checked = True Then
                strLogicCell_If_ComparedTo_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_If_ComparedTo(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtComparedToConstant.Text
            End If
            If optComparedToTypeDevice.Checked = True Then
                strLogicCell_If_ComparedTo(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
                strLogicCell_If_ComparedTo_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
            End If
            If optComparedToTypeVariable.Checked = True Then
                strLogicCell_If_ComparedTo_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_If_ComparedTo(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboComparedToVariable.Text
            End If
            ' The dialog closes only on success, so after a failed check the user can fix the
            ' inputs without losing them.
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Remembers the current logic chart and cell indices as the copy pair.
    ''' </summary>
    Private Sub cmdCopy_Click()
        intCopyLogicIndex = intCurrentLogicIndex
        intCopyLogicCellIndex = intCurrentLogicCellIndex
    End Sub

	Private Sub dlgIfCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The title is built from shared names before LoadData fills the controls from the arrays.
        Me.Text = "If Cell Editor - [Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"
        LoadData()
    End Sub

    ''' <summary>
    ''' These values cover a cell whose stored type matches none of Constant, Device or Variable,
    ''' such as a new empty cell.
    ''' </summary>
    Public Sub SetDefaultValues()

        txtSourceConstant.Text = ""
        optSourceTypeConstant.Checked = True
        cboCompareOperator.Text = "="
        txtComparedToConstant.Text = ""
        optComparedToTypeConstant.Checked = True
 
    End Sub
	
    Public Sub LoadData()
        Dim tmp As Short

        SetDefaultValues()

        ' With owner drawing, the DrawItem handlers at the end of the class paint the items of
        ' both variable combo boxes.
        cboComparedToVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboSourceVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable

        'load up variables into comboboxes
        cboSourceVariable.Items.Clear()
        ' The lists are cleared first so that loading the data again does not add the names twice.
        cboComparedToVariable.Items.Clear()
        cboContainsStartpositionVariable.Items.Clear()
        cboContainsInstancecountVariable.Items.Clear()
        cboCompareOperator.Items.Clear()
        ' User and system variables share one index range, so 3 user and 2 system variables are
        ' read from indices 1 to 5. Variables of type Array are left out of all four lists.
        If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
            For tmp = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
                If strVarType(tmp) <> "Array" Then
                    cboSourceVariable.Items.Add(strVarName(tmp))
                    cboComparedToVariable.Items.Add(strVarName(tmp))
                    cboContainsStartpositionVariable.Items.Add(strVarName(tmp))
                    cboContainsInstancecountVariable.Items.Add(strVarName(tmp))
                End If
            Next
        End If

        'load up compare operator
        cboCompareOperator.Items.Add("=")
        ' This list and the check in cmdOK_Click must name the same strings, or a listed operator
        ' is rejected on OK.
        cboCompareOperator.Items.Add(">")
        cboCompareOperator.Items.Add("<")
        cboCompareOperator.Items.Add("<>")
        cboCompareOperator.Items.Add("DoesNotContain")
        cboCompareOperator.Items.Add("Contains")
        cboCompareOperator.Items.Add("LogicalOr2Tags")
        cboCompareOperator.Items.Add("LogicalAnd2Tags")
        cboCompareOperator.Items.Add("Prefix- NotDone")
        cboCompareOperator.Items.Add("Suffix- NotDone")

        'load up Source Value from strLogicCell_If_Source_
        If strLogicCell_If_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            ' A type string that matches none of the three cases leaves the defaults from
            ' SetDefaultValues in place.
            txtSourceConstant.Text = strLogicCell_If_Source_(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optSourceTypeConstant.Checked = True
        End If
        If strLogicCell_If_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optSourceTypeDevice.Checked = True
        End If
        If strLogicCell_If_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboSourceVariable.Text = strLogicCell_If_Source_(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optSourceTypeVariable.Checked = True
        End If

        'load up Compare Operator from strLogicCell_If_CompareOperator
        cboCompareOperator.Text = strLogicCell_If_CompareOperator(intCurrentLogicIndex, intCurrentLogicCellIndex)

        ' Only the Contains operator makes the two extra combo boxes visible and loads their saved
        ' variable names.
        If strLogicCell_If_CompareOperator(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Contains" Then
            cboContainsStartpositionVariable.Visible = True
            cboContainsStartpositionVariable.Text = strLogicCell_If_ContainsStartPositionVariable(intCurrentLogicIndex, intCurrentLogicCellIndex)
            cboContainsInstancecountVariable.Visible = True
            cboContainsInstancecountVariable.Text = strLogicCell_If_ContainsInstanceCountVariable(intCurrentLogicIndex, intCurrentLogicCellIndex)
        End If

        'load up Compared To
        If strLogicCell_If_ComparedTo_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtComparedToConstant.Text = strLogicCell_If_ComparedTo(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optComparedToTypeConstant.Checked = True
        End If
        If strLogicCell_If_ComparedTo_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optComparedToTypeDevice.Checked = True
        End If
        If strLogicCell_If_ComparedTo_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboComparedToVariable.Text = strLogicCell_If_ComparedTo(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optComparedToTypeVariable.Checked = True
        End If

        ' For the two-tag logical operators both frames are renamed as two source variables.
        ' Frame3 is hidden, and the timer also keeps it hidden because the operator is not
        ' Contains.
        If strLogicCell_If_CompareOperator(intCurrentLogicIndex, intCurrentLogicCellIndex) = "LogicalOr2Tags" Or strLogicCell_If_CompareOperator(intCurrentLogicIndex, intCurrentLogicCellIndex) = "LogicalAnd2Tags" Then
            Frame1.Text = "Source Variable 1"
            Frame2.Text = "Source Variable 2"
            Frame3.Visible = False
        Else
            Frame1.Text = "Source Value"
            Frame2.Text = "Compared To Value"
        End If

        ' The flag is compared with the string "True", so any other stored value hides the label.
        If strLogicControlCharsEnabled(intCurrentLogicIndex) = "True" Then
            lblNonPrintableASCIIEnabled.Visible = True
        Else
            lblNonPrintableASCIIEnabled.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The operator text is polled on each tick instead of waiting for a change event, so Frame3
    ''' also follows text typed into the combo box within one timer interval.
    ''' </summary>
    Private Sub tmrPositionFoundVisibility_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrPositionFoundVisibility.Tick
        If cboCompareOperator.Text = "Contains" Then
            Frame3.Visible = True
        Else
            Frame3.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Both owner-drawn combo boxes send their painting to the same shared routine.
    ''' </summary>
    Private Sub cboComparedToVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboComparedToVariable.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub

    Private Sub cboSourceVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboSourceVariable.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub
End Class
