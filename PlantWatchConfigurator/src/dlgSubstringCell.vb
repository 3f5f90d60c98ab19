' Edits one substring logic cell, which takes a source string, a starting character position and a
' length, and writes the result to a destination variable. The cell's settings live in shared
' two-dimensional arrays indexed by intCurrentLogicIndex and intCurrentLogicCellIndex. On load,
' LoadData resets the controls, fills the four variable combo boxes from the shared variable
' tables, then restores whatever the arrays hold for this cell. On OK, every part is checked, and
' only if all checks pass is each part written back as a "Constant", "Device" or "Variable" tag
' plus its value.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Friend Class dlgSubstringCell
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Cancel closes without touching the shared arrays, so the cell keeps the settings it had
	''' before the dialog opened.
	''' </summary>
	Private Sub cmdCancell_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancell.Click
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		' Each failed check overwrites StrError, so when several checks fail only the message from
		' the last failing check is shown. For example, if both the Length check and the
		' destination check fail, the user sees the Output Variable message.
		Dim StrError As String
		Dim OK_To_Save As Boolean
        Dim varIndex As Short

        OK_To_Save = True

        ' SetDefaultValues checks a Constant option for each part, so these three checks only
        ' matter when no option in a group is selected.
        If optSourceTypeConstant.Checked = False And optSourceTypeDevice.Checked = False And optSourceTypeVariable.Checked = False Then
            StrError = "You must choose a Source String type"
            OK_To_Save = False
        End If

        If optStartCharTypeConstant.Checked = False And optStartCharTypeDevice.Checked = False And optStartCharTypeVariable.Checked = False Then
            StrError = "You must choose a Starting Character Position type"
            OK_To_Save = False
        End If

        If optLengthTypeConstant.Checked = False And optLengthTypeDevice.Checked = False And optLengthTypeVariable.Checked = False Then
            StrError = "You must choose a Length type"
            OK_To_Save = False
        End If

        If optSourceTypeVariable.Checked = True Then
            ' GetVariableIndex is given the combo's typed text, and a returned index below 1 is
            ' treated as an unknown variable name.
            varIndex = GetVariableIndex(cboSourceVariable.Text)
            If varIndex < 1 Then
                StrError = "You must enter a valid Variable Name for the Source String"
                OK_To_Save = False
            End If
        End If

        If optStartCharTypeVariable.Checked = True Then
            varIndex = GetVariableIndex(cboStartCharVariable.Text)
            If varIndex < 1 Then
                StrError = "You must enter a valid Variable Name for Starting Character Position"
                OK_To_Save = False
            End If
        End If

        If optLengthTypeVariable.Checked = True Then
            varIndex = GetVariableIndex(cboLengthVariable.Text)
            If varIndex < 1 Then
                StrError = "You must enter a valid Variable Name for Length"
                OK_To_Save = False
            End If
        End If

        ' The destination is checked on every OK, whatever options are chosen, because it has no
        ' Constant or Device alternative.
        varIndex = GetVariableIndex(cboDestVariable.Text)
        If varIndex < 1 Then
            StrError = "You must enter a valid Variable Name for Output Variable"
            OK_To_Save = False
        End If

        ' Nothing is written until every check has passed, so a rejected OK leaves the cell's
        ' stored settings unchanged and the dialog open for correction.
        If OK_To_Save = True Then
            If optSourceTypeConstant.Checked = True Then
                strLogicCell_SubString_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_SubString_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtSourceConstant.Text
            End If
            If optSourceTypeDevice.Checked = True Then
                ' Device stores an empty value with its tag, so no leftover constant or variable
                ' name stays paired with the Device type.
                strLogicCell_SubString_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
                strLogicCell_SubString_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
            End If
            If optSourceTypeVariable.Checked = True Then
                strLogicCell_SubString_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_SubString_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSourceVariable.Text
            End If

            If optStartCharTypeConstant.Checked = True Then
                strLogicCell_SubString_StartChar_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_SubString_StartChar(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtStartcharConstant.Text
            End If
            If optStartCharTypeDevice.Checked = True Then
                strLogicCell_SubString_StartChar(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
                strLogicCell_SubString_StartChar_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
            End If
            If optStartCharTypeVariable.Checked = True Then
                strLogicCell_SubString_StartChar_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_SubString_StartChar(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboStartCharVariable.Text
            End If

            If optLengthTypeConstant.Checked = True Then
                strLogicCell_SubString_Length_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_SubString_Length(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtLengthConstant.Text
            End If
            If optLengthTypeDevice.Checked = True Then
                strLogicCell_SubString_Length(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
                strLogicCell_SubString_Length_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
            End If
            If optLengthTypeVariable.Checked = True Then
                strLogicCell_SubString_Length_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_SubString_Length(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboLengthVariable.Text
            End If

            ' The destination is stored as a bare variable name, with no type tag alongside it.
            strLogicCell_SubString_Dest(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboDestVariable.Text

            Me.Close()
        Else
            ' The dialog stays open after the message so the user can fix the input and press OK
            ' again.
            MsgBox(StrError)
        End If
	End Sub
	
	Private Sub dlgSubstringCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The caption is built from shared values for the current logic chart, device and cell
        ' name, so those values must be set before the form loads.
        Me.Text = "Substring Cell Editor - [Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"
        LoadData()
    End Sub
	
	''' <summary>
	''' Puts every part back to Constant with blank text. The start and length variable combo texts
	''' are not cleared here.
	''' </summary>
	Public Sub SetDefaultValues()
		txtSourceConstant.Text = ""
		optSourceTypeConstant.Checked = True
		txtStartcharConstant.Text = ""
		optStartCharTypeConstant.Checked = True
		txtLengthConstant.Text = ""
		optLengthTypeConstant.Checked = True
		cboSourceVariable.Text = ""
		cboDestVariable.Text = ""
	End Sub

	Public Sub LoadData()
        Dim i As Short

        ' Owner-draw mode makes these combos raise DrawItem, which the handlers at the end pass to
        ' CommonComboBoxLogic.
        cboDestVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboLengthVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboSourceVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboStartCharVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable

        ' Defaults are applied first, so a cell whose stored type matches none of the three tags
        ' shows Constant with empty fields.
        SetDefaultValues()

        ' The lists are cleared so that calling LoadData again does not add every name a second
        ' time.
        cboSourceVariable.Items.Clear()
        cboDestVariable.Items.Clear()
        cboStartCharVariable.Items.Clear()
        cboLengthVariable.Items.Clear()

        ' The variable arrays are read from index 1. With 5 user variables and 3 system variables,
        ' i runs from 1 to 8, and any entry typed "Array" is left out of all four lists.
        If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
            ' The loop covers the user variables and the system variables counted after them.
            For i = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
                If strVarType(i) <> "Array" Then
                    cboSourceVariable.Items.Add(strVarName(i))
                    cboDestVariable.Items.Add(strVarName(i))
                    cboStartCharVariable.Items.Add(strVarName(i))
                    cboLengthVariable.Items.Add(strVarName(i))
                End If
            Next i
        End If

        ' For a Constant part, the stored value goes into the text box and the Constant option is
        ' checked. The text is assigned twice, with the same result.
        If strLogicCell_SubString_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtSourceConstant.Text = strLogicCell_SubString_Source(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optSourceTypeConstant.Checked = True
            optSourceTypeDevice.Checked = False
            optSourceTypeVariable.Checked = False
            txtSourceConstant.Text = strLogicCell_SubString_Source(intCurrentLogicIndex, intCurrentLogicCellIndex)
        End If

        ' For a Device part, only the option is set, because Device stores no value.
        If strLogicCell_SubString_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optSourceTypeConstant.Checked = False
            optSourceTypeDevice.Checked = True
            optSourceTypeVariable.Checked = False
        End If

        ' For a Variable part, the combo text is set directly, so the stored name appears even if
        ' it is not among the listed items.
        If strLogicCell_SubString_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboSourceVariable.Text = strLogicCell_SubString_Source(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optSourceTypeConstant.Checked = False
            optSourceTypeDevice.Checked = False
            optSourceTypeVariable.Checked = True
        End If

        ' The start position follows the same three-way restore as the source.
        If strLogicCell_SubString_StartChar_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtStartcharConstant.Text = strLogicCell_SubString_StartChar(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optStartCharTypeConstant.Checked = True
            optStartCharTypeDevice.Checked = False
            optStartCharTypeVariable.Checked = False
            txtStartcharConstant.Text = strLogicCell_SubString_StartChar(intCurrentLogicIndex, intCurrentLogicCellIndex)
        End If

        If strLogicCell_SubString_StartChar_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optStartCharTypeConstant.Checked = False
            optStartCharTypeDevice.Checked = True
            optStartCharTypeVariable.Checked = False
        End If

        If strLogicCell_SubString_StartChar_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboStartCharVariable.Text = strLogicCell_SubString_StartChar(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optStartCharTypeConstant.Checked = False
            optStartCharTypeDevice.Checked = False
            optStartCharTypeVariable.Checked = True
        End If

        ' The length follows the same three-way restore as the source.
        If strLogicCell_SubString_Length_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtLengthConstant.Text = strLogicCell_SubString_Length(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optLengthTypeConstant.Checked = True
            optLengthTypeDevice.Checked = False
            optLengthTypeVariable.Checked = False
            txtLengthConstant.Text = strLogicCell_SubString_Length(intCurrentLogicIndex, intCurrentLogicCellIndex)
        End If

        If strLogicCell_SubString_Length_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optLengthTypeConstant.Checked = False
            optLengthTypeDevice.Checked = True
            optLengthTypeVariable.Checked = False
        End If

        If strLogicCell_SubString_Length_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboLengthVariable.Text = strLogicCell_SubString_Length(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optLengthTypeConstant.Checked = False
            optLengthTypeDevice.Checked = False
            optLengthTypeVariable.Checked = True
        End If

        ' The destination is restored unconditionally. An empty stored name leaves the combo
        ' blank, which fails the destination check at OK.
        cboDestVariable.Text = strLogicCell_SubString_Dest(intCurrentLogicIndex, intCurrentLogicCellIndex)
    End Sub
	
	''' <summary>
	''' All four DrawItem handlers pass the event to CommonComboBoxLogic. The parentheses around
	''' sender make it an expression argument rather than a direct variable reference.
	''' </summary>
	Private Sub cboDestVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboDestVariable.DrawItem
		CommonComboBoxLogic((sender), e)
	End Sub
	
	Private Sub cboLengthVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboLengthVariable.DrawItem
		CommonComboBoxLogic((sender), e)
	End Sub
	
	Private Sub cboSourceVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboSourceVariable.DrawItem
		CommonComboBoxLogic((sender), e)
	End Sub
	
	Private Sub cboStartCharVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboStartCharVariable.DrawItem
		CommonComboBoxLogic((sender), e)
	End Sub
End Class
