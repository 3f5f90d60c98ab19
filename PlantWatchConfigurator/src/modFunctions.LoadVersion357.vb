Imports System.IO
Imports System.IO.Ports
Partial Module modFunctions

    ''' <summary>
    ''' Loads every configuration file from c:\PlantWatchConfig into the module-level arrays, in a
    ''' fixed order. Any exception jumps to CommonErrorHandler, which reports the last file named in
    ''' ReadInConfig_DebugData and leaves the sub. Every file after the failing one keeps whatever
    ''' it held before this call. Files opened without a Dir check are required: a missing one
    ''' throws on New StreamReader and stops the load at that point.
    ''' </summary>
    Public Sub LoadAllConfig_ForVersion357ofConfiguration()

        ' AAA and BBB are reused as the outer and inner counters of many separate sections below.
        ' Each For starts them afresh, so no section relies on the value another left behind.
        Dim AAA As Integer
        Dim BBB As Integer
        ' CLoop runs over the 30 cells of one logic chart, and later over the screens of the GUI
        ' file. The two uses never overlap.
        Dim CLoop As Integer
        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim LoadFileName As String
        ' In each list section DataString holds the line read ahead of a record. The loop can
        ' therefore test it for Nothing before it raises the record counter.
        Dim DataString As String
        ' Set to 0 before each group's scan and to 1 on a match. Only the 0 case adds a server to
        ' the list.
        Dim OPCFound As Integer
        ' Read from the module arrays before any file is opened, so it holds the name of the
        ' entity selected before this reload. The scan further down uses it to find the same
        ' entity again after the list may have been reordered.
        Dim FoundEntityNum As String = strEntityName(intCurrentEntityIndex)
        Dim FoundLocationNum As String = strLocationName(intCurrentLocationIndex)
        Dim FoundPlantNum As String = strPlantName(intCurrentPlantIndex)
        Dim FoundLineNum As String = strLineName(intCurrentLineIndex)
        ' Each of the five saved names is compared only against its own tier's list, so each
        ' selection is restored by name independently of the others.
        Dim FoundStationNum As String = strStationName(intCurrentStationIndex)
        ' Counts the non-blank level lines of one user at a time and is reset before each user.
        Dim NumberOfUsedSecurityLevels As Integer
        ' Receives lines that are skipped, or that must pass through CInt or Trim before they are
        ' stored.
        Dim Temp As String
        ' One reader serves every file in turn. On the normal path each section closes it before
        ' the next New, so at most one config file is held open at a time.
        Dim objReader As StreamReader

        ' Every failure below lands in this one handler: a missing required file, a non-numeric
        ' count passed to CInt, or an index past an array bound. The counter of the failing
        ' section has already been raised for the record it was reading, so that last record may
        ' be only partly filled.
        On Error GoTo CommonErrorHandler

        'Load the entity,location,plant,line,and station files ----------------------------------------------------
        '
        LoadFileName = "c:\PlantWatchConfig\pwEntity.txt"
        ' Set before the open, so the error message names this file if the open or any read below
        ' fails.
        ReadInConfig_DebugData = "Opening " & LoadFileName
        ' The StreamReader path constructor reads UTF-8 by default and honours a byte order mark,
        ' so a file saved with a BOM in another Unicode encoding still loads.
        objReader = New StreamReader(LoadFileName)
        ' Reset before reading so a reload replaces the list instead of appending to it. Entries
        ' past the new count keep values from earlier loads and must not be read.
        intCurrentNumberOfEntitys = 0
        ' Read ahead of the loop. An empty file returns Nothing here, so the loop body never runs
        ' and the count stays 0.
        DataString = objReader.ReadLine
        ' Records are fixed runs of lines whose first line is the name, and the loop ends when a
        ' name line reads Nothing at end of file. A record cut short stores Nothing in its missing
        ' fields instead of raising an error, and the next read then ends the loop.
        Do Until DataString Is Nothing
            ' Raised before the stores, so each record lands in the slot equal to the new count.
            ' The second record read goes to slot 2 and leaves the count at 2.
            intCurrentNumberOfEntitys = intCurrentNumberOfEntitys + 1
            ' Index 0 is never filled; records start at 1. Entity records are eight lines each.
            strEntityName(intCurrentNumberOfEntitys) = DataString
            strEntityDescription(intCurrentNumberOfEntitys) = objReader.ReadLine
            strEntityAddress1(intCurrentNumberOfEntitys) = objReader.ReadLine
            strEntityAddress2(intCurrentNumberOfEntitys) = objReader.ReadLine
            strEntityCity(intCurrentNumberOfEntitys) = objReader.ReadLine
            strEntityState(intCurrentNumberOfEntitys) = objReader.ReadLine
            strEntityZip(intCurrentNumberOfEntitys) = objReader.ReadLine
            strEntityCountry(intCurrentNumberOfEntitys) = objReader.ReadLine
            ' In a well-formed file this is the ninth line counted from the record's name, that is
            ' the next entity's name, or Nothing after the last record.
            DataString = objReader.ReadLine
        Loop
        ' Closing here releases the handle before the reader variable is given the next file. If a
        ' read above fails, the reader stays open until the handler closes it.
        objReader.Close()
        '
        LoadFileName = "c:\PlantWatchConfig\pwLocation.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        objReader = New StreamReader(LoadFileName)
        intCurrentNumberOfLocations = 0
        DataString = objReader.ReadLine
        Do Until DataString Is Nothing
            intCurrentNumberOfLocations = intCurrentNumberOfLocations + 1
            ' Location, plant, line and station records are three lines each: name, description,
            ' and the name of the owning record one tier up.
            strLocationName(intCurrentNumberOfLocations) = DataString
            strLocationDescription(intCurrentNumberOfLocations) = objReader.ReadLine
            ' The owning entity is kept as its name text rather than a slot number. Code that
            ' links a location to its entity must match this string against strEntityName.
            strLocationsAssociatedCompany(intCurrentNumberOfLocations) = objReader.ReadLine
            DataString = objReader.ReadLine
        Loop
        objReader.Close()
        '
        LoadFileName = "c:\PlantWatchConfig\pwPlant.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        objReader = New StreamReader(LoadFileName)
        intCurrentNumberOfPlants = 0
        DataString = objReader.ReadLine
        Do Until DataString Is Nothing
            intCurrentNumberOfPlants = intCurrentNumberOfPlants + 1
            strPlantName(intCurrentNumberOfPlants) = DataString
            strPlantDescription(intCurrentNumberOfPlants) = objReader.ReadLine
            ' The parent link is a location name, held as text in the same way as the location's
            ' link to its entity.
            strPlantsAssociatedLocation(intCurrentNumberOfPlants) = objReader.ReadLine
            DataString = objReader.ReadLine
        Loop
        objReader.Close()
        '
        LoadFileName = "c:\PlantWatchConfig\pwLine.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        objReader = New StreamReader(LoadFileName)
        intCurrentNumberOfLines = 0
        DataString = objReader.ReadLine
        Do Until DataString Is Nothing
            intCurrentNumberOfLines = intCurrentNumberOfLines + 1
            strLineName(intCurrentNumberOfLines) = DataString
            strLineDescription(intCurrentNumberOfLines) = objReader.ReadLine
            ' Holds the name of the plant this line belongs to, as text.
            strLinesAssociatedPlant(intCurrentNumberOfLines) = objReader.ReadLine
            DataString = objReader.ReadLine
        Loop
        objReader.Close()
        '
        LoadFileName = "c:\PlantWatchConfig\pwStation.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        objReader = New StreamReader(LoadFileName)
        intCurrentNumberOfStations = 0
        DataString = objReader.ReadLine
        Do Until DataString Is Nothing
            intCurrentNumberOfStations = intCurrentNumberOfStations + 1
            strStationName(intCurrentNumberOfStations) = DataString
            strStationDescription(intCurrentNumberOfStations) = objReader.ReadLine
            ' Holds the name of the line this station belongs to, as text.
            strStationsAssociatedLine(intCurrentNumberOfStations) = objReader.ReadLine
            DataString = objReader.ReadLine
        Loop
        objReader.Close()
        '
        'Find and set the current entity then the others will follow
        For AAA = 0 To intCurrentNumberOfEntitys
            ' The scan starts at 0, a slot the loaders never fill. When no name matches, the
            ' current index keeps its previous value.
            If strEntityName(AAA) = FoundEntityNum Then
                ' Exit For keeps the first match, so when two entities share a name the lower slot
                ' is selected.
                intCurrentEntityIndex = AAA
                Exit For
            End If
        Next AAA
        '
        'Find and set the current location then the others will follow
        For AAA = 0 To intCurrentNumberOfLocations
            If strLocationName(AAA) = FoundLocationNum Then
                intCurrentLocationIndex = AAA
                Exit For
            End If
        Next AAA
        '
        'Find and set the current Plant then the others will follow
        For AAA = 0 To intCurrentNumberOfPlants
            If strPlantName(AAA) = FoundPlantNum Then
                ' Each tier is matched on its own name only, not together with its parent. Two
                ' plants with the same name under different locations both match, and the lower
                ' slot wins.
                intCurrentPlantIndex = AAA
                Exit For
            End If
        Next AAA
        '
        'Find and set the current line then the others will follow
        For AAA = 0 To intCurrentNumberOfLines
            If strLineName(AAA) = FoundLineNum Then
                intCurrentLineIndex = AAA
                Exit For
            End If
        Next AAA
        '
        'Find and set the current Station then the others will follow
        For AAA = 0 To intCurrentNumberOfStations
            If strStationName(AAA) = FoundStationNum Then
                ' After these five scans each current index points either at a slot with the saved
                ' name or at its old number. If the file changed, that old number may now hold a
                ' different record.
                intCurrentStationIndex = AAA
                Exit For
            End If
        Next AAA

        'Load the Partnumber files ----------------------------------------------------
        '
        LoadFileName = "c:\PlantWatchConfig\pwBOMPart.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        ' The part file is required. A missing file throws here before the count is reset, so
        ' parts and every later section keep what they held before.
        objReader = New StreamReader(LoadFileName)
        intCurrentNumberOfPartnumbers = 0
        DataString = objReader.ReadLine
        Do Until DataString Is Nothing
            ' Part records are seven lines, so a file of 21 lines holds three parts.
            intCurrentNumberOfPartnumbers = intCurrentNumberOfPartnumbers + 1
            ' Part records are seven lines each.
            strPartnumberName(intCurrentNumberOfPartnumbers) = DataString
            strPartnumberDescription(intCurrentNumberOfPartnumbers) = objReader.ReadLine
            strPartnumberCompany(intCurrentNumberOfPartnumbers) = objReader.ReadLine
            ' The active, production, prototype and serialized flags are stored as the raw line
            ' text. No value is checked or converted here.
            strPartnumberIsActive(intCurrentNumberOfPartnumbers) = objReader.ReadLine
            strPartnumberIsProduction(intCurrentNumberOfPartnumbers) = objReader.ReadLine
            strPartnumberIsPrototype(intCurrentNumberOfPartnumbers) = objReader.ReadLine
            '
            strPartnumberIsSerialized(intCurrentNumberOfPartnumbers) = objReader.ReadLine
            DataString = objReader.ReadLine
        Loop
        objReader.Close()
        '
        LoadFileName = "c:\PlantWatchConfig\pwBOMsubpart.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        objReader = New StreamReader(LoadFileName)
        intCurrentNumberOfPartnumberSubparts = 0
        DataString = objReader.ReadLine
        Do Until DataString Is Nothing
            intCurrentNumberOfPartnumberSubparts = intCurrentNumberOfPartnumberSubparts + 1
            ' Subpart and attribute records name their parent part in the first line, so one part
            ' can own any number of them. Both are three lines each.
            strPartnumberSubpartPartAssociation(intCurrentNumberOfPartnumberSubparts) = DataString
            ' The subpart name and its quantity follow the parent part line. The quantity stays
            ' text, so a non-numeric quantity loads without error.
            strPartnumberSubpart(intCurrentNumberOfPartnumberSubparts) = objReader.ReadLine
            strPartnumberSubpartQuantity(intCurrentNumberOfPartnumberSubparts) = objReader.ReadLine
            DataString = objReader.ReadLine
        Loop
        objReader.Close()
        '
        LoadFileName = "c:\PlantWatchConfig\pwBOMAttribute.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        objReader = New StreamReader(LoadFileName)
        intCurrentNumberOfPartnumberAttributes = 0
        DataString = objReader.ReadLine
        Do Until DataString Is Nothing
            intCurrentNumberOfPartnumberAttributes = intCurrentNumberOfPartnumberAttributes + 1
            ' An attribute is a name and a description attached to the part named in the first
            ' line. Several attributes for one part are simply several records.
            strPartnumberAttributePartAssociation(intCurrentNumberOfPartnumberAttributes) = DataString
            strPartnumberAttributeName(intCurrentNumberOfPartnumberAttributes) = objReader.ReadLine
            strPartnumberAttributeDescription(intCurrentNumberOfPartnumberAttributes) = objReader.ReadLine
            DataString = objReader.ReadLine
        Loop
        objReader.Close()

        'Load the RtEF Data -----------------------------------
        '
        LoadFileName = "c:\PlantWatchConfig\pwRtEf_Routes.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        objReader = New StreamReader(LoadFileName)
        intCurrentNumberOfRtEf_Routes = 0
        DataString = objReader.ReadLine
        Do Until DataString Is Nothing
            intCurrentNumberOfRtEf_Routes = intCurrentNumberOfRtEf_Routes + 1
            ' Route records are three lines, operation records two, route operation records eleven
            ' and source operation records two. Route operations refer to their route, operation
            ' and station by name.
            strRtEf_Route_Name(intCurrentNumberOfRtEf_Routes) = DataString
            strRtEf_Route_Desc(intCurrentNumberOfRtEf_Routes) = objReader.ReadLine
            ' The version is kept as text and is not compared or converted here.
            strRtEf_Route_Version(intCurrentNumberOfRtEf_Routes) = objReader.ReadLine
            DataString = objReader.ReadLine
        Loop
        objReader.Close()
        '
        LoadFileName = "c:\PlantWatchConfig\pwRtEf_Operations.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        objReader = New StreamReader(LoadFileName)
        intCurrentNumberOfRtEf_Operations = 0
        DataString = objReader.ReadLine
        Do Until DataString Is Nothing
            intCurrentNumberOfRtEf_Operations = intCurrentNumberOfRtEf_Operations + 1
            ' Operation records are just a name and a description. A route operation record is
            ' what ties an operation to a route and a station.
            strRtEf_Operation_Name(intCurrentNumberOfRtEf_Operations) = DataString
            strRtEf_Operation_Desc(intCurrentNumberOfRtEf_Operations) = objReader.ReadLine
            DataString = objReader.ReadLine
        Loop
        objReader.Close()
        '
        LoadFileName = "c:\PlantWatchConfig\pwRtEf_RouteOps.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        objReader = New StreamReader(LoadFileName)
        intCurrentNumberOfRtEf_RouteOps = 0
        DataString = objReader.ReadLine
        Do Until DataString Is Nothing
            intCurrentNumberOfRtEf_RouteOps = intCurrentNumberOfRtEf_RouteOps + 1
            ' A route operation file of 22 lines holds two records, each a name line plus ten
            ' following lines.
            strRtEf_RouteOp_Name(intCurrentNumberOfRtEf_RouteOps) = DataString
            strRtEf_RouteOp_Desc(intCurrentNumberOfRtEf_RouteOps) = objReader.ReadLine
            ' Route, operation and station are stored as names, not slot numbers. The loader does
            ' not look them up in the route, operation or station lists.
            strRtEf_RouteOp_RouteName(intCurrentNumberOfRtEf_RouteOps) = objReader.ReadLine
            strRtEf_RouteOp_OperationName(intCurrentNumberOfRtEf_RouteOps) = objReader.ReadLine
            strRtEf_RouteOp_StationName(intCurrentNumberOfRtEf_RouteOps) = objReader.ReadLine
            ' Cycle time is stored as text, so a non-numeric entry is only noticed by code that
            ' later converts it.
            strRtEf_RouteOp_CycleTime(intCurrentNumberOfRtEf_RouteOps) = objReader.ReadLine
            ' The five X fields are read as raw lines in fixed order after the cycle time.
            strRtEf_RouteOp_XToScrap(intCurrentNumberOfRtEf_RouteOps) = objReader.ReadLine
            strRtEf_RouteOp_XToNewRoute(intCurrentNumberOfRtEf_RouteOps) = objReader.ReadLine
            strRtEf_RouteOp_XFromOtherRoute(intCurrentNumberOfRtEf_RouteOps) = objReader.ReadLine
            strRtEf_RouteOp_XFromOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = objReader.ReadLine
            strRtEf_RouteOp_XOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = objReader.ReadLine
            DataString = objReader.ReadLine
        Loop
        objReader.Close()
        '
        LoadFileName = "c:\PlantWatchConfig\pwRtEf_SourceOps.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        objReader = New StreamReader(LoadFileName)
        intCurrentNumberOfRtEf_SourceOps = 0
        DataString = objReader.ReadLine
        Do Until DataString Is Nothing
            intCurrentNumberOfRtEf_SourceOps = intCurrentNumberOfRtEf_SourceOps + 1
            ' The first line names the route operation this source belongs to, and the second
            ' names the source. Many sources may name the same route operation.
            strRtEf_SourceOp_AssociatedRouteOp(intCurrentNumberOfRtEf_SourceOps) = DataString
            strRtEf_SourceOp(intCurrentNumberOfRtEf_SourceOps) = objReader.ReadLine
            DataString = objReader.ReadLine
        Loop
        objReader.Close()

        'load the NetworkClient configuration ----------------------------------------------------
        '
        LoadFileName = "c:\PlantWatchConfig\pwServerConnections.txt"
        ' Optional file. Dir returns "" when the path does not exist, and the four settings then
        ' keep their earlier values. These are single values, not a list.
        If Dir(LoadFileName, FileAttribute.Normal) <> "" Then
            ReadInConfig_DebugData = "Opening " & LoadFileName
            ' A file shorter than four lines still loads. The missing settings are set to Nothing,
            ' replacing their earlier values.
            objReader = New StreamReader(LoadFileName)
            ' The enabled flag, the address and both ports are stored as text with no parsing.
            strNetworkClient_Enabled = objReader.ReadLine
            strNetworkClient_Server_IPAddress = objReader.ReadLine
            strNetworkClient_Server_TransmitPort = objReader.ReadLine
            strNetworkClient_Server_ReceivePort = objReader.ReadLine
            objReader.Close()
        End If

        'Load the Logging Configuration ----------------------------------------------------
        '
        LoadFileName = "c:\PlantWatchConfig\pwDebugLoggingSetup.txt"
        ' Optional file of eight single-line switches, left unchanged when the file is absent.
        If Dir(LoadFileName, FileAttribute.Normal) <> "" Then
            ReadInConfig_DebugData = "Opening " & LoadFileName
            objReader = New StreamReader(LoadFileName)
            ' As with the server settings, a short file sets its missing switches to Nothing.
            strLogging_Enabled = objReader.ReadLine
            strLogging_KeepLogFileOpen = objReader.ReadLine
            strLogging_LogicChart_Enabled = objReader.ReadLine
            strLogging_DetailedLogicChart_Enabled = objReader.ReadLine
            strLogging_Stack_Enabled = objReader.ReadLine
            strLogging_Device_Enabled = objReader.ReadLine
            strLogging_Variable_Enabled = objReader.ReadLine
            strLogging_NetworkClient_Enabled = objReader.ReadLine
            objReader.Close()
        End If

        'Load the user file ----------------------------------------------------
        '
        LoadFileName = "c:\PlantWatchConfig\pwUsers.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        objReader = New StreamReader(LoadFileName)
        Dim strTemp As String
        ' Read only to step past the first line; the next read replaces strTemp with the count.
        strTemp = objReader.ReadLine
        strTemp = objReader.ReadLine

        ' The first line of the users file is discarded and the second is the user count. CInt
        ' throws on an empty or non-numeric count, which stops the load with this file named.
        intCurrentNumberOf_SecurityUsers = CInt(strTemp)
        ' A count of 0 or less makes this loop run no times, and the file then needs only its
        ' first two lines. Each user takes 13 lines, so two users need 2 + 26 = 28 lines in all.
        For AAA = 1 To intCurrentNumberOf_SecurityUsers
            ' Name, password and timeout are kept as the raw line text; the password is stored
            ' exactly as read.
            Security_User_Name(AAA) = objReader.ReadLine
            Security_User_Password(AAA) = objReader.ReadLine
            Security_User_TimeoutPeriod(AAA) = objReader.ReadLine
            ' Reset per user so that one user's count does not add into the next.
            NumberOfUsedSecurityLevels = 0
            ' Each user has exactly ten level lines, blank or not, so a user record is always 13
            ' lines. Only non-blank entries are counted; levels filled in slots 1 and 4 give a
            ' count of 2 although the slots are not adjacent.
            For BBB = 1 To 10
                ' Levels are stored by slot, so blank slots stay in place and later levels keep
                ' their positions.
                Security_User_AssignedLevels(AAA, BBB) = objReader.ReadLine
                If Security_User_AssignedLevels(AAA, BBB) <> "" Then
                    NumberOfUsedSecurityLevels = NumberOfUsedSecurityLevels + 1
                End If
            Next BBB
            ' The count is stored as text, for example "2".
            Security_User_NumberOfAssignedLevels(AAA) = CStr(NumberOfUsedSecurityLevels)

        Next AAA
        objReader.Close()

        'Load the security levels file ----------------------------------------------------
        '
        LoadFileName = "c:\PlantWatchConfig\pwSecurityLevels.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        objReader = New StreamReader(LoadFileName)
        ' Counts only levels whose name line is not blank. A blank name with a description is not
        ' counted.
        intNumberOfUsedSecuritylevels = 0
        ' The file always holds ten name and description pairs. Past the end of the file ReadLine
        ' returns Nothing, which VB compares equal to "", so missing pairs count as unused levels
        ' instead of raising an error.
        For AAA = 1 To 10
            ' Two lines per level, name then description, so the file holds 20 lines in all.
            Security_Level_Name(AAA) = objReader.ReadLine
            Security_Level_Description(AAA) = objReader.ReadLine
            If Security_Level_Name(AAA) <> "" Then
                intNumberOfUsedSecuritylevels = intNumberOfUsedSecuritylevels + 1
            End If
        Next AAA
        objReader.Close()

        'Load the screen defaults file ----------------------------------------------------
        '
        LoadFileName = "c:\PlantWatchConfig\pwScreenDefaults.txt"
        ' Optional file of sixteen screen-default lines, left unchanged when the file is absent.
        If Dir(LoadFileName, FileAttribute.Normal) <> "" Then
            ReadInConfig_DebugData = "Opening " & LoadFileName
            ' A short file sets the missing screen defaults to Nothing.
            objReader = New StreamReader(LoadFileName)

            ' The first seven lines are width, height, the full-screen setting and four main-form
            ' colours, all kept as text.
            strGUIResolutionWidth = objReader.ReadLine
            strGUIResolutionHeight = objReader.ReadLine
            strGUIFullScreenResolution = objReader.ReadLine
            strGUIMainFormFGColor = objReader.ReadLine
            strGUIMainFormBGColor = objReader.ReadLine
            strGUIMainFormButtonFGColor = objReader.ReadLine
            strGUIMainFormButtonBGColor = objReader.ReadLine
            '
            strGUISmallFontName = objReader.ReadLine
            ' Each of the three font sizes takes a name, a size and a bold line, in small, medium,
            ' large order.
            strGUISmallFontSize = objReader.ReadLine
            strGUISmallFontBold = objReader.ReadLine
            strGUIMediumFontName = objReader.ReadLine
            strGUIMediumFontSize = objReader.ReadLine
            strGUIMediumFontBold = objReader.ReadLine
            strGUILargeFontName = objReader.ReadLine
            strGUILargeFontSize = objReader.ReadLine
            strGUILargeFontBold = objReader.ReadLine
            objReader.Close()
        End If

        'Load the pwLogic.txt config file ----------------------------------------------------
        '
        LoadFileName = "c:\PlantWatchConfig\pwLogic.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        ' pwLogic.txt is required. A failure inside it leaves devices, variables, I/O, OPC,
        ' database, printer and GUI data as they were, while charts read before the failure stay
        ' loaded.
        objReader = New StreamReader(LoadFileName)

        ' Each chart is a seven-line header followed by its 30 cells.
        intCurrentNumberOfLogics = 0
        ' The first chart's name. An empty file loads no charts.
        DataString = objReader.ReadLine
        Do Until DataString Is Nothing
            ' The chart is stored in the slot equal to the new count, and its cells go in row
            ' intCurrentNumberOfLogics of the two-dimensional cell arrays.
            intCurrentNumberOfLogics = intCurrentNumberOfLogics + 1
            If intCurrentNumberOfLogics = 48 Then
                intCurrentNumberOfLogics = 48
            End If
            ' The header is the name plus six lines: description, station, device name,
            ' control-character switch, prefix and suffix.
            strLogicName(intCurrentNumberOfLogics) = DataString
            strLogicDescription(intCurrentNumberOfLogics) = objReader.ReadLine
            ' Station and device are kept as names, not slot numbers.
            strLogicStation(intCurrentNumberOfLogics) = objReader.ReadLine
            strLogicAssociatedDeviceName(intCurrentNumberOfLogics) = objReader.ReadLine
            strLogicControlCharsEnabled(intCurrentNumberOfLogics) = objReader.ReadLine
            strLogicControlCharsPrefix(intCurrentNumberOfLogics) = objReader.ReadLine
            strLogicControlCharsSuffix(intCurrentNumberOfLogics) = objReader.ReadLine

            ' A chart always holds exactly 30 cells in the file, used or not. Each cell starts
            ' with one line that is read and not kept, followed by name, description and type. The
            ' type decides how many more lines belong to the cell. A type matched by none of the
            ' blocks below reads nothing more, so the next cell's first line must follow its type
            ' line directly.
            For CLoop = 1 To 30
                ' This line is discarded. DataString is read again after all 30 cells, before the
                ' chart loop tests it, so this value never ends the chart loop.
                DataString = objReader.ReadLine
                ' Cell fields are indexed by chart and cell, so cell 5 of chart 2 is element (2,
                ' 5) of every cell array.
                strLogicCellName(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                strLogicCellDescription(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                ' The type line is the only one whose value changes how many lines follow. Every
                ' other field is stored without being inspected.
                strLogicCellType(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                ' Type names are compared exactly and case-sensitively. A cell written as
                ' "actionbirth" would read no extra lines and put every later line of the file out
                ' of step. Extra line counts by type are: ActionBirth 13, ActionLotManagement 12,
                ' ActionConsumeMaterial 14, ActionUnconsumeMaterial 10, ActionCollectDataPoint 17,
                ' ActionPartXfer 10, If 7, IfThen 9, Math 12 and FileManager 21. They continue
                ' with SubString 7, List 8, ActionWriteToDevice 8, ActionWriteToOPC 9,
                ' ActionWriteToIO 5, ActionWriteToFile 10, ActionReadFromFile 12, ActionTriggerExe
                ' 10 and ScreenControl 3. DBBrowser, StoredProcedure and PrintBarcode add child
                ' rows on top of their fixed lines.
                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "ActionBirth" Then
                    ' An ActionBirth cell takes 4 + 13 = 17 lines. A chart whose 30 cells all have
                    ' types no block matches takes 7 + 30 × 4 = 127 lines before the next chart's
                    ' name.
                    strLogicCell_Birth_PartNumber_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Birth_PartNumber(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    ' Most fields come in pairs, a _Type line followed by its value line, read in
                    ' that order.
                    strLogicCell_Birth_PartProducer_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Birth_PartProducer(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Birth_PartSerialNumber(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayLength(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Birth_LotQuantity_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Birth_LotQuantity(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Birth_StatusVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                End If

                ' A lot-management cell takes 4 + 12 = 16 lines.
                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "ActionLotManagement" Then
                    strLogicCell_LotManagement_PartNumber_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_LotManagement_PartNumber(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_LotManagement_PartProducer_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_LotManagement_PartProducer(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_LotManagement_PartSerialNumber_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_LotManagement_PartSerialNumber(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_LotManagement_LotQuantity_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_LotManagement_LotQuantity(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    ' The action, auto-birth, result and status lines follow the four
                    ' type-and-value pairs.
                    strLogicCell_LotManagement_Action(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_LotManagement_AutoBirth(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_LotManagement_ResultVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_LotManagement_StatusVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                End If

                ' A consume cell takes 4 + 14 = 18 lines: the consumed part first, then a BOM
                ' check line, then the parent part.
                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "ActionConsumeMaterial" Then
                    strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_PartNumber(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    ' The BOM check line sits between the consumed material's eight lines and the
                    ' parent's four.
                    strLogicCell_Consume_BOMCheck(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Consume_Parent_PartNumber_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Consume_Parent_PartNumber(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Consume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Consume_Parent_SerialNumber(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Consume_StatusVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                End If

                ' An unconsume cell starts with a mode line before its part pairs, 4 + 10 = 14
                ' lines in all.
                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "ActionUnconsumeMaterial" Then
                    strLogicCell_Unconsume_Mode(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Unconsume_Parent_PartNumber_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Unconsume_Parent_PartNumber(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Unconsume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Unconsume_Parent_SerialNumber(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Unconsume_StatusVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                End If

                ' A collect-data-point cell takes 4 + 17 = 21 lines. Value and name each have a
                ' type-and-value pair plus start-index and length pairs, followed by the part
                ' number pair, the serial number pair and the status line.
                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "ActionCollectDataPoint" Then
                    strLogicCell_CollectDataPoint_Value_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_CollectDataPoint_Value(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayLength_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayLength(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_CollectDataPoint_Name_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_CollectDataPoint_Name(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayLength_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayLength(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_CollectDataPoint_PartNumber_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_CollectDataPoint_PartNumber(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_CollectDataPoint_PartSerialNumber_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_CollectDataPoint_PartSerialNumber(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_CollectDataPoint_StatusVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                End If

                ' Transfer type, two check lines, route and route operation come before the part
                ' pairs. The route values are names.
                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "ActionPartXfer" Then
                    strLogicCell_PartXfer_XferType(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_PartXfer_CheckCurrentLocation(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_PartXfer_CheckPartRouteAccess(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_PartXfer_Route(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_PartXfer_RouteOp(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_PartXfer_PartNumber_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_PartXfer_PartNumber(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_PartXfer_PartSerialNumber_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_PartXfer_PartSerialNumber(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_PartXfer_StatusVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                End If

                ' An If cell takes 4 + 7 = 11 lines. The two contains variables sit between the
                ' operator and the compared-to pair.
                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "If" Then
                    strLogicCell_If_Source_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_If_Source_(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_If_CompareOperator(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_If_ContainsStartPositionVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_If_ContainsInstanceCountVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_If_ComparedTo_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_If_ComparedTo(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                End If

                ' An IfThen cell reads its comparison, then a result source, an operator and an
                ' output variable, 4 + 9 = 13 lines.
                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "IfThen" Then
                    strLogicCell_IfThen_Source_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_IfThen_Source_(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_IfThen_CompareOperator(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_IfThen_ComparedTo_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_IfThen_ComparedTo(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_IfThen_ResultSource_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_IfThen_ResultSource_(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_IfThen_ResultOperator(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_IfThen_ResultOutputVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                End If

                ' A Math cell holds two sources, an operator, the target variable with its index,
                ' and a clear start and length, 4 + 12 = 16 lines.
                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "Math" Then
                    strLogicCell_Math_Source_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Math_Source(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Math_Source_ArrayIndex_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Math_Source_ArrayIndex(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Math_Source2_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Math_Source2(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Math_Operator(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Math_Variable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Math_Variable_ArrayIndex_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Math_Variable_ArrayIndex(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Math_ClearStartIndex(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_Math_ClearLength(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                End If

                ' A FileManager cell takes 4 + 21 = 25 lines. Source and destination each come as
                ' prefix, body and suffix pairs, followed by operator, search pattern and status,
                ' then the result variable pairs.
                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "FileManager" Then
                    strLogicCell_FileManager_SourcePrefix_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_FileManager_SourcePrefix(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_FileManager_Source_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_FileManager_Source(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_FileManager_SourceSuffix_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_FileManager_SourceSuffix(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_FileManager_DestPrefix_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_FileManager_DestPrefix(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_FileManager_Dest_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_FileManager_Dest(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_FileManager_DestSuffix_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_FileManager_DestSuffix(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_FileManager_Operator(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_FileManager_DirSearchPattern(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_FileManager_StatusVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    '
                    strLogicCell_FileManager_ResultVariable_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    ' The six result variable lines are the last part of the FileManager block.
                    strLogicCell_FileManager_ResultVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayLength(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine

                End If

                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "DBBrowser" Then
                    ' This counter is not zeroed in this method. Each DBBrowser cell takes the
                    ' next number and stores it as its ChildIndex. The child arrays are indexed by
                    ' that number, and AssociatedLogicChart and AssociatedLogicCell record the way
                    ' back from the number to the chart and cell.
                    CurrentNumberOfDBBrowsers = CurrentNumberOfDBBrowsers + 1
                    ' The number is stored as text, so code reading the cell converts it back to
                    ' find the cell's child rows.
                    strLogicCell_DBBrowser_ChildIndex(intCurrentNumberOfLogics, CLoop) = CStr(CurrentNumberOfDBBrowsers)
                    ' Chart and cell are stored as text under the DBBrowser number. With the
                    ' counter at 4 on arrival, this cell gets "5", and row 5 of these arrays holds
                    ' its chart and cell numbers.
                    strLogicCell_DBBrowser_AssociatedLogicChart(CurrentNumberOfDBBrowsers) = CStr(intCurrentNumberOfLogics)
                    strLogicCell_DBBrowser_AssociatedLogicCell(CurrentNumberOfDBBrowsers) = CStr(CLoop)
                    ' Eleven fixed lines, from connection through result variable, come before the
                    ' child count line.
                    strLogicCell_DBBrowser_DatabaseConnection(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_DBBrowser_Database(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_DBBrowser_Table(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_DBBrowser_Command(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    ' The arrays flag, the start and length pairs and the result variable are
                    ' stored as raw text.
                    strLogicCell_DBBrowser_ArraysAreUsed(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_DBBrowser_ArrayStart_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_DBBrowser_ArrayStart_Value(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_DBBrowser_ArrayLength_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_DBBrowser_ArrayLength_Value(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_DBBrowser_UseResultVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_DBBrowser_ResultVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    ' The child count must be a whole-number string. An empty or non-numeric line
                    ' makes CInt throw and ends the whole load in the handler. A count of 0 reads
                    ' no child lines.
                    strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    ' Each child row is six lines, so a cell with a count of 3 uses 12 fixed lines
                    ' plus 18 child lines.
                    For BBB = 1 To CInt(strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, CLoop))
                        ' Child rows are indexed by the DBBrowser number, not by chart and cell,
                        ' so rows of different cells never share a row index.
                        strLogicCell_DBBrowserChild_Variable(CurrentNumberOfDBBrowsers, BBB) = objReader.ReadLine
                        strLogicCell_DBBrowserChild_Column(CurrentNumberOfDBBrowsers, BBB) = objReader.ReadLine
                        strLogicCell_DBBrowserChild_ColumnType(CurrentNumberOfDBBrowsers, BBB) = objReader.ReadLine
                        strLogicCell_DBBrowserChild_ColumnLength(CurrentNumberOfDBBrowsers, BBB) = objReader.ReadLine
                        strLogicCell_DBBrowserChild_Operator(CurrentNumberOfDBBrowsers, BBB) = objReader.ReadLine
                        strLogicCell_DBBrowserChild_Condition(CurrentNumberOfDBBrowsers, BBB) = objReader.ReadLine
                    Next BBB
                End If

                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "StoredProcedure" Then
                    ' Numbered like the DBBrowser counter: it is not zeroed here, and the number
                    ' links the cell to its child rows and back to its chart and cell.
                    intCurrentNumberOfStoredProcedures = intCurrentNumberOfStoredProcedures + 1
                    ' These three assignments pass the numbers without CStr, unlike the DBBrowser
                    ' block, so the element types of these arrays decide any conversion.
                    strLogicCell_StoredProcedure_ChildIndex(intCurrentNumberOfLogics, CLoop) = intCurrentNumberOfStoredProcedures
                    strLogicCell_StoredProcedure_AssociatedLogicChart(intCurrentNumberOfStoredProcedures) = intCurrentNumberOfLogics
                    strLogicCell_StoredProcedure_AssociatedLogicCell(intCurrentNumberOfStoredProcedures) = CLoop
                    strLogicCell_StoredProcedure_DatabaseConnection(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_StoredProcedure_Name(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    ' Both counts are read before any child line, so the input and result loops
                    ' know their lengths. Each count passes through CInt and throws into the
                    ' handler if blank or non-numeric.
                    strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_StoredProcedure_Status(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    ' All inputs come before all results, at five lines per input and three per
                    ' result. For example, 2 inputs and 1 result take 13 lines after the five
                    ' fixed ones.
                    For BBB = 1 To CInt(strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, CLoop))
                        ' Inputs are five lines each: name, data source type, data source, data
                        ' type and length.
                        strLogicCell_StoredProcedureChild_Input_Name(intCurrentNumberOfStoredProcedures, BBB) = objReader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataSourceType(intCurrentNumberOfStoredProcedures, BBB) = objReader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataSource(intCurrentNumberOfStoredProcedures, BBB) = objReader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataType(intCurrentNumberOfStoredProcedures, BBB) = objReader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataLength(intCurrentNumberOfStoredProcedures, BBB) = objReader.ReadLine
                    Next BBB
                    For BBB = 1 To CInt(strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, CLoop))
                        ' Results are three lines each: name, data type and target variable.
                        strLogicCell_StoredProcedureChild_Result_Name(intCurrentNumberOfStoredProcedures, BBB) = objReader.ReadLine
                        strLogicCell_StoredProcedureChild_Result_DataType(intCurrentNumberOfStoredProcedures, BBB) = objReader.ReadLine
                        strLogicCell_StoredProcedureChild_Result_Variable(intCurrentNumberOfStoredProcedures, BBB) = objReader.ReadLine
                    Next BBB
                End If

                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "PrintBarcode" Then
                    ' Numbered like DBBrowser and StoredProcedure cells, with its own counter that
                    ' this method does not zero.
                    intCurrentNumberOfPrintBarCodes = intCurrentNumberOfPrintBarCodes + 1
                    strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, CLoop) = CStr(intCurrentNumberOfPrintBarCodes)
                    strLogicCell_PrintBarcode_AssociatedLogicChart(intCurrentNumberOfPrintBarCodes) = intCurrentNumberOfLogics
                    strLogicCell_PrintBarcode_AssociatedLogicCell(intCurrentNumberOfPrintBarCodes) = CLoop
                    ' Printer name and field count come first, and the count decides how many
                    ' field records follow.
                    strLogicCell_PrintBarcode_PrinterName(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    '
                    I = CInt(strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, CLoop))
                    ' A count of 0 reads no field lines. A blank or non-numeric count throws into
                    ' the handler.
                    J = CInt(strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, CLoop))
                    '
                    For BBB = 1 To J
                        ' Each field has six common lines and then extra lines by type: Text 4,
                        ' Data Matrix 8, Code 39 5 and Box 5. A Text field and a Box field
                        ' together take 10 + 11 = 21 lines after the two header lines.
                        strLogicCell_PrintBarcodeChild_FieldName(I, BBB) = objReader.ReadLine
                        strLogicCell_PrintBarcodeChild_FieldType(I, BBB) = objReader.ReadLine
                        strLogicCell_PrintBarcodeChild_PositionX(I, BBB) = objReader.ReadLine
                        strLogicCell_PrintBarcodeChild_PositionY(I, BBB) = objReader.ReadLine
                        strLogicCell_PrintBarcodeChild_SourceType(I, BBB) = objReader.ReadLine
                        strLogicCell_PrintBarcodeChild_Source(I, BBB) = objReader.ReadLine
                        ' The field type is compared exactly. A type matched by none of the four
                        ' tests reads only the six common lines.
                        If strLogicCell_PrintBarcodeChild_FieldType(I, BBB) = "Text" Then
                            strLogicCell_PrintBarcodeChild_Text_FontName(I, BBB) = objReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Orientation(I, BBB) = objReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Height(I, BBB) = objReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Width(I, BBB) = objReader.ReadLine
                        End If
                        ' A Data Matrix field adds orientation, cell height, ECC, columns, rows,
                        ' character set, the non-printable flag and aspect ratio.
                        If strLogicCell_PrintBarcodeChild_FieldType(I, BBB) = "Data Matrix" Then
                            strLogicCell_PrintBarcodeChild_DMX_Orientation(I, BBB) = objReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_CellHeight(I, BBB) = objReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_ECC(I, BBB) = objReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_Columns(I, BBB) = objReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_Rows(I, BBB) = objReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_CharSet(I, BBB) = objReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_NonPrintableFlag(I, BBB) = objReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_AspectRatio(I, BBB) = objReader.ReadLine
                        End If
                        ' A Code 39 field adds orientation, check digit, height and two print-text
                        ' switches.
                        If strLogicCell_PrintBarcodeChild_FieldType(I, BBB) = "Code 39" Then
                            strLogicCell_PrintBarcodeChild_C39_Orientation(I, BBB) = objReader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_CheckDigit(I, BBB) = objReader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_Height(I, BBB) = objReader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_PrintText(I, BBB) = objReader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(I, BBB) = objReader.ReadLine
                        End If
                        ' A Box field adds width, height, line thickness, line colour and corner
                        ' roundness.
                        If strLogicCell_PrintBarcodeChild_FieldType(I, BBB) = "Box" Then
                            strLogicCell_PrintBarcodeChild_Box_Width(I, BBB) = objReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_Height(I, BBB) = objReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_LineThickness(I, BBB) = objReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_LineColor(I, BBB) = objReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_CornerRoundness(I, BBB) = objReader.ReadLine
                        End If
                    Next BBB
                End If

                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "SubString" Then
                    strLogicCellType(intCurrentNumberOfLogics, CLoop) = "SubString"
                End If
                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "SubString" Or strLogicCellType(intCurrentNumberOfLogics, CLoop) = "SubString" Then
                    ' This block reads seven lines: source, start and length as type-and-value
                    ' pairs, then the destination.
                    strLogicCell_SubString_Source_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_SubString_Source(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_SubString_StartChar_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_SubString_StartChar(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_SubString_Length_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_SubString_Length(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_SubString_Dest(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "List" Then
                    ' A List cell takes eight lines, and its length is kept as text.
                    strLogicCell_List_Source_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_List_Source(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_List_DefaultValue_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_List_DefaultValue(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_List_Operation(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_List_ArrayVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_List_Length(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_List_OutputVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "ActionWriteToDevice" Then
                    ' Prefix, source and suffix pairs, a CR-LF switch and the device name make
                    ' eight lines. The device is given by name.
                    strLogicCell_WriteToDevice_Prefix_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToDevice_Prefix(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToDevice_Source_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToDevice_Source(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToDevice_Suffix_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToDevice_Suffix(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToDevice_Addcrlf(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToDevice_Device(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                End If
                '
                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "ActionWriteToOPC" Then
                    ' Like WriteToDevice, but server name, server description and item address
                    ' replace the CR-LF switch and the device, giving nine lines.
                    strLogicCell_WriteToOPC_Prefix_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToOPC_Prefix(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToOPC_Source_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToOPC_Source(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToOPC_Suffix_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToOPC_Suffix(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToOPC_ServerName(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToOPC_ServerDesc(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToOPC_ItemAddress(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "ActionWriteToIO" Then
                    ' Rack, slot and output are stored as text and are not checked here against
                    ' any rack data.
                    strLogicCell_WriteToIO_Source_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToIO_Source(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToIO_Rack(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToIO_Slot(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToIO_Output(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "ActionWriteToFile" Then
                    ' The value pair, an append switch, then path, file name and extension pairs
                    ' and a CR-LF switch make ten lines.
                    strLogicCell_WriteToFile_Value_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToFile_Value(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToFile_Append(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToFile_FileSpecPath_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToFile_FileSpecPath(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFilename_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFilename(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFileextension_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFileextension(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_WriteToFile_Addcrlf(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "ActionReadFromFile" Then
                    ' The result variable pairs come before the path, name and extension pairs,
                    ' twelve lines in all.
                    strLogicCell_ReadFromFile_ResultVariable_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayLength(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecPath_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecPath(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFilename_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFilename(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFileextension_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFileextension(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "ActionTriggerExe" Then
                    ' Path and name pairs, the extension, the window style, an argument pair, then
                    ' a use-result switch and a result variable make ten lines.
                    strLogicCell_TriggerExe_Path_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_TriggerExe_Path(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_TriggerExe_Name_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_TriggerExe_Name(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_TriggerExe_Extension(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_TriggerExe_WindowStyle(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_TriggerExe_Argument_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_TriggerExe_Argument(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_TriggerExe_UseResultVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_TriggerExe_ResultVariable(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, CLoop) = "ScreenControl" Then
                    ' Action, source type and source make three lines.
                    strLogicCell_ScreenControl_Action(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_ScreenControl_Source_Type(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                    strLogicCell_ScreenControl_Source(intCurrentNumberOfLogics, CLoop) = objReader.ReadLine
                End If

                ' The duplicate test runs once per chart, after its last cell has been read, and
                ' is given the chart's slot and name.
                If CLoop = 30 AndAlso CheckForDuplicateLogicChartOnLoad(intCurrentNumberOfLogics, strLogicName(intCurrentNumberOfLogics)) = True Then
                    MsgBox("Duplicate Logic Chart Name: {" & strLogicName(intCurrentNumberOfLogics) & "}")
                    ' Lowering the count makes the next chart read go into this slot, overwriting
                    ' the duplicate's header and cell names and types. Its lines were all
                    ' consumed, so the file stays in step. If it is the last chart, nothing
                    ' overwrites it, but it lies past the count.
                    intCurrentNumberOfLogics = intCurrentNumberOfLogics - 1
                End If
            Next CLoop

            ' Read after all 30 cells. It must be the next chart's name, or Nothing at end of
            ' file.
            DataString = objReader.ReadLine
        Loop
        ' The logic file is closed only after its final chart-name read has returned Nothing.
        objReader.Close()

        'Load the pwDevice.txt config file ----------------------------------------------------
        '
        LoadFileName = "c:\PlantWatchConfig\pwDevice.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        ' pwDevice.txt is required.
        objReader = New StreamReader(LoadFileName)
        intCurrentNumberOfDevices = 0
        DataString = objReader.ReadLine
        ' Do While Not ... Is Nothing behaves the same as the Do Until loops above.
        Do While Not DataString Is Nothing
            ' Each device is stored in the slot equal to the new count.
            intCurrentNumberOfDevices = intCurrentNumberOfDevices + 1
            strDeviceName(intCurrentNumberOfDevices) = DataString
            strDeviceDescription(intCurrentNumberOfDevices) = objReader.ReadLine
            ' The type line picks the extra block: Interval 1 line, Variable 2, Socket 13, COMPort
            ' 8, ReadFromFile 5. An Interval device is therefore 5 + 1 = 6 lines.
            strDeviceType(intCurrentNumberOfDevices) = objReader.ReadLine
            strDeviceStation(intCurrentNumberOfDevices) = objReader.ReadLine
            ' The disabled flag is text and is read for every device type.
            strDeviceDisabled(intCurrentNumberOfDevices) = objReader.ReadLine

            ' Each device has five common lines, and the extra lines depend on the type string. A
            ' type matched by none of these blocks reads nothing more, so its next line must be
            ' the next device's name.
            If strDeviceType(intCurrentNumberOfDevices) = "Interval" Then
                ' The interval is stored as text.
                strDevice_Interval_Sec(intCurrentNumberOfDevices) = objReader.ReadLine
            End If

            If strDeviceType(intCurrentNumberOfDevices) = "Variable" Then
                ' The associated variable is a name, and the trigger switch is kept as text.
                strDevice_Variable_AssociatedVariable(intCurrentNumberOfDevices) = objReader.ReadLine
                strDevice_Variable_TriggerOnChangetoZero(intCurrentNumberOfDevices) = objReader.ReadLine
            End If

            ' A Socket device adds 13 lines after the five common ones. They are port and address,
            ' then three search-method groups (flag and count, flag and prefix, flag and suffix),
            ' then five command and status variable lines.
            If strDeviceType(intCurrentNumberOfDevices) = "Socket" Then
                ' A Socket device is 5 + 13 = 18 lines.
                strDevice_Socket_PortID(intCurrentNumberOfDevices) = objReader.ReadLine
                strDevice_Socket_IPAddress(intCurrentNumberOfDevices) = objReader.ReadLine
                '
                strTemp = objReader.ReadLine
                ' Only a lowercase "y" turns the flag on; "Y", "yes" or a missing line all give
                ' False.
                If strTemp = "y" Then
                    ' The flag is kept as a Boolean, unlike most settings here, which stay text.
                    bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = False
                End If
                ' The count line always follows the flag line, even when the flag is off.
                strTemp = objReader.ReadLine
                ' A non-numeric count only shows a message. Its line has still been consumed, so
                ' the later fields stay aligned, and this device's count keeps whatever the slot
                ' held before. CInt rounds a fractional string: "2.5" gives 2 and "3.6" gives 4. A
                ' value beyond Integer range throws into the handler.
                If IsNumeric(strTemp) Then
                    ' Only text that IsNumeric accepts reaches CInt.
                    intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfDevices) = CInt(strTemp)
                Else
                    ' The message appears for each device whose count line is not numeric,
                    ' including a line missing at end of file.
                    MsgBox("error nonumeric searchmethodNumberOFChars count" & strTemp)
                End If
                '
                '
                strTemp = objReader.ReadLine
                If strTemp = "y" Then
                    bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = False
                End If
                ' The prefix line is stored whether or not its flag is set, so the flag line and
                ' the prefix line must both be present.
                strDevice_Socket_SearchMethodPrefix_Prefix(intCurrentNumberOfDevices) = objReader.ReadLine
                strTemp = objReader.ReadLine
                If strTemp = "y" Then
                    bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = False
                End If
                ' The suffix line, like the prefix line, is read whatever its flag says.
                strDevice_Socket_SearchMethodSuffix_Suffix(intCurrentNumberOfDevices) = objReader.ReadLine
                '
                strDevice_Socket_UseCommandAndStatusVariables(intCurrentNumberOfDevices) = objReader.ReadLine
                ' These lines end the Socket block. The command and status variables are names
                ' kept as text.
                strDevice_Socket_StartCommandVariable(intCurrentNumberOfDevices) = objReader.ReadLine
                strDevice_Socket_StopCommandVariable(intCurrentNumberOfDevices) = objReader.ReadLine
                strDevice_Socket_StatusVariable(intCurrentNumberOfDevices) = objReader.ReadLine
                strDevice_Socket_LastErrorMsgVariable(intCurrentNumberOfDevices) = objReader.ReadLine
            End If

            ' A COMPort device adds eight lines: port, settings, then the same three search-method
            ' groups as a socket, without the command and status lines.
            If strDeviceType(intCurrentNumberOfDevices) = "COMPort" Then
                ' A COMPort device is 5 + 8 = 13 lines.
                strDevice_COMPort_PortID(intCurrentNumberOfDevices) = objReader.ReadLine '1
                ' Port settings are one text line, and nothing here splits or checks it.
                strDevice_COMPort_PortSettings(intCurrentNumberOfDevices) = objReader.ReadLine
                '
                strTemp = objReader.ReadLine
                If strTemp = "y" Then
                    bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = False
                End If

                strTemp = objReader.ReadLine
                If IsNumeric(strTemp) Then
                    ' As for sockets, a non-numeric count leaves the slot's previous value in
                    ' place.
                    intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfDevices) = CInt(strTemp) '3
                Else
                    MsgBox("error nonumeric searchmethodNumberOFChars count" & strTemp)
                End If
                '
                strTemp = objReader.ReadLine
                If strTemp = "y" Then
                    bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = False
                End If
                strDevice_COMPort_SearchMethodPrefix_Prefix(intCurrentNumberOfDevices) = objReader.ReadLine '5
                '
                strTemp = objReader.ReadLine
                If strTemp = "y" Then
                    bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = False
                End If
                strDevice_COMPort_SearchMethodSuffix_Suffix(intCurrentNumberOfDevices) = objReader.ReadLine '7
            End If

            ' A ReadFromFile device adds five lines.
            If strDeviceType(intCurrentNumberOfDevices) = "ReadFromFile" Then
                ' Each of these five values is stored as text.
                strDevice_ReadFromFile_FileSpec(intCurrentNumberOfDevices) = objReader.ReadLine '1
                strDevice_ReadFromFile_SearchMethod(intCurrentNumberOfDevices) = objReader.ReadLine '2
                strDevice_ReadFromFile_CompareToValue(intCurrentNumberOfDevices) = objReader.ReadLine '3
                strDevice_ReadFromFile_ScanRate(intCurrentNumberOfDevices) = objReader.ReadLine '4
                strDevice_ReadFromFile_DeleteFileAfterRead(intCurrentNumberOfDevices) = objReader.ReadLine '5
            End If
            ' After the type block this must be the next device's name. A type block with a wrong
            ' line count shifts every later device.
            DataString = objReader.ReadLine
        Loop
        objReader.Close()

        'Load the pwVariable.txt config file ----------------------------------------------------
        '
        LoadFileName = "c:\PlantWatchConfig\pwVariable.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        ' pwVariable.txt is required.
        objReader = New StreamReader(LoadFileName)
        intCurrentNumberOfVars = 0
        DataString = objReader.ReadLine
        Do While Not DataString Is Nothing
            ' Each variable is stored in the slot equal to the new count.
            intCurrentNumberOfVars = intCurrentNumberOfVars + 1
            If intCurrentNumberOfVars = 87 Then
                AAA = AAA
            End If
            ' Variable records are nine lines. Every record carries the array, OPC and I/O fields
            ' whatever its type.
            strVarName(intCurrentNumberOfVars) = DataString

            strVarDescription(intCurrentNumberOfVars) = objReader.ReadLine
            ' The type is stored as read. Every record reads the same six following lines whatever
            ' the type says.
            strVarType(intCurrentNumberOfVars) = objReader.ReadLine
            If strVarType(intCurrentNumberOfVars) <> "OPC" And strVarType(intCurrentNumberOfVars) <> "Local" And strVarType(intCurrentNumberOfVars) <> "Array" Then
                AAA = AAA
            End If
            ' The array length stays text, and its line must be present even for a type without an
            ' array.
            strVarArrayLength(intCurrentNumberOfVars) = objReader.ReadLine

            ' The OPC group name and address are kept as text.
            strVarOPCGroupName(intCurrentNumberOfVars) = objReader.ReadLine
            strVarOPCAddress(intCurrentNumberOfVars) = objReader.ReadLine
            '
            strVarIORack(intCurrentNumberOfVars) = objReader.ReadLine
            ' Rack, slot and input are the last three of the nine lines.
            strVarIOSlot(intCurrentNumberOfVars) = objReader.ReadLine
            strVarIOInput(intCurrentNumberOfVars) = objReader.ReadLine


            ' This must be the next variable's name, or Nothing at end of file.
            DataString = objReader.ReadLine
        Loop
        ' The file is closed before AddSystemVariables runs.
        objReader.Close()
        ' Runs only after the file's variables are stored and intCurrentNumberOfVars holds their
        ' count.
        AddSystemVariables()

        'Load the pwIO.txt config file ----------------------------------------------------
        '
        If Dir("c:\PlantWatchConfig\pwIO.txt", FileAttribute.Normal) <> "" Then
            ' LoadFileName is set inside the If, so when pwIO.txt is absent it still names the
            ' variable file.
            LoadFileName = "c:\PlantWatchConfig\pwIO.txt"
            ReadInConfig_DebugData = "Opening " & LoadFileName
            objReader = New StreamReader(LoadFileName)
            ' The first line is the rack count.
            Temp = objReader.ReadLine
            ' The rack count comes first, and a blank or non-numeric count throws into the
            ' handler. Each rack is five lines plus eight slot-type lines, all trimmed of
            ' surrounding spaces.
            intCurrentNumberOfRacks = CInt(Temp)
            ' Each rack is 13 lines, so a file with 2 racks is 1 + 26 = 27 lines.
            For AAA = 1 To intCurrentNumberOfRacks
                ' Trim returns an empty string for Nothing, so rack fields past the end of the
                ' file become empty strings rather than Nothing.
                Temp = objReader.ReadLine : strIORackDisabled(AAA) = Trim(Temp)
                Temp = objReader.ReadLine : strIORackNumber(AAA) = Trim(Temp)
                Temp = objReader.ReadLine : strIORackIP(AAA) = Trim(Temp)
                Temp = objReader.ReadLine : strIORackReadInputsPollRate(AAA) = Trim(Temp)
                Temp = objReader.ReadLine : strIORackCommunicationTimeout(AAA) = Trim(Temp)
                ' Eight slot types per rack, stored in row AAA of the slot array.
                For BBB = 1 To 8
                    Temp = objReader.ReadLine
                    strIOSlotType(AAA, BBB) = Trim(Temp)
                Next BBB
            Next AAA
            objReader.Close()
        Else
            ' A missing pwIO.txt is reported but not treated as a failure. Rack data keeps its
            ' earlier values and loading goes on.
            MsgBox("Not an error, but no pwIo.txt file")
        End If

        'Load the pwOPCGroup.txt config file ----------------------------------------------------
        '
        LoadFileName = "c:\PlantWatchConfig\pwOPCGroups.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        ' pwOPCGroups.txt is required.
        objReader = New StreamReader(LoadFileName)

        intCurrentNumberOf_OPC_Groups = 0
        ' The first line is the global OPC switch and the second is discarded. Five-line group
        ' records follow until end of file.
        strOPCEnabled = objReader.ReadLine
        ' Read only to step past the second line.
        Temp = objReader.ReadLine
        DataString = objReader.ReadLine
        Do Until DataString Is Nothing
            intCurrentNumberOf_OPC_Groups = intCurrentNumberOf_OPC_Groups + 1
            ' Group records are five lines: name, description, server, server description and
            ' refresh rate.
            strOPC_Group_Name(intCurrentNumberOf_OPC_Groups) = DataString
            strOPC_Group_Description(intCurrentNumberOf_OPC_Groups) = objReader.ReadLine
            ' Server and description are read here and gathered into the server list at the end of
            ' this method.
            strOPC_Group_Server(intCurrentNumberOf_OPC_Groups) = objReader.ReadLine
            strOPC_Group_Server_Description(intCurrentNumberOf_OPC_Groups) = objReader.ReadLine
            strOPC_Group_RefreshRate(intCurrentNumberOf_OPC_Groups) = objReader.ReadLine
            DataString = objReader.ReadLine
        Loop
        objReader.Close()

        'Load the pwDBBDatabase.txt config file ----------------------------------------------------
        '
        LoadFileName = "c:\PlantWatchConfig\pwDBBDatabase.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        ' pwDBBDatabase.txt is required.
        objReader = New StreamReader(LoadFileName)

        intCurrentNumberOfDBBDatabases = 0
        ' The first line is discarded. Database records are thirteen lines each.
        Temp = objReader.ReadLine
        ' The first name line. A file holding only its first line loads no databases.
        DataString = objReader.ReadLine


        Do While Not DataString Is Nothing
            intCurrentNumberOfDBBDatabases = intCurrentNumberOfDBBDatabases + 1
            ' A file of 1 + 26 lines holds two databases.
            strDBB_Database_Name(intCurrentNumberOfDBBDatabases) = DataString
            strDBB_Database_Description(intCurrentNumberOfDBBDatabases) = objReader.ReadLine
            ' The connection string is stored exactly as read.
            strDBB_Database_ConnectionString(intCurrentNumberOfDBBDatabases) = objReader.ReadLine
            strDBB_Database_Timeout(intCurrentNumberOfDBBDatabases) = objReader.ReadLine
            strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = objReader.ReadLine
            strDBB_Database_ConnectionTestQuery(intCurrentNumberOfDBBDatabases) = objReader.ReadLine
            ' The test query and its period are both kept as text.
            strDBB_Database_ConnectionTestQuery_Period(intCurrentNumberOfDBBDatabases) = objReader.ReadLine
            strDBB_Database_Disabled(intCurrentNumberOfDBBDatabases) = objReader.ReadLine
            ' The command and status switch and its four variable names close the record.
            strDBB_Database_UseCommandAndStatusVariables(intCurrentNumberOfDBBDatabases) = objReader.ReadLine
            strDBB_Database_StartCommandVariable(intCurrentNumberOfDBBDatabases) = objReader.ReadLine
            strDBB_Database_StopCommandVariable(intCurrentNumberOfDBBDatabases) = objReader.ReadLine
            strDBB_Database_StatusVariable(intCurrentNumberOfDBBDatabases) = objReader.ReadLine
            strDBB_Database_LastErrorMsgVariable(intCurrentNumberOfDBBDatabases) = objReader.ReadLine
            If strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = "" Then
                'go look for the others
            End If
            strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = "NativeSQL"
            DataString = objReader.ReadLine
        Loop
        objReader.Close()

        ' Optional file. When it is absent, the trace settings keep the values they had before
        ' this call.
        If Dir("c:\PlantWatchConfig\pwTraceDatabase.txt", FileAttribute.Normal) <> "" Then
            LoadFileName = "c:\PlantWatchConfig\pwTraceDatabase.txt"
            ReadInConfig_DebugData = "Opening " & LoadFileName
            ' A file with fewer than seven lines sets the missing trace settings to Nothing.
            objReader = New StreamReader(LoadFileName)
            ' The enabled value is normalised just after the If, whether or not this file was
            ' read.
            strTraceabilityEnabled = objReader.ReadLine
            strTraceDB_ConnectionString = objReader.ReadLine
            strTraceDB_UseCommandAndStatusVariables = objReader.ReadLine
            strTraceDB_StartCommandVariable = objReader.ReadLine
            strTraceDB_StopCommandVariable = objReader.ReadLine
            strTraceDB_StatusVariable = objReader.ReadLine
            strTraceDB_LastErrorMsgVariable = objReader.ReadLine
        End If

        ' Any value other than "yes" in any letter case becomes "No". A matching value keeps its
        ' own case, so "YES" stays "YES" while "y" becomes "No".
        If (LCase(strTraceabilityEnabled) <> "yes") And (LCase(strTraceabilityEnabled) <> "yes") Then
            strTraceabilityEnabled = "No"
        End If
        ' This also applies when pwTraceDatabase.txt is absent and the string was never set, since
        ' VB compares Nothing equal to "".
        If strTraceDB_ConnectionString = "" Then
            ' A blank or never-set connection string falls back to a local SQLEXPRESS instance
            ' with catalog PW and Windows integrated security.
            strTraceDB_ConnectionString = "Data Source=localhost\SQLEXPRESS;initial Catalog=PW;Integrated Security=SSPI"
        End If

        ' Sits after the If. When pwTraceDatabase.txt was read it closes that reader; otherwise it
        ' closes the database reader a second time, which StreamReader accepts.
        objReader.Close()

        LoadFileName = "c:\PlantWatchConfig\pwBCPrinter.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        ' pwBCPrinter.txt is required.
        objReader = New StreamReader(LoadFileName)

        intCurrentNumberOfBCPrinters = 0
        ' The first line is discarded. Each printer record is eleven lines and always holds both
        ' the COM port and the socket fields, whichever type it is.
        Temp = objReader.ReadLine
        ' The first name line, read after the skipped header.
        DataString = objReader.ReadLine

        Do Until DataString Is Nothing
            intCurrentNumberOfBCPrinters = intCurrentNumberOfBCPrinters + 1
            ' Records are eleven lines, so a printer file of 1 + 22 lines holds two printers.
            strBCPrinter_Name(intCurrentNumberOfBCPrinters) = DataString
            strBCPrinter_Description(intCurrentNumberOfBCPrinters) = objReader.ReadLine
            ' The type is stored but does not change which lines are read.
            strBCPrinter_Type(intCurrentNumberOfBCPrinters) = objReader.ReadLine
            '
            strBCPrinter_COMPort_PortID(intCurrentNumberOfBCPrinters) = objReader.ReadLine
            ' Baud rate, data bits, parity and stop bits are kept as text.
            strBCPrinter_COMPort_Baudrate(intCurrentNumberOfBCPrinters) = objReader.ReadLine
            strBCPrinter_COMPort_DataBits(intCurrentNumberOfBCPrinters) = objReader.ReadLine
            strBCPrinter_COMPort_Parity(intCurrentNumberOfBCPrinters) = objReader.ReadLine
            strBCPrinter_COMPort_StopBits(intCurrentNumberOfBCPrinters) = objReader.ReadLine
            '
            strBCPrinter_Socket_IPAddress(intCurrentNumberOfBCPrinters) = objReader.ReadLine
            ' The socket port follows the IP address.
            strBCPrinter_Socket_PortID(intCurrentNumberOfBCPrinters) = objReader.ReadLine

            ' The disabled flag is the last line of each printer record.
            strBCPrinter_Disabled(intCurrentNumberOfBCPrinters) = objReader.ReadLine
            DataString = objReader.ReadLine
        Loop
        objReader.Close()

        'load the pwGUI.txt config file ----------------------------------------------------
        '
        LoadFileName = "c:\PlantWatchConfig\pwGUI.txt"
        ReadInConfig_DebugData = "Opening " & LoadFileName
        ' pwGUI.txt is required.
        objReader = New StreamReader(LoadFileName)

        ' The first line is the startup screen name, the second is discarded and the third is the
        ' screen count.
        strGUIStartupScreen = objReader.ReadLine
        ' Of these two reads, the first skips a line and the second takes the screen count.
        Temp = objReader.ReadLine
        Temp = objReader.ReadLine
        ' A blank or non-numeric count throws. A count of 0 or less reads no screens.
        intCurrentNumberOfGUIs = CInt(Temp)

        ' Each control group of a screen is one discarded line, a count line, and then that many
        ' fixed-length records. Records are 18 lines per button, 13 per label, 12 per input, 25
        ' per image, 14 per listbox and 14 per dropdown. A group with a count of 0 still needs
        ' both of its lines.
        For CLoop = 1 To intCurrentNumberOfGUIs
            ' Each screen opens with name, description and background colour. A screen with two
            ' buttons and no other controls takes 3 + (2 + 36) + 5 × 2 = 51 lines.
            strGUI_Name(CLoop) = objReader.ReadLine
            strGUI_Description(CLoop) = objReader.ReadLine
            strGUI_BackGroundColor(CLoop) = objReader.ReadLine
            'buttons
            Temp = objReader.ReadLine
            ' The second of the group's two header lines; the first, read just before, is skipped.
            Temp = objReader.ReadLine
            ' CInt throws on a blank or non-numeric count, which stops the load with the GUI file
            ' named in the message; the same holds for each group count below.
            intGUI_NumberOf_Used_Buttons(CLoop) = CInt(Temp)
            ' Buttons go to row CLoop, in columns 1 up to the count.
            For J = 1 To intGUI_NumberOf_Used_Buttons(CLoop)
                strGUI_Button_Name(CLoop, J) = objReader.ReadLine
                strGUI_Button_Description(CLoop, J) = objReader.ReadLine
                strGUI_Button_Xposition(CLoop, J) = objReader.ReadLine
                strGUI_Button_Yposition(CLoop, J) = objReader.ReadLine
                strGUI_Button_Width(CLoop, J) = objReader.ReadLine
                strGUI_Button_FGColor(CLoop, J) = objReader.ReadLine
                strGUI_Button_BGColor(CLoop, J) = objReader.ReadLine
                strGUI_Button_Font(CLoop, J) = objReader.ReadLine
                ' The type is stored, but all 18 lines are read for every button, so the
                ' screen-change, execute-logic and set-to-value fields are present whatever the
                ' type.
                strGUI_Button_Type(CLoop, J) = objReader.ReadLine
                strGUI_Button_ScreenChange_ScreenName(CLoop, J) = objReader.ReadLine
                strGUI_Button_ExecuteLogic_LogicName(CLoop, J) = objReader.ReadLine
                strGUI_Button_ExecuteLogic_DeviceValue_SourceType(CLoop, J) = objReader.ReadLine
                strGUI_Button_ExecuteLogic_DeviceValue_DataType(CLoop, J) = objReader.ReadLine
                strGUI_Button_ExecuteLogic_DeviceValue(CLoop, J) = objReader.ReadLine
                strGUI_Button_SetToValue_Variable(CLoop, J) = objReader.ReadLine
                strGUI_Button_SetToValue_Value(CLoop, J) = objReader.ReadLine
                ' Security level and hide variable close each button record.
                strGUI_Button_SecurityLevel(CLoop, J) = objReader.ReadLine
                strGUI_Button_HideVariable(CLoop, J) = objReader.ReadLine
            Next J
            'labels
            Temp = objReader.ReadLine
            Temp = objReader.ReadLine
            ' The label count; a count of 0 reads no label records.
            intGUI_NumberOf_Used_Labels(CLoop) = CInt(Temp)
            ' Labels are 13 lines each.
            For J = 1 To intGUI_NumberOf_Used_Labels(CLoop)
                strGUI_Label_Name(CLoop, J) = objReader.ReadLine
                strGUI_Label_Description(CLoop, J) = objReader.ReadLine
                strGUI_Label_Xposition(CLoop, J) = objReader.ReadLine
                strGUI_Label_Yposition(CLoop, J) = objReader.ReadLine
                strGUI_Label_Width(CLoop, J) = objReader.ReadLine
                strGUI_Label_FGColor(CLoop, J) = objReader.ReadLine
                strGUI_Label_BGColor(CLoop, J) = objReader.ReadLine
                strGUI_Label_Font(CLoop, J) = objReader.ReadLine
                ' Source and its source type are followed by the foreground and background colour
                ' variables and the hide variable.
                strGUI_Label_Source(CLoop, J) = objReader.ReadLine
                strGUI_Label_Source_SourceType(CLoop, J) = objReader.ReadLine
                strGUI_Label_FGColorVariable(CLoop, J) = objReader.ReadLine
                strGUI_Label_BGColorVariable(CLoop, J) = objReader.ReadLine
                strGUI_Label_HideVariable(CLoop, J) = objReader.ReadLine
            Next J
            'inputs
            Temp = objReader.ReadLine
            Temp = objReader.ReadLine
            ' The input count; inputs are 12 lines each.
            intGUI_NumberOf_Used_Inputs(CLoop) = CInt(Temp)
            For J = 1 To intGUI_NumberOf_Used_Inputs(CLoop)
                strGUI_Input_Name(CLoop, J) = objReader.ReadLine
                strGUI_Input_Description(CLoop, J) = objReader.ReadLine
                strGUI_Input_Xposition(CLoop, J) = objReader.ReadLine
                strGUI_Input_Yposition(CLoop, J) = objReader.ReadLine
                strGUI_Input_Width(CLoop, J) = objReader.ReadLine
                strGUI_Input_FGColor(CLoop, J) = objReader.ReadLine
                strGUI_Input_BGColor(CLoop, J) = objReader.ReadLine
                strGUI_Input_Font(CLoop, J) = objReader.ReadLine
                ' Variable, security level, hide variable and keypad switch end the input record.
                strGUI_Input_Variable(CLoop, J) = objReader.ReadLine
                strGUI_Input_SecurityLevel(CLoop, J) = objReader.ReadLine
                strGUI_Input_HideVariable(CLoop, J) = objReader.ReadLine
                strGUI_Input_UseKeypadVariable(CLoop, J) = objReader.ReadLine
            Next J
            'images
            Temp = objReader.ReadLine
            Temp = objReader.ReadLine
            ' The image count; images are the longest control record, at 25 lines.
            intGUI_NumberOf_Used_Images(CLoop) = CInt(Temp)
            For J = 1 To intGUI_NumberOf_Used_Images(CLoop)
                strGUI_Image_Name(CLoop, J) = objReader.ReadLine
                strGUI_Image_Description(CLoop, J) = objReader.ReadLine
                strGUI_Image_Xposition(CLoop, J) = objReader.ReadLine
                strGUI_Image_Yposition(CLoop, J) = objReader.ReadLine
                strGUI_Image_Width(CLoop, J) = objReader.ReadLine
                strGUI_Image_Height(CLoop, J) = objReader.ReadLine
                strGUI_Image_Source(CLoop, J) = objReader.ReadLine
                strGUI_Image_Source_SourceType(CLoop, J) = objReader.ReadLine
                ' Eight value and file path pairs follow the source type, taking 16 of the image's
                ' 25 lines.
                strGUI_Image_Source_Value1(CLoop, J) = objReader.ReadLine
                strGUI_Image_Source_Filepath1(CLoop, J) = objReader.ReadLine
                strGUI_Image_Source_Value2(CLoop, J) = objReader.ReadLine
                strGUI_Image_Source_Filepath2(CLoop, J) = objReader.ReadLine
                strGUI_Image_Source_Value3(CLoop, J) = objReader.ReadLine
                strGUI_Image_Source_Filepath3(CLoop, J) = objReader.ReadLine
                strGUI_Image_Source_Value4(CLoop, J) = objReader.ReadLine
                strGUI_Image_Source_Filepath4(CLoop, J) = objReader.ReadLine
                strGUI_Image_Source_Value5(CLoop, J) = objReader.ReadLine
                strGUI_Image_Source_Filepath5(CLoop, J) = objReader.ReadLine
                strGUI_Image_Source_Value6(CLoop, J) = objReader.ReadLine
                strGUI_Image_Source_Filepath6(CLoop, J) = objReader.ReadLine
                strGUI_Image_Source_Value7(CLoop, J) = objReader.ReadLine
                strGUI_Image_Source_Filepath7(CLoop, J) = objReader.ReadLine
                strGUI_Image_Source_Value8(CLoop, J) = objReader.ReadLine
                strGUI_Image_Source_Filepath8(CLoop, J) = objReader.ReadLine
                ' The refresh switch is the last image line.
                strGUI_Image_Refresh_OnlyOnNameChange(CLoop, J) = objReader.ReadLine
            Next J
            'listboxes
            Temp = objReader.ReadLine
            Temp = objReader.ReadLine
            ' The listbox count; listboxes are 14 lines each.
            intGUI_NumberOf_Used_Listboxes(CLoop) = CInt(Temp)
            For J = 1 To intGUI_NumberOf_Used_Listboxes(CLoop)
                strGUI_Listbox_Name(CLoop, J) = objReader.ReadLine
                strGUI_Listbox_Description(CLoop, J) = objReader.ReadLine
                strGUI_Listbox_Xposition(CLoop, J) = objReader.ReadLine
                strGUI_Listbox_Yposition(CLoop, J) = objReader.ReadLine
                strGUI_Listbox_Width(CLoop, J) = objReader.ReadLine
                strGUI_Listbox_Height(CLoop, J) = objReader.ReadLine
                strGUI_Listbox_FGColor(CLoop, J) = objReader.ReadLine
                strGUI_Listbox_BGColor(CLoop, J) = objReader.ReadLine
                strGUI_Listbox_Font(CLoop, J) = objReader.ReadLine
                strGUI_Listbox_Variable(CLoop, J) = objReader.ReadLine
                ' Array length and output variable are kept as text.
                strGUI_Listbox_Arraylength(CLoop, J) = objReader.ReadLine
                strGUI_Listbox_OutputVariable(CLoop, J) = objReader.ReadLine
                strGUI_Listbox_SecurityLevel(CLoop, J) = objReader.ReadLine
                strGUI_Listbox_HideVariable(CLoop, J) = objReader.ReadLine
            Next J
            'Dropdowns
            Temp = objReader.ReadLine
            Temp = objReader.ReadLine
            ' The dropdown count.
            intGUI_NumberOf_Used_Dropdowns(CLoop) = CInt(Temp)
            For J = 1 To intGUI_NumberOf_Used_Dropdowns(CLoop)
                strGUI_Dropdown_Name(CLoop, J) = objReader.ReadLine
                strGUI_Dropdown_Description(CLoop, J) = objReader.ReadLine
                strGUI_Dropdown_Xposition(CLoop, J) = objReader.ReadLine
                strGUI_Dropdown_Yposition(CLoop, J) = objReader.ReadLine
                strGUI_Dropdown_Width(CLoop, J) = objReader.ReadLine
                strGUI_Dropdown_FGColor(CLoop, J) = objReader.ReadLine
                strGUI_Dropdown_BGColor(CLoop, J) = objReader.ReadLine
                strGUI_Dropdown_Font(CLoop, J) = objReader.ReadLine
                strGUI_Dropdown_Variable(CLoop, J) = objReader.ReadLine
                strGUI_Dropdown_Arraylength(CLoop, J) = objReader.ReadLine
                strGUI_Dropdown_OutputVariable(CLoop, J) = objReader.ReadLine
                strGUI_Dropdown_SecurityLevel(CLoop, J) = objReader.ReadLine
                strGUI_Dropdown_HideVariable(CLoop, J) = objReader.ReadLine
                ' Dropdowns have no height line but end with a reset variable, so they are 14
                ' lines like listboxes.
                strGUI_Dropdown_ResetVariable(CLoop, J) = objReader.ReadLine
            Next J
        Next CLoop
        ' All screens have been read; any lines after the last screen's dropdown group are
        ' ignored.
        objReader.Close()      'close the GUI config file

        'Build the list of OPC servers from all of the opc group entrys----------------------------------------------------
        '
        intCurrentNumberOf_OPC_Servers = 0
        'For each group entry
        If intCurrentNumberOf_OPC_Groups > 0 Then
            ' Builds a distinct list of OPC servers from the groups, matching server names as
            ' exact strings. The first group naming a server supplies its description, and later
            ' groups with the same server leave it unchanged. For example, groups on servers A, B,
            ' A give two servers, with A described by the first group.
            For AAA = 1 To intCurrentNumberOf_OPC_Groups
                ' Reset for each group so that one group's match does not carry into the next.
                OPCFound = 0
                'See if it is in the list already
                For BBB = 1 To intCurrentNumberOf_OPC_Servers
                    'Is it already in the list
                    If strOPC_Server(BBB) = strOPC_Group_Server(AAA) Then
                        ' The scan does not stop at a match; going on changes nothing, since the
                        ' flag is only ever set to 1.
                        OPCFound = 1
                    End If
                Next BBB
                'Did we fail to find a matching OPC server in the list
                If OPCFound = 0 Then
                    'Yes, Add it
                    intCurrentNumberOf_OPC_Servers = intCurrentNumberOf_OPC_Servers + 1
                    ' A new server is appended at the next slot, so servers appear in the order of
                    ' the groups that first name them.
                    strOPC_Server(intCurrentNumberOf_OPC_Servers) = strOPC_Group_Server(AAA)
                    ' The description comes from the first group naming this server.
                    strOPC_Server_Description(intCurrentNumberOf_OPC_Servers) = strOPC_Group_Server_Description(AAA)
                End If
            Next AAA
        End If
        ' Keeps the normal path from running into the handler.
        Exit Sub
' Entered only through the error jump, since the Exit Sub above stops the normal path before this
' label.
CommonErrorHandler:
        Dim DoLoop As Boolean = True
        ' ReadInConfig_DebugData holds "Opening " plus the last file started, so the message names
        ' the file in which the error happened, but not the record or field.
        MsgBox("Error on load of configuration = " & ReadInConfig_DebugData)
        ' objReader is Nothing only when the first open failed. Otherwise this closes the last
        ' reader used, which may already be closed, and StreamReader accepts that.
        If objReader IsNot Nothing Then objReader.Close()
    End Sub

End Module
