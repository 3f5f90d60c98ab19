Option Strict Off
Option Explicit On
Imports System.IO
Partial Module modFunctions

    ''' <summary>
    ''' Reads every configuration file in a fixed order into the module-level arrays, overwriting
    ''' what a previous load left in them. Record slots start at 1, and slot 0 is never filled by
    ''' the readers. Any exception stops the load at that point. The files after it are not read,
    ''' and the handler reports the file that was last being opened.
    ''' </summary>
    Sub LoadAllConfig_ForVersion360ofConfiguration()
        ' Every runtime error jumps to errorhandler. This covers a required file that is missing,
        ' CInt on a non-numeric count, and more records than an array holds. No later file is read
        ' after the jump.
        On Error GoTo errorhandler
        ' Scratch tally for the user section. It is set to 0 before each user and counts that
        ' user's non-empty level lines, so no count carries over from one user to the next.
        ' Nothing else in the load reads it.
        Dim i As Integer
        Dim k As Integer 'pb child counter
        Dim j As Integer 'logic cell counter
        Dim sp As Integer
        ' Holds the print number of the PrintBarcode cell being read. Every field row of that cell
        ' then lands under the same first index of the PrintBarcode child arrays, whatever the
        ' chart and cell numbers are.
        Dim d As Integer
        ' Holds the field count of the current PrintBarcode cell and bounds its field loop. With a
        ' count of 0 the loop body never runs, and the cell ends after its printer name and count
        ' lines.
        Dim e As Integer
        ' A 0/1 flag used only when the OPC server list is rebuilt at the end. 0 means the current
        ' group's server was not found among the servers listed so far, so it must be added.
        Dim general As Integer
        Dim tempstring As String
        Dim strFileSpec As String
        Dim strFileReadingLine As String
        ' In this declaration form all three variables are Integer. a, b and c serve as loop
        ' counters for several unrelated sections: selection lookups, users, security levels, IO
        ' racks, GUI screens and OPC servers. Each section starts its own loop afresh, so no value
        ' passes from one section to the next.
        Dim c, b, a As Integer
        ' Receives the result of Dir$ for each optional file. The result is compared against an
        ' empty string to decide whether that file's block runs, so it is overwritten before each
        ' optional file.
        Dim fileexists As String
        ' The names behind the current selection indices are taken before any file is read,
        ' because a reload can put the same record in a different slot. The lookups after the
        ' station file use these names to move each index to the record's new slot. An index
        ' outside its array's bounds jumps to the handler before any file opens, and the message
        ' then shows whatever debug text an earlier call left.
        Dim strSelectedEntityName As String = strEntityName(intCurrentEntityIndex)
        Dim strSelectedLocationName As String = strLocationName(intCurrentLocationIndex)
        Dim strSelectedPlantName As String = strPlantName(intCurrentPlantIndex)
        Dim strSelectedLineName As String = strLineName(intCurrentLineIndex)
        Dim strSelectedStationName As String = strStationName(intCurrentStationIndex)

        ' Every path is fixed and absolute, under one folder. The files are read in this sequence,
        ' and later steps depend on earlier ones. The selection lookups need all five hierarchy
        ' files. AddSystemVariables runs only after the variable file. The OPC server list needs
        ' the group file.
        strFileSpec = "c:\PlantWatchConfig\pwEntity.txt"
        ' Set before the file is opened, so that an exception while opening or reading names this
        ' file in the error message.
        ReadInConfig_DebugData = "Opening " & strFileSpec
        ' pwEntity.txt uses 8 lines per record: the name, then 7 detail lines.
        Dim entity_reader As New StreamReader(strFileSpec)
        ' The count is reset, but the arrays are not cleared. If this file holds fewer records
        ' than the last load, the slots above the new count keep the old data and fall outside the
        ' range the count covers. Example: an earlier load of 5 entities and a file of 3 leave
        ' slots 4 and 5 holding stale values with the count at 3.
        intCurrentNumberOfEntitys = 0
        ' Priming read. The loop tests this line for end of file, and each pass ends by reading
        ' the next record's first line. So the test always looks at the line that becomes the next
        ' record's name.
        strFileReadingLine = entity_reader.ReadLine()
        ' Only the first line of a record is tested for end of file. If a file ends partway
        ' through a record, the remaining fields of that record get Nothing. An empty line (not
        ' end of file) starts a new record. So a trailing blank line adds a record with an empty
        ' name.
        Do While Not strFileReadingLine Is Nothing
            ' The count rises before anything is stored, so it always equals the highest slot this
            ' load has written. An array too small for the file raises an error here or on the
            ' next store, and the load stops at this file.
            intCurrentNumberOfEntitys = intCurrentNumberOfEntitys + 1
            strEntityName(intCurrentNumberOfEntitys) = strFileReadingLine
            strEntityDescription(intCurrentNumberOfEntitys) = entity_reader.ReadLine()
            strEntityAddress1(intCurrentNumberOfEntitys) = entity_reader.ReadLine()
            strEntityAddress2(intCurrentNumberOfEntitys) = entity_reader.ReadLine()
            strEntityCity(intCurrentNumberOfEntitys) = entity_reader.ReadLine()
            strEntityState(intCurrentNumberOfEntitys) = entity_reader.ReadLine()
            strEntityZip(intCurrentNumberOfEntitys) = entity_reader.ReadLine()
            strEntityCountry(intCurrentNumberOfEntitys) = entity_reader.ReadLine()
            strFileReadingLine = entity_reader.ReadLine()
        Loop
        ' Reached only when the whole file was read. An error inside the loop jumps to the
        ' handler, and this reader is left without a Close call.
        entity_reader.Close()

        strFileSpec = "c:\PlantWatchConfig\pwLocation.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        ' 3 lines per record: name, description, associated company.
        Dim location_reader As New StreamReader(strFileSpec)
        ' Same reset-then-count pattern as the entity file. Old location records above the new
        ' count stay in the arrays.
        intCurrentNumberOfLocations = 0
        strFileReadingLine = location_reader.ReadLine()
        Do While Not strFileReadingLine Is Nothing
            intCurrentNumberOfLocations = intCurrentNumberOfLocations + 1
            strLocationName(intCurrentNumberOfLocations) = strFileReadingLine
            strLocationDescription(intCurrentNumberOfLocations) = location_reader.ReadLine()
            ' The company link is kept as the text of the line. The loader does not check that an
            ' entity of that name was just loaded, so a stale or misspelled name is stored as
            ' written.
            strLocationsAssociatedCompany(intCurrentNumberOfLocations) = location_reader.ReadLine()
            strFileReadingLine = location_reader.ReadLine()
        Loop
        location_reader.Close()

        strFileSpec = "c:\PlantWatchConfig\pwPlant.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        ' 3 lines per record: name, description, associated location.
        Dim plant_reader As New StreamReader(strFileSpec)
        ' Reset for the plant count. Each plant takes exactly 3 lines, so 4 plants need 12 lines,
        ' and a 13th line starts a fifth plant whose remaining fields come back as Nothing.
        intCurrentNumberOfPlants = 0
        strFileReadingLine = plant_reader.ReadLine()
        Do While Not strFileReadingLine Is Nothing
            intCurrentNumberOfPlants = intCurrentNumberOfPlants + 1
            strPlantName(intCurrentNumberOfPlants) = strFileReadingLine
            strPlantDescription(intCurrentNumberOfPlants) = plant_reader.ReadLine()
            ' The location link is stored as name text and is not checked against the locations
            ' read above.
            strPlantsAssociatedLocation(intCurrentNumberOfPlants) = plant_reader.ReadLine()
            strFileReadingLine = plant_reader.ReadLine()
        Loop
        plant_reader.Close()

        strFileSpec = "c:\PlantWatchConfig\pwLine.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        ' 3 lines per record: name, description, associated plant.
        Dim line_reader As New StreamReader(strFileSpec)
        ' Reset for the line count. Same 3-line record layout as plants and stations.
        intCurrentNumberOfLines = 0
        strFileReadingLine = line_reader.ReadLine()
        Do While Not strFileReadingLine Is Nothing
            intCurrentNumberOfLines = intCurrentNumberOfLines + 1
            strLineName(intCurrentNumberOfLines) = strFileReadingLine
            strLineDescription(intCurrentNumberOfLines) = line_reader.ReadLine()
            ' The plant link is plain text. Matching a line to its plant relies on the plant name
            ' as written in both files.
            strLinesAssociatedPlant(intCurrentNumberOfLines) = line_reader.ReadLine()

            strFileReadingLine = line_reader.ReadLine()
        Loop
        line_reader.Close()

        strFileSpec = "c:\PlantWatchConfig\pwStation.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        ' 3 lines per record: name, description, associated line.
        Dim station_reader As New StreamReader(strFileSpec)
        ' Reset for the station count. Station names loaded here are the ones the station lookup
        ' below searches.
        intCurrentNumberOfStations = 0
        strFileReadingLine = station_reader.ReadLine()
        Do While Not strFileReadingLine Is Nothing
            intCurrentNumberOfStations = intCurrentNumberOfStations + 1
            strStationName(intCurrentNumberOfStations) = strFileReadingLine
            strStationDescription(intCurrentNumberOfStations) = station_reader.ReadLine()
            ' The associated line is stored as its name, like the other hierarchy links.
            strStationsAssociatedLine(intCurrentNumberOfStations) = station_reader.ReadLine()
            strFileReadingLine = station_reader.ReadLine()
        Loop
        station_reader.Close()

        ' The scan runs from slot 0 up to the new count, and the first match wins, so duplicate
        ' names resolve to the lowest slot. If no name matches, the index keeps its value from
        ' before the load and may now point at another record or past the count. Example: a
        ' selected entity in slot 4 that now sits in slot 2 moves the index from 4 to 2.
        For c = 0 To intCurrentNumberOfEntitys
            If strEntityName(c) = strSelectedEntityName Then
                intCurrentEntityIndex = c
                Exit For
            End If
        Next

        ' Same lookup for the location. Locations are matched by name alone, not together with
        ' their company.
        For c = 0 To intCurrentNumberOfLocations
            If strLocationName(c) = strSelectedLocationName Then
                intCurrentLocationIndex = c
                Exit For
            End If
        Next

        ' A plant is matched by its own name only, so two plants with the same name under
        ' different locations both match, and the lower slot is chosen.
        For c = 0 To intCurrentNumberOfPlants
            If strPlantName(c) = strSelectedPlantName Then
                intCurrentPlantIndex = c
                Exit For
            End If
        Next

        ' Same first-match rule for the selected line.
        For c = 0 To intCurrentNumberOfLines
            If strLineName(c) = strSelectedLineName Then
                intCurrentLineIndex = c
                Exit For
            End If
        Next

        ' Last of the five lookups. They run before the BOM and routing files, so a later failure
        ' leaves the indices already updated.
        For c = 0 To intCurrentNumberOfStations
            If strStationName(c) = strSelectedStationName Then
                intCurrentStationIndex = c
                Exit For
            End If
        Next


        ' The BOM part file is read after the selection lookups. An error from here on stops the
        ' load with the hierarchy already loaded and the indices already moved.
        strFileSpec = "c:\PlantWatchConfig\pwBOMPart.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        ' 7 lines per record: part number, then six attribute lines.
        Dim partnumber_reader As New StreamReader(strFileSpec)
        ' Reset for the part count. Each part takes exactly 7 lines, so 3 parts need 21 lines.
        intCurrentNumberOfPartnumbers = 0
        strFileReadingLine = partnumber_reader.ReadLine()
        Do While Not strFileReadingLine Is Nothing
            intCurrentNumberOfPartnumbers = intCurrentNumberOfPartnumbers + 1
            strPartnumberName(intCurrentNumberOfPartnumbers) = strFileReadingLine
            strPartnumberDescription(intCurrentNumberOfPartnumbers) = partnumber_reader.ReadLine()
            strPartnumberCompany(intCurrentNumberOfPartnumbers) = partnumber_reader.ReadLine()
            ' The active, production, prototype and serialized flags are kept as the raw text of
            ' their lines. Nothing is parsed or checked here, so any spelling in the file is
            ' stored as written.
            strPartnumberIsActive(intCurrentNumberOfPartnumbers) = partnumber_reader.ReadLine()
            strPartnumberIsProduction(intCurrentNumberOfPartnumbers) = partnumber_reader.ReadLine()
            strPartnumberIsPrototype(intCurrentNumberOfPartnumbers) = partnumber_reader.ReadLine()
            strPartnumberIsSerialized(intCurrentNumberOfPartnumbers) = partnumber_reader.ReadLine()

            strFileReadingLine = partnumber_reader.ReadLine()
        Loop
        partnumber_reader.Close()

        strFileSpec = "c:\PlantWatchConfig\pwBOMsubpart.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        ' 3 lines per record. The record starts with the part it belongs to, not the subpart.
        Dim partnumbersubpart_reader As New StreamReader(strFileSpec)
        ' Reset for the subpart count. Each record is one row that pairs a part with a subpart and
        ' a quantity.
        intCurrentNumberOfPartnumberSubparts = 0
        strFileReadingLine = partnumbersubpart_reader.ReadLine()
        Do While Not strFileReadingLine Is Nothing
            intCurrentNumberOfPartnumberSubparts = intCurrentNumberOfPartnumberSubparts + 1
            ' A part with several subparts appears in several records, one per subpart. Records
            ' for one part need not be adjacent, since each row carries its own part name.
            strPartnumberSubpartPartAssociation(intCurrentNumberOfPartnumberSubparts) = strFileReadingLine
            strPartnumberSubpart(intCurrentNumberOfPartnumberSubparts) = partnumbersubpart_reader.ReadLine()
            ' The quantity is kept as text. It is not converted here, so a non-numeric quantity
            ' does not stop the load.
            strPartnumberSubpartQuantity(intCurrentNumberOfPartnumberSubparts) = partnumbersubpart_reader.ReadLine()

            strFileReadingLine = partnumbersubpart_reader.ReadLine()
        Loop
        partnumbersubpart_reader.Close()

        strFileSpec = "c:\PlantWatchConfig\pwBOMAttribute.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        ' 3 lines per record. The record starts with the part it belongs to.
        Dim partnumberattribute_reader As New StreamReader(strFileSpec)
        ' Reset for the attribute count. It works like the subpart file: one row per attribute,
        ' each naming its part.
        intCurrentNumberOfPartnumberAttributes = 0
        strFileReadingLine = partnumberattribute_reader.ReadLine()
        Do While Not strFileReadingLine Is Nothing
            intCurrentNumberOfPartnumberAttributes = intCurrentNumberOfPartnumberAttributes + 1
            ' Links attribute to part by part-number text, so one part can own any number of
            ' attribute rows.
            strPartnumberAttributePartAssociation(intCurrentNumberOfPartnumberAttributes) = strFileReadingLine
            strPartnumberAttributeName(intCurrentNumberOfPartnumberAttributes) = partnumberattribute_reader.ReadLine()
            strPartnumberAttributeDescription(intCurrentNumberOfPartnumberAttributes) = partnumberattribute_reader.ReadLine()
            strFileReadingLine = partnumberattribute_reader.ReadLine()
        Loop
        partnumberattribute_reader.Close()

        strFileSpec = "c:\PlantWatchConfig\pwRtEf_Routes.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        ' 3 lines per record: name, description, version.
        Dim rtef_route_reader As New StreamReader(strFileSpec)
        ' Reset for the route count. Each route takes exactly 3 lines.
        intCurrentNumberOfRtEf_Routes = 0
        strFileReadingLine = rtef_route_reader.ReadLine()
        Do While Not strFileReadingLine Is Nothing
            intCurrentNumberOfRtEf_Routes = intCurrentNumberOfRtEf_Routes + 1
            strRtEf_Route_Name(intCurrentNumberOfRtEf_Routes) = strFileReadingLine
            strRtEf_Route_Desc(intCurrentNumberOfRtEf_Routes) = rtef_route_reader.ReadLine()
            ' The version is stored as text. It is not compared or parsed here.
            strRtEf_Route_Version(intCurrentNumberOfRtEf_Routes) = rtef_route_reader.ReadLine()

            strFileReadingLine = rtef_route_reader.ReadLine()
        Loop
        rtef_route_reader.Close()


        strFileSpec = "c:\PlantWatchConfig\pwRtEf_Operations.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        ' 2 lines per record: name and description.
        Dim rtef_op_reader As New StreamReader(strFileSpec)
        ' Reset for the operation count. With 2 lines per record, 5 operations take 10 lines.
        intCurrentNumberOfRtEf_Operations = 0
        strFileReadingLine = rtef_op_reader.ReadLine()
        Do While Not strFileReadingLine Is Nothing
            intCurrentNumberOfRtEf_Operations = intCurrentNumberOfRtEf_Operations + 1
            strRtEf_Operation_Name(intCurrentNumberOfRtEf_Operations) = strFileReadingLine
            strRtEf_Operation_Desc(intCurrentNumberOfRtEf_Operations) = rtef_op_reader.ReadLine()
            strFileReadingLine = rtef_op_reader.ReadLine()
        Loop
        rtef_op_reader.Close()

        strFileSpec = "c:\PlantWatchConfig\pwRtEf_RouteOps.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        ' 11 lines per record: name, description, route, operation, station, cycle time and five
        ' transfer settings.
        Dim rtef_routeop_reader As New StreamReader(strFileSpec)
        ' Reset for the route-operation count. Each record is 11 lines, so 4 route operations need
        ' 44 lines.
        intCurrentNumberOfRtEf_RouteOps = 0
        strFileReadingLine = rtef_routeop_reader.ReadLine()
        Do While Not strFileReadingLine Is Nothing
            intCurrentNumberOfRtEf_RouteOps = intCurrentNumberOfRtEf_RouteOps + 1
            strRtEf_RouteOp_Name(intCurrentNumberOfRtEf_RouteOps) = strFileReadingLine
            strRtEf_RouteOp_Desc(intCurrentNumberOfRtEf_RouteOps) = rtef_routeop_reader.ReadLine()
            ' Route, operation and station are held as names, which tie this row to the routes,
            ' operations and stations read earlier by text. No existence check is made.
            strRtEf_RouteOp_RouteName(intCurrentNumberOfRtEf_RouteOps) = rtef_routeop_reader.ReadLine()
            strRtEf_RouteOp_OperationName(intCurrentNumberOfRtEf_RouteOps) = rtef_routeop_reader.ReadLine()
            strRtEf_RouteOp_StationName(intCurrentNumberOfRtEf_RouteOps) = rtef_routeop_reader.ReadLine()
            ' The cycle time and the five transfer settings that follow are kept as raw text, with
            ' no numeric conversion during the load.
            strRtEf_RouteOp_CycleTime(intCurrentNumberOfRtEf_RouteOps) = rtef_routeop_reader.ReadLine()
            strRtEf_RouteOp_XToScrap(intCurrentNumberOfRtEf_RouteOps) = rtef_routeop_reader.ReadLine()
            strRtEf_RouteOp_XToNewRoute(intCurrentNumberOfRtEf_RouteOps) = rtef_routeop_reader.ReadLine()
            strRtEf_RouteOp_XFromOtherRoute(intCurrentNumberOfRtEf_RouteOps) = rtef_routeop_reader.ReadLine()
            strRtEf_RouteOp_XFromOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = rtef_routeop_reader.ReadLine()
            strRtEf_RouteOp_XOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = rtef_routeop_reader.ReadLine()
            strFileReadingLine = rtef_routeop_reader.ReadLine()
        Loop
        rtef_routeop_reader.Close()

        strFileSpec = "c:\PlantWatchConfig\pwRtEf_SourceOps.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        ' 2 lines per record. The record starts with the route operation it belongs to.
        Dim rtef_sourceop_reader As New StreamReader(strFileSpec)
        ' Reset for the source-operation count. A route operation with two sources appears in two
        ' records, one per source.
        intCurrentNumberOfRtEf_SourceOps = 0
        strFileReadingLine = rtef_sourceop_reader.ReadLine()
        Do While Not strFileReadingLine Is Nothing
            intCurrentNumberOfRtEf_SourceOps = intCurrentNumberOfRtEf_SourceOps + 1
            strRtEf_SourceOp_AssociatedRouteOp(intCurrentNumberOfRtEf_SourceOps) = strFileReadingLine
            strRtEf_SourceOp(intCurrentNumberOfRtEf_SourceOps) = rtef_sourceop_reader.ReadLine()
            strFileReadingLine = rtef_sourceop_reader.ReadLine()
        Loop
        rtef_sourceop_reader.Close()

        ' Dir$ returns an empty string when the file is not found. That makes this file optional.
        ' When it is absent, the four values keep whatever they held before.
        fileexists = (Dir$("c:\PlantWatchConfig\pwServerConnections.txt"))
        ' Exactly four lines are read. Extra lines in the file are ignored, and a shorter file
        ' sets the missing values to Nothing.
        If fileexists <> "" Then
            strFileSpec = "c:\PlantWatchConfig\pwServerConnections.txt"
            ReadInConfig_DebugData = "Opening " & strFileSpec
            Dim server_reader As New StreamReader(strFileSpec)
            strNetworkClient_Enabled = server_reader.ReadLine() ' Yes/No
            strNetworkClient_Server_IPAddress = server_reader.ReadLine()
            strNetworkClient_Server_TransmitPort = server_reader.ReadLine()
            strNetworkClient_Server_ReceivePort = server_reader.ReadLine()
            server_reader.Close()
        End If

        ' Optional file with 8 lines. When it is absent, the logging settings keep their earlier
        ' values.
        fileexists = (Dir$("c:\PlantWatchConfig\pwDebugLoggingSetup.txt"))
        ' Exactly eight settings are read in fixed order. Extra lines are ignored, and a short
        ' file sets the missing settings to Nothing.
        If fileexists <> "" Then
            strFileSpec = "c:\PlantWatchConfig\pwDebugLoggingSetup.txt"
            ReadInConfig_DebugData = "Opening " & strFileSpec
            Dim database_reader As New StreamReader(strFileSpec)
            strLogging_Enabled = database_reader.ReadLine() ' Yes/No
            strLogging_KeepLogFileOpen = database_reader.ReadLine()
            strLogging_LogicChart_Enabled = database_reader.ReadLine()
            strLogging_DetailedLogicChart_Enabled = database_reader.ReadLine()
            strLogging_Stack_Enabled = database_reader.ReadLine()
            strLogging_Device_Enabled = database_reader.ReadLine()
            strLogging_Variable_Enabled = database_reader.ReadLine()
            strLogging_NetworkClient_Enabled = database_reader.ReadLine()
            database_reader.Close()
        End If

        strFileSpec = "c:\PlantWatchConfig\pwUsers.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        ' Required file. If it is missing, the constructor raises an error and the load stops
        ' before the security levels and every later file.
        Dim user_reader As New StreamReader(strFileSpec)
        ' The first line of pwUsers.txt is discarded. The second holds the user count, which must
        ' be numeric.
        tempstring = user_reader.ReadLine
        ' This second read overwrites the first in tempstring, so only the second line reaches
        ' CInt. A missing or non-numeric count line jumps to the handler.
        tempstring = user_reader.ReadLine
        intCurrentNumberOf_SecurityUsers = CInt(tempstring)

        ' A count of 0 reads no users. Each user takes 3 lines plus exactly 10 level lines.
        For a = 1 To intCurrentNumberOf_SecurityUsers
            ' The count in the file, not end of file, decides how many users are read. Lines after
            ' the last counted user are ignored. A count larger than the records present fills the
            ' extra users with Nothing.
            Security_User_Name(a) = user_reader.ReadLine
            Security_User_Password(a) = user_reader.ReadLine
            Security_User_TimeoutPeriod(a) = user_reader.ReadLine
            ' Reset for each user so that the level tally counts only this user's 10 lines.
            i = 0
            For b = 1 To 10
                ' All 10 level lines are read whatever their content. Empty lines keep their slot,
                ' so assigned levels need not be contiguous.
                Security_User_AssignedLevels(a, b) = user_reader.ReadLine
                If Security_User_AssignedLevels(a, b) <> "" Then
                    i = i + 1
                End If
            Next b
            ' Counts the non-empty level lines, stored as text. Example: "Admin", "Operator" and 8
            ' empty lines give "2". A line missing at end of file compares equal to "" and is not
            ' counted.
            Security_User_NumberOfAssignedLevels(a) = CStr(i)
        Next a
        user_reader.Close()

        strFileSpec = "c:\PlantWatchConfig\pwSecurityLevels.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        Dim securitylevel_reader As New StreamReader(strFileSpec)
        ' The count of named levels is reset here and rebuilt from the 10 level slots below.
        intNumberOfUsedSecuritylevels = 0
        ' Always exactly 10 levels of 2 lines each. Only levels with a non-empty name are counted,
        ' but empty ones still take their numbered slot.
        For b = 1 To 10
            ' Names and descriptions alternate line by line. A missing description line shifts
            ' every later level by one, so the next level's name would come from a description.
            Security_Level_Name(b) = securitylevel_reader.ReadLine
            Security_Level_Description(b) = securitylevel_reader.ReadLine
            If Security_Level_Name(b) <> "" Then
                intNumberOfUsedSecuritylevels = intNumberOfUsedSecuritylevels + 1
            End If
        Next b
        securitylevel_reader.Close()

        ' Optional file with 16 lines in fixed order. When it is absent, the screen defaults keep
        ' their earlier values.
        fileexists = (Dir$("c:\PlantWatchConfig\pwScreenDefaults.txt"))
        If fileexists <> "" Then
            strFileSpec = "c:\PlantWatchConfig\pwScreenDefaults.txt"
            ReadInConfig_DebugData = "Opening " & strFileSpec
            Dim screendefaults_reader As New StreamReader(strFileSpec)
            ' All 16 values are stored as text. Sizes and colors are not converted here, so bad
            ' values do not stop the load.
            strGUIResolutionWidth = screendefaults_reader.ReadLine()
            strGUIResolutionHeight = screendefaults_reader.ReadLine()
            strGUIFullScreenResolution = screendefaults_reader.ReadLine()
            strGUIMainFormFGColor = screendefaults_reader.ReadLine()
            strGUIMainFormBGColor = screendefaults_reader.ReadLine()
            strGUIMainFormButtonFGColor = screendefaults_reader.ReadLine()
            strGUIMainFormButtonBGColor = screendefaults_reader.ReadLine()
            strGUISmallFontName = screendefaults_reader.ReadLine()
            strGUISmallFontSize = screendefaults_reader.ReadLine()
            strGUISmallFontBold = screendefaults_reader.ReadLine()
            strGUIMediumFontName = screendefaults_reader.ReadLine()
            strGUIMediumFontSize = screendefaults_reader.ReadLine()
            strGUIMediumFontBold = screendefaults_reader.ReadLine()
            strGUILargeFontName = screendefaults_reader.ReadLine()
            strGUILargeFontSize = screendefaults_reader.ReadLine()
            strGUILargeFontBold = screendefaults_reader.ReadLine()
            screendefaults_reader.Close()
        End If

        strFileSpec = "c:\PlantWatchConfig\pwLogic.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        Dim logic_reader As New StreamReader(strFileSpec)
        ' Only the chart count is reset. The DBBrowser, stored-procedure, print-barcode and
        ' network-print counters incremented below are not set to zero in this method, so their
        ' numbering continues from the values they held on entry.
        intCurrentNumberOfLogics = 0
        strFileReadingLine = logic_reader.ReadLine()
        Do While Not strFileReadingLine Is Nothing
            intCurrentNumberOfLogics = intCurrentNumberOfLogics + 1
            If intCurrentNumberOfLogics = 48 Then
                intCurrentNumberOfLogics = 48
            End If
            ' 7 header lines per chart come before the 30 cells.
            strLogicName(intCurrentNumberOfLogics) = strFileReadingLine
            ' The remaining six header lines are description, station, associated device name, the
            ' control-characters flag, its prefix and its suffix. The flag line is stored as text
            ' and does not change how many lines follow.
            strLogicDescription(intCurrentNumberOfLogics) = logic_reader.ReadLine()
            strLogicStation(intCurrentNumberOfLogics) = logic_reader.ReadLine()
            strLogicAssociatedDeviceName(intCurrentNumberOfLogics) = logic_reader.ReadLine()
            strLogicControlCharsEnabled(intCurrentNumberOfLogics) = logic_reader.ReadLine()
            strLogicControlCharsPrefix(intCurrentNumberOfLogics) = logic_reader.ReadLine()
            strLogicControlCharsSuffix(intCurrentNumberOfLogics) = logic_reader.ReadLine()
            ' Every logic chart always holds exactly 30 cells in the file, even unused ones.
            ' Stopping early would make the next chart's name come from the middle of a cell.
            For j = 1 To 30

                ' The first line of each cell is read and discarded. It must still be present, or
                ' every later cell field shifts by one line.
                tempstring = logic_reader.ReadLine()
                ' Name and description are read for every one of the 30 cells, including cells
                ' whose type matches none of the branches below.
                strLogicCellName(intCurrentNumberOfLogics, j) = logic_reader.ReadLine()
                strLogicCellDescription(intCurrentNumberOfLogics, j) = logic_reader.ReadLine()
                ' The cell type picks how many more lines belong to the cell. It must match one of
                ' the type strings below exactly. A type not matched here reads no extra lines, so
                ' such a cell must be exactly four lines long.
                strLogicCellType(intCurrentNumberOfLogics, j) = logic_reader.ReadLine()

                'Birth
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionBirth" Then
                    ' An ActionBirth cell has 13 extra lines, so it spans 4 + 13 = 17 lines. Only
                    ' the matched type's fields are written. Fields of other types for this chart
                    ' and cell keep whatever an earlier load stored there.
                    strLogicCell_Birth_PartNumber_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Birth_PartNumber(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Birth_PartProducer_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Birth_PartProducer(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Birth_PartSerialNumber(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayLength(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Birth_LotQuantity_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Birth_LotQuantity(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Birth_StatusVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If

                'Lot Management
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionLotManagement" Then
                    ' An ActionLotManagement cell adds 12 lines, for 16 in total. The action and
                    ' auto-birth settings are stored as the text read.
                    strLogicCell_LotManagement_PartNumber_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_LotManagement_PartNumber(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_LotManagement_PartProducer_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_LotManagement_PartProducer(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_LotManagement_PartSerialNumber_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_LotManagement_PartSerialNumber(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_LotManagement_LotQuantity_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_LotManagement_LotQuantity(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_LotManagement_Action(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_LotManagement_AutoBirth(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_LotManagement_ResultVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_LotManagement_StatusVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If

                'Consume
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionConsumeMaterial" Then
                    ' An ActionConsumeMaterial cell adds 14 lines, for 18 in total: the consumed
                    ' material's part, serial and serial-array settings, the BOM check, the
                    ' parent's part and serial, and the status variable.
                    strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_PartNumber(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Consume_BOMCheck(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Consume_Parent_PartNumber_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Consume_Parent_PartNumber(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Consume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Consume_Parent_SerialNumber(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Consume_StatusVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If

                'Unconsume
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionUnconsumeMaterial" Then
                    ' An ActionUnconsumeMaterial cell adds 10 lines, for 14 in total. Its mode
                    ' line comes first, before the material and parent fields.
                    strLogicCell_Unconsume_Mode(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Unconsume_Parent_PartNumber_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Unconsume_Parent_PartNumber(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Unconsume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Unconsume_Parent_SerialNumber(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Unconsume_StatusVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If

                'Collect Data Point
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionCollectDataPoint" Then
                    ' An ActionCollectDataPoint cell is the longest fixed layout: 17 extra lines,
                    ' for 21 in total. Value and name each carry their own array start and length
                    ' pairs.
                    strLogicCell_CollectDataPoint_Value_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_CollectDataPoint_Value(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayLength_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayLength(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_CollectDataPoint_Name_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_CollectDataPoint_Name(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayLength_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayLength(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_CollectDataPoint_PartNumber_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_CollectDataPoint_PartNumber(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_CollectDataPoint_PartSerialNumber_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_CollectDataPoint_PartSerialNumber(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_CollectDataPoint_StatusVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If

                'Part Xfer
                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionPartXfer" Then
                    ' An ActionPartXfer cell adds 10 lines, for 14 in total. The route and route
                    ' operation are stored as names, with no check against the routing files
                    ' loaded earlier.
                    strLogicCell_PartXfer_XferType(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_PartXfer_CheckCurrentLocation(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_PartXfer_CheckPartRouteAccess(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_PartXfer_Route(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_PartXfer_RouteOp(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_PartXfer_PartNumber_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_PartXfer_PartNumber(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_PartXfer_PartSerialNumber_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_PartXfer_PartSerialNumber(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_PartXfer_StatusVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If


                'If-wait
                If strLogicCellType(intCurrentNumberOfLogics, j) = "If" Then
                    ' An If cell adds 7 lines, for 11 in total. The two lines for the start
                    ' position and the instance count are read whatever the compare operator is.
                    strLogicCell_If_Source_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_If_Source_(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_If_CompareOperator(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_If_ContainsStartPositionVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_If_ContainsInstanceCountVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_If_ComparedTo_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_If_ComparedTo(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If


                'If-Then


                If strLogicCellType(intCurrentNumberOfLogics, j) = "IfThen" Then
                    ' An IfThen cell adds 9 lines, for 13 in total. It has no start-position or
                    ' instance-count lines, so its layout differs from an If cell after the
                    ' operator.
                    strLogicCell_IfThen_Source_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_IfThen_Source_(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_IfThen_CompareOperator(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_IfThen_ComparedTo_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_IfThen_ComparedTo(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_IfThen_ResultSource_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_IfThen_ResultSource_(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_IfThen_ResultOperator(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_IfThen_ResultOutputVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If

                'Math
                If strLogicCellType(intCurrentNumberOfLogics, j) = "Math" Then
                    ' A Math cell adds 12 lines, for 16 in total. The clear start and length lines
                    ' are always present, whatever the operator.
                    strLogicCell_Math_Source_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Math_Source(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Math_Source_ArrayIndex_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Math_Source_ArrayIndex(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Math_Source2_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Math_Source2(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Math_Operator(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Math_Variable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Math_Variable_ArrayIndex_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Math_Variable_ArrayIndex(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Math_ClearStartIndex(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Math_ClearLength(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If


                If strLogicCellType(intCurrentNumberOfLogics, j) = "FileManager" Then
                    ' A FileManager cell adds 21 lines, for 25 in total. Source and destination
                    ' are each split into prefix, body and suffix, each with its own type line.
                    strLogicCell_FileManager_SourcePrefix_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_SourcePrefix(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_Source_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_Source(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_SourceSuffix_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_SourceSuffix(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_DestPrefix_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_DestPrefix(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_Dest_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_Dest(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_DestSuffix_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_DestSuffix(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_Operator(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_DirSearchPattern(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_StatusVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_ResultVariable_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_ResultVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayLength(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If


                'DB Browser

                If strLogicCellType(intCurrentNumberOfLogics, j) = "DBBrowser" Then

                    ' DBBrowser cells get a running number across all charts. Their child rows are
                    ' stored by that number, not by chart and cell. The cell keeps the number in
                    ' ChildIndex, and the chart and cell are stored back under the number, so
                    ' either side can find the other.
                    CurrentNumberOfDBBrowsers = CurrentNumberOfDBBrowsers + 1
                    ' The running number is taken before any of this cell's lines are read.
                    ' Example: if 4 DBBrowser cells were numbered before this one, this cell gets
                    ' 5, and its child rows go to row 5 of the child arrays.
                    strLogicCell_DBBrowser_ChildIndex(intCurrentNumberOfLogics, j) = CurrentNumberOfDBBrowsers
                    strLogicCell_DBBrowser_AssociatedLogicChart(CurrentNumberOfDBBrowsers) = CStr(intCurrentNumberOfLogics)
                    strLogicCell_DBBrowser_AssociatedLogicCell(CurrentNumberOfDBBrowsers) = CStr(j)

                    strLogicCell_DBBrowser_DatabaseConnection(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_DBBrowser_Database(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_DBBrowser_Table(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_DBBrowser_Command(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_DBBrowser_ArraysAreUsed(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_DBBrowser_ArrayStart_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_DBBrowser_ArrayStart_Value(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_DBBrowser_ArrayLength_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_DBBrowser_ArrayLength_Value(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_DBBrowser_UseResultVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_DBBrowser_ResultVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    ' The child count is the last of the 12 fixed lines, so a DBBrowser cell spans
                    ' 4 + 12 + 6 × count lines. Example: a count of 2 gives 28 lines.
                    strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    ' One 6-line child row per count. A count of 0 reads no rows, and a
                    ' non-numeric count raises an error that ends the load. Example: a count of 3
                    ' takes 18 lines after the count line.
                    For k = 1 To CInt(strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, j))
                        ' k restarts at 1 for every DBBrowser, so each cell's rows occupy row
                        ' numbers 1 to count under its own running number.
                        strLogicCell_DBBrowserChild_Variable(CurrentNumberOfDBBrowsers, k) = logic_reader.ReadLine
                        strLogicCell_DBBrowserChild_Column(CurrentNumberOfDBBrowsers, k) = logic_reader.ReadLine
                        strLogicCell_DBBrowserChild_ColumnType(CurrentNumberOfDBBrowsers, k) = logic_reader.ReadLine
                        strLogicCell_DBBrowserChild_ColumnLength(CurrentNumberOfDBBrowsers, k) = logic_reader.ReadLine
                        strLogicCell_DBBrowserChild_Operator(CurrentNumberOfDBBrowsers, k) = logic_reader.ReadLine
                        strLogicCell_DBBrowserChild_Condition(CurrentNumberOfDBBrowsers, k) = logic_reader.ReadLine
                    Next k

                End If

                'Stored Procedure

                If strLogicCellType(intCurrentNumberOfLogics, j) = "StoredProcedure" Then
                    ' Same running-number scheme as DBBrowser. Input and result rows are stored
                    ' under this procedure number.
                    intCurrentNumberOfStoredProcedures = intCurrentNumberOfStoredProcedures + 1
                    ' The procedure number is set before the cell's lines are read. Example: a
                    ' third StoredProcedure cell stores 3 in its child index, and its input and
                    ' result rows go under procedure 3.
                    strLogicCell_StoredProcedure_ChildIndex(intCurrentNumberOfLogics, j) = intCurrentNumberOfStoredProcedures
                    strLogicCell_StoredProcedure_AssociatedLogicChart(intCurrentNumberOfStoredProcedures) = intCurrentNumberOfLogics
                    strLogicCell_StoredProcedure_AssociatedLogicCell(intCurrentNumberOfStoredProcedures) = j

                    strLogicCell_StoredProcedure_DatabaseConnection(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_StoredProcedure_Name(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    ' Both counts and the status line come before any child rows. The rows follow
                    ' in this order: all inputs at 5 lines each, then all results at 3 lines each.
                    ' Example: 2 inputs and 1 result give 5 + 10 + 3 = 18 lines after the type
                    ' line.
                    strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_StoredProcedure_Status(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    ' A non-numeric input count raises an error that ends the load. A count of 0
                    ' reads no input rows, and the result rows then start right after the status
                    ' line.
                    For k = 1 To CInt(strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, j))
                        strLogicCell_StoredProcedureChild_Input_Name(intCurrentNumberOfStoredProcedures, k) = logic_reader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataSourceType(intCurrentNumberOfStoredProcedures, k) = logic_reader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataSource(intCurrentNumberOfStoredProcedures, k) = logic_reader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataType(intCurrentNumberOfStoredProcedures, k) = logic_reader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataLength(intCurrentNumberOfStoredProcedures, k) = logic_reader.ReadLine
                    Next k
                    ' Result rows reuse k from 1 under the same procedure number, and they sit in
                    ' arrays separate from the input rows, so the two numberings never clash.
                    For k = 1 To CInt(strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, j))
                        strLogicCell_StoredProcedureChild_Result_Name(intCurrentNumberOfStoredProcedures, k) = logic_reader.ReadLine
                        strLogicCell_StoredProcedureChild_Result_DataType(intCurrentNumberOfStoredProcedures, k) = logic_reader.ReadLine
                        strLogicCell_StoredProcedureChild_Result_Variable(intCurrentNumberOfStoredProcedures, k) = logic_reader.ReadLine
                    Next k

                End If

                If strLogicCellType(intCurrentNumberOfLogics, j) = "PrintBarcode" Then

                    ' Same running-number scheme. Field rows are stored under this print number.
                    intCurrentNumberOfPrintBarCodes = intCurrentNumberOfPrintBarCodes + 1
                    ' The print number follows the same pattern. Example: a PrintBarcode cell
                    ' found when 1 was already numbered gets 2, and its fields go under print
                    ' number 2.
                    strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, j) = intCurrentNumberOfPrintBarCodes
                    strLogicCell_PrintBarcode_AssociatedLogicChart(intCurrentNumberOfPrintBarCodes) = intCurrentNumberOfLogics
                    strLogicCell_PrintBarcode_AssociatedLogicCell(intCurrentNumberOfPrintBarCodes) = j


                    strLogicCell_PrintBarcode_PrinterName(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    ' A PrintBarcode cell spans 4 + 2 lines plus the lines of all its fields. With
                    ' a field count of 0 it is exactly 6 lines.
                    strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    ' d is the print number just assigned above, read back from ChildIndex. e is
                    ' the field count. A non-numeric field count raises an error that ends the
                    ' load.
                    d = CInt(strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, j))
                    e = CInt(strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, j))
                    For k = 1 To e
                        ' Every field has these 6 common lines. The type-specific lines follow:
                        ' Text 4, Data Matrix 8, Code 39 5, Box 5, and any other type none.
                        ' Example: a Text field and a Box field give 2 + (6+4) + (6+5) = 23 lines
                        ' after the type line.
                        strLogicCell_PrintBarcodeChild_FieldName(d, k) = logic_reader.ReadLine
                        ' The field type is the second of the six common lines and picks which of
                        ' the four blocks below reads the extra lines. The type is compared
                        ' case-sensitively.
                        strLogicCell_PrintBarcodeChild_FieldType(d, k) = logic_reader.ReadLine
                        strLogicCell_PrintBarcodeChild_PositionX(d, k) = logic_reader.ReadLine
                        strLogicCell_PrintBarcodeChild_PositionY(d, k) = logic_reader.ReadLine
                        strLogicCell_PrintBarcodeChild_SourceType(d, k) = logic_reader.ReadLine
                        strLogicCell_PrintBarcodeChild_Source(d, k) = logic_reader.ReadLine
                        ' The field type must match exactly, spaces included. Otherwise its extra
                        ' lines are taken as the start of the next field.
                        If strLogicCell_PrintBarcodeChild_FieldType(d, k) = "Text" Then
                            strLogicCell_PrintBarcodeChild_Text_FontName(d, k) = logic_reader.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Orientation(d, k) = logic_reader.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Height(d, k) = logic_reader.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Width(d, k) = logic_reader.ReadLine
                        End If
                        ' A Data Matrix field adds 8 lines, for 14 per field.
                        If strLogicCell_PrintBarcodeChild_FieldType(d, k) = "Data Matrix" Then
                            strLogicCell_PrintBarcodeChild_DMX_Orientation(d, k) = logic_reader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_CellHeight(d, k) = logic_reader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_ECC(d, k) = logic_reader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_Columns(d, k) = logic_reader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_Rows(d, k) = logic_reader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_CharSet(d, k) = logic_reader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_NonPrintableFlag(d, k) = logic_reader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_AspectRatio(d, k) = logic_reader.ReadLine
                        End If
                        ' A Code 39 field adds 5 lines, for 11 per field.
                        If strLogicCell_PrintBarcodeChild_FieldType(d, k) = "Code 39" Then
                            strLogicCell_PrintBarcodeChild_C39_Orientation(d, k) = logic_reader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_CheckDigit(d, k) = logic_reader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_Height(d, k) = logic_reader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_PrintText(d, k) = logic_reader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(d, k) = logic_reader.ReadLine
                        End If
                        ' A Box field adds 5 lines, for 11 per field. A field whose type matches
                        ' none of the four blocks spans just its 6 common lines.
                        If strLogicCell_PrintBarcodeChild_FieldType(d, k) = "Box" Then
                            strLogicCell_PrintBarcodeChild_Box_Width(d, k) = logic_reader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_Height(d, k) = logic_reader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_LineThickness(d, k) = logic_reader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_LineColor(d, k) = logic_reader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_CornerRoundness(d, k) = logic_reader.ReadLine
                        End If
                    Next k
                End If

                If strLogicCellType(intCurrentNumberOfLogics, j) = "NetworkPrint" Then

                    ' This counter counts NetworkPrint cells. Their fields are still stored by
                    ' chart and cell, not by the counter.
                    intCurrentNumberOfPrintNetwork = intCurrentNumberOfPrintNetwork + 1
                    ' A NetworkPrint cell adds 3 lines, for 7 in total: printer name, source type
                    ' and source data.
                    strLogicCell_Network_PrinterName(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Network_Printer_SourceType(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_Network_Printer_SourceData(intCurrentNumberOfLogics, j) = logic_reader.ReadLine


                End If

                If strLogicCellType(intCurrentNumberOfLogics, j) = "SubString" Then
                    strLogicCellType(intCurrentNumberOfLogics, j) = "SubString"
                End If


                If strLogicCellType(intCurrentNumberOfLogics, j) = "SubString" Or strLogicCellType(intCurrentNumberOfLogics, j) = "SubString" Then
                    ' A SubString cell adds 7 lines, for 11 in total. Start and length each have a
                    ' type line, and the destination comes last.
                    strLogicCell_SubString_Source_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_SubString_Source(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_SubString_StartChar_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_SubString_StartChar(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_SubString_Length_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_SubString_Length(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_SubString_Dest(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, j) = "List" Then
                    ' A List cell adds 8 lines, for 12 in total. The array variable and length
                    ' lines are read whatever the operation is.
                    strLogicCell_List_Source_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_List_Source(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_List_DefaultValue_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_List_DefaultValue(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_List_Operation(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_List_ArrayVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_List_Length(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_List_OutputVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionWriteToDevice" Then
                    ' An ActionWriteToDevice cell adds 8 lines, for 12 in total. The target device
                    ' is the last line and is stored by name.
                    strLogicCell_WriteToDevice_Prefix_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToDevice_Prefix(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToDevice_Source_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToDevice_Source(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToDevice_Suffix_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToDevice_Suffix(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToDevice_Addcrlf(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToDevice_Device(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionWriteToOPC" Then
                    ' An ActionWriteToOPC cell adds 9 lines, for 13 in total. The server name,
                    ' server description and item address follow the prefix, source and suffix
                    ' groups.
                    strLogicCell_WriteToOPC_Prefix_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToOPC_Prefix(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToOPC_Source_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToOPC_Source(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToOPC_Suffix_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToOPC_Suffix(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToOPC_ServerName(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToOPC_ServerDesc(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToOPC_ItemAddress(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If


                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionWriteToIO" Then
                    ' An ActionWriteToIO cell adds 5 lines, for 9 in total: source type and
                    ' source, then rack, slot and output, kept as text.
                    strLogicCell_WriteToIO_Source_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToIO_Source(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToIO_Rack(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToIO_Slot(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToIO_Output(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionWriteToFile" Then
                    ' An ActionWriteToFile cell adds 10 lines, for 14 in total. The path, filename
                    ' and extension each have a type line before the value.
                    strLogicCell_WriteToFile_Value_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToFile_Value(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToFile_Append(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToFile_FileSpecPath_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToFile_FileSpecPath(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFilename_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFilename(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFileextension_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFileextension(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_WriteToFile_Addcrlf(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionReadFromFile" Then
                    ' An ActionReadFromFile cell adds 12 lines, for 16 in total: the result
                    ' variable with its array start and length pairs, then the path, filename and
                    ' extension pairs.
                    strLogicCell_ReadFromFile_ResultVariable_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayLength(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecPath_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecPath(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFilename_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFilename(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFileextension_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFileextension(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, j) = "ActionTriggerExe" Then
                    ' An ActionTriggerExe cell adds 10 lines, for 14 in total. Only path, name and
                    ' argument have type lines. The extension and window style are single lines.
                    strLogicCell_TriggerExe_Path_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_TriggerExe_Path(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_TriggerExe_Name_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_TriggerExe_Name(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_TriggerExe_Extension(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_TriggerExe_WindowStyle(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_TriggerExe_Argument_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_TriggerExe_Argument(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_TriggerExe_UseResultVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_TriggerExe_ResultVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, j) = "LoadWebPage" Then
                    ' A LoadWebPage cell adds 5 lines, for 9 in total.
                    strLogicCell_LoadWebPage_Name(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_LoadWebPage_Argument_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_LoadWebPage_Argument(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_LoadWebPage_UseResultVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_LoadWebPage_ResultVariable(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, j) = "ScreenControl" Then
                    ' A ScreenControl cell adds 3 lines, for 7 in total: the action, then the
                    ' source type and source.
                    strLogicCell_ScreenControl_Action(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_ScreenControl_Source_Type(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                    strLogicCell_ScreenControl_Source(intCurrentNumberOfLogics, j) = logic_reader.ReadLine
                End If

            Next j
            ' The duplicate check runs only after all 30 cells are read, so the reader already
            ' sits on the next chart's name line. On a duplicate, the count steps back so the next
            ' chart overwrites this slot. Loading then carries on.
            If CheckForDuplicateLogicChartOnLoad(intCurrentNumberOfLogics, strLogicName(intCurrentNumberOfLogics)) Then
                ' The message box is modal, so the load pauses until the user dismisses it. The
                ' chart's lines have already been read, so the reader stays aligned.
                MsgBox("Duplicate Logic Chart Name: {" & strLogicName(intCurrentNumberOfLogics) & "}")
                intCurrentNumberOfLogics -= 1
            End If

            ' Reads the next chart's name line, which is also the end-of-file test. Example: a
            ' chart with one Math cell and 29 cells of unmatched type spans 7 + 16 + 29 × 4 = 139
            ' lines, so the next chart starts on the line after that.
            strFileReadingLine = logic_reader.ReadLine()

        Loop

        ' Only reached when every chart, and every cell of each, was read without error.
        logic_reader.Close()

        strFileSpec = "c:\PlantWatchConfig\pwDevice.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        ' 5 common lines per device, then type-specific lines: Interval 1, Variable 2, Socket 13,
        ' COMPort 8, ReadFromFile 5. Any other type reads none.
        Dim device_reader As New StreamReader(strFileSpec)
        ' Reset for the device count. Device arrays above the new count keep values from any
        ' earlier load.
        intCurrentNumberOfDevices = 0

        strFileReadingLine = device_reader.ReadLine()
        Do While Not strFileReadingLine Is Nothing
            intCurrentNumberOfDevices = intCurrentNumberOfDevices + 1
            ' The five common lines are name, description, type, station and the disabled flag,
            ' all stored as text.
            strDeviceName(intCurrentNumberOfDevices) = strFileReadingLine
            strDeviceDescription(intCurrentNumberOfDevices) = device_reader.ReadLine()
            strDeviceType(intCurrentNumberOfDevices) = device_reader.ReadLine()
            strDeviceStation(intCurrentNumberOfDevices) = device_reader.ReadLine()
            strDeviceDisabled(intCurrentNumberOfDevices) = device_reader.ReadLine()

            ' Type matching is exact. A device with an unlisted type must be exactly five lines
            ' long, or the next device starts on the wrong line.
            If strDeviceType(intCurrentNumberOfDevices) = "Interval" Then
                ' An Interval device adds one line, for 6 in total. The seconds are kept as text
                ' and not converted here.
                strDevice_Interval_Sec(intCurrentNumberOfDevices) = device_reader.ReadLine()
            End If


            If strDeviceType(intCurrentNumberOfDevices) = "Variable" Then

                ' A Variable device adds 2 lines, for 7 in total: the watched variable and the
                ' trigger-on-zero setting.
                strDevice_Variable_AssociatedVariable(intCurrentNumberOfDevices) = device_reader.ReadLine()
                strDevice_Variable_TriggerOnChangetoZero(intCurrentNumberOfDevices) = device_reader.ReadLine()
            End If

            If strDeviceType(intCurrentNumberOfDevices) = "Socket" Then
                ' A Socket device adds 13 lines, for 18 in total. Port and address come first,
                ' then three flag-and-value pairs for the search methods.
                strDevice_Socket_PortID(intCurrentNumberOfDevices) = device_reader.ReadLine()
                strDevice_Socket_IPAddress(intCurrentNumberOfDevices) = device_reader.ReadLine()
                tempstring = device_reader.ReadLine
                ' Only a lowercase "y" turns the flag on. Anything else, including "Y" or "yes",
                ' leaves it off.
                If tempstring = "y" Then
                    bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = False
                End If
                tempstring = device_reader.ReadLine
                ' The IsNumeric check keeps a bad count from raising an error. The message is
                ' shown, the stored count keeps its earlier value, and loading goes on with the
                ' same line alignment.
                If IsNumeric(tempstring) Then
                    ' CInt runs only after IsNumeric accepts the text. Example: "12" stores 12,
                    ' while "twelve" shows the message and the count keeps its old value.
                    intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfDevices) = CInt(tempstring)
                Else
                    MsgBox("error nonumeric searchmethodNumberOFChars count" & tempstring)
                End If
                tempstring = device_reader.ReadLine
                If tempstring = "y" Then
                    bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = False
                End If
                ' The prefix line is read whether or not the prefix flag is on, so a device whose
                ' prefix is unused still needs this line.
                strDevice_Socket_SearchMethodPrefix_Prefix(intCurrentNumberOfDevices) = device_reader.ReadLine()

                tempstring = device_reader.ReadLine
                If tempstring = "y" Then
                    bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = False
                End If
                ' As with the prefix, the suffix line must be present even when the suffix flag is
                ' off.
                strDevice_Socket_SearchMethodSuffix_Suffix(intCurrentNumberOfDevices) = device_reader.ReadLine()

                ' The last five socket lines are the command-and-status setting and four variable
                ' names, all stored as text.
                strDevice_Socket_UseCommandAndStatusVariables(intCurrentNumberOfDevices) = device_reader.ReadLine
                strDevice_Socket_StartCommandVariable(intCurrentNumberOfDevices) = device_reader.ReadLine
                strDevice_Socket_StopCommandVariable(intCurrentNumberOfDevices) = device_reader.ReadLine
                strDevice_Socket_StatusVariable(intCurrentNumberOfDevices) = device_reader.ReadLine
                strDevice_Socket_LastErrorMsgVariable(intCurrentNumberOfDevices) = device_reader.ReadLine

            End If


            If strDeviceType(intCurrentNumberOfDevices) = "COMPort" Then
                ' A COMPort device adds 8 lines, for 13 in total. Its search-method lines follow
                ' the same order as a socket's, but there are no command or status lines after
                ' them.
                strDevice_COMPort_PortID(intCurrentNumberOfDevices) = device_reader.ReadLine()
                strDevice_COMPort_PortSettings(intCurrentNumberOfDevices) = device_reader.ReadLine()
                tempstring = device_reader.ReadLine
                If tempstring = "y" Then
                    bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = False
                End If
                tempstring = device_reader.ReadLine
                ' Same guard as for socket devices. A bad count shows a message and does not stop
                ' the load.
                If IsNumeric(tempstring) Then
                    intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfDevices) = CInt(tempstring)
                Else
                    MsgBox("error nonumeric searchmethodNumberOFChars count" & tempstring)
                End If
                tempstring = device_reader.ReadLine
                If tempstring = "y" Then
                    bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = False
                End If
                strDevice_COMPort_SearchMethodPrefix_Prefix(intCurrentNumberOfDevices) = device_reader.ReadLine()
                tempstring = device_reader.ReadLine
                If tempstring = "y" Then
                    bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = False
                End If
                ' The suffix is the last COMPort line. The next line read is the following
                ' device's name.
                strDevice_COMPort_SearchMethodSuffix_Suffix(intCurrentNumberOfDevices) = device_reader.ReadLine()

            End If

            If strDeviceType(intCurrentNumberOfDevices) = "ReadFromFile" Then
                ' A ReadFromFile device adds 5 lines, for 10 in total: file spec, search method,
                ' compare value, scan rate and the delete-after-read setting.
                strDevice_ReadFromFile_FileSpec(intCurrentNumberOfDevices) = device_reader.ReadLine()
                strDevice_ReadFromFile_SearchMethod(intCurrentNumberOfDevices) = device_reader.ReadLine()
                strDevice_ReadFromFile_CompareToValue(intCurrentNumberOfDevices) = device_reader.ReadLine()
                strDevice_ReadFromFile_ScanRate(intCurrentNumberOfDevices) = device_reader.ReadLine()
                strDevice_ReadFromFile_DeleteFileAfterRead(intCurrentNumberOfDevices) = device_reader.ReadLine()
            End If
            ' Reads the first line of the next device, which is also the end-of-file test for the
            ' loop.
            strFileReadingLine = device_reader.ReadLine()
        Loop
        device_reader.Close()


        strFileSpec = "c:\PlantWatchConfig\pwVariable.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        ' 9 lines per variable. All IO and OPC fields are read whatever the variable type.
        Dim var_reader As New StreamReader(strFileSpec)
        ' Reset for the variable count. AddSystemVariables runs after this file, so it sees the
        ' count this file produced.
        intCurrentNumberOfVars = 0
        strFileReadingLine = var_reader.ReadLine()
        Do While Not strFileReadingLine Is Nothing
            intCurrentNumberOfVars = intCurrentNumberOfVars + 1
            If intCurrentNumberOfVars = 87 Then
                sp = sp
            End If
            strVarName(intCurrentNumberOfVars) = strFileReadingLine
            strVarDescription(intCurrentNumberOfVars) = var_reader.ReadLine()
            ' The type is stored as read. The six lines after it are read for every type, so a
            ' local variable still carries OPC and IO lines.
            strVarType(intCurrentNumberOfVars) = var_reader.ReadLine()
            If strVarType(intCurrentNumberOfVars) <> "OPC" And strVarType(intCurrentNumberOfVars) <> "Local" And strVarType(intCurrentNumberOfVars) <> "Array" Then
                sp = sp
            End If
            ' The array length is stored as text whatever the type, and it is not converted during
            ' the load.
            strVarArrayLength(intCurrentNumberOfVars) = var_reader.ReadLine()
            strVarOPCGroupName(intCurrentNumberOfVars) = var_reader.ReadLine()
            strVarOPCAddress(intCurrentNumberOfVars) = var_reader.ReadLine()
            ' The rack, slot and input lines are the last three of the nine. The next line read is
            ' the following variable's name.
            strVarIORack(intCurrentNumberOfVars) = var_reader.ReadLine()
            strVarIOSlot(intCurrentNumberOfVars) = var_reader.ReadLine()
            strVarIOInput(intCurrentNumberOfVars) = var_reader.ReadLine()
            strFileReadingLine = var_reader.ReadLine()
        Loop
        var_reader.Close()
        ' Runs only after pwVariable.txt has been read to the end, so intCurrentNumberOfVars holds
        ' the file's count when it is called.
        AddSystemVariables()


        ' Optional file. The first line holds the rack count, which must be numeric. Each rack
        ' then takes 5 lines plus exactly 8 slot lines, all trimmed. Example: 2 racks give 1 +
        ' 2×13 = 27 lines.
        fileexists = (Dir$("c:\PlantWatchConfig\pwIO.txt"))
        If fileexists <> "" Then
            strFileSpec = "c:\PlantWatchConfig\pwIO.txt"
            ReadInConfig_DebugData = "Opening " & strFileSpec
            Dim io_reader As New StreamReader(strFileSpec)
            tempstring = io_reader.ReadLine()
            ' A non-numeric or missing rack count jumps to the handler, and no later file is read.
            ' A count of 0 reads no racks.
            intCurrentNumberOfRacks = CInt(tempstring)
            For a = 1 To intCurrentNumberOfRacks
                tempstring = io_reader.ReadLine
                ' Trim removes leading and trailing spaces from each rack value. Example: " 2 " is
                ' stored as "2".
                strIORackDisabled(a) = Trim(tempstring)
                tempstring = io_reader.ReadLine
                strIORackNumber(a) = Trim(tempstring)
                tempstring = io_reader.ReadLine
                strIORackIP(a) = Trim(tempstring)
                tempstring = io_reader.ReadLine
                strIORackReadInputsPollRate(a) = Trim(tempstring)
                tempstring = io_reader.ReadLine
                strIORackCommunicationTimeout(a) = Trim(tempstring)

                ' Every rack has exactly 8 slot lines, even where slots are unused.
                For b = 1 To 8
                    tempstring = io_reader.ReadLine
                    ' Slot types are stored per rack and slot number, so slot 3 of rack 2 goes to
                    ' the pair (2, 3).
                    strIOSlotType(a, b) = Trim(tempstring)
                Next b
            Next
            io_reader.Close()
        Else
            ' A missing IO file only shows a message. The rack arrays keep earlier values, and
            ' loading continues.
            MsgBox("Not an error, but no pwIo.txt file")
        End If

        strFileSpec = "c:\PlantWatchConfig\pwOPCGroups.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        Dim opcgroup_reader As New StreamReader(strFileSpec)
        ' Required file. The group count is reset here, and the OPC server list at the end is
        ' rebuilt from these groups.
        intCurrentNumberOf_OPC_Groups = 0

        ' The first line is the OPC enable setting and the second is discarded. Groups of 5 lines
        ' each start on the third line.
        strOPCEnabled = opcgroup_reader.ReadLine
        tempstring = opcgroup_reader.ReadLine
        strFileReadingLine = opcgroup_reader.ReadLine
        Do While Not strFileReadingLine Is Nothing
            intCurrentNumberOf_OPC_Groups = intCurrentNumberOf_OPC_Groups + 1
            ' Each group takes exactly 5 lines, so the file holds 2 + 5 × groups lines. Example: 3
            ' groups need 17 lines.
            strOPC_Group_Name(intCurrentNumberOf_OPC_Groups) = strFileReadingLine
            strOPC_Group_Description(intCurrentNumberOf_OPC_Groups) = opcgroup_reader.ReadLine()
            strOPC_Group_Server(intCurrentNumberOf_OPC_Groups) = opcgroup_reader.ReadLine()
            strOPC_Group_Server_Description(intCurrentNumberOf_OPC_Groups) = opcgroup_reader.ReadLine()
            ' The refresh rate is kept as text and is not converted here.
            strOPC_Group_RefreshRate(intCurrentNumberOf_OPC_Groups) = opcgroup_reader.ReadLine()
            strFileReadingLine = opcgroup_reader.ReadLine()
        Loop

        opcgroup_reader.Close()

        strFileSpec = "c:\PlantWatchConfig\pwDBBDatabase.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        Dim dbbdatabase_reader As New StreamReader(strFileSpec)
        ' Required file. Its reader is the one the error handler closes.
        intCurrentNumberOfDBBDatabases = 0
        ' The first line is discarded. Databases of 13 lines each start on the second line.
        tempstring = dbbdatabase_reader.ReadLine
        strFileReadingLine = dbbdatabase_reader.ReadLine
        Do While Not strFileReadingLine Is Nothing
            intCurrentNumberOfDBBDatabases = intCurrentNumberOfDBBDatabases + 1
            ' Each database is exactly 13 lines long. The file holds 1 + 13 × databases lines, so
            ' 2 databases need 27 lines.
            strDBB_Database_Name(intCurrentNumberOfDBBDatabases) = strFileReadingLine
            strDBB_Database_Description(intCurrentNumberOfDBBDatabases) = dbbdatabase_reader.ReadLine
            strDBB_Database_ConnectionString(intCurrentNumberOfDBBDatabases) = dbbdatabase_reader.ReadLine
            strDBB_Database_Timeout(intCurrentNumberOfDBBDatabases) = dbbdatabase_reader.ReadLine
            strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = dbbdatabase_reader.ReadLine
            strDBB_Database_ConnectionTestQuery(intCurrentNumberOfDBBDatabases) = dbbdatabase_reader.ReadLine
            strDBB_Database_ConnectionTestQuery_Period(intCurrentNumberOfDBBDatabases) = dbbdatabase_reader.ReadLine
            strDBB_Database_Disabled(intCurrentNumberOfDBBDatabases) = dbbdatabase_reader.ReadLine
            strDBB_Database_UseCommandAndStatusVariables(intCurrentNumberOfDBBDatabases) = dbbdatabase_reader.ReadLine
            strDBB_Database_StartCommandVariable(intCurrentNumberOfDBBDatabases) = dbbdatabase_reader.ReadLine
            strDBB_Database_StopCommandVariable(intCurrentNumberOfDBBDatabases) = dbbdatabase_reader.ReadLine
            strDBB_Database_StatusVariable(intCurrentNumberOfDBBDatabases) = dbbdatabase_reader.ReadLine
            strDBB_Database_LastErrorMsgVariable(intCurrentNumberOfDBBDatabases) = dbbdatabase_reader.ReadLine
            ' An empty connection type, or one missing because the file ended early, becomes
            ' "NativeSQL". Any other value is kept as written.
            If strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = "" Then
                strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = "NativeSQL"
            End If
            strFileReadingLine = dbbdatabase_reader.ReadLine

        Loop
        dbbdatabase_reader.Close()

        ' Optional file with 7 lines. When it is absent, the trace settings keep whatever they
        ' held before.
        fileexists = (Dir$("c:\PlantWatchConfig\pwTraceDatabase.txt"))

        If fileexists <> "" Then
            strFileSpec = "c:\PlantWatchConfig\pwTraceDatabase.txt"
            ReadInConfig_DebugData = "Opening " & strFileSpec
            Dim tracedatabase_reader As New StreamReader(strFileSpec)
            ' Exactly seven lines are read in fixed order. Extra lines are ignored.
            strTraceabilityEnabled = tracedatabase_reader.ReadLine
            strTraceDB_ConnectionString = tracedatabase_reader.ReadLine
            strTraceDB_UseCommandAndStatusVariables = tracedatabase_reader.ReadLine
            strTraceDB_StartCommandVariable = tracedatabase_reader.ReadLine
            strTraceDB_StopCommandVariable = tracedatabase_reader.ReadLine
            strTraceDB_StatusVariable = tracedatabase_reader.ReadLine
            strTraceDB_LastErrorMsgVariable = tracedatabase_reader.ReadLine
            tracedatabase_reader.Close()
        End If
        ' The comparison ignores case, so "Yes" or "YES" is kept as written. Any other value,
        ' including one left unset because the file was absent, becomes "No".
        If LCase(strTraceabilityEnabled) <> "yes" And LCase(strTraceabilityEnabled) <> "yes" Then
            strTraceabilityEnabled = "No"
        End If
        ' An empty connection string, including one left unset because the file was absent, falls
        ' back to a built-in local default.
        If strTraceDB_ConnectionString = "" Then
            strTraceDB_ConnectionString = "Data Source=localhost\SQLEXPRESS;initial Catalog=PW;Integrated Security=SSPI"
        End If

        strFileSpec = "c:\PlantWatchConfig\pwBCPrinter.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        Dim bcprinter_reader As New StreamReader(strFileSpec)
        ' Required file. It holds 1 + 11 × printers lines. Example: 2 printers need 23 lines.
        intCurrentNumberOfBCPrinters = 0
        ' The first line is discarded. Each printer takes 11 lines.
        tempstring = bcprinter_reader.ReadLine
        strFileReadingLine = bcprinter_reader.ReadLine
        Do While Not strFileReadingLine Is Nothing
            intCurrentNumberOfBCPrinters = intCurrentNumberOfBCPrinters + 1
            strBCPrinter_Name(intCurrentNumberOfBCPrinters) = strFileReadingLine
            strBCPrinter_Description(intCurrentNumberOfBCPrinters) = bcprinter_reader.ReadLine
            strBCPrinter_Type(intCurrentNumberOfBCPrinters) = bcprinter_reader.ReadLine

            ' The COM port lines and the socket lines are both present for every printer, whatever
            ' its type.
            strBCPrinter_COMPort_PortID(intCurrentNumberOfBCPrinters) = bcprinter_reader.ReadLine
            strBCPrinter_COMPort_Baudrate(intCurrentNumberOfBCPrinters) = bcprinter_reader.ReadLine
            strBCPrinter_COMPort_DataBits(intCurrentNumberOfBCPrinters) = bcprinter_reader.ReadLine
            strBCPrinter_COMPort_Parity(intCurrentNumberOfBCPrinters) = bcprinter_reader.ReadLine
            strBCPrinter_COMPort_StopBits(intCurrentNumberOfBCPrinters) = bcprinter_reader.ReadLine

            strBCPrinter_Socket_IPAddress(intCurrentNumberOfBCPrinters) = bcprinter_reader.ReadLine
            strBCPrinter_Socket_PortID(intCurrentNumberOfBCPrinters) = bcprinter_reader.ReadLine

            ' The disabled flag is the last of the 11 lines. The next read is the following
            ' printer's name.
            strBCPrinter_Disabled(intCurrentNumberOfBCPrinters) = bcprinter_reader.ReadLine

            strFileReadingLine = bcprinter_reader.ReadLine

        Loop
        bcprinter_reader.Close()

        strFileSpec = "c:\PlantWatchConfig\pwNetworkPrinter.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        Dim Networkprinter_reader As New StreamReader(strFileSpec)
        ' Required file. It holds 1 + 4 × printers lines, with name, description, address and
        ' disabled flag per printer.
        intCurrentNumberOfNetworkPrinters = 0
        ' The first line is discarded. Each network printer takes 4 lines.
        tempstring = Networkprinter_reader.ReadLine
        strFileReadingLine = Networkprinter_reader.ReadLine
        Do While Not strFileReadingLine Is Nothing
            intCurrentNumberOfNetworkPrinters = intCurrentNumberOfNetworkPrinters + 1
            strNetworkPrinter_Name(intCurrentNumberOfNetworkPrinters) = strFileReadingLine
            strNetworkPrinter_Description(intCurrentNumberOfNetworkPrinters) = Networkprinter_reader.ReadLine
            strNetworkPrinter_Address(intCurrentNumberOfNetworkPrinters) = Networkprinter_reader.ReadLine
            strNetworkPrinter_Disabled(intCurrentNumberOfNetworkPrinters) = Networkprinter_reader.ReadLine
            strFileReadingLine = Networkprinter_reader.ReadLine
        Loop
        Networkprinter_reader.Close()

        strFileSpec = "c:\PlantWatchConfig\pwGUI.txt"
        ReadInConfig_DebugData = "Opening " & strFileSpec
        Dim GUI_reader As New StreamReader(strFileSpec)
        ' The first line is the startup screen name. The second is read into tempstring and
        ' replaced by the third, which is the screen count.
        strGUIStartupScreen = GUI_reader.ReadLine
        tempstring = GUI_reader.ReadLine
        tempstring = GUI_reader.ReadLine
        ' A non-numeric or missing screen count jumps to the handler. The OPC server list after
        ' this file is then not rebuilt either.
        intCurrentNumberOfGUIs = CInt(tempstring)

        ' Each screen has 3 header lines, then seven control sections in fixed order: buttons,
        ' labels, inputs, images, listboxes, dropdowns, web pages. Example: a screen with one
        ' button and nothing else takes 3 + (2+20) + 6×2 = 37 lines.
        For a = 1 To intCurrentNumberOfGUIs
            ' Each screen keeps its own control arrays under screen number a, so control b of
            ' screen 2 is stored at (2, b).
            strGUI_Name(a) = GUI_reader.ReadLine
            strGUI_Description(a) = GUI_reader.ReadLine
            strGUI_BackGroundColor(a) = GUI_reader.ReadLine

            ' Every control section starts with a discarded line, then a numeric count. A count of
            ' 0 still needs both lines.
            tempstring = GUI_reader.ReadLine
            tempstring = GUI_reader.ReadLine
            ' A non-numeric count raises an error that ends the load. The GUI file is the last one
            ' read, so only the OPC server rebuild is skipped.
            intGUI_NumberOf_Used_Buttons(a) = CInt(tempstring)
            ' Each pass reads 18 lines, from name through hide variable. A screen with one button
            ' and no other controls therefore spans 3 + (2 + 18) + 6 × 2 = 35 lines.
            For b = 1 To intGUI_NumberOf_Used_Buttons(a)
                ' 20 lines per button.
                strGUI_Button_Name(a, b) = GUI_reader.ReadLine
                strGUI_Button_Description(a, b) = GUI_reader.ReadLine
                strGUI_Button_Xposition(a, b) = GUI_reader.ReadLine
                strGUI_Button_Yposition(a, b) = GUI_reader.ReadLine
                strGUI_Button_Width(a, b) = GUI_reader.ReadLine
                strGUI_Button_FGColor(a, b) = GUI_reader.ReadLine
                strGUI_Button_BGColor(a, b) = GUI_reader.ReadLine
                strGUI_Button_Font(a, b) = GUI_reader.ReadLine
                strGUI_Button_Type(a, b) = GUI_reader.ReadLine
                strGUI_Button_ScreenChange_ScreenName(a, b) = GUI_reader.ReadLine
                strGUI_Button_ExecuteLogic_LogicName(a, b) = GUI_reader.ReadLine

                ' The source type, data type and device value are read for every button, whatever
                ' its type.
                strGUI_Button_ExecuteLogic_DeviceValue_SourceType(a, b) = GUI_reader.ReadLine
                strGUI_Button_ExecuteLogic_DeviceValue_DataType(a, b) = GUI_reader.ReadLine
                strGUI_Button_ExecuteLogic_DeviceValue(a, b) = GUI_reader.ReadLine

                ' The set-to-value lines are also present for every button, as are the security
                ' level and hide variable after them.
                strGUI_Button_SetToValue_Variable(a, b) = GUI_reader.ReadLine
                strGUI_Button_SetToValue_Value(a, b) = GUI_reader.ReadLine
                strGUI_Button_SecurityLevel(a, b) = GUI_reader.ReadLine
                strGUI_Button_HideVariable(a, b) = GUI_reader.ReadLine
            Next b


            tempstring = GUI_reader.ReadLine
            tempstring = GUI_reader.ReadLine
            ' The label section works like the button section: a discarded line, a numeric count,
            ' then the labels.
            intGUI_NumberOf_Used_Labels(a) = CInt(tempstring)
            For b = 1 To intGUI_NumberOf_Used_Labels(a)
                ' 13 lines per label.
                strGUI_Label_Name(a, b) = GUI_reader.ReadLine
                strGUI_Label_Description(a, b) = GUI_reader.ReadLine
                strGUI_Label_Xposition(a, b) = GUI_reader.ReadLine
                strGUI_Label_Yposition(a, b) = GUI_reader.ReadLine
                strGUI_Label_Width(a, b) = GUI_reader.ReadLine
                strGUI_Label_FGColor(a, b) = GUI_reader.ReadLine
                strGUI_Label_BGColor(a, b) = GUI_reader.ReadLine
                strGUI_Label_Font(a, b) = GUI_reader.ReadLine
                strGUI_Label_Source(a, b) = GUI_reader.ReadLine
                strGUI_Label_Source_SourceType(a, b) = GUI_reader.ReadLine
                ' The color-variable lines sit between the source type and the hide variable, and
                ' they are read for every label.
                strGUI_Label_FGColorVariable(a, b) = GUI_reader.ReadLine
                strGUI_Label_BGColorVariable(a, b) = GUI_reader.ReadLine

                strGUI_Label_HideVariable(a, b) = GUI_reader.ReadLine
            Next b

            tempstring = GUI_reader.ReadLine
            tempstring = GUI_reader.ReadLine
            ' The input count follows the same two-line pattern. A count of 0 still needs both
            ' lines.
            intGUI_NumberOf_Used_Inputs(a) = CInt(tempstring)
            For b = 1 To intGUI_NumberOf_Used_Inputs(a)
                ' 12 lines per input.
                strGUI_Input_Name(a, b) = GUI_reader.ReadLine
                strGUI_Input_Description(a, b) = GUI_reader.ReadLine
                strGUI_Input_Xposition(a, b) = GUI_reader.ReadLine
                strGUI_Input_Yposition(a, b) = GUI_reader.ReadLine
                strGUI_Input_Width(a, b) = GUI_reader.ReadLine
                strGUI_Input_FGColor(a, b) = GUI_reader.ReadLine
                strGUI_Input_BGColor(a, b) = GUI_reader.ReadLine
                strGUI_Input_Font(a, b) = GUI_reader.ReadLine
                strGUI_Input_Variable(a, b) = GUI_reader.ReadLine
                strGUI_Input_SecurityLevel(a, b) = GUI_reader.ReadLine
                strGUI_Input_HideVariable(a, b) = GUI_reader.ReadLine
                strGUI_Input_UseKeypadVariable(a, b) = GUI_reader.ReadLine
            Next b

            tempstring = GUI_reader.ReadLine
            tempstring = GUI_reader.ReadLine
            ' An image with all 8 value and path pairs unused still needs all 16 of those lines.
            intGUI_NumberOf_Used_Images(a) = CInt(tempstring)
            For b = 1 To intGUI_NumberOf_Used_Images(a)
                ' 25 lines per image: 8 fixed lines, 8 value and file path pairs, then the refresh
                ' flag.
                strGUI_Image_Name(a, b) = GUI_reader.ReadLine
                strGUI_Image_Description(a, b) = GUI_reader.ReadLine
                strGUI_Image_Xposition(a, b) = GUI_reader.ReadLine
                strGUI_Image_Yposition(a, b) = GUI_reader.ReadLine
                strGUI_Image_Width(a, b) = GUI_reader.ReadLine
                strGUI_Image_Height(a, b) = GUI_reader.ReadLine
                strGUI_Image_Source(a, b) = GUI_reader.ReadLine
                strGUI_Image_Source_SourceType(a, b) = GUI_reader.ReadLine

                strGUI_Image_Source_Value1(a, b) = GUI_reader.ReadLine
                strGUI_Image_Source_Filepath1(a, b) = GUI_reader.ReadLine
                strGUI_Image_Source_Value2(a, b) = GUI_reader.ReadLine
                strGUI_Image_Source_Filepath2(a, b) = GUI_reader.ReadLine
                strGUI_Image_Source_Value3(a, b) = GUI_reader.ReadLine
                strGUI_Image_Source_Filepath3(a, b) = GUI_reader.ReadLine
                strGUI_Image_Source_Value4(a, b) = GUI_reader.ReadLine
                strGUI_Image_Source_Filepath4(a, b) = GUI_reader.ReadLine
                strGUI_Image_Source_Value5(a, b) = GUI_reader.ReadLine
                strGUI_Image_Source_Filepath5(a, b) = GUI_reader.ReadLine
                strGUI_Image_Source_Value6(a, b) = GUI_reader.ReadLine
                strGUI_Image_Source_Filepath6(a, b) = GUI_reader.ReadLine
                strGUI_Image_Source_Value7(a, b) = GUI_reader.ReadLine
                strGUI_Image_Source_Filepath7(a, b) = GUI_reader.ReadLine
                strGUI_Image_Source_Value8(a, b) = GUI_reader.ReadLine
                strGUI_Image_Source_Filepath8(a, b) = GUI_reader.ReadLine
                strGUI_Image_Refresh_OnlyOnNameChange(a, b) = GUI_reader.ReadLine
            Next b


            tempstring = GUI_reader.ReadLine
            tempstring = GUI_reader.ReadLine
            ' A listbox has a height line that a dropdown lacks. This is why a listbox and a
            ' dropdown both take 14 lines even though their fields differ.
            intGUI_NumberOf_Used_Listboxes(a) = CInt(tempstring)
            For b = 1 To intGUI_NumberOf_Used_Listboxes(a)
                ' 14 lines per listbox.
                strGUI_Listbox_Name(a, b) = GUI_reader.ReadLine
                strGUI_Listbox_Description(a, b) = GUI_reader.ReadLine
                strGUI_Listbox_Xposition(a, b) = GUI_reader.ReadLine
                strGUI_Listbox_Yposition(a, b) = GUI_reader.ReadLine
                strGUI_Listbox_Width(a, b) = GUI_reader.ReadLine
                strGUI_Listbox_Height(a, b) = GUI_reader.ReadLine
                strGUI_Listbox_FGColor(a, b) = GUI_reader.ReadLine
                strGUI_Listbox_BGColor(a, b) = GUI_reader.ReadLine
                strGUI_Listbox_Font(a, b) = GUI_reader.ReadLine
                strGUI_Listbox_Variable(a, b) = GUI_reader.ReadLine
                strGUI_Listbox_Arraylength(a, b) = GUI_reader.ReadLine
                strGUI_Listbox_OutputVariable(a, b) = GUI_reader.ReadLine

                strGUI_Listbox_SecurityLevel(a, b) = GUI_reader.ReadLine
                strGUI_Listbox_HideVariable(a, b) = GUI_reader.ReadLine
            Next b

            tempstring = GUI_reader.ReadLine
            tempstring = GUI_reader.ReadLine
            ' The dropdown count starts the sixth section. The dropdown record ends with its reset
            ' variable.
            intGUI_NumberOf_Used_Dropdowns(a) = CInt(tempstring)
            For b = 1 To intGUI_NumberOf_Used_Dropdowns(a)
                ' 14 lines per dropdown.
                strGUI_Dropdown_Name(a, b) = GUI_reader.ReadLine
                strGUI_Dropdown_Description(a, b) = GUI_reader.ReadLine
                strGUI_Dropdown_Xposition(a, b) = GUI_reader.ReadLine
                strGUI_Dropdown_Yposition(a, b) = GUI_reader.ReadLine
                strGUI_Dropdown_Width(a, b) = GUI_reader.ReadLine
                strGUI_Dropdown_FGColor(a, b) = GUI_reader.ReadLine
                strGUI_Dropdown_BGColor(a, b) = GUI_reader.ReadLine
                strGUI_Dropdown_Font(a, b) = GUI_reader.ReadLine
                strGUI_Dropdown_Variable(a, b) = GUI_reader.ReadLine
                strGUI_Dropdown_Arraylength(a, b) = GUI_reader.ReadLine
                strGUI_Dropdown_OutputVariable(a, b) = GUI_reader.ReadLine
                strGUI_Dropdown_SecurityLevel(a, b) = GUI_reader.ReadLine
                strGUI_Dropdown_HideVariable(a, b) = GUI_reader.ReadLine
                strGUI_Dropdown_ResetVariable(a, b) = GUI_reader.ReadLine

            Next b

            tempstring = GUI_reader.ReadLine
            tempstring = GUI_reader.ReadLine
            ' Web pages are the seventh and last section of a screen. The next line read after it
            ' belongs to the next screen's name.
            intGUI_NumberOf_Used_WebPages(a) = CInt(tempstring)
            For b = 1 To intGUI_NumberOf_Used_WebPages(a)
                ' 11 lines per web page.
                strGUI_LoadWebPage_Name(a, b) = GUI_reader.ReadLine
                strGUI_LoadWebPage_Description(a, b) = GUI_reader.ReadLine
                strGUI_LoadWebPage_Xposition(a, b) = GUI_reader.ReadLine
                strGUI_LoadWebPage_Yposition(a, b) = GUI_reader.ReadLine
                strGUI_LoadWebPage_Width(a, b) = GUI_reader.ReadLine
                strGUI_LoadWebPage_Height(a, b) = GUI_reader.ReadLine
                strGUI_LoadWebPage_FGColor(a, b) = GUI_reader.ReadLine
                strGUI_LoadWebPage_BGColor(a, b) = GUI_reader.ReadLine
                strGUI_LoadWebPage_Font(a, b) = GUI_reader.ReadLine
                strGUI_LoadWebPage_ZoomFactor(a, b) = GUI_reader.ReadLine
                strGUI_LoadWebPage_Argument(a, b) = GUI_reader.ReadLine
            Next b
        Next a
        ' Reached only when every screen was read. The OPC server rebuild below runs only after
        ' this point.
        GUI_reader.Close()

        ' Built last from the groups read above. If any earlier step failed, the handler skips
        ' this step and the server list is not rebuilt. With no groups the count stays 0.
        intCurrentNumberOf_OPC_Servers = 0
        If intCurrentNumberOf_OPC_Groups > 0 Then
            ' Groups are scanned in file order, so servers are listed in order of first
            ' appearance.
            For a = 1 To intCurrentNumberOf_OPC_Groups
                general = 0
                For b = 1 To intCurrentNumberOf_OPC_Servers
                    ' Servers are matched by exact name. Each server is listed once, in order of
                    ' first appearance. Example: groups on servers A, B, A give servers A and B
                    ' and a count of 2.
                    If strOPC_Server(b) = strOPC_Group_Server(a) Then
                        general = 1
                    End If
                Next b
                ' A 0 flag after the inner scan means no listed server has this name. The server
                ' is then added as the next entry.
                If general = 0 Then
                    intCurrentNumberOf_OPC_Servers = intCurrentNumberOf_OPC_Servers + 1
                    strOPC_Server(intCurrentNumberOf_OPC_Servers) = strOPC_Group_Server(a)
                    ' The description comes from the first group that names this server.
                    ' Descriptions in later groups for the same server are ignored.
                    strOPC_Server_Description(intCurrentNumberOf_OPC_Servers) = strOPC_Group_Server_Description(a)
                End If
            Next
        End If

        ' Keeps a successful load from falling through into the error handler.
        Exit Sub

' Reached from any runtime error above. Arrays filled before the failure keep their new values,
' while later files keep earlier values, so the loaded data mixes the two.
errorhandler:

        Dim general2 As Boolean
        general2 = True
        ' The message names the file that was last being opened, not the exact line that failed.
        MsgBox("Error on load of configuration = " & ReadInConfig_DebugData)
        ' The reader is Nothing when the failure came before it was created, and the check then
        ' skips the Close. Otherwise it is closed whether or not its file had finished reading.
        If dbbdatabase_reader IsNot Nothing Then dbbdatabase_reader.Close()


    End Sub

End Module
