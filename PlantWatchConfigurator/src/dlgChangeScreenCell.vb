' Edits the screen-control settings of one logic cell, chosen by the shared indices
' intCurrentLogicIndex and intCurrentLogicCellIndex, which must be set before the form loads. On
' load, LoadData fills the two source lists from the shared variable and GUI tables, applies
' defaults and then overwrites them with the cell's stored action, source type and source. OK
' checks the choices and, only if they pass, writes the same three fields back into the shared
' per-cell arrays and closes. Cancel closes without writing, so the arrays keep their earlier
' values.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class dlgChangeScreenCell
	Inherits System.Windows.Forms.Form
	
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	
	Private Sub cmdCancell_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancell.Click
		Me.Close()
	End Sub
	
	''' <summary>
	''' Collects every validation failure into blnOK so the user may see several messages in one
	''' click, and writes nothing unless all checks pass.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		
		Dim blnOK As Boolean
        Dim intTemp As Short
        Dim blnActionIsChecked As Boolean
		
		blnOK = True
		
        blnActionIsChecked = False
        If optChangeScreen.Checked = True Then blnActionIsChecked = True
        If optPrintScreen.Checked = True Then blnActionIsChecked = True
        If optPrintScreenInt.Checked = True Then blnActionIsChecked = True
        If optMaximize.Checked = True Then blnActionIsChecked = True
        If optMinimize.Checked = True Then blnActionIsChecked = True
        If blnActionIsChecked = False Then
            MsgBox("You must choose one Action")
            blnOK = False
        End If

        ' Source checks apply only to ChangeScreen; the other actions are accepted with any source
        ' selection.
        If optChangeScreen.Checked = True Then

            If optSourceTypeVariable.Checked = True Then
                intTemp = GetVariableIndex(cboSourceVariable.Text)
                ' A result below 1 is treated as no variable chosen, for example when the typed
                ' text matches no variable name.
                If intTemp < 1 Then
                    MsgBox("You must choose a Variable for the Source Value")
                    blnOK = False
                End If
            End If

            If optSourceTypeConstant.Checked = False And optSourceTypeDevice.Checked = False And optSourceTypeVariable.Checked = False Then
                MsgBox("You must choose a Source Value type")
                blnOK = False
            End If

        End If

        If blnOK = True Then

            ' The action string stored here must match the strings LoadData compares against, or
            ' the cell reopens showing the defaults.
            If optChangeScreen.Checked = True Then
                strLogicCell_ScreenControl_Action(intCurrentLogicIndex, intCurrentLogicCellIndex) = "ChangeScreen"
                If optSourceTypeConstant.Checked = True Then
                    strLogicCell_ScreenControl_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                    strLogicCell_ScreenControl_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSourceConstant.Text
                End If
                If optSourceTypeDevice.Checked = True Then
                    strLogicCell_ScreenControl_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
                    strLogicCell_ScreenControl_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
                End If

                If optSourceTypeVariable.Checked = True Then
                    strLogicCell_ScreenControl_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                    strLogicCell_ScreenControl_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSourceVariable.Text
                End If
            Else
                ' Non-ChangeScreen actions start from an empty Constant source.
                strLogicCell_ScreenControl_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_ScreenControl_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
            End If

            ' Each action option is tested separately; whichever is checked sets the stored
            ' action.
            If optPrintScreen.Checked = True Then strLogicCell_ScreenControl_Action(intCurrentLogicIndex, intCurrentLogicCellIndex) = "PrintScreen"
            If optPrintScreenInt.Checked = True Then strLogicCell_ScreenControl_Action(intCurrentLogicIndex, intCurrentLogicCellIndex) = "PrintScreenInt"
            If optMinimize.Checked = True Then strLogicCell_ScreenControl_Action(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Minimize"
            If optMaximize.Checked = True Then strLogicCell_ScreenControl_Action(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Maximize"

            ' Runs for every action, so the checked source-type option decides the final stored
            ' source type and source; the empty Constant reset above remains only when no
            ' source-type option is checked.
            If optSourceTypeConstant.Checked = True Then
                strLogicCell_ScreenControl_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_ScreenControl_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSourceConstant.Text
            End If

            If optSourceTypeDevice.Checked = True Then
                ' A Device source stores no text, only its type.
                strLogicCell_ScreenControl_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
                strLogicCell_ScreenControl_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
            End If

            If optSourceTypeVariable.Checked = True Then
                strLogicCell_ScreenControl_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_ScreenControl_Source(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSourceVariable.Text
            End If


            Me.Close()

        End If
		
	End Sub
	''' <summary>
	''' Records the current cell's indices as the copy position.
	''' </summary>
	Private Sub cmdCopy_Click()
		
		intCopyLogicIndex = intCurrentLogicIndex
		intCopyLogicCellIndex = intCurrentLogicCellIndex
		
	End Sub
	Private Sub dlgChangeScreenCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		LoadData()
	End Sub
	''' <summary>
	''' Gives the fallback state used when the cell's stored action or source type matches none of
	''' the known strings, such as an empty string.
	''' </summary>
	Public Sub SetDefaultValues()
		
		optPrintScreen.Checked = True
		cboSourceConstant.Text = ""
		optSourceTypeConstant.Checked = True
		
	End Sub
	Public Sub LoadData()
		
        Dim intTemp As Short

		' Clearing first keeps repeated LoadData calls from listing entries twice.
		cboSourceVariable.Items.Clear()
		cboSourceConstant.Items.Clear()
		
		' Defaults go in before the stored values so that any field the cell has not set keeps a
		' valid selection; for example, stored action "Minimize" with an empty source type shows
		' Minimize with Constant checked and an empty constant.
		SetDefaultValues()
		
		' Owner drawing makes the combo raise DrawItem, which is passed to CommonComboBoxLogic
		' below.
		cboSourceVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
		
		If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
			' The shared tables are 1-based and hold user variables followed by system variables;
			' Array-typed entries are left out, so list positions need not match table indices.
			For intTemp = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
				If strVarType(intTemp) <> "Array" Then
					cboSourceVariable.Items.Add(strVarName(intTemp))
				End If
			Next intTemp
		End If
		
		If intCurrentNumberOfGUIs > 0 Then
			For intTemp = 1 To intCurrentNumberOfGUIs
				' The constant source list offers GUI names, though the text may also hold a value
				' not in the list.
				cboSourceConstant.Items.Add(strGUI_Name(intTemp))
			Next intTemp
		End If
		
		If strLogicCell_ScreenControl_Action(intCurrentLogicIndex, intCurrentLogicCellIndex) = "ChangeScreen" Then optChangeScreen.Checked = True
		If strLogicCell_ScreenControl_Action(intCurrentLogicIndex, intCurrentLogicCellIndex) = "PrintScreen" Then optPrintScreen.Checked = True
		If strLogicCell_ScreenControl_Action(intCurrentLogicIndex, intCurrentLogicCellIndex) = "PrintScreenInt" Then optPrintScreenInt.Checked = True
		If strLogicCell_ScreenControl_Action(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Minimize" Then optMinimize.Checked = True
		If strLogicCell_ScreenControl_Action(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Maximize" Then optMaximize.Checked = True
		
        ' Source text is restored only for Constant and Variable; Device carries no source text.
        If strLogicCell_ScreenControl_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            cboSourceConstant.Text = strLogicCell_ScreenControl_Source(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optSourceTypeConstant.Checked = True
        End If
        If strLogicCell_ScreenControl_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then optSourceTypeDevice.Checked = True
        If strLogicCell_ScreenControl_Source_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboSourceVariable.Text = strLogicCell_ScreenControl_Source(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optSourceTypeVariable.Checked = True
        End If

	End Sub
	
	Private Sub cboSourceVariable_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboSourceVariable.DrawItem
		
		CommonComboBoxLogic(sender, e)
		
	End Sub
End Class
