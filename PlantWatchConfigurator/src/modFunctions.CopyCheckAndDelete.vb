' Keeps the configurator's parallel global arrays in step: each variable, logic chart, device,
' rack or database is one index shared across many same-indexed arrays, with its own current-count
' field, and the scans run from 1 to that count. Records are copied one field at a time, and a
' record is deleted by copying each later record down one slot and then lowering the count, so
' every index above a deleted entry changes. An array variable is a parent variable plus members
' named parent_1, parent_2 and so on, and the adjust routines add or remove those members in
' place, removing them through VarManagement. The duplicate checks are linear scans, and
' EmptyTheDBOfAllData clears the trace database through a stored procedure.
Partial Module modFunctions
    ''' <summary>
    ''' Makes logic DestLogicIndex a full copy of SourceLogicIndex: first the eight header arrays,
    ''' then every chart cell at the same cell number in both charts. The logic count is not changed
    ''' here, so the caller must already have reserved DestLogicIndex.
    ''' </summary>
    Public Sub LogicEditCopyAll(ByVal SourceLogicIndex As Integer, ByVal DestLogicIndex As Integer)
        Dim a As Integer

        strLogicName(DestLogicIndex) = strLogicName(SourceLogicIndex)
        strLogicDescription(DestLogicIndex) = strLogicDescription(SourceLogicIndex)
        strLogicStation(DestLogicIndex) = strLogicStation(SourceLogicIndex)
        strLogicAssociatedDeviceName(DestLogicIndex) = strLogicAssociatedDeviceName(SourceLogicIndex)
        strLogicAssociatedStationName(DestLogicIndex) = strLogicAssociatedStationName(SourceLogicIndex)
        strLogicControlCharsEnabled(DestLogicIndex) = strLogicControlCharsEnabled(SourceLogicIndex)
        strLogicControlCharsPrefix(DestLogicIndex) = strLogicControlCharsPrefix(SourceLogicIndex)
        strLogicControlCharsSuffix(DestLogicIndex) = strLogicControlCharsSuffix(SourceLogicIndex)

        ' Cells run from 1 to MaxCount_LogicChartCells, so raising that limit changes how many
        ' cells are copied without touching this loop.
        For a = 1 To MaxCount_LogicChartCells '                        Change maxnumberoflines here
            LogicEditCopy(SourceLogicIndex, a, DestLogicIndex, a, False)
        Next
    End Sub
    ''' <summary>
    ''' Returns the literal "OK" when the name can be used, and otherwise a message meant for the
    ''' user, so callers should test for "OK" rather than for an empty string.
    ''' </summary>
    Public Function CheckForGoodVariableName(ByVal ProposedVariableName As String) As String
        Dim x, y As Integer
        Dim ErrMsg As String
        ErrMsg = "OK"


        x = 0
        For y = 1 To intCurrentNumberOfVars 'Must use a unique name
            If strVarName(y) = ProposedVariableName Then ErrMsg = "[" & ProposedVariableName & "] exists, you must use a unique name for the Variable"
        Next


        ' The empty-name test runs after the duplicate scan, so its message replaces the duplicate
        ' message when both apply.
        If ProposedVariableName = "" Then
            ErrMsg = "You must use a valid name for the Variable"
        End If

        CheckForGoodVariableName = ErrMsg
    End Function
    ''' <summary>
    ''' Returns the 1-based index of the first variable whose name matches exactly, or 0 when there
    ''' is no match, so 0 must be treated as not found.
    ''' </summary>
    Public Function ReturnVariableIndex(ByVal VariableName As String) As Integer
        Dim iLoop As Integer
        For iLoop = 1 To intCurrentNumberOfVars
            If strVarName(iLoop) = VariableName Then
                ReturnVariableIndex = iLoop
                Exit Function
            End If
        Next

        ReturnVariableIndex = 0
    End Function
    ''' <summary>
    ''' Appends members varName_1 to varName_N to the end of the variable list, where N comes from
    ''' the string varArrayLength; the parent variable itself is not created here.
    ''' </summary>
    Public Sub ArrayMembers_Create(ByVal varName As String, ByVal varDesc As String, ByVal varArrayLength As String)
        Dim j, y, DupExists As Integer
        Dim proposedVariableName As String
        Dim numericArrayLength As Integer

        ' The two checks together accept only whole counts from 1 to 999. For example, "1500"
        ' fails the first check, while "0" or "-3" pass IsNumeric but fail the second check and
        ' get the same "non numeric" message.
        If IsNumeric(varArrayLength) Then
            numericArrayLength = CInt(varArrayLength)
            If numericArrayLength > 999 Then
                MsgBox("Array length exceeds the limit of 999")
                Exit Sub
            End If
        Else
            MsgBox("non numeric array length")
            Exit Sub
        End If


        If numericArrayLength > 0 And numericArrayLength < 100000 Then
            'OK
        Else
            MsgBox("non numeric array length")
            Exit Sub
        End If

        ' Trim(j) gives the digits with no padding, so member 12 of "Tank" is named "Tank_12".
        For j = 1 To numericArrayLength
            proposedVariableName = varName & "_" & Trim(j)

            DupExists = 0
            For y = 1 To intCurrentNumberOfVars 'Must use a unique name
                If strVarName(y) = proposedVariableName Then
                    DupExists = 1
                End If
            Next


            ' A member name that already exists is skipped with no message, so a second call with
            ' the same name and length adds nothing, and a larger length adds only the missing
            ' members.
            If DupExists = 0 Then
                intCurrentNumberOfVars = intCurrentNumberOfVars + 1
                strVarName(intCurrentNumberOfVars) = proposedVariableName
                ' The description is varDesc joined directly to "Array Member " and the number,
                ' with no separator, for example "PumpsArray Member 3".
                strVarDescription(intCurrentNumberOfVars) = varDesc & "Array Member " & Trim(j)
                strVarType(intCurrentNumberOfVars) = "ArrayMember"
                strVarArrayLength(intCurrentNumberOfVars) = ""
                strVarOPCGroupName(intCurrentNumberOfVars) = ""
                strVarOPCAddress(intCurrentNumberOfVars) = ""
                strVarPLCGroupName(intCurrentNumberOfVars) = ""
                strVarPLCAddress(intCurrentNumberOfVars) = ""
                strVarPLCItemAddress(intCurrentNumberOfVars) = ""
                strVarPLCDataType(intCurrentNumberOfVars) = ""
                strVarIORack(intCurrentNumberOfVars) = ""
                strVarIOSlot(intCurrentNumberOfVars) = ""
                strVarIOInput(intCurrentNumberOfVars) = ""
            End If
        Next


    End Sub
    ''' <summary>
    ''' Only the action "Delete" does anything. The variable at Index1 is removed only when
    ''' OkayToDeleteVariable accepts its name and IsSystemVariable rejects it; otherwise a message
    ''' is shown and nothing changes.
    ''' </summary>
    Public Sub VarManagement(ByVal Action As String, ByVal Index1 As Integer, ByVal Index2 As Integer)
        Dim a As Integer

        If Action = "Delete" Then
            If OkayToDeleteVariable(strVarName(Index1)) Then
                If Not IsSystemVariable(strVarName(Index1)) Then
                    If intCurrentNumberOfVars > 0 Then
                        ' Deletion copies each entry above Index1 down one slot, which overwrites
                        ' Index1. The upper bound also counts the system variables, so entries
                        ' stored after the user variables move down as well, and only
                        ' intCurrentNumberOfVars is lowered. For example, deleting index 3 of 5
                        ' copies 4 to 3 and 5 to 4.
                        For a = 1 To (intCurrentNumberOfVars + intCurrentNumberOfSystemVars)
                            If a < Index1 Then
                                'Do nothing for lower values
                            End If
                            If a = Index1 Then
                                'Do nothing for the middle value
                            End If
                            ' Ascending order matters: each copy reads a slot that has not been
                            ' overwritten yet.
                            If a > Index1 Then VarEditCopy(a, a - 1)
                        Next
                        intCurrentNumberOfVars = intCurrentNumberOfVars - 1
                    End If
                Else

                    MsgBox("Can not Delete SYSTEM variables.")
                End If
            Else
                MsgBox("Variable in use.  Use 'Where Referenced' to see where it is used.")
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies all thirteen per-variable arrays from one slot to another. Any new per-variable array
    ''' must be added here, and also blanked in ArrayMembers_Create and
    ''' Arrayvar_ArrayMembers_AdjustCount_Add, or deletes and inserts will leave it out of step.
    ''' </summary>
    Public Sub VarEditCopy(ByVal SourceIndex, ByVal DestIndex)
        strVarName(DestIndex) = strVarName(SourceIndex)
        strVarDescription(DestIndex) = strVarDescription(SourceIndex)
        strVarType(DestIndex) = strVarType(SourceIndex)
        strVarArrayLength(DestIndex) = strVarArrayLength(SourceIndex)
        strVarOPCGroupName(DestIndex) = strVarOPCGroupName(SourceIndex)
        strVarOPCAddress(DestIndex) = strVarOPCAddress(SourceIndex)
        strVarPLCGroupName(DestIndex) = strVarPLCGroupName(SourceIndex)
        strVarPLCAddress(DestIndex) = strVarPLCAddress(SourceIndex)
        strVarPLCItemAddress(DestIndex) = strVarPLCItemAddress(SourceIndex)
        strVarPLCDataType(DestIndex) = strVarPLCDataType(SourceIndex)
        strVarIORack(DestIndex) = strVarIORack(SourceIndex)
        strVarIOSlot(DestIndex) = strVarIOSlot(SourceIndex)
        strVarIOInput(DestIndex) = strVarIOInput(SourceIndex)
    End Sub
    ''' <summary>
    ''' Grows an array variable in place by inserting the missing members directly after the
    ''' existing ones, which assumes the members sit in order right after the parent.
    ''' </summary>
    Public Sub Arrayvar_ArrayMembers_AdjustCount_Add(ByVal varName As String, ByVal varDescription As String, ByVal CurrentLength As Integer, ByVal DesiredLength As Integer)
        Dim x, y As Integer
        Dim myOffset As Integer = 0
        Dim mySkip As Integer
        Dim aCounter
        Dim proposedMemberName As String

        ' Setting x to the count ends the loop at the first match, so myOffset is the index of the
        ' first variable with this name. If none matches it stays 0 and nothing is changed.
        For x = 1 To intCurrentNumberOfVars
            If strVarName(x) = varName Then
                myOffset = x
                x = intCurrentNumberOfVars
            End If
        Next

        If myOffset > 0 Then

            'Determine how many elements of this array currently exist
            For x = 1 To CurrentLength
                ' mySkip is the number of members found in order at myOffset+1, myOffset+2 and so
                ' on. It starts at 0, and the count stops at the first gap.
                proposedMemberName = varName & "_" & Trim(x)
                If strVarName(myOffset + x) = proposedMemberName Then
                    mySkip = x
                Else
                    Exit For
                End If
            Next

            ' aCounter is the number of slots to insert. For example, with parent "Tank" at 5,
            ' members at 6 to 8 and DesiredLength 5, mySkip is 3 and aCounter is 2, so entries
            ' from 9 upward move up two slots and Tank_4 and Tank_5 fill 9 and 10.
            aCounter = DesiredLength - mySkip
            'Renumber the array elements above this member
            For x = intCurrentNumberOfVars To myOffset + mySkip + 1 Step -1
                ' This loop steps downward so that each entry is moved before the copy from below
                ' overwrites it.
                VarEditCopy(x, x + aCounter)
            Next


            'Name the new array members
            For x = mySkip + 1 To DesiredLength
                ' New members are blanked except for name, description and type, the same way
                ' ArrayMembers_Create fills them.
                proposedMemberName = varName & "_" & Trim(x)
                strVarName(myOffset + x) = proposedMemberName
                strVarDescription(myOffset + x) = varDescription & "Array Member " & Trim(x)
                strVarType(myOffset + x) = "ArrayMember"
                strVarArrayLength(myOffset + x) = ""
                strVarOPCGroupName(myOffset + x) = ""
                strVarOPCAddress(myOffset + x) = ""
                strVarPLCGroupName(myOffset + x) = ""
                strVarPLCAddress(myOffset + x) = ""
                strVarPLCItemAddress(myOffset + x) = ""
                strVarPLCDataType(myOffset + x) = ""
                strVarIORack(myOffset + x) = ""
                strVarIOSlot(myOffset + x) = ""
                strVarIOInput(myOffset + x) = ""
            Next

            ' The count rises only after the shifted entries and the new members are all in place.
            intCurrentNumberOfVars = intCurrentNumberOfVars + aCounter
        End If

    End Sub
    ''' <summary>
    ''' Deletes members varName_DeleteStart to varName_DeleteEnd by name. Each deletion moves later
    ''' indices down, so every member is found again by name instead of by a saved index. Missing
    ''' members are skipped, and members that are in use or are system variables stay, with a
    ''' message.
    ''' </summary>
    Public Sub ArrayVar_ArrayMembers_Delete(ByVal varName As String, ByVal DeleteStart As Integer, ByVal DeleteEnd As Integer)
        Dim j, y As Integer
        Dim proposedVariableName As String

        For j = DeleteStart To DeleteEnd
            proposedVariableName = varName & "_" & Trim(j)
            ' Only the first variable with the matching name is deleted for each number.
            For y = 1 To intCurrentNumberOfVars
                If strVarName(y) = proposedVariableName Then
                    VarManagement("Delete", y, 0)
                    Exit For 'Once found, stop looking for it
                End If
            Next
        Next
    End Sub
    ''' <summary>
    ''' Returns "OK" or a message. The +1 counts the parent variable along with its members, against
    ''' a limit of 9999. For example, 9990 existing variables plus a 9-member array gives 10000,
    ''' which is refused.
    ''' </summary>
    Public Function ArrayVar_CheckIfNewArrayVarExceedsMaxVariableCount(ByVal ProposedVariableLength As Integer) As String
        Dim myReturnValue As String

        myReturnValue = "OK"

        If (ProposedVariableLength + intCurrentNumberOfVars + 1) > 9999 Then
            myReturnValue = "The variable cannot be created. You will exceed the maximum number of Variables. "
        End If

        ArrayVar_CheckIfNewArrayVarExceedsMaxVariableCount = myReturnValue
    End Function
    ''' <summary>
    ''' Shrinks an array variable from OriginalLength to NewLength by deleting members NewLength+1
    ''' to OriginalLength by name. The parent at varIndex comes before its members, so those
    ''' deletions do not move it, and strVarName(varIndex) stays its name throughout.
    ''' </summary>
    Public Sub ArrayVar_ArrayMembers_AdjustCount_Delete(varIndex As Integer, OriginalLength As Integer, NewLength As Integer)
        Dim j, y, arrayVariableFound As Integer
        Dim proposedVariableName As String

        '''Delete the extra members, that are no longer needed
        For j = (NewLength + 1) To OriginalLength
            proposedVariableName = strVarName(varIndex) & "_" & Trim(j)
            arrayVariableFound = 0
            ' The search starts at the parent, because members are expected after it. If NewLength
            ' is not below OriginalLength, the outer loop does not run.
            For y = varIndex To intCurrentNumberOfVars
                If strVarName(y) = proposedVariableName Then
                    If y <= intCurrentNumberOfVars Then
                        VarManagement("Delete", y, 0)
                    End If
                    Exit For
                End If
            Next
        Next


    End Sub
    ''' <summary>
    ''' Deletes the rack at intCurrentRackIndex. First, every variable assigned to that rack's
    ''' number has its rack, slot and input cleared; then the later racks move down one slot.
    ''' </summary>
    Public Sub RackDeleteCurrent()
        Dim x, y As Integer

        ' The match is on rack number text, not on rack index, so this must run before the shift,
        ' while strIORackNumber(intCurrentRackIndex) still holds the rack being removed.
        For x = 1 To intCurrentNumberOfVars
            If strVarIORack(x) = strIORackNumber(intCurrentRackIndex) Then
                strVarIORack(x) = ""
                strVarIOSlot(x) = ""
                strVarIOInput(x) = ""
            End If
        Next

        For x = intCurrentRackIndex To (intCurrentNumberOfRacks - 1)
            strIORackNumber(x) = strIORackNumber(x + 1)
            strIORackDisabled(x) = strIORackDisabled(x + 1)
            strIORackIP(x) = strIORackIP(x + 1)
            strIORackReadInputsPollRate(x) = strIORackReadInputsPollRate(x + 1)
            strIORackCommunicationTimeout(x) = strIORackCommunicationTimeout(x + 1)
            strIORackReadStartingAddress(x) = strIORackReadStartingAddress(x + 1)
            strIORackReadLength(x) = strIORackReadLength(x + 1)
            strIORackWriteStartingAddress(x) = strIORackWriteStartingAddress(x + 1)
            strIORackWriteLength(x) = strIORackWriteLength(x + 1)

            ' Each rack has slots 0 to 14, and both slot arrays are two-dimensional by rack and
            ' slot, so every slot moves down with its rack.
            For y = 0 To 14
                strIOSlotType(x, y) = strIOSlotType(x + 1, y)
                strIOSlotStartingAddress(x, y) = strIOSlotStartingAddress(x + 1, y)
            Next
        Next
        intCurrentNumberOfRacks = intCurrentNumberOfRacks - 1
    End Sub
    ''' <summary>
    ''' True when any of the first intCurrentNumberOfDevices device names equals newName exactly.
    ''' The scan does not stop at the first match, but the result is the same.
    ''' </summary>
    Function CheckForDuplicateDevice(ByVal newName As String) As Boolean
        Dim k, ExistsFlag As Integer

        ExistsFlag = 0
        For k = 1 To intCurrentNumberOfDevices
            If strDeviceName(k) = newName Then
                ExistsFlag = 1
            End If
        Next

        If ExistsFlag = 1 Then
            CheckForDuplicateDevice = True
        Else
            CheckForDuplicateDevice = False
        End If
    End Function
    ''' <summary>
    ''' Same scan as CheckForDuplicateDevice, over the logic chart names.
    ''' </summary>
    Function CheckForDuplicateLogicChart(ByVal newName As String) As Boolean
        Dim k, ExistsFlag As Integer

        ExistsFlag = 0
        For k = 1 To intCurrentNumberOfLogics
            If strLogicName(k) = newName Then
                ExistsFlag = 1
            End If
        Next

        If ExistsFlag = 1 Then
            CheckForDuplicateLogicChart = True
        Else
            CheckForDuplicateLogicChart = False
        End If
    End Function
    ''' <summary>
    ''' Same scan, over the OPC server entries.
    ''' </summary>
    Function CheckForDuplicateOPCServer(ByVal newName As String) As Boolean
        Dim k, ExistsFlag As Integer

        ExistsFlag = 0
        For k = 1 To intCurrentNumberOf_OPC_Servers
            If strOPC_Server(k) = newName Then
                ExistsFlag = 1
            End If
        Next

        If ExistsFlag = 1 Then
            CheckForDuplicateOPCServer = True
        Else
            CheckForDuplicateOPCServer = False
        End If
    End Function
    ''' <summary>
    ''' Same scan, over the PLC device entries.
    ''' </summary>
    Function CheckForDuplicatePLCDevices(ByVal newName As String) As Boolean
        Dim k, ExistsFlag As Integer

        ExistsFlag = 0
        For k = 1 To intCurrentNumberOf_PLC_Devices
            If strPLC_Device(k) = newName Then
                ExistsFlag = 1
            End If
        Next

        If ExistsFlag = 1 Then
            CheckForDuplicatePLCDevices = True
        Else
            CheckForDuplicatePLCDevices = False
        End If

    End Function
    ''' <summary>
    ''' Same scan, over the database names.
    ''' </summary>
    Function CheckForDuplicateDatabase(ByVal newName As String) As Boolean
        Dim k, ExistsFlag As Integer

        ExistsFlag = 0
        For k = 1 To intCurrentNumberOfDBBDatabases
            If strDBB_Database_Name(k) = newName Then
                ExistsFlag = 1
            End If
        Next

        If ExistsFlag = 1 Then
            CheckForDuplicateDatabase = True
        Else
            CheckForDuplicateDatabase = False
        End If
    End Function
    ''' <summary>
    ''' Deletes the database at intCurrentDBBDatabaseIndex by copying each later database's thirteen
    ''' fields down one slot, then lowering the count. Every field of a new per-database array must
    ''' be added to this list.
    ''' </summary>
    Public Sub DatabaseDeleteCurrent()
        Dim k As Integer

        For k = intCurrentDBBDatabaseIndex To intCurrentNumberOfDBBDatabases
            strDBB_Database_Name(k) = strDBB_Database_Name(k + 1)
            strDBB_Database_Description(k) = strDBB_Database_Description(k + 1)
            strDBB_Database_ConnectionString(k) = strDBB_Database_ConnectionString(k + 1)
            strDBB_Database_Timeout(k) = strDBB_Database_Timeout(k + 1)
            strDBB_Database_SQLorODBCType(k) = strDBB_Database_SQLorODBCType(k + 1)
            strDBB_Database_ConnectionTestQuery(k) = strDBB_Database_ConnectionTestQuery(k + 1)
            strDBB_Database_ConnectionTestQuery_Period(k) = strDBB_Database_ConnectionTestQuery_Period(k + 1)
            strDBB_Database_Disabled(k) = strDBB_Database_Disabled(k + 1)
            strDBB_Database_UseCommandAndStatusVariables(k) = strDBB_Database_UseCommandAndStatusVariables(k + 1)
            strDBB_Database_StartCommandVariable(k) = strDBB_Database_StartCommandVariable(k + 1)
            strDBB_Database_StopCommandVariable(k) = strDBB_Database_StopCommandVariable(k + 1)
            strDBB_Database_StatusVariable(k) = strDBB_Database_StatusVariable(k + 1)
            strDBB_Database_LastErrorMsgVariable(k) = strDBB_Database_LastErrorMsgVariable(k + 1)
        Next
        intCurrentNumberOfDBBDatabases = intCurrentNumberOfDBBDatabases - 1
    End Sub
    ''' <summary>
    ''' Deletes the device at intCurrentDeviceIndex the same way, covering the socket, COM port,
    ''' variable and read-from-file settings. A new per-device array left out of this list would
    ''' keep stale values after a delete.
    ''' </summary>
    Public Sub DeviceDeleteCurrent()
        Dim k As Integer

        For k = intCurrentDeviceIndex To intCurrentNumberOfDevices
            strDeviceName(k) = strDeviceName(k + 1)
            strDeviceDescription(k) = strDeviceDescription(k + 1)
            strDeviceType(k) = strDeviceType(k + 1)
            strDeviceStation(k) = strDeviceStation(k + 1)
            strDeviceDisabled(k) = strDeviceDisabled(k + 1)
            strDevice_Interval_Sec(k) = strDevice_Interval_Sec(k + 1)
            strDevice_Socket_PortID(k) = strDevice_Socket_PortID(k + 1)
            strDevice_Socket_IPAddress(k) = strDevice_Socket_IPAddress(k + 1)
            bolDevice_Socket_SearchMethodNumberOfChars_Used(k) = bolDevice_Socket_SearchMethodNumberOfChars_Used(k + 1)
            intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(k) = intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(k + 1)
            bolDevice_Socket_SearchMethodPrefix_Used(k) = bolDevice_Socket_SearchMethodPrefix_Used(k + 1)
            strDevice_Socket_SearchMethodPrefix_Prefix(k) = strDevice_Socket_SearchMethodPrefix_Prefix(k + 1)
            bolDevice_Socket_SearchMethodSuffix_Used(k) = bolDevice_Socket_SearchMethodSuffix_Used(k + 1)
            strDevice_Socket_SearchMethodSuffix_Suffix(k) = strDevice_Socket_SearchMethodSuffix_Suffix(k + 1)
            strDevice_Socket_UseCommandAndStatusVariables(k) = strDevice_Socket_UseCommandAndStatusVariables(k + 1)
            strDevice_Socket_StartCommandVariable(k) = strDevice_Socket_StartCommandVariable(k + 1)
            strDevice_Socket_StopCommandVariable(k) = strDevice_Socket_StopCommandVariable(k + 1)
            strDevice_Socket_StatusVariable(k) = strDevice_Socket_StatusVariable(k + 1)
            strDevice_Socket_LastErrorMsgVariable(k) = strDevice_Socket_LastErrorMsgVariable(k + 1)
            strDevice_Variable_AssociatedVariable(k) = strDevice_Variable_AssociatedVariable(k + 1)
            strDevice_Variable_TriggerOnChangetoZero(k) = strDevice_Variable_TriggerOnChangetoZero(k + 1)

            strDevice_COMPort_PortID(k) = strDevice_COMPort_PortID(k + 1)
            strDevice_COMPort_PortSettings(k) = strDevice_COMPort_PortSettings(k + 1)
            bolDevice_COMPort_SearchMethodNumberOfChars_Used(k) = bolDevice_COMPort_SearchMethodNumberOfChars_Used(k + 1)
            intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(k) = intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(k + 1)
            bolDevice_COMPort_SearchMethodPrefix_Used(k) = bolDevice_COMPort_SearchMethodPrefix_Used(k + 1)
            strDevice_COMPort_SearchMethodPrefix_Prefix(k) = strDevice_COMPort_SearchMethodPrefix_Prefix(k + 1)
            bolDevice_COMPort_SearchMethodSuffix_Used(k) = bolDevice_COMPort_SearchMethodSuffix_Used(k + 1)
            strDevice_COMPort_SearchMethodSuffix_Suffix(k) = strDevice_COMPort_SearchMethodSuffix_Suffix(k + 1)
            strDevice_ReadFromFile_FileSpec(k) = strDevice_ReadFromFile_FileSpec(k + 1)
            strDevice_ReadFromFile_SearchMethod(k) = strDevice_ReadFromFile_SearchMethod(k + 1)
            strDevice_ReadFromFile_CompareToValue(k) = strDevice_ReadFromFile_CompareToValue(k + 1)
            strDevice_ReadFromFile_ScanRate(k) = strDevice_ReadFromFile_ScanRate(k + 1)
            strDevice_ReadFromFile_DeleteFileAfterRead(k) = strDevice_ReadFromFile_DeleteFileAfterRead(k + 1)

            If k < intCurrentDeviceIndex Then
                'Do nothing
            End If

        Next
        intCurrentNumberOfDevices = intCurrentNumberOfDevices - 1
    End Sub
    Public Sub EmptyTheDBOfAllData()
        Dim ResultOfSQLCommand As Integer

        'Don't continue if traceability is disabled.
        If LCase(strTraceabilityEnabled) = "yes" Then
        Else
            MsgBox("We cannot Empty the DB, it is disabled")
            Exit Sub
        End If


        ' Nothing happens unless traceability is enabled (any capitalisation of "yes") and the
        ' user answers Yes to the confirmation.
        Dim CancelEntireProcedureFlag As String

        If (MsgBox("Are you sure you want to DELETE all of the data?", vbYesNo, "Yes/No?") = MsgBoxResult.Yes) Then
            'OK
        Else
            Exit Sub
        End If

        Dim a As New SqlClient.SqlCommand
        Dim MyDatabaseConnection As New SqlClient.SqlConnection

        If MyDatabaseConnection.State = ConnectionState.Open Then MyDatabaseConnection.Close()
        ' An empty strTraceDB_ConnectionString falls back to the PW catalog on the local SQL
        ' Express instance with Windows authentication.
        If strTraceDB_ConnectionString = "" Then
            MyDatabaseConnection.ConnectionString = "Data Source=localhost\SQLEXPRESS;initial Catalog=PW;Integrated Security=SSPI"
        Else
            MyDatabaseConnection.ConnectionString = strTraceDB_ConnectionString
        End If
        Try
            MyDatabaseConnection.Open()
            'Clears everything out of the database
            a.Connection = MyDatabaseConnection
            ' The work is done by the ClearAllTables stored procedure, which takes no parameters.
            ' Its row count is stored but not checked, so the success message appears whenever no
            ' exception is raised.
            a.CommandText = "ClearAllTables"
            a.CommandType = CommandType.StoredProcedure
            a.Parameters.Clear()
            ResultOfSQLCommand = -1
            ResultOfSQLCommand = a.ExecuteNonQuery()
            MyDatabaseConnection.Close()
            MsgBox("Database is now empty")
        Catch ex As Exception
            ' Any failure, whether in the connection or in the procedure, is reported with the
            ' full exception text, and no tables are assumed cleared.
            MsgBox("EmptyTheDBOfAllData, DB Failed to connect - " & ex.ToString)
        End Try

    End Sub
End Module
