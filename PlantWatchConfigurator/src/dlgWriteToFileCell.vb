' Edits the settings of one write-to-file logic cell, which are held in shared two-dimensional
' arrays indexed by intCurrentLogicIndex and intCurrentLogicCellIndex. On load, LoadData first
' applies defaults through SetDefaultValues and fills four variable combo boxes with the names of
' non-array variables. It then overrides the defaults with any stored type strings and values. OK
' checks that each Variable choice names a variable GetVariableIndex can find, then writes a type
' string ("Constant", "Device" or "Variable") and a value for the written value, path, filename
' and extension, plus the append and CRLF flags, before closing. Cancel closes without touching
' the arrays.
Option Strict Off
Option Explicit On

''' <summary>
''' The form depends on shared state being set before it opens: publicCurrentLogicName,
''' publicCurrentDevice and publictxtname for the title, and the two current indexes that pick which
''' cell is read and written.
''' </summary>
Friend Class dlgWriteToFileCell
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Runs every check in turn without stopping at the first failure, so a later failing check
	''' overwrites ErrorMessage and only the last message is shown. Example: an unknown value
	''' variable and an unknown path variable together show only the path message.
	''' </summary>
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		Dim DataOK As Boolean
		Dim ErrorMessage As String
		' VarIndex is reused for each lookup, and only whether it is below 1 matters here. The
		' index itself is never stored; the name from the combo text is stored instead.
		Dim VarIndex As Short

		' DataOK is True while every check passes. Any failed check sets it to False, and the
		' arrays are written only when it is still True.
		DataOK = True
		ErrorMessage = ""

        'field one validation - value to write
        If (optValueTypeConstant.Checked = False) And (optValueTypeVariable.Checked = False) And (optValueTypeDevice.Checked = False) Then
			ErrorMessage = "You must choose a Value To Write Type of Constant, Variable or Device"
			DataOK = False
		End If

		If optValueTypeVariable.Checked = True Then
			' GetVariableIndex maps the combo text to a variable index. The code treats any result
			' below 1 as no valid variable, which blocks the save.
			VarIndex = GetVariableIndex(cboValueVariable.Text)
			If VarIndex < 1 Then
				ErrorMessage = "You must have a valid Value Variable"
				DataOK = False
			End If
		End If

		'field two - file spec path
		If (optFileSpecPathTypeConstant.Checked = False) And (optFileSpecPathTypeVariable.Checked = False) And (optFileSpecPathTypeDevice.Checked = False) Then
			ErrorMessage = "You must choose a Value Source Type of Constant, Device or Variable"
			DataOK = False
		End If

		If optFileSpecPathTypeVariable.Checked = True Then
			VarIndex = GetVariableIndex(cboFileSpecPathVariable.Text)
			If VarIndex < 1 Then
				ErrorMessage = "You must have a valid File Spec File Path Variable"
				DataOK = False
			End If
		End If

		'field three - file spec file name
		If (optFileSpecPathTypeConstant.Checked = False) And (optFileSpecPathTypeVariable.Checked = False) And (optFileSpecPathTypeDevice.Checked = False) Then
			ErrorMessage = "You must choose a Value Source Type of Constant, Device or Variable"
			DataOK = False
		End If

		' The filename variable check depends only on the filename group's own Variable option and
		' its own combo box.
		If optFileSpecFilenameTypeVariable.Checked = True Then
			VarIndex = GetVariableIndex(cboFileSpecFilenameVariable.Text)
			If VarIndex < 1 Then
				ErrorMessage = "You must have a valid File Spec File Name Variable"
				DataOK = False
			End If
		End If

		'field four - file spec file extension
		If (optFileSpecPathTypeConstant.Checked = False) And (optFileSpecPathTypeVariable.Checked = False) And (optFileSpecPathTypeDevice.Checked = False) Then
			ErrorMessage = "You must choose a Value Source Type of Constant, Device or Variable"
			DataOK = False
		End If

		If optFileSpecFileextensionTypeVariable.Checked = True Then
			VarIndex = GetVariableIndex(cboFileSpecFileExtensionVariable.Text)
			If VarIndex < 1 Then
				ErrorMessage = "You must have a valid File Spec File Extension Variable"
				DataOK = False
			End If
		End If

		' Writing happens only after all checks pass. A rejected OK therefore leaves the cell's
		' stored settings as they were loaded and keeps the dialog open.
		If DataOK = True Then
			'fill array
			' FIRST - Field One
			If optValueTypeConstant.Checked = True Then
                ' Each branch writes both the type slot and the value slot, so a value from an
                ' earlier type does not survive a type change.
                strLogicCell_WriteToFile_Value_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_WriteToFile_Value(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtValueConstant.Text
            End If
			If optValueTypeDevice.Checked = True Then
                ' Device stores an empty value. When this type is read back, LoadData only selects
                ' the Device option, so no value is needed.
                strLogicCell_WriteToFile_Value(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
                strLogicCell_WriteToFile_Value_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
            End If
			If optValueTypeVariable.Checked = True Then
                strLogicCell_WriteToFile_Value_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                ' Stores the variable name exactly as it appears in the combo text, not its index.
                ' LoadData later puts this name back into the combo's Text.
                strLogicCell_WriteToFile_Value(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboValueVariable.Text
            End If
			' SECOND - Field Two
			If optAddcrlfYes.Checked = True Then
                strLogicCell_WriteToFile_Addcrlf(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Yes"
            End If
			If optAddcrlfNo.Checked = True Then
                strLogicCell_WriteToFile_Addcrlf(intCurrentLogicIndex, intCurrentLogicCellIndex) = "No"
            End If
			' Append is stored from one button alone: any state other than Append checked,
			' including New, is stored as "No". This matches LoadData, which treats every value
			' except "Yes" as a new file.
			If optFileSpecAppend.Checked = True Then
                strLogicCell_WriteToFile_Append(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Yes"
            Else
                strLogicCell_WriteToFile_Append(intCurrentLogicIndex, intCurrentLogicCellIndex) = "No"
            End If
			If optFileSpecPathTypeConstant.Checked = True Then
                strLogicCell_WriteToFile_FileSpecPath_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_WriteToFile_FileSpecPath(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtFileSpecPathConstant.Text
            End If
			If optFileSpecPathTypeDevice.Checked = True Then
                strLogicCell_WriteToFile_FileSpecPath(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
                strLogicCell_WriteToFile_FileSpecPath_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
            End If
			If optFileSpecPathTypeVariable.Checked = True Then
                strLogicCell_WriteToFile_FileSpecPath_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_WriteToFile_FileSpecPath(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboFileSpecPathVariable.Text
            End If
			'  THIRD
			If optFileSpecFileNameTypeConstant.Checked = True Then
                strLogicCell_WriteToFile_FileSpecFilename_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_WriteToFile_FileSpecFilename(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtFileSpecFilenameConstant.Text
            End If
			If optFileSpecFilenameTypeDevice.Checked = True Then
                strLogicCell_WriteToFile_FileSpecFilename(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
                strLogicCell_WriteToFile_FileSpecFilename_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
            End If
			If optFileSpecFilenameTypeVariable.Checked = True Then
                strLogicCell_WriteToFile_FileSpecFilename_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_WriteToFile_FileSpecFilename(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboFileSpecFilenameVariable.Text
            End If
			'FOURTH
			If optFileSpecFileextensionTypeConstant.Checked = True Then
                strLogicCell_WriteToFile_FileSpecFileextension_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
                strLogicCell_WriteToFile_FileSpecFileextension(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtFileSpecFileextensionConstant.Text
            End If
			If optFileSpecFileextensionTypeDevice.Checked = True Then
                strLogicCell_WriteToFile_FileSpecFileextension(intCurrentLogicIndex, intCurrentLogicCellIndex) = ""
                strLogicCell_WriteToFile_FileSpecFileextension_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device"
            End If
			If optFileSpecFileextensionTypeVariable.Checked = True Then
                strLogicCell_WriteToFile_FileSpecFileextension_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
                strLogicCell_WriteToFile_FileSpecFileextension(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboFileSpecFileExtensionVariable.Text
                cboFileSpecFileExtensionVariable.Visible = True
            End If

			'close the dialog
			Me.Close()
		Else
			' Only one message is shown, taken from the last failed check. The dialog stays open
			' so the user can correct the input and press OK again.
			MsgBox(ErrorMessage)
		End If

	End Sub

	''' <summary>
	''' Closes without writing, so the arrays keep the values they held before the dialog opened.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		Me.Close()
	End Sub

	Private Sub dlgWriteToFileCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The title is built from shared values the caller sets beforehand, so it names the logic
        ' chart, device and cell being edited.
        Me.Text = "Write to File Cell Editor - [Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"

        ' LoadData runs at every load, so the controls always show the cell currently selected by
        ' the two shared indexes.
        Call LoadData()
	End Sub

	''' <summary>
	''' Puts each source group on Constant with empty text, CRLF on Yes and the file mode on New.
	''' LoadData calls this first, so a group whose stored type string matches none of the three
	''' known types shows these defaults.
	''' </summary>
	Public Sub SetDefaultValues()
		txtValueConstant.Text = ""
		optValueTypeConstant.Checked = True

		txtFileSpecPathConstant.Text = ""
		optFileSpecPathTypeConstant.Checked = True

		txtFileSpecFilenameConstant.Text = ""
		optFileSpecFileNameTypeConstant.Checked = True

		txtFileSpecFileextensionConstant.Text = ""
		optFileSpecFileextensionTypeConstant.Checked = True

		optAddcrlfYes.Checked = True

		optFileSpecNew.Checked = True
	End Sub

    ''' <summary>
    ''' The order of steps matters: draw mode, then defaults, then the variable lists, then the
    ''' stored values, which override the defaults. It is Public and clears the lists before
    ''' refilling them, so calling it again does not duplicate entries.
    ''' </summary>
    Public Sub LoadData()
        'set the combos to owner drawn variable on form load
        cboFileSpecFileExtensionVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboFileSpecFilenameVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboFileSpecPathVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        cboValueVariable.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable

        Call SetDefaultValues()

        Dim VarIndex As Short

        ' Clearing first keeps the lists from growing each time LoadData runs on the same form
        ' instance.
        cboValueVariable.Items.Clear()
        cboFileSpecPathVariable.Items.Clear()
        cboFileSpecFilenameVariable.Items.Clear()
        cboFileSpecFileExtensionVariable.Items.Clear()

        ' System variables are listed after the user variables, at indexes above
        ' intCurrentNumberOfVars. When there are no user variables, the system variables are still
        ' listed. Example: 5 user variables and 3 system variables give indexes 1 to 8.
        If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
            Dim VarCount As Short = intCurrentNumberOfVars + intCurrentNumberOfSystemVars
            For VarIndex = 1 To VarCount
                ' Array variables are left out of all four lists, and the lists receive the same
                ' names in the same order. Example: with 8 variables of which number 3 is an
                ' Array, each list holds 7 names.
                If strVarType(VarIndex) <> "Array" Then
                    cboValueVariable.Items.Add(strVarName(VarIndex))
                    cboFileSpecPathVariable.Items.Add(strVarName(VarIndex))
                    cboFileSpecFilenameVariable.Items.Add(strVarName(VarIndex))
                    cboFileSpecFileExtensionVariable.Items.Add(strVarName(VarIndex))
                End If
            Next VarIndex
        End If

        'value to write
        If strLogicCell_WriteToFile_Value_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtValueConstant.Text = strLogicCell_WriteToFile_Value(intCurrentLogicIndex, intCurrentLogicCellIndex)

            optValueTypeConstant.Checked = True
            optValueTypeDevice.Checked = False
            optValueTypeVariable.Checked = False
        End If
        If strLogicCell_WriteToFile_Value_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optValueTypeConstant.Checked = False
            optValueTypeDevice.Checked = True
            optValueTypeVariable.Checked = False
        End If
        If strLogicCell_WriteToFile_Value_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            ' Setting Text rather than selecting an item means a stored name is still shown even
            ' if it is no longer in the list. OK then rejects it unless GetVariableIndex finds it.
            cboValueVariable.Text = strLogicCell_WriteToFile_Value(intCurrentLogicIndex, intCurrentLogicCellIndex)

            optValueTypeConstant.Checked = False
            optValueTypeDevice.Checked = False
            optValueTypeVariable.Checked = True
        End If

        'append
        If strLogicCell_WriteToFile_Append(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Yes" Then
            optFileSpecAppend.Checked = True
            optFileSpecNew.Checked = False
        Else
            optFileSpecAppend.Checked = False
            optFileSpecNew.Checked = True
        End If

        'add CRLF
        If strLogicCell_WriteToFile_Addcrlf(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Yes" Then
            optAddcrlfYes.Checked = True
        Else
            optAddcrlfNo.Checked = True
        End If

        'file spec path
        If strLogicCell_WriteToFile_FileSpecPath_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            ' The path, filename and extension groups follow the same pattern as the value group:
            ' a Constant restores the text box, a Variable restores the combo text, and a Device
            ' restores only the option.
            txtFileSpecPathConstant.Text = strLogicCell_WriteToFile_FileSpecPath(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optFileSpecPathTypeConstant.Checked = True
            optFileSpecPathTypeDevice.Checked = False
            optFileSpecPathTypeVariable.Checked = False
        End If
        If strLogicCell_WriteToFile_FileSpecPath_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optFileSpecPathTypeConstant.Checked = False
            optFileSpecPathTypeDevice.Checked = True
            optFileSpecPathTypeVariable.Checked = False
        End If
        If strLogicCell_WriteToFile_FileSpecPath_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboFileSpecPathVariable.Text = strLogicCell_WriteToFile_FileSpecPath(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optFileSpecPathTypeConstant.Checked = False
            optFileSpecPathTypeDevice.Checked = False
            optFileSpecPathTypeVariable.Checked = True
        End If

        'file spec filename
        If strLogicCell_WriteToFile_FileSpecFilename_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtFileSpecFilenameConstant.Text = strLogicCell_WriteToFile_FileSpecFilename(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optFileSpecFileNameTypeConstant.Checked = True
            optFileSpecFilenameTypeDevice.Checked = False
            optFileSpecFilenameTypeVariable.Checked = False
        End If
        If strLogicCell_WriteToFile_FileSpecFilename_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optFileSpecFileNameTypeConstant.Checked = False
            optFileSpecFilenameTypeDevice.Checked = True
            optFileSpecFilenameTypeVariable.Checked = False
        End If
        If strLogicCell_WriteToFile_FileSpecFilename_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboFileSpecFilenameVariable.Text = strLogicCell_WriteToFile_FileSpecFilename(intCurrentLogicIndex, intCurrentLogicCellIndex)

            optFileSpecFileNameTypeConstant.Checked = False
            optFileSpecFilenameTypeDevice.Checked = False
            optFileSpecFilenameTypeVariable.Checked = True
        End If

        'file spec file extension
        If strLogicCell_WriteToFile_FileSpecFileextension_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            txtFileSpecFileextensionConstant.Text = strLogicCell_WriteToFile_FileSpecFileextension(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optFileSpecFileextensionTypeConstant.Checked = True
            optFileSpecFileextensionTypeDevice.Checked = False
            optFileSpecFileextensionTypeVariable.Checked = False
        End If
        If strLogicCell_WriteToFile_FileSpecFileextension_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Device" Then
            optFileSpecFileextensionTypeConstant.Checked = False
            optFileSpecFileextensionTypeDevice.Checked = True
            optFileSpecFileextensionTypeVariable.Checked = False
        End If
        If strLogicCell_WriteToFile_FileSpecFileextension_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable" Then
            cboFileSpecFileExtensionVariable.Text = strLogicCell_WriteToFile_FileSpecFileextension(intCurrentLogicIndex, intCurrentLogicCellIndex)
            optFileSpecFileextensionTypeConstant.Checked = False
            optFileSpecFileextensionTypeDevice.Checked = False
            optFileSpecFileextensionTypeVariable.Checked = True
        End If
    End Sub

	''' <summary>
	''' All four DrawItem handlers pass their sender and event arguments to CommonComboBoxLogic, so
	''' the four variable lists are drawn the same way.
	''' </summary>
	Private Sub cboFileSpecFileExtensionVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboFileSpecFileExtensionVariable.DrawItem
		Call CommonComboBoxLogic(sender, e)
	End Sub

	Private Sub cboFileSpecFilenameVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboFileSpecFilenameVariable.DrawItem
		Call CommonComboBoxLogic(sender, e)
	End Sub

	Private Sub cboFileSpecPathVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboFileSpecPathVariable.DrawItem
		Call CommonComboBoxLogic(sender, e)
	End Sub

    Private Sub cboValueVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboValueVariable.DrawItem
        Call CommonComboBoxLogic(sender, e)
    End Sub
End Class
