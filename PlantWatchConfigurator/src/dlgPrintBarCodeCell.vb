' Edits one barcode-printer logic cell: a printer, a field count, and a list of fields held in
' module-level arrays. The arrays are addressed by the current logic chart and cell indexes, plus
' a child row and a 1-based field index. On load the combo lists are filled, then LoadData finds
' or creates the cell's child row and shows field 1. The page buttons step through fields 1 to
' CurrentNumberOfFields, and a housekeeping timer polls the field-count and field-type combos to
' resize that range and swap the visible settings frame. Paging reads the arrays without writing
' them, so the field on screen is stored only by Save field or OK.
Option Strict Off
Option Explicit On
Friend Class dlgPrintBarCodeCell
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Upper bound for paging. It starts at 1 and is changed only by CheckForChangedIndexes, so
	''' after LoadData puts the stored count into cboNumberOfFields, the next timer tick brings this
	''' value in line.
	''' </summary>
	Dim CurrentNumberOfFields As Short
	''' <summary>
	''' 1-based field on screen. It is the second index into the child arrays for both
	''' LoadData_FillFieldData and SaveFieldData.
	''' </summary>
	Dim CurrentFieldIndex As Short
	''' <summary>
	''' Type whose settings frame is shown. The timer compares it with cboFieldType, so a user
	''' change to that combo swaps frames once and is not seen again.
	''' </summary>
	Dim CurrentFieldType As String
	''' <summary>
	''' Row of the child arrays that belongs to this cell, as recorded in
	''' strLogicCell_PrintBarcode_ChildIndex.
	''' </summary>
	Dim CurrentChildIndex As Short
	
	
	''' <summary>
	''' Closes without writing anything more; a field already stored with Save field stays in the
	''' arrays.
	''' </summary>
	Private Sub cmdCancell_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancell.Click
		Me.Close()
	End Sub
	
	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		
		' Cell-level data is written first, then only the field currently on screen, because
		' SaveFieldData uses CurrentFieldIndex.
		SaveBaseData()
		SaveFieldData()
		Me.Close()
	End Sub
	
	''' <summary>
	''' Stores the printer and field count for the current chart and cell exactly as the combo text
	''' shows them, with no numeric check.
	''' </summary>
	Private Sub SaveBaseData()
		
		strLogicCell_PrintBarcode_PrinterName(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboPrinter.Text
		strLogicCell_PrintBarcode_NumberOfFields(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboNumberOfFields.Text
	End Sub
	
	Private Sub cmdPageDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPageDown.Click
		PageDown()
	End Sub
	
	''' <summary>
	''' Moves forward only while below CurrentNumberOfFields; with 3 fields and index 3 nothing
	''' happens. LoadData_FillFieldData sets CurrentFieldType before the frame call reads it, so the
	''' frame follows the newly shown field.
	''' </summary>
	Private Sub PageDown()
		If CurrentFieldIndex < CurrentNumberOfFields Then
			CurrentFieldIndex = CurrentFieldIndex + 1
			
			lblCurrentFieldIndex.Text = CStr(CurrentFieldIndex)
			
			LoadData_FillFieldData(CurrentChildIndex, CurrentFieldIndex)
			LoadData_ExposeCorrectFrame(CurrentFieldType)
		Else
			'Do nothing  --- this is already the last index.
		End If
	End Sub
	
	Private Sub cmdPageUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPageUp.Click
		PageUp()
	End Sub
	
	''' <summary>
	''' Mirror of PageDown with a lower bound of 1; the same order of fill and then frame applies.
	''' </summary>
	Private Sub PageUp()
		If CurrentFieldIndex > 1 Then
			CurrentFieldIndex = CurrentFieldIndex - 1
			
			lblCurrentFieldIndex.Text = CStr(CurrentFieldIndex)
			
			LoadData_FillFieldData(CurrentChildIndex, CurrentFieldIndex)
			LoadData_ExposeCorrectFrame(CurrentFieldType)
		Else
			'Do nothing  --- this is already the first index.
		End If
	End Sub
	
	Private Sub dlgPrintBarCodeCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' A provisional value; LoadData reads the child index again after it may have created one,
		' and that value replaces this one.
		CurrentChildIndex = Val(strLogicCell_PrintBarcode_ChildIndex(intCurrentLogicIndex, intCurrentLogicCellIndex))
		
		CurrentNumberOfFields = 1
		CurrentFieldIndex = 1
		CurrentFieldType = "Text"
		lblCurrentFieldIndex.Text = "1"
		cboNumberOfFields.Text = "1"
		
		' Lists are filled before LoadData so the stored values are written into combos that
		' already hold their choices.
		LoadCBOs()
		
		'set the caption for the form
		Text = "Barcode Printer Cell Editor - [Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"
		
		LoadData()
		
	End Sub
	
	''' <summary>
	''' Puts the source back to a constant with empty text, so nothing from an earlier cell shows
	''' while the next one loads.
	''' </summary>
	Sub SetDefaultValues()
		optSourceTypeConstant.Checked = True
		txtSource.Text = ""
	End Sub
	
	''' <summary>
	''' Called on every housekeeping tick. Text that is not numeric leaves the field count alone.
	''' Raising the count, e.g. from 3 to 5, only widens the paging range. Lowering it, e.g. from 5
	''' to 2 while field 4 is shown, reloads field 1 through LoadData, which also puts the stored
	''' count back into the combo, so the user's choice is kept and written again before the new
	''' bound is set.
	''' </summary>
	Sub CheckForChangedIndexes()
		Dim boolNumFieldsChanged As Boolean
		Dim boolFieldTypeChanged As Boolean
		
		If IsNumeric(cboNumberOfFields.Text) Then
			If CShort(cboNumberOfFields.Text) <> CurrentNumberOfFields Then
				'ok this looks prety good.. we can move forward with checking for real change.
				boolNumFieldsChanged = True
			End If
		End If
		
		' LoadData_FillFieldData sets both the combo and CurrentFieldType to the same stored type,
		' so loading a field does not count as a change here; only user edits do.
		If cboFieldType.Text <> CurrentFieldType Then
			boolFieldTypeChanged = True
		End If
		
		'start building the instructions necessary to handle changes in the user definitions and choices here..
		If boolNumFieldsChanged Then
			If CShort(cboNumberOfFields.Text) > CurrentNumberOfFields Then
				CurrentNumberOfFields = CShort(cboNumberOfFields.Text)
			End If
			If CShort(cboNumberOfFields.Text) < CurrentNumberOfFields Then
				If CurrentFieldIndex > CShort(cboNumberOfFields.Text) Then
					' Kept because LoadData overwrites cboNumberOfFields with the stored count.
					Dim strNewNumberOfFields As String = cboNumberOfFields.Text
					LoadData()
					cboNumberOfFields.Text = strNewNumberOfFields
				End If
				CurrentNumberOfFields = CShort(cboNumberOfFields.Text)
			End If
		End If
		
		' Records the new type so the frame swap happens once per change and not on every tick.
		If boolFieldTypeChanged Then
			CurrentFieldType = cboFieldType.Text
			LoadData_ExposeCorrectFrame(cboFieldType.Text)
		End If
	End Sub
	
	''' <summary>
	''' Always shows field 1 of this cell. When the cell has no child row yet, a new row is
	''' appended: the row count is raised, e.g. from 4 to 5, this cell points to row 5, and row 5
	''' records its chart and cell so the link works both ways.
	''' </summary>
	Sub LoadData()
		
		SetDefaultValues()
		cboPrinter.Text = strLogicCell_PrintBarcode_PrinterName(intCurrentLogicIndex, intCurrentLogicCellIndex)
		
		
		CurrentFieldIndex = 1
		lblCurrentFieldIndex.Text = CStr(CurrentFieldIndex)
		
		If strLogicCell_PrintBarcode_ChildIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = "" Then
			'if there is no child index pointer then we must create it here.
			intCurrentNumberOfPrintBarCodes = intCurrentNumberOfPrintBarCodes + 1
			strLogicCell_PrintBarcode_ChildIndex(intCurrentLogicIndex, intCurrentLogicCellIndex) = CStr(intCurrentNumberOfPrintBarCodes)
			strLogicCell_PrintBarcode_AssociatedLogicChart(intCurrentNumberOfPrintBarCodes) = CStr(intCurrentLogicIndex)
			strLogicCell_PrintBarcode_AssociatedLogicCell(intCurrentNumberOfPrintBarCodes) = CStr(intCurrentLogicCellIndex)
		End If
		
		' The stored index is text; with Option Strict Off it is converted to Short on assignment.
		CurrentChildIndex = strLogicCell_PrintBarcode_ChildIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)
		
		LoadData_ClearFields()
		
		' The frame is chosen from field 1's stored type. LoadData_FillBaseData ignores its two
		' parameters and reads only the cell-level printer and count.
		LoadData_ExposeCorrectFrame(strLogicCell_PrintBarcodeChild_FieldType(CurrentChildIndex, 1))
		LoadData_FillBaseData(CurrentChildIndex, 1)
		LoadData_FillFieldData(CurrentChildIndex, 1)
	End Sub
	
	''' <summary>
	''' Each of the four frames is shown at Left 1200, Top 4440 when its type matches, and is
	''' otherwise hidden and moved to Left 8000. A type that matches none, such as one not yet set
	''' for a new field, hides all four. The argument is not modified despite ByRef.
	''' </summary>
	Sub LoadData_ExposeCorrectFrame(ByRef FieldType As String)
		'hide the ones we don,t need and expose the right one.
		If FieldType = "Data Matrix" Then
			frameDMX.Visible = True
			frameDMX.Top = 4440
			frameDMX.Left = 1200
		Else
			frameDMX.Visible = False
			frameDMX.Top = 5000
			frameDMX.Left = 8000
		End If
		If FieldType = "Text" Then
			frameText.Visible = True
			frameText.Top = 4440
			frameText.Left = 1200
		Else
			frameText.Visible = False
			frameText.Top = 1000
			frameText.Left = 8000
		End If
		If FieldType = "Code 39" Then
			frameC39.Visible = True
			frameC39.Top = 4440
			frameC39.Left = 1200
		Else
			frameC39.Visible = False
			frameC39.Top = 1000
			frameC39.Left = 8000
		End If
		If FieldType = "Box" Then
			frameBox.Visible = True
			frameBox.Top = 4440
			frameBox.Left = 1200
		Else
			frameBox.Visible = False
			frameBox.Top = 9250
			frameBox.Left = 8000
		End If
	End Sub
	
	''' <summary>
	''' Empties only the type-specific controls; name, position and source are left for
	''' LoadData_FillFieldData.
	''' </summary>
	Sub LoadData_ClearFields()
		
		cboDMXOrientation.Text = ""
		txtDMXCellHeight.Text = ""
		cboDMXECC.Text = ""
		txtDMXColumns.Text = ""
		txtDMXRows.Text = ""
		cboDMXCharSet.Text = ""
		txtDMXNonPrintableFlag.Text = ""
		cboDMXAspectRatio.Text = ""
		
		cboTextFont.Text = ""
		cboTextOrientation.Text = ""
		txtTextHeight.Text = ""
		txtTextWidth.Text = ""
		
		cboC39Orientation.Text = ""
		cboC39Checkdigit.Text = ""
		txtC39Height.Text = ""
		cboC39PrintText.Text = ""
		cboC39PrintTextAbove.Text = ""
		
		txtBoxWidth.Text = ""
		txtBoxHeight.Text = ""
		txtBoxLineThickness.Text = ""
		cboBoxLineColor.Text = ""
		cboBoxCornerRounding.Text = ""
		
	End Sub
	
	Sub LoadData_FillBaseData(ByRef ChildIndex As Short, ByRef FieldIndex As Short)
		cboPrinter.Text = strLogicCell_PrintBarcode_PrinterName(intCurrentLogicIndex, intCurrentLogicCellIndex)
		cboNumberOfFields.Text = strLogicCell_PrintBarcode_NumberOfFields(intCurrentLogicIndex, intCurrentLogicCellIndex)
	End Sub
	
	''' <summary>
	''' The source defaults to Constant with an empty cboSource; the stored source type then
	''' overrides it. Constant fills txtSource, Variable fills cboSource, Device fills neither, and
	''' any other value leaves Constant selected with an empty txtSource.
	''' </summary>
	Sub LoadData_FillFieldData(ByRef ChildIndex As Short, ByRef FieldIndex As Short)
		txtName.Text = strLogicCell_PrintBarcodeChild_FieldName(ChildIndex, FieldIndex)
		
		Dim FieldType As String
		FieldType = strLogicCell_PrintBarcodeChild_FieldType(ChildIndex, FieldIndex)
		
		optSourceTypeConstant.Checked = True
		optSourceTypeDevice.Checked = False
		optSourceTypeVariable.Checked = False
		cboSource.Text = ""
		If strLogicCell_PrintBarcodeChild_SourceType(ChildIndex, FieldIndex) = "Constant" Then
			txtSource.Text = strLogicCell_PrintBarcodeChild_Source(ChildIndex, FieldIndex)
			optSourceTypeConstant.Checked = True
			optSourceTypeDevice.Checked = False
			optSourceTypeVariable.Checked = False
		Else
			txtSource.Text = ""
		End If
		If strLogicCell_PrintBarcodeChild_SourceType(ChildIndex, FieldIndex) = "Device" Then
			optSourceTypeConstant.Checked = False
			optSourceTypeDevice.Checked = True
			optSourceTypeVariable.Checked = False
		End If
		If strLogicCell_PrintBarcodeChild_SourceType(ChildIndex, FieldIndex) = "Variable" Then
			cboSource.Text = strLogicCell_PrintBarcodeChild_Source(ChildIndex, FieldIndex)
			optSourceTypeConstant.Checked = False
			optSourceTypeDevice.Checked = False
			optSourceTypeVariable.Checked = True
		End If
		cboFieldType.Text = FieldType
		
		txtXPosition.Text = strLogicCell_PrintBarcodeChild_PositionX(ChildIndex, FieldIndex)
		txtYPosition.Text = strLogicCell_PrintBarcodeChild_PositionY(ChildIndex, FieldIndex)
		
		txtName.Text = strLogicCell_PrintBarcodeChild_FieldName(ChildIndex, FieldIndex)
		cboFieldType.Text = strLogicCell_PrintBarcodeChild_FieldType(ChildIndex, FieldIndex)
		
		' Keeps CurrentFieldType equal to the combo so the next timer tick sees no change of type.
		CurrentFieldType = FieldType
		
		txtXPosition.Text = strLogicCell_PrintBarcodeChild_PositionX(ChildIndex, FieldIndex)
		txtYPosition.Text = strLogicCell_PrintBarcodeChild_PositionY(ChildIndex, FieldIndex)
		
		' Settings for all four types are loaded whatever the field's type, so hidden frames show
		' whatever is stored for this field.
		cboDMXOrientation.Text = strLogicCell_PrintBarcodeChild_DMX_Orientation(ChildIndex, FieldIndex)
		txtDMXCellHeight.Text = strLogicCell_PrintBarcodeChild_DMX_CellHeight(ChildIndex, FieldIndex)
		cboDMXECC.Text = strLogicCell_PrintBarcodeChild_DMX_ECC(ChildIndex, FieldIndex)
		txtDMXColumns.Text = strLogicCell_PrintBarcodeChild_DMX_Columns(ChildIndex, FieldIndex)
		txtDMXRows.Text = strLogicCell_PrintBarcodeChild_DMX_Rows(ChildIndex, FieldIndex)
		cboDMXCharSet.Text = strLogicCell_PrintBarcodeChild_DMX_CharSet(ChildIndex, FieldIndex)
		txtDMXNonPrintableFlag.Text = strLogicCell_PrintBarcodeChild_DMX_NonPrintableFlag(ChildIndex, FieldIndex)
		cboDMXAspectRatio.Text = strLogicCell_PrintBarcodeChild_DMX_AspectRatio(ChildIndex, FieldIndex)
		
		cboTextFont.Text = strLogicCell_PrintBarcodeChild_Text_FontName(ChildIndex, FieldIndex)
		cboTextOrientation.Text = strLogicCell_PrintBarcodeChild_Text_Orientation(ChildIndex, FieldIndex)
		txtTextHeight.Text = strLogicCell_PrintBarcodeChild_Text_Height(ChildIndex, FieldIndex)
		txtTextWidth.Text = strLogicCell_PrintBarcodeChild_Text_Width(ChildIndex, FieldIndex)
		
		cboC39Orientation.Text = strLogicCell_PrintBarcodeChild_C39_Orientation(ChildIndex, FieldIndex)
		cboC39Checkdigit.Text = strLogicCell_PrintBarcodeChild_C39_CheckDigit(ChildIndex, FieldIndex)
		txtC39Height.Text = strLogicCell_PrintBarcodeChild_C39_Height(ChildIndex, FieldIndex)
		cboC39PrintText.Text = strLogicCell_PrintBarcodeChild_C39_PrintText(ChildIndex, FieldIndex)
		cboC39PrintTextAbove.Text = strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(ChildIndex, FieldIndex)
		
		txtBoxWidth.Text = strLogicCell_PrintBarcodeChild_Box_Width(ChildIndex, FieldIndex)
		txtBoxHeight.Text = strLogicCell_PrintBarcodeChild_Box_Height(ChildIndex, FieldIndex)
		txtBoxLineThickness.Text = strLogicCell_PrintBarcodeChild_Box_LineThickness(ChildIndex, FieldIndex)
		cboBoxLineColor.Text = strLogicCell_PrintBarcodeChild_Box_LineColor(ChildIndex, FieldIndex)
		cboBoxCornerRounding.Text = strLogicCell_PrintBarcodeChild_Box_CornerRoundness(ChildIndex, FieldIndex)
	End Sub
	
	Sub LoadCBOs()
		
		' Owner drawing makes cboSource raise DrawItem, which is passed to CommonComboBoxLogic.
		cboSource.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
		
		cboPrinter.Items.Clear()
		cboNumberOfFields.Items.Clear()
		cboFieldType.Items.Clear()
		cboSource.Items.Clear()
		
		cboDMXOrientation.Items.Clear()
		cboDMXECC.Items.Clear()
		cboDMXCharSet.Items.Clear()
		cboDMXAspectRatio.Items.Clear()
		cboTextFont.Items.Clear()
		cboTextOrientation.Items.Clear()
		cboC39Orientation.Items.Clear()
		cboC39Checkdigit.Items.Clear()
		cboC39PrintText.Items.Clear()
		cboC39PrintTextAbove.Items.Clear()
		cboBoxLineColor.Items.Clear()
		cboBoxCornerRounding.Items.Clear()
		
		Dim i As Short
		
		
		' Printer names are taken from 1-based entries up to intCurrentNumberOfBCPrinters.
		If intCurrentNumberOfBCPrinters > 0 Then
			For i = 1 To intCurrentNumberOfBCPrinters
				cboPrinter.Items.Add(strBCPrinter_Name(i))
			Next 
		End If
		
		' Offers 1 to 20 fields. Str puts a leading space before positive numbers, so a picked
		' count reads " 5"; IsNumeric and CShort still accept it.
		For i = 1 To 20
			cboNumberOfFields.Items.Add(Str(i))
		Next 
		
		cboFieldType.Items.Add("Text")
		cboFieldType.Items.Add("Data Matrix")
		cboFieldType.Items.Add("Code 39")
		cboFieldType.Items.Add("Box")
		
		' User and system variables are listed. Array variables are never offered as a source.
		If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
			' User and system variables are counted together as one 1-based range.
			For i = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
				If strVarType(i) <> "Array" Then
					cboSource.Items.Add(strVarName(i))
				End If
			Next 
		End If
		
		cboDMXOrientation.Items.Add("Normal")
		cboDMXOrientation.Items.Add("Rotated 90")
		cboDMXOrientation.Items.Add("Rotated 180")
		cboDMXOrientation.Items.Add("Rotated 270")
		
		cboDMXECC.Items.Add("0")
		cboDMXECC.Items.Add("50")
		cboDMXECC.Items.Add("80")
		cboDMXECC.Items.Add("100")
		cboDMXECC.Items.Add("140")
		cboDMXECC.Items.Add("200")
		
		cboDMXCharSet.Items.Add("Numeric")
		cboDMXCharSet.Items.Add("Uppercase Alphanumeric")
		cboDMXCharSet.Items.Add("Uppercase Alphanumeric + space , period, comma, dash, and slash")
		cboDMXCharSet.Items.Add("Uppercase Alphanumeric + space")
		cboDMXCharSet.Items.Add("Full 128 ASCII 7-bit set")
		cboDMXCharSet.Items.Add("Full 256 ISO 8-bit set")
		
		cboDMXAspectRatio.Items.Add("Square")
		cboDMXAspectRatio.Items.Add("Rectangle")
		
		' Font choices are the letters A to Z, since Chr(i + 64) maps 1 to "A", followed by the
		' digits 0 to 9 from Str, again with a leading space.
		For i = 1 To 26
			cboTextFont.Items.Add(Chr(i + 64))
		Next 
		For i = 0 To 9
			cboTextFont.Items.Add(Str(i))
		Next 
		
		cboTextOrientation.Items.Add("Normal")
		cboTextOrientation.Items.Add("Rotated 90")
		cboTextOrientation.Items.Add("Rotated 180")
		cboTextOrientation.Items.Add("Rotated 270")
		
		cboC39Orientation.Items.Add("Normal")
		cboC39Orientation.Items.Add("Rotated 90")
		cboC39Orientation.Items.Add("Rotated 180")
		cboC39Orientation.Items.Add("Rotated 270")
		
		cboC39Checkdigit.Items.Add("Yes")
		cboC39Checkdigit.Items.Add("No")
		
		cboC39PrintText.Items.Add("Yes")
		cboC39PrintText.Items.Add("No")
		
		cboC39PrintTextAbove.Items.Add("Yes")
		cboC39PrintTextAbove.Items.Add("No")
		
		cboBoxLineColor.Items.Add("Black")
		cboBoxLineColor.Items.Add("White")
		
		' Corner rounding offers 0 to 8.
		For i = 0 To 8
			cboBoxCornerRounding.Items.Add(Str(i))
		Next 
	End Sub
	
	Private Sub cmdSaveFieldData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveFieldData.Click
		SaveFieldData()
	End Sub
	
	''' <summary>
	''' Writes only the field at CurrentFieldIndex. The child row is read again from the cell's
	''' array instead of from CurrentChildIndex.
	''' </summary>
	Private Sub SaveFieldData()
		Dim ChildIndex As Short
		ChildIndex = strLogicCell_PrintBarcode_ChildIndex(intCurrentLogicIndex, intCurrentLogicCellIndex)
		
		strLogicCell_PrintBarcodeChild_FieldName(ChildIndex, CurrentFieldIndex) = txtName.Text
		strLogicCell_PrintBarcodeChild_FieldType(ChildIndex, CurrentFieldIndex) = cboFieldType.Text
		strLogicCell_PrintBarcodeChild_PositionX(ChildIndex, CurrentFieldIndex) = txtXPosition.Text
		strLogicCell_PrintBarcodeChild_PositionY(ChildIndex, CurrentFieldIndex) = txtYPosition.Text
		' The selected radio button decides the source type. Device stores an empty source, and a
		' Variable source is whatever text cboSource holds.
		If optSourceTypeConstant.Checked = True Then
			strLogicCell_PrintBarcodeChild_SourceType(ChildIndex, CurrentFieldIndex) = "Constant"
			strLogicCell_PrintBarcodeChild_Source(ChildIndex, CurrentFieldIndex) = txtSource.Text
		End If
		If optSourceTypeVariable.Checked = True Then
			strLogicCell_PrintBarcodeChild_SourceType(ChildIndex, CurrentFieldIndex) = "Variable"
			strLogicCell_PrintBarcodeChild_Source(ChildIndex, CurrentFieldIndex) = cboSource.Text
		End If
		If optSourceTypeDevice.Checked = True Then
			strLogicCell_PrintBarcodeChild_SourceType(ChildIndex, CurrentFieldIndex) = "Device"
			strLogicCell_PrintBarcodeChild_Source(ChildIndex, CurrentFieldIndex) = ""
		End If
		
		' Only the settings of the chosen type are written, so values stored earlier for the other
		' three types stay in the arrays unchanged.
		If strLogicCell_PrintBarcodeChild_FieldType(ChildIndex, CurrentFieldIndex) = "Data Matrix" Then
			strLogicCell_PrintBarcodeChild_DMX_Orientation(ChildIndex, CurrentFieldIndex) = cboDMXOrientation.Text
			strLogicCell_PrintBarcodeChild_DMX_CellHeight(ChildIndex, CurrentFieldIndex) = txtDMXCellHeight.Text
			strLogicCell_PrintBarcodeChild_DMX_ECC(ChildIndex, CurrentFieldIndex) = cboDMXECC.Text
			strLogicCell_PrintBarcodeChild_DMX_Columns(ChildIndex, CurrentFieldIndex) = txtDMXColumns.Text
			strLogicCell_PrintBarcodeChild_DMX_Rows(ChildIndex, CurrentFieldIndex) = txtDMXRows.Text
			strLogicCell_PrintBarcodeChild_DMX_CharSet(ChildIndex, CurrentFieldIndex) = cboDMXCharSet.Text
			strLogicCell_PrintBarcodeChild_DMX_NonPrintableFlag(ChildIndex, CurrentFieldIndex) = txtDMXNonPrintableFlag.Text
			strLogicCell_PrintBarcodeChild_DMX_AspectRatio(ChildIndex, CurrentFieldIndex) = cboDMXAspectRatio.Text
		End If
		
		
		If strLogicCell_PrintBarcodeChild_FieldType(ChildIndex, CurrentFieldIndex) = "Text" Then
			strLogicCell_PrintBarcodeChild_Text_FontName(ChildIndex, CurrentFieldIndex) = cboTextFont.Text
			strLogicCell_PrintBarcodeChild_Text_Orientation(ChildIndex, CurrentFieldIndex) = cboTextOrientation.Text
			strLogicCell_PrintBarcodeChild_Text_Height(ChildIndex, CurrentFieldIndex) = txtTextHeight.Text
			strLogicCell_PrintBarcodeChild_Text_Width(ChildIndex, CurrentFieldIndex) = txtTextWidth.Text
		End If
		
		If strLogicCell_PrintBarcodeChild_FieldType(ChildIndex, CurrentFieldIndex) = "Code 39" Then
			strLogicCell_PrintBarcodeChild_C39_Orientation(ChildIndex, CurrentFieldIndex) = cboC39Orientation.Text
			strLogicCell_PrintBarcodeChild_C39_CheckDigit(ChildIndex, CurrentFieldIndex) = cboC39Checkdigit.Text
			strLogicCell_PrintBarcodeChild_C39_Height(ChildIndex, CurrentFieldIndex) = txtC39Height.Text
			strLogicCell_PrintBarcodeChild_C39_PrintText(ChildIndex, CurrentFieldIndex) = cboC39PrintText.Text
			strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(ChildIndex, CurrentFieldIndex) = cboC39PrintTextAbove.Text
		End If
		
		
		If strLogicCell_PrintBarcodeChild_FieldType(ChildIndex, CurrentFieldIndex) = "Box" Then
			strLogicCell_PrintBarcodeChild_Box_Width(ChildIndex, CurrentFieldIndex) = txtBoxWidth.Text
			strLogicCell_PrintBarcodeChild_Box_Height(ChildIndex, CurrentFieldIndex) = txtBoxHeight.Text
			strLogicCell_PrintBarcodeChild_Box_LineThickness(ChildIndex, CurrentFieldIndex) = txtBoxLineThickness.Text
			strLogicCell_PrintBarcodeChild_Box_LineColor(ChildIndex, CurrentFieldIndex) = cboBoxLineColor.Text
			strLogicCell_PrintBarcodeChild_Box_CornerRoundness(ChildIndex, CurrentFieldIndex) = cboBoxCornerRounding.Text
		End If
	End Sub
	
	
	''' <summary>
	''' Each tick reconciles the field-count and field-type combos with the form's paging state and
	''' visible frame.
	''' </summary>
	Private Sub tmrHousekeeping_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrHousekeeping.Tick
		CheckForChangedIndexes()
		
	End Sub
	
	''' <summary>
	''' Needed because LoadCBOs makes cboSource owner-drawn; without a handler its items would not
	''' be drawn.
	''' </summary>
	Private Sub cboSource_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboSource.DrawItem
		CommonComboBoxLogic(sender, e)
	End Sub
End Class
