Option Strict Off
Option Explicit On

Partial Module modLogicFunctions
    ''' <summary>
    ''' Starts an external program built from the cell's configured path, name, extension, window
    ''' style and arguments, then records what it started in the logic detail log and the cell's
    ''' debug tracking slot. Path, name and argument each come from one of three sources: the
    ''' configured constant, a runtime variable whose index is stored in the configured field, or
    ''' the triggering DeviceValue. A type that matches none of them leaves that piece as an empty
    ''' string. StationName is not used.
    ''' </summary>
    Public Sub ExecuteActionTriggerExe(ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer, StationName As String)
        Dim strDetail As String
        Dim ProgramPath As String = ""
        Dim ProgramName As String = ""
        Dim Extension As String = ""
        Dim FilePath As String = ""
        Dim Arguments As String = ""

        If strLogicCell_TriggerExe_Path_Type(ChartIndex, CellIndex) = "Constant" Then
            ProgramPath = strLogicCell_TriggerExe_Path(ChartIndex, CellIndex)
        End If
        If strLogicCell_TriggerExe_Path_Type(ChartIndex, CellIndex) = "Variable" Then
            ' For "Variable", the configured field holds a variable index as text. CInt throws if
            ' that text is not numeric, and because this runs before the Try below, the exception
            ' goes to the caller.
            ProgramPath = GetVarRunTimeValue(CInt(strLogicCell_TriggerExe_Path(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If
        If strLogicCell_TriggerExe_Path_Type(ChartIndex, CellIndex) = "Device" Then
            ProgramPath = DeviceValue
        End If

        If strLogicCell_TriggerExe_Name_Type(ChartIndex, CellIndex) = "Constant" Then
            ProgramName = strLogicCell_TriggerExe_Name(ChartIndex, CellIndex)
        End If
        If strLogicCell_TriggerExe_Name_Type(ChartIndex, CellIndex) = "Variable" Then
            ProgramName = GetVarRunTimeValue(CInt(strLogicCell_TriggerExe_Name(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If
        If strLogicCell_TriggerExe_Name_Type(ChartIndex, CellIndex) = "Device" Then
            ProgramName = DeviceValue
        End If

        ' The extension is always taken as a constant; it has no variable or device source.
        Extension = strLogicCell_TriggerExe_Extension(ChartIndex, CellIndex)

        Dim windowStyle As Integer
        ' These numbers match the ProcessWindowStyle members Normal, Hidden, Minimized and
        ' Maximized. With Option Strict Off, the Integer is converted when it is assigned to
        ' startInfo.WindowStyle. An unrecognised style leaves 0, so the window opens Normal.
        If strLogicCell_TriggerExe_WindowStyle(ChartIndex, CellIndex) = "Normal" Then windowStyle = 0
        If strLogicCell_TriggerExe_WindowStyle(ChartIndex, CellIndex) = "Hidden" Then windowStyle = 1
        If strLogicCell_TriggerExe_WindowStyle(ChartIndex, CellIndex) = "Minimized" Then windowStyle = 2
        If strLogicCell_TriggerExe_WindowStyle(ChartIndex, CellIndex) = "Maximized" Then windowStyle = 3

        ' No separator is inserted, so a path must end with one. For example, path "Tools\", name
        ' "report" and extension "exe" give "Tools\report.exe", while a path of "Tools" would give
        ' "Toolsreport.exe".
        FilePath = ProgramPath + ProgramName + "." + Extension

        If strLogicCell_TriggerExe_Argument_Type(ChartIndex, CellIndex) = "Constant" Then
            Arguments = strLogicCell_TriggerExe_Argument(ChartIndex, CellIndex)
        End If
        If strLogicCell_TriggerExe_Argument_Type(ChartIndex, CellIndex) = "Variable" Then
            Arguments = GetVarRunTimeValue(CInt(strLogicCell_TriggerExe_Argument(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If
        If strLogicCell_TriggerExe_Argument_Type(ChartIndex, CellIndex) = "Device" Then
            Arguments = DeviceValue
        End If
        If strLogicCell_TriggerExe_Argument_Type(ChartIndex, CellIndex) = "None" Then
            Arguments = ""
        End If

        Try
            Dim startInfo As New ProcessStartInfo(FilePath)
            startInfo.WindowStyle = windowStyle
            ' With "None" the Arguments property is left unset, so the program starts with no
            ' arguments. The logged argument text is still the empty string set above.
            If strLogicCell_TriggerExe_Argument_Type(ChartIndex, CellIndex) <> "None" Then
                startInfo.Arguments = Arguments
            End If
            Dim p As Process = Process.Start(startInfo)
            ' Process.Start can return Nothing when no new process is started, so the result is
            ' checked first. Disposing only releases the Process object and does not stop the
            ' program that was started.
            If p IsNot Nothing Then p.Dispose()
            strDetail = "File Path-" & FilePath & vbNewLine &
              "Arguments passed-" & Arguments
            LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CStr(CellIndex), "TriggerExe", strDetail)
            debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = strDetail
        Catch ex As Exception
            ' The exception text follows the file path with no separator, so the log shows the
            ' exact path that failed. On failure the debug tracking slot is not written and keeps
            ' its earlier content.
            LogRecord("Error", "modLogicFunctions", "ExecuteActionTriggerExe-Error-filespec was " & FilePath & ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Carries out a screen-control cell. "Minimize" and "Maximize" set the main form's window
    ''' state. "ChangeScreen" resolves a screen name from a constant, the device value or a
    ''' variable, finds that name in the GUI table and asks ScreenChange to show it. "PrintScreen"
    ''' and any other action leave the screen as it is.
    ''' </summary>
    Public Sub ExecuteScreenContol(ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer, StationName As String)
        Dim intScreenIndex As Integer
        Dim strDetail As String
        Dim found As Boolean = False
        Dim RetCode As String
        Dim GUISourceIndex As Integer
        Dim GUIDestIndex As Integer
        Dim NewScreenName As String = ""

        RetCode = ""
        If strLogicCell_ScreenContol_Action(ChartIndex, CellIndex) = "Minimize" Then
            frmMain.WindowState = FormWindowState.Minimized
        End If

        If strLogicCell_ScreenContol_Action(ChartIndex, CellIndex) = "Maximize" Then
            frmMain.WindowState = FormWindowState.Maximized
        End If

        If strLogicCell_ScreenContol_Action(ChartIndex, CellIndex) = "PrintScreen" Then
        End If

        If strLogicCell_ScreenContol_Action(ChartIndex, CellIndex) = "ChangeScreen" Then
            If strLogicCell_ScreenContol_Source_Type(ChartIndex, CellIndex) = "Constant" Then
                NewScreenName = strLogicCell_ScreenContol_Source(ChartIndex, CellIndex)
            End If
            If strLogicCell_ScreenContol_Source_Type(ChartIndex, CellIndex) = "Device" Then
                NewScreenName = DeviceValue
            End If
            If strLogicCell_ScreenContol_Source_Type(ChartIndex, CellIndex) = "Variable" Then
                ' retrieve variable's runtime value from master array
                NewScreenName = GetVarRunTimeValue(CInt(strLogicCell_ScreenContol_Source(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
            End If

            ' find GUI index # for "name" of new screen
            If intCurrentNumberOfGUIs > 0 Then
                ' Linear search over the 1-based GUI name table, where the first exact match wins,
                ' so duplicate names resolve to the lowest index. GUISourceIndex stays 0 when
                ' nothing matches, because the loop never visits index 0.
                For intScreenIndex = 1 To intCurrentNumberOfGUIs
                    If strGUI_Name(intScreenIndex) = NewScreenName Then
                        GUISourceIndex = intScreenIndex
                        Exit For
                    End If
                Next intScreenIndex
            End If

            ' The current screen index is read before ScreenChange is called, so the log can name
            ' the screen the cell switched away from.
            GUIDestIndex = intCurrentGUIIndex
            Try
                ' Throwing here sends an unknown name to the same Catch as a failure inside
                ' ScreenChange. ScreenChange is therefore never called with index 0, and the error
                ' log carries the unresolved name.
                If GUISourceIndex = 0 Then Throw New ArgumentException(NewScreenName)
                ScreenChange(CStr(GUISourceIndex))
                strDetail = "Destination screen-" & strGUI_Name(GUISourceIndex) & vbNewLine &
                  "Original screen-" & strGUI_Name(GUIDestIndex)
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = strDetail
                LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CStr(CellIndex), "ScreenContol", strDetail)
            Catch ex As Exception
                LogRecord("Error", "modLogicFunctions", "ExecuteScreenContol-Error-New screen name was " & NewScreenName)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Looks up a device's type by exact name in the 1-based device tables and returns the first
    ''' match. When the name is absent, or no devices are loaded, it logs an error and returns
    ''' "NOT_FOUND".
    ''' </summary>
    Public Function GetDeviceType(ByVal DeviceName As String) As String
        Dim found As Integer = 0
        Dim i As Integer
        Dim returnstring As String = ""

        If intCurrentNumberOfDevices > 0 Then
            For i = 1 To intCurrentNumberOfDevices
                If DeviceName = strDeviceName(i) Then
                    returnstring = strDeviceType(i)
                    found = 1
                    Exit For
                End If
            Next i
        End If

        If found = 0 Then
            LogRecord("Error", "modLogicFunctions", "GetDeviceType - Error finding a devices's type:" & DeviceName)
            GetDeviceType = "NOT_FOUND"
        Else
            GetDeviceType = returnstring
        End If
    End Function

    ''' <summary>
    ''' Returns the 1-based index of the first screen whose name matches exactly. With no match it
    ''' only logs an error and returns the function's default value of 0, which is not a valid
    ''' screen index.
    ''' </summary>
    Public Function GetScreenIndex(ByVal ScreenName As String) As Integer
        Dim found As Integer = 0
        Dim i As Integer
        Dim returnGUIIndex As Integer

        If intCurrentNumberOfGUIs > 0 Then
            For i = 1 To intCurrentNumberOfGUIs
                If strGUI_Name(i) = ScreenName Then
                    returnGUIIndex = i
                    found = 1
                    Exit For
                End If
            Next i
        End If

        If found = 0 Then
            LogRecord("Error", "modLogicFunctions", "Error finding a Screens's name  " & ScreenName)
        Else
            GetScreenIndex = returnGUIIndex
        End If
    End Function

    ''' <summary>
    ''' Runs the same search over logic chart names and likewise returns 0 after logging when no
    ''' name matches. GUIIndex and DoLogicIndex are used only in the error message, which names the
    ''' screen and button that asked for the chart, so both must be valid indexes even when the
    ''' lookup fails.
    ''' </summary>
    Public Function GetLogicIndex(ByVal LogicName As String, ByVal GUIIndex As Integer, ByVal DoLogicIndex As Integer) As Integer
        Dim found As Integer = 0
        Dim i As Integer
        Dim ErrString As String
        Dim returnLogicIndex As Integer

        If intCurrentNumberOfLogics > 0 Then
            For i = 1 To intCurrentNumberOfLogics
                If strLogicName(i) = LogicName Then
                    returnLogicIndex = i
                    found = 1
                    Exit For
                End If
            Next i
        End If

        If found = 0 Then
            ErrString = "GetLogicIndex-Error finding a Logics's name. GUI=" & strGUI_Name(GUIIndex)
            ErrString = ErrString & ", DoLogic button name=" & strGUI_Button_Name(GUIIndex, DoLogicIndex) & ", Logic name=" & LogicName
            LogRecord("Error", "modLogicFunctions", ErrString)
        Else
            GetLogicIndex = returnLogicIndex
        End If
    End Function


    ''' <summary>
    ''' Resolves a variable name to its index and returns -1 when the name is absent, unlike the
    ''' screen and logic lookups, which return 0.
    ''' </summary>
    Public Function GetVariableIndex(ByVal VariableName As String) As Integer
        Dim strWhere As String
        Dim found As Integer = 0
        Dim i As Integer
        Dim VariableIndex As Integer
        Dim reported As Boolean = False

        ' The search covers the combined count of user and system variables as one 1-based range,
        ' and the first exact match wins.
        For i = 1 To (intCurrentNumberOfVars + intCurrentNumberOfSystemVars)
            If VariableName = strVarName(i) Then
                VariableIndex = i
                found = 1
                Exit For
            End If
        Next i

        ' Each config-reading flag that is set adds its own log line describing what was being
        ' read: the chart and cell, a DBBrowser child, a device, or a screen animation. If more
        ' than one flag is set, the same miss is logged more than once. The generic line is
        ' written only when no flag is set.
        If found = 0 Then ' Variable not found when starting up, report error
            If bolReadingInConfig_Logics = True Then
                LogRecord("Error", "modLogicFunctions", "Error finding variable:  {" & VariableName & "} Chart=" & debugCurrentLogicChart_Name & " Cell#=" & CStr(debugCurrentLogicCell_Number) & " Cell Name=" & debugCurrentLogicCell_Name & " Cell Index =" & debugCurrentLogicCell_Index)
                reported = True
            End If
            If bolReadingInConfig_DBBrowserChildren = True Then
                LogRecord("Error", "modLogicFunctions", "Error finding variable:  " & VariableName & " in DBBrowser children")
                reported = True
            End If
            If bolReadingInConfig_Devices = True Then
                strWhere = ", Device=" & debugCurrentDevice_Name
                LogRecord("Error", "modLogicFunctions", "Error finding variable:  " & VariableName & strWhere)
                reported = True
            End If
            If bolReadingInConfig_GUIs = True Then
                strWhere = ", GUI=" & debugCurrentGUI_Name & ", Animation Type = " & debugCurrentGUI_AnimationType & ", Animation Name = " & debugCurrentGUI_AnimationName
                LogRecord("Error", "modLogicFunctions", "Error finding variable:  " & VariableName & strWhere)
                reported = True
            End If
            If reported = False Then LogRecord("Error", "modLogicFunctions", "Error finding variable:  " & VariableName)
            Return -1
        Else
            GetVariableIndex = VariableIndex
        End If
    End Function

    ''' <summary>
    ''' Rounds a cell index up to the end of its row of ten, capped at 30. For example, 7 gives 10,
    ''' 10 gives 10, 11 gives 20, and 25 or 45 give 30. Zero and negative values give 10.
    ''' </summary>
    Public Function SkipToNextRow(ByVal CurrentIndex As Integer) As Integer
        If CurrentIndex < 11 Then SkipToNextRow = 10
        If CurrentIndex > 10 And CurrentIndex < 21 Then SkipToNextRow = 20
        If CurrentIndex > 20 Then SkipToNextRow = 30
    End Function

    ''' <summary>
    ''' Evaluates a comparison cell and stores the outcome in the shared strLogicCell_If_Passed
    ''' flag, which is the only result this method produces. If the operator matches none of the
    ''' handled ones, the flag keeps whatever the previous If cell left there.
    ''' </summary>
    Public Sub ExecuteIf(ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer)
        Dim dblSourceTwo As Double
        Dim dblSourceOne As Double
        Dim SourceOneString As String = ""
        Dim SourceTwoString As String = ""
        Dim FoundStartPos As Integer
        Dim StartPosVarIndex As Integer
        Dim InstanceCountVarIndex As Integer
        Dim intTagTwo As Integer
        Dim intNextStart As Integer
        Dim strInstanceCount As String
        Dim intInstanceCount As Integer
        Dim intTagOne As Integer
        Dim temp_ContainsFoundLocation As String

        If strLogicCell_If_Source_Type(ChartIndex, CellIndex) = "Constant" Then
            SourceOneString = strLogicCell_If_Source(ChartIndex, CellIndex)
        End If
        If strLogicCell_If_Source_Type(ChartIndex, CellIndex) = "Device" Then
            SourceOneString = DeviceValue
        End If
        If strLogicCell_If_Source_Type(ChartIndex, CellIndex) = "Variable" Then
            SourceOneString = GetVarRunTimeValue(CInt(strLogicCell_If_Source(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If

        If strLogicCell_If_CompareTo_Type(ChartIndex, CellIndex) = "Constant" Then
            SourceTwoString = strLogicCell_If_CompareTo(ChartIndex, CellIndex)
        End If
        If strLogicCell_If_CompareTo_Type(ChartIndex, CellIndex) = "Device" Then
            SourceTwoString = DeviceValue
        End If
        If strLogicCell_If_CompareTo_Type(ChartIndex, CellIndex) = "Variable" Then
            SourceTwoString = GetVarRunTimeValue(CInt(strLogicCell_If_CompareTo(ChartIndex, CellIndex)), ChartIndex, CellIndex, "") ' Note that source two may be variable length
        End If

        ' An empty field leaves this index at 0. The Contains branch writes the start position to
        ' whatever index this holds.
        If strLogicCell_If_ContainsStartPositionVariable(ChartIndex, CellIndex) <> "" Then
            StartPosVarIndex = CInt(strLogicCell_If_ContainsStartPositionVariable(ChartIndex, CellIndex))
        End If

        If strLogicCell_If_ContainsInstanceCountVariable(ChartIndex, CellIndex) <> "" Then
            InstanceCountVarIndex = CInt(strLogicCell_If_ContainsInstanceCountVariable(ChartIndex, CellIndex))
        End If

        ' Control-character expansion applies only to the compare-to side; source one is compared
        ' as it is.
        If strLogicControlCharsEnabled(ChartIndex) = "True" Then ' expand control chars
            SourceTwoString = ControlCharsSearchAndReplace(SourceTwoString, strLogicControlCharsPrefix(ChartIndex), strLogicControlCharsSuffix(ChartIndex))
        End If

        ' "=" and "<>" compare the raw strings, so "5" and "5.0" count as different here even
        ' though they are numerically equal.
        If strLogicCell_If_Compare_Operator(ChartIndex, CellIndex) = "=" Then
            If SourceOneString = SourceTwoString Then ' compare strings
                strLogicCell_If_Passed = True
            Else
                strLogicCell_If_Passed = False
            End If
        End If

        ' ">" and "<" can pass only when both sides satisfy IsNumeric. A non-numeric or empty side
        ' makes the result False rather than raising an error. For example, "10" > "9" is True
        ' here, although as strings "10" sorts before "9".
        If strLogicCell_If_Compare_Operator(ChartIndex, CellIndex) = ">" Then
            If IsNumeric(SourceOneString) And IsNumeric(SourceTwoString) Then
                dblSourceOne = CDbl(SourceOneString) ' convert string to number, to be safe
                dblSourceTwo = CDbl(SourceTwoString)
                If dblSourceOne > dblSourceTwo Then
                    strLogicCell_If_Passed = True
                Else
                    strLogicCell_If_Passed = False
                End If
            Else
                strLogicCell_If_Passed = False
            End If
        End If

        If strLogicCell_If_Compare_Operator(ChartIndex, CellIndex) = "<" Then
            If IsNumeric(SourceOneString) And IsNumeric(SourceTwoString) Then
                dblSourceOne = CDbl(SourceOneString) ' convert string to number, to be safe
                dblSourceTwo = CDbl(SourceTwoString)
                If dblSourceOne < dblSourceTwo Then
                    strLogicCell_If_Passed = True
                Else
                    strLogicCell_If_Passed = False
                End If
            Else
                strLogicCell_If_Passed = False
            End If
        End If

        If strLogicCell_If_Compare_Operator(ChartIndex, CellIndex) = "<>" Then
            If SourceOneString <> SourceTwoString Then ' compare strings
                strLogicCell_If_Passed = True
            Else
                strLogicCell_If_Passed = False
            End If
        End If

        If strLogicCell_If_Compare_Operator(ChartIndex, CellIndex) = "Contains" Then
            ' InStr is 1-based and returns 0 when there is no match. An empty compare-to string
            ' matches at position 1.
            FoundStartPos = InStr(SourceOneString, SourceTwoString)
            ' The first match position is saved before the counting loop changes FoundStartPos, so
            ' the log reports the first instance.
            temp_ContainsFoundLocation = FoundStartPos.ToString ' preserve location of first instance

            If FoundStartPos > 0 Then
                strLogicCell_If_Passed = True
                SetVarRunTimeValue(StartPosVarIndex, FoundStartPos.ToString, ChartIndex, CellIndex, "")

                If strLogicCell_If_ContainsInstanceCountVariable(ChartIndex, CellIndex) <> "" Then
                    intInstanceCount = 1
                    ' Counts non-overlapping matches by cutting the source just past each match
                    ' and searching again, stopping at 50. For example, "ababab" with "ab" finds a
                    ' match at 1, cuts to "abab", then to "ab", giving 3. "aaa" with "aa" gives 1,
                    ' because the remainder "a" holds no match.
                    Do While ((SourceOneString.Length - FoundStartPos) >= SourceTwoString.Length) And (intInstanceCount < 50) ' while the number of search chars left from found position is >= search. length AND less than 50 instances
                        intNextStart = FoundStartPos + SourceTwoString.Length
                        ' The loop shortens SourceOneString in place, so the detail log below
                        ' shows the remaining tail rather than the original text.
                        SourceOneString = Mid(SourceOneString, intNextStart) ' truncate at prior found position
                        FoundStartPos = InStr(SourceOneString, SourceTwoString) ' InStr needs to start from beginning of string
                        If FoundStartPos > 0 Then ' search string still present
                            intInstanceCount = intInstanceCount + 1
                        Else
                            Exit Do ' quit loop if we could not find search string
                        End If

                    Loop ' continue at top of loop until chars left in Sourceone are < chars left in search or max instances reached

                    SetVarRunTimeValue(InstanceCountVarIndex, intInstanceCount.ToString, ChartIndex, CellIndex, "")

                End If

                ' When no count variable is configured, this is "0". When nothing is found, this
                ' line is skipped and the log shows an empty count.
                strInstanceCount = intInstanceCount.ToString
            Else ' not found
                strLogicCell_If_Passed = False
            End If
        End If

        If strLogicCell_If_Compare_Operator(ChartIndex, CellIndex) = "DoesNotContain" Then
            FoundStartPos = InStr(SourceOneString, SourceTwoString)
            If FoundStartPos = 0 Then
                strLogicCell_If_Passed = True
            Else
                strLogicCell_If_Passed = False
            End If
        End If

        If strLogicCell_If_Compare_Operator(ChartIndex, CellIndex) = "LogicalOr2Tags" Then
            ' A side counts as set only when it is numeric and CInt gives exactly 1; non-numeric
            ' text counts as 0. Because CInt rounds, "1.4" counts as set, while "1.6" becomes 2
            ' and does not.
            intTagOne = If(IsNumeric(SourceOneString), CInt(SourceOneString), 0)
            intTagTwo = If(IsNumeric(SourceTwoString), CInt(SourceTwoString), 0)
            If intTagOne = 1 Or intTagTwo = 1 Then
                strLogicCell_If_Passed = True
            Else
                strLogicCell_If_Passed = False
            End If
        End If

        If strLogicCell_If_Compare_Operator(ChartIndex, CellIndex) = "LogicalAnd2Tags" Then
            intTagOne = If(IsNumeric(SourceOneString), CInt(SourceOneString), 0)
            intTagTwo = If(IsNumeric(SourceTwoString), CInt(SourceTwoString), 0)
            If intTagOne = 1 And intTagTwo = 1 Then
                strLogicCell_If_Passed = True
            Else
                strLogicCell_If_Passed = False
            End If
        End If

        ' put results in logic detail log & on debug screen

        Dim tempString As String
        ' The Boolean flag is concatenated as "True" or "False". The detail is written to the
        ' debug slot and the log even when the operator was not recognised.
        tempString = "Source 1-" & SourceOneString & vbNewLine &
          "Source 2-" & SourceTwoString & vbNewLine &
          "Operator-" & strLogicCell_If_Compare_Operator(ChartIndex, CellIndex) & vbNewLine &
          "Result-" & strLogicCell_If_Passed

        If strLogicCell_If_Compare_Operator(ChartIndex, CellIndex) = "Contains" Then
            tempString = tempString & vbNewLine &
              "Found Location-" & temp_ContainsFoundLocation & vbNewLine &
              "Found count-" & strInstanceCount
        End If
        debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = tempString

        LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CStr(CellIndex), "If", tempString)
    End Sub

End Module
