' Loads the whole configuration from fixed text files under c:\PlantWatchConfig into module-level
' arrays and counters, one file after another in a fixed order. Each file is a flat run of lines
' in which a record's fields follow one another in a set order, and the reader depends entirely on
' that order. Most lists end at end of file, while users, racks and GUI screens are driven by
' count lines inside their files. Logic charts, devices and barcode layouts read extra lines
' chosen by a type field, so one missing or extra line shifts every later field. The current
' entity, location, plant, line and station are remembered by name before the reload and pointed
' back at afterwards, the OPC server list is rebuilt from the loaded groups at the end, and any
' runtime error stops the load through one handler that names the last file opened.
Partial Module modFunctions
    ''' <summary>
    ''' Replaces the in-memory configuration with the contents of the files on disk. Every list is
    ''' rebuilt from index 1 upward, and each section resets its own count before reading, so a
    ''' section never mixes old and new records. The order of sections matters: the hierarchy files
    ''' must be loaded before the current selections are restored, and the OPC groups must be loaded
    ''' before the server list is derived from them. The single StreamReader variable is reused for
    ''' every file, so each section closes it before the next one opens.
    ''' </summary>
    Sub LoadAllConfig_ForVersion354ofConfiguration()
        ' From here on, any runtime error, such as a missing required file, a bad numeric
        ' conversion or an index beyond an array bound, jumps to Err_Handler. The handler only
        ' reports and exits: sections loaded before the error hold new data, the failing section
        ' holds a partial list, and every later section keeps whatever it held before the call.
        On Error GoTo Err_Handler
        Dim sr As IO.StreamReader
        Dim DirName As String
        Dim strInputString As String
        Dim intLoopCounter, intLoopCounter2, intLoopCounter3, intLoopCounter4 As Integer
        Dim strEntityNameSaved, strLocationNameSaved, strPlantNameSaved, strLineNameSaved, strStationNameSaved As String
        ' The five names are captured before any file is read because the reload overwrites the
        ' name arrays in place. The pointer loops after the station file use these saved names to
        ' find where each selection landed in the new lists, so the selection follows the name
        ' rather than the old index.
        strEntityNameSaved = strEntityName(intCurrentEntityIndex)
        strLocationNameSaved = strLocationName(intCurrentLocationIndex)
        strPlantNameSaved = strPlantName(intCurrentPlantIndex)
        strLineNameSaved = strLineName(intCurrentLineIndex)
        strStationNameSaved = strStationName(intCurrentStationIndex)

        '*****************************
        'load entity info
        '*****************************
        DirName = "c:\PlantWatchConfig\pwEntity.txt"
        ' Each section sets ReadInConfig_DebugData just before opening its file, so if the open or
        ' any later read fails, the error message shows which file was being processed.
        ReadInConfig_DebugData = "Opening " & DirName
        ' This file has no existence check, unlike the optional files further down; if it is
        ' missing, the constructor raises an error and the whole load ends in Err_Handler.
        sr = New IO.StreamReader(DirName)

        ' Records are stored from index 1, so the count doubles as the index of the last record;
        ' index 0 is not written by this section.
        intCurrentNumberOfEntitys = 0
        ' Priming read: the first line of each record is read before the loop test, and only a
        ' Nothing result, which ReadLine returns at end of file, ends the list. An empty line is
        ' not Nothing, so a blank line where a record should start begins a record whose name is
        ' an empty string.
        strInputString = sr.ReadLine
toploop2:
        If strInputString Is Nothing Then GoTo exitloop2

        intCurrentNumberOfEntitys = intCurrentNumberOfEntitys + 1

        strEntityName(intCurrentNumberOfEntitys) = strInputString
        strEntityDescription(intCurrentNumberOfEntitys) = sr.ReadLine

        strEntityAddress1(intCurrentNumberOfEntitys) = sr.ReadLine
        strEntityAddress2(intCurrentNumberOfEntitys) = sr.ReadLine
        strEntityCity(intCurrentNumberOfEntitys) = sr.ReadLine
        strEntityState(intCurrentNumberOfEntitys) = sr.ReadLine
        strEntityZip(intCurrentNumberOfEntitys) = sr.ReadLine
        strEntityCountry(intCurrentNumberOfEntitys) = sr.ReadLine

        ' Reads the first line of the next record, which the loop test at the label checks for end
        ' of file.
        strInputString = sr.ReadLine
        GoTo toploop2
exitloop2:
        ' Closed here because the same reader variable is assigned a new StreamReader for the next
        ' file.
        sr.Close()
        '*****************************
        'load location info
        '*****************************
        DirName = "c:\PlantWatchConfig\pwLocation.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        intCurrentNumberOfLocations = 0
        strInputString = sr.ReadLine
toploop3:
        If strInputString Is Nothing Then GoTo exitloop3

        intCurrentNumberOfLocations = intCurrentNumberOfLocations + 1

        ' A location record is three lines: name, description and the name of its company, which
        ' links it to an entity by text rather than by index.
        strLocationName(intCurrentNumberOfLocations) = strInputString
        strLocationDescription(intCurrentNumberOfLocations) = sr.ReadLine
        strLocationsAssociatedCompany(intCurrentNumberOfLocations) = sr.ReadLine

        strInputString = sr.ReadLine
        GoTo toploop3
exitloop3:
        sr.Close()
        '*****************************
        'load plant info
        '*****************************
        DirName = "c:\PlantWatchConfig\pwPlant.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        intCurrentNumberOfPlants = 0
        strInputString = sr.ReadLine
toploop4:
        If strInputString Is Nothing Then GoTo exitloop4

        intCurrentNumberOfPlants = intCurrentNumberOfPlants + 1

        ' A plant record is three lines: name, description and the name of the location it belongs
        ' to.
        strPlantName(intCurrentNumberOfPlants) = strInputString
        strPlantDescription(intCurrentNumberOfPlants) = sr.ReadLine
        strPlantsAssociatedLocation(intCurrentNumberOfPlants) = sr.ReadLine

        strInputString = sr.ReadLine
        GoTo toploop4
exitloop4:
        sr.Close()
        '*****************************
        'load line info
        '*****************************
        DirName = "c:\PlantWatchConfig\pwLine.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        intCurrentNumberOfLines = 0
        strInputString = sr.ReadLine
toploop5:
        If strInputString Is Nothing Then GoTo exitloop5

        intCurrentNumberOfLines = intCurrentNumberOfLines + 1

        ' A line record is three lines: name, description and the name of the plant it belongs to.
        strLineName(intCurrentNumberOfLines) = strInputString
        strLineDescription(intCurrentNumberOfLines) = sr.ReadLine
        strLinesAssociatedPlant(intCurrentNumberOfLines) = sr.ReadLine

        strInputString = sr.ReadLine
        GoTo toploop5
exitloop5:
        sr.Close()
        '*****************************
        'load station info
        '*****************************
        DirName = "c:\PlantWatchConfig\pwStation.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        intCurrentNumberOfStations = 0
        strInputString = sr.ReadLine
toploop6:
        If strInputString Is Nothing Then GoTo exitloop6

        intCurrentNumberOfStations = intCurrentNumberOfStations + 1

        ' A station record is three lines: name, description and the name of the line it belongs
        ' to.
        strStationName(intCurrentNumberOfStations) = strInputString
        strStationDescription(intCurrentNumberOfStations) = sr.ReadLine
        strStationsAssociatedLine(intCurrentNumberOfStations) = sr.ReadLine

        strInputString = sr.ReadLine
        GoTo toploop6
exitloop6:
        sr.Close()

        'point to current entity, location, plant, line, and station

        For intLoopCounter = 0 To intCurrentNumberOfEntitys
            ' Scans from index 0 through the new count for the saved entity name and stops at the
            ' first match, so with duplicate names the lowest index wins. If the name is no longer
            ' present, intCurrentEntityIndex keeps its old value, which may now refer to a
            ' different record or to a slot beyond the new count.
            If strEntityName(intLoopCounter) = strEntityNameSaved Then
                intCurrentEntityIndex = intLoopCounter
                Exit For
            End If
        Next
        For intLoopCounter = 0 To intCurrentNumberOfLocations
            If strLocationName(intLoopCounter) = strLocationNameSaved Then
                intCurrentLocationIndex = intLoopCounter
                Exit For
            End If
        Next
        For intLoopCounter = 0 To intCurrentNumberOfPlants
            ' Example: if the saved plant name was at index 2 before the reload and the new file
            ' lists it third, this loop sets intCurrentPlantIndex to 3, so the selection stays on
            ' the same plant even though its position changed.
            If strPlantName(intLoopCounter) = strPlantNameSaved Then
                intCurrentPlantIndex = intLoopCounter
                Exit For
            End If
        Next
        For intLoopCounter = 0 To intCurrentNumberOfLines
            If strLineName(intLoopCounter) = strLineNameSaved Then
                intCurrentLineIndex = intLoopCounter
                Exit For
            End If
        Next
        For intLoopCounter = 0 To intCurrentNumberOfStations
            If strStationName(intLoopCounter) = strStationNameSaved Then
                intCurrentStationIndex = intLoopCounter
                Exit For
            End If
        Next

        '*****************************
        'load partnumber info
        '*****************************
        DirName = "c:\PlantWatchConfig\pwBOMPart.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        ' These restore loops run before this point on purpose; the remaining files do not touch
        ' the five hierarchy name arrays, so the restored indexes stay valid for the rest of the
        ' load.
        intCurrentNumberOfPartnumbers = 0
        strInputString = sr.ReadLine
toploop7:
        If strInputString Is Nothing Then GoTo exitloop7

        intCurrentNumberOfPartnumbers = intCurrentNumberOfPartnumbers + 1

        ' A part number record is seven lines: name, description, company, and four flag lines for
        ' active, production, prototype and serialized, all kept as raw strings.
        strPartnumberName(intCurrentNumberOfPartnumbers) = strInputString
        strPartnumberDescription(intCurrentNumberOfPartnumbers) = sr.ReadLine
        strPartnumberCompany(intCurrentNumberOfPartnumbers) = sr.ReadLine
        strPartnumberIsActive(intCurrentNumberOfPartnumbers) = sr.ReadLine
        strPartnumberIsProduction(intCurrentNumberOfPartnumbers) = sr.ReadLine
        strPartnumberIsPrototype(intCurrentNumberOfPartnumbers) = sr.ReadLine
        strPartnumberIsSerialized(intCurrentNumberOfPartnumbers) = sr.ReadLine
        strInputString = sr.ReadLine
        GoTo toploop7
exitloop7:
        sr.Close()
        '*****************************
        'load partnumber subpart info
        '*****************************
        DirName = "c:\PlantWatchConfig\pwBOMsubpart.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        intCurrentNumberOfPartnumberSubparts = 0
        strInputString = sr.ReadLine
toploop8:
        If strInputString Is Nothing Then GoTo exitloop8

        intCurrentNumberOfPartnumberSubparts = intCurrentNumberOfPartnumberSubparts + 1
        ' A subpart record is three lines: the part number it belongs to, the subpart part number
        ' and the quantity as text. Several records can name the same parent, which is how one
        ' part gets several subparts.
        strPartnumberSubpartPartAssociation(intCurrentNumberOfPartnumberSubparts) = strInputString
        strPartnumberSubpart(intCurrentNumberOfPartnumberSubparts) = sr.ReadLine
        strPartnumberSubpartQuantity(intCurrentNumberOfPartnumberSubparts) = sr.ReadLine

        strInputString = sr.ReadLine
        GoTo toploop8
exitloop8:
        sr.Close()
        '*************************************************************************
        'load partnumber attributes, which are the attributes for SID instructions
        '*************************************************************************
        DirName = "c:\PlantWatchConfig\pwBOMAttribute.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        intCurrentNumberOfPartnumberAttributes = 0
        strInputString = sr.ReadLine
toploop9:
        If strInputString Is Nothing Then GoTo exitloop9

        intCurrentNumberOfPartnumberAttributes = intCurrentNumberOfPartnumberAttributes + 1
        ' An attribute record is three lines: the owning part number, the attribute name and its
        ' description; like subparts, attributes link to their part only by matching text.
        strPartnumberAttributePartAssociation(intCurrentNumberOfPartnumberAttributes) = strInputString
        strPartnumberAttributeName(intCurrentNumberOfPartnumberAttributes) = sr.ReadLine
        strPartnumberAttributeDescription(intCurrentNumberOfPartnumberAttributes) = sr.ReadLine

        strInputString = sr.ReadLine
        GoTo toploop9
exitloop9:
        sr.Close()

        '********************************
        'load rtef routes
        '********************************
        DirName = "c:\PlantWatchConfig\pwRtEf_Routes.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        intCurrentNumberOfRtEf_Routes = 0
        strInputString = sr.ReadLine
        ' Same end-of-file pattern as the GoTo loops above, written as Do Until: the first line of
        ' each record is read before the test and again at the bottom of the body. A route record
        ' is three lines: name, description and version.
        Do Until strInputString Is Nothing

            intCurrentNumberOfRtEf_Routes += 1
            strRtEf_Route_Name(intCurrentNumberOfRtEf_Routes) = strInputString
            strRtEf_Route_Desc(intCurrentNumberOfRtEf_Routes) = sr.ReadLine
            strRtEf_Route_Version(intCurrentNumberOfRtEf_Routes) = sr.ReadLine

            strInputString = sr.ReadLine
        Loop
        sr.Close()

        '********************************
        'load rtef operations
        '********************************
        DirName = "c:\PlantWatchConfig\pwRtEf_Operations.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        intCurrentNumberOfRtEf_Operations = 0
        strInputString = sr.ReadLine
        Do Until strInputString Is Nothing

            intCurrentNumberOfRtEf_Operations += 1
            ' An operation record is two lines: name and description.
            strRtEf_Operation_Name(intCurrentNumberOfRtEf_Operations) = strInputString
            strRtEf_Operation_Desc(intCurrentNumberOfRtEf_Operations) = sr.ReadLine

            strInputString = sr.ReadLine
        Loop
        sr.Close()

        '********************************
        'load rtef routing operations = route OPs
        '********************************
        DirName = "c:\PlantWatchConfig\pwRtEf_RouteOps.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        intCurrentNumberOfRtEf_RouteOps = 0
        strInputString = sr.ReadLine
        Do Until strInputString Is Nothing
            intCurrentNumberOfRtEf_RouteOps += 1
            ' A route operation record is eleven lines: name, description, the route name and
            ' operation name it joins, the station name, the cycle time, and five transfer lines
            ' for scrap, new route, from other route, from out of route and out of route. Route,
            ' operation and station are stored as names, so they match the lists loaded above only
            ' by text.
            strRtEf_RouteOp_Name(intCurrentNumberOfRtEf_RouteOps) = strInputString
            strRtEf_RouteOp_Desc(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine
            strRtEf_RouteOp_RouteName(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine
            strRtEf_RouteOp_OperationName(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine
            strRtEf_RouteOp_StationName(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine
            strRtEf_RouteOp_CycleTime(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine
            strRtEf_RouteOp_XToScrap(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine
            strRtEf_RouteOp_XToNewRoute(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine
            strRtEf_RouteOp_XFromOtherRoute(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine
            strRtEf_RouteOp_XFromOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine
            strRtEf_RouteOp_XOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine

            strInputString = sr.ReadLine
        Loop
        sr.Close()

        '********************************
        'load rtef source ops = upstream ops as defined by upstream part transfers
        '********************************
        DirName = "c:\PlantWatchConfig\pwRtEf_SourceOps.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        intCurrentNumberOfRtEf_SourceOps = 0
        strInputString = sr.ReadLine
        Do Until strInputString Is Nothing
            intCurrentNumberOfRtEf_SourceOps += 1
            ' A source op record is two lines: the route operation it belongs to and the upstream
            ' operation that feeds it.
            strRtEf_SourceOp_AssociatedRouteOp(intCurrentNumberOfRtEf_SourceOps) = strInputString
            strRtEf_SourceOp(intCurrentNumberOfRtEf_SourceOps) = sr.ReadLine

            strInputString = sr.ReadLine
        Loop
        sr.Close()
        '********************************
        'load server connections
        '********************************
        If Dir("c:\PlantWatchConfig\pwServerConnections.txt") = "" Then
        Else
            ' This file is optional: Dir returns an empty string when it is absent, the empty Then
            ' branch is taken, and the four network client settings keep the values they had
            ' before the call. When present, the file is exactly four lines: enabled flag, server
            ' IP address, transmit port and receive port.
            DirName = "c:\PlantWatchConfig\pwServerConnections.txt"
            ReadInConfig_DebugData = "Opening " & DirName
            sr = New IO.StreamReader(DirName)

            strNetworkClient_Enabled = sr.ReadLine
            strNetworkClient_Server_IPAddress = sr.ReadLine
            strNetworkClient_Server_TransmitPort = sr.ReadLine
            strNetworkClient_Server_ReceivePort = sr.ReadLine

            sr.Close()
        End If
        '********************************
        'read debug logging setup
        '********************************
        If Dir("c:\PlantWatchConfig\pwDebugLoggingSetup.txt") = "" Then
        Else
            ' Optional like the server file; when it is absent the logging flags keep their
            ' previous values. When present, it is eight flag lines read in fixed order, starting
            ' with the master logging flag and the keep-open flag, followed by the per-area flags.
            DirName = "c:\PlantWatchConfig\pwDebugLoggingSetup.txt"
            ReadInConfig_DebugData = "Opening " & DirName
            sr = New IO.StreamReader(DirName)

            strLogging_Enabled = sr.ReadLine
            strLogging_KeepLogFileOpen = sr.ReadLine
            strLogging_LogicChart_Enabled = sr.ReadLine
            strLogging_DetailedLogicChart_Enabled = sr.ReadLine
            strLogging_Stack_Enabled = sr.ReadLine
            strLogging_Device_Enabled = sr.ReadLine
            strLogging_Variable_Enabled = sr.ReadLine
            strLogging_NetworkClient_Enabled = sr.ReadLine

            sr.Close()
        End If
        '********************************
        'read users
        '********************************
        DirName = "c:\PlantWatchConfig\pwUsers.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        ' The first line of the users file is read and thrown away; the second must be a whole
        ' number of users, because CInt raises an error on anything else and sends the load to
        ' Err_Handler.
        strInputString = sr.ReadLine
        strInputString = sr.ReadLine
        intCurrentNumberOf_SecurityUsers = CInt(strInputString)

        ' Unlike the lists above, this loop is driven by the count line, not by end of file. Each
        ' user takes exactly 13 lines: name, password, timeout period and ten level lines.
        ' Example: a count of 2 means 26 user lines after the count.
        For intLoopCounter = 1 To intCurrentNumberOf_SecurityUsers
            Security_User_Name(intLoopCounter) = sr.ReadLine
            Security_User_Password(intLoopCounter) = sr.ReadLine
            Security_User_TimeoutPeriod(intLoopCounter) = sr.ReadLine
            intLoopCounter3 = 0
            ' All ten level slots are read for every user, even empty ones, so the file layout
            ' stays fixed. intLoopCounter3 counts only the non-empty slots; for levels "A", "",
            ' "B" and seven blanks, the count is 2 even though the two names are not adjacent.
            For intLoopCounter2 = 1 To 10
                Security_User_AssignedLevels(intLoopCounter, intLoopCounter2) = sr.ReadLine
                If Security_User_AssignedLevels(intLoopCounter, intLoopCounter2) <> "" Then intLoopCounter3 = intLoopCounter3 + 1

            Next

            ' The stored count is the number of filled slots, not the position of the last one, so
            ' code that loops 1 to this count can miss a level that sits after a blank slot.
            Security_User_NumberOfAssignedLevels(intLoopCounter) = intLoopCounter3

        Next

        sr.Close()
        '********************************************
        'read user securitylevels
        '********************************************
        DirName = "c:\PlantWatchConfig\pwSecurityLevels.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        intNumberOfUsedSecuritylevels = 0
        ' The security levels file is always exactly ten name and description pairs, 20 lines,
        ' with no count line. intNumberOfUsedSecuritylevels counts the non-empty names, with the
        ' same caveat about gaps as the user levels above.
        For intLoopCounter = 1 To 10
            Security_Level_Name(intLoopCounter) = sr.ReadLine
            Security_Level_Description(intLoopCounter) = sr.ReadLine
            If Security_Level_Name(intLoopCounter) <> "" Then intNumberOfUsedSecuritylevels = intNumberOfUsedSecuritylevels + 1
        Next

        sr.Close()
        '********************************
        'read screen defaults
        '********************************
        If Dir("c:\PlantWatchConfig\pwScreenDefaults.txt") = "" Then
        Else
            ' Optional screen defaults: when absent, all fifteen GUI default settings keep their
            ' previous values. When present, the file is fifteen lines: resolution width and
            ' height, four main form colors, then name, size and bold lines for the small, medium
            ' and large fonts.
            DirName = "c:\PlantWatchConfig\pwScreenDefaults.txt"
            ReadInConfig_DebugData = "Opening " & DirName
            sr = New IO.StreamReader(DirName)

            strGUIResolutionWidth = sr.ReadLine
            strGUIResolutionHeight = sr.ReadLine
            strGUIMainFormFGColor = sr.ReadLine
            strGUIMainFormBGColor = sr.ReadLine
            strGUIMainFormButtonFGColor = sr.ReadLine
            strGUIMainFormButtonBGColor = sr.ReadLine
            strGUISmallFontName = sr.ReadLine
            strGUISmallFontSize = sr.ReadLine
            strGUISmallFontBold = sr.ReadLine
            strGUIMediumFontName = sr.ReadLine
            strGUIMediumFontSize = sr.ReadLine
            strGUIMediumFontBold = sr.ReadLine
            strGUILargeFontName = sr.ReadLine
            strGUILargeFontSize = sr.ReadLine
            strGUILargeFontBold = sr.ReadLine

            sr.Close()
        End If
        '********************************
        'load logic
        '********************************
        DirName = "c:\PlantWatchConfig\pwLogic.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        ' The logic file is the most layout-sensitive section: each chart is seven header lines
        ' followed by exactly thirty cells, and each cell's length depends on its type. A single
        ' wrong line count in one cell shifts every later field and chart.
        intCurrentNumberOfLogics = 0
        strInputString = sr.ReadLine
toploop10:
        If strInputString Is Nothing Then GoTo exitloop10

        intCurrentNumberOfLogics = intCurrentNumberOfLogics + 1
        If intCurrentNumberOfLogics = 48 Then intCurrentNumberOfLogics = 48
        ' Chart header: the name (already read as the record's first line), description, station,
        ' associated device name, and three control character lines for enabled, prefix and
        ' suffix, seven lines in all.
        strLogicName(intCurrentNumberOfLogics) = strInputString
        strLogicDescription(intCurrentNumberOfLogics) = sr.ReadLine
        strLogicStation(intCurrentNumberOfLogics) = sr.ReadLine
        strLogicAssociatedDeviceName(intCurrentNumberOfLogics) = sr.ReadLine
        strLogicControlCharsEnabled(intCurrentNumberOfLogics) = sr.ReadLine
        strLogicControlCharsPrefix(intCurrentNumberOfLogics) = sr.ReadLine
        strLogicControlCharsSuffix(intCurrentNumberOfLogics) = sr.ReadLine
        ' Every chart stores all thirty cells, so even unused cells must be present in the file.
        ' Each cell starts with four lines: a separator that is read and discarded, the cell name,
        ' its description and its type. intLoopCounter is reused here, which is possible because
        ' the pointer restore loops that used it have already finished.
        For intLoopCounter = 1 To 30
            ' The value read into strInputString here is overwritten by the next record read at
            ' the bottom of the chart loop, so this line only advances the reader.
            strInputString = sr.ReadLine
            strLogicCellName(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            strLogicCellDescription(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            ' From here the cell type chooses how many further lines belong to the cell; a type
            ' with no matching block reads nothing more, so such a cell is just the four base
            ' lines. Each block is a fixed list of fields in which most values come in pairs of a
            ' source type line followed by the value line. ActionBirth takes 13 more lines,
            ' ActionLotManagement 12, ActionConsumeMaterial 14 and ActionUnconsumeMaterial 10.
            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "ActionBirth" Then
                strLogicCell_Birth_PartNumber_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Birth_PartNumber(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Birth_PartProducer_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Birth_PartProducer(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Birth_PartSerialNumber_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Birth_PartSerialNumber(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Birth_PartSerialNumber_ArrayLength(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Birth_LotQuantity_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Birth_LotQuantity(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Birth_StatusVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            End If
            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "ActionLotManagement" Then
                strLogicCell_LotManagement_PartNumber_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_LotManagement_PartNumber(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_LotManagement_PartProducer_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_LotManagement_PartProducer(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_LotManagement_PartSerialNumber_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_LotManagement_PartSerialNumber(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_LotManagement_LotQuantity_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_LotManagement_LotQuantity(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_LotManagement_Action(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_LotManagement_AutoBirth(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_LotManagement_ResultVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_LotManagement_StatusVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            End If
            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "ActionConsumeMaterial" Then
                strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Consume_ConsumedMaterial_PartNumber(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Consume_ConsumedMaterial_SerialNumber(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Consume_BOMCheck(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Consume_Parent_PartNumber_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Consume_Parent_PartNumber(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Consume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Consume_Parent_SerialNumber(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Consume_StatusVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            End If
            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "ActionUnconsumeMaterial" Then
                strLogicCell_Unconsume_Mode(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Unconsume_Parent_PartNumber_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Unconsume_Parent_PartNumber(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Unconsume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Unconsume_Parent_SerialNumber(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Unconsume_StatusVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            End If
            ' ActionCollectDataPoint takes 13 more lines and ActionPartXfer 10. The blocks are
            ' independent If tests rather than ElseIf, but because a cell has one type string, at
            ' most one block runs per cell.
            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "ActionCollectDataPoint" Then
                strLogicCell_CollectDataPoint_Value_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_CollectDataPoint_Value(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_CollectDataPoint_Name_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_CollectDataPoint_Name(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_CollectDataPoint_PartNumber_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_CollectDataPoint_PartNumber(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_CollectDataPoint_PartSerialNumber_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_CollectDataPoint_PartSerialNumber(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_CollectDataPoint_PartSerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_CollectDataPoint_PartSerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_CollectDataPoint_PartSerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_CollectDataPoint_PartSerialNumber_ArrayLength(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_CollectDataPoint_StatusVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            End If
            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "ActionPartXfer" Then
                strLogicCell_PartXfer_XferType(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_PartXfer_CheckCurrentLocation(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_PartXfer_CheckPartRouteAccess(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_PartXfer_Route(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_PartXfer_RouteOp(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_PartXfer_PartNumber_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_PartXfer_PartNumber(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_PartXfer_PartSerialNumber_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_PartXfer_PartSerialNumber(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine

                strLogicCell_PartXfer_StatusVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine

            End If
            ' If and IfThen are separate types with different layouts: If takes 7 lines, including
            ' two lines for contains start position and instance count variables, while IfThen
            ' takes 9 lines, ending with a result source, operator and output variable.
            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "If" Then
                strLogicCell_If_Source_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_If_Source_(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_If_CompareOperator(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_If_ContainsStartPositionVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_If_ContainsInstanceCountVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_If_ComparedTo_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_If_ComparedTo(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            End If
            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "IfThen" Then
                strLogicCell_IfThen_Source_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_IfThen_Source_(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_IfThen_CompareOperator(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_IfThen_ComparedTo_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_IfThen_ComparedTo(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_IfThen_ResultSource_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_IfThen_ResultSource_(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_IfThen_ResultOperator(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_IfThen_ResultOutputVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            End If

            ' A Math cell takes 12 lines: two sources with an array index pair on the first, the
            ' operator, the target variable with its own array index pair, and two lines for clear
            ' start index and clear length.
            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "Math" Then
                strLogicCell_Math_Source_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Math_Source(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Math_Source_ArrayIndex_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Math_Source_ArrayIndex(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Math_Source2_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Math_Source2(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Math_Operator(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Math_Variable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Math_Variable_ArrayIndex_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Math_Variable_ArrayIndex(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Math_ClearStartIndex(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_Math_ClearLength(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            End If

            ' FileManager is the largest fixed block at 21 lines: prefix, main part and suffix
            ' pairs for both source and destination, then operator, directory search pattern,
            ' status variable, and a result variable with array start and length pairs.
            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "FileManager" Then
                strLogicCell_FileManager_SourcePrefix_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_SourcePrefix(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_Source_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_Source(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_SourceSuffix_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_SourceSuffix(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_DestPrefix_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_DestPrefix(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_Dest_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_Dest(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_DestSuffix_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_DestSuffix(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_Operator(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_DirSearchPattern(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_StatusVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_ResultVariable_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_ResultVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_FileManager_ResultVariable_ArrayLength(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            End If

            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "DBBrowser" Then
                ' DBBrowser cells get a running child number that links the cell to its child
                ' arrays. The cell stores the child number, and the child number stores the chart
                ' and cell it came from, so code can move in either direction. The column rows
                ' below are indexed by this child number rather than by chart and cell.
                CurrentNumberOfDBBrowsers = CurrentNumberOfDBBrowsers + 1
                strLogicCell_DBBrowser_ChildIndex(intCurrentNumberOfLogics, intLoopCounter) = CurrentNumberOfDBBrowsers
                strLogicCell_DBBrowser_AssociatedLogicChart(CurrentNumberOfDBBrowsers) = intCurrentNumberOfLogics
                strLogicCell_DBBrowser_AssociatedLogicCell(CurrentNumberOfDBBrowsers) = intLoopCounter
                ' Twelve fixed lines follow, ending with ChildCount, which must be a whole number
                ' because the loop below converts it with CInt.
                strLogicCell_DBBrowser_DatabaseConnection(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_DBBrowser_Database(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_DBBrowser_Table(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_DBBrowser_Command(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_DBBrowser_ArraysAreUsed(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_DBBrowser_ArrayStart_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_DBBrowser_ArrayStart_Value(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_DBBrowser_ArrayLength_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_DBBrowser_ArrayLength_Value(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_DBBrowser_UseResultVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_DBBrowser_ResultVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                ' Each child row is six lines: variable, column, column type, column length,
                ' operator and condition. Example: a ChildCount of 3 means 18 more lines for this
                ' cell, for 30 lines in all after the type line. A count of 0 reads nothing.
                For intLoopCounter2 = 1 To CInt(strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, intLoopCounter))
                    strLogicCell_DBBrowserChild_Variable(CurrentNumberOfDBBrowsers, intLoopCounter2) = sr.ReadLine
                    strLogicCell_DBBrowserChild_Column(CurrentNumberOfDBBrowsers, intLoopCounter2) = sr.ReadLine
                    strLogicCell_DBBrowserChild_ColumnType(CurrentNumberOfDBBrowsers, intLoopCounter2) = sr.ReadLine
                    strLogicCell_DBBrowserChild_ColumnLength(CurrentNumberOfDBBrowsers, intLoopCounter2) = sr.ReadLine
                    strLogicCell_DBBrowserChild_Operator(CurrentNumberOfDBBrowsers, intLoopCounter2) = sr.ReadLine
                    strLogicCell_DBBrowserChild_Condition(CurrentNumberOfDBBrowsers, intLoopCounter2) = sr.ReadLine

                Next
            End If

            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "StoredProcedure" Then
                ' Stored procedure cells use the same two-way link as DBBrowser cells, with their
                ' own running number. Five fixed lines follow: connection, procedure name, number
                ' of inputs, number of results and status.
                intCurrentNumberOfStoredProcedures += 1
                strLogicCell_StoredProcedure_ChildIndex(intCurrentNumberOfLogics, intLoopCounter) = intCurrentNumberOfStoredProcedures
                strLogicCell_StoredProcedure_AssociatedLogicChart(intCurrentNumberOfStoredProcedures) = intCurrentNumberOfLogics
                strLogicCell_StoredProcedure_AssociatedLogicCell(intCurrentNumberOfStoredProcedures) = intLoopCounter
                strLogicCell_StoredProcedure_DatabaseConnection(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_StoredProcedure_Name(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_StoredProcedure_Status(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine

                ' Inputs take five lines each and results three. Example: 2 inputs and 1 result
                ' means 5 + 10 + 3 = 18 lines after the type line. Both counts go through CInt, so
                ' a blank or non-numeric value ends the load in Err_Handler.
                For intLoopCounter2 = 1 To CInt(strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, intLoopCounter))
                    strLogicCell_StoredProcedureChild_Input_Name(intCurrentNumberOfStoredProcedures, intLoopCounter2) = sr.ReadLine
                    strLogicCell_StoredProcedureChild_Input_DataSourceType(intCurrentNumberOfStoredProcedures, intLoopCounter2) = sr.ReadLine
                    strLogicCell_StoredProcedureChild_Input_DataSource(intCurrentNumberOfStoredProcedures, intLoopCounter2) = sr.ReadLine
                    strLogicCell_StoredProcedureChild_Input_DataType(intCurrentNumberOfStoredProcedures, intLoopCounter2) = sr.ReadLine
                    strLogicCell_StoredProcedureChild_Input_DataLength(intCurrentNumberOfStoredProcedures, intLoopCounter2) = sr.ReadLine
                Next

                For intLoopCounter2 = 1 To CInt(strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, intLoopCounter))
                    strLogicCell_StoredProcedureChild_Result_Name(intCurrentNumberOfStoredProcedures, intLoopCounter2) = sr.ReadLine
                    strLogicCell_StoredProcedureChild_Result_DataType(intCurrentNumberOfStoredProcedures, intLoopCounter2) = sr.ReadLine
                    strLogicCell_StoredProcedureChild_Result_Variable(intCurrentNumberOfStoredProcedures, intLoopCounter2) = sr.ReadLine

                Next
            End If

            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "PrintBarcode" Then
                ' PrintBarcode cells also get a running child number and a two-way link to their
                ' chart and cell. Two fixed lines follow: printer name and number of fields.
                intCurrentNumberOfPrintBarCodes = intCurrentNumberOfPrintBarCodes + 1
                strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, intLoopCounter) = intCurrentNumberOfPrintBarCodes
                strLogicCell_PrintBarcode_AssociatedLogicChart(intCurrentNumberOfPrintBarCodes) = intCurrentNumberOfLogics
                strLogicCell_PrintBarcode_AssociatedLogicCell(intCurrentNumberOfPrintBarCodes) = intLoopCounter
                strLogicCell_PrintBarcode_PrinterName(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine

                ' Holds the child number so the field rows below are indexed by printbarcode child
                ' rather than by chart and cell.
                intLoopCounter4 = strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, intLoopCounter)
                For intLoopCounter2 = 1 To CInt(strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, intLoopCounter))
                    ' Every field starts with six lines: name, field type, X position, Y position,
                    ' source type and source. The field type then adds more: Text 4 lines, Data
                    ' Matrix 8, Code 39 5 and Box 5; any other field type adds none. Example: one
                    ' Text field and one Box field take 10 + 11 = 21 lines.
                    strLogicCell_PrintBarcodeChild_FieldName(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                    strLogicCell_PrintBarcodeChild_FieldType(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                    strLogicCell_PrintBarcodeChild_PositionX(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                    strLogicCell_PrintBarcodeChild_PositionY(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                    strLogicCell_PrintBarcodeChild_SourceType(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                    strLogicCell_PrintBarcodeChild_Source(intLoopCounter4, intLoopCounter2) = sr.ReadLine

                    If strLogicCell_PrintBarcodeChild_FieldType(intLoopCounter4, intLoopCounter2) = "Text" Then
                        strLogicCell_PrintBarcodeChild_Text_FontName(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                        strLogicCell_PrintBarcodeChild_Text_Orientation(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                        strLogicCell_PrintBarcodeChild_Text_Height(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                        strLogicCell_PrintBarcodeChild_Text_Width(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                    End If

                    If strLogicCell_PrintBarcodeChild_FieldType(intLoopCounter4, intLoopCounter2) = "Data Matrix" Then
                        strLogicCell_PrintBarcodeChild_DMX_Orientation(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                        strLogicCell_PrintBarcodeChild_DMX_CellHeight(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                        strLogicCell_PrintBarcodeChild_DMX_ECC(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                        strLogicCell_PrintBarcodeChild_DMX_Columns(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                        strLogicCell_PrintBarcodeChild_DMX_Rows(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                        strLogicCell_PrintBarcodeChild_DMX_CharSet(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                        strLogicCell_PrintBarcodeChild_DMX_NonPrintableFlag(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                        strLogicCell_PrintBarcodeChild_DMX_AspectRatio(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                    End If

                    If strLogicCell_PrintBarcodeChild_FieldType(intLoopCounter4, intLoopCounter2) = "Code 39" Then
                        strLogicCell_PrintBarcodeChild_C39_Orientation(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                        strLogicCell_PrintBarcodeChild_C39_CheckDigit(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                        strLogicCell_PrintBarcodeChild_C39_Height(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                        strLogicCell_PrintBarcodeChild_C39_PrintText(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                        strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                    End If

                    If strLogicCell_PrintBarcodeChild_FieldType(intLoopCounter4, intLoopCounter2) = "Box" Then
                        strLogicCell_PrintBarcodeChild_Box_Width(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                        strLogicCell_PrintBarcodeChild_Box_Height(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                        strLogicCell_PrintBarcodeChild_Box_LineThickness(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                        strLogicCell_PrintBarcodeChild_Box_LineColor(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                        strLogicCell_PrintBarcodeChild_Box_CornerRoundness(intLoopCounter4, intLoopCounter2) = sr.ReadLine
                    End If


                Next
            End If

            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "SubString" Then
                strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "SubString"
            End If

            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "SubString" Or strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "SubString" Then
                ' A SubString cell takes 7 lines: source pair, start character pair, length pair
                ' and destination. The preceding assignment writes back the same value, so it does
                ' not change which block runs.
                strLogicCell_SubString_Source_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_SubString_Source(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_SubString_StartChar_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_SubString_StartChar(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_SubString_Length_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_SubString_Length(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_SubString_Dest(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            End If

            ' A List cell takes 8 lines: source pair, default value pair, operation, array
            ' variable, length and output variable.
            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "List" Then
                strLogicCell_List_Source_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_List_Source(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_List_DefaultValue_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_List_DefaultValue(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_List_Operation(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_List_ArrayVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_List_Length(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_List_OutputVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            End If

            ' The output actions share a prefix, source and suffix pattern: ActionWriteToDevice
            ' takes 8 lines, ending with a CRLF flag and the device name, and ActionWriteToOPC
            ' takes 9, ending with server name, server description and item address.
            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "ActionWriteToDevice" Then
                strLogicCell_WriteToDevice_Prefix_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToDevice_Prefix(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToDevice_Source_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToDevice_Source(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToDevice_Suffix_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToDevice_Suffix(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToDevice_Addcrlf(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToDevice_Device(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            End If
            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "ActionWriteToOPC" Then
                strLogicCell_WriteToOPC_Prefix_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToOPC_Prefix(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToOPC_Source_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToOPC_Source(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToOPC_Suffix_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToOPC_Suffix(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToOPC_ServerName(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToOPC_ServerDesc(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToOPC_ItemAddress(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine

            End If
            ' ActionWriteToIO takes 5 lines: source pair, rack, slot and output. ActionWriteToFile
            ' takes 10: value pair, append flag, path, filename and extension pairs, and a CRLF
            ' flag.
            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "ActionWriteToIO" Then
                strLogicCell_WriteToIO_Source_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToIO_Source(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToIO_Rack(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToIO_Slot(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToIO_Output(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            End If
            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "ActionWriteToFile" Then
                strLogicCell_WriteToFile_Value_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToFile_Value(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToFile_Append(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToFile_FileSpecPath_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToFile_FileSpecPath(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToFile_FileSpecFilename_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToFile_FileSpecFilename(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToFile_FileSpecFileextension_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToFile_FileSpecFileextension(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_WriteToFile_Addcrlf(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            End If
            ' ActionReadFromFile takes 12 lines: the result variable with array start and length
            ' pairs, then path, filename and extension pairs.
            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "ActionReadFromFile" Then
                strLogicCell_ReadFromFile_ResultVariable_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_ReadFromFile_ResultVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_ReadFromFile_ResultVariable_ArrayLength(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_ReadFromFile_FileSpecPath_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_ReadFromFile_FileSpecPath(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_ReadFromFile_FileSpecFilename_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_ReadFromFile_FileSpecFilename(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_ReadFromFile_FileSpecFileextension_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_ReadFromFile_FileSpecFileextension(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            End If

            ' ActionTriggerExe takes 10 lines: path pair, name pair, extension, window style,
            ' argument pair, a use-result flag and the result variable. ScreenControl below takes
            ' 3: action and a source pair.
            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "ActionTriggerExe" Then
                strLogicCell_TriggerExe_Path_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_TriggerExe_Path(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_TriggerExe_Name_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_TriggerExe_Name(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_TriggerExe_Extension(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_TriggerExe_WindowStyle(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_TriggerExe_Argument_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_TriggerExe_Argument(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_TriggerExe_UseResultVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_TriggerExe_ResultVariable(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            End If

            If strLogicCellType(intCurrentNumberOfLogics, intLoopCounter) = "ScreenControl" Then
                strLogicCell_ScreenControl_Action(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_ScreenControl_Source_Type(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
                strLogicCell_ScreenControl_Source(intCurrentNumberOfLogics, intLoopCounter) = sr.ReadLine
            End If

        Next

        ' After all thirty cells are read, the chart name is checked against the charts already
        ' loaded. When the check returns True, the count is stepped back, so the next chart read
        ' from the file is stored in the same slot and replaces the rejected one; its header and
        ' cells are overwritten field by field as the next chart is read.
        If CheckForDuplicateLogicChartOnLoad(intCurrentNumberOfLogics, strLogicName(intCurrentNumberOfLogics)) = True Then
            MsgBox("Duplicate Logic Chart Name: {" & strLogicName(intCurrentNumberOfLogics) & "}")
            intCurrentNumberOfLogics = intCurrentNumberOfLogics - 1
        End If

        ' Reads the next chart's name; end of file here ends the logic list.
        strInputString = sr.ReadLine
        GoTo toploop10
exitloop10:
        sr.Close()
        '********************************
        'load master device list
        '********************************
        DirName = "c:\PlantWatchConfig\pwDevice.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        intCurrentNumberOfDevices = 0
        strInputString = sr.ReadLine
toploop11:
        If strInputString Is Nothing Then GoTo exitloop11
        intCurrentNumberOfDevices = intCurrentNumberOfDevices + 1

        ' A device record starts with five lines: name, description, type, station and a disabled
        ' flag. The type then decides how many more lines follow: Interval 1, Variable 2, Socket
        ' 13, COMPort 8, ReadFromFile 5, and any other type none.
        strDeviceName(intCurrentNumberOfDevices) = strInputString
        strDeviceDescription(intCurrentNumberOfDevices) = sr.ReadLine
        strDeviceType(intCurrentNumberOfDevices) = sr.ReadLine
        strDeviceStation(intCurrentNumberOfDevices) = sr.ReadLine
        strDeviceDisabled(intCurrentNumberOfDevices) = sr.ReadLine

        If strDeviceType(intCurrentNumberOfDevices) = "Interval" Then
            strDevice_Interval_Sec(intCurrentNumberOfDevices) = sr.ReadLine

        End If
        If strDeviceType(intCurrentNumberOfDevices) = "Variable" Then
            strDevice_Variable_AssociatedVariable(intCurrentNumberOfDevices) = sr.ReadLine
            strDevice_Variable_TriggerOnChangetoZero(intCurrentNumberOfDevices) = sr.ReadLine
        End If
        If strDeviceType(intCurrentNumberOfDevices) = "Socket" Then
            strDevice_Socket_PortID(intCurrentNumberOfDevices) = sr.ReadLine
            strDevice_Socket_IPAddress(intCurrentNumberOfDevices) = sr.ReadLine
            ' The three search method flags are stored as Booleans, and only the exact lowercase
            ' string "y" gives True; "Y", "yes" or an empty line all give False.
            strInputString = sr.ReadLine
            If strInputString = "y" Then
                bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = True
            Else
                bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = False
            End If
            strInputString = sr.ReadLine
            ' The count is only converted when it looks numeric. A non-numeric value shows a
            ' message, leaves the array slot unchanged and still consumes exactly one line, so the
            ' fields after it stay aligned.
            If IsNumeric(strInputString) Then
                intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfDevices) = strInputString
            Else
                MsgBox("error nonumeric searchmethodNumberOFChars count" & strInputString)
            End If

            strInputString = sr.ReadLine
            If strInputString = "y" Then
                bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = True
            Else
                bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = False
            End If
            strDevice_Socket_SearchMethodPrefix_Prefix(intCurrentNumberOfDevices) = sr.ReadLine

            strInputString = sr.ReadLine
            If strInputString = "y" Then
                bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = True
            Else
                bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = False
            End If
            strDevice_Socket_SearchMethodSuffix_Suffix(intCurrentNumberOfDevices) = sr.ReadLine
            ' The last five Socket lines are the command and status settings: a use flag, start
            ' and stop command variables, a status variable and a last error message variable.
            strDevice_Socket_UseCommandAndStatusVariables(intCurrentNumberOfDevices) = sr.ReadLine
            strDevice_Socket_StartCommandVariable(intCurrentNumberOfDevices) = sr.ReadLine
            strDevice_Socket_StopCommandVariable(intCurrentNumberOfDevices) = sr.ReadLine
            strDevice_Socket_StatusVariable(intCurrentNumberOfDevices) = sr.ReadLine
            strDevice_Socket_LastErrorMsgVariable(intCurrentNumberOfDevices) = sr.ReadLine
        End If
        If strDeviceType(intCurrentNumberOfDevices) = "COMPort" Then
            ' COMPort devices use the same flag, count, prefix and suffix sequence as Socket
            ' devices, preceded by port ID and port settings, but without the command and status
            ' lines, for 8 lines in all.
            strDevice_COMPort_PortID(intCurrentNumberOfDevices) = sr.ReadLine
            strDevice_COMPort_PortSettings(intCurrentNumberOfDevices) = sr.ReadLine
            strInputString = sr.ReadLine
            If strInputString = "y" Then
                bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = True
            Else
                bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = False
            End If
            strInputString = sr.ReadLine
            If IsNumeric(strInputString) Then
                intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfDevices) = strInputString
            Else
                MsgBox("error nonumeric searchmethodNumberOFChars count" & strInputString)
            End If
            strInputString = sr.ReadLine
            If strInputString = "y" Then
                bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = True
            Else
                bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = False
            End If
            strDevice_COMPort_SearchMethodPrefix_Prefix(intCurrentNumberOfDevices) = sr.ReadLine
            strInputString = sr.ReadLine
            If strInputString = "y" Then
                bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = True
            Else
                bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = False
            End If
            strDevice_COMPort_SearchMethodSuffix_Suffix(intCurrentNumberOfDevices) = sr.ReadLine

        End If
        If strDeviceType(intCurrentNumberOfDevices) = "ReadFromFile" Then
            ' ReadFromFile devices take five lines: file spec, search method, compare value, scan
            ' rate and a delete-after-read flag.
            strDevice_ReadFromFile_FileSpec(intCurrentNumberOfDevices) = sr.ReadLine
            strDevice_ReadFromFile_SearchMethod(intCurrentNumberOfDevices) = sr.ReadLine
            strDevice_ReadFromFile_CompareToValue(intCurrentNumberOfDevices) = sr.ReadLine
            strDevice_ReadFromFile_ScanRate(intCurrentNumberOfDevices) = sr.ReadLine
            strDevice_ReadFromFile_DeleteFileAfterRead(intCurrentNumberOfDevices) = sr.ReadLine
        End If
        strInputString = sr.ReadLine
        GoTo toploop11

exitloop11:
        sr.Close()
        '********************************
        'load variables
        '********************************
        DirName = "c:\PlantWatchConfig\pwVariable.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        intCurrentNumberOfVars = 0
        strInputString = sr.ReadLine
toploop13:
        If strInputString Is Nothing Then GoTo exitloop13
        intCurrentNumberOfVars = intCurrentNumberOfVars + 1
        If intCurrentNumberOfVars = 87 Then intLoopCounter = intLoopCounter
        ' A variable record is nine lines: name, description, type, array length, OPC group name,
        ' OPC address, IO rack, IO slot and IO input. Every record carries all nine, whatever its
        ' type, so OPC-only or IO-only fields are still present as lines.
        strVarName(intCurrentNumberOfVars) = strInputString
        strVarDescription(intCurrentNumberOfVars) = sr.ReadLine
        strVarType(intCurrentNumberOfVars) = sr.ReadLine
        If strVarType(intCurrentNumberOfVars) <> "OPC" And strVarType(intCurrentNumberOfVars) <> "Local" And strVarType(intCurrentNumberOfVars) <> "Array" Then
            intLoopCounter = intLoopCounter
        End If
        strVarArrayLength(intCurrentNumberOfVars) = sr.ReadLine ' v3.5.3.2 added array to indicate array data
        strVarOPCGroupName(intCurrentNumberOfVars) = sr.ReadLine
        strVarOPCAddress(intCurrentNumberOfVars) = sr.ReadLine
        strVarIORack(intCurrentNumberOfVars) = sr.ReadLine
        strVarIOSlot(intCurrentNumberOfVars) = sr.ReadLine
        strVarIOInput(intCurrentNumberOfVars) = sr.ReadLine
        strInputString = sr.ReadLine
        GoTo toploop13
exitloop13:
        sr.Close()

        ' Runs only after the variable file is closed and intCurrentNumberOfVars holds the number
        ' of variables read from the file.
        AddSystemVariables()
        '********************************
        'load racks
        '********************************
        If Dir("c:\PlantWatchConfig\pwIO.txt") <> "" Then
            ' The IO rack file is optional; when it is absent, a message is shown and the rack
            ' count and rack arrays keep their previous values.
            DirName = "c:\PlantWatchConfig\pwIO.txt"
            ReadInConfig_DebugData = "Opening " & DirName
            sr = New IO.StreamReader(DirName)

            strInputString = sr.ReadLine
            ' The first line is the rack count, converted implicitly to Integer; a non-numeric
            ' value raises an error and ends the load in Err_Handler.
            intCurrentNumberOfRacks = strInputString

            For intLoopCounter = 1 To intCurrentNumberOfRacks
                strInputString = sr.ReadLine
                ' Each rack is 13 lines: disabled flag, rack number, IP address, input poll rate
                ' and communication timeout, then eight slot type lines. All values are trimmed,
                ' so leading or trailing spaces in the file are dropped.
                strIORackDisabled(intLoopCounter) = Trim(strInputString)
                strInputString = sr.ReadLine
                strIORackNumber(intLoopCounter) = Trim(strInputString)
                strInputString = sr.ReadLine
                strIORackIP(intLoopCounter) = Trim(strInputString)
                strInputString = sr.ReadLine
                strIORackReadInputsPollRate(intLoopCounter) = Trim(strInputString)
                strInputString = sr.ReadLine
                strIORackCommunicationTimeout(intLoopCounter) = Trim(strInputString)

                ' Always exactly eight slots per rack, so a three-rack file needs 1 + 3 × 13 = 40
                ' lines.
                For intLoopCounter2 = 1 To 8
                    strInputString = sr.ReadLine
                    strIOSlotType(intLoopCounter, intLoopCounter2) = Trim(strInputString)
                Next
            Next
            sr.Close()
        Else
            MsgBox("Not an error, but no pwIo.txt file")
        End If
        '********************************
        'load opc info
        '********************************
        DirName = "c:\PlantWatchConfig\pwOPCGroups.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        intCurrentNumberOf_OPC_Groups = 0
        ' The first line is the global OPC enabled flag and the second is read and discarded; the
        ' third is the first group name, which serves as the priming read for the loop.
        strOPCEnabled = sr.ReadLine
        strInputString = sr.ReadLine
        strInputString = sr.ReadLine
toploop14:
        If strInputString Is Nothing Then GoTo exitloop14

        intCurrentNumberOf_OPC_Groups = intCurrentNumberOf_OPC_Groups + 1

        ' A group record is five lines: name, description, server name, server description and
        ' refresh rate. The server fields are what the server list at the end of this method is
        ' built from.
        strOPC_Group_Name(intCurrentNumberOf_OPC_Groups) = strInputString
        strOPC_Group_Description(intCurrentNumberOf_OPC_Groups) = sr.ReadLine
        strOPC_Group_Server(intCurrentNumberOf_OPC_Groups) = sr.ReadLine
        strOPC_Group_Server_Description(intCurrentNumberOf_OPC_Groups) = sr.ReadLine
        strOPC_Group_RefreshRate(intCurrentNumberOf_OPC_Groups) = sr.ReadLine

        strInputString = sr.ReadLine

        GoTo toploop14

exitloop14:
        sr.Close()
        '*******************************************************
        'load dbbrowser database
        '*******************************************************
        DirName = "c:\PlantWatchConfig\pwDBBDatabase.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        intCurrentNumberOfDBBDatabases = 0
        ' The first line of the database file is discarded and the second is the first database
        ' name, which serves as the priming read.
        strInputString = sr.ReadLine

        strInputString = sr.ReadLine


        Do Until strInputString Is Nothing
            intCurrentNumberOfDBBDatabases = intCurrentNumberOfDBBDatabases + 1
            ' A database record is thirteen lines: name, description, connection string, timeout,
            ' SQL or ODBC type, test query, test query period, disabled flag, and the command and
            ' status lines for use flag, start, stop, status and last error message.
            strDBB_Database_Name(intCurrentNumberOfDBBDatabases) = strInputString
            strDBB_Database_Description(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_ConnectionString(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_Timeout(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_ConnectionTestQuery(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_ConnectionTestQuery_Period(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_Disabled(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_UseCommandAndStatusVariables(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_StartCommandVariable(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_StopCommandVariable(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_StatusVariable(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_LastErrorMsgVariable(intCurrentNumberOfDBBDatabases) = sr.ReadLine

            If strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = "" Then
            End If
            ' Whatever type the file holds, each database ends up with the type "NativeSQL"; the
            ' line is still read from the file so the record stays thirteen lines long.
            strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = "NativeSQL" '3.5.3.5 this is the only type now, so return the legacy to the only type.

            strInputString = sr.ReadLine


        Loop


        sr.Close()
        '*******************************************************
        'load traceability database config info
        '*******************************************************
        If Dir("c:\PlantWatchConfig\pwTraceDatabase.txt") = "" Then
        Else
            ' Optional: when the file is absent, the seven traceability settings keep their
            ' previous values before the normalising steps below. When present, it is seven lines:
            ' enabled flag, connection string and five command and status lines.
            DirName = "c:\PlantWatchConfig\pwTraceDatabase.txt"
            ReadInConfig_DebugData = "Opening " & DirName
            sr = New IO.StreamReader(DirName)

            strTraceabilityEnabled = sr.ReadLine
            strTraceDB_ConnectionString = sr.ReadLine
            strTraceDB_UseCommandAndStatusVariables = sr.ReadLine
            strTraceDB_StartCommandVariable = sr.ReadLine
            strTraceDB_StopCommandVariable = sr.ReadLine
            strTraceDB_StatusVariable = sr.ReadLine
            strTraceDB_LastErrorMsgVariable = sr.ReadLine
        End If
        ' Normalises the enabled flag: any value that is "yes" in some letter case is kept as it
        ' is, and anything else, including an empty string, becomes "No". Example: "YES" stays
        ' "YES", while "true" becomes "No".
        If LCase(strTraceabilityEnabled) <> "yes" And LCase(strTraceabilityEnabled) <> "yes" Then strTraceabilityEnabled = "No"
        ' Gives an empty connection string a built-in default that points at a local SQL Server
        ' Express instance, so later code always has some connection string to use.
        If strTraceDB_ConnectionString = "" Then
            strTraceDB_ConnectionString = "Data Source=localhost\SQLEXPRESS;initial Catalog=PW;Integrated Security=SSPI"
        End If

        sr.Close()
        '*******************************************************
        'load BC printer config info
        '*******************************************************
        DirName = "c:\PlantWatchConfig\pwBCPrinter.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        intCurrentNumberOfBCPrinters = 0
        ' The first line of the printer file is discarded and the second is the first printer
        ' name. Each printer is eleven lines: name, description, type, four COM port settings,
        ' socket IP address and port, and a disabled flag; both the COM and socket fields are
        ' present whatever the type.
        strInputString = sr.ReadLine

        strInputString = sr.ReadLine
        Do Until strInputString Is Nothing
            intCurrentNumberOfBCPrinters = intCurrentNumberOfBCPrinters + 1
            strBCPrinter_Name(intCurrentNumberOfBCPrinters) = strInputString
            strBCPrinter_Description(intCurrentNumberOfBCPrinters) = sr.ReadLine
            strBCPrinter_Type(intCurrentNumberOfBCPrinters) = sr.ReadLine
            strBCPrinter_COMPort_PortID(intCurrentNumberOfBCPrinters) = sr.ReadLine
            strBCPrinter_COMPort_Baudrate(intCurrentNumberOfBCPrinters) = sr.ReadLine
            strBCPrinter_COMPort_DataBits(intCurrentNumberOfBCPrinters) = sr.ReadLine
            strBCPrinter_COMPort_Parity(intCurrentNumberOfBCPrinters) = sr.ReadLine
            strBCPrinter_COMPort_StopBits(intCurrentNumberOfBCPrinters) = sr.ReadLine
            strBCPrinter_Socket_IPAddress(intCurrentNumberOfBCPrinters) = sr.ReadLine
            strBCPrinter_Socket_PortID(intCurrentNumberOfBCPrinters) = sr.ReadLine
            strBCPrinter_Disabled(intCurrentNumberOfBCPrinters) = sr.ReadLine

            strInputString = sr.ReadLine
        Loop


        sr.Close()
        '*******************************************************
        'load gui
        '*******************************************************
        DirName = "c:\PlantWatchConfig\pwGUI.txt"
        ReadInConfig_DebugData = "Opening " & DirName
        sr = New IO.StreamReader(DirName)

        ' The GUI file starts with the startup screen name, a discarded line and the screen count,
        ' which is converted implicitly to Integer, so a non-numeric count ends the load in
        ' Err_Handler.
        strGUIStartupScreen = sr.ReadLine
        strInputString = sr.ReadLine
        strInputString = sr.ReadLine
        intCurrentNumberOfGUIs = strInputString
        For intLoopCounter = 1 To intCurrentNumberOfGUIs
            ' Each screen starts with name, description and background color. Then come six
            ' control groups in fixed order: buttons, labels, inputs, images, listboxes and
            ' dropdowns. Each group begins with two lines, a discarded one and a count, followed
            ' by that many fixed-size records.
            strGUI_Name(intLoopCounter) = sr.ReadLine
            strGUI_Description(intLoopCounter) = sr.ReadLine
            strGUI_BackGroundColor(intLoopCounter) = sr.ReadLine
            strInputString = sr.ReadLine
            strInputString = sr.ReadLine
            intGUI_NumberOf_Used_Buttons(intLoopCounter) = strInputString
            For intLoopCounter2 = 1 To intGUI_NumberOf_Used_Buttons(intLoopCounter)
                ' Each button is 18 lines. Example: a screen with 2 buttons and no other controls
                ' takes 3 + (2 + 36) + 5 × 2 = 51 lines, because every empty group still needs its
                ' two header lines.
                strGUI_Button_Name(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Button_Description(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Button_Xposition(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Button_Yposition(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Button_Width(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Button_FGColor(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Button_BGColor(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Button_Font(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Button_Type(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Button_ScreenChange_ScreenName(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Button_ExecuteLogic_LogicName(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Button_ExecuteLogic_DeviceValue_SourceType(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Button_ExecuteLogic_DeviceValue_DataType(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Button_ExecuteLogic_DeviceValue(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Button_SetToValue_Variable(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Button_SetToValue_Value(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Button_SecurityLevel(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Button_HideVariable(intLoopCounter, intLoopCounter2) = sr.ReadLine
            Next
            strInputString = sr.ReadLine
            strInputString = sr.ReadLine
            intGUI_NumberOf_Used_Labels(intLoopCounter) = strInputString
            For intLoopCounter2 = 1 To intGUI_NumberOf_Used_Labels(intLoopCounter)
                ' Labels take 13 lines each and inputs 12; both end with a hide variable, and
                ' inputs add a keypad variable after it.
                strGUI_Label_Name(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Label_Description(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Label_Xposition(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Label_Yposition(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Label_Width(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Label_FGColor(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Label_BGColor(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Label_Font(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Label_Source(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Label_Source_SourceType(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Label_FGColorVariable(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Label_BGColorVariable(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Label_HideVariable(intLoopCounter, intLoopCounter2) = sr.ReadLine
            Next
            strInputString = sr.ReadLine
            strInputString = sr.ReadLine
            intGUI_NumberOf_Used_Inputs(intLoopCounter) = strInputString
            For intLoopCounter2 = 1 To intGUI_NumberOf_Used_Inputs(intLoopCounter)
                strGUI_Input_Name(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Input_Description(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Input_Xposition(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Input_Yposition(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Input_Width(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Input_FGColor(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Input_BGColor(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Input_Font(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Input_Variable(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Input_SecurityLevel(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Input_HideVariable(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Input_UseKeypadVariable(intLoopCounter, intLoopCounter2) = sr.ReadLine
            Next
            strInputString = sr.ReadLine
            strInputString = sr.ReadLine
            intGUI_NumberOf_Used_Images(intLoopCounter) = strInputString
            For intLoopCounter2 = 1 To intGUI_NumberOf_Used_Images(intLoopCounter)
                ' Each image is 25 lines: position and size, a source and source type, eight value
                ' and file path pairs, and a refresh-only-on-name-change flag. All eight pairs
                ' must be present even when fewer are used.
                strGUI_Image_Name(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Description(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Xposition(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Yposition(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Width(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Height(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Source(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Source_SourceType(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Source_Value1(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Source_Filepath1(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Source_Value2(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Source_Filepath2(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Source_Value3(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Source_Filepath3(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Source_Value4(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Source_Filepath4(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Source_Value5(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Source_Filepath5(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Source_Value6(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Source_Filepath6(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Source_Value7(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Source_Filepath7(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Source_Value8(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Source_Filepath8(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Image_Refresh_OnlyOnNameChange(intLoopCounter, intLoopCounter2) = sr.ReadLine
            Next
            strInputString = sr.ReadLine
            strInputString = sr.ReadLine
            intGUI_NumberOf_Used_Listboxes(intLoopCounter) = strInputString
            For intLoopCounter2 = 1 To intGUI_NumberOf_Used_Listboxes(intLoopCounter)
                ' Listboxes take 14 lines each and dropdowns 13; the two layouts are the same
                ' except that listboxes also have a height line.
                strGUI_Listbox_Name(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Listbox_Description(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Listbox_Xposition(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Listbox_Yposition(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Listbox_Width(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Listbox_Height(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Listbox_FGColor(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Listbox_BGColor(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Listbox_Font(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Listbox_Variable(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Listbox_Arraylength(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Listbox_OutputVariable(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Listbox_SecurityLevel(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Listbox_HideVariable(intLoopCounter, intLoopCounter2) = sr.ReadLine
            Next

            strInputString = sr.ReadLine
            strInputString = sr.ReadLine
            intGUI_NumberOf_Used_Dropdowns(intLoopCounter) = strInputString
            For intLoopCounter2 = 1 To intGUI_NumberOf_Used_Dropdowns(intLoopCounter)
                strGUI_Dropdown_Name(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Dropdown_Description(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Dropdown_Xposition(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Dropdown_Yposition(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Dropdown_Width(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Dropdown_FGColor(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Dropdown_BGColor(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Dropdown_Font(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Dropdown_Variable(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Dropdown_Arraylength(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Dropdown_OutputVariable(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Dropdown_SecurityLevel(intLoopCounter, intLoopCounter2) = sr.ReadLine
                strGUI_Dropdown_HideVariable(intLoopCounter, intLoopCounter2) = sr.ReadLine

            Next
        Next
        sr.Close()

        '********************************************************************
        'figure out how many opc server there are based on the opc group config
        '********************************************************************
        intCurrentNumberOf_OPC_Servers = 0
        ' Builds the distinct OPC server list from the groups in group order. Example: groups
        ' naming servers A, B and A produce servers A and B with a count of 2, and each server's
        ' description comes from the first group that names it.
        If intCurrentNumberOf_OPC_Groups > 0 Then
            For intLoopCounter = 1 To intCurrentNumberOf_OPC_Groups
                intLoopCounter3 = 0
                For intLoopCounter2 = 1 To intCurrentNumberOf_OPC_Servers
                    ' intLoopCounter3 acts as a found flag: it is set to 1 when the group's server
                    ' already appears in the list, and the scan does not stop early, so the whole
                    ' list is always checked.
                    If strOPC_Server(intLoopCounter2) = strOPC_Group_Server(intLoopCounter) Then
                        intLoopCounter3 = 1
                    End If
                Next
                If intLoopCounter3 = 0 Then
                    'new server, so add it
                    intCurrentNumberOf_OPC_Servers = intCurrentNumberOf_OPC_Servers + 1
                    strOPC_Server(intCurrentNumberOf_OPC_Servers) = strOPC_Group_Server(intLoopCounter)
                    strOPC_Server_Description(intCurrentNumberOf_OPC_Servers) = strOPC_Group_Server_Description(intLoopCounter)

                End If

            Next

        End If

        ' Ends the normal path so execution does not fall through into the error handler.
        Exit Sub
Err_Handler:
        Dim blah As Boolean = True
        ' ReadInConfig_DebugData holds the "Opening" text of the last file reached, so the message
        ' names the file whose open or read failed, not the exact line.
        MsgBox("Error on load of configuration = " & ReadInConfig_DebugData)
        ' Closes whichever file was open when the error occurred; the method then exits, leaving
        ' later sections unread.
        If sr IsNot Nothing Then sr.Close()
        Exit Sub
    End Sub

End Module
