' Runs a configured logic chart for one device value by walking up to thirty cells in index order
' and dispatching each enabled, non-blank cell to a handler chosen by its type string. Chart, cell
' and variable data live in module-level arrays indexed by chart and cell, and LogicExecute reads
' and writes them as it goes. ExecuteLoop and ShiftArrayDown serve "NoOperation" cells whose names
' carry the loop or shift parameters. ExecuteLoop keeps its loop counters in those arrays, so they
' carry over from one LogicExecute call to the next. Debug fields are updated on every pass, and
' in single-step mode the run can pause while the message loop keeps being pumped.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.OleDb

Partial Module modLogicFunctions

    ''' <summary>
    ''' Starts with only cell 1 enabled, so a later cell runs only if EnableNextCell, called after a
    ''' cell that did not fail an If, enables it. After a failed If, SkipToNextRow picks the next
    ''' index instead. DeviceIndex and DeviceValue are passed unchanged to the handlers that take
    ''' them.
    ''' </summary>
    Public Sub LogicExecute(ByVal ChartIndex As Integer, ByVal DeviceIndex As Integer, ByVal DeviceValue As String)

        Dim i As Integer
        Dim CellIndex As Integer
        Dim bolOkToProcessNextCell As Boolean
        Dim SaveCellIndex As Integer
        Dim ReturnValue As Integer

        ' Clears enable and executed flags so each run starts fresh; the ForLoop counters kept by
        ' ExecuteLoop are not reset here.
        For i = 1 To MaxCount_LogicChartCells
            intLogicCellEnabled(i) = False
            debugLogicChartTracking_CellExecuted(ChartIndex, i) = False
        Next i

        ' Format is month:day:hour(12-hour):minute:second, with no year and no AM/PM.
        debugLogicChartTracking_LastChartExecutionStartTime(ChartIndex) = Date.Now.ToString("MM:dd:hh:mm:ss")

        intLogicCellEnabled(1) = True
        CellIndex = 1
        ' Covers indices 1 to 30, but CellIndex can move backward when a ForLoop cell returns a
        ' step-back count.
        While CellIndex < 31

            debugCurrentLogicChart_Name = strLogicName(ChartIndex)
            debugCurrentLogicChart_Number = Str(ChartIndex)
            debugCurrentLogicChart_Description = strLogicDescription(ChartIndex)
            debugCurrentLogicCell_Number = CellIndex
            debugDevice_Name = strDeviceName(DeviceIndex)
            debugDevice_Value = DeviceValue
            debugLogicChartTracking_LastCellExecutionStartTime(intCurrentLogicIndex, CellIndex) = Date.Now.ToString("MM:dd:hh:mm:ss")

            'CHECK IF CELL ENABLED AND NOT BLANK
            If intLogicCellEnabled(CellIndex) = True And strLogicCellType(ChartIndex, CellIndex) <> Nothing And strLogicCellType(ChartIndex, CellIndex) <> "" Then

                '************* Debugging *************

                debugLogicChartTracking_CellExecuted(ChartIndex, CellIndex) = True
                debugLogicChartTracking_LastCellExecutionStartTime(ChartIndex, CellIndex) = Date.Now.ToString("MM:dd:hh:mm:ss")
                debugLogicChartTracking_CellExecutionCount(ChartIndex, CellIndex) = debugLogicChartTracking_CellExecutionCount(ChartIndex, CellIndex) + 1
                ' Wraps rather than growing: a count of 9999 plus one gives 10000, which is reset
                ' to 1.
                If debugLogicChartTracking_CellExecutionCount(ChartIndex, CellIndex) > 9999 Then debugLogicChartTracking_CellExecutionCount(ChartIndex, CellIndex) = 1

                LogRecord("Logic", strLogicCellType(ChartIndex, CellIndex), "ChartName = " & strLogicName(ChartIndex) & ", CellIndex = " & CellIndex.ToString & ", CellName = " & strLogicCellName(ChartIndex, CellIndex))

                If ChartIndex = 3 And CellIndex = 5 Then
                    ChartIndex = ChartIndex
                End If

                '**************************************

                '************* No operation (ForLoop functions) *************
                If strLogicCellType(ChartIndex, CellIndex) = "NoOperation" Then

                    If InStr(strLogicCellName(ChartIndex, CellIndex), "ForLoop") <> 0 Then
                        ' The returned count is subtracted here and the index gains one at the end
                        ' of the pass. Loop cell 5 with a count of 3 gives 2, then 3 on the next
                        ' pass. The type checks below in this same pass read the cell at the new
                        ' index.
                        ReturnValue = ExecuteLoop(DeviceValue, ChartIndex, CellIndex, strLogicAssociatedStationName(ChartIndex))
                        CellIndex = CellIndex - ReturnValue
                    End If

                    If InStr(strLogicCellName(ChartIndex, CellIndex), "ShiftArrayDown") <> 0 Then
                        ' ShiftArrayDown sets no return value, so the Integer receives 0 and
                        ' CellIndex is unchanged.
                        ReturnValue = ShiftArrayDown(DeviceValue, ChartIndex, CellIndex, strLogicAssociatedStationName(ChartIndex))
                        CellIndex = CellIndex - ReturnValue
                    End If

                End If
                '****************************************************

                If strLogicCellType(ChartIndex, CellIndex) = "ActionBirth" Then
                    ' Genealogy actions run only while DBGenealogy_IsConnected is True. Otherwise
                    ' the cell does nothing, but the chart still moves on as for any non-If cell.
                    If DBGenealogy_IsConnected = True Then ExecuteActionBirth(DeviceValue, ChartIndex, CellIndex, strLogicAssociatedStationName(ChartIndex))
                End If

                If strLogicCellType(ChartIndex, CellIndex) = "LoadWebPage" Then
                    ExecuteLoadWebPage(DeviceValue, ChartIndex, CellIndex, strLogicAssociatedStationName(ChartIndex))
                End If

                If strLogicCellType(ChartIndex, CellIndex) = "ActionLotManagement" Then
                    If DBGenealogy_IsConnected = True Then ExecuteActionLotManagement(DeviceValue, ChartIndex, CellIndex, strLogicAssociatedStationName(ChartIndex))
                End If

                If strLogicCellType(ChartIndex, CellIndex) = "ActionCollectDataPoint" Then
                    If DBGenealogy_IsConnected = True Then ExecuteActionCollectDataPoint(DeviceValue, ChartIndex, CellIndex, strLogicAssociatedStationName(ChartIndex))
                End If

                If strLogicCellType(ChartIndex, CellIndex) = "ActionConsumeMaterial" Then
                    If DBGenealogy_IsConnected = True Then ExecuteActionConsumeMaterial(DeviceValue, ChartIndex, CellIndex, strLogicAssociatedStationName(ChartIndex))
                End If

                If strLogicCellType(ChartIndex, CellIndex) = "ActionUnconsumeMaterial" Then
                    If DBGenealogy_IsConnected = True Then ExecuteActionUnconsumeMaterial(DeviceValue, ChartIndex, CellIndex, strLogicAssociatedStationName(ChartIndex))
                End If

                If strLogicCellType(ChartIndex, CellIndex) = "ActionPartXfer" Then
                    If DBGenealogy_IsConnected = True Then ExecuteActionPartXfer(DeviceValue, ChartIndex, CellIndex, strLogicAssociatedStationName(ChartIndex))
                End If

                '************* If, IfThen, Split, Math, FileManager, DBBrowser, PrintBarcode cell type functions *************
                If strLogicCellType(ChartIndex, CellIndex) = "If" Then strLogicCell_If_Passed = False : ExecuteIf(DeviceValue, ChartIndex, CellIndex) Else strLogicCell_If_Passed = True

                If strLogicCellType(ChartIndex, CellIndex) = "IfThen" Then ExecuteIfThen(DeviceValue, ChartIndex, CellIndex)
                If strLogicCellType(ChartIndex, CellIndex) = "Split" Then ExecuteSplit(ChartIndex, CellIndex)
                If strLogicCellType(ChartIndex, CellIndex) = "Math" Then ExecuteMath(DeviceValue, ChartIndex, CellIndex)

                If strLogicCellType(ChartIndex, CellIndex) = "FileManager" Then ExecuteFileManager(DeviceValue, ChartIndex, CellIndex)
                If strLogicCellType(ChartIndex, CellIndex) = "DBBrowser" Then ExecuteDBBrowser(DeviceValue, ChartIndex, CellIndex)
                If strLogicCellType(ChartIndex, CellIndex) = "StoredProcedure" Then ExecuteStoredProcedure(DeviceValue, ChartIndex, CellIndex)
                If strLogicCellType(ChartIndex, CellIndex) = "PrintBarcode" Then ExecutePrintBarcode(DeviceValue, ChartIndex, CellIndex)
                If strLogicCellType(ChartIndex, CellIndex) = "NetworkPrint" Then ExecuteNetworkPrinter(DeviceValue, ChartIndex, CellIndex)
                If strLogicCellType(ChartIndex, CellIndex) = "SubString" Then ExecuteSubstring(DeviceValue, ChartIndex, CellIndex)
                If strLogicCellType(ChartIndex, CellIndex) = "List" Then ExecuteList(DeviceValue, ChartIndex, CellIndex)

                If strLogicCellType(ChartIndex, CellIndex) = "ActionWriteToDevice" Then ExecuteActionWriteToDevice(DeviceIndex, DeviceValue, ChartIndex, CellIndex, strLogicAssociatedStationName(ChartIndex))
                If strLogicCellType(ChartIndex, CellIndex) = "ActionWriteToOPC" Then ExecuteActionWriteToOPC(DeviceIndex, DeviceValue, ChartIndex, CellIndex, strLogicAssociatedStationName(ChartIndex))
                If strLogicCellType(ChartIndex, CellIndex) = "ActionWriteToPLC" Then ExecuteActionWriteToPLC(DeviceIndex, DeviceValue, ChartIndex, CellIndex, strLogicAssociatedStationName(ChartIndex))
                If strLogicCellType(ChartIndex, CellIndex) = "ActionWriteToIO" Then ExecuteActionWriteToIO(DeviceIndex, DeviceValue, ChartIndex, CellIndex, strLogicAssociatedStationName(ChartIndex))
                If strLogicCellType(ChartIndex, CellIndex) = "ActionWriteToFile" Then ExecuteActionWriteToFile(DeviceValue, ChartIndex, CellIndex, strLogicAssociatedStationName(ChartIndex))
                If strLogicCellType(ChartIndex, CellIndex) = "ActionReadFromFile" Then ExecuteActionReadFromFile(DeviceValue, ChartIndex, CellIndex, strLogicAssociatedStationName(ChartIndex))
                If strLogicCellType(ChartIndex, CellIndex) = "ActionTriggerExe" Then ExecuteActionTriggerExe(DeviceValue, ChartIndex, CellIndex, strLogicAssociatedStationName(ChartIndex))
                If strLogicCellType(ChartIndex, CellIndex) = "ScreenControl" Then ExecuteScreenContol(DeviceValue, ChartIndex, CellIndex, strLogicAssociatedStationName(ChartIndex))

                ' Keeps the index of the cell just handled, because SkipToNextRow may change
                ' CellIndex and the debug block below reports on the saved cell.
                SaveCellIndex = CellIndex
                If strLogicCell_If_Passed = False Then
                    CellIndex = SkipToNextRow(CellIndex)
                    bolOkToProcessNextCell = False
                    ' Set back to True so one failed If does not carry over to the next cell.
                    strLogicCell_If_Passed = True
                Else
                    bolOkToProcessNextCell = True
                    EnableNextCell(CellIndex)
                End If

            End If

            ' Tested at the possibly moved CellIndex, so debug reporting and pauses happen only
            ' when that cell is enabled and non-blank.
            If intLogicCellEnabled(CellIndex) = True And strLogicCellType(ChartIndex, CellIndex) <> Nothing And strLogicCellType(ChartIndex, CellIndex) <> "" Then

                debugLastCompletedCell_Name = strLogicCellName(ChartIndex, SaveCellIndex)
                debugLastCompletedCell_Type = strLogicCellType(ChartIndex, SaveCellIndex)
                debugLastCompletedCell_Number = SaveCellIndex

                If bolOkToProcessNextCell = False Then
                    debugNextCell_WillExecute = "No"
                Else
                    debugNextCell_WillExecute = "Yes"
                End If

                ' Cell 30 is the last index walked, so reading SaveCellIndex + 1 is allowed only
                ' below it.
                If SaveCellIndex < 30 Then
                    debugNextCell_Name = strLogicCellName(ChartIndex, SaveCellIndex + 1)
                    debugNextCell_Type = strLogicCellType(ChartIndex, SaveCellIndex + 1)
                Else
                    debugNextCell_Name = "Past End Of Chart"
                    debugNextCell_Type = "Past End Of Chart"
                End If

                ' Blocks this call while pumping window messages, until bolDebugContinue is set
                ' True from outside this method.
                If debugLogic_SingleStep_Enabled = True And debugRunningToEndOfCell = True Then
                    bolDebugShowContinueButton = True
                    bolDebugContinue = False
                    While bolDebugContinue = False
                        Application.DoEvents()
                    End While
                End If

                If debugLogic_SingleStep_Enabled = True And debugRunningTo_SpecificChartCell = True Then
                    ' The target chart name is taken from intCurrentLogicIndex. The pause happens
                    ' only when that name equals this chart's name and the requested cell name
                    ' equals the current cell's name.
                    debugRunningTo_SpecificChartCell_ChartName = strLogicName(intCurrentLogicIndex)
                    If debugRunningTo_SpecificChartCell_ChartName = strLogicName(ChartIndex) And debugRunningTo_SpecificChartCell_CellName = strLogicCellName(ChartIndex, CellIndex) Then
                        bolDebugShowContinueButton = True
                        bolDebugContinueLableText = "At Specific Chart and Cell"
                        bolDebugContinue = False
                        While bolDebugContinue = False
                            Application.DoEvents()
                        End While
                    End If
                End If

                debugLogicChartTracking_LastCellExecutionEndTime(ChartIndex, CellIndex) = Date.Now.ToString("MM:dd:hh:mm:ss")

            End If

            CellIndex = CellIndex + 1
        End While

        ' Chart-level counters follow the same wrap rule as the cell counters, going from 9999
        ' back to 1.
        debugLogicChartTracking_LastChartExecutionEndTime(ChartIndex) = Date.Now.ToString("MM:dd:hh:mm:ss")
        debugLogicChartTracking_ChartExecutionCount(ChartIndex) = debugLogicChartTracking_ChartExecutionCount(ChartIndex) + 1
        If debugLogicChartTracking_ChartExecutionCount(ChartIndex) > 9999 Then debugLogicChartTracking_ChartExecutionCount(ChartIndex) = 1

        If debugLogic_SingleStep_Enabled = True And debugRunningToEndOfChart = True Then
            bolDebugShowContinueButton = True
            bolDebugContinue = False
            While bolDebugContinue = False
                Application.DoEvents()
            End While
        End If

    End Sub

    ''' <summary>
    ''' Returns how many cells LogicExecute should step back, or 0 to go on. Its active flag and
    ''' counters are stored per chart and cell, so one loop spans several arrivals at the same cell.
    ''' </summary>
    Public Function ExecuteLoop(ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer, ByVal StationName As String) As Integer

        Dim i As Integer
        Dim LoopName As String
        Dim xLoc1 As Integer
        Dim xLoc2 As Integer
        Dim NumberOfCellsToGoBack As Integer
        Dim NumberOfTimes As Integer
        Dim ReturnValue As Integer
        Dim StartPos As Integer

        ' The cell name is parsed only on the first arrival; later arrivals reuse the stored
        ' step-back and repeat counts.
        If bolLogicCell_Loop_Active(ChartIndex, CellIndex) = False Then

            bolLogicCell_Loop_Active(ChartIndex, CellIndex) = True
            intLogicCell_Loop_CountCompleted(ChartIndex, CellIndex) = 0

            'sample name for for loop = ForLoop_3_4
            ' The number of cells to go back is the number between the first and second underscore
            ' (no spaces permitted, thus instr should work).
            ' The number of times is the number after the second underscore.

            LoopName = strLogicCellName(ChartIndex, CellIndex)
            ' Position 9 skips the eight characters of "ForLoop_". For "ForLoop_12_3" this leaves
            ' "12_3"; the underscore sits at 3, so StartPos is 2 and the step-back count is 12.
            LoopName = Mid(LoopName, 9)
            xLoc1 = InStr(LoopName, "_")
            If xLoc1 > 0 Then
                StartPos = xLoc1 - 1
                Dim val As String = Mid(LoopName, 1, StartPos)
                NumberOfCellsToGoBack = Int(val)
                intLogicCell_Loop_CellsToGoBack(ChartIndex, CellIndex) = NumberOfCellsToGoBack
            End If

            LoopName = strLogicCellName(ChartIndex, CellIndex)
            ' Skips the prefix, the first number and its underscore: 9 + 2 + 1 = 12 reads "3" from
            ' "ForLoop_12_3". With no second underscore StartPos stays 0, and reading starts at
            ' position 10.
            LoopName = Mid(LoopName, 9 + StartPos + 1)
            NumberOfTimes = Int(LoopName)
            intLogicCell_Loop_CountRequested(ChartIndex, CellIndex) = NumberOfTimes

        End If

        If bolLogicCell_Loop_Active(ChartIndex, CellIndex) = True Then
            ' With a repeat count of 4, the first four arrivals each return the step-back count.
            ' The fifth finds 4 not below 4, clears the state and returns 0, so a later run starts
            ' a new loop.
            If intLogicCell_Loop_CountCompleted(ChartIndex, CellIndex) < intLogicCell_Loop_CountRequested(ChartIndex, CellIndex) Then
                intLogicCell_Loop_CountCompleted(ChartIndex, CellIndex) = intLogicCell_Loop_CountCompleted(ChartIndex, CellIndex) + 1
                ' A jump is taken only when it lands at index 1 or above. A refused jump still
                ' uses up one repeat.
                If intLogicCell_Loop_CellsToGoBack(ChartIndex, CellIndex) < CellIndex Then
                    ExecuteLoop = intLogicCell_Loop_CellsToGoBack(ChartIndex, CellIndex)
                Else
                    ExecuteLoop = 0
                End If
            Else
                bolLogicCell_Loop_Active(ChartIndex, CellIndex) = False
                intLogicCell_Loop_CountCompleted(ChartIndex, CellIndex) = 0
                ExecuteLoop = 0
            End If
        Else
        End If

    End Function

    ''' <summary>
    ''' Reads a name such as "ShiftArrayDown(Name,5)" and moves the runtime variables Name_1 …
    ''' Name_5 up by one index, then puts "0" in Name_1. Each indexed name is resolved through
    ''' CheckVariableIndex, and its value is read and written with the GetVarRunTimeValue and
    ''' SetVarRunTimeValue helpers.
    ''' </summary>
    Public Function ShiftArrayDown(ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer, ByVal StationName As String)

        Dim Temp1 As String
        Dim Temp2 As String
        Dim Temp3 As String
        Dim x1 As Integer
        Dim x2 As Integer
        Dim x3 As Integer
        Dim x4 As Integer
        Dim x5 As Integer
        Dim xval As Integer
        Dim xstr As String
        Dim VarName As String
        Dim VarLocation As Integer
        Dim StartingPosition As Integer
        Dim EndingPosition As Integer
        Dim ArraySize As Integer
        Dim ArraySizeStr As String
        Dim VarNameWithIndex As String
        Dim VarValue As String


        Temp1 = strLogicCellName(ChartIndex, CellIndex)
        x1 = InStr(Temp1, "(")
        x2 = InStr(Temp1, ",")
        x3 = InStr(Temp1, ")")
        ' Takes the text between "(" and "," as the variable base name and the text between ","
        ' and ")" as the size. "(Buf,3)" gives "Buf" and "3".
        VarName = Mid(Temp1, x1 + 1, (x2 - 1) - x1)
        ArraySizeStr = Mid(Temp1, x2 + 1, (x3 - 1) - x2)
        ' Under Option Strict Off the size string is converted implicitly to an Integer.
        ArraySize = ArraySizeStr

        ' Runs from the top down so each value is copied before it is overwritten. For size 3:
        ' Buf_3 gets Buf_2, then Buf_2 gets Buf_1.
        For xval = ArraySize To 2 Step -1
            VarNameWithIndex = VarName & "_" & CStr(xval - 1)
            VarLocation = CheckVariableIndex(VarNameWithIndex)
            VarValue = GetVarRunTimeValue(VarLocation, ChartIndex, CellIndex, "")
            VarNameWithIndex = VarName & "_" & CStr(xval)
            VarLocation = CheckVariableIndex(VarNameWithIndex)
            SetVarRunTimeValue(VarLocation, VarValue, ChartIndex, CellIndex, "")
        Next

        VarNameWithIndex = VarName & "_" & CStr(1)
        VarLocation = CheckVariableIndex(VarNameWithIndex)
        ' Buf_1 always ends as "0". For a size of 1 or less the loop above does not run, and this
        ' is the only write.
        SetVarRunTimeValue(VarLocation, "0", ChartIndex, CellIndex, "")


    End Function

End Module
