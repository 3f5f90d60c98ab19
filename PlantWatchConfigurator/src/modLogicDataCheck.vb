''' <summary>
''' Validates the logic charts held in shared chart-and-cell arrays. For every cell it checks that
''' each field names an accepted source type, that any operator comes from a fixed list, and that
''' variable names resolve through GetVariableIndex. Logic_DataCheck_CheckAllCharts walks the
''' charts, Logic_DataCheck_CheckChart walks each chart's cells, and Logic_DataCheck_CheckCell
''' routes each cell by its type string to one per-type checker. Those checkers call the small
''' whitelist functions at the end of the module. Each per-type checker starts from True and clears
''' a flag on any bad field rather than returning early, so every field is examined but only pass or
''' fail comes back. All inputs are module-level arrays indexed by chart and cell, so results
''' reflect whatever those arrays and the variable list hold at the time of the call.
''' </summary>
Module modLogicDataCheck

    ''' <summary>
    ''' Returns the number of the first chart that contains a failing cell, or 0 when every chart
    ''' passes. The failing cell number found by Logic_DataCheck_CheckChart is not passed on, so a
    ''' caller that needs it must call that function again for the returned chart. Example: with
    ''' three charts where chart 2 has a bad cell 5, chart 1 yields 0, chart 2 yields 5, and this
    ''' function returns 2 without looking at chart 3.
    ''' </summary>
    Public Function Logic_DataCheck_CheckAllCharts() As Integer
        '======================================================
        'Check all charts for data that could lock the server
        'against a bad config file.
        '======================================================
        Dim intChartIndex As Integer
        ' The For bound is evaluated once when the loop starts, so the chart count is taken at
        ' that moment; a count of 0 or less means the loop never runs and the function reports 0,
        ' the pass value.
        Dim intLoop As Integer
        Dim intResult As Integer

        intLoop = intCurrentNumberOfLogics
        ' Charts are numbered from 1, so 0 stays free to mean that no chart failed.
        For intChartIndex = 1 To intLoop
            ' Each chart's result is either the number of its first failing cell or 0.
            intResult = Logic_DataCheck_CheckChart(intChartIndex)
            ' Any positive cell number signals failure, which is why cell numbering also begins at
            ' 1.
            If intResult > 0 Then
                Return intChartIndex
            End If
        Next intChartIndex
        Return 0
    End Function
    ''' <summary>
    ''' Returns the number of the first cell that fails Logic_DataCheck_CheckCell, or 0 if every
    ''' cell passes. It scans all MaxCount_LogicChartCells slots rather than a count of cells in
    ''' use. Empty slots therefore pass only because their type is UnUsed or some other type that
    ''' Logic_DataCheck_CheckCell lets through.
    ''' </summary>
    Public Function Logic_DataCheck_CheckChart(ChartIndex As Integer) As Integer
        '=================================================================
        'This function is called to test individual logic charts for
        'bad logic that could result in in PlantWatchServer crash.
        '=================================================================
        Dim intCellIndex As Integer
        ' Cell slots run from 1 to MaxCount_LogicChartCells inclusive, matching the 1-based cell
        ' index that every per-type checker receives.
        For intCellIndex = 1 To MaxCount_LogicChartCells
            ' Declared inside the loop, but Visual Basic keeps one variable for the whole
            ' procedure; it is assigned on every pass before being read, so no value carries over
            ' from the previous cell.
            Dim bolResult As Boolean
            bolResult = Logic_DataCheck_CheckCell(ChartIndex, intCellIndex)
            If bolResult = False Then
                ' Stops at the first failing cell, so later bad cells in the same chart are not
                ' reported until this one passes.
                Return intCellIndex
            End If
        Next intCellIndex
        Return 0
    End Function
    ''' <summary>
    ''' Dispatches on strLogicCellType to the matching per-type checker and returns its verdict. A
    ''' type with no branch here, including an empty or unrecognized string, falls through to the
    ''' final Return True. A new cell type therefore passes until a branch is added for it. At most
    ''' one branch can match, because each compares the same type string against a different
    ''' literal.
    ''' </summary>
    Public Function Logic_DataCheck_CheckCell(ChartIndex As Integer,
                                              cellIndex As Integer) As Boolean
        '=====================================================
        'Check individual logic cell for data that could
        'lock the PlantWatchServer.  The focus of this function
        'will be that member variables actually point to
        'REAL variables.
        '=====================================================
        If strLogicCellType(ChartIndex, cellIndex) = "Split" Or
           strLogicCellType(ChartIndex, cellIndex) = "NoOperation" Or
           strLogicCellType(ChartIndex, cellIndex) = "UnUsed" Then
            ' Split, NoOperation and UnUsed cells have no fields checked here, so they pass at
            ' once without reaching any per-type checker.
            Return True
        End If
        '==================================================================
        If strLogicCellType(ChartIndex, cellIndex) = "If" Then
            ' A branch returns False only when its checker fails; a passing checker falls through
            ' the remaining branches, none of which can match the same type, and reaches the final
            ' Return True.
            If LogicDataCheck_If(ChartIndex, cellIndex) = False Then
                Return False
            End If
        End If
        '==================================================================
        If strLogicCellType(ChartIndex, cellIndex) = "IfThen" Then
            ' IfThen cells get the If checks plus checks on the result source, result operator and
            ' output variable.
            If LogicDataCheck_IfThen(ChartIndex, cellIndex) = False Then
                Return False
            End If
        End If
        '==================================================================
        If strLogicCellType(ChartIndex, cellIndex) = "Math" Then
            ' Math cells also get a range check when their operator is ClearArrayVariable.
            If LogicDataCheck_Math(ChartIndex, cellIndex) = False Then
                Return False
            End If
        End If
        '==================================================================
        If strLogicCellType(ChartIndex, cellIndex) = "FileManager" Then
            ' FileManager cells have the largest set of fields checked: six path parts, the
            ' operator, the result variable with its array range, and a status variable.
            If LogicDataCheck_FileManager(ChartIndex, cellIndex) = False Then
                Return False
            End If
        End If
        '==================================================================
        If strLogicCellType(ChartIndex, cellIndex) = "SubString" Or
           strLogicCellType(ChartIndex, cellIndex) = "SubString" Then
            ' SubString cells require non-blank constants for source, start character and length.
            If LogicDataCheck_SubString(ChartIndex, cellIndex) = False Then
                Return False
            End If
        End If
        If strLogicCellType(ChartIndex, cellIndex) = "List" Then
            ' List cells also require their length field to be numeric text.
            If LogicDataCheck_List(ChartIndex, cellIndex) = False Then
                Return False
            End If
        End If
        '==================================================================
        If strLogicCellType(ChartIndex, cellIndex) = "ActionBirth" Then
            ' ActionBirth cells check part data and, for array serial numbers, a start index and
            ' length.
            If LogicDataCheck_ActionBirth(ChartIndex, cellIndex) = False Then
                Return False
            End If
        End If
        '==================================================================
        If strLogicCellType(ChartIndex, cellIndex) = "ActionWriteToFile" Then
            ' The type string ActionWriteToFile is routed to LogicDataCheck_WriteToFile.
            If LogicDataCheck_WriteToFile(ChartIndex, cellIndex) = False Then
                Return False
            End If
        End If
        '==================================================================
        If strLogicCellType(ChartIndex, cellIndex) = "ActionTriggerExe" Then
            ' ActionTriggerExe cells check the program path and name, extension, window style and
            ' argument.
            If LogicDataCheck_TriggerExe(ChartIndex, cellIndex) = False Then
                Return False
            End If
        End If
        '==================================================================
        If strLogicCellType(ChartIndex, cellIndex) = "LoadWebPage" Then
            ' LoadWebPage cells check only the name and the argument.
            If LogicDataCheck_LoadWebPage(ChartIndex, cellIndex) = False Then
                Return False
            End If
        End If
        '==================================================================
        If strLogicCellType(ChartIndex, cellIndex) = "ScreenControl" Then
            ' ScreenControl cells check a single source field.
            If LogicDataCheck_ScreenControl(ChartIndex, cellIndex) = False Then
                Return False
            End If
        End If
        '==================================================================
        Return True
        '==================================================================
    End Function
    ''' <summary>
    ''' Passes an If cell when the source and the compared-to value each have type Constant,
    ''' Variable or Device, any Variable name resolves to an index of 1 or more, and the operator is
    ''' in LogicDataCheck_If_CompareOperator. Constants are not tested for blank text in this
    ''' checker, unlike several other cell types. Device values are accepted without further
    ''' inspection.
    ''' </summary>
    Public Function LogicDataCheck_If(ChartIndex As Integer,
                                      cellIndex As Integer) As Boolean
        '=====================================================
        'Check source, compare operator, compareTo for
        'valid source,operator, and compareTo
        '=====================================================
        Dim bolResult As Boolean = True
        ' bolResult is only ever set to False after starting True, so the checks can run in any
        ' order, and every field is examined even after one has failed.
        Dim bolCompareResult As Boolean
        Dim intVariableIndex As Integer
        '=====================================================
        'CHECK SOURCE
        If Not strLogicCell_If_Source_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_If_Source_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_If_Source_Type(ChartIndex, cellIndex) = "Device" Then
            ' Any source type outside the three accepted strings fails, including an empty type;
            ' the tests are exact string comparisons, so a type stored with other spelling or
            ' extra spaces also fails.
            bolResult = False
        End If
        If strLogicCell_If_Source_Type(ChartIndex, cellIndex) = "Variable" Then
            ' GetVariableIndex receives the stored variable name; a result below 1 is treated as
            ' not found, so valid variable indexes start at 1.
            intVariableIndex = GetVariableIndex(strLogicCell_If_Source_(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                bolResult = False
            End If
        End If
        '======================================================
        'CHECK COMPARE OPERATOR
        bolCompareResult = LogicDataCheck_If_CompareOperator(strLogicCell_If_CompareOperator(ChartIndex, cellIndex))
        ' The stored operator text goes to the whitelist as-is, so an empty or misspelled operator
        ' fails the cell.
        If bolCompareResult = False Then
            bolResult = False
        End If
        '=====================================================
        'CHECK COMPARE TO
        If Not strLogicCell_If_ComparedTo_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_If_ComparedTo_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_If_ComparedTo_Type(ChartIndex, cellIndex) = "Device" Then
            ' The compared-to value follows the same three-type rule as the source.
            bolResult = False
        End If
        If strLogicCell_If_ComparedTo_Type(ChartIndex, cellIndex) = "Variable" Then
            ' Only a Variable compared-to value is looked up; Constant and Device values pass once
            ' their type is accepted.
            intVariableIndex = GetVariableIndex(strLogicCell_If_ComparedTo(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                bolResult = False
            End If
        End If
        '========================================================================
        Return bolResult
    End Function
    ''' <summary>
    ''' Applies the If rules to source, operator and compared-to, then checks the result side. The
    ''' result source must be Constant, Variable or Device and, when Constant, non-blank. The result
    ''' operator must be SetToValue, the only entry in LogicDataCheck_IfThen_ResultOperator. The
    ''' output variable has no type field, so it must always resolve.
    ''' </summary>
    Public Function LogicDataCheck_IfThen(ChartIndex As Integer,
                                          cellIndex As Integer) As Boolean
        '======================================================
        'Check source, compare operator, CompareTo, ResultSource,
        'and ResultOperator for valid variable names.
        '======================================================
        Dim bolResult As Boolean = True
        ' bolCompareResult is reused for the compare operator and then the result operator; it is
        ' reassigned before each read.
        Dim bolCompareResult As Boolean
        Dim intVariableIndex As Integer
        '======================================================
        'CHECK FOR SOURCE, COMPAREOPERATOR, AND COMPARETO
        If Not strLogicCell_IfThen_Source_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_IfThen_Source_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_IfThen_Source_Type(ChartIndex, cellIndex) = "Device" Then
            ' Same three-type rule as the If cell's source.
            bolResult = False
        End If
        If strLogicCell_IfThen_Source_Type(ChartIndex, cellIndex) = "Variable" Then
            ' A source of type Variable must resolve to an index of 1 or more.
            intVariableIndex = GetVariableIndex(strLogicCell_IfThen_Source_(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                bolResult = False
            End If
        End If
        '==================================================================================
        'CHECK FOR COMPARE OPERATOR
        bolCompareResult = LogicDataCheck_IfThen_CompareOperator(strLogicCell_IfThen_CompareOperator(ChartIndex, cellIndex))
        ' Uses the IfThen copy of the comparison list, which currently holds the same names as the
        ' If list.
        If bolCompareResult = False Then
            bolResult = False
        End If
        '==================================================================================
        If Not strLogicCell_IfThen_ComparedTo_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_IfThen_ComparedTo_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_IfThen_ComparedTo_Type(ChartIndex, cellIndex) = "Device" Then
            ' The compared-to value follows the same three-type rule.
            bolResult = False
        End If
        '=====================================================================================
        If strLogicCell_IfThen_ComparedTo_Type(ChartIndex, cellIndex) = "Variable" Then
            ' Only a Variable compared-to value is looked up.
            intVariableIndex = GetVariableIndex(strLogicCell_IfThen_ComparedTo(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                bolResult = False
            End If
        End If
        '======================================================================================
        'CHECK FOR RESULT SOURCE AND RESULT OPERATOR
        If Not strLogicCell_IfThen_ResultSource_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_IfThen_ResultSource_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_IfThen_ResultSource_Type(ChartIndex, cellIndex) = "Device" Then
            ' The result source must also be Constant, Variable or Device.
            bolResult = False
        End If
        If strLogicCell_IfThen_ResultSource_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_IfThen_ResultSource_(ChartIndex, cellIndex) = "" Then
            ' Only the result source rejects a blank constant; blank constants for the source and
            ' compared-to values still pass in this checker.
            bolResult = False
        End If
        If strLogicCell_IfThen_ResultSource_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_IfThen_ResultSource_(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A result source of type Variable must name a variable that resolves.
                bolResult = False
            End If
        End If
        '=========================================================
        'CHECK FOR RESULT OPERATOR
        bolCompareResult = LogicDataCheck_IfThen_ResultOperator(strLogicCell_IfThen_ResultOperator(ChartIndex, cellIndex))
        ' Any result operator other than SetToValue fails here.
        If bolCompareResult = False Then
            bolResult = False
        End If
        '=========================================================
        'CHECK FOR STATUS VARIABLE PROPER VARIABLE
        intVariableIndex = GetVariableIndex(strLogicCell_IfThen_ResultOutputVariable(ChartIndex, cellIndex))
        ' The output variable is looked up unconditionally, so an empty name fails unless
        ' GetVariableIndex returns 1 or more for it.
        If intVariableIndex < 1 Then
            bolResult = False
        End If
        '========================================================================
        Return bolResult
    End Function
    ''' <summary>
    ''' Checks both operands, the result variable and the operator. For ClearArrayVariable it also
    ''' checks that the cleared range fits inside the result variable's array length. Source2 is
    ''' validated for every operator, including ones that LogicDataCheck_Math_SeeIfSource2IsNeeded
    ''' reports as single-operand, such as IncrementAsNumber, so its type must always be one of the
    ''' three accepted strings.
    ''' </summary>
    Public Function LogicDataCheck_Math(ChartIndex As Integer,
                                        cellIndex As Integer) As Boolean
        '===========================================================
        ' CHECKS FOR READING FROM AND WRITING TO VAIRABLES.
        'WILL ALSO CHECK FOR CLEAR ARRAY VARIABLE OVERRUNS.
        '===========================================================
        Dim bolResult As Boolean = True
        ' Overwritten by each lookup; the ClearArrayVariable branch looks up the result variable
        ' again so the index it uses belongs to that variable.
        Dim intVariableIndex As Integer
        Dim bolCheckResult As Boolean
        '===========================================================
        'CHECK TYPE,NAME OF SOURCE
        If Not strLogicCell_Math_Source_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_Math_Source_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_Math_Source_Type(ChartIndex, cellIndex) = "Device" Then
            ' The first operand follows the usual three-type rule; blank constants are not
            ' rejected for Math operands.
            bolResult = False
        End If
        '===========================================================
        If strLogicCell_Math_Source_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_Math_Source(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable operand must resolve to an index of 1 or more.
                bolResult = False
            End If
        End If
        '===========================================================
        'CHECK TYPE,NAME OF SOURCE 2
        If Not strLogicCell_Math_Source2_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_Math_Source2_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_Math_Source2_Type(ChartIndex, cellIndex) = "Device" Then
            ' Source2's type is checked for every operator, whether or not the operator uses a
            ' second operand.
            bolResult = False
        End If
        '===========================================================
        If strLogicCell_Math_Source2_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_Math_Source2(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable second operand must resolve even if the operator ignores it.
                bolResult = False
            End If
        End If
        '===========================================================
        'CHECK NAME LOCATION OF RESULT VARIAABLE
        intVariableIndex = GetVariableIndex(strLogicCell_Math_Variable(ChartIndex, cellIndex))
        ' The result variable has no type field, so it is always looked up and must resolve to an
        ' index of 1 or more.
        If intVariableIndex < 1 Then
            bolResult = False
        End If
        '===========================================================
        'CHECK FOR VALID OPERATION
        bolCheckResult = LogicDataCheck_Math_Operator(strLogicCell_Math_Operator(ChartIndex, cellIndex))
        ' The operator must be one of the eighteen names in LogicDataCheck_Math_Operator.
        If bolCheckResult = False Then
            bolResult = False
        End If
        '===========================================================
        'CHECK FOR CLEAR ARRAY VARIABLE DATA ETTER
        bolCheckResult = False
        ' intStartIndex and intLength both start at 0 and keep that value when their text is not
        ' numeric. bolResult is already False in that case, so the range check below can only
        ' change the outcome when both values parsed.
        Dim intStartIndex As Integer
        Dim intLength As Integer
        'IF SELECTED OPERATION IS CLEAR ARRAY VARIABLE THEN
        'THE ARRAY WILL BE CLEARED USING THE START INDEX AND LENGTH.
        If strLogicCell_Math_Operator(ChartIndex, cellIndex) = "ClearArrayVariable" Then
            'VERIFY STRING START INDEX IS NUMERIC
            If IsNumeric(strLogicCell_Math_ClearStartIndex(ChartIndex, cellIndex)) Then
                ' IsNumeric accepts forms such as 2.5, and CInt rounds ties to the nearest even
                ' integer, so 2.5 becomes 2 and 3.5 becomes 4; the range check below uses the
                ' rounded value.
                intStartIndex = CInt(strLogicCell_Math_ClearStartIndex(ChartIndex, cellIndex))
            Else
                bolResult = False
            End If
            'VERIFY STRING LENGTHG IS NUMERIC
            If IsNumeric(strLogicCell_Math_ClearLength(ChartIndex, cellIndex)) Then
                ' The length text gets the same numeric test and rounding as the start index.
                intLength = CInt(strLogicCell_Math_ClearLength(ChartIndex, cellIndex))
            Else
                bolResult = False
            End If
            '============================================================
            intVariableIndex = GetVariableIndex(strLogicCell_Math_Variable(ChartIndex, cellIndex))
            'CHECK FOR PROPER START POS AND LENGTH
            If intStartIndex + intLength - 1 > strVarArrayLength(intVariableIndex) Then
                ' The last slot cleared is start plus length minus 1, and it must not pass the
                ' result variable's array length. Example: start 3 and length 4 clear slots 3 to
                ' 6, so an array of length 5 fails. Start 2 with length 4 ends at slot 5 and
                ' passes.
                bolResult = False
            End If
        End If
        '========================================================================
        Return bolResult
    End Function
    ''' <summary>
    ''' Checks six path parts: source prefix, body and suffix, then destination prefix, body and
    ''' suffix. Each part accepts Constant, Variable or Device, and a Variable must resolve. The
    ''' function then checks the operator, the result variable with its array start index and
    ''' length, and the status variable. The array start index and length accept only Constant or
    ''' Variable and must be non-blank when constant. The result and status variables have no type
    ''' field and must always resolve.
    ''' </summary>
    Public Function LogicDataCheck_FileManager(ChartIndex As Integer,
                                               cellIndex As Integer) As Boolean
        '===========================================================
        ' CHECKS FOR READING FROM VARIABLES AND
        'WRITING TO VARIABLES.
        '===========================================================
        Dim bolResult As Boolean = True
        ' Reused for every lookup; only its comparison with 1 right after each call matters.
        Dim intVariableIndex As Integer
        '===========================================================
        'READ FROM FILE SOURCE PREFIX
        If Not strLogicCell_FileManager_SourcePrefix_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_FileManager_SourcePrefix_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_FileManager_SourcePrefix_Type(ChartIndex, cellIndex) = "Device" Then
            ' The source prefix must have one of the three accepted types.
            bolResult = False
        End If
        '===========================================================
        'SOURCE PREFIX BLANK IS OK
        If strLogicCell_FileManager_SourcePrefix_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_FileManager_SourcePrefix(ChartIndex, cellIndex) = "" Then
            bolResult = True
        End If
        '==========================================================='
        If strLogicCell_FileManager_SourcePrefix_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_FileManager_SourcePrefix(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable prefix must name a variable that resolves.
                bolResult = False
            End If
        End If
        '===========================================================
        'READ FROM FILE SOURCE
        If Not strLogicCell_FileManager_Source_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_FileManager_Source_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_FileManager_Source_Type(ChartIndex, cellIndex) = "Device" Then
            ' The source body follows the same three-type rule as the prefix.
            bolResult = False
        End If
        '===========================================================
        'SOURCE BLANK IS OK
        If strLogicCell_FileManager_Source_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_FileManager_Source(ChartIndex, cellIndex) = "" Then
            ' A blank constant needs no further check.
        End If
        '==========================================================='
        If strLogicCell_FileManager_Source_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_FileManager_Source(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' Each path part repeats one pattern: an accepted type, then a lookup only when
                ' that type is Variable. Device parts pass as they are.
                bolResult = False
            End If
        End If
        '===========================================================
        'READ FROM FILE SOURCE SUFFIX
        If Not strLogicCell_FileManager_SourceSuffix_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_FileManager_SourceSuffix_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_FileManager_SourceSuffix_Type(ChartIndex, cellIndex) = "Device" Then
            ' The source suffix must also have one of the three accepted types.
            bolResult = False
        End If
        '===========================================================
        'SOURCE BLANK IS OK
        If strLogicCell_FileManager_SourceSuffix_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_FileManager_SourceSuffix(ChartIndex, cellIndex) = "" Then
            ' A blank constant needs no further check.
        End If
        '==========================================================='
        If strLogicCell_FileManager_SourceSuffix_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_FileManager_SourceSuffix(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable suffix must resolve.
                bolResult = False
            End If
        End If
        '===========================================================
        'WRITE TO FILE DEST PREFIX
        If Not strLogicCell_FileManager_DestPrefix_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_FileManager_DestPrefix_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_FileManager_DestPrefix_Type(ChartIndex, cellIndex) = "Device" Then
            ' The destination parts repeat the source-part rules.
            bolResult = False
        End If
        '===========================================================
        'DEST PREFIX BLANK IS OK
        If strLogicCell_FileManager_DestPrefix_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_FileManager_DestPrefix(ChartIndex, cellIndex) = "" Then
            ' A blank constant needs no further check.
        End If
        '==========================================================='
        If strLogicCell_FileManager_DestPrefix_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_FileManager_DestPrefix(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable destination prefix must resolve.
                bolResult = False
            End If
        End If
        '===========================================================
        'WRITE TO FILE DEST
        If Not strLogicCell_FileManager_Dest_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_FileManager_Dest_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_FileManager_Dest_Type(ChartIndex, cellIndex) = "Device" Then
            ' The destination body must have one of the three accepted types.
            bolResult = False
        End If
        '===========================================================
        'DEST BLANK IS OK
        If strLogicCell_FileManager_Dest_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_FileManager_Dest(ChartIndex, cellIndex) = "" Then
            ' A blank constant needs no further check.
        End If
        '==========================================================='
        If strLogicCell_FileManager_Dest_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_FileManager_Dest(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable destination body must resolve.
                bolResult = False
            End If
        End If
        '===========================================================
        'WRITE TO FILE DEST SUFFIX
        If Not strLogicCell_FileManager_DestSuffix_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_FileManager_DestSuffix_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_FileManager_DestSuffix_Type(ChartIndex, cellIndex) = "Device" Then
            ' The destination suffix must have one of the three accepted types.
            bolResult = False
        End If
        '===========================================================
        'DEST BLANK IS OK
        If strLogicCell_FileManager_DestSuffix_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_FileManager_DestSuffix(ChartIndex, cellIndex) = "" Then
            ' A blank constant needs no further check.
        End If
        '==========================================================='
        If strLogicCell_FileManager_DestSuffix_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_FileManager_DestSuffix(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable destination suffix must resolve.
                bolResult = False
            End If
        End If
        '===========================================================
        'CHECK FOR SELECTED OPERATIOM
        Dim bolcheck As Boolean
        ' The operator must be one of the ten names in LogicDataCheck_FileManager_Operator; all
        ' six path parts are checked no matter which operation is chosen.
        bolcheck = LogicDataCheck_FileManager_Operator(strLogicCell_FileManager_Operator(ChartIndex, cellIndex))
        If bolcheck = False Then
            bolResult = False
        End If
        '===========================================================
        'WRITE TO VARIABLE
        intVariableIndex = GetVariableIndex(strLogicCell_FileManager_ResultVariable(ChartIndex, cellIndex))
        ' The result variable is always looked up, whatever the operator.
        If intVariableIndex < 1 Then
            bolResult = False
        End If
        '===========================================================
        'CHECK FOR ARRAY START INDDEX
        If Not strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(ChartIndex, cellIndex) = "Variable" Then
            ' Device is not accepted for the array start index, unlike the path parts.
            bolResult = False
        End If
        '===========================================================
        'ARRAY START INDEX CANNOT BE BLANK
        If strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_FileManager_ResultVariable_ArrayStartIndex(ChartIndex, cellIndex) = "" Then
            ' Only blankness is tested for a constant start index; its text is not required to be
            ' numeric in this checker.
            bolResult = False
        End If
        '==========================================================='
        If strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_FileManager_ResultVariable_ArrayStartIndex(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable start index must name a variable that resolves.
                bolResult = False
            End If
        End If
        '===========================================================
        'CHECK FOR ARRAY Length
        If Not strLogicCell_FileManager_ResultVariable_ArrayLength_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_FileManager_ResultVariable_ArrayLength_Type(ChartIndex, cellIndex) = "Variable" Then
            ' The array length follows the same Constant-or-Variable rule as the start index.
            bolResult = False
        End If
        '===========================================================
        'ARRAY LENGTH CANNOT BE BLANK
        If strLogicCell_FileManager_ResultVariable_ArrayLength_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_FileManager_ResultVariable_ArrayLength(ChartIndex, cellIndex) = "" Then
            ' A blank constant length fails; other constant text is not tested further here.
            bolResult = False
        End If
        '==========================================================='
        If strLogicCell_FileManager_ResultVariable_ArrayLength_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_FileManager_ResultVariable_ArrayLength(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable length must resolve.
                bolResult = False
            End If
        End If
        '===========================================================
        'WRITE TO STATUS VARIABLE
        intVariableIndex = GetVariableIndex(strLogicCell_FileManager_StatusVariable(ChartIndex, cellIndex))
        ' The status variable has no type field and must always resolve.
        If intVariableIndex < 1 Then
            bolResult = False
        End If

        '===========================================================
        Return bolResult
    End Function
    ''' <summary>
    ''' Every constant input must be non-blank here: the source, the start character and the length.
    ''' Each of the three inputs accepts Constant, Variable or Device. The destination has no type
    ''' field and must resolve to a variable. Constant start and length values are tested only for
    ''' blankness, not for being numeric.
    ''' </summary>
    Public Function LogicDataCheck_SubString(ChartIndex As Integer,
                           cellIndex As Integer) As Boolean
        '===========================================================
        ' CHECKS FOR READING FROM AND WRITING TO VARIABLES.
        '===========================================================
        Dim bolResult As Boolean = True
        Dim intVariableIndex As Integer
        '===========================================================
        'READ FROM SOURCE
        If Not strLogicCell_SubString_Source_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_SubString_Source_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_SubString_Source_Type(ChartIndex, cellIndex) = "Device" Then
            ' The source must be Constant, Variable or Device.
            bolResult = False
        End If
        '===========================================================
        'SOURCE CANNOT BE BLANK
        If strLogicCell_SubString_Source_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_SubString_Source(ChartIndex, cellIndex) = "" Then
            ' A blank constant source fails, unlike in the If and Math checkers.
            bolResult = False
        End If
        '==========================================================='
        If strLogicCell_SubString_Source_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_SubString_Source(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable source must resolve to an index of 1 or more.
                bolResult = False
            End If
        End If
        '===========================================================
        'READ FROM StartChar
        If Not strLogicCell_SubString_StartChar_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_SubString_StartChar_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_SubString_StartChar_Type(ChartIndex, cellIndex) = "Device" Then
            ' The start character uses the same three-type rule as the source.
            bolResult = False
        End If
        '===========================================================
        'StartChar CANNOT BE BLANK
        If strLogicCell_SubString_StartChar_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_SubString_StartChar(ChartIndex, cellIndex) = "" Then
            ' A blank constant start character fails.
            bolResult = False
        End If
        '==========================================================='
        If strLogicCell_SubString_StartChar_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_SubString_StartChar(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable start character must resolve.
                bolResult = False
            End If
        End If
        '===========================================================
        'READ FROM Length
        If Not strLogicCell_SubString_Length_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_SubString_Length_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_SubString_Length_Type(ChartIndex, cellIndex) = "Device" Then
            ' The length uses the same three-type rule.
            bolResult = False
        End If
        '===========================================================
        'Length CANNOT BE BLANK
        If strLogicCell_SubString_Length_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_SubString_Length(ChartIndex, cellIndex) = "" Then
            ' A blank constant length fails.
            bolResult = False
        End If
        '==========================================================='
        If strLogicCell_SubString_Length_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_SubString_Length(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable length must resolve.
                bolResult = False
            End If
        End If
        '===========================================================
        'WRITE TO VARIABLE
        intVariableIndex = GetVariableIndex(strLogicCell_SubString_Dest(ChartIndex, cellIndex))
        ' The destination is always looked up and must resolve to an index of 1 or more.
        If intVariableIndex < 1 Then
            bolResult = False
        End If
        '===========================================================
        Return bolResult
    End Function
    ''' <summary>
    ''' Checks the source and the default value, each of which must be Constant, Variable or Device,
    ''' non-blank when Constant, and resolvable when Variable. It then checks the operation against
    ''' LogicDataCheck_List_Operation, the output variable, and the length field. The length has no
    ''' type field and must be numeric text itself, so a variable name there fails.
    ''' </summary>
    Public Function LogicDataCheck_List(ChartIndex As Integer,
                                        cellIndex As Integer) As Boolean
        '===========================================================
        ' CHECKS FOR READING FROM AND WRITING TO VARIABLES.
        '===========================================================
        Dim bolResult As Boolean = True
        Dim intVariableIndex As Integer
        '===========================================================
        'READ FROM SOURCE
        If Not strLogicCell_List_Source_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_List_Source_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_List_Source_Type(ChartIndex, cellIndex) = "Device" Then
            ' The source must be Constant, Variable or Device.
            bolResult = False
        End If
        '===========================================================
        'SOURCE CANNOT BE BLANK
        If strLogicCell_List_Source_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_List_Source(ChartIndex, cellIndex) = "" Then
            ' A blank constant source fails.
            bolResult = False
        End If
        '==========================================================='
        If strLogicCell_List_Source_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_List_Source(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable source must resolve.
                bolResult = False
            End If
        End If
        '===========================================================
        'READ FROM DefaultValue
        If Not strLogicCell_List_DefaultValue_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_List_DefaultValue_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_List_DefaultValue_Type(ChartIndex, cellIndex) = "Device" Then
            ' The default value uses the same three-type rule as the source.
            bolResult = False
        End If
        '===========================================================
        'DefaultValue CANNOT BE BLANK
        If strLogicCell_List_DefaultValue_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_List_DefaultValue(ChartIndex, cellIndex) = "" Then
            ' A blank constant default value fails.
            bolResult = False
        End If
        '==========================================================='
        If strLogicCell_List_DefaultValue_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_List_DefaultValue(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable default value must resolve.
                bolResult = False
            End If
        End If
        '==================================================================================
        'CHECK FOR COMPARE OPERATOR
        Dim bolCompareResult = LogicDataCheck_List_Operation(strLogicCell_List_Operation(ChartIndex, cellIndex))
        ' bolCompareResult is declared without a type, so it takes Boolean from the function's
        ' return under local type inference, or Object otherwise; the comparison with False works
        ' in either case.
        If bolCompareResult = False Then
            bolResult = False
        End If
        '===========================================================
        'WRITE TO VARIABLE
        intVariableIndex = GetVariableIndex(strLogicCell_List_OutputVariable(ChartIndex, cellIndex))
        If intVariableIndex < 1 Then
            ' The output variable is always looked up and must resolve.
            bolResult = False
        End If
        '===========================================================
        'CHECK FOR LENGTH
        If Not IsNumeric(strLogicCell_List_Length(ChartIndex, cellIndex)) Then
            ' IsNumeric returns False for an empty string, so a blank length fails. Text such as
            ' -1 or 2.5 passes because only numeric form is tested.
            bolResult = False
        End If
        '===========================================================
        Return bolResult
    End Function
    ''' <summary>
    ''' Checks the part number, producer and lot quantity, which accept only Constant or Variable
    ''' and must be non-blank when Constant. The serial number accepts Device, Variable or Array but
    ''' not Constant. An Array serial number names a variable and also needs a start index and a
    ''' length, each either a numeric constant or a variable that resolves. The status variable has
    ''' no type field and must always resolve.
    ''' </summary>
    Public Function LogicDataCheck_ActionBirth(ChartIndex As Integer,
                                               cellIndex As Integer) As Boolean
        '===========================================================
        ' CHECKS FOR READING FROM VAIRABLES AND ARRAY VARIABLES.
        'WRITING TO VARIABLE BUT CAN TELL IF VARIABLE IS
        'AN ARRAY VARIABLE OR NOT.  IF ARRAY VARBLE
        'BOTH START POS AND LENGTH ALSO ARE CHECKED.
        '===========================================================
        Dim bolResult As Boolean = True
        Dim intVariableIndex As Integer
        '===========================================================
        'READ FROM PART NUMBER
        If Not strLogicCell_Birth_PartNumber_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_Birth_PartNumber_Type(ChartIndex, cellIndex) = "Variable" Then
            ' Device is not accepted for the part number; only Constant or Variable pass.
            bolResult = False
        End If
        '===========================================================
        'Part number cannot be blank, should at least be variable name or constant value
        If strLogicCell_Birth_PartNumber_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_Birth_PartNumber(ChartIndex, cellIndex) = "" Then
            ' A blank constant part number fails.
            bolResult = False
        End If
        '==========================================================='
        If strLogicCell_Birth_PartNumber_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_Birth_PartNumber(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable part number must resolve.
                bolResult = False
            End If
        End If
        '===========================================================
        'READ FROM PART PRODUCER
        If Not strLogicCell_Birth_PartProducer_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_Birth_PartProducer_Type(ChartIndex, cellIndex) = "Variable" Then
            ' The producer follows the part number's Constant-or-Variable rule.
            bolResult = False
        End If
        '===========================================================
        'PART PRODUCER CANNOT BE BLANK
        If strLogicCell_Birth_PartProducer_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_Birth_PartProducer(ChartIndex, cellIndex) = "" Then
            ' A blank constant producer fails.
            bolResult = False
        End If
        '==========================================================='
        If strLogicCell_Birth_PartProducer_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_Birth_PartProducer(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable producer must resolve.
                bolResult = False
            End If
        End If
        '===========================================================
        'READ FROM PART SERIAL NUMBER MAY BE ARRAY
        If Not strLogicCell_Birth_PartSerialNumber_Type(ChartIndex, cellIndex) = "Device" And
           Not strLogicCell_Birth_PartSerialNumber_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_Birth_PartSerialNumber_Type(ChartIndex, cellIndex) = "Array" Then
            ' A Constant serial number type fails here; only Device, Variable or Array pass.
            bolResult = False
        End If
        '==========================================================='
        If strLogicCell_Birth_PartSerialNumber_Type(ChartIndex, cellIndex) = "Variable" Or
           strLogicCell_Birth_PartSerialNumber_Type(ChartIndex, cellIndex) = "Array" Then
            ' Variable and Array both hold a variable name in the serial number field, so both
            ' share this lookup; the Array case adds the start and length checks below.
            intVariableIndex = GetVariableIndex(strLogicCell_Birth_PartSerialNumber(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                bolResult = False
            End If
        End If
        '==========================================================='
        'ARRAY VARIABLE CHECK
        If strLogicCell_Birth_PartSerialNumber_Type(ChartIndex, cellIndex) = "Array" Then
            'CHECK FOR ARRAY START INDEX TYPE
            If Not strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(ChartIndex, cellIndex) = "Constant" And
               Not strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(ChartIndex, cellIndex) = "Variable" Then
                ' The array start index accepts only Constant or Variable.
                bolResult = False
            End If
            'IF ARRAY START INDEX IS A CONSTANT THEN CHECK FOR VALID INTEGER NUMBER
            If strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(ChartIndex, cellIndex) = "Constant" Then
                If IsNumeric(strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(ChartIndex, cellIndex)) Then

                Else
                    ' The empty branch above leaves bolResult unchanged for numeric text; only
                    ' non-numeric text, blank included, fails.
                    bolResult = False
                End If
            End If
            'IF ARRAY START POINTER IS A VARIABLE THEN VERIFY VARIABLE EXISTS
            If strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(ChartIndex, cellIndex) = "Variable" Then
                intVariableIndex = GetVariableIndex(strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(ChartIndex, cellIndex))
                If intVariableIndex < 1 Then
                    ' A Variable start index must resolve.
                    bolResult = False
                End If
            End If
            '=======================================================
            'CHECK FOR ARRAY Length
            If Not strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(ChartIndex, cellIndex) = "Constant" And
               Not strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(ChartIndex, cellIndex) = "Variable" Then
                ' The array length accepts only Constant or Variable.
                bolResult = False
            End If
            'IF ARRAY Length IS A CONSTANT THEN CHECK FOR VALID INTEGER NUMBER
            If strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(ChartIndex, cellIndex) = "Constant" Then
                If IsNumeric(strLogicCell_Birth_PartSerialNumber_ArrayLength(ChartIndex, cellIndex)) Then

                Else
                    ' Non-numeric constant length text, blank included, fails.
                    bolResult = False
                End If
            End If
            'IF ARRAY LENGTH IS A VARIABLE THEN VERIFY VARIABLE EXISTS
            If strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(ChartIndex, cellIndex) = "Variable" Then
                intVariableIndex = GetVariableIndex(strLogicCell_Birth_PartSerialNumber_ArrayLength(ChartIndex, cellIndex))
                If intVariableIndex < 1 Then
                    ' A Variable length must resolve.
                    bolResult = False
                End If
            End If
        End If
        '==========================================================='
        'NONE ARRAY
        If Not strLogicCell_Birth_LotQuantity_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_Birth_LotQuantity_Type(ChartIndex, cellIndex) = "Variable" Then
            ' Lot quantity applies whatever the serial number type and accepts only Constant or
            ' Variable.
            bolResult = False
        End If
        '===========================================================
        'LOT QUANTITY CANNOT BE BLANK
        If strLogicCell_Birth_LotQuantity_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_Birth_LotQuantity(ChartIndex, cellIndex) = "" Then
            ' A blank constant lot quantity fails.
            bolResult = False
        End If
        '==========================================================='
        If strLogicCell_Birth_LotQuantity_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_Birth_LotQuantity(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable lot quantity must resolve.
                bolResult = False
            End If
        End If
        '==========================================================='
        'WRITE TO STATUS VARIABLE
        intVariableIndex = GetVariableIndex(strLogicCell_Birth_StatusVariable(ChartIndex, cellIndex))
        ' The status variable is always looked up and must resolve.
        If intVariableIndex < 1 Then
            bolResult = False
        End If
        '===========================================================
        Return bolResult
    End Function
    ''' <summary>
    ''' Checks the value to write, the file path, the file name and the extension. bolFilespecPathOK
    ''' and bolFilespecFilenameOK record whether the path and name were given at all, as a Variable,
    ''' a non-blank Constant or a Device. This is kept apart from bolResult, which records hard
    ''' failures. The path and name type checks and Variable lookups run twice, once while setting
    ''' those flags and again afterwards, and both passes give the same outcome.
    ''' </summary>
    Public Function LogicDataCheck_WriteToFile(ChartIndex As Integer,
                                               cellIndex As Integer) As Boolean
        '===========================================================
        ' WILL CHECK THAT VARIABLES VALUE,FILESPEC PATH, FILESPEC FILENAME 
        'ARE AT LEAST NOT EMPTY.  AND POINT TO A REAL VARIABLE
        'OR BE A PROPER CONSTANT.
        '===========================================================
        Dim bolResult As Boolean = True
        Dim intVariableIndex As Integer
        ' Set True when the path is given as a Variable, a non-blank Constant or a Device. A
        ' Variable sets it even when the name fails to resolve, because that failure is recorded
        ' in bolResult instead.
        Dim bolFilespecPathOK As Boolean = False
        Dim bolFilespecFilenameOK As Boolean = False
        '===========================================================
        'READ FROM VALUE MUST EXIST EITHER DIRECTLY IN BOX OR EXIST IN DEVICE OR VARIABLES
        If Not strLogicCell_WriteToFile_Value_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_WriteToFile_Value_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_WriteToFile_Value_Type(ChartIndex, cellIndex) = "Device" Then
            ' The value may be Constant, Variable or Device.
            bolResult = False
        End If
        '===========================================================
        'VALUE CANNOT BE BLANK
        If strLogicCell_WriteToFile_Value_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_WriteToFile_Value(ChartIndex, cellIndex) = "" Then
            ' A blank constant value fails.
            bolResult = False
        End If
        '==========================================================='
        If strLogicCell_WriteToFile_Value_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_WriteToFile_Value(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable value must resolve.
                bolResult = False
            End If
        End If


        '===========================================================
        If strLogicCell_WriteToFile_FileSpecPath_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_WriteToFile_FileSpecPath(ChartIndex, cellIndex))
            bolFilespecPathOK = True
            If intVariableIndex < 1 Then
                ' An unresolved path variable fails the cell even though the path flag has just
                ' been set.
                bolResult = False
            End If
        End If
        '==========================================================='
        If strLogicCell_WriteToFile_FileSpecPath_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_WriteToFile_FileSpecPath(ChartIndex, cellIndex) = "" Then
            ' A blank constant path leaves the flag False but does not fail the cell by itself,
            ' unlike the blank value and blank extension checks.
            bolFilespecPathOK = True
        End If
        If strLogicCell_WriteToFile_FileSpecPath_Type(ChartIndex, cellIndex) = "Device" Then
            ' A Device path counts as given without its content being inspected.
            bolFilespecPathOK = True
        End If
        '===========================================================
        If strLogicCell_WriteToFile_FileSpecFilename_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_WriteToFile_FileSpecFilename(ChartIndex, cellIndex))
            bolFilespecFilenameOK = True
            If intVariableIndex < 1 Then
                ' An unresolved file name variable fails the cell even though the name flag has
                ' just been set.
                bolResult = False
            End If
        End If
        '==========================================================='
        If strLogicCell_WriteToFile_FileSpecFilename_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_WriteToFile_FileSpecFilename(ChartIndex, cellIndex) = "" Then
            ' A blank constant file name leaves the flag False without failing the cell at this
            ' point.
            bolFilespecFilenameOK = True
        End If
        If strLogicCell_WriteToFile_FileSpecFilename_Type(ChartIndex, cellIndex) = "Device" Then
            bolFilespecFilenameOK = True
        End If

        '===========================================================
        'FILE NAME AND PATH CANNOT BE BLANK
        If Not strLogicCell_WriteToFile_FileSpecPath_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_WriteToFile_FileSpecPath_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_WriteToFile_FileSpecPath_Type(ChartIndex, cellIndex) = "Device" Then
            ' A path type outside the three accepted strings fails here; the flag checks above do
            ' not reject it.
            bolResult = False
        End If
        '==========================================================='
        If strLogicCell_WriteToFile_FileSpecPath_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_WriteToFile_FileSpecPath(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                bolResult = False
            End If
        End If

        '===========================================================
        'CHECK FILENAME EXISTS
        If Not strLogicCell_WriteToFile_FileSpecFilename_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_WriteToFile_FileSpecFilename_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_WriteToFile_FileSpecFilename_Type(ChartIndex, cellIndex) = "Device" Then
            ' A file name type outside the three accepted strings fails.
            bolResult = False
        End If
        '===========================================================
        'CHECK IF FILESPEC NAME VARIABLE EXISTS
        If strLogicCell_WriteToFile_FileSpecFilename_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_WriteToFile_FileSpecFilename(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                bolResult = False
            End If
        End If
        '===========================================================
        'IF NEITHER PATH NOR FILENAME IS A CONSTANT, FILENAME MUST BE SET
        If Not strLogicCell_WriteToFile_FileSpecPath_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_WriteToFile_FileSpecFilename_Type(ChartIndex, cellIndex) = "Constant" Then
            If bolFilespecFilenameOK = False And bolFilespecFilenameOK = False Then
                bolResult = False
            End If
        End If
        '===========================================================
        'CHECK FOR FILESPEC EXTENSION' IS CONSTANT OR VARIABLE AND
        'IF VARIABLE THAT VARIABLE EXISTS
        If Not strLogicCell_WriteToFile_FileSpecFileextension_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_WriteToFile_FileSpecFileextension_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_WriteToFile_FileSpecFileextension_Type(ChartIndex, cellIndex) = "Device" Then
            ' The extension must be Constant, Variable or Device.
            bolResult = False
        End If
        If strLogicCell_WriteToFile_FileSpecFileextension_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_WriteToFile_FileSpecFileextension(ChartIndex, cellIndex) = "" Then
            ' The extension, unlike the path and name, fails outright when it is a blank constant.
            bolResult = False
        End If
        '===========================================================
        If strLogicCell_WriteToFile_FileSpecFileextension_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_WriteToFile_FileSpecFileextension(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable extension must resolve.
                bolResult = False
            End If
        End If
        '===========================================================
        Return bolResult
    End Function
    ''' <summary>
    ''' Checks the path and name, each of which must be Constant, Variable or Device, non-blank when
    ''' Constant, and resolvable when Variable. The extension and window style are checked against
    ''' fixed lists. The argument follows the same rules but also accepts None. The extension and
    ''' window style have no type field, so their stored text is matched directly against the
    ''' whitelists.
    ''' </summary>
    Public Function LogicDataCheck_TriggerExe(ChartIndex As Integer,
                                              cellIndex As Integer) As Boolean
        '====================================================================
        ' WILL CHECK THAT VARIABLES PATH,NAME,EXTENSION,WINDOWSTYLE,
        'AND ARGUMENT ARE POINTING TO REAL VARIABLES OR BE
        'PROPER CONSTANTS
        '====================================================================
        Dim bolResult As Boolean = True
        Dim intVariableIndex As Integer
        ' Holds each whitelist result in turn; it is reassigned before each read.
        Dim bolCheckResult As Boolean
        '===========================================================
        'READ FROM PATH
        If Not strLogicCell_TriggerExe_Path_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_TriggerExe_Path_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_TriggerExe_Path_Type(ChartIndex, cellIndex) = "Device" Then
            ' The path must be Constant, Variable or Device.
            bolResult = False
        End If
        '===========================================================
        'PATH CANNOT BE BLANK
        If strLogicCell_TriggerExe_Path_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_TriggerExe_Path(ChartIndex, cellIndex) = "" Then
            ' A blank constant path fails.
            bolResult = False
        End If
        '==========================================================='
        If strLogicCell_TriggerExe_Path_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_TriggerExe_Path(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable path must resolve.
                bolResult = False
            End If
        End If
        '===========================================================
        'READ FROM NAME
        If Not strLogicCell_TriggerExe_Name_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_TriggerExe_Name_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_TriggerExe_Name_Type(ChartIndex, cellIndex) = "Device" Then
            ' The name follows the same three-type rule as the path.
            bolResult = False
        End If
        '===========================================================
        'NAME CANNOT BE BLANK
        If strLogicCell_TriggerExe_Name_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_TriggerExe_Name(ChartIndex, cellIndex) = "" Then
            ' A blank constant name fails.
            bolResult = False
        End If
        '==========================================================='
        If strLogicCell_TriggerExe_Name_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_TriggerExe_Name(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable name must resolve.
                bolResult = False
            End If
        End If
        '===========================================================
        'READ FROM EXTENSION
        bolCheckResult = LogicDataCheck_TriggerExe_Extension(strLogicCell_TriggerExe_Extension(ChartIndex, cellIndex))
        ' Only Exe, Cmd, Bat and Vbs pass, matched as written, so text with a leading dot such as
        ' .Exe fails.
        If bolCheckResult = False Then
            bolResult = False
        End If
        '===========================================================
        'READ FROM Window Style
        bolCheckResult = LogicDataCheck_TriggerExe_WindowStyle(strLogicCell_TriggerExe_WindowStyle(ChartIndex, cellIndex))
        ' Only Normal, Hidden, Minimized and Maximized pass.
        If bolCheckResult = False Then
            bolResult = False
        End If
        '===========================================================
        'READ FROM Argument
        If Not strLogicCell_TriggerExe_Argument_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_TriggerExe_Argument_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_TriggerExe_Argument_Type(ChartIndex, cellIndex) = "Device" And
           Not strLogicCell_TriggerExe_Argument_Type(ChartIndex, cellIndex) = "None" Then
            ' None marks a cell with no argument; it passes this type check and matches neither of
            ' the checks that follow, so no value is required.
            bolResult = False
        End If
        '===========================================================
        'Argument CANNOT BE BLANK
        If strLogicCell_TriggerExe_Argument_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_TriggerExe_Argument(ChartIndex, cellIndex) = "" Then
            ' A blank constant argument fails; a cell without an argument must use None instead.
            bolResult = False
        End If
        '==========================================================='
        If strLogicCell_TriggerExe_Argument_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_TriggerExe_Argument(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable argument must resolve.
                bolResult = False
            End If
        End If
        '===========================================================
        Return bolResult
    End Function
    ''' <summary>
    ''' Checks that the name is non-blank and that the argument follows the TriggerExe argument
    ''' rules, None included. The name has no type field, so it is never looked up as a variable. No
    ''' extension or window style is checked for this cell type.
    ''' </summary>
    Public Function LogicDataCheck_LoadWebPage(ChartIndex As Integer,
                                               cellIndex As Integer) As Boolean
        '====================================================================
        ' WILL CHECK THAT NAME IS NOT EMPTY AND THAT ARGUMENT IS
        'POINTING TO A REAL VARIABLE OR BE A PROPER CONSTANT
        '====================================================================
        Dim bolResult As Boolean = True
        Dim intVariableIndex As Integer
        '===========================================================
        If strLogicCell_LoadWebPage_Name(ChartIndex, cellIndex) = "" Then
            ' Any non-blank name passes; its content is not inspected.
            bolResult = False
        End If
        '===========================================================
        'READ FROM Argument
        If Not strLogicCell_LoadWebPage_Argument_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_LoadWebPage_Argument_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_LoadWebPage_Argument_Type(ChartIndex, cellIndex) = "Device" And
           Not strLogicCell_LoadWebPage_Argument_Type(ChartIndex, cellIndex) = "None" Then
            ' The argument accepts None as well as the three usual types.
            bolResult = False
        End If
        '===========================================================
        'Argument CANNOT BE BLANK
        If strLogicCell_LoadWebPage_Argument_Type(ChartIndex, cellIndex) = "Constant" And
           strLogicCell_LoadWebPage_Argument(ChartIndex, cellIndex) = "" Then
            ' A blank constant argument fails, so an empty argument must be stored as None.
            bolResult = False
        End If
        '==========================================================='
        If strLogicCell_LoadWebPage_Argument_Type(ChartIndex, cellIndex) = "Variable" Then
            intVariableIndex = GetVariableIndex(strLogicCell_LoadWebPage_Argument(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                ' A Variable argument must resolve.
                bolResult = False
            End If
        End If
        '===========================================================
        Return bolResult
    End Function
    ''' <summary>
    ''' Accepts a source of type Constant, Variable or Device and requires a Variable name to
    ''' resolve; a blank constant source passes here.
    ''' </summary>
    Public Function LogicDataCheck_ScreenControl(ChartIndex As Integer,
                                                 cellIndex As Integer) As Boolean
        '==================================================================
        'CHECK THAT THE SOURCE IS A PROPER CONSTANT, DEVICE OR
        'POINTS TO A REAL VARIABLE
        '==================================================================
        Dim bolResult As Boolean = True
        Dim intVariableIndex As Integer
        '===========================================================
        If Not strLogicCell_ScreenControl_Source_Type(ChartIndex, cellIndex) = "Constant" And
           Not strLogicCell_ScreenControl_Source_Type(ChartIndex, cellIndex) = "Variable" And
           Not strLogicCell_ScreenControl_Source_Type(ChartIndex, cellIndex) = "Device" Then
            ' A source type outside the three strings fails.
            bolResult = False
        End If
        '===========================================================
        If strLogicCell_ScreenControl_Source_Type(ChartIndex, cellIndex) = "Variable" Then
            ' Only a Variable source is looked up.
            intVariableIndex = GetVariableIndex(strLogicCell_ScreenControl_Source(ChartIndex, cellIndex))
            If intVariableIndex < 1 Then
                bolResult = False
            End If
        End If
        '======================================================
        Return bolResult
    End Function

    ''' <summary>
    ''' Whitelist of Math operator names. The result starts False and each matching line sets it
    ''' True, so it returns True only for the eighteen listed strings and False for anything else,
    ''' including an empty string. Names are matched as stored, spelling included, so editing an
    ''' entry here changes which saved cells pass.
    ''' </summary>
    Public Function LogicDataCheck_Math_Operator(SelectedOperator As String) As Boolean
        Dim bolResult As Boolean = False
        If SelectedOperator = "SetVariableToValue" Then bolResult = True
        If SelectedOperator = "AddAsNumbers" Then bolResult = True
        If SelectedOperator = "AddStringToEnd" Then bolResult = True
        If SelectedOperator = "Add2StringsToEnd" Then bolResult = True
        If SelectedOperator = "AddStringToBegining" Then bolResult = True
        If SelectedOperator = "StringLength" Then bolResult = True
        If SelectedOperator = "SubtractFromVariableAsNumber" Then bolResult = True
        If SelectedOperator = "MutiplyAsNumber" Then bolResult = True
        If SelectedOperator = "DevideAsNumber" Then bolResult = True
        If SelectedOperator = "IncrementAsNumber" Then bolResult = True
        If SelectedOperator = "DecrementAsNumber" Then bolResult = True
        If SelectedOperator = "SetArrayVariableToValue" Then bolResult = True
        If SelectedOperator = "ClearArrayVariable" Then bolResult = True
        If SelectedOperator = "ConvertDecimalToASCII" Then bolResult = True
        If SelectedOperator = "ConvertASCIIToDecimal" Then bolResult = True
        If SelectedOperator = "ConvertToLowerCase" Then bolResult = True
        If SelectedOperator = "ConvertToUpperCase" Then bolResult = True
        If SelectedOperator = "TruncateTo2DecimalPlaces" Then bolResult = True
        Return bolResult
    End Function
    ''' <summary>
    ''' Returns True for the five two-operand operators listed here and False for every other name,
    ''' including the other thirteen entries of LogicDataCheck_Math_Operator.
    ''' </summary>
    Public Function LogicDataCheck_Math_SeeIfSource2IsNeeded(SelectedOperator As String) As Boolean
        Dim bolResult As Boolean = False
        If SelectedOperator = "AddAsNumbers" Then bolResult = True
        If SelectedOperator = "Add2StringsToEnd" Then bolResult = True
        If SelectedOperator = "SubtractFromVariableAsNumber" Then bolResult = True
        If SelectedOperator = "MutiplyAsNumber" Then bolResult = True
        If SelectedOperator = "DevideAsNumber" Then bolResult = True
        Return bolResult
    End Function
    ''' <summary>
    ''' Accepts the ten comparison names for If cells; Prefix- NotDone and Suffix- NotDone must
    ''' match exactly, including the hyphen and space.
    ''' </summary>
    Public Function LogicDataCheck_If_CompareOperator(SelectedCompareOperator As String) As Boolean
        Dim bolResult As Boolean = False
        If SelectedCompareOperator = "=" Then bolResult = True
        If SelectedCompareOperator = ">" Then bolResult = True
        If SelectedCompareOperator = "<" Then bolResult = True
        If SelectedCompareOperator = "<>" Then bolResult = True
        If SelectedCompareOperator = "DoesNotContain" Then bolResult = True
        If SelectedCompareOperator = "Contains" Then bolResult = True
        If SelectedCompareOperator = "LogicalOr2Tags" Then bolResult = True
        If SelectedCompareOperator = "LogicalAnd2Tags" Then bolResult = True
        If SelectedCompareOperator = "Prefix- NotDone" Then bolResult = True
        If SelectedCompareOperator = "Suffix- NotDone" Then bolResult = True
        Return bolResult
    End Function
    ''' <summary>
    ''' Holds the same ten names as LogicDataCheck_If_CompareOperator. The lists are separate, so
    ''' adding an operator to one does not make it valid for the other cell type.
    ''' </summary>
    Public Function LogicDataCheck_IfThen_CompareOperator(SelectedOperator As String) As Boolean
        Dim bolResult As Boolean = False
        If SelectedOperator = "=" Then bolResult = True
        If SelectedOperator = ">" Then bolResult = True
        If SelectedOperator = "<" Then bolResult = True
        If SelectedOperator = "<>" Then bolResult = True
        If SelectedOperator = "DoesNotContain" Then bolResult = True
        If SelectedOperator = "Contains" Then bolResult = True
        If SelectedOperator = "LogicalOr2Tags" Then bolResult = True
        If SelectedOperator = "LogicalAnd2Tags" Then bolResult = True
        If SelectedOperator = "Prefix- NotDone" Then bolResult = True
        If SelectedOperator = "Suffix- NotDone" Then bolResult = True
        Return bolResult
    End Function
    ''' <summary>
    ''' SetToValue is the only result operator accepted, so every IfThen cell must store exactly
    ''' that text to pass.
    ''' </summary>
    Public Function LogicDataCheck_IfThen_ResultOperator(SelectedResultOperator As String) As Boolean
        Dim bolResult As Boolean = False
        If SelectedResultOperator = "SetToValue" Then bolResult = True
        Return bolResult
    End Function
    ''' <summary>
    ''' Ten file operations pass, each matched exactly as written, for example CheckForExistance
    ''' with that spelling.
    ''' </summary>
    Public Function LogicDataCheck_FileManager_Operator(SelectedOperator As String) As Boolean
        Dim bolResult As Boolean = False
        If SelectedOperator = "Dir" Then bolResult = True
        If SelectedOperator = "Copy" Then bolResult = True
        If SelectedOperator = "Rename" Then bolResult = True
        If SelectedOperator = "DeleteDir" Then bolResult = True
        If SelectedOperator = "Delete" Then bolResult = True
        If SelectedOperator = "Move" Then bolResult = True
        If SelectedOperator = "CheckForExistance" Then bolResult = True
        If SelectedOperator = "CreateDirectory" Then bolResult = True
        If SelectedOperator = "DirectoryExists" Then bolResult = True
        If SelectedOperator = "PrintTextFile" Then bolResult = True
        Return bolResult
    End Function
    ''' <summary>
    ''' Eight list operations pass; anything else, blank included, fails the List cell.
    ''' </summary>
    Public Function LogicDataCheck_List_Operation(SelectedOperation As String) As Boolean
        Dim bolResult As Boolean = False
        If SelectedOperation = "InsertIntoStartPosition" Then bolResult = True
        If SelectedOperation = "InsertIntoEndPosition" Then bolResult = True
        If SelectedOperation = "ExtractFromStartPosition" Then bolResult = True
        If SelectedOperation = "ExtractFromEndPosition" Then bolResult = True
        If SelectedOperation = "ExtractFromFoundPosition" Then bolResult = True
        If SelectedOperation = "SearchForValue" Then bolResult = True
        If SelectedOperation = "ClearList" Then bolResult = True
        If SelectedOperation = "GetCurrentCount" Then bolResult = True
        Return bolResult
    End Function
    ''' <summary>
    ''' Accepts the four launcher extensions, matched exactly with a leading capital and no dot.
    ''' </summary>
    Public Function LogicDataCheck_TriggerExe_Extension(SelectedExtension As String) As Boolean
        Dim bolResult As Boolean = False
        If SelectedExtension = "Exe" Then bolResult = True
        If SelectedExtension = "Cmd" Then bolResult = True
        If SelectedExtension = "Bat" Then bolResult = True
        If SelectedExtension = "Vbs" Then bolResult = True
        Return bolResult
    End Function
    ''' <summary>
    ''' Holds the same four extensions as LogicDataCheck_TriggerExe_Extension and returns True only
    ''' for Exe, Cmd, Bat or Vbs.
    ''' </summary>
    Public Function LogicDataCheck_LoadWebPage_Extension(SelectedExtension As String) As Boolean
        Dim bolResult As Boolean = False
        If SelectedExtension = "Exe" Then bolResult = True
        If SelectedExtension = "Cmd" Then bolResult = True
        If SelectedExtension = "Bat" Then bolResult = True
        If SelectedExtension = "Vbs" Then bolResult = True
        Return bolResult
    End Function
    ''' <summary>
    ''' Accepts the four window styles Normal, Hidden, Minimized and Maximized; any other text,
    ''' blank included, returns False.
    ''' </summary>
    Public Function LogicDataCheck_TriggerExe_WindowStyle(Selection As String) As Boolean
        Dim bolResult As Boolean = False
        If Selection = "Normal" Then bolResult = True
        If Selection = "Hidden" Then bolResult = True
        If Selection = "Minimized" Then bolResult = True
        If Selection = "Maximized" Then bolResult = True
        Return bolResult
    End Function
    ''' <summary>
    ''' Holds the same four window styles as LogicDataCheck_TriggerExe_WindowStyle, with the same
    ''' exact matching.
    ''' </summary>
    Public Function LogicDataCheck_LoadWebPage_WindowStyle(Selection As String) As Boolean
        Dim bolResult As Boolean = False
        If Selection = "Normal" Then bolResult = True
        If Selection = "Hidden" Then bolResult = True
        If Selection = "Minimized" Then bolResult = True
        If Selection = "Maximized" Then bolResult = True
        Return bolResult
    End Function

End Module
