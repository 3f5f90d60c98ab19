''' <summary>
''' Keeps a where-referenced list for one variable name in eight parallel module arrays, and fills
''' it by scanning the logic charts, the variable table and the GUI screens, whose data is held in
''' arrays outside this module. A caller clears the list with xrfClear, runs
''' xrfVariableWhereReferenced, then reads xrfNumberOfReferences and walks the rows with the
''' xrfReturn readers or xrfReturnWhereReferenceCSV. Rows are added only through the private xrfAdd,
''' which writes all eight columns at one index and advances the shared count.
''' xrfReturnVariableIndex searches the same arrays by variable name. Nothing is cleared between
''' searches, so repeated searches without xrfClear pile their rows onto one list.
''' </summary>
Module modXrefLogic
    ''' <summary>
    ''' Capacity of the reference list. The array bounds, the clear loop and every index check
    ''' depend on this value.
    ''' </summary>
    Const constMaxNoOfReferences = 2000
    ''' <summary>
    ''' Number of stored entries. Entries occupy slots 1 to this count.
    ''' </summary>
    Dim xrfCurrentNumberOfReferences As Integer
    ''' <summary>
    ''' Each array is declared with an upper bound of 2000, so it has 2001 slots. Entries live at 1
    ''' to 2000, and slot 0 is never written or read.
    ''' </summary>
    Dim xrfSource(constMaxNoOfReferences) As String
    ''' <summary>
    ''' For Logic rows this holds the chart's associated device name. IO rows put "Rack-" plus the
    ''' rack number here, GUI rows put "GUI-" plus the screen name, and the Unused row puts
    ''' "--------", so the column mixes device names with other labels.
    ''' </summary>
    Dim xrfDeviceName(constMaxNoOfReferences) As String
    ''' <summary>
    ''' Every row type fills this through RtnDeviceType. The value is therefore "" whenever the name
    ''' passed to that lookup is empty or is not found in the device table, so a blank device type
    ''' in the list is normal and does not mean the row is incomplete.
    ''' </summary>
    Dim xrfDeviceType(constMaxNoOfReferences) As String
    ''' <summary>
    ''' For Logic rows this is the chart name, or "********" when the chart has no name. IO rows
    ''' store "Slot-" plus the slot, and GUI rows store the control kind and name, such as "Label
    ''' Name-" followed by the label's name.
    ''' </summary>
    Dim xrfLogicChartName(constMaxNoOfReferences) As String
    ''' <summary>
    ''' For Logic rows this is the cell's own name, or "********" when it is empty. IO rows store
    ''' "IO Bit-" plus the input number, GUI rows store "********" and the Unused row stores
    ''' "--------".
    ''' </summary>
    Dim xrfCellName(constMaxNoOfReferences) As String
    ''' <summary>
    ''' For Logic rows this is the exact cell type text that matched, such as "Math" or "DBBrowser".
    ''' IO rows store "*******" (seven stars, one fewer than the GUI rows' "********"), and the
    ''' Unused row stores "--------".
    ''' </summary>
    Dim xrfCellType(constMaxNoOfReferences) As String
    ''' <summary>
    ''' Held as text, not as a number. Logic rows get the column number from RtnCellNo, IO rows
    ''' "*******", GUI rows "********" and the Unused row "--------", so only Logic rows can be read
    ''' back as a number.
    ''' </summary>
    Dim xrfCellNo(constMaxNoOfReferences) As String
    ''' <summary>
    ''' This is the column xrfReturnVariableIndex searches. xrfAdd refuses an empty variable name,
    ''' so every stored row has text here, and all rows added by one xrfVariableWhereReferenced call
    ''' carry that call's searched name.
    ''' </summary>
    Dim xrfVariableName(constMaxNoOfReferences) As String
    ''' <summary>
    ''' Empties every column in slots 1 to 2000 and sets the count back to 0. Call this before each
    ''' new where-referenced search.
    ''' </summary>
    Public Sub xrfClear()
        Dim i As Integer
        ' The loop starts at 1 because slot 0 is never used. The arrays start out holding Nothing
        ' rather than "", so running this once before the first search makes every reader return
        ' text, not Nothing, for unused slots up to 1999.
        For i = 1 To constMaxNoOfReferences
            xrfSource(i) = ""
            xrfDeviceName(i) = ""
            xrfDeviceType(i) = ""
            xrfLogicChartName(i) = ""
            xrfCellName(i) = ""
            xrfCellType(i) = ""
            xrfCellNo(i) = ""
            xrfVariableName(i) = ""
        Next i
        ' Resetting the count is what makes xrfAdd start again at slot 1 and what stops
        ' xrfReturnVariableIndex from seeing the old rows. Blanking the columns above only affects
        ' what the readers show for slots past the count.
        xrfCurrentNumberOfReferences = 0
    End Sub
    ''' <summary>
    ''' The readers never compare idx with the current count. An index past the count but below 2000
    ''' returns whatever that slot holds, which is "" after xrfClear. Callers should therefore stop
    ''' at xrfNumberOfReferences rather than at an empty result.
    ''' </summary>
    Public Function xrfReturnVariableName(ByVal idx As Integer) As String
        ' Only indexes 1 to 1999 are answered. 0, negative values and 2000 or above all give "".
        ' The same range rule applies to every reader below.
        If idx > 0 And idx < constMaxNoOfReferences Then
            ' All rows written by one where-referenced call hold the same searched name here.
            ' Reading this column therefore tells rows apart only when several searches were run
            ' without xrfClear in between.
            xrfReturnVariableName = xrfVariableName(idx)
        Else
            xrfReturnVariableName = ""
        End If
    End Function
    ''' <summary>
    ''' Example: a Logic row for a cell in column 12 returns "12". IO rows return "*******", GUI
    ''' rows "********" and the Unused row "--------", so this text is not always numeric.
    ''' </summary>
    Public Function xrfReturnCellNo(ByVal idx As Integer) As String
        If idx > 0 And idx < constMaxNoOfReferences Then
            xrfReturnCellNo = xrfCellNo(idx)
        Else
            xrfReturnCellNo = ""
        End If
    End Function
    ''' <summary>
    ''' Returns the matched cell type text for Logic rows, for example "ActionWriteToFile". The
    ''' placeholders for the other sources are "*******" for IO, "********" for GUI and "--------"
    ''' for the Unused row.
    ''' </summary>
    Public Function xrfReturnCellType(ByVal idx As Integer) As String
        If idx > 0 And idx < constMaxNoOfReferences Then
            xrfReturnCellType = xrfCellType(idx)
        Else
            xrfReturnCellType = ""
        End If
    End Function
    ''' <summary>
    ''' Logic rows give the cell's name, or "********" when the cell had none. IO rows give text
    ''' such as "IO Bit-5" here, so the meaning of this column depends on xrfReturnSource.
    ''' </summary>
    Public Function xrfReturnCellName(ByVal idx As Integer) As String
        If idx > 0 And idx < constMaxNoOfReferences Then
            xrfReturnCellName = xrfCellName(idx)
        Else
            xrfReturnCellName = ""
        End If
    End Function
    ''' <summary>
    ''' Despite the column name, IO rows hold "Slot-" text and GUI rows hold the control label here.
    ''' Only Logic rows carry a real chart name, or "********" when that chart's name was empty.
    ''' </summary>
    Public Function xrfReturnLogicChartName(ByVal idx As Integer) As String
        If idx > 0 And idx < constMaxNoOfReferences Then
            xrfReturnLogicChartName = xrfLogicChartName(idx)
        Else
            xrfReturnLogicChartName = ""
        End If
    End Function
    ''' <summary>
    ''' The value comes from RtnDeviceType when the row was added, so it does not follow later
    ''' changes to the device table. An empty result is normal when the device name was unknown or
    ''' empty.
    ''' </summary>
    Public Function xrfReturnDeviceType(ByVal idx As Integer) As String
        If idx > 0 And idx < constMaxNoOfReferences Then
            xrfReturnDeviceType = xrfDeviceType(idx)
        Else
            xrfReturnDeviceType = ""
        End If
    End Function
    ''' <summary>
    ''' Logic rows give the chart's associated device name, which may be "" when the chart has none.
    ''' IO rows give "Rack-" text, GUI rows "GUI-" plus the screen name, and the Unused row
    ''' "--------".
    ''' </summary>
    Public Function xrfReturnDeviceName(ByVal idx As Integer) As String
        If idx > 0 And idx < constMaxNoOfReferences Then
            xrfReturnDeviceName = xrfDeviceName(idx)
        Else
            xrfReturnDeviceName = ""
        End If
    End Function
    ''' <summary>
    ''' The result is always one of "Logic", "IO", "GUI" or "Unused" for a stored row, because
    ''' xrfAdd accepts no other source. Callers can branch on this to decide how to read the
    ''' remaining columns.
    ''' </summary>
    Public Function xrfReturnSource(ByVal idx As Integer) As String
        If idx > 0 And idx < constMaxNoOfReferences Then
            xrfReturnSource = xrfSource(idx)
        Else
            xrfReturnSource = ""
        End If
    End Function
    ''' <summary>
    ''' Example: a Logic row with source "Logic", device "Dev1", device type "", chart "Main", cell
    ''' "Calc", type "Math", column "7" and variable "Count" gives
    ''' "Logic'Dev1''Main'Calc'Math'7'Count", which is eight fields and seven apostrophes, with an
    ''' empty third field.
    ''' </summary>
    Public Function xrfReturnWhereReferenceCSV(ByVal idx As Integer) As String
        If idx > 0 And idx < constMaxNoOfReferences Then
            ' Fields are joined with an apostrophe, in this order: source, device name, device
            ' type, chart name, cell name, cell type, cell number, variable name. A value that
            ' itself contains an apostrophe splits into extra fields when the text is read back.
            xrfReturnWhereReferenceCSV = xrfSource(idx) & "'" & xrfDeviceName(idx) & "'" & xrfDeviceType(idx) & "'" & xrfLogicChartName(idx) & "'" & xrfCellName(idx) & "'" & xrfCellType(idx) & "'" & xrfCellNo(idx) & "'" & xrfVariableName(idx)
        Else
            ' An out-of-range index gives "" with no separators at all. A stored row always has
            ' seven apostrophes, even when every field is empty, so callers can tell a missing row
            ' from a blank one by the separators.
            xrfReturnWhereReferenceCSV = ""
        End If
    End Function
    ''' <summary>
    ''' If the name occurs more than once, the last matching entry wins, because the loop does not
    ''' stop at the first match. The result is 0 when the name is empty or not found. It is also 0
    ''' when the count is 0 or has reached 2000, because the function value is then never assigned
    ''' and an Integer defaults to 0.
    ''' </summary>
    Public Function xrfReturnVariableIndex(ByVal VariableName As String) As Integer
        Dim i As Integer
        If xrfCurrentNumberOfReferences > 0 And xrfCurrentNumberOfReferences < constMaxNoOfReferences Then
            If VariableName <> "" Then
                xrfReturnVariableIndex = 0
                ' Example: with three rows whose variable columns hold "A", "B", "A", searching
                ' "A" sets the result to 1 and then to 3, and 3 is returned. Only slots 1 to the
                ' current count are scanned, so rows blanked by xrfClear are never matched.
                For i = 1 To xrfCurrentNumberOfReferences
                    If xrfVariableName(i) = VariableName Then
                        xrfReturnVariableIndex = i
                    End If
                Next i
            Else
                xrfReturnVariableIndex = 0
            End If
        End If
    End Function
    ''' <summary>
    ''' Adds one entry at the next slot. All eight columns are written at the same index so the
    ''' parallel arrays stay aligned.
    ''' </summary>
    Private Function xrfAdd(ByVal Source As String, ByVal DeviceName As String, ByVal DeviceType As String, ByVal LogicChartName As String, ByVal CellName As String, ByVal CellType As String, ByVal CellNo As String, ByVal VariableName As String) As Boolean
        ' Only these four source texts are stored. Any other source, or an empty variable name,
        ' leaves the list and the count untouched and returns False.
        If Source = "Logic" Or Source = "IO" Or Source = "GUI" Or Source = "Unused" Then
            If VariableName <> "" Then
                ' The count is raised before the limit test. Once 2000 entries exist, the count
                ' stays at 2000 and each further add overwrites slot 2000 instead of failing, and
                ' xrfAdd still returns True.
                xrfCurrentNumberOfReferences += 1
                If xrfCurrentNumberOfReferences > constMaxNoOfReferences Then
                    xrfCurrentNumberOfReferences = constMaxNoOfReferences
                End If
                ' Empty chart or cell names are stored as "********" so those two columns are
                ' never blank. Other empty fields are stored as given.
                If LogicChartName = "" Then LogicChartName = "********"
                If CellName = "" Then CellName = "********"
                ' The writes use the slot the increment just produced. The first row after
                ' xrfClear therefore lands in slot 1, slot 0 is left alone, and the count always
                ' equals the highest slot in use.
                xrfSource(xrfCurrentNumberOfReferences) = Source
                xrfDeviceName(xrfCurrentNumberOfReferences) = DeviceName
                xrfDeviceType(xrfCurrentNumberOfReferences) = DeviceType
                xrfLogicChartName(xrfCurrentNumberOfReferences) = LogicChartName
                xrfCellName(xrfCurrentNumberOfReferences) = CellName
                xrfCellType(xrfCurrentNumberOfReferences) = CellType
                xrfCellNo(xrfCurrentNumberOfReferences) = CellNo
                xrfVariableName(xrfCurrentNumberOfReferences) = VariableName
                ' True means a row was written, including an overwrite of slot 2000 at the limit.
                ' Every call in xrfVariableWhereReferenced except the final Unused one assigns
                ' this value straight to cellfound.
                xrfAdd = True
            Else
                xrfAdd = False
            End If
        Else
            xrfAdd = False
        End If
    End Function
    ''' <summary>
    ''' The value is between 0 and 2000. At the limit it stays at 2000 while further adds overwrite
    ''' the last slot.
    ''' </summary>
    Public Function xrfNumberOfReferences() As Integer
        ' Callers loop from 1 to this value and call the readers. Because the readers accept
        ' indexes only up to 1999, a list that holds all 2000 rows shows its last row as ""
        ' through every reader.
        xrfNumberOfReferences = xrfCurrentNumberOfReferences
    End Function
    ''' <summary>
    ''' The cell number is the column index only, and r is ignored. Example: a cell in chart 4,
    ''' column 7 gives "7".
    ''' </summary>
    Private Function RtnCellNo(ByVal r As Integer, ByVal c As Integer) As String
        ' The assignment turns the Integer into its plain decimal text with no padding, so column
        ' 12 gives "12", not "012". Rows from different charts can therefore share the same cell
        ' number, and only the chart name tells them apart.
        RtnCellNo = c
    End Function
    ''' <summary>
    ''' Scans device slots 0 to intCurrentNumberOfDevices inclusive. If a name appears more than
    ''' once, the last match wins. An empty name or no match gives "".
    ''' </summary>
    Private Function RtnDeviceType(ByVal strDevName As String) As String
        Dim subcnt As Integer
        Dim str As String

        str = ""
        ' Skipping the scan for an empty name keeps an empty or never-set device slot from
        ' matching it, since such a slot compares equal to "". The function then returns ""
        ' straight away.
        If strDevName <> "" Then
            For subcnt = 0 To intCurrentNumberOfDevices
                If strDeviceName(subcnt) = strDevName Then
                    str = strDeviceType(subcnt)
                End If
            Next subcnt
        End If
        ' The result is "" unless some device in slots 0 to the count has exactly this name. With
        ' duplicate names, the type of the highest-numbered match is returned.
        RtnDeviceType = str
    End Function
    Private Function RtnIODeviceParams(ByVal i As Integer, ByVal j As Integer) As String
        RtnIODeviceParams = "Rack(" & strLogicCell_WriteToIO_Rack(i, j) & ") Slot(" & strLogicCell_WriteToIO_Slot(i, j) & ") Bit(" & strLogicCell_WriteToIO_Rack(i, j) & ")  "
    End Function
    ''' <summary>
    ''' This does not clear the list first. New entries are appended after whatever is already
    ''' stored, so call xrfClear before a fresh search. The Boolean result is returned as the text
    ''' "True" or "False".
    ''' </summary>
    Public Function xrfVariableWhereReferenced(ByVal VariableName As String) As String
        Dim r As Integer
        Dim c As Integer
        Dim nocnt As Integer
        Dim ioi As Integer
        ' A local Boolean starts as False, so cellfound is already False when the logic scan is
        ' skipped because there are no charts. It becomes True only through an xrfAdd result.
        Dim cellfound As Boolean
        ' Holds a cell's ChildIndex, the row in the child tables used by DBBrowser,
        ' StoredProcedure and PrintBarcode cells. It is reassigned inside each of those blocks
        ' before use, so a value left over from an earlier cell is not reused there.
        Dim thisCell As Integer
        Dim thisChart As Integer
        Dim thisArg As Integer
        ' Walks child positions from 1 up to the cell's child, input or field count. With a count
        ' of 0 or less, the For loop body does not run and that cell adds no child rows.
        Dim sab As Integer

        nocnt = 0
        ' The logic scan is skipped entirely when there are no charts. The IO and GUI scans below
        ' still run.
        If intCurrentNumberOfLogics > 0 Then
            ' Each xrfAdd result replaces cellfound rather than being combined with it. Every call
            ' here passes a valid source, and xrfAdd then returns False only for an empty variable
            ' name. So cellfound becomes True at the first hit and stays True. With an empty
            ' VariableName nothing is recorded and the result is "False".
            cellfound = False
            ' r is the chart number and c the column. Every Logic row takes its device, device
            ' type and chart name from chart r, so all rows from one chart share those three
            ' columns and differ only in cell name, type and column.
            For r = 1 To intCurrentNumberOfLogics
                ' Each chart is scanned across columns 1 to 30 only.
                For c = 1 To MaxCount_LogicChartCells
                    ' Cells with an empty type are skipped. The type tests below are independent,
                    ' and one cell can add several rows, one for each field that names the
                    ' variable.
                    If strLogicCellType(r, c) <> "" Then
                        ' The cell type texts are compared exactly as spelled here. They must
                        ' match the stored type names character for character or the cell is
                        ' passed over.
                        If strLogicCellType(r, c) = "ActionBirth" Then
                            ' A field counts only when its _Type is "Variable". A literal value
                            ' that happens to equal the variable name is not reported.
                            If strLogicCell_Birth_PartNumber_Type(r, c) = "Variable" Then
                                ' ActionBirth checks part number, producer, serial number, serial
                                ' array start, serial array length and lot quantity, each only
                                ' when typed "Variable", and the status variable directly. That
                                ' gives up to seven rows for one cell. Example: part number typed
                                ' "Variable" with value "PN" and status "PN" gives two identical
                                ' rows.
                                If strLogicCell_Birth_PartNumber(r, c) = VariableName Then
                                    ' Every Logic row is built the same way: the chart's device
                                    ' and its looked-up type, the chart name, the cell name, the
                                    ' cell type text, the column as text, and the searched name.
                                    ' Only the field that matched differs between calls, and the
                                    ' row does not record which field that was.
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_Birth_PartProducer_Type(r, c) = "Variable" Then
                                If strLogicCell_Birth_PartProducer(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_Birth_PartSerialNumber_Type(r, c) = "Variable" Then
                                If strLogicCell_Birth_PartSerialNumber(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(r, c) = "Variable" Then
                                If strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(r, c) = "Variable" Then
                                If strLogicCell_Birth_PartSerialNumber_ArrayLength(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_Birth_LotQuantity_Type(r, c) = "Variable" Then
                                If strLogicCell_Birth_LotQuantity(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            ' Status, result and output fields are compared without a _Type check,
                            ' because they hold a variable name directly.
                            If strLogicCell_Birth_StatusVariable(r, c) = VariableName Then
                                cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                            End If
                        End If
                        ' ActionLotManagement checks part number, producer, serial number and lot
                        ' quantity when each is typed "Variable", and the result and status
                        ' variables directly. One cell can add up to six rows.
                        If strLogicCellType(r, c) = "ActionLotManagement" Then
                            If strLogicCell_LotManagement_PartNumber_Type(r, c) = "Variable" Then
                                If strLogicCell_LotManagement_PartNumber(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_LotManagement_PartProducer_Type(r, c) = "Variable" Then
                                If strLogicCell_LotManagement_PartProducer(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_LotManagement_PartSerialNumber_Type(r, c) = "Variable" Then
                                If strLogicCell_LotManagement_PartSerialNumber(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_LotManagement_LotQuantity_Type(r, c) = "Variable" Then
                                If strLogicCell_LotManagement_LotQuantity(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            ' The result variable is matched without any _Type check, so a cell
                            ' that stores its outcome in the searched variable is listed even when
                            ' all of its input fields are literals.
                            If strLogicCell_LotManagement_ResultVariable(r, c) = VariableName Then
                                cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                            End If
                            If strLogicCell_LotManagement_StatusVariable(r, c) = VariableName Then
                                cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                            End If
                        End If
                        ' ActionConsumeMaterial checks the consumed part number, serial number,
                        ' serial array start and serial array length, the parent part number and
                        ' the parent serial number, each gated by its own _Type being "Variable",
                        ' and then the status variable directly.
                        If strLogicCellType(r, c) = "ActionConsumeMaterial" Then
                            If strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(r, c) = "Variable" Then
                                If strLogicCell_Consume_ConsumedMaterial_PartNumber(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(r, c) = "Variable" Then
                                If strLogicCell_Consume_ConsumedMaterial_SerialNumber(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                                If strLogicCell_Consume_ConsumedMaterial_SerialNumber(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(r, c) = "Variable" Then
                                If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(r, c) = "Variable" Then
                                If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_Consume_Parent_PartNumber_Type(r, c) = "Variable" Then
                                If strLogicCell_Consume_Parent_PartNumber(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_Consume_Parent_SerialNumber_Type(r, c) = "Variable" Then
                                If strLogicCell_Consume_Parent_SerialNumber(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            ' The status variable of a consume cell is compared directly. A cell
                            ' that only writes its status into the searched variable is still
                            ' reported, with the same row contents as an input match.
                            If strLogicCell_Consume_StatusVariable(r, c) = VariableName Then
                                cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                            End If
                        End If
                        ' ActionUnconsumeMaterial checks the unconsumed part and serial numbers
                        ' and the parent part and serial numbers when each is typed "Variable",
                        ' and the status variable directly. That gives up to five rows for one
                        ' cell.
                        If strLogicCellType(r, c) = "ActionUnconsumeMaterial" Then
                            If strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(r, c) = "Variable" Then
                                If strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(r, c) = "Variable" Then
                                If strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_Unconsume_Parent_PartNumber_Type(r, c) = "Variable" Then
                                If strLogicCell_Unconsume_Parent_PartNumber(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_Unconsume_Parent_SerialNumber_Type(r, c) = "Variable" Then
                                If strLogicCell_Unconsume_Parent_SerialNumber(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_Unconsume_StatusVariable(r, c) = VariableName Then
                                cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                            End If
                        End If
                        ' ActionCollectDataPoint checks value, name, part number, part serial
                        ' number, name array start and length, and value array start and length,
                        ' each when typed "Variable". The part serial number is also checked when
                        ' typed "Array", and the status variable is checked directly.
                        If strLogicCellType(r, c) = "ActionCollectDataPoint" Then
                            If strLogicCell_CollectDataPoint_Value_Type(r, c) = "Variable" Then
                                If strLogicCell_CollectDataPoint_Value(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_CollectDataPoint_Name_Type(r, c) = "Variable" Then
                                If strLogicCell_CollectDataPoint_Name(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_CollectDataPoint_PartNumber_Type(r, c) = "Variable" Then
                                If strLogicCell_CollectDataPoint_PartNumber(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            ' The part serial number's _Type field holds a single text. At most
                            ' one of this "Variable" check and the "Array" check below can match,
                            ' so the serial number adds at most one row.
                            If strLogicCell_CollectDataPoint_PartSerialNumber_Type(r, c) = "Variable" Then
                                If strLogicCell_CollectDataPoint_PartSerialNumber(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            ' The part serial number is also reported when its type is "Array", so
                            ' an array name used here is listed as well.
                            If strLogicCell_CollectDataPoint_PartSerialNumber_Type(r, c) = "Array" Then
                                If strLogicCell_CollectDataPoint_PartSerialNumber(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(r, c) = "Variable" Then
                                If strLogicCell_CollectDataPoint_Name_ArrayStartIndex(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_CollectDataPoint_Name_ArrayLength_Type(r, c) = "Variable" Then
                                If strLogicCell_CollectDataPoint_Name_ArrayLength(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(r, c) = "Variable" Then
                                If strLogicCell_CollectDataPoint_Value_ArrayStartIndex(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_CollectDataPoint_Value_ArrayLength_Type(r, c) = "Variable" Then
                                If strLogicCell_CollectDataPoint_Value_ArrayLength(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            ' The status variable is compared directly here as in the other action
                            ' cells. It is the only CollectDataPoint field that can match without
                            ' a _Type check.
                            If strLogicCell_CollectDataPoint_StatusVariable(r, c) = VariableName Then
                                cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                            End If
                        End If
                        If strLogicCellType(r, c) = "ActionPartXfer" Then
                            'ACTION PARTXFER IS DEPRECATED AND HAS BEEN REMOVED FROM THE GUI.  NOTHING TO WHERE REFERENCED.
                        End If
                        ' An If cell is listed only through its source and compared-to fields,
                        ' each when typed "Variable". It can add up to two rows, and a literal
                        ' comparison value equal to the variable's name is not reported.
                        If strLogicCellType(r, c) = "If" Then
                            If strLogicCell_If_Source_Type(r, c) = "Variable" Then
                                If strLogicCell_If_Source_(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_If_ComparedTo_Type(r, c) = "Variable" Then
                                If strLogicCell_If_ComparedTo(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                        End If
                        ' IfThen checks source, compared-to and result source, each when typed
                        ' "Variable", and the result output variable directly. One cell can
                        ' therefore add up to four rows.
                        If strLogicCellType(r, c) = "IfThen" Then
                            If strLogicCell_IfThen_Source_Type(r, c) = "Variable" Then
                                If strLogicCell_IfThen_Source_(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_IfThen_ComparedTo_Type(r, c) = "Variable" Then
                                If strLogicCell_IfThen_ComparedTo(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_IfThen_ResultSource_Type(r, c) = "Variable" Then
                                If strLogicCell_IfThen_ResultSource_(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            ' The output variable is matched whatever its sources are, so an
                            ' IfThen cell that only writes the searched variable is still listed
                            ' as referencing it.
                            If strLogicCell_IfThen_ResultOutputVariable(r, c) = VariableName Then
                                cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                            End If
                        End If
                        ' Math checks Source and Source2 when typed "Variable", the target
                        ' variable directly, and the array index when typed "Variable". One cell
                        ' can add up to four rows.
                        If strLogicCellType(r, c) = "Math" Then
                            If strLogicCell_Math_Source_Type(r, c) = "Variable" Then
                                If strLogicCell_Math_Source(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_Math_Source2_Type(r, c) = "Variable" Then
                                If strLogicCell_Math_Source2(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            ' The target variable has no _Type gate. A cell whose sources are
                            ' literals but whose result goes into the searched variable is still
                            ' reported.
                            If strLogicCell_Math_Variable(r, c) = VariableName Then
                                cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                            End If
                            If strLogicCell_Math_Variable_ArrayIndex_Type(r, c) = "Variable" Then
                                If strLogicCell_Math_Variable_ArrayIndex(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                        End If
                        ' FileManager checks source prefix, source, source suffix, destination
                        ' prefix, destination and destination suffix, then the result variable and
                        ' its array start and length, each when typed "Variable", plus the status
                        ' variable directly. That gives up to ten rows for one cell.
                        If strLogicCellType(r, c) = "FileManager" Then
                            If strLogicCell_FileManager_SourcePrefix_Type(r, c) = "Variable" Then
                                If strLogicCell_FileManager_SourcePrefix(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_FileManager_Source_Type(r, c) = "Variable" Then
                                If strLogicCell_FileManager_Source(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_FileManager_SourceSuffix_Type(r, c) = "Variable" Then
                                If strLogicCell_FileManager_SourceSuffix(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_FileManager_DestPrefix_Type(r, c) = "Variable" Then
                                If strLogicCell_FileManager_DestPrefix(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_FileManager_Dest_Type(r, c) = "Variable" Then
                                If strLogicCell_FileManager_Dest(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_FileManager_DestSuffix_Type(r, c) = "Variable" Then
                                If strLogicCell_FileManager_DestSuffix(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            ' Unlike the FileManager result variable, which needs its _Type set to
                            ' "Variable", the status variable is compared directly.
                            If strLogicCell_FileManager_StatusVariable(r, c) = VariableName Then
                                cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                            End If
                            If strLogicCell_FileManager_ResultVariable_Type(r, c) = "Variable" Then
                                If strLogicCell_FileManager_ResultVariable(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(r, c) = "Variable" Then
                                If strLogicCell_FileManager_ResultVariable_ArrayStartIndex(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_FileManager_ResultVariable_ArrayLength_Type(r, c) = "Variable" Then
                                If strLogicCell_FileManager_ResultVariable_ArrayLength(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                        End If
                        ' Child variables sit in a separate table addressed by ChildIndex and are
                        ' read at positions 1 to ChildCount.
                        If strLogicCellType(r, c) = "DBBrowser" Then
                            ' The child row is read before the flag checks so the child loop at
                            ' the end of this block can use it. That loop runs whatever
                            ' ArraysAreUsed and UseResultVariable hold.
                            thisCell = strLogicCell_DBBrowser_ChildIndex(r, c)
                            ' Array start and length are only checked when ArraysAreUsed holds the
                            ' text "True".
                            If strLogicCell_DBBrowser_ArraysAreUsed(r, c) = "True" Then
                                If strLogicCell_DBBrowser_ArrayStart_Type(r, c) = "Variable" Then
                                    If strLogicCell_DBBrowser_ArrayStart_Value(r, c) = VariableName Then
                                        cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                    End If
                                End If
                                If strLogicCell_DBBrowser_ArrayLength_Type(r, c) = "Variable" Then
                                    If strLogicCell_DBBrowser_ArrayLength_Value(r, c) = VariableName Then
                                        cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                    End If
                                End If
                            End If
                            ' The result variable is only checked when UseResultVariable holds the
                            ' text "True".
                            If strLogicCell_DBBrowser_UseResultVariable(r, c) = "True" Then
                                If strLogicCell_DBBrowser_ResultVariable(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            ' Child variables are compared directly, with no type field. Each
                            ' matching child position adds its own row, and all those rows carry
                            ' the same chart, cell name and column, so duplicates in the list can
                            ' come from one DBBrowser cell.
                            For sab = 1 To strLogicCell_DBBrowser_ChildCount(r, c)
                                If strLogicCell_DBBrowserChild_Variable(thisCell, sab) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            Next sab
                        End If
                        If strLogicCellType(r, c) = "StoredProcedure" Then
                            ' Inputs are read from the child table at thisCell.
                            thisCell = strLogicCell_StoredProcedure_ChildIndex(r, c)
                            thisChart = strLogicCell_StoredProcedure_AssociatedLogicChart(intCurrentNumberOfStoredProcedures)
                            thisArg = strLogicCell_StoredProcedure_AssociatedLogicCell(intCurrentNumberOfStoredProcedures)
                            If strLogicCell_StoredProcedure_Status(thisChart, thisArg) = VariableName Then
                                cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                            End If
                            ' Positions 1 to NumberOfInputs are read. A DataSourceType of
                            ' "Variable" means the input value comes from a variable. A DataType
                            ' of "Variable" means the input length is given by a variable name.
                            For sab = 1 To strLogicCell_StoredProcedure_NumberOfInputs(r, c)
                                If strLogicCell_StoredProcedureChild_Input_DataSourceType(thisCell, sab) = "Variable" Then
                                    If strLogicCell_StoredProcedureChild_Input_DataSource(thisCell, sab) = VariableName Then
                                        cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                    End If
                                End If
                                ' An input whose data source and data length both name the
                                ' searched variable adds two rows for the same position, and the
                                ' rows are identical.
                                If strLogicCell_StoredProcedureChild_Input_DataType(thisCell, sab) = "Variable" Then
                                    If strLogicCell_StoredProcedureChild_Input_DataLength(thisCell, sab) = VariableName Then
                                        cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                    End If
                                End If
                            Next sab
                            If strLogicCell_StoredProcedureChild_Input_DataType(thisCell, sab) = "Variable" Then
                                If strLogicCell_StoredProcedureChild_Input_DataLength(thisCell, sab) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                        End If
                        If strLogicCellType(r, c) = "PrintBarcode" Then
                            ' Each barcode field is a child row at thisCell. Only fields whose
                            ' SourceType is "Variable" are matched.
                            thisCell = strLogicCell_PrintBarcode_ChildIndex(r, c)
                            ' Example: with three fields where fields 1 and 3 are typed "Variable"
                            ' with source "Lot", searching "Lot" adds two identical rows for this
                            ' cell. A field count of 0 adds nothing.
                            For sab = 1 To strLogicCell_PrintBarcode_NumberOfFields(r, c)
                                If strLogicCell_PrintBarcodeChild_SourceType(thisCell, sab) = "Variable" Then
                                    If strLogicCell_PrintBarcodeChild_Source(thisCell, sab) = VariableName Then
                                        cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                    End If
                                End If
                            Next sab
                        End If
                        ' SubString checks source, start character and length when each is typed
                        ' "Variable", and the destination directly. One cell can add up to four
                        ' rows.
                        If strLogicCellType(r, c) = "SubString" Then
                            If strLogicCell_SubString_Source_Type(r, c) = "Variable" Then
                                If strLogicCell_SubString_Source(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_SubString_StartChar_Type(r, c) = "Variable" Then
                                If strLogicCell_SubString_StartChar(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_SubString_Length_Type(r, c) = "Variable" Then
                                If strLogicCell_SubString_Length(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            ' The destination is compared without a _Type check, so a SubString
                            ' cell that writes its result into the searched variable is reported.
                            If strLogicCell_SubString_Dest(r, c) = VariableName Then
                                cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                            End If
                        End If
                        ' List checks source and default value when typed "Variable", the array
                        ' variable when the operation is "Variable", and the output variable
                        ' directly. One cell can add up to four rows.
                        If strLogicCellType(r, c) = "List" Then
                            If strLogicCell_List_Source_Type(r, c) = "Variable" Then
                                If strLogicCell_List_Source(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_List_DefaultValue_Type(r, c) = "Variable" Then
                                If strLogicCell_List_DefaultValue(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            ' When the list operation is "Variable", the array variable field is
                            ' checked.
                            If strLogicCell_List_Operation(r, c) = "Variable" Then
                                If strLogicCell_List_ArrayVariable(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            ' The output variable of a list cell is matched directly, so a list
                            ' that only writes the searched variable is still listed.
                            If strLogicCell_List_OutputVariable(r, c) = VariableName Then
                                cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                            End If
                        End If
                        ' ActionWriteToDevice checks prefix, source and suffix, each only when its
                        ' _Type is "Variable". The cell has no untyped field, so a cell made
                        ' wholly of literals never appears.
                        If strLogicCellType(r, c) = "ActionWriteToDevice" Then
                            If strLogicCell_WriteToDevice_Prefix_Type(r, c) = "Variable" Then
                                If strLogicCell_WriteToDevice_Prefix(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_WriteToDevice_Source_Type(r, c) = "Variable" Then
                                If strLogicCell_WriteToDevice_Source(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_WriteToDevice_Suffix_Type(r, c) = "Variable" Then
                                If strLogicCell_WriteToDevice_Suffix(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                        End If
                        ' ActionWriteToOPC follows the same three-field pattern as the device
                        ' write: prefix, source and suffix, each gated by its _Type. One cell can
                        ' add up to three rows.
                        If strLogicCellType(r, c) = "ActionWriteToOPC" Then
                            If strLogicCell_WriteToOPC_Prefix_Type(r, c) = "Variable" Then
                                If strLogicCell_WriteToOPC_Prefix(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_WriteToOPC_Source_Type(r, c) = "Variable" Then
                                If strLogicCell_WriteToOPC_Source(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_WriteToOPC_Suffix_Type(r, c) = "Variable" Then
                                If strLogicCell_WriteToOPC_Suffix(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                        End If
                        ' ActionWriteToPLC checks data, source and suffix when each is typed
                        ' "Variable". One cell can add up to three rows.
                        If strLogicCellType(r, c) = "ActionWriteToPLC" Then
                            If strLogicCell_WriteToPLC_Data_Type(r, c) = "Variable" Then
                                If strLogicCell_WriteToPLC_Data(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_WriteToPLC_Source_Type(r, c) = "Variable" Then
                                If strLogicCell_WriteToPLC_Source(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_WriteToPLC_Suffix_Type(r, c) = "Variable" Then
                                If strLogicCell_WriteToPLC_Suffix(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                        End If
                        If strLogicCellType(r, c) = "ActionWriteToIO" Then
                            ' Only the source field is considered for a WriteToIO cell. Rack, slot
                            ' and bit settings of the cell are not compared with the variable name
                            ' here.
                            If strLogicCell_WriteToIO_Source_Type(r, c) = "Variable" Then
                                If strLogicCell_WriteToIO_Source(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            Else
                                ' Counts WriteToIO cells whose source type is anything other than
                                ' "Variable". This count does not affect the result.
                                nocnt += 1
                            End If
                        End If
                        ' ActionWriteToFile checks value, path, file name and file extension, each
                        ' when typed "Variable". A cell that builds its file name from the
                        ' searched variable is listed just like one that writes its value.
                        If strLogicCellType(r, c) = "ActionWriteToFile" Then
                            If strLogicCell_WriteToFile_Value_Type(r, c) = "Variable" Then
                                If strLogicCell_WriteToFile_Value(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_WriteToFile_FileSpecPath_Type(r, c) = "Variable" Then
                                If strLogicCell_WriteToFile_FileSpecPath(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_WriteToFile_FileSpecFilename_Type(r, c) = "Variable" Then
                                If strLogicCell_WriteToFile_FileSpecFilename(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_WriteToFile_FileSpecFileextension_Type(r, c) = "Variable" Then
                                If strLogicCell_WriteToFile_FileSpecFileextension(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                        End If
                        ' ActionReadFromFile checks the result variable, its array start and
                        ' length, path, file name and extension, all gated by their _Type. One
                        ' cell can add up to six rows.
                        If strLogicCellType(r, c) = "ActionReadFromFile" Then
                            If strLogicCell_ReadFromFile_ResultVariable_Type(r, c) = "Variable" Then
                                If strLogicCell_ReadFromFile_ResultVariable(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(r, c) = "Variable" Then
                                If strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(r, c) = "Variable" Then
                                If strLogicCell_ReadFromFile_ResultVariable_ArrayLength(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_ReadFromFile_FileSpecPath_Type(r, c) = "Variable" Then
                                If strLogicCell_ReadFromFile_FileSpecPath(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_ReadFromFile_FileSpecFilename_Type(r, c) = "Variable" Then
                                If strLogicCell_ReadFromFile_FileSpecFilename(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_ReadFromFile_FileSpecFileextension_Type(r, c) = "Variable" Then
                                If strLogicCell_ReadFromFile_FileSpecFileextension(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                        End If
                        ' ActionTriggerExe checks path, name and argument when typed "Variable",
                        ' and the result variable directly. One cell can add up to four rows.
                        If strLogicCellType(r, c) = "ActionTriggerExe" Then
                            If strLogicCell_TriggerExe_Path_Type(r, c) = "Variable" Then
                                If strLogicCell_TriggerExe_Path(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_TriggerExe_Name_Type(r, c) = "Variable" Then
                                If strLogicCell_TriggerExe_Name(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_TriggerExe_Argument_Type(r, c) = "Variable" Then
                                If strLogicCell_TriggerExe_Argument(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            ' The result variable is compared directly, so a TriggerExe cell that
                            ' only stores its result in the searched variable is still reported.
                            If strLogicCell_TriggerExe_ResultVariable(r, c) = VariableName Then
                                cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                            End If
                        End If
                        ' LoadWebPage checks its argument when typed "Variable" and its result
                        ' variable directly. One cell can add up to two rows.
                        If strLogicCellType(r, c) = "LoadWebPage" Then
                            If strLogicCell_LoadWebPage_Argument_Type(r, c) = "Variable" Then
                                If strLogicCell_LoadWebPage_Argument(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                            If strLogicCell_LoadWebPage_ResultVariable(r, c) = VariableName Then
                                cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                            End If
                        End If
                        If strLogicCellType(r, c) = "ScreenControl" Then
                            ' Only the source field of a screen control cell is checked, and only
                            ' when its type is "Variable".
                            If strLogicCell_ScreenControl_Source_Type(r, c) = "Variable" Then
                                If strLogicCell_ScreenControl_Source(r, c) = VariableName Then
                                    cellfound = xrfAdd("Logic", strLogicAssociatedDeviceName(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), strLogicName(r), strLogicCellName(r, c), strLogicCellType(r, c), RtnCellNo(r, c), VariableName)
                                End If
                            End If
                        End If
                        If strLogicCellType(r, c) = "" Then
                        End If
                    End If
                Next c
            Next r
        End If
        nocnt = nocnt
        ' The variable table is scanned even when there are no logic charts.
        If intCurrentNumberOfVars > 0 Then
            ' Slots 1 to intCurrentNumberOfVars are read. The IO type test comes first, so a
            ' non-IO variable with the searched name adds nothing here, although logic or GUI rows
            ' may still name it.
            For r = 1 To intCurrentNumberOfVars
                ' Only variables of type "IO" are reported from the variable table. Rack, slot and
                ' bit are packed into the device, chart and cell name columns. Example: rack 1,
                ' slot 3, input 5 gives "Rack-1", "Slot-3" and "IO Bit-5".
                If strVarType(r) = "IO" Then
                    'IF IO-VAR IS WHERE REFERENCED
                    If strVarName(r) = VariableName Then cellfound = xrfAdd("IO", "Rack-" & strVarIORack(r), RtnDeviceType(strLogicAssociatedDeviceName(r)), "Slot-" & strVarIOSlot(r), "IO Bit-" & strVarIOInput(r), "*******", "*******", VariableName)
                End If
            Next r
        End If
        ' GUI rows put "GUI-" plus the screen name in the device column and the control kind and
        ' name in the chart column, with "********" in the remaining name columns. Each loop runs
        ' over that screen's used-control count, so a count of 0 adds nothing.
        For c = 1 To intCurrentNumberOfGUIs
            'Buttons
            For r = 1 To intGUI_NumberOf_Used_Buttons(c)
                ' In the GUI loops c is the screen and r the control position, which reverses the
                ' roles r and c had in the logic scan. A button is matched only through its
                ' execute-logic device value, and only when that value's source type is
                ' "Variable".
                If strGUI_Button_ExecuteLogic_DeviceValue_SourceType(c, r) = "Variable" Then
                    ' Example: screen "Main" with button "Start" gives device column "GUI-Main"
                    ' and chart column "Button Name-Start", with "********" in cell name, cell
                    ' type and cell number.
                    If strGUI_Button_ExecuteLogic_DeviceValue(c, r) = VariableName Then cellfound = xrfAdd("GUI", "GUI-" & strGUI_Name(c), RtnDeviceType(strLogicAssociatedDeviceName(r)), "Button Name-" & strGUI_Button_Name(c, r), "********", "********", "********", VariableName)
                End If
            Next r
            'LABELS
            For r = 1 To intGUI_NumberOf_Used_Labels(c)
                ' A label is matched only through its source, and only when the source type is
                ' "Variable". A label that shows the variable's name as literal text is not
                ' reported.
                If strGUI_Label_Source_SourceType(c, r) = "Variable" Then
                    If strGUI_Label_Source(c, r) = VariableName Then cellfound = xrfAdd("GUI", "GUI-" & strGUI_Name(c), RtnDeviceType(strLogicAssociatedDeviceName(r)), "Label Name-" & strGUI_Label_Name(c, r), "********", "********", "********", VariableName)
                End If
            Next r
            'INPUTS
            For r = 1 To intGUI_NumberOf_Used_Inputs(c)
                ' Inputs name their variable directly, without a source type check.
                If strGUI_Input_Variable(c, r) = VariableName Then cellfound = xrfAdd("GUI", "GUI-" & strGUI_Name(c), RtnDeviceType(strLogicAssociatedDeviceName(r)), "Input Name-" & strGUI_Input_Name(c, r), "********", "********", "********", VariableName)
            Next r
            ' Image sources are matched only when their SourceType is "Variable", in the same way
            ' as labels.
            For r = 1 To intGUI_NumberOf_Used_Images(c)
                If strGUI_Image_Source_SourceType(c, r) = "Variable" Then
                    If strGUI_Image_Source(c, r) = VariableName Then cellfound = xrfAdd("GUI", "GUI-" & strGUI_Name(c), RtnDeviceType(strLogicAssociatedDeviceName(r)), "Input Name-" & strGUI_Input_Name(c, r), "********", "********", "********", VariableName)
                End If
            Next r
            For r = 1 To intGUI_NumberOf_Used_Listboxes(c)
                If strGUI_Label_Source_SourceType(c, r) = VariableName Then cellfound = xrfAdd("GUI", "GUI-" & strGUI_Name(c), RtnDeviceType(strLogicAssociatedDeviceName(r)), "Listbox Name-" & strGUI_Listbox_Name(c, r), "********", "********", "********", VariableName)
                ' The listbox output variable is compared directly, with no source type check.
                If strGUI_Listbox_OutputVariable(c, r) = VariableName Then cellfound = xrfAdd("GUI", "GUI-" & strGUI_Name(c), RtnDeviceType(strLogicAssociatedDeviceName(r)), "Listbox Name-" & strGUI_Listbox_Name(c, r), "********", "********", "********", VariableName)
            Next r
            For r = 1 To intGUI_NumberOf_Used_Dropdowns(c)
                ' Dropdowns are checked on two fields. If both name the variable, two rows are
                ' added for the same control.
                If strGUI_Dropdown_Variable(c, r) = VariableName Then cellfound = xrfAdd("GUI", "GUI-" & strGUI_Name(c), RtnDeviceType(strLogicAssociatedDeviceName(r)), "Dropdown Name-" & strGUI_Dropdown_Name(c, r), "********", "********", "********", VariableName)
                If strGUI_Dropdown_OutputVariable(c, r) = VariableName Then cellfound = xrfAdd("GUI", "GUI-" & strGUI_Name(c), RtnDeviceType(strLogicAssociatedDeviceName(r)), "Dropdown Name-" & strGUI_Dropdown_Name(c, r), "********", "********", "********", VariableName)
            Next r
        Next c
        ' This runs only when no Logic, IO or GUI entry was added in this call. It then records
        ' one "Unused" row with "--------" in the name columns, and the return value of xrfAdd is
        ' ignored.
        If cellfound = False Then xrfAdd("Unused", "--------", RtnDeviceType(strLogicAssociatedDeviceName(r)), "--------", "--------", "--------", "--------", VariableName)
        ' The text is "False" only when nothing was added before the Unused step. With a non-empty
        ' name the list then grew by exactly one Unused row. With an empty name it did not grow at
        ' all, because xrfAdd rejects that row too.
        xrfVariableWhereReferenced = cellfound
    End Function
End Module
