' Read-only checks over module-level tables of logics, IO racks and variables, used to decide
' whether a device may be deleted, which logics reference it, whether a name is already taken, and
' how to colour a variable name in an owner-drawn combo box. Logic data lives in arrays indexed by
' logic (1 to intCurrentNumberOfLogics) and by chart cell (1 to MaxCount_LogicChartCells), with
' each cell's kind given by its strLogicCellType string. Variable lookups scan strVarName and
' strVarType in parallel by index. No routine here changes any of these tables, so they can be
' called in any order.
Imports System.Drawing.Printing
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports Microsoft.VisualBasic.Compatibility.VB6


Partial Module modFunctions
	''' <summary>
	''' Returns False when any non-empty cell of a logic ties that logic to DeviceName, and True
	''' otherwise. For most cell kinds, a field whose type is "Device" is treated as a reference to
	''' the logic's own associated device, so the whole logic blocks deletion of that device. For
	''' example, if logic 3 is associated with "Press1" and its cell 5 is a "Math" cell whose
	''' Source_Type is "Device", then OkayToDeleteDevice("Press1") returns False.
	''' </summary>
	Public Function OkayToDeleteDevice(DeviceName As String) As Boolean
		Dim i As Integer, j As Integer
		Dim Answer As Boolean = True
		' With no logics loaded, the loops are skipped and the answer stays True.
		If (intCurrentNumberOfLogics > 0) Then
			For i = 1 To intCurrentNumberOfLogics
				For j = 1 To MaxCount_LogicChartCells
					' Cells with an empty type string are unused slots and are skipped before any
					' per-kind test.
					If Not (strLogicCellType(i, j) = "") Then
						If strLogicCellType(i, j) = "ActionBirth" Then
							If strLogicCell_Birth_PartSerialNumber_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
						End If
						If strLogicCellType(i, j) = "ActionLotManagement" Then
							If strLogicCell_LotManagement_PartSerialNumber_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
						End If
						If strLogicCellType(i, j) = "ActionComsumeMaterial" Then
							If strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
							If strLogicCell_Consume_Parent_PartNumber_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
						End If
						If strLogicCellType(i, j) = "ActionUnconsumeMaterial" Then
							If strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
							If strLogicCell_Unconsume_Parent_SerialNumber_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
						End If
						If strLogicCellType(i, j) = "ActionCollectDataPoint" Then
							If strLogicCell_CollectDataPoint_Value_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
							If strLogicCell_CollectDataPoint_PartSerialNumber_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
						End If
						If strLogicCellType(i, j) = "ActionPartXfer" Then

						End If
						If strLogicCellType(i, j) = "If" Then
							If strLogicCell_If_Source_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
							If strLogicCell_If_ComparedTo_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
						End If
						If strLogicCellType(i, j) = "IfThen" Then
							If strLogicCell_IfThen_Source_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
							If strLogicCell_IfThen_ComparedTo_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
							If strLogicCell_IfThen_ResultSource_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
						End If
						If strLogicCellType(i, j) = "Math" Then
							If strLogicCell_Math_Source_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
							If strLogicCell_Math_Source2_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
						End If
						If strLogicCellType(i, j) = "FileManager" Then
							If strLogicCell_FileManager_Source_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
							If strLogicCell_FileManager_DestPrefix_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
						End If
						If strLogicCellType(i, j) = "DBBrowser" Then
						End If
						If strLogicCellType(i, j) = "StoredProcedure" Then
						End If
						If strLogicCellType(i, j) = "PrintBarcode" Then
							' The field count is stored as text, so CInt needs it to hold a whole
							' number; an empty or non-numeric value would throw here. Child fields
							' are looked up by logic i and field k, not by cell j.
							For k = 1 To CInt(strLogicCell_PrintBarcode_NumberOfFields(i, j))
								If strLogicCell_PrintBarcodeChild_SourceType(i, k) = "Device" Then
									If strLogicAssociatedDeviceName(i) = DeviceName Then
										Answer = False
									End If
								End If
							Next
						End If
						If strLogicCellType(i, j) = "NetworkPrint" Then
						End If
						If strLogicCellType(i, j) = "SubString" Then
							If strLogicCell_SubString_Source_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
							If strLogicCell_SubString_StartChar_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
							If strLogicCell_SubString_Length_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
						End If
						If strLogicCellType(i, j) = "List" Then
							If strLogicCell_List_Source_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
							If strLogicCell_List_DefaultValue_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
						End If
						If strLogicCellType(i, j) = "ActionWriteToDevice" Then
							If strLogicCell_WriteToDevice_Source_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
							' Unlike the other checks, this one compares the cell's target device
							' name directly. A write aimed at DeviceName therefore blocks deletion
							' even when the logic itself is associated with a different device.
							If strLogicCell_WriteToDevice_Device(i, j) = DeviceName Then
								Answer = False
							End If
						End If
						If strLogicCellType(i, j) = "ActionWriteToOPC" Then
							If strLogicCell_WriteToOPC_Source_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
						End If
						If strLogicCellType(i, j) = "ActionWriteToIO" Then
							If strLogicCell_WriteToIO_Source_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
						End If
						If strLogicCellType(i, j) = "ActionWriteToFile" Then
							If strLogicCell_WriteToFile_Value_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
							If strLogicCell_WriteToFile_FileSpecPath_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
							If strLogicCell_WriteToFile_FileSpecFilename_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
							If strLogicCell_WriteToFile_FileSpecFileextension_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
						End If
						If strLogicCellType(i, j) = "ActionReadFromFile" Then
							If strLogicCell_ReadFromFile_FileSpecPath_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
							If strLogicCell_ReadFromFile_FileSpecFilename_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
							If strLogicCell_ReadFromFile_FileSpecFileextension_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
						End If
						If strLogicCellType(i, j) = "LoadWebPage" Then
							If strLogicCell_LoadWebPage_Argument_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
						End If
						If strLogicCellType(i, j) = "ScreenControl" Then
							If strLogicCell_ScreenControl_Source_Type(i, j) = "Device" Then
								If strLogicAssociatedDeviceName(i) = DeviceName Then
									Answer = False
								End If
							End If
						End If
						If strLogicCellType(i, j) = "" Then
						End If
						If strLogicCellType(i, j) = "" Then
						End If
						If strLogicCellType(i, j) = "" Then
						End If
					End If
				Next
			Next
		End If

		' No branch exits early and Answer only ever moves from True to False, so the result does
		' not depend on which matching cell is found first.
		Return Answer
	End Function

	''' <summary>
	''' Counts the logics whose associated device name equals DeviceName exactly. Cell contents are
	''' not examined, and the count is 0 when there are no logics.
	''' </summary>
	Public Function ReturnNoOfLogicsUsingDevice(DeviceName As String) As Integer
		Dim Answer As Integer = 0

		If (intCurrentNumberOfLogics > 0) Then
			For i = 1 To intCurrentNumberOfLogics
				If strLogicAssociatedDeviceName(i) = DeviceName Then
					Answer += 1
				End If
			Next
		End If
		Return Answer
	End Function

	''' <summary>
	''' Builds one line per logic associated with DeviceName, with each name followed by vbCrLf. For
	''' example, logics "A" and "B" give "A" &amp; vbCrLf &amp; "B" &amp; vbCrLf, and no matches
	''' give an empty string.
	''' </summary>
	Public Function ReturnNamesOfLogicsUsingDevice(DeviceName As String) As String
		Dim Answer As String = ""

		If (intCurrentNumberOfLogics > 0) Then
			For i = 1 To intCurrentNumberOfLogics
				If strLogicAssociatedDeviceName(i) = DeviceName Then
					Answer = Answer & strLogicName(i) & vbCrLf
				End If
			Next
		End If
		Return Answer
	End Function

	''' <summary>
	''' Lists every ActionWriteToDevice cell that targets DeviceName, in any logic and regardless of
	''' the device that logic is associated with. Only that cell kind adds text; the other type
	''' tests leave Answer unchanged.
	''' </summary>
	Public Function ReturnNamesOfLogicsUsingDeviceAA(DeviceName As String) As String
		' The result begins with one space, so when no cell matches the function returns " "
		' rather than an empty string.
		Dim Answer As String = " "

		If (intCurrentNumberOfLogics > 0) Then
			For i = 1 To intCurrentNumberOfLogics
				For j = 1 To MaxCount_LogicChartCells
					If Not (strLogicCellType(i, j) = "") Then
						If strLogicCellType(i, j) = "ActionBirth" Then

						End If
						If strLogicCellType(i, j) = "ActionLotManagement" Then

						End If
						If strLogicCellType(i, j) = "ActionComsumeMaterial" Then

						End If
						If strLogicCellType(i, j) = "ActionUnconsumeMaterial" Then

						End If
						If strLogicCellType(i, j) = "ActionCollectDataPoint" Then

						End If
						If strLogicCellType(i, j) = "ActionPartXfer" Then

						End If
						If strLogicCellType(i, j) = "If" Then

						End If
						If strLogicCellType(i, j) = "IfThen" Then

						End If
						If strLogicCellType(i, j) = "Math" Then

						End If
						If strLogicCellType(i, j) = "FileManager" Then

						End If
						If strLogicCellType(i, j) = "DBBrowser" Then

						End If
						If strLogicCellType(i, j) = "StoredProcedure" Then

						End If
						If strLogicCellType(i, j) = "PrintBarcode" Then

						End If
						If strLogicCellType(i, j) = "NetworkPrint" Then

						End If
						If strLogicCellType(i, j) = "SubString" Then

						End If
						If strLogicCellType(i, j) = "List" Then

						End If
						If strLogicCellType(i, j) = "ActionWriteToDevice" Then
							If strLogicCell_WriteToDevice_Device(i, j) = DeviceName Then
								' Each entry has the form associated-device.logic-name (CELL-j)
								' followed by a line break. For example, logic "Fill" associated
								' with "PLC1", with cell 4 writing to "Scale", adds "PLC1.Fill
								' (CELL-4) " & vbCrLf.
								Answer = Answer & strLogicAssociatedDeviceName(i) & "."
								Answer = Answer & strLogicName(i) & " ("
								Answer = Answer & "CELL-" & CStr(j) & ") " & vbCrLf
							End If
						End If
						If strLogicCellType(i, j) = "ActionWriteToOPC" Then

						End If
						If strLogicCellType(i, j) = "ActionWriteToIO" Then

						End If
						If strLogicCellType(i, j) = "ActionWriteToFile" Then

						End If
						If strLogicCellType(i, j) = "ActionReadFromFile" Then

						End If
						If strLogicCellType(i, j) = "ActionTrigggerExe" Then

						End If
						If strLogicCellType(i, j) = "ScreenControl" Then

						End If
						If strLogicCellType(i, j) = "" Then
						End If
					End If
				Next
			Next
		End If
		Return Answer
	End Function

	''' <summary>
	''' Returns True when any of racks 1 to intCurrentNumberOfRacks already has newName as its rack
	''' number. The whole list is always scanned, and with zero racks the result is False.
	''' </summary>
	Public Function CheckForDuplicateIORack(newName As String) As Boolean
		Dim iLoop As Integer
		Dim xYes As Integer = 0
		For iLoop = 1 To intCurrentNumberOfRacks
			If (strIORackNumber(iLoop) = newName) Then
				xYes = 1
			End If
		Next
		If xYes = 1 Then
			Return True
		Else
			Return False
		End If
	End Function

	''' <summary>
	''' Returns True on the first entry whose name matches and whose type is "Array". Indices 0
	''' through intCurrentNumberOfVars are scanned, so a name that also appears with another type
	''' does not stop the search.
	''' </summary>
	Public Function IsArrayVariable(strLocalVarName As String) As Boolean
		Dim i As Integer

		'Don't care about performance here
		For i = 0 To intCurrentNumberOfVars
			If strVarName(i) = strLocalVarName Then
				If strVarType(i) = "Array" Then
					Return True
				End If
			End If
		Next

		Return False
	End Function

	''' <summary>
	''' Same scan as IsArrayVariable, but for the type "OPC". A same-named entry of another type is
	''' passed over, and the search continues to later entries.
	''' </summary>
	Public Function IsOPCVariable(strLocalVarName As String) As Boolean
		Dim Answer As Boolean = False
		Dim i As Integer

		'Don't care about performance here
		For i = 0 To intCurrentNumberOfVars
			If strVarName(i) = strLocalVarName Then
				If strVarType(i) = "OPC" Then
					Answer = True
					Return Answer
				End If
			End If
		Next

		Return Answer
	End Function
	''' <summary>
	''' Same scan again, matching the type text "PLC Tag" exactly, including the space.
	''' </summary>
	Public Function IsPLCVariable(strLocalVarName As String) As Boolean
		Dim Answer As Boolean = False
		Dim i As Integer

		'Don't care about performance here
		For i = 0 To intCurrentNumberOfVars
			If strVarName(i) = strLocalVarName Then
				If strVarType(i) = "PLC Tag" Then
					Answer = True
					Return Answer
				End If
			End If
		Next

		Return Answer
	End Function
	''' <summary>
	''' Compares the name against a fixed list of 15 built-in names. Matching is by exact string
	''' equality, and the variable tables are never consulted.
	''' </summary>
	Public Function IsSystemVariable(strLocalVarName As String) As Boolean
		If (strLocalVarName = "Date") Then
			Return True
		End If
		If (strLocalVarName = "Year") Then
			Return True
		End If
		If (strLocalVarName = "Month") Then
			Return True
		End If
		If (strLocalVarName = "DayOfMonth") Then
			Return True
		End If
		If (strLocalVarName = "DayOfWeek") Then
			Return True
		End If
		If (strLocalVarName = "Time") Then
			Return True
		End If
		If (strLocalVarName = "Hours") Then
			Return True
		End If
		If (strLocalVarName = "Minutes") Then
			Return True
		End If
		If (strLocalVarName = "Seconds") Then
			Return True
		End If
		If (strLocalVarName = "TimeStamp") Then
			Return True
		End If
		If (strLocalVarName = "FormattedTimeStamp") Then
			Return True
		End If
		If (strLocalVarName = "JulianDayOfYear") Then
			Return True
		End If
		If (strLocalVarName = "ActiveScreenName") Then
			Return True
		End If
		If (strLocalVarName = "Garbage") Then
			Return True
		End If
		If (strLocalVarName = "ErrorMessageFromSystem") Then
			Return True
		End If

		Return False
	End Function
	''' <summary>
	''' Scans indices 1 through intCurrentNumberOfVars without stopping early, and returns True if
	''' any name is equal. Type is ignored, and with zero variables the result is False.
	''' </summary>
	Public Function VariableExists(strLocalVarName As String) As Boolean
		Dim Answer As Boolean = False
		Dim i As Integer

		For i = 1 To intCurrentNumberOfVars
			If strLocalVarName = strVarName(i) Then
				Answer = True
			End If
		Next
		Return Answer
	End Function
	''' <summary>
	''' DrawItem handler shared by owner-drawn combo boxes. It paints each item with a white
	''' background and coloured text: red for system variables, blue for OPC variables, and black
	''' for everything else. The sender is used late-bound, so it must expose an Items collection
	''' indexed by e.Index.
	''' </summary>
	Public Sub CommonComboBoxLogic(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs)
		e.DrawBackground()
		' An index below zero means there is no item to draw, so only the default background is
		' painted.
		If e.Index < 0 Then Return
		Dim textColor As Color = Color.Black
		Dim brush1 As Brush = New SolidBrush(Color.White)
		Dim str As String = sender.Items(e.Index).ToString
		' The system-variable test runs first, so a name that is both a system name and an OPC
		' variable is drawn in red.
		If IsSystemVariable(str) = True Then textColor = Color.Red Else If IsOPCVariable(str) = True Then textColor = Color.Blue

		' Filling with white covers the background that DrawBackground painted, including any
		' selection highlight. Only the focus rectangle drawn afterwards marks the selected item.
		e.Graphics.FillRectangle(brush1, e.Bounds)
		brush1.Dispose()
		brush1 = New SolidBrush(textColor)
		' Each brush is created and disposed within this one call, so no brushes are kept between
		' item draws.
		e.Graphics.DrawString(sender.Items(e.Index).ToString, e.Font, brush1, New RectangleF(e.Bounds.X, e.Bounds.Y, e.Bounds.Width, e.Bounds.Height))
		brush1.Dispose()
		e.DrawFocusRectangle()
	End Sub
End Module
