Option Strict Off
Option Explicit On
Partial Module modReadInConfig
    'ReadInConfig     this function reads in the system configuration to variables
    '                 at this time the system configuration is setup directly in the configuration files


    ' ReadInConfig()
    ' task: read in all of the configuration files that have been manaully created.
    '       they must be created in the following format by directly editing the files:  
    '       (integer)number of items
    '       (string)first item
    '       (string)second item
    '       (string)third item
    '       (string)fourth item
    '       (string)next item
    '       (string)next item
    '       (string)next item
    '       (string)last item
    '
    '       Read in the number of items first using "linein", then read
    '       each line.

    '
    Public Sub ReadInConfig()

        ' Files are read one after another in a fixed order, and every line is taken by position.
        ' Some files start with a count as the header above says. Others (variables, devices,
        ' hierarchy, BOM, routes, logic) have no count and are read until ReadLine returns
        ' Nothing. In both kinds one missing or extra line shifts every later field of that file.
        Dim fileReader As System.IO.StreamReader
        ' Holds the line most recently read. In the files read until their end, it is also the
        ' look-ahead: a record's first line is read into it, and the loop test stops once ReadLine
        ' has returned Nothing at the end of the file.
        Dim strTempLine As String
        ' i, j and k are reused with different meanings in each section. In the logic file j is
        ' the cell number inside a chart. In the GUI file j is the screen number and i the control
        ' number on that screen, so the two swap roles between sections.
        Dim i As Integer
        Dim intTemp As Integer
        ' Receives the index returned by modLogicFunctions.GetVariableIndex before it is turned
        ' into text with Str. Every lookup overwrites it, so its value means something only on the
        ' line right after the call that set it.
        Dim intTempVarIndex As Integer
        ' Set when a variable's OPC group name is found. It then serves as the first index of the
        ' group item tables while that variable is appended as the group's next item.
        Dim intCurrentGroupIndex As Integer
        ' Used as a 0/1 flag by every search loop in this routine. It is cleared to 0 before the
        ' loop and set to 1 on a match, and the code after the loop adds a new entry only when it
        ' is still 0.
        Dim intDataFound As Integer
        Dim j As Integer
        Dim k As Integer
        ' Built only when the version check fails. The same text is shown to the user and written
        ' to the log, so both carry the version that was actually found.
        Dim errormessage As String

        '*********************************************************************************************************************************************
        ' Read in the password to connect to the database
        '*********************************************************************************************************************************************
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwClodbuster.txt")
        ' Only the first line is used, trimmed of surrounding spaces.
        strTempLine = fileReader.ReadLine()
        strPassword = Trim(strTempLine)
        ' Each file is closed before the shared reader variable is pointed at the next one. If any
        ' of the fixed paths is missing, the StreamReader constructor throws and none of the later
        ' files in this routine are read.
        fileReader.Close()

        ' Unlike the count-based files, the system file is searched rather than read by position.
        ' Lines other than the marker and the line after it can appear in any number and any
        ' order.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwSystem.txt")
        strTempLine = fileReader.ReadLine()
        ' The whole file is scanned for a line exactly equal to the marker, and the version is the
        ' line right after it. Other lines are ignored. If the marker is missing, no version check
        ' runs at all.
        Do While strTempLine IsNot Nothing
            ' The marker must match exactly, including case and the trailing colon. A marker line
            ' with a leading or trailing space is not recognised, and the version line after it is
            ' then treated as an ordinary line.
            If strTempLine = "PlantwatchApplicationVersion:" Then
                ' The version is always the very next line. If the marker is the file's last line,
                ' ReadLine returns Nothing, which Visual Basic compares as an empty string, so the
                ' mismatch branch runs and reports an empty version.
                strConfigurationFilesVersion = fileReader.ReadLine()
                ' The check is an exact string comparison, so leading or trailing spaces around
                ' the version make it fail.
                If strConfigurationFilesVersion <> "363" Then
                    ' The message quotes the version exactly as read, so trailing spaces that made
                    ' the comparison fail are hard to see in it.
                    errormessage = "Shutting down, incompatible version of configuration files = " & strConfigurationFilesVersion & ", Expected 363"
                    ' MsgBox is modal, so reading of every later configuration file waits here
                    ' until the user closes the box.
                    MsgBox(errormessage, MsgBoxStyle.OkOnly)
                    modGeneralFunctions.LogRecord("Error", "ReadInConfig", errormessage)
                    ' Only a timer is enabled here; reading goes on, so the whole configuration is
                    ' still loaded after a version mismatch. The actual shutdown happens when the
                    ' timer fires.
                    My.Forms.frmMain.tmrShutDownDelay.Enabled = True
                End If
            End If
            ' Reading goes on past the version line. A second marker further down is checked
            ' again, and the line read here after the version is the next one compared with the
            ' marker.
            strTempLine = fileReader.ReadLine()
        Loop
        fileReader.Close()
        ' Nothing read from the system file sets this interval, so a value still at zero falls
        ' back to 10.
        If intPortConnectionStatusCheckInterval = 0 Then intPortConnectionStatusCheckInterval = 10

        ' The debug logging file holds eight positional yes/no lines, and each ReadLine below sets
        ' one flag. Swapping two lines in the file therefore swaps the two flags they control.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwDebugLoggingSetup.txt")
        strTempLine = fileReader.ReadLine()
        ' Only the exact lowercase text "yes" enables a flag. "Yes", "y" or a missing line
        ' (Nothing) all leave it False.
        If strTempLine = "yes" Then bolLogFile_Enabled = True Else bolLogFile_Enabled = False
        strTempLine = fileReader.ReadLine()
        If strTempLine = "yes" Then bolLogFile_KeepLogOpen = True Else bolLogFile_KeepLogOpen = False
        ' A file shorter than eight lines does not fail. Each remaining ReadLine returns Nothing,
        ' which does not equal "yes", so every flag past the end of the file is set to False.
        strTempLine = fileReader.ReadLine()
        If strTempLine = "yes" Then bolLogFile_Logic_Enabled = True Else bolLogFile_Logic_Enabled = False
        strTempLine = fileReader.ReadLine()
        If strTempLine = "yes" Then bolLogFile_DetailedLogic_Enabled = True Else bolLogFile_DetailedLogic_Enabled = False
        strTempLine = fileReader.ReadLine()
        If strTempLine = "yes" Then bolLogFile_Stack_Enabled = True Else bolLogFile_Stack_Enabled = False
        strTempLine = fileReader.ReadLine()
        If strTempLine = "yes" Then bolLogFile_Device_Enabled = True Else bolLogFile_Device_Enabled = False
        strTempLine = fileReader.ReadLine()
        If strTempLine = "yes" Then bolLogFile_Variable_Enabled = True Else bolLogFile_Variable_Enabled = False
        strTempLine = fileReader.ReadLine()
        If strTempLine = "yes" Then bolLogFile_Client_Enabled = True Else bolLogFile_Client_Enabled = False
        ' The debug logging flags are set before any other file is read, so logging calls made
        ' later in this routine already follow them.
        fileReader.Close()
        ' Client logging is forced on after the file is read, so the eighth line of the debug
        ' logging file has no lasting effect.
        bolLogFile_Client_Enabled = True

        ' The first line is the barcode printer count; each printer then takes 11 lines.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwBCPrinter.txt")
        ' The count must be a numeric line. CInt throws on text such as "two", and that exception
        ' stops the whole routine before any later file is read.
        strTempLine = fileReader.ReadLine()
        intCurrentNumberOfBCPrinters = CInt(strTempLine)
        ' Printers are stored from index 1 upward; this routine never fills index 0 of the printer
        ' tables. Two printers take 1 + 2 × 11 = 23 lines. Every field, including baud rate, data
        ' bits and port numbers, is kept as the raw text line without conversion.
        For i = 1 To intCurrentNumberOfBCPrinters
            strBCPrinter_Name(i) = fileReader.ReadLine()
            strBCPrinter_Description(i) = fileReader.ReadLine()
            strBCPrinter_Type(i) = fileReader.ReadLine()
            strBCPrinter_COMPort_PortID(i) = fileReader.ReadLine()
            strBCPrinter_COMPort_Baudrate(i) = fileReader.ReadLine()
            strBCPrinter_COMPort_DataBits(i) = fileReader.ReadLine()
            strBCPrinter_COMPort_Parity(i) = fileReader.ReadLine()
            strBCPrinter_COMPort_StopBits(i) = fileReader.ReadLine()
            strBCPrinter_Socket_IPAddress(i) = fileReader.ReadLine()
            strBCPrinter_Socket_PortID(i) = fileReader.ReadLine()
            ' The disabled line is stored as text and is not interpreted here, so its accepted
            ' values depend only on the code that reads this table.
            strBCPrinter_Disabled(i) = fileReader.ReadLine()
        Next
        fileReader.Close()

        ' The first line is the network printer count; each printer then takes four lines.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwNetworkPrinter.txt")
        ' The count line follows the same CInt rule as the barcode printer file. Two network
        ' printers take 1 + 2 × 4 = 9 lines.
        strTempLine = fileReader.ReadLine()
        intCurrentNumberOfNetworkPrinters = CInt(strTempLine)
        ' Name, description, address and disabled flag are stored as raw text in file order, from
        ' index 1.
        For i = 1 To intCurrentNumberOfNetworkPrinters
            strNetworkPrinter_Name(i) = fileReader.ReadLine()
            strNetworkPrinter_Description(i) = fileReader.ReadLine()
            strNetworkPrinter_Address(i) = fileReader.ReadLine()
            strNetworkPrinter_Disabled(i) = fileReader.ReadLine()
        Next
        fileReader.Close()

        ' The first line is the OPC enabled flag, the second the group count, and each group takes
        ' five lines.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwOPCGroups.txt")
        ' The OPC enabled flag is kept as the raw line. No case folding or yes/no check is
        ' applied, unlike the trace database flag further down.
        strOPCEnabled = fileReader.ReadLine()
        strTempLine = fileReader.ReadLine()
        ' The group count must be numeric for CInt. Three groups take 2 + 3 × 5 = 17 lines: the
        ' enabled flag, the count, then five lines per group.
        intTemp = CInt(strTempLine)
        intOPC_NumberOf_OPCGroups = 0
        For i = 1 To intTemp
            ' The group count rises once per loop pass, so after this loop it equals the count
            ' from the file. ActionWriteToOPC cells in the logic file later append write groups
            ' after these read groups.
            intOPC_NumberOf_OPCGroups = intOPC_NumberOf_OPCGroups + 1
            strOPC_Group_Name(intOPC_NumberOf_OPCGroups) = fileReader.ReadLine()
            strOPC_Group_Description(intOPC_NumberOf_OPCGroups) = fileReader.ReadLine()
            strOPC_Group_Server(intOPC_NumberOf_OPCGroups) = fileReader.ReadLine()
            strOPC_Group_Server_Description(intOPC_NumberOf_OPCGroups) = fileReader.ReadLine()
            ' The refresh rate is stored as text. The write groups added later get the fixed text
            ' "2000" in this same table.
            strOPC_Group_Refreshrate(intOPC_NumberOf_OPCGroups) = fileReader.ReadLine()
            ' Item counts start at zero because variables from the variable file append themselves
            ' to their group. This file must therefore be read before the variable file.
            intOPC_Group_Items_Counts(intOPC_NumberOf_OPCGroups) = 0
            ' Groups from this file are read groups; write groups are added only by
            ' ActionWriteToOPC cells.
            strOPC_Group_ReadOrWrite(intOPC_NumberOf_OPCGroups) = "Read"
            intDataFound = 0
            ' Servers are deduplicated by exact, case-sensitive name. The first group naming a
            ' server adds it with that group's server description, and later groups reuse its
            ' index.
            For j = 1 To intOPC_NumberOf_OPCServers
                If strOPC_Group_Server(intOPC_NumberOf_OPCGroups) = strOPC_Server_Name(j) Then
                    intDataFound = 1
                    intOPC_Group_Server_Index(intOPC_NumberOf_OPCGroups) = j
                    Exit For
                End If
            Next
            ' With groups naming servers A, B and A in that order, the servers become 1 = A and 2
            ' = B. The third group gets server index 1 and adds no third server, and server 1
            ' keeps the description from the first group.
            If intDataFound = 0 Then
                intOPC_NumberOf_OPCServers = intOPC_NumberOf_OPCServers + 1
                strOPC_Server_Name(intOPC_NumberOf_OPCServers) = strOPC_Group_Server(intOPC_NumberOf_OPCGroups)
                strOPC_Server_Description(intOPC_NumberOf_OPCServers) = strOPC_Group_Server_Description(intOPC_NumberOf_OPCGroups)
                intOPC_Group_Server_Index(intOPC_NumberOf_OPCGroups) = intOPC_NumberOf_OPCServers
            End If
        Next
        fileReader.Close()

        ' The first line is the PLC enabled flag, the second the device count, and each device
        ' takes two lines: name and IP address.
        fileReader = New System.IO.StreamReader("c:\PlantWatchConfig\pwPLCDevices.txt")
        ' Kept as the raw line, like the OPC enabled flag. The PLC groups file carries a copy of
        ' this line, which is skipped there.
        strPLCEnabled = fileReader.ReadLine()
        strTempLine = fileReader.ReadLine()
        ' The device count line must be numeric for CInt. Two devices take 2 + 2 × 2 = 6 lines.
        intTemp = CInt(strTempLine)
        If intCurrentNumberOfPLCDevices > 45 Then intCurrentNumberOfPLCDevices = 44
        For i = 1 To intTemp
            intCurrentNumberOfPLCDevices = intCurrentNumberOfPLCDevices + 1
            ' Device names and IP addresses are stored at the loop position i, in file order. PLC
            ' groups below find their device by exact match on these names.
            strPLC_Device(i) = fileReader.ReadLine()
            strPLC_IP_Address(i) = fileReader.ReadLine()
        Next
        fileReader.Close()

        ' After a flag line and the group count, each PLC group takes four lines: name,
        ' description, device name and refresh rate.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwPLCGroups.txt")
        fileReader.ReadLine()   ' the PLC flag, read from pwPLCDevices.txt
        strTempLine = fileReader.ReadLine()
        ' The group count line must be numeric. Each group then takes four lines, so three groups
        ' take 2 + 3 × 4 = 14 lines.
        intTemp = CInt(strTempLine)
        intCurrentNumberOfPLCGroups = 0
        For i = 1 To intTemp
            intCurrentNumberOfPLCGroups = intCurrentNumberOfPLCGroups + 1
            ' Name, description, device name and refresh rate are stored as raw text. The refresh
            ' rate is not converted to a number here.
            strPLC_Group_Name(intCurrentNumberOfPLCGroups) = fileReader.ReadLine()
            strPLC_Group_Description(intCurrentNumberOfPLCGroups) = fileReader.ReadLine()
            strPLC_Group_Device_Name(intCurrentNumberOfPLCGroups) = fileReader.ReadLine()
            strPLC_Group_Refreshrate(intCurrentNumberOfPLCGroups) = fileReader.ReadLine()
            ' The device lookup has no early exit, so if two devices share a name the later one's
            ' index is kept. If no device name matches, the group's device index keeps whatever
            ' value it held before.
            For j = 1 To intCurrentNumberOfPLCDevices
                If strPLC_Device(j) = strPLC_Group_Device_Name(intCurrentNumberOfPLCGroups) Then strPLC_Group_Device_Index(intCurrentNumberOfPLCGroups) = j
            Next
            intDataFound = 0
            For j = 1 To intCurrentNumberOfPLCDevices
                If strPLC_Device_Group_Name(j) = strPLC_Group_Name(intCurrentNumberOfPLCGroups) Then
                    intDataFound = 1
                    Exit For
                End If
            Next
            ' A group name not seen before is appended to the separate list counted by
            ' intPLC_NumberOf_PLCGroups. A repeated name adds nothing to that list, though it
            ' still has its own entry in the per-group tables above.
            If intDataFound = 0 Then
                intPLC_NumberOf_PLCGroups = intPLC_NumberOf_PLCGroups + 1
                strPLC_Device_Group_Name(intPLC_NumberOf_PLCGroups) = strPLC_Group_Name(intCurrentNumberOfPLCGroups)
                strPLC_Device_Description(intPLC_NumberOf_PLCGroups) = strPLC_Group_Device_Description(intCurrentNumberOfPLCGroups)
            End If
        Next
        fileReader.Close()

        ' Each variable record is exactly 13 lines: name, description, type, array length, OPC
        ' group, OPC address, PLC group, PLC address, PLC item address, PLC data type, IO rack, IO
        ' slot and IO output.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwVariable.txt")
        ' Variable records have no count header. An empty file gives zero variables, and the
        ' system variables written after the loop then start at index 1.
        strTempLine = fileReader.ReadLine()
        intCurrentNumberOfVars = 0
        ' The first line of each record serves both as the end-of-file check and as the record's
        ' name. A trailing blank line is not Nothing, so it starts an extra record with an empty
        ' name.
        Do While strTempLine IsNot Nothing
            ' Variables are numbered from 1 in file order. That number is the index later stored,
            ' as Str text, wherever a variable name is resolved in this routine.
            intCurrentNumberOfVars = intCurrentNumberOfVars + 1
            strVarName(intCurrentNumberOfVars) = strTempLine
            strVarDescription(intCurrentNumberOfVars) = fileReader.ReadLine()
            ' The type is compared case-sensitively below. Only "OPC" joins an OPC group and only
            ' "IO" fills the IO mapping; any other type is stored with no further processing.
            strVarType(intCurrentNumberOfVars) = fileReader.ReadLine()
            strVarArrayLength(intCurrentNumberOfVars) = fileReader.ReadLine()
            ' The OPC and PLC group names, addresses and IO positions are read for every variable.
            ' Each record keeps all 13 lines even when its type uses none of them, or every later
            ' record would shift.
            strVarOPCGroupName(intCurrentNumberOfVars) = fileReader.ReadLine()
            strVarOPCAddress(intCurrentNumberOfVars) = fileReader.ReadLine()
            strVarPLCGroupName(intCurrentNumberOfVars) = fileReader.ReadLine()
            strVarPLCAddress(intCurrentNumberOfVars) = fileReader.ReadLine()
            strVarPLCItemAddress(intCurrentNumberOfVars) = fileReader.ReadLine()
            strVarPLCDataType(intCurrentNumberOfVars) = fileReader.ReadLine()
            strVarIORack(intCurrentNumberOfVars) = fileReader.ReadLine()
            strVarIOSlot(intCurrentNumberOfVars) = fileReader.ReadLine()
            strVarIOOutput(intCurrentNumberOfVars) = fileReader.ReadLine()
            If strVarType(intCurrentNumberOfVars) = "OPC" Then
                intDataFound = 0
                For i = 0 To intOPC_NumberOf_OPCGroups
                    If strOPC_Group_Name(i) = strVarOPCGroupName(intCurrentNumberOfVars) Then
                        intDataFound = 1
                        intCurrentGroupIndex = i
                        Exit For
                    End If
                Next
                ' A variable whose OPC group name matches no group is only logged; it is still
                ' kept as a variable but polls nothing.
                If intDataFound = 0 Then
                    modGeneralFunctions.LogRecord("error", "ReadInConfig", "Did not find the OPC Group")
                Else
                    ' An OPC variable is appended as the next item of its group and takes its own
                    ' OPC address. If group 2 already has one item and variable 17 is read, the
                    ' group's count becomes 2 and item (2,2) refers to variable 17.
                    intOPC_Group_Items_Counts(intCurrentGroupIndex) = intOPC_Group_Items_Counts(intCurrentGroupIndex) + 1
                    intOPC_Group_Items_VariableIndex(intCurrentGroupIndex, intOPC_Group_Items_Counts(intCurrentGroupIndex)) = intCurrentNumberOfVars
                    strOPC_Group_Items_Address(intCurrentGroupIndex, intOPC_Group_Items_Counts(intCurrentGroupIndex)) = strVarOPCAddress(intCurrentNumberOfVars)
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strVarName(intCurrentNumberOfVars))
                    intOPC_Group_Items_VariableIndex(intCurrentGroupIndex, intOPC_Group_Items_Counts(i)) = intTempVarIndex
                End If
            End If
            ' The rack, slot and output lines of an IO variable must be numeric, or CInt throws. A
            ' later variable with the same rack, slot and output replaces the earlier one in the
            ' mapping.
            If strVarType(intCurrentNumberOfVars) = "IO" Then intIO_MappingVarIndex(CInt(strVarIORack(intCurrentNumberOfVars)), CInt(strVarIOSlot(intCurrentNumberOfVars)), CInt(strVarIOOutput(intCurrentNumberOfVars))) = intCurrentNumberOfVars
            ' Reading the next record's name here also ends the loop. When the last record's 13
            ' lines are used up, this call returns Nothing.
            strTempLine = fileReader.ReadLine()
        Loop
        fileReader.Close()

        ' System variables are placed directly after the file variables, at
        ' intCurrentNumberOfVars+1 through +15, without raising intCurrentNumberOfVars. With 40
        ' file variables, Date is entry 41 and ErrorMessageFromSystem is entry 55.
        strVarName(intCurrentNumberOfVars + 1) = "Date"
        ' Only name, description and type are written for the system variables; this routine gives
        ' them no group, address or value. They are in place before the database, device, logic
        ' and GUI files run their name lookups.
        strVarDescription(intCurrentNumberOfVars + 1) = "Date formatted like 9/13/2009"
        strVarType(intCurrentNumberOfVars + 1) = "Local"
        strVarName(intCurrentNumberOfVars + 2) = "Year"
        strVarDescription(intCurrentNumberOfVars + 2) = "Year formatted like 1998"
        strVarType(intCurrentNumberOfVars + 2) = "Local"
        strVarName(intCurrentNumberOfVars + 3) = "Month"
        strVarDescription(intCurrentNumberOfVars + 3) = "Month formatted like 1"
        strVarType(intCurrentNumberOfVars + 3) = "Local"
        strVarName(intCurrentNumberOfVars + 4) = "DayOfMonth"
        strVarDescription(intCurrentNumberOfVars + 4) = "Day of month formatted like 31"
        strVarType(intCurrentNumberOfVars + 4) = "Local"
        strVarName(intCurrentNumberOfVars + 5) = "DayOfWeek"
        strVarDescription(intCurrentNumberOfVars + 5) = "Day Of Week formatted like Monday"
        strVarType(intCurrentNumberOfVars + 5) = "Local"
        strVarName(intCurrentNumberOfVars + 6) = "Time"
        strVarDescription(intCurrentNumberOfVars + 6) = "Time formatted like 16:08:21"
        strVarType(intCurrentNumberOfVars + 6) = "Local"
        strVarName(intCurrentNumberOfVars + 7) = "Hours"
        strVarDescription(intCurrentNumberOfVars + 7) = "Hours formatted like 12"
        strVarType(intCurrentNumberOfVars + 7) = "Local"
        strVarName(intCurrentNumberOfVars + 8) = "Minutes"
        strVarDescription(intCurrentNumberOfVars + 8) = "Minutes formatted like 12"
        strVarType(intCurrentNumberOfVars + 8) = "Local"
        strVarName(intCurrentNumberOfVars + 9) = "Seconds"
        strVarDescription(intCurrentNumberOfVars + 9) = "Seconds formatted like 23"
        strVarType(intCurrentNumberOfVars + 9) = "Local"
        strVarName(intCurrentNumberOfVars + 10) = "TimeStamp"
        strVarDescription(intCurrentNumberOfVars + 10) = "Date and time formatted like yyyymmddhhmmss"
        strVarType(intCurrentNumberOfVars + 10) = "Local"
        strVarName(intCurrentNumberOfVars + 11) = "FormattedTimeStamp"
        strVarDescription(intCurrentNumberOfVars + 11) = "Date and time formatted like yyyy-mm-dd-hh:mm:ss"
        strVarType(intCurrentNumberOfVars + 11) = "Local"
        strVarName(intCurrentNumberOfVars + 12) = "JulianDayOfYear"
        strVarDescription(intCurrentNumberOfVars + 12) = "Number of days into the year"
        strVarType(intCurrentNumberOfVars + 12) = "Local"
        strVarName(intCurrentNumberOfVars + 13) = "ActiveScreenName"
        strVarDescription(intCurrentNumberOfVars + 13) = "Name of the screen being displayed to the user"
        strVarType(intCurrentNumberOfVars + 13) = "Local"
        strVarName(intCurrentNumberOfVars + 14) = "Garbage"
        strVarDescription(intCurrentNumberOfVars + 14) = "Used for unneeded values where a variable is required"
        strVarType(intCurrentNumberOfVars + 14) = "Local"
        ' ErrorMessageFromSystem is the last of the 15 entries, at intCurrentNumberOfVars + 15. An
        ' added system variable would go at + 16.
        strVarName(intCurrentNumberOfVars + 15) = "ErrorMessageFromSystem"
        strVarDescription(intCurrentNumberOfVars + 15) = "Last error message"
        strVarType(intCurrentNumberOfVars + 15) = "Local"
        ' This count must match the number of system variables written above. Adding one means
        ' adding its three assignments at the next offset and raising this value with it.
        intCurrentNumberOfSystemVars = 15

        ' The first line is the database count; each database takes nine fixed lines plus four
        ' variable-name lines.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwDBBDatabase.txt")
        ' The database count must be numeric for CInt. Two databases take 1 + 2 × 13 = 27 lines.
        strTempLine = fileReader.ReadLine()
        intCurrentNumberOfDBBrowserDatabases = CInt(strTempLine)
        ' Databases are indexed from 1. DBBrowser and StoredProcedure cells in the logic file
        ' store these indexes after matching the names read here.
        For i = 1 To intCurrentNumberOfDBBrowserDatabases
            strDBBrowseDatabase_Name(i) = fileReader.ReadLine()
            strDBBrowseDatabase_Description(i) = fileReader.ReadLine()
            strDBBrowseDatabase_ConnectionString(i) = fileReader.ReadLine()
            ' Timeout, native-or-ODBC type, test query and test period are kept as text. None of
            ' them is converted or checked here.
            strDBBrowseDatabase_Timeout(i) = fileReader.ReadLine()
            strDBBrowseDatabase_NativeOrODBCType(i) = fileReader.ReadLine()
            strDBBrowseDatabase_ConnectionTestQuery(i) = fileReader.ReadLine()
            strDBBrowseDatabase_ConnectionTestQuery_Period(i) = fileReader.ReadLine()
            strDBBrowseDatabase_Disabled(i) = fileReader.ReadLine()
            ' The flag line is lowercased four times below. If the file ends early, ReadLine
            ' returns Nothing and the first ToLower call throws a NullReferenceException.
            strDBBrowseDatabase_UseCommandAndStatusVariables(i) = fileReader.ReadLine()
            strTempLine = fileReader.ReadLine()
            ' The flag is lowercased before comparing, so any case of "yes" resolves the four
            ' variable lines that follow. These lines are consumed either way.
            If strDBBrowseDatabase_UseCommandAndStatusVariables(i).ToLower() = "yes" Then
                intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                ' Resolved variable references are stored as text made with Str, which adds a
                ' leading space to non-negative values. Index 12 is stored as " 12" and -1 as
                ' "-1". The same form is used for every Str-stored index below.
                strDBBrowseDatabase_Variable_StartCommand(i) = Str(intTempVarIndex)
            End If
            ' This is the second of the four name lines, the stop command variable. When the flag
            ' is not yes, none of the four variable arrays is assigned for this database, so they
            ' keep their earlier contents.
            strTempLine = fileReader.ReadLine()
            If strDBBrowseDatabase_UseCommandAndStatusVariables(i).ToLower() = "yes" Then
                intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                strDBBrowseDatabase_Variable_StopCommand(i) = Str(intTempVarIndex)
            End If
            strTempLine = fileReader.ReadLine()
            If strDBBrowseDatabase_UseCommandAndStatusVariables(i).ToLower() = "yes" Then
                intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                strDBBrowseDatabase_Variable_Status(i) = Str(intTempVarIndex)
            End If
            ' The last of the four lines names the last-error-message variable. After it, the next
            ' database record begins, or the loop ends.
            strTempLine = fileReader.ReadLine()
            If strDBBrowseDatabase_UseCommandAndStatusVariables(i).ToLower() = "yes" Then
                intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                strDBBrowseDatabase_Variable_LastErrorMsg(i) = Str(intTempVarIndex)
            End If
        Next
        fileReader.Close()

        ' The trace database file is seven fixed lines, and the command and status lines are kept
        ' as names without resolving them.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwTraceDatabase.txt")
        ' Seven lines in fixed order: enabled flag, connection string, the use-variables flag, and
        ' four names for start, stop, status and last error.
        strTraceDB_Enabled = fileReader.ReadLine()
        strTraceDB_ConnectionString = fileReader.ReadLine()
        strTraceDB_UseCommandAndStatusVariables = fileReader.ReadLine()
        strTraceDB_StartCommand = fileReader.ReadLine()
        strTraceDB_StopCommand = fileReader.ReadLine()
        strTraceDB_Status = fileReader.ReadLine()
        strTraceDB_LastErrorMsg = fileReader.ReadLine()
        fileReader.Close()
        ' An enabled value other than yes or no, in any case, becomes "no". An accepted value
        ' keeps its original case, so "Yes" stays "Yes".
        If LCase(strTraceDB_Enabled) <> "yes" And LCase(strTraceDB_Enabled) <> "no" Then strTraceDB_Enabled = "no"
        ' An empty or missing connection string falls back to the local SQL Express instance with
        ' integrated security.
        If strTraceDB_ConnectionString = "" Then strTraceDB_ConnectionString = "Data Source=localhost\SQLEXPRESS;initial Catalog=PW;Integrated Security=SSPI"

        ' The first line is the rack count; each rack then takes five lines followed by its eight
        ' slot lines, thirteen in all.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwIO.txt")
        ' The rack count is read directly with CInt, so it must be numeric. Three racks take 1 + 3
        ' × 13 = 40 lines.
        intCurrentNumberOfRacks = CInt(fileReader.ReadLine())
        For i = 1 To intCurrentNumberOfRacks
            ' The disabled flag comes first and then the rack number. All five rack lines are
            ' stored as text, so the rack number is not converted and need not equal the loop
            ' position i.
            strIORackDisabled(i) = fileReader.ReadLine()
            strIORackNumber(i) = fileReader.ReadLine()
            strIORackIP(i) = fileReader.ReadLine()
            strIORackReadInputsPollRate(i) = fileReader.ReadLine()
            ' Poll rate and communication timeout are also kept as text, with no range check.
            strIORackCommunicationTimeout(i) = fileReader.ReadLine()
            ' Every rack lists exactly eight slot types, whether or not the slots are used.
            For j = 1 To 8
                ' Slot types are stored per rack and slot, both from 1. Slot (2, 5) is the fifth
                ' slot line of the second rack.
                strIO_SlotType(i, j) = fileReader.ReadLine()
                ' Slots whose type is anything other than exactly "Unused" are counted across all
                ' racks.
                If strIO_SlotType(i, j) <> "Unused" Then intCurrentNumberOfSlots = intCurrentNumberOfSlots + 1
            Next
        Next
        fileReader.Close()

        ' Device records have variable length and are read until ReadLine returns Nothing. A wrong
        ' line count in one record shifts the type-dependent reads of every later device.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwDevice.txt")
        ' This flag is True only while device records are being parsed; it is cleared once the
        ' device file is finished.
        bolReadingInConfig_Devices = True
        ' The typed counters are reset before the loop. Each one becomes the index into its own
        ' typed tables as devices of that type are found.
        intCurrentNumberOfComPorts = 0
        intCurrentNumberOfReadFromFiles = 0
        intCurrentNumberOfSockets = 0
        intCurrentNumberOfVariableDevices = 0
        strTempLine = fileReader.ReadLine()
        intCurrentNumberOfDevices = 0
        Do While strTempLine IsNot Nothing
            ' Every device gets a global index here, and each device type also has its own counter
            ' that indexes its typed tables. For devices Socket, COMPort, Socket, the sockets are
            ' 1 and 2 (devices 1 and 3) and the COM port is 1 (device 2).
            intCurrentNumberOfDevices = intCurrentNumberOfDevices + 1
            ' The name is the look-ahead line, read before the loop or at the end of the previous
            ' device.
            strDeviceName(intCurrentNumberOfDevices) = strTempLine
            strDeviceDescription(intCurrentNumberOfDevices) = fileReader.ReadLine()
            strDeviceType(intCurrentNumberOfDevices) = fileReader.ReadLine()
            ' These hold the name, number and type of the device being parsed, and keep the last
            ' device's values once the loop ends.
            debugCurrentDevice_Name = strDeviceName(intCurrentNumberOfDevices)
            debugCurrentDevice_Number = CStr(intCurrentNumberOfDevices)
            debugCurrentDevice_Type = strDeviceType(intCurrentNumberOfDevices)
            ' Each typed counter is raised before that type's extra lines are read, so the same
            ' counter value indexes this device's fields in the branch below. The type is matched
            ' exactly, so "socket" counts under no type.
            If strDeviceType(intCurrentNumberOfDevices) = "Socket" Then intCurrentNumberOfSockets = intCurrentNumberOfSockets + 1
            If strDeviceType(intCurrentNumberOfDevices) = "COMPort" Then intCurrentNumberOfComPorts = intCurrentNumberOfComPorts + 1
            If strDeviceType(intCurrentNumberOfDevices) = "Variable" Then intCurrentNumberOfVariableDevices = intCurrentNumberOfVariableDevices + 1
            If strDeviceType(intCurrentNumberOfDevices) = "Interval" Then intCurrentNumberOfIntervals = intCurrentNumberOfIntervals + 1
            If strDeviceType(intCurrentNumberOfDevices) = "ReadFromFile" Then intCurrentNumberOfReadFromFiles = intCurrentNumberOfReadFromFiles + 1
            ' Station and disabled flag are stored as raw text for every device type, before the
            ' type-specific lines.
            strDeviceStation(intCurrentNumberOfDevices) = fileReader.ReadLine()
            strDeviceDisabled(intCurrentNumberOfDevices) = fileReader.ReadLine()
            ' After the five common lines (name, description, type, station, disabled), the extra
            ' line count depends on the type. Interval adds 1, Socket 13, Variable 2, COMPort 8
            ' and ReadFromFile 5. Any other type adds none, and the next line is taken as the next
            ' device name.
            If strDeviceType(intCurrentNumberOfDevices) = "Interval" Then
                ' The interval is kept as text, indexed by the interval counter. The next line
                ' links that entry back to the global device number.
                strDevice_Interval_Sec(intCurrentNumberOfIntervals) = fileReader.ReadLine()
                AssociatedDeviceIndexInterval(intCurrentNumberOfIntervals) = intCurrentNumberOfDevices
            End If
            If strDeviceType(intCurrentNumberOfDevices) = "Socket" Then
                ' A socket record reads the port before the IP address. With its 13 extra lines
                ' and the 5 common ones, each socket takes 18 lines.
                strDevice_Socket_PortID(intCurrentNumberOfSockets) = fileReader.ReadLine()
                strDevice_Socket_IPAddress(intCurrentNumberOfSockets) = fileReader.ReadLine()
                strTempLine = fileReader.ReadLine()
                ' Socket and COM port search flags accept only a lowercase "y", unlike the "yes"
                ' used in other files.
                If strTempLine = "y" Then bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfSockets) = True Else bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfSockets) = False
                strTempLine = fileReader.ReadLine()
                ' The character-count line must be numeric even when the count search method is
                ' off, or CInt throws.
                intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfSockets) = CInt(strTempLine)
                strTempLine = fileReader.ReadLine()
                If strTempLine = "y" Then bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfSockets) = True Else bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfSockets) = False
                strTempLine = fileReader.ReadLine()
                ' The prefix and suffix are stored only after CheckConvertPrefixSuffixFromAscii
                ' has processed them. The COM port branch does the same in two steps.
                strDevice_Socket_SearchMethodPrefix_Prefix(intCurrentNumberOfSockets) = CheckConvertPrefixSuffixFromAscii(strTempLine)
                strTempLine = fileReader.ReadLine()
                If strTempLine = "y" Then bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfSockets) = True Else bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfSockets) = False
                strTempLine = fileReader.ReadLine()
                strDevice_Socket_SearchMethodSuffix_Suffix(intCurrentNumberOfSockets) = CheckConvertPrefixSuffixFromAscii(strTempLine)
                strTempLine = fileReader.ReadLine()
                ' When this flag is not exactly "yes", the four command and status arrays for this
                ' socket are not assigned and keep their earlier contents.
                strDevice_Socket_UseCommandAndStatusVariables(intCurrentNumberOfSockets) = strTempLine
                ' The four command and status variable lines are always consumed. They are
                ' resolved only when the flag above is exactly "yes", matched case-sensitively
                ' here, unlike the database file.
                strTempLine = fileReader.ReadLine()
                If strDevice_Socket_UseCommandAndStatusVariables(intCurrentNumberOfSockets) = "yes" Then
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strDevice_Socket_StartCommandVariable(intCurrentNumberOfSockets) = Str(intTempVarIndex)
                End If
                strTempLine = fileReader.ReadLine()
                If strDevice_Socket_UseCommandAndStatusVariables(intCurrentNumberOfSockets) = "yes" Then
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strDevice_Socket_StopCommandVariable(intCurrentNumberOfSockets) = Str(intTempVarIndex)
                End If
                strTempLine = fileReader.ReadLine()
                If strDevice_Socket_UseCommandAndStatusVariables(intCurrentNumberOfSockets) = "yes" Then
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strDevice_Socket_StatusVariable(intCurrentNumberOfSockets) = Str(intTempVarIndex)
                End If
                strTempLine = fileReader.ReadLine()
                If strDevice_Socket_UseCommandAndStatusVariables(intCurrentNumberOfSockets) = "yes" Then
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strDevice_Socket_LastErrorMgsVariable(intCurrentNumberOfSockets) = Str(intTempVarIndex)
                End If
                ' These arrays map the socket-local index back to the global device index and
                ' name. For the second Socket in the list Socket, COMPort, Socket,
                ' AssociatedDeviceIndexSocket(2) is 3.
                AssociatedDeviceIndexSocket(intCurrentNumberOfSockets) = intCurrentNumberOfDevices
                AssociatedDeviceNameSocket(intCurrentNumberOfSockets) = strDeviceName(intCurrentNumberOfDevices)
            End If
            If strDeviceType(intCurrentNumberOfDevices) = "Variable" Then
                ' A Variable device reads two lines, the associated variable name and the
                ' trigger-on-change-to-zero flag, so it takes seven lines in all. The flag is kept
                ' as text.
                strDeviceVariableAssociatedVariable(intCurrentNumberOfVariableDevices) = fileReader.ReadLine()
                strDeviceVariableTriggerOnChangeToZero(intCurrentNumberOfVariableDevices) = fileReader.ReadLine()
                ' The associated variable is resolved here by name, so the variable file and the
                ' system variables must already be loaded.
                strDeviceVariableAssociatedVariableIndex(intCurrentNumberOfVariableDevices) = modLogicFunctions.GetVariableIndex(strDeviceVariableAssociatedVariable(intCurrentNumberOfVariableDevices))
                ' Like the socket tables, these map the variable-device number back to the global
                ' device index and name.
                AssociatedDeviceIndexVariable(intCurrentNumberOfVariableDevices) = intCurrentNumberOfDevices
                AssociatedDeviceNameVariable(intCurrentNumberOfVariableDevices) = strDeviceName(intCurrentNumberOfDevices)
            End If
            If strDeviceType(intCurrentNumberOfDevices) = "COMPort" Then
                ' A COM port reads the port ID and a single port-settings line, then the same
                ' three search-method pairs as a socket. That is eight extra lines, 13 with the
                ' common ones, and no command or status variable lines.
                strDevice_COMPort_PortID(intCurrentNumberOfComPorts) = fileReader.ReadLine()
                strDevice_COMPort_PortSettings(intCurrentNumberOfComPorts) = fileReader.ReadLine()
                strTempLine = fileReader.ReadLine()
                If strTempLine = "y" Then bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfComPorts) = True Else bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfComPorts) = False
                strTempLine = fileReader.ReadLine()
                ' As with sockets, the character-count line must be numeric even when the count
                ' search method is off, or CInt throws.
                intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfComPorts) = CInt(strTempLine)
                strTempLine = fileReader.ReadLine()
                If strTempLine = "y" Then bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfComPorts) = True Else bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfComPorts) = False
                strDevice_COMPort_SearchMethodPrefix_Prefix(intCurrentNumberOfComPorts) = fileReader.ReadLine()
                strDevice_COMPort_SearchMethodPrefix_Prefix(intCurrentNumberOfComPorts) = CheckConvertPrefixSuffixFromAscii(strDevice_COMPort_SearchMethodPrefix_Prefix(intCurrentNumberOfComPorts))
                strTempLine = fileReader.ReadLine()
                If strTempLine = "y" Then bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfComPorts) = True Else bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfComPorts) = False
                strDevice_COMPort_SearchMethodSuffix_Suffix(intCurrentNumberOfComPorts) = fileReader.ReadLine()
                strDevice_COMPort_SearchMethodSuffix_Suffix(intCurrentNumberOfComPorts) = CheckConvertPrefixSuffixFromAscii(strDevice_COMPort_SearchMethodSuffix_Suffix(intCurrentNumberOfComPorts))
                ' These map the COM port number back to the global device index and name. For
                ' devices Socket, COMPort, the first COM port maps to device 2.
                AssociatedDeviceIndexComPort(intCurrentNumberOfComPorts) = intCurrentNumberOfDevices
                AssociatedDeviceNameComPort(intCurrentNumberOfComPorts) = strDeviceName(intCurrentNumberOfDevices)
            End If
            If strDeviceType(intCurrentNumberOfDevices) = "ReadFromFile" Then
                ' A ReadFromFile device takes five raw text lines: file spec, search method,
                ' compare value, scan rate and delete-after-read flag. None is converted here, so
                ' with the common lines it takes ten lines.
                strDevice_ReadFromFile_FileSpec(intCurrentNumberOfReadFromFiles) = fileReader.ReadLine()
                strDevice_ReadFromFile_SearchMethod(intCurrentNumberOfReadFromFiles) = fileReader.ReadLine()
                strDevice_ReadFromFile_CompareToValue(intCurrentNumberOfReadFromFiles) = fileReader.ReadLine()
                strDevice_ReadFromFile_ScanRate(intCurrentNumberOfReadFromFiles) = fileReader.ReadLine()
                strDevice_ReadFromFile_DeleteFileAfterRead(intCurrentNumberOfReadFromFiles) = fileReader.ReadLine()
                AssociatedDeviceIndexReadFromFile(intCurrentNumberOfReadFromFiles) = intCurrentNumberOfDevices
                AssociatedDeviceNameReadFromFile(intCurrentNumberOfReadFromFiles) = strDeviceName(intCurrentNumberOfDevices)
            End If
            ' Reads the next device's name. This is the only place the loop's end condition
            ' changes.
            strTempLine = fileReader.ReadLine()
        Loop
        bolReadingInConfig_Devices = False
        fileReader.Close()

        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwsecuritylevels.txt")
        ' Exactly ten security levels are read, two lines each, whatever the file holds. A shorter
        ' file leaves the missing entries as Nothing.
        For i = 1 To 10
            ScreenSecurity_Level_Name(i) = fileReader.ReadLine()
            ScreenSecurity_Level_Description(i) = fileReader.ReadLine()
        Next
        fileReader.Close()

        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwusers.txt")
        ' The first line is skipped; the user count is the second line.
        strTempLine = fileReader.ReadLine()
        strTempLine = fileReader.ReadLine()
        ' When the count line is not numeric, the error is only logged and intCurrentNumberOfUsers
        ' keeps its previous value.
        If IsNumeric(strTempLine) Then
            intCurrentNumberOfUsers = CInt(strTempLine)
        Else
            modGeneralFunctions.LogRecord("Error", "ReadInConfig", "Error, In file pwusers.txt the first line is not numeric" & strTempLine)
        End If
        For i = 1 To intCurrentNumberOfUsers
            ' User name, password and timeout period are stored as the raw lines. The timeout is
            ' not converted to a number.
            ScreenSecurity_User_Name(i) = fileReader.ReadLine()
            ScreenSecurity_User_Password(i) = fileReader.ReadLine()
            ScreenSecurity_User_TimeoutPeriod(i) = fileReader.ReadLine()
            ' Each user takes three lines plus exactly ten assigned-level lines, thirteen in all.
            ' Two users take 26 lines after the two header lines.
            For j = 1 To 10
                ' Assigned levels are stored per user, in slots 1 to 10, as raw text. They are not
                ' checked against the security level names read above.
                ScreenSecurity_User_AssignedLevels(i, j) = fileReader.ReadLine()
            Next
        Next
        fileReader.Close()

        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwScreenDefaults.txt")
        ' Screen defaults are 16 positional lines with no header or count: width, height,
        ' full-screen setting, four colours, then name, size and bold for the small, medium and
        ' large fonts.
        strGUI_ScreenResolution_Width = fileReader.ReadLine()
        ' The numeric width and height are updated only when the text is numeric; otherwise they
        ' keep their earlier values, while the text fields still take the line.
        If IsNumeric(strGUI_ScreenResolution_Width) Then intGUI_ScreenResolution_Width = CInt(strGUI_ScreenResolution_Width)
        strGUI_ScreenResolution_Height = fileReader.ReadLine()
        If IsNumeric(strGUI_ScreenResolution_Height) Then intGUI_ScreenResolution_Height = CInt(strGUI_ScreenResolution_Height)
        ' Stored as text with no conversion, like the colours and font settings after it.
        strGUIFullScreenResolution = fileReader.ReadLine()
        strGUIMainFormFGColor = fileReader.ReadLine()
        strGUIMainFormBGColor = fileReader.ReadLine()
        strGUIMainFormButtonFGColor = fileReader.ReadLine()
        strGUIMainFormButtonBGColor = fileReader.ReadLine()
        strGUISmallFontName = fileReader.ReadLine()
        ' Font sizes and bold flags are kept as text. Nothing in this routine converts them, so a
        ' non-numeric size is accepted here.
        strGUISmallFontSize = fileReader.ReadLine()
        strGUISmallFontBold = fileReader.ReadLine()
        strGUIMediumFontName = fileReader.ReadLine()
        strGUIMediumFontSize = fileReader.ReadLine()
        strGUIMediumFontBold = fileReader.ReadLine()
        strGUILargeFontName = fileReader.ReadLine()
        strGUILargeFontSize = fileReader.ReadLine()
        strGUILargeFontBold = fileReader.ReadLine()
        fileReader.Close()

        ' Each entity record is eight lines, read until the end of the file.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwEntity.txt")
        ' An entity takes eight lines with no count header. Two entities take 16 lines, and an
        ' empty file gives zero entities.
        strTempLine = fileReader.ReadLine()
        intCurrentNumberOfEntitys = 0
        Do While strTempLine IsNot Nothing
            intCurrentNumberOfEntitys = intCurrentNumberOfEntitys + 1
            strEntityName(intCurrentNumberOfEntitys) = strTempLine
            ' Description and the six address fields are stored as the raw lines, with no
            ' trimming.
            strEntityDescription(intCurrentNumberOfEntitys) = fileReader.ReadLine()
            strEntityAddress1(intCurrentNumberOfEntitys) = fileReader.ReadLine()
            strEntityAddress2(intCurrentNumberOfEntitys) = fileReader.ReadLine()
            strEntityCity(intCurrentNumberOfEntitys) = fileReader.ReadLine()
            strEntityState(intCurrentNumberOfEntitys) = fileReader.ReadLine()
            strEntityZip(intCurrentNumberOfEntitys) = fileReader.ReadLine()
            strEntityCountry(intCurrentNumberOfEntitys) = fileReader.ReadLine()
            strTempLine = fileReader.ReadLine()
        Loop
        fileReader.Close()

        ' Location, plant, line and station records are three lines each: name, description and
        ' the name of the parent level.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwLocation.txt")
        ' Each location names its entity, each plant its location, each line its plant and each
        ' station its line. The links are stored as names and are not checked against the parent
        ' tables here.
        strTempLine = fileReader.ReadLine()
        intCurrentNumberOfLocations = 0
        Do While strTempLine IsNot Nothing
            intCurrentNumberOfLocations = intCurrentNumberOfLocations + 1
            strLocationName(intCurrentNumberOfLocations) = strTempLine
            strLocationDescription(intCurrentNumberOfLocations) = fileReader.ReadLine()
            strLocationsAssociatedEntity(intCurrentNumberOfLocations) = fileReader.ReadLine()
            strTempLine = fileReader.ReadLine()
        Loop
        fileReader.Close()

        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwPlant.txt")
        ' Plants are read after locations, but no lookup depends on that order, since the parent
        ' name is stored as text.
        strTempLine = fileReader.ReadLine()
        intCurrentNumberOfPlants = 0
        Do While strTempLine IsNot Nothing
            intCurrentNumberOfPlants = intCurrentNumberOfPlants + 1
            strPlantName(intCurrentNumberOfPlants) = strTempLine
            strPlantDescription(intCurrentNumberOfPlants) = fileReader.ReadLine()
            strPlantsAssociatedLocation(intCurrentNumberOfPlants) = fileReader.ReadLine()
            strTempLine = fileReader.ReadLine()
        Loop
        fileReader.Close()

        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwLine.txt")
        ' Line records use the same three-line layout. Two lines of a plant take six file lines.
        strTempLine = fileReader.ReadLine()
        intCurrentNumberOfLines = 0
        Do While strTempLine IsNot Nothing
            intCurrentNumberOfLines = intCurrentNumberOfLines + 1
            strLineName(intCurrentNumberOfLines) = strTempLine
            strLineDescription(intCurrentNumberOfLines) = fileReader.ReadLine()
            strLinesAssociatedPlant(intCurrentNumberOfLines) = fileReader.ReadLine()
            strTempLine = fileReader.ReadLine()
        Loop
        fileReader.Close()

        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwStation.txt")
        ' Station records end the hierarchy. Their associated line is again stored only by name.
        strTempLine = fileReader.ReadLine()
        intCurrentNumberOfStations = 0
        Do While strTempLine IsNot Nothing
            intCurrentNumberOfStations = intCurrentNumberOfStations + 1
            strStationName(intCurrentNumberOfStations) = strTempLine
            strStationDescription(intCurrentNumberOfStations) = fileReader.ReadLine()
            strStationsAssociatedLine(intCurrentNumberOfStations) = fileReader.ReadLine()
            strTempLine = fileReader.ReadLine()
        Loop
        fileReader.Close()

        ' Part records are seven lines each; subpart and attribute records are three lines each,
        ' tied to their part by its part number.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwBOMPart.txt")
        ' Part records have no count header, so an empty file leaves zero part numbers. All seven
        ' fields, including the active, production, prototype and serialized flags, are stored as
        ' raw text.
        strTempLine = fileReader.ReadLine()
        intCurrentNumberOfPartnumbers = 0
        Do While strTempLine IsNot Nothing
            intCurrentNumberOfPartnumbers = intCurrentNumberOfPartnumbers + 1
            strPartnumber(intCurrentNumberOfPartnumbers) = strTempLine
            ' Each field is read into strTempLine before being stored. The final ReadLine of a
            ' record therefore doubles as the next record's part number.
            strTempLine = fileReader.ReadLine()
            strPartnumberDescription(intCurrentNumberOfPartnumbers) = strTempLine
            strTempLine = fileReader.ReadLine()
            strPartnumberCompany(intCurrentNumberOfPartnumbers) = strTempLine
            strTempLine = fileReader.ReadLine()
            strPartnumberIsActive(intCurrentNumberOfPartnumbers) = strTempLine
            strTempLine = fileReader.ReadLine()
            strPartnumberIsProduction(intCurrentNumberOfPartnumbers) = strTempLine
            strTempLine = fileReader.ReadLine()
            strPartnumberIsPrototype(intCurrentNumberOfPartnumbers) = strTempLine
            strTempLine = fileReader.ReadLine()
            strPartnumberIsSerialized(intCurrentNumberOfPartnumbers) = strTempLine
            strTempLine = fileReader.ReadLine()
        Loop
        fileReader.Close()

        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwBOMSubpart.txt")
        ' Each subpart record starts with the part number it belongs to. The link is stored as
        ' text and is not matched to the part table here.
        strTempLine = fileReader.ReadLine()
        intCurrentNumberOfPartnumberSubparts = 0
        Do While strTempLine IsNot Nothing
            intCurrentNumberOfPartnumberSubparts = intCurrentNumberOfPartnumberSubparts + 1
            strPartnumberSubpartPartAssociation(intCurrentNumberOfPartnumberSubparts) = strTempLine
            strTempLine = fileReader.ReadLine()
            strPartnumberSubpart(intCurrentNumberOfPartnumberSubparts) = strTempLine
            strTempLine = fileReader.ReadLine()
            ' The quantity is kept as text and is not converted to a number.
            strPartnumberSubpartQuantity(intCurrentNumberOfPartnumberSubparts) = strTempLine
            strTempLine = fileReader.ReadLine()
        Loop
        fileReader.Close()

        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwBOMAttribute.txt")
        ' Attribute records also start with the owning part number, then the attribute name and
        ' description.
        strTempLine = fileReader.ReadLine()
        intCurrentNumberOfPartnumberAttributes = 0
        Do While strTempLine IsNot Nothing
            intCurrentNumberOfPartnumberAttributes = intCurrentNumberOfPartnumberAttributes + 1
            strPartnumberAttributePartAssociation(intCurrentNumberOfPartnumberAttributes) = strTempLine
            strTempLine = fileReader.ReadLine()
            strPartnumberAttributeName(intCurrentNumberOfPartnumberAttributes) = strTempLine
            strTempLine = fileReader.ReadLine()
            strPartnumberAttributeDescription(intCurrentNumberOfPartnumberAttributes) = strTempLine
            strTempLine = fileReader.ReadLine()
        Loop
        fileReader.Close()

        ' Route records are three lines each and operation records two lines each.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwRtEf_Routes.txt")
        ' Routes take three lines each: name, description and version, all as text.
        strTempLine = fileReader.ReadLine()
        intCurrentNumberOfRtEf_Routes = 0
        Do While strTempLine IsNot Nothing
            intCurrentNumberOfRtEf_Routes = intCurrentNumberOfRtEf_Routes + 1
            strRtEf_Route_Name(intCurrentNumberOfRtEf_Routes) = strTempLine
            strTempLine = fileReader.ReadLine()
            strRtEf_Route_Desc(intCurrentNumberOfRtEf_Routes) = strTempLine
            strTempLine = fileReader.ReadLine()
            strRtEf_Route_Version(intCurrentNumberOfRtEf_Routes) = strTempLine
            strTempLine = fileReader.ReadLine()
        Loop
        fileReader.Close()

        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwRtEf_Operations.txt")
        ' Operations are two-line pairs of name and description. Three operations take six lines.
        strTempLine = fileReader.ReadLine()
        intCurrentNumberOfRtEf_Operations = 0
        Do While strTempLine IsNot Nothing
            intCurrentNumberOfRtEf_Operations = intCurrentNumberOfRtEf_Operations + 1
            strRtEf_Operation_Name(intCurrentNumberOfRtEf_Operations) = strTempLine
            strTempLine = fileReader.ReadLine()
            strRtEf_Operation_Desc(intCurrentNumberOfRtEf_Operations) = strTempLine
            strTempLine = fileReader.ReadLine()
        Loop
        fileReader.Close()

        ' Each route operation takes 11 lines and is tied to its route, operation and station by
        ' name.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwRtEf_RouteOps.txt")
        ' Route operations link to a route, an operation and a station by name only. They are not
        ' matched to the tables read above.
        strTempLine = fileReader.ReadLine()
        intCurrentNumberOfRtEf_RouteOps = 0
        Do While strTempLine IsNot Nothing
            intCurrentNumberOfRtEf_RouteOps = intCurrentNumberOfRtEf_RouteOps + 1
            strRtEf_RouteOp_Name(intCurrentNumberOfRtEf_RouteOps) = strTempLine
            strTempLine = fileReader.ReadLine()
            strRtEf_RouteOp_Desc(intCurrentNumberOfRtEf_RouteOps) = strTempLine
            strTempLine = fileReader.ReadLine()
            strRtEf_RouteOp_RouteName(intCurrentNumberOfRtEf_RouteOps) = strTempLine
            strTempLine = fileReader.ReadLine()
            strRtEf_RouteOp_OperationName(intCurrentNumberOfRtEf_RouteOps) = strTempLine
            strTempLine = fileReader.ReadLine()
            strRtEf_RouteOp_StationName(intCurrentNumberOfRtEf_RouteOps) = strTempLine
            strTempLine = fileReader.ReadLine()
            ' Cycle time and the five transfer settings after it are stored as the raw lines, with
            ' no conversion.
            strRtEf_RouteOp_CycleTime(intCurrentNumberOfRtEf_RouteOps) = strTempLine
            strTempLine = fileReader.ReadLine()
            strRtEf_RouteOp_XToScrap(intCurrentNumberOfRtEf_RouteOps) = strTempLine
            strTempLine = fileReader.ReadLine()
            strRtEf_RouteOp_XToNewRoute(intCurrentNumberOfRtEf_RouteOps) = strTempLine
            strTempLine = fileReader.ReadLine()
            strRtEf_RouteOp_XFromOtherRoute(intCurrentNumberOfRtEf_RouteOps) = strTempLine
            strTempLine = fileReader.ReadLine()
            strRtEf_RouteOp_XFromOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = strTempLine
            strTempLine = fileReader.ReadLine()
            strRtEf_RouteOp_XOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = strTempLine
            strTempLine = fileReader.ReadLine()
        Loop
        fileReader.Close()

        ' Each source operation takes two lines: the associated route operation and the source
        ' operation.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwRtEf_SourceOps.txt")
        ' Source operations are two-line pairs with no header. Three of them take six lines.
        strTempLine = fileReader.ReadLine()
        intCurrentNumberOfRtEf_SourceOps = 0
        Do While strTempLine IsNot Nothing
            intCurrentNumberOfRtEf_SourceOps = intCurrentNumberOfRtEf_SourceOps + 1
            strRtEf_SourceOp_AssociatedRouteOp(intCurrentNumberOfRtEf_SourceOps) = strTempLine
            strTempLine = fileReader.ReadLine()
            strRtEf_SourceOp(intCurrentNumberOfRtEf_SourceOps) = strTempLine
            strTempLine = fileReader.ReadLine()
        Loop
        fileReader.Close()

        ' The logic and print-barcode counters start from zero before the logic file, because
        ' PrintBarcode cells number themselves from this counter.
        intCurrentNumberOfLogics = 0
        intCurrentNumberOfPrintBarcodes = 0
        ' The logic file comes after the variables, the databases and the OPC groups because its
        ' cells resolve variable names, match database names and append OPC write groups.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwLogic.txt")
        strTempLine = fileReader.ReadLine()
        intCurrentNumberOfLogics = 0
        ' This flag is True only while logic charts are parsed, and is cleared right after the
        ' loop.
        bolReadingInConfig_Logics = True
        ' Each pass of this loop reads one whole chart. On entry, strTempLine holds the chart
        ' name.
        Do While strTempLine IsNot Nothing
            intCurrentNumberOfLogics = intCurrentNumberOfLogics + 1
            ' Each chart header takes seven lines: name, description, station, associated device,
            ' control-character flag, prefix and suffix. The header is followed by exactly 30
            ' cells.
            strLogicName(intCurrentNumberOfLogics) = strTempLine
            ' Header fields are stored as raw text. The associated device name and the
            ' control-character settings are not resolved here.
            strLogicDescription(intCurrentNumberOfLogics) = fileReader.ReadLine()
            strLogicStation(intCurrentNumberOfLogics) = fileReader.ReadLine()
            strLogicAssociatedDeviceName(intCurrentNumberOfLogics) = fileReader.ReadLine()
            strLogicControlCharsEnabled(intCurrentNumberOfLogics) = fileReader.ReadLine()
            strLogicControlCharsPrefix(intCurrentNumberOfLogics) = fileReader.ReadLine()
            strLogicControlCharsSuffix(intCurrentNumberOfLogics) = fileReader.ReadLine()
            ' The debug name fields are set before the cells are read. If a read fails partway,
            ' they still hold the chart and cell being parsed.
            debugCurrentLogicChart_Name = strLogicName(intCurrentNumberOfLogics)
            ' Every chart holds exactly 30 cells, whether or not they are used. Each cell opens
            ' with two lines; the first is read and discarded and the second is the cell name,
            ' followed by description and type. A cell type not handled below reads no further
            ' lines, so its type-specific lines must not be present.
            For j = 1 To 30
                strTempLine = fileReader.ReadLine()
                strTempLine = fileReader.ReadLine()
                ' Cells are stored at (chart, j), with j from 1 to 30. Cell 5 of chart 2 is at (2,
                ' 5).
                strLogicCellName(intCurrentNumberOfLogics, j) = strTempLine
                debugCurrentLogicCell_Number = j
                debugCurrentLogicCell_Name = strLogicCellName(intCurrentNumberOfLogics, j)
                strTempLine = fileReader.ReadLine()
                strLogicCellDescription(intCurrentNumberOfLogics, j) = strTempLine
                strTempLine = fileReader.ReadLine()
                ' The type line decides which block below runs. Types are matched exactly, and
                ' since each block compares against a different name, at most one of them runs for
                ' a cell.
                strLogicCellType(intCurrentNumberOfLogics, j) = strTempLine

                ' Most cell fields follow one pattern: a type line, then for Variable a name
                ' resolved to an index, for Constant the literal text, and for Device a line that
                ' is read and ignored, with the field set to "". A type not handled for that field
                ' reads no value line.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionBirth" Then
                    ' With handled types, a birth cell takes 13 lines after the four common ones:
                    ' part number 2, producer 2, serial number 2, array start 2, array length 2,
                    ' lot quantity 2 and status 1.
                    strLogicCell_Birth_PartNumber_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Birth_PartNumber_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Birth_PartNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    ' A Constant keeps the line as the literal value, without the Str formatting
                    ' that resolved variables get.
                    If strLogicCell_Birth_PartNumber_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_Birth_PartNumber(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Birth_PartNumber_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        ' For Device the field is blanked before the line is consumed, so any
                        ' earlier value for this cell is replaced by an empty string.
                        strLogicCell_Birth_PartNumber(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    ' The birth producer has Variable and Constant branches only, so any other
                    ' type reads no value line.
                    strLogicCell_Birth_PartProducer_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Birth_PartProducer_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Birth_PartProducer(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_Birth_PartProducer_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_Birth_PartProducer(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' The birth serial number has Variable, Device and Array branches but no
                    ' Constant branch. A Constant type therefore reads no value line, and the next
                    ' line is taken as the array start type.
                    strLogicCell_Birth_PartSerialNumber_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Birth_PartSerialNumber_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Birth_PartSerialNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_Birth_PartSerialNumber_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_Birth_PartSerialNumber(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    If strLogicCell_Birth_PartSerialNumber_Type(intCurrentNumberOfLogics, j) = "Array" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Birth_PartSerialNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    ' Unlike most fields, the array start and length value lines are always read.
                    ' The value is kept only when its type is Constant or Variable, so these lines
                    ' must exist even when no array is used.
                    strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    If strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, j) = strTempLine
                    If strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    If strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_Birth_PartSerialNumber_ArrayLength(intCurrentNumberOfLogics, j) = strTempLine
                    If strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Birth_PartSerialNumber_ArrayLength(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    ' Lot quantity has Variable and Constant branches only. A Device type reads no
                    ' value line here.
                    strLogicCell_Birth_LotQuantity_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Birth_LotQuantity_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Birth_LotQuantity(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_Birth_LotQuantity_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_Birth_LotQuantity(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' The status variable line is always read and resolved, whatever types the
                    ' earlier fields had.
                    strTempLine = fileReader.ReadLine()
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strLogicCell_Birth_StatusVariable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                End If

                ' LoadWebPage cells take five raw lines. The argument and result variable are not
                ' resolved, so they stay as names from the file.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "LoadWebPage" Then
                    strLogicCell_LoadWebPage_Name(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_LoadWebPage_Argument_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_LoadWebPage_Argument(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_LoadWebPage_UseResultVariable(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_LoadWebPage_ResultVariable(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                End If

                ' A lot management cell uses the birth pattern for part number, producer, serial
                ' number and quantity, but has no array lines. With handled types it takes 12
                ' lines.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionLotManagement" Then
                    strLogicCell_LotManagement_PartNumber_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_LotManagement_PartNumber_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_LotManagement_PartNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_LotManagement_PartNumber_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_LotManagement_PartNumber(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_LotManagement_PartNumber_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_LotManagement_PartNumber(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    strLogicCell_LotManagement_PartProducer_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_LotManagement_PartProducer_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_LotManagement_PartProducer(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_LotManagement_PartProducer_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_LotManagement_PartProducer(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' The serial number has Variable and Device branches only. A Constant serial
                    ' number reads no value line, and the next line becomes the lot quantity type.
                    strLogicCell_LotManagement_PartSerialNumber_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_LotManagement_PartSerialNumber_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_LotManagement_PartSerialNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_LotManagement_PartSerialNumber_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_LotManagement_PartSerialNumber(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    strLogicCell_LotManagement_LotQuantity_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_LotManagement_LotQuantity_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_LotManagement_LotQuantity(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_LotManagement_LotQuantity_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_LotManagement_LotQuantity(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' Action and auto-birth settings are stored as raw text, with no type line.
                    strLogicCell_LotManagement_Action(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_LotManagement_AutoBirth(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' The result and status variable lines are always read and resolved, in that
                    ' order.
                    strTempLine = fileReader.ReadLine()
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strLogicCell_LotManagement_ResultVariable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    strTempLine = fileReader.ReadLine()
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strLogicCell_LotManagement_StatusVariable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                End If

                ' With handled types, a collect-data-point cell takes 17 lines. Its value has
                ' Variable, Device and Array branches but no Constant one, while its name also
                ' accepts Constant.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionCollectDataPoint" Then
                    strLogicCell_CollectDataPoint_Value_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_CollectDataPoint_Value_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_CollectDataPoint_Value(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_CollectDataPoint_Value_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_CollectDataPoint_Value(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    If strLogicCell_CollectDataPoint_Value_Type(intCurrentNumberOfLogics, j) = "Array" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_CollectDataPoint_Value(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    If strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_CollectDataPoint_Value_ArrayStartIndex(intCurrentNumberOfLogics, j) = strTempLine
                    If strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_CollectDataPoint_Value_ArrayStartIndex(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    strLogicCell_CollectDataPoint_Value_ArrayLength_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    If strLogicCell_CollectDataPoint_Value_ArrayLength_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_CollectDataPoint_Value_ArrayLength(intCurrentNumberOfLogics, j) = strTempLine
                    If strLogicCell_CollectDataPoint_Value_ArrayLength_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_CollectDataPoint_Value_ArrayLength(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    ' The name is the only collect-data-point field with all four branches:
                    ' Constant, Variable, Device and Array.
                    strLogicCell_CollectDataPoint_Name_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_CollectDataPoint_Name_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_CollectDataPoint_Name(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_CollectDataPoint_Name_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_CollectDataPoint_Name(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_CollectDataPoint_Name_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_CollectDataPoint_Name(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    If strLogicCell_CollectDataPoint_Name_Type(intCurrentNumberOfLogics, j) = "Array" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_CollectDataPoint_Name(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    If strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_CollectDataPoint_Name_ArrayStartIndex(intCurrentNumberOfLogics, j) = strTempLine
                    If strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_CollectDataPoint_Name_ArrayStartIndex(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    strLogicCell_CollectDataPoint_Name_ArrayLength_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    If strLogicCell_CollectDataPoint_Name_ArrayLength_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_CollectDataPoint_Name_ArrayLength(intCurrentNumberOfLogics, j) = strTempLine
                    If strLogicCell_CollectDataPoint_Name_ArrayLength_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_CollectDataPoint_Name_ArrayLength(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    ' Part number has Variable, Constant and Device branches. The serial number
                    ' after it has Variable, Device and Array.
                    strLogicCell_CollectDataPoint_PartNumber_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_CollectDataPoint_PartNumber_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_CollectDataPoint_PartNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_CollectDataPoint_PartNumber_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_CollectDataPoint_PartNumber(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_CollectDataPoint_PartNumber_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_CollectDataPoint_PartNumber(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    strLogicCell_CollectDataPoint_PartSerialNumber_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_CollectDataPoint_PartSerialNumber_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_CollectDataPoint_PartSerialNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_CollectDataPoint_PartSerialNumber_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_CollectDataPoint_PartSerialNumber(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    If strLogicCell_CollectDataPoint_PartSerialNumber_Type(intCurrentNumberOfLogics, j) = "Array" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_CollectDataPoint_PartSerialNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    ' The status variable line is read and resolved unconditionally, as in birth
                    ' cells.
                    strTempLine = fileReader.ReadLine()
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strLogicCell_CollectDataPoint_StatusVariable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                End If

                ' The consumed part number has Variable and Constant branches only. A Device type
                ' reads no value line here, unlike birth and collect-data-point cells.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionConsumeMaterial" Then
                    strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Consume_ConsumedMaterial_PartNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_Consume_ConsumedMaterial_PartNumber(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Consume_ConsumedMaterial_SerialNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        ' A Device-typed serial number consumes its line and is then blanked,
                        ' leaving the same result as the other Device branches.
                        strLogicCell_Consume_ConsumedMaterial_SerialNumber(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                        strLogicCell_Consume_ConsumedMaterial_SerialNumber(intCurrentNumberOfLogics, j) = ""
                    End If
                    If strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, j) = "Array" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Consume_ConsumedMaterial_SerialNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    ' In consume cells the array start and length value lines are read only for
                    ' the Constant and Variable types. This differs from birth and
                    ' collect-data-point cells, where the value line is always present.
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    ' With Constant start and length, a consume cell takes 14 lines: 2 part
                    ' number, 2 serial number, 2 start, 2 length, 1 BOM checking, 2 parent part, 2
                    ' parent serial and 1 status.
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    ' The BOM checking setting is one raw line with no type line before it.
                    strLogicCell_Consume_BOMChecking(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' The parent part number again has Variable and Constant branches only, and
                    ' the parent serial number has Variable and Device.
                    strLogicCell_Consume_Parent_PartNumber_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Consume_Parent_PartNumber_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Consume_Parent_PartNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_Consume_Parent_PartNumber_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_Consume_Parent_PartNumber(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_Consume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Consume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Consume_Parent_SerialNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_Consume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_Consume_Parent_SerialNumber(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                        strLogicCell_Consume_Parent_SerialNumber(intCurrentNumberOfLogics, j) = ""
                    End If
                    ' The status variable is always resolved, whatever the earlier field types
                    ' were.
                    strTempLine = fileReader.ReadLine()
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strLogicCell_Consume_StatusVariable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                End If

                ' An unconsume cell opens with a mode line, then part number, serial number,
                ' parent part and parent serial, each as a type line plus one value line for
                ' handled types. It ends with the status variable, ten lines in all.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionUnconsumeMaterial" Then
                    strLogicCell_Unconsume_Mode(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' The serial number here has Variable and Device branches but no Array, unlike
                    ' the consume cell.
                    strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                        strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(intCurrentNumberOfLogics, j) = ""
                    End If
                    strLogicCell_Unconsume_Parent_PartNumber_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Unconsume_Parent_PartNumber_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Unconsume_Parent_PartNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_Unconsume_Parent_PartNumber_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_Unconsume_Parent_PartNumber(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_Unconsume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Unconsume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Unconsume_Parent_SerialNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_Unconsume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_Unconsume_Parent_SerialNumber(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                        strLogicCell_Unconsume_Parent_SerialNumber(intCurrentNumberOfLogics, j) = ""
                    End If
                    strTempLine = fileReader.ReadLine()
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strLogicCell_Unconsume_StatusVariable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                End If

                ' With handled types, a part transfer cell takes ten lines: five raw settings,
                ' part number 2, serial number 2 and status 1.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionPartXfer" Then
                    ' The first five part-transfer lines are raw text and are not resolved.
                    strLogicCell_PartXfer_XferType(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_PartXfer_CheckCurrentLocation(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_PartXfer_CheckPartRouteAccess(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' Route and route operation are kept as names. They are not matched to the
                    ' route tables read earlier.
                    strLogicCell_PartXfer_Route(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_PartXfer_RouteOp(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_PartXfer_PartNumber_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_PartXfer_PartNumber_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_PartXfer_PartNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_PartXfer_PartNumber_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_PartXfer_PartNumber(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_PartXfer_PartSerialNumber_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_PartXfer_PartSerialNumber_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_PartXfer_PartSerialNumber(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_PartXfer_PartSerialNumber_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_PartXfer_PartSerialNumber(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                        strLogicCell_PartXfer_PartSerialNumber(intCurrentNumberOfLogics, j) = ""
                    End If
                    strTempLine = fileReader.ReadLine()
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strLogicCell_PartXfer_StatusVariable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                End If

                ' With handled types, an If cell takes seven lines: source 2, operator 1, the two
                ' Contains lines, and compare-to 2. For example, a Variable source, operator
                ' "Contains" and a Constant compare-to read type, name, operator, start variable,
                ' count variable, type and value.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "If" Then
                    strLogicCell_If_Source_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_If_Source_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_If_Source(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_If_Source_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_If_Source(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_If_Source_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_If_Source(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    ' The operator is stored as raw text. Below, it is compared only against the
                    ' exact word "Contains".
                    strLogicCell_If_Compare_Operator(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' The Contains start-position and instance-count lines are always present and
                    ' always consumed. They are resolved as variables only when the operator is
                    ' exactly "Contains"; otherwise both fields are stored as "".
                    strTempLine = fileReader.ReadLine()
                    If strLogicCell_If_Compare_Operator(intCurrentNumberOfLogics, j) = "Contains" Then
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_If_ContainsStartPositionVariable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    Else
                        strLogicCell_If_ContainsStartPositionVariable(intCurrentNumberOfLogics, j) = ""
                    End If
                    strTempLine = fileReader.ReadLine()
                    If strLogicCell_If_Compare_Operator(intCurrentNumberOfLogics, j) = "Contains" Then
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_If_ContainsInstanceCountVariable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    Else
                        strLogicCell_If_ContainsInstanceCountVariable(intCurrentNumberOfLogics, j) = ""
                    End If
                    strLogicCell_If_CompareTo_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_If_CompareTo_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_If_CompareTo(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_If_CompareTo_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_If_CompareTo(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_If_CompareTo_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_If_CompareTo(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                End If

                ' An IfThen cell has no Contains lines. With handled types it takes nine lines:
                ' source 2, operator, compare-to 2, result source 2, result operator and output
                ' variable.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "IfThen" Then
                    strLogicCell_IfThen_Source_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_IfThen_Source_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_IfThen_Source(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_IfThen_Source_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_IfThen_Source(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_IfThen_Source_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_IfThen_Source(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    strLogicCell_IfThen_Compare_Operator(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_IfThen_CompareTo_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_IfThen_CompareTo_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_IfThen_CompareTo(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_IfThen_CompareTo_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_IfThen_CompareTo(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_IfThen_CompareTo_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_IfThen_CompareTo(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    strLogicCell_IfThen_ResultSource_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_IfThen_ResultSource_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_IfThen_ResultSource(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_IfThen_ResultSource_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_IfThen_ResultSource(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_IfThen_ResultSource_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_IfThen_ResultSource(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    ' The result operator is stored as text. The output variable on the next line
                    ' is always resolved.
                    strLogicCell_IfThen_ResultOperator(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strLogicCell_IfThen_ResultOutputVariable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                End If

                ' Whatever the source type, the first math source takes exactly three lines after
                ' its type line. Variable uses its name and discards two lines, ArrayVariable uses
                ' name, index type and index value, Constant uses the value and discards two, and
                ' Device discards three.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "Math" Then
                    strLogicCell_Math_Source_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Math_Source_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Math_Source(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                        strTempLine = fileReader.ReadLine()
                        strTempLine = fileReader.ReadLine()
                    End If
                    If strLogicCell_Math_Source_Type(intCurrentNumberOfLogics, j) = "ArrayVariable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Math_Source(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                        strTempLine = fileReader.ReadLine()
                        strLogicCell_Math_Source_ArrayIndex_Type(intCurrentNumberOfLogics, j) = strTempLine
                        ' Any index type other than "Constant" is treated as a variable name and
                        ' resolved.
                        If strTempLine = "Constant" Then
                            strLogicCell_Math_Source_ArrayIndex(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                        Else
                            strTempLine = fileReader.ReadLine()
                            intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                            strLogicCell_Math_Source_ArrayIndex(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                        End If
                    End If
                    If strLogicCell_Math_Source_Type(intCurrentNumberOfLogics, j) = "Constant" Then
                        strLogicCell_Math_Source(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                        strTempLine = fileReader.ReadLine()
                        strTempLine = fileReader.ReadLine()
                    End If
                    If strLogicCell_Math_Source_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_Math_Source(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                        strTempLine = fileReader.ReadLine()
                        strTempLine = fileReader.ReadLine()
                    End If
                    ' The second source uses the usual two-line pattern. With handled types, a
                    ' math cell takes 12 lines: 4 for source 1, 2 for source 2, operator, output
                    ' variable, index type, index value and the two clear lines.
                    strLogicCell_Math_Source2_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Math_Source2_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        ' A source-2 variable literally named "Combo" is logged as an error and is
                        ' still resolved like any other name.
                        If strTempLine = "Combo" Then modGeneralFunctions.LogRecord("Error", "ReadInConfig", "Combo")
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Math_Source2(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_Math_Source2_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_Math_Source2(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Math_Source2_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_Math_Source2(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    ' The operator is kept as text. The output variable on the next line is always
                    ' resolved.
                    strLogicCell_Math_Operator(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strLogicCell_Math_Variable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    ' The output index type and value lines are both always present, even for a
                    ' plain variable output.
                    strLogicCell_Math_Variable_ArrayIndex_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    ' The index value line is always consumed; it is stored only for the Constant
                    ' and Variable types.
                    If strLogicCell_Math_Variable_ArrayIndex_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_Math_Variable_ArrayIndex(intCurrentNumberOfLogics, j) = strTempLine
                    If strLogicCell_Math_Variable_ArrayIndex_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Math_Variable_ArrayIndex(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    ' These two lines are stored as raw text without resolving any variable.
                    strLogicCell_Math_ClearStartIndex(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_Math_ClearLength(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                End If

                ' With handled types, a file manager cell takes 21 lines: six typed fields of two
                ' lines each, then operator, search pattern, status, result type, result name and
                ' the four array index lines.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "FileManager" Then
                    ' Prefix and suffix fields have Variable and Constant branches only, while
                    ' source and destination also accept Device.
                    strLogicCell_FileManager_SourcePrefix_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_FileManager_SourcePrefix_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_FileManager_SourcePrefix(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_FileManager_SourcePrefix_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_FileManager_SourcePrefix(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_FileManager_Source_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_FileManager_Source_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_FileManager_Source(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_FileManager_Source_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_FileManager_Source(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_FileManager_Source_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_FileManager_Source(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    strLogicCell_FileManager_SourceSuffix_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_FileManager_SourceSuffix_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_FileManager_SourceSuffix(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_FileManager_SourceSuffix_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_FileManager_SourceSuffix(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_FileManager_DestPrefix_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_FileManager_DestPrefix_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_FileManager_DestPrefix(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_FileManager_DestPrefix_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_FileManager_DestPrefix(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_FileManager_Dest_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_FileManager_Dest_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_FileManager_Dest(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_FileManager_Dest_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_FileManager_Dest(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_FileManager_Dest_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_FileManager_Dest(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    strLogicCell_FileManager_DestSuffix_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_FileManager_DestSuffix_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_FileManager_DestSuffix(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_FileManager_DestSuffix_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_FileManager_DestSuffix(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' Operator and directory search pattern are raw text, with no type line.
                    strLogicCell_FileManager_Operator(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_FileManager_DirSearchPattern(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strLogicCell_FileManager_StatusVariable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    ' The result variable type is stored, but the next line is resolved as a
                    ' variable name whatever that type is.
                    strLogicCell_FileManager_ResultVariable_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strLogicCell_FileManager_ResultVariable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    If strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_FileManager_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, j) = strTempLine
                    If strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_FileManager_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    strLogicCell_FileManager_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    If strLogicCell_FileManager_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_FileManager_ResultVariable_ArrayLength(intCurrentNumberOfLogics, j) = strTempLine
                    If strLogicCell_FileManager_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_FileManager_ResultVariable_ArrayLength(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                End If

                If strLogicCellType(intCurrentNumberOfLogics, j) = "DBBrowser" Then
                    ' DBBrowser cells are numbered by one counter across all charts, and their
                    ' child rows are keyed by that number rather than by chart and cell. For the
                    ' second DBBrowser overall, at chart 3 cell 7, the ChildIndex at (3,7) is "2"
                    ' and entry 2 links back to chart "3" and cell "7".
                    CurrentNumberOfDBBrowsers = CurrentNumberOfDBBrowsers + 1
                    strLogicCell_DBBrowser_ChildIndex(intCurrentNumberOfLogics, j) = CStr(CurrentNumberOfDBBrowsers)
                    strLogicCell_DBBrowser_AssociatedLogicChart(CurrentNumberOfDBBrowsers) = CStr(intCurrentNumberOfLogics)
                    strLogicCell_DBBrowser_AssociatedLogicCell(CurrentNumberOfDBBrowsers) = CStr(j)
                    ' A DBBrowser cell takes 12 lines plus six per child row. The 12 are
                    ' connection, database, table, command, arrays-used flag, four array type and
                    ' value lines, result flag, result line and child count. Two children make 24
                    ' lines.
                    strLogicCell_DBBrowser_DatabaseConnection(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_DBBrowser_Database(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' Every configured DB browser database is matched by name. If two share a
                    ' name, the later check wins. The databases file is read
                    ' earlier, so these names are already loaded.
                    If strLogicCell_DBBrowser_DatabaseConnection(intCurrentNumberOfLogics, j) = strDBBrowseDatabase_Name(1) Then intLogicCell_DBBrowser_DatabaseIndex(intCurrentNumberOfLogics, j) = 1
                    If strLogicCell_DBBrowser_DatabaseConnection(intCurrentNumberOfLogics, j) = strDBBrowseDatabase_Name(2) Then intLogicCell_DBBrowser_DatabaseIndex(intCurrentNumberOfLogics, j) = 2
                    If strLogicCell_DBBrowser_DatabaseConnection(intCurrentNumberOfLogics, j) = strDBBrowseDatabase_Name(3) Then intLogicCell_DBBrowser_DatabaseIndex(intCurrentNumberOfLogics, j) = 3
                    ' This loop runs only when more than three databases are configured; databases
                    ' 1 to 3 are covered by the three checks above it.
                    For k = 4 To intCurrentNumberOfDBBrowserDatabases
                        If strLogicCell_DBBrowser_DatabaseConnection(intCurrentNumberOfLogics, j) = strDBBrowseDatabase_Name(k) Then intLogicCell_DBBrowser_DatabaseIndex(intCurrentNumberOfLogics, j) = k
                    Next
                    ' Table, command and the array settings are stored as raw text. Unlike most
                    ' cells, the array start and length values are not resolved as variables here.
                    strLogicCell_DBBrowser_Table(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_DBBrowser_Command(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_DBBrowser_ArraysAreUsed(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_DBBrowser_ArrayStart_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_DBBrowser_ArrayStart_Value(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_DBBrowser_ArrayLength_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_DBBrowser_ArrayLength_Value(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_DBBrowser_UseResultVariable(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    ' Only the exact text "True" turns on the result variable. The line after the
                    ' flag is consumed either way, and without the flag the field is "".
                    If strLogicCell_DBBrowser_UseResultVariable(intCurrentNumberOfLogics, j) = "True" Then
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_DBBrowser_ResultVariable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    Else
                        strLogicCell_DBBrowser_ResultVariable(intCurrentNumberOfLogics, j) = ""
                    End If
                    ' The child count is kept as text and converted by CInt in the loop bound.
                    strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' The child count must be numeric or CInt throws. Each child takes six lines:
                    ' variable, column, column type, column length, operator and condition. A
                    ' blank variable line is stored as "", meaning no variable.
                    For k = 1 To CInt(strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, j))
                        strTempLine = fileReader.ReadLine()
                        If strTempLine <> "" Then
                            intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                            strLogicCell_DBBrowserChild_Variable(CurrentNumberOfDBBrowsers, k) = Str(intTempVarIndex)
                        Else
                            strLogicCell_DBBrowserChild_Variable(CurrentNumberOfDBBrowsers, k) = ""
                        End If
                        ' Child rows are stored under the overall DBBrowser number and row k. The
                        ' second row of the third DBBrowser is at (3, 2).
                        strLogicCell_DBBrowserChild_Column(CurrentNumberOfDBBrowsers, k) = fileReader.ReadLine()
                        strLogicCell_DBBrowserChild_ColumnType(CurrentNumberOfDBBrowsers, k) = fileReader.ReadLine()
                        strLogicCell_DBBrowserChild_ColumnLength(CurrentNumberOfDBBrowsers, k) = fileReader.ReadLine()
                        strLogicCell_DBBrowserChild_Operator(CurrentNumberOfDBBrowsers, k) = fileReader.ReadLine()
                        strLogicCell_DBBrowserChild_Condition(CurrentNumberOfDBBrowsers, k) = fileReader.ReadLine()
                    Next
                End If

                ' A stored procedure cell takes five lines plus five per input and three per
                ' result. Two inputs and one result make 5 + 10 + 3 = 18 lines.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "StoredProcedure" Then
                    intCurrentNumberOfStoredProcedures = intCurrentNumberOfStoredProcedures + 1
                    ' Stored procedure cells use a counter across all charts, like DBBrowser
                    ' cells. Their input and result rows are keyed by that overall number, and the
                    ' entry records its chart and cell as text made with CStr.
                    strLogicCell_StoredProcedure_ChildIndex(intCurrentNumberOfLogics, j) = CStr(intCurrentNumberOfStoredProcedures)
                    strLogicCell_StoredProcedure_AssociatedLogicChart(intCurrentNumberOfStoredProcedures) = CStr(intCurrentNumberOfLogics)
                    strLogicCell_StoredProcedure_AssociatedLogicCell(intCurrentNumberOfStoredProcedures) = CStr(j)
                    strLogicCell_StoredProcedure_DatabaseConnection(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' Database matching works as for DBBrowser cells: the last name match wins,
                    ' and the loop covers databases 4 onward.
                    If strLogicCell_StoredProcedure_DatabaseConnection(intCurrentNumberOfLogics, j) = strDBBrowseDatabase_Name(1) Then intLogicCell_StoredProcedure_DatabaseIndex(intCurrentNumberOfLogics, j) = 1
                    If strLogicCell_StoredProcedure_DatabaseConnection(intCurrentNumberOfLogics, j) = strDBBrowseDatabase_Name(2) Then intLogicCell_StoredProcedure_DatabaseIndex(intCurrentNumberOfLogics, j) = 2
                    If strLogicCell_StoredProcedure_DatabaseConnection(intCurrentNumberOfLogics, j) = strDBBrowseDatabase_Name(3) Then intLogicCell_StoredProcedure_DatabaseIndex(intCurrentNumberOfLogics, j) = 3
                    For k = 4 To intCurrentNumberOfDBBrowserDatabases
                        If strLogicCell_StoredProcedure_DatabaseConnection(intCurrentNumberOfLogics, j) = strDBBrowseDatabase_Name(k) Then intLogicCell_StoredProcedure_DatabaseIndex(intCurrentNumberOfLogics, j) = k
                    Next
                    strLogicCell_StoredProcedure_Name(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' Input and result counts are kept as text. They must be numeric, since CInt
                    ' converts them in the loop bounds below.
                    strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_StoredProcedure_Status(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' Each stored-procedure input takes five raw lines and each result three. No
                    ' variable names are resolved here, so the result variable is kept as the name
                    ' from the file.
                    For k = 1 To CInt(strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, j))
                        strLogicCell_StoredProcedureChild_Input_Name(intCurrentNumberOfStoredProcedures, k) = fileReader.ReadLine()
                        strLogicCell_StoredProcedureChild_Input_DataSourceType(intCurrentNumberOfStoredProcedures, k) = fileReader.ReadLine()
                        strLogicCell_StoredProcedureChild_Input_DataSource(intCurrentNumberOfStoredProcedures, k) = fileReader.ReadLine()
                        strLogicCell_StoredProcedureChild_Input_DataType(intCurrentNumberOfStoredProcedures, k) = fileReader.ReadLine()
                        strLogicCell_StoredProcedureChild_Input_DataLength(intCurrentNumberOfStoredProcedures, k) = fileReader.ReadLine()
                    Next
                    For k = 1 To CInt(strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, j))
                        strLogicCell_StoredProcedureChild_Result_Name(intCurrentNumberOfStoredProcedures, k) = fileReader.ReadLine()
                        strLogicCell_StoredProcedureChild_Result_DataType(intCurrentNumberOfStoredProcedures, k) = fileReader.ReadLine()
                        strLogicCell_StoredProcedureChild_Result_Variable(intCurrentNumberOfStoredProcedures, k) = fileReader.ReadLine()
                    Next
                End If

                If strLogicCellType(intCurrentNumberOfLogics, j) = "PrintBarcode" Then
                    intCurrentNumberOfPrintBarcodes = intCurrentNumberOfPrintBarcodes + 1
                    strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, j) = CStr(intCurrentNumberOfPrintBarcodes)
                    strLogicCell_PrintBarcode_AssociatedLogicChart(intCurrentNumberOfPrintBarcodes) = CStr(intCurrentNumberOfLogics)
                    strLogicCell_PrintBarcode_AssociatedLogicCell(intCurrentNumberOfPrintBarcodes) = CStr(j)
                    ' The printer is kept as its name. It is not matched to the barcode printer
                    ' table here.
                    strLogicCell_PrintBarcode_PrinterName(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' The field count text must be numeric. One Text field and one Box field take
                    ' 2 + (6 + 4) + (6 + 5) = 23 lines.
                    strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' Each barcode field takes six common lines (name, field type, X, Y, source
                    ' type, source). Extra lines then depend on the field type: Text 4, Data
                    ' Matrix 8, Code 39 5, Box 5. Any other field type has none.
                    For k = 1 To CInt(strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, j))
                        strLogicCell_PrintBarcodeChild_FieldName(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                        strLogicCell_PrintBarcodeChild_FieldType(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                        strLogicCell_PrintBarcodeChild_PositionX(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                        strLogicCell_PrintBarcodeChild_PositionY(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                        strLogicCell_PrintBarcodeChild_SourceType(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                        ' The source line is always consumed. It is resolved for Variable, blanked
                        ' for Device and kept as text for Constant; any other source type leaves
                        ' the field untouched.
                        strTempLine = fileReader.ReadLine()
                        If strLogicCell_PrintBarcodeChild_SourceType(intCurrentNumberOfPrintBarcodes, k) = "Variable" Then
                            intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                            strLogicCell_PrintBarcodeChild_Source(intCurrentNumberOfPrintBarcodes, k) = Str(intTempVarIndex)
                        End If
                        If strLogicCell_PrintBarcodeChild_SourceType(intCurrentNumberOfPrintBarcodes, k) = "Device" Then strLogicCell_PrintBarcodeChild_Source(intCurrentNumberOfPrintBarcodes, k) = ""
                        If strLogicCell_PrintBarcodeChild_SourceType(intCurrentNumberOfPrintBarcodes, k) = "Constant" Then strLogicCell_PrintBarcodeChild_Source(intCurrentNumberOfPrintBarcodes, k) = strTempLine
                        ' Field type names are matched exactly, including the space in "Data
                        ' Matrix" and "Code 39".
                        If strLogicCell_PrintBarcodeChild_FieldType(intCurrentNumberOfPrintBarcodes, k) = "Text" Then
                            strLogicCell_PrintBarcodeChild_Text_FontName(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                            strLogicCell_PrintBarcodeChild_Text_Orientation(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                            strLogicCell_PrintBarcodeChild_Text_Height(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                            strLogicCell_PrintBarcodeChild_Text_Width(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                        End If
                        ' A Data Matrix field takes 6 + 8 = 14 lines, all eight extra settings
                        ' kept as raw text.
                        If strLogicCell_PrintBarcodeChild_FieldType(intCurrentNumberOfPrintBarcodes, k) = "Data Matrix" Then
                            strLogicCell_PrintBarcodeChild_DMX_Orientation(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                            strLogicCell_PrintBarcodeChild_DMX_CellHeight(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                            strLogicCell_PrintBarcodeChild_DMX_ECC(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                            strLogicCell_PrintBarcodeChild_DMX_Columns(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                            strLogicCell_PrintBarcodeChild_DMX_Rows(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                            strLogicCell_PrintBarcodeChild_DMX_CharSet(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                            strLogicCell_PrintBarcodeChild_DMX_NonPrintableFlag(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                            strLogicCell_PrintBarcodeChild_DMX_AspectRatio(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                        End If
                        If strLogicCell_PrintBarcodeChild_FieldType(intCurrentNumberOfPrintBarcodes, k) = "Code 39" Then
                            strLogicCell_PrintBarcodeChild_C39_Orientation(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                            strLogicCell_PrintBarcodeChild_C39_CheckDigit(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                            strLogicCell_PrintBarcodeChild_C39_Height(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                            strLogicCell_PrintBarcodeChild_C39_PrintText(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                            strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                        End If
                        If strLogicCell_PrintBarcodeChild_FieldType(intCurrentNumberOfPrintBarcodes, k) = "Box" Then
                            strLogicCell_PrintBarcodeChild_Box_Width(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                            strLogicCell_PrintBarcodeChild_Box_Height(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                            strLogicCell_PrintBarcodeChild_Box_LineThickness(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                            strLogicCell_PrintBarcodeChild_Box_LineColor(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                            strLogicCell_PrintBarcodeChild_Box_CornerRoundness(intCurrentNumberOfPrintBarcodes, k) = fileReader.ReadLine()
                        End If
                    Next
                End If

                ' Network print cells take three raw lines. The source data is not resolved, even
                ' when its type names a variable.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "NetworkPrint" Then
                    strLogicCell_Network_PrinterName(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_Network_Printer_SourceType(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_Network_Printer_SourceData(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                End If

                ' With handled types, a substring cell takes seven lines: source 2, start 2,
                ' length 2 and destination 1.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "SubString" Then
                    strLogicCell_Substring_Source_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Substring_Source_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Substring_Source(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_Substring_Source_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_Substring_Source(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Substring_Source_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_Substring_Source(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    strLogicCell_Substring_Startchar_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Substring_Startchar_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Substring_Startchar(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_Substring_Startchar_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_Substring_Startchar(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Substring_Startchar_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_Substring_Startchar(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    strLogicCell_Substring_Length_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Substring_Length_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_Substring_Length(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_Substring_Length_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_Substring_Length(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_Substring_Length_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_Substring_Length(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    ' The destination is always a variable name, with no type line before it.
                    strLogicCell_Substring_Dest(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' This field uses CStr rather than Str, so index 12 is stored as "12" with no
                    ' leading space. Readers of this field see a different text form from the
                    ' other resolved indexes.
                    strLogicCell_Substring_Dest(intCurrentNumberOfLogics, j) = CStr(modLogicFunctions.GetVariableIndex(strLogicCell_Substring_Dest(intCurrentNumberOfLogics, j)))
                End If

                ' With handled types, a list cell takes eight lines: source 2, default value 2,
                ' operation, array variable, length and output variable.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "List" Then
                    strLogicCell_List_Source_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_List_Source_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        If strTempLine = "Combo" Then modGeneralFunctions.LogRecord("Error", "ReadInConfig", "Combo")
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_List_Source(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_List_Source_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_List_Source(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_List_Source_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_List_Source(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    strLogicCell_List_DefaultValue_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_List_DefaultValue_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        If strTempLine = "Combo" Then modGeneralFunctions.LogRecord("Error", "ReadInConfig", "Combo")
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_List_DefaultValue(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_List_DefaultValue_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_List_DefaultValue(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_List_DefaultValue_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_List_DefaultValue(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    ' Operation and length are raw text. The array and output variable lines on
                    ' either side of the length are always resolved.
                    strLogicCell_List_Operation(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strLogicCell_List_ArrayVariable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    strLogicCell_List_Length(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strLogicCell_List_OutputVariable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                End If

                ' With handled types, a write-to-device cell takes eight lines. The prefix has
                ' Variable and Constant branches only, while source and suffix also accept Device.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionWriteToDevice" Then
                    strLogicCell_WriteToDevice_Prefix_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToDevice_Prefix_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_WriteToDevice_Prefix(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_WriteToDevice_Prefix_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_WriteToDevice_Prefix(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_WriteToDevice_Source_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToDevice_Source_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_WriteToDevice_Source(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_WriteToDevice_Source_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_WriteToDevice_Source(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToDevice_Source_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_WriteToDevice_Source(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    strLogicCell_WriteToDevice_Suffix_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToDevice_Suffix_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_WriteToDevice_Suffix(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_WriteToDevice_Suffix_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_WriteToDevice_Suffix(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToDevice_Suffix_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_WriteToDevice_Suffix(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    ' The CRLF flag and the device name are stored as raw text.
                    strLogicCell_WriteToDevice_Addcrlf(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' The device is kept as its name and is not matched against the device table
                    ' read earlier.
                    strLogicCell_WriteToDevice_Device(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                End If

                ' With handled types, a write-to-file cell takes ten lines: value 2, append flag,
                ' path 2, filename 2, extension 2 and the CRLF flag.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionWriteToFile" Then
                    strLogicCell_WriteToFile_Value_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToFile_Value_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_WriteToFile_Value(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_WriteToFile_Value_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_WriteToFile_Value(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToFile_Value_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_WriteToFile_Value(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    ' The append flag is raw text with no type line.
                    strLogicCell_WriteToFile_Append(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_WriteToFile_FileSpec_Path_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToFile_FileSpec_Path_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_WriteToFile_FileSpec_Path(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_WriteToFile_FileSpec_Path_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_WriteToFile_FileSpec_Path(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToFile_FileSpec_Path_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_WriteToFile_FileSpec_Path(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    strLogicCell_WriteToFile_FileSpec_Filename_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToFile_FileSpec_Filename_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_WriteToFile_FileSpec_Filename(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_WriteToFile_FileSpec_Filename_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_WriteToFile_FileSpec_Filename(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToFile_FileSpec_Filename_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_WriteToFile_FileSpec_Filename(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    strLogicCell_WriteToFile_FileSpec_Fileextension_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToFile_FileSpec_Fileextension_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_WriteToFile_FileSpec_Fileextension(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_WriteToFile_FileSpec_Fileextension_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_WriteToFile_FileSpec_Fileextension(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToFile_FileSpec_Fileextension_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_WriteToFile_FileSpec_Fileextension(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    strLogicCell_WriteToFile_Addcrlf(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                End If

                ' With handled types, a read-from-file cell takes 12 lines. Its result uses the
                ' always-read pattern: the type line and the name line are both consumed, and the
                ' name is resolved only for Variable or Array.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionReadFromFile" Then
                    strLogicCell_ReadFromFile_ResultVariable_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    If strLogicCell_ReadFromFile_ResultVariable_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_ReadFromFile_ResultVariable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_ReadFromFile_ResultVariable_Type(intCurrentNumberOfLogics, j) = "Array" Then
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_ReadFromFile_ResultVariable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    If strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, j) = strTempLine
                    If strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strTempLine = fileReader.ReadLine()
                    If strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_ReadFromFile_ResultVariable_ArrayLength(intCurrentNumberOfLogics, j) = strTempLine
                    If strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_ReadFromFile_ResultVariable_ArrayLength(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    strLogicCell_ReadFromFile_FileSpec_Path_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_ReadFromFile_FileSpec_Path_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_ReadFromFile_FileSpec_Path(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_ReadFromFile_FileSpec_Path_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_ReadFromFile_FileSpec_Path(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_ReadFromFile_FileSpec_Path_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_ReadFromFile_FileSpec_Path(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    strLogicCell_ReadFromFile_FileSpec_Filename_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_ReadFromFile_FileSpec_Filename_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_ReadFromFile_FileSpec_Filename(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_ReadFromFile_FileSpec_Filename_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_ReadFromFile_FileSpec_Filename(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_ReadFromFile_FileSpec_Filename_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_ReadFromFile_FileSpec_Filename(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    strLogicCell_ReadFromFile_FileSpec_Fileextension_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_ReadFromFile_FileSpec_Fileextension_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_ReadFromFile_FileSpec_Fileextension(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_ReadFromFile_FileSpec_Fileextension_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_ReadFromFile_FileSpec_Fileextension(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_ReadFromFile_FileSpec_Fileextension_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_ReadFromFile_FileSpec_Fileextension(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                End If

                ' With handled types, a write-to-OPC cell takes nine lines: prefix 2, source 2,
                ' suffix 2, server name, server description and item address.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionWriteToOPC" Then
                    strLogicCell_WriteToOPC_Prefix_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToOPC_Prefix_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_WriteToOPC_Prefix(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_WriteToOPC_Prefix_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_WriteToOPC_Prefix(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_WriteToOPC_Source_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToOPC_Source_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_WriteToOPC_Source(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_WriteToOPC_Source_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_WriteToOPC_Source(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToOPC_Source_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_WriteToOPC_Source(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    strLogicCell_WriteToOPC_Suffix_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToOPC_Suffix_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_WriteToOPC_Suffix(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_WriteToOPC_Suffix_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_WriteToOPC_Suffix(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToOPC_Suffix_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_WriteToOPC_Suffix(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    ' Server name, description and item address are raw text. They feed the write
                    ' group built below.
                    strLogicCell_WriteToOPC_ServerName(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_WriteToOPC_ServerDesc(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_WriteToOPC_ItemAddress(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' Each ActionWriteToOPC cell appends its own one-item group after the groups
                    ' from the OPC groups file. intOPC_NumberOf_OPCGroups keeps growing while
                    ' charts are parsed, so the OPC group and server tables are complete only
                    ' after the whole logic file is read.
                    intOPC_NumberOf_OPCGroups = intOPC_NumberOf_OPCGroups + 1
                    ' Str puts a leading space before a non-negative number, so the fourth group
                    ' gets the name "OPCWrite_ 4" with a space after the underscore. With three
                    ' groups in the OPC groups file, the first ActionWriteToOPC cell therefore
                    ' creates group 4, named "OPCWrite_ 4".
                    strOPC_Group_Name(intOPC_NumberOf_OPCGroups) = "OPCWrite_" & Str(intOPC_NumberOf_OPCGroups)
                    strOPC_Group_Items_VariableName(intOPC_NumberOf_OPCGroups, 1) = "Unused"
                    ' The write group's single item is bound to no variable, so its index is -1
                    ' and its name "Unused". Only the item address from the cell is used.
                    intOPC_Group_Items_VariableIndex(intOPC_NumberOf_OPCGroups, 1) = -1
                    strOPC_Group_Items_Address(intOPC_NumberOf_OPCGroups, 1) = strLogicCell_WriteToOPC_ItemAddress(intCurrentNumberOfLogics, j)
                    intOPC_Group_Items_Counts(intOPC_NumberOf_OPCGroups) = 1
                    ' The write group gets no description from the file, so it is set to an empty
                    ' string.
                    strOPC_Group_Description(intOPC_NumberOf_OPCGroups) = ""
                    strOPC_Group_Server(intOPC_NumberOf_OPCGroups) = strLogicCell_WriteToOPC_ServerName(intCurrentNumberOfLogics, j)
                    strOPC_Group_ReadOrWrite(intOPC_NumberOf_OPCGroups) = "Write"
                    intDataFound = 0
                    ' Servers are shared by exact name with the groups from the OPC groups file. A
                    ' new server name is appended with this cell's description, and a known one is
                    ' reused.
                    For k = 1 To intOPC_NumberOf_OPCServers
                        If strLogicCell_WriteToOPC_ServerName(intCurrentNumberOfLogics, j) = strOPC_Server_Name(k) Then
                            intDataFound = 1
                            intOPC_Group_Server_Index(intOPC_NumberOf_OPCGroups) = k
                            Exit For
                        End If
                    Next
                    If intDataFound = 0 Then
                        intOPC_NumberOf_OPCServers = intOPC_NumberOf_OPCServers + 1
                        strOPC_Server_Name(intOPC_NumberOf_OPCServers) = strLogicCell_WriteToOPC_ServerName(intCurrentNumberOfLogics, j)
                        strOPC_Server_Description(intOPC_NumberOf_OPCServers) = strLogicCell_WriteToOPC_ServerDesc(intCurrentNumberOfLogics, j)
                        intOPC_Group_Server_Index(intOPC_NumberOf_OPCGroups) = intOPC_NumberOf_OPCServers
                    End If
                    ' Write groups always get a refresh rate of "2000", since the cell supplies
                    ' none.
                    strOPC_Group_Refreshrate(intOPC_NumberOf_OPCGroups) = "2000"
                End If

                ' With handled types, a write-to-PLC cell takes five lines: data 2, device name,
                ' item address and a variable index line. Data has Variable and Constant branches
                ' only.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionWriteToPLC" Then
                    strLogicCell_WriteToPLC_Data_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToPLC_Data_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_WriteToPLC_Data(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_WriteToPLC_Data_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_WriteToPLC_Data(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_WriteToPLC_DeviceName(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_WriteToPLC_ItemAddress(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    ' The PLC device name, item address and variable index are stored as read,
                    ' with no lookup.
                    strLogicCell_WriteToPLC_VarIndex(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                End If

                ' With handled types, a write-to-IO cell takes five lines: source 2, then rack,
                ' slot and output.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionWriteToIO" Then
                    strLogicCell_WriteToIOP_Source_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToIOP_Source_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_WriteToIOP_Source(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_WriteToIOP_Source_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_WriteToIOP_Source(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_WriteToIOP_Source_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_WriteToIOP_Source(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    ' Rack, slot and output are stored as text and are not checked against the IO
                    ' rack table here.
                    strLogicCell_WriteToIOP_Rack(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_WriteToIOP_Slot(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_WriteToIOP_Output(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                End If

                ' With handled types, a trigger-executable cell takes ten lines: path 2, name 2,
                ' extension, window style, argument 2, result flag and result line.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionTriggerExe" Then
                    strLogicCell_TriggerExe_Path_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_TriggerExe_Path_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_TriggerExe_Path(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_TriggerExe_Path_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_TriggerExe_Path(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_TriggerExe_Path_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_TriggerExe_Path(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    strLogicCell_TriggerExe_Name_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_TriggerExe_Name_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_TriggerExe_Name(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_TriggerExe_Name_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_TriggerExe_Name(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_TriggerExe_Name_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_TriggerExe_Name(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    ' Extension and window style are stored as text with no type line.
                    strLogicCell_TriggerExe_Extension(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_TriggerExe_WindowStyle(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_TriggerExe_Argument_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_TriggerExe_Argument_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_TriggerExe_Argument(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_TriggerExe_Argument_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_TriggerExe_Argument(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_TriggerExe_Argument_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_TriggerExe_Argument(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                    ' The argument type "None" still has a line, which is read into the argument
                    ' field as is.
                    If strLogicCell_TriggerExe_Argument_Type(intCurrentNumberOfLogics, j) = "None" Then strLogicCell_TriggerExe_Argument(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_TriggerExe_UseResultVariable(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_TriggerExe_UseResultVariable(intCurrentNumberOfLogics, j) = "True" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_TriggerExe_ResultVariable(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    ' When the result variable is not used, its line is still consumed so the
                    ' record stays aligned, and the field is set to "".
                    If strLogicCell_TriggerExe_UseResultVariable(intCurrentNumberOfLogics, j) <> "True" Then
                        strTempLine = fileReader.ReadLine()
                        strLogicCell_TriggerExe_ResultVariable(intCurrentNumberOfLogics, j) = ""
                    End If
                End If

                ' With handled types, a screen control cell takes three lines: action, source type
                ' and source value.
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ScreenControl" Then
                    strLogicCell_ScreenContol_Action(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    strLogicCell_ScreenContol_Source_Type(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_ScreenContol_Source_Type(intCurrentNumberOfLogics, j) = "Variable" Then
                        strTempLine = fileReader.ReadLine()
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                        strLogicCell_ScreenContol_Source(intCurrentNumberOfLogics, j) = Str(intTempVarIndex)
                    End If
                    If strLogicCell_ScreenContol_Source_Type(intCurrentNumberOfLogics, j) = "Constant" Then strLogicCell_ScreenContol_Source(intCurrentNumberOfLogics, j) = fileReader.ReadLine()
                    If strLogicCell_ScreenContol_Source_Type(intCurrentNumberOfLogics, j) = "Device" Then
                        strLogicCell_ScreenContol_Source(intCurrentNumberOfLogics, j) = ""
                        strTempLine = fileReader.ReadLine()
                    End If
                End If
            Next
            ' This read lands on the next chart's name only if all 30 cells consumed exactly their
            ' own lines. Nothing here marks the end of a chart.
            strTempLine = fileReader.ReadLine()
        Loop
        bolReadingInConfig_Logics = False
        fileReader.Close()

        ' The GUI file is read last, so button logic names and every variable name resolve against
        ' tables that are already loaded.
        fileReader = New System.IO.StreamReader("c:\plantwatchconfig\pwGUI.txt")
        ' This flag stays set for the whole GUI file, including the second pass that resolves
        ' screen changes.
        bolReadingInConfig_GUIs = True
        ' The GUI file opens with the startup screen name, one discarded line, and then the screen
        ' count.
        strGUI_StartupScreen = fileReader.ReadLine()
        strTempLine = fileReader.ReadLine()
        strTempLine = fileReader.ReadLine()
        ' The screen count must be numeric. Screens are numbered from 1 in file order, and that
        ' number is what a resolved screen change refers to.
        intCurrentNumberOfGUIs = CInt(strTempLine)
        For j = 1 To intCurrentNumberOfGUIs
            ' Each screen opens with three raw lines: name, description and background colour.
            strTempLine = fileReader.ReadLine()
            strGUI_Name(j) = strTempLine
            ' Like the other debug fields, this keeps the screen being parsed, so the last value
            ' shows where reading stopped.
            debugCurrentGUI_Name = strGUI_Name(j)
            strTempLine = fileReader.ReadLine()
            strGUI_Description(j) = strTempLine
            strTempLine = fileReader.ReadLine()
            strGUI_BackGroundColor(j) = strTempLine

            ' Each control section of a screen opens with two lines: the first is discarded and
            ' the second is the count. Sections come in this order: buttons, labels, inputs,
            ' pictures, listboxes, dropdowns, web browsers.
            strTempLine = fileReader.ReadLine()
            strTempLine = fileReader.ReadLine()
            ' A screen with one button and no other controls takes 3 + (2 + 20) + 6 × 2 = 37
            ' lines, since each of the six other sections still needs its two header lines.
            intGUI_NumberOf_Used_Buttons(j) = CInt(strTempLine)
            ' Each button takes exactly 20 lines, whatever its type. The lines for the other
            ' button types are still present and consumed.
            For i = 1 To intGUI_NumberOf_Used_Buttons(j)
                strGUI_Button_Name(j, i) = fileReader.ReadLine()
                strGUI_Button_Description(j, i) = fileReader.ReadLine()
                ' Positions and sizes are stored as text, with no numeric check.
                strGUI_Button_Xposition(j, i) = fileReader.ReadLine()
                strGUI_Button_Yposition(j, i) = fileReader.ReadLine()
                strGUI_Button_Width(j, i) = fileReader.ReadLine()
                strGUI_Button_Height(j, i) = fileReader.ReadLine()
                strGUI_Button_FGColor(j, i) = fileReader.ReadLine()
                ' Comparing a string to Nothing with = in Visual Basic is also true for an empty
                ' string. So both a blank line and a missing line fall back to Black here, and to
                ' White for the background color.
                If strGUI_Button_FGColor(j, i) = Nothing Then strGUI_Button_FGColor(j, i) = "Black"
                strGUI_Button_BGColor(j, i) = fileReader.ReadLine()
                If strGUI_Button_BGColor(j, i) = Nothing Then strGUI_Button_BGColor(j, i) = "White"
                strGUI_Button_Font(j, i) = fileReader.ReadLine()
                ' The button type decides which of the following lines are interpreted. It is
                ' compared exactly with ExecuteLogic, SetToValue and ScreenChange.
                strGUI_Button_Type(j, i) = fileReader.ReadLine()
                debugCurrentGUI_AnimationName = strGUI_Button_Name(j, i)
                debugCurrentGUI_AnimationType = "Button-" & strGUI_Button_Type(j, i)
                ' This holds the raw screen name for now. The second pass, after all screens are
                ' read, converts it for ScreenChange buttons only.
                strGUI_Button_ScreenChange_ScreenIndex(j, i) = fileReader.ReadLine()
                ' The logic name line is read for every button, whatever its type.
                strTempLine = fileReader.ReadLine()
                ' The logic index is resolved in this first pass because all charts were loaded
                ' before the GUI file. The line is consumed for every button type.
                If strGUI_Button_Type(j, i) = "ExecuteLogic" Then strGUI_Button_ExecuteLogic_LogicIndex(j, i) = CStr(modLogicFunctions.GetLogicIndex(strTempLine, j, i))
                ' Device value source type, data type and value are read for every button; only
                ' ExecuteLogic buttons use them below.
                strGUI_Button_ExecuteLogic_DeviceValue_SourceType(j, i) = fileReader.ReadLine()
                strGUI_Button_ExecuteLogic_DeviceValue_DataType(j, i) = fileReader.ReadLine()
                strGUI_Button_ExecuteLogic_DeviceValue(j, i) = fileReader.ReadLine()
                ' The SetToValue variable and value are also read for every button. The value
                ' always stays as text.
                strGUI_Button_SetToValue_Variable(j, i) = fileReader.ReadLine()
                strGUI_Button_SetToValue_Value(j, i) = fileReader.ReadLine()
                If strGUI_Button_Type(j, i) = "ExecuteLogic" Then
                    ' The device value is turned into a variable index only for ExecuteLogic
                    ' buttons whose source type is Variable; otherwise it stays as read.
                    If strGUI_Button_ExecuteLogic_DeviceValue_SourceType(j, i) = "Variable" Then
                        intTempVarIndex = modLogicFunctions.GetVariableIndex(strGUI_Button_ExecuteLogic_DeviceValue(j, i))
                        strGUI_Button_ExecuteLogic_DeviceValue(j, i) = Str(intTempVarIndex)
                    End If
                End If
                ' Only SetToValue buttons resolve their variable name; for other types the line
                ' stays as raw text.
                If strGUI_Button_Type(j, i) = "SetToValue" Then
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strGUI_Button_SetToValue_Variable(j, i))
                    strGUI_Button_SetToValue_Variable(j, i) = Str(intTempVarIndex)
                End If
                ' The security level is kept as raw text.
                strGUI_Button_SecurityLevel(j, i) = fileReader.ReadLine()
                strTempLine = fileReader.ReadLine()
                ' A blank hide-variable line means no hide variable and is stored as "". The same
                ' rule applies to the label colour variables and to the input, listbox and
                ' dropdown lines below.
                If strTempLine <> "" Then
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strGUI_Button_HideVariable(j, i) = Str(intTempVarIndex)
                Else
                    strGUI_Button_HideVariable(j, i) = ""
                End If
                strTempLine = fileReader.ReadLine()
                If strTempLine <> "" Then
                    ' The background image path is trimmed; a blank line means no image.
                    strGUI_Button_BackgroundImage(j, i) = Trim(strTempLine)
                Else
                    strGUI_Button_BackgroundImage(j, i) = ""
                End If
            Next
            ' Unused button slots, from the used count up to the capacity intGUI_NumberOf_Buttons,
            ' are given default colors. With 3 buttons used, slots 4 through the capacity become
            ' Black on White. The same pattern follows for labels, inputs, listboxes and
            ' dropdowns.
            For i = intGUI_NumberOf_Used_Buttons(j) + 1 To intGUI_NumberOf_Buttons
                strGUI_Button_FGColor(j, i) = "Black"
                strGUI_Button_BGColor(j, i) = "White"
            Next

            strTempLine = fileReader.ReadLine()
            strTempLine = fileReader.ReadLine()
            ' The label header lines follow directly after the last button, or directly after the
            ' button count when no buttons are used.
            intGUI_NumberOf_Used_Labels(j) = CInt(strTempLine)
            ' Each label takes exactly 15 lines.
            For i = 1 To intGUI_NumberOf_Used_Labels(j)
                strGUI_Label_Name(j, i) = fileReader.ReadLine()
                strGUI_Label_Description(j, i) = fileReader.ReadLine()
                strGUI_Label_Xposition(j, i) = fileReader.ReadLine()
                strGUI_Label_Yposition(j, i) = fileReader.ReadLine()
                strGUI_Label_Width(j, i) = fileReader.ReadLine()
                strGUI_Label_Height(j, i) = fileReader.ReadLine()
                strGUI_Label_FGColor(j, i) = fileReader.ReadLine()
                If strGUI_Label_FGColor(j, i) = Nothing Then strGUI_Label_FGColor(j, i) = "Black"
                strGUI_Label_BGColor(j, i) = fileReader.ReadLine()
                If strGUI_Label_BGColor(j, i) = Nothing Then strGUI_Label_BGColor(j, i) = "White"
                strGUI_Label_Font(j, i) = fileReader.ReadLine()
                ' Here the source line comes before its type line, the reverse of the logic cells,
                ' so it is resolved only after both have been read.
                strGUI_Label_Source(j, i) = fileReader.ReadLine()
                strGUI_Label_Source_SourceType(j, i) = fileReader.ReadLine()
                debugCurrentGUI_AnimationName = strGUI_Label_Name(j, i)
                debugCurrentGUI_AnimationType = "Label"
                ' A label source is resolved only when its source type is Variable; otherwise the
                ' literal text from the file is shown.
                If strGUI_Label_Source_SourceType(j, i) = "Variable" Then
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strGUI_Label_Source(j, i))
                    strGUI_Label_Source(j, i) = Str(intTempVarIndex)
                End If
                strTempLine = fileReader.ReadLine()
                If strTempLine <> "" Then
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strGUI_Label_FGColorVariable(j, i) = Str(intTempVarIndex)
                Else
                    strGUI_Label_FGColorVariable(j, i) = ""
                End If
                strTempLine = fileReader.ReadLine()
                If strTempLine <> "" Then
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strGUI_Label_BGColorVariable(j, i) = Str(intTempVarIndex)
                Else
                    strGUI_Label_BGColorVariable(j, i) = ""
                End If
                strTempLine = fileReader.ReadLine()
                If strTempLine <> "" Then
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strGUI_Label_HideVariable(j, i) = Str(intTempVarIndex)
                Else
                    strGUI_Label_HideVariable(j, i) = ""
                End If
                strTempLine = fileReader.ReadLine()
                ' Text alignment is the last label line and is kept as raw text.
                strGUI_Label_TextAlignment(j, i) = strTempLine
            Next
            For i = intGUI_NumberOf_Used_Labels(j) + 1 To intGUI_NumberOf_Labels
                strGUI_Label_FGColor(j, i) = "Black"
                strGUI_Label_BGColor(j, i) = "White"
            Next

            strTempLine = fileReader.ReadLine()
            strTempLine = fileReader.ReadLine()
            intGUI_NumberOf_Used_Inputs(j) = CInt(strTempLine)
            ' Each input takes exactly 13 lines, and its variable line is always resolved.
            For i = 1 To intGUI_NumberOf_Used_Inputs(j)
                strGUI_Input_Name(j, i) = fileReader.ReadLine()
                debugCurrentGUI_AnimationName = strGUI_Input_Name(j, i)
                debugCurrentGUI_AnimationType = "Input"
                strGUI_Input_Description(j, i) = fileReader.ReadLine()
                strGUI_Input_Xposition(j, i) = fileReader.ReadLine()
                strGUI_Input_Yposition(j, i) = fileReader.ReadLine()
                strGUI_Input_Width(j, i) = fileReader.ReadLine()
                strGUI_Input_Height(j, i) = fileReader.ReadLine()
                strGUI_Input_FGColor(j, i) = fileReader.ReadLine()
                If strGUI_Input_FGColor(j, i) = Nothing Then strGUI_Input_FGColor(j, i) = "Black"
                strGUI_Input_BGColor(j, i) = fileReader.ReadLine()
                If strGUI_Input_BGColor(j, i) = Nothing Then strGUI_Input_BGColor(j, i) = "White"
                strGUI_Input_Font(j, i) = fileReader.ReadLine()
                strTempLine = fileReader.ReadLine()
                intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                strGUI_Input_Variable(j, i) = Str(intTempVarIndex)
                ' The security level is raw text, and the two lines after it follow the
                ' blank-means-none rule.
                strGUI_Input_SecurityLevel(j, i) = fileReader.ReadLine()
                strTempLine = fileReader.ReadLine()
                If strTempLine <> "" Then
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strGUI_Input_HideVariable(j, i) = Str(intTempVarIndex)
                Else
                    strGUI_Input_HideVariable(j, i) = ""
                End If
                ' The keypad variable line is resolved to an index when it is not blank.
                strTempLine = fileReader.ReadLine()
                If strTempLine <> "" Then
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strGUI_Input_UseKeypadVariable(j, i) = Str(intTempVarIndex)
                Else
                    strGUI_Input_UseKeypadVariable(j, i) = ""
                End If
            Next
            For i = intGUI_NumberOf_Used_Inputs(j) + 1 To intGUI_NumberOf_Inputs
                strGUI_Input_FGColor(j, i) = "Black"
                strGUI_Input_BGColor(j, i) = "White"
            Next

            strTempLine = fileReader.ReadLine()
            strTempLine = fileReader.ReadLine()
            ' Pictures get no default-colour fill after their loop, unlike buttons, labels,
            ' inputs, listboxes and dropdowns.
            intGUI_NumberOf_Used_Pictures(j) = CInt(strTempLine)
            ' Each picture takes 25 lines: eight for layout and source, eight value and file-path
            ' pairs, and the update-on-name-change flag.
            For i = 1 To intGUI_NumberOf_Used_Pictures(j)
                strGUI_Image_Name(j, i) = fileReader.ReadLine()
                debugCurrentGUI_AnimationName = strGUI_Image_Name(j, i)
                debugCurrentGUI_AnimationType = "Image"
                strGUI_Image_Description(j, i) = fileReader.ReadLine()
                strGUI_Image_Xposition(j, i) = fileReader.ReadLine()
                strGUI_Image_Yposition(j, i) = fileReader.ReadLine()
                strGUI_Image_Width(j, i) = fileReader.ReadLine()
                strGUI_Image_Height(j, i) = fileReader.ReadLine()
                ' As with labels, the source is read before its type and resolved only for
                ' Variable.
                strGUI_Image_Source(j, i) = fileReader.ReadLine()
                strGUI_Image_Source_SourceType(j, i) = fileReader.ReadLine()
                If strGUI_Image_Source_SourceType(j, i) = "Variable" Then
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strGUI_Image_Source(j, i))
                    strGUI_Image_Source(j, i) = Str(intTempVarIndex)
                End If
                ' The eight value and file-path pairs are stored as raw text. The values are not
                ' resolved and the paths are not trimmed.
                strGUI_Image_Source_Value1(j, i) = fileReader.ReadLine()
                strGUI_Image_Source_Filepath1(j, i) = fileReader.ReadLine()
                strGUI_Image_Source_Value2(j, i) = fileReader.ReadLine()
                strGUI_Image_Source_Filepath2(j, i) = fileReader.ReadLine()
                strGUI_Image_Source_Value3(j, i) = fileReader.ReadLine()
                strGUI_Image_Source_Filepath3(j, i) = fileReader.ReadLine()
                strGUI_Image_Source_Value4(j, i) = fileReader.ReadLine()
                strGUI_Image_Source_Filepath4(j, i) = fileReader.ReadLine()
                strGUI_Image_Source_Value5(j, i) = fileReader.ReadLine()
                strGUI_Image_Source_Filepath5(j, i) = fileReader.ReadLine()
                strGUI_Image_Source_Value6(j, i) = fileReader.ReadLine()
                strGUI_Image_Source_Filepath6(j, i) = fileReader.ReadLine()
                strGUI_Image_Source_Value7(j, i) = fileReader.ReadLine()
                strGUI_Image_Source_Filepath7(j, i) = fileReader.ReadLine()
                strGUI_Image_Source_Value8(j, i) = fileReader.ReadLine()
                strGUI_Image_Source_Filepath8(j, i) = fileReader.ReadLine()
                strGUI_Image_UpdateOnNameChangeOnly(j, i) = fileReader.ReadLine()
            Next

            strTempLine = fileReader.ReadLine()
            strTempLine = fileReader.ReadLine()
            intGUI_NumberOf_Used_Listboxes(j) = CInt(strTempLine)
            ' Each listbox takes exactly 14 lines.
            For i = 1 To intGUI_NumberOf_Used_Listboxes(j)
                strGUI_Listbox_Name(j, i) = fileReader.ReadLine()
                strGUI_Listbox_Description(j, i) = fileReader.ReadLine()
                strGUI_Listbox_Xposition(j, i) = fileReader.ReadLine()
                strGUI_Listbox_Yposition(j, i) = fileReader.ReadLine()
                strGUI_Listbox_Width(j, i) = fileReader.ReadLine()
                strGUI_Listbox_Height(j, i) = fileReader.ReadLine()
                strGUI_Listbox_FGColor(j, i) = fileReader.ReadLine()
                If strGUI_Listbox_FGColor(j, i) = Nothing Then strGUI_Listbox_FGColor(j, i) = "Black"
                strGUI_Listbox_BGColor(j, i) = fileReader.ReadLine()
                If strGUI_Listbox_BGColor(j, i) = Nothing Then strGUI_Listbox_BGColor(j, i) = "White"
                strGUI_Listbox_Font(j, i) = fileReader.ReadLine()
                strTempLine = fileReader.ReadLine()
                intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                strGUI_Listbox_Variable(j, i) = Str(intTempVarIndex)
                ' The array length is stored as text, between the variable and output lines.
                strGUI_Listbox_ArrayLength(j, i) = fileReader.ReadLine()
                strTempLine = fileReader.ReadLine()
                ' The listbox output is kept as an integer index, not as Str text like the other
                ' resolved fields.
                intGUI_Listbox_OutputVariable(j, i) = modLogicFunctions.GetVariableIndex(strTempLine)
                strGUI_Listbox_SecurityLevel(j, i) = fileReader.ReadLine()
                strTempLine = fileReader.ReadLine()
                If strTempLine <> "" Then
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strGUI_Listbox_HideVariable(j, i) = Str(intTempVarIndex)
                Else
                    strGUI_Listbox_HideVariable(j, i) = ""
                End If
            Next
            For i = intGUI_NumberOf_Used_Listboxes(j) + 1 To intGUI_NumberOf_Listboxes
                strGUI_Listbox_FGColor(j, i) = "Black"
                strGUI_Listbox_BGColor(j, i) = "White"
            Next

            strTempLine = fileReader.ReadLine()
            strTempLine = fileReader.ReadLine()
            intGUI_NumberOf_Used_Dropdowns(j) = CInt(strTempLine)
            ' Each dropdown takes exactly 15 lines.
            For i = 1 To intGUI_NumberOf_Used_Dropdowns(j)
                strGUI_Dropdown_Name(j, i) = fileReader.ReadLine()
                strGUI_Dropdown_Description(j, i) = fileReader.ReadLine()
                strGUI_Dropdown_Xposition(j, i) = fileReader.ReadLine()
                strGUI_Dropdown_Yposition(j, i) = fileReader.ReadLine()
                strGUI_Dropdown_Width(j, i) = fileReader.ReadLine()
                strGUI_Dropdown_Height(j, i) = fileReader.ReadLine()
                strGUI_Dropdown_FGColor(j, i) = fileReader.ReadLine()
                If strGUI_Dropdown_FGColor(j, i) = Nothing Then strGUI_Dropdown_FGColor(j, i) = "Black"
                strGUI_Dropdown_BGColor(j, i) = fileReader.ReadLine()
                If strGUI_Dropdown_BGColor(j, i) = Nothing Then strGUI_Dropdown_BGColor(j, i) = "White"
                strGUI_Dropdown_Font(j, i) = fileReader.ReadLine()
                strTempLine = fileReader.ReadLine()
                intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                strGUI_Dropdown_Variable(j, i) = Str(intTempVarIndex)
                ' The dropdown array length is raw text, as for listboxes.
                strGUI_Dropdown_ArrayLength(j, i) = fileReader.ReadLine()
                strTempLine = fileReader.ReadLine()
                intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                ' Str followed by CInt gives back the same integer, since CInt accepts the leading
                ' space that Str adds.
                intGUI_Dropdown_OutputVariable(j, i) = CInt(Str(intTempVarIndex))
                strGUI_Dropdown_SecurityLevel(j, i) = fileReader.ReadLine()
                strTempLine = fileReader.ReadLine()
                If strTempLine <> "" Then
                    intTempVarIndex = modLogicFunctions.GetVariableIndex(strTempLine)
                    strGUI_Dropdown_HideVariable(j, i) = Str(intTempVarIndex)
                Else
                    strGUI_Dropdown_HideVariable(j, i) = ""
                End If
                strTempLine = fileReader.ReadLine()
                If strTempLine <> "" Then
                    ' The reset variable is kept as the raw name from the file, unlike the hide
                    ' variable above it.
                    strGUI_Dropdown_ResetVariable(j, i) = strTempLine
                Else
                    strGUI_Dropdown_ResetVariable(j, i) = ""
                End If
            Next
            For i = intGUI_NumberOf_Used_Dropdowns(j) + 1 To intGUI_NumberOf_Dropdowns
                strGUI_Dropdown_FGColor(j, i) = "Black"
                strGUI_Dropdown_BGColor(j, i) = "White"
            Next

            strTempLine = fileReader.ReadLine()
            strTempLine = fileReader.ReadLine()
            ' The web browser count must be numeric. It is the last section of each screen, so the
            ' next line starts the next screen.
            intGUI_NumberOf_Used_WebBrowsers(j) = CInt(strTempLine)
            ' Each web browser control takes 11 raw lines, and nothing in them is resolved.
            For i = 1 To intGUI_NumberOf_Used_WebBrowsers(j)
                ' All 11 lines, including zoom factor and argument, are stored as read; no colour
                ' defaults are applied.
                strGUI_LoadWebPage_Name(j, i) = fileReader.ReadLine()
                strGUI_LoadWebPage_Description(j, i) = fileReader.ReadLine()
                strGUI_LoadWebPage_Xposition(j, i) = fileReader.ReadLine()
                strGUI_LoadWebPage_Yposition(j, i) = fileReader.ReadLine()
                strGUI_LoadWebPage_Width(j, i) = fileReader.ReadLine()
                strGUI_LoadWebPage_Height(j, i) = fileReader.ReadLine()
                strGUI_LoadWebPage_FGColor(j, i) = fileReader.ReadLine()
                strGUI_LoadWebPage_BGColor(j, i) = fileReader.ReadLine()
                strGUI_LoadWebPage_Font(j, i) = fileReader.ReadLine()
                strGUI_LoadWebPage_ZoomFactor(j, i) = fileReader.ReadLine()
                strGUI_LoadWebPage_Argument(j, i) = fileReader.ReadLine()
            Next
        Next

        ' Screen-change targets are resolved in this second pass, after every screen name has been
        ' loaded. This lets a button name a screen that appears later in the file. Until this pass
        ' the field holds the raw screen name read from the file.
        For j = 1 To intCurrentNumberOfGUIs
            ' Only the used buttons of each screen are revisited. Buttons of other types keep
            ' their screen-change line as raw text.
            For i = 1 To intGUI_NumberOf_Used_Buttons(j)
                If strGUI_Button_Type(j, i) = "ScreenChange" Then strGUI_Button_ScreenChange_ScreenIndex(j, i) = CStr(modLogicFunctions.GetScreenIndex(strGUI_Button_ScreenChange_ScreenIndex(j, i)))
            Next
        Next
        fileReader.Close()
        ' The flag is cleared after the file is closed, so it stays True through the resolution
        ' pass.
        bolReadingInConfig_GUIs = False

    End Sub

End Module
