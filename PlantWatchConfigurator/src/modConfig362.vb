Imports System.IO


Partial Module modConfig362

    ''' <summary>
    ''' Loads the whole configuration from fixed files under c:\PlantWatchConfig, in a fixed
    ''' order, one field per line. Record arrays are filled from index 1, and each count equals
    ''' the last index used. Entries beyond a new, smaller count are not cleared and keep their
    ''' old values past the count. Files guarded by a Dir check are optional; every other file
    ''' is required.
    ''' </summary>
    Public Sub LoadAllConfig_ForVersion363ofConfiguration()
        ' Any error, whether a missing required file, an array index past its bounds or a
        ' count line that won't convert, jumps to PROC_ERR. The files after that point are not
        ' read, and their arrays and counts keep their earlier values.
        On Error GoTo PROC_ERR


        ' The counters i, j and k are reused from one section to the next. i walks records, chart
        ' cells, racks and screens, j walks child rows, and k holds the barcode child number and
        ' later the server and device scans. Every For loop sets its counter and k is assigned
        ' before each use, so no value carries over from an earlier section.
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim g As Integer
        Dim h As Integer
        ' The current entity, location, plant, line and station names are copied before any file
        ' is read, because the readers below overwrite the name arrays. Once the five hierarchy
        ' files are loaded, these copies are looked up again to move each current index to
        ' wherever its name now sits. These reads already run under On Error, so an out-of-range
        ' current index jumps to PROC_ERR before any file is opened.
        Dim temp_entityname As String = strEntityName(intCurrentEntityIndex)
        Dim temp_locationname As String = strLocationName(intCurrentLocationIndex)
        Dim temp_plantname As String = strPlantName(intCurrentPlantIndex)
        Dim temp_linename As String = strLineName(intCurrentLineIndex)
        Dim temp_stationname As String = strStationName(intCurrentStationIndex)

        ' Entityname holds the path of whichever file is in progress, not only the entity file.
        ' Each section reassigns it before opening its reader and before setting the debug text.
        Dim Entityname As String = "c:\PlantWatchConfig\pwEntity.txt"
        ' Set before the reader opens, so the error message names the file in progress even
        ' when the open itself fails.
        ReadInConfig_DebugData = "Opening " & Entityname
        ' StreamReader raises an error for a missing file, so this and the other unguarded
        ' files are required.
        Dim file As New System.IO.StreamReader(Entityname)
        Dim line As String
        Dim tempvalue As String
        Dim temp As String
        Dim count As Integer
        Dim varindex As Integer

        ' Counts are reset before reading, so a second call overwrites from index 1 instead of
        ' appending.
        intCurrentNumberOfEntitys = 0
        ' The first name is read before the loop, so an empty file fails the loop test at once,
        ' reads no records and leaves the count at 0. Each entity record takes 8 lines: name,
        ' description, two address lines, city, state, zip and country. Example: 2 entities take
        ' 16 lines.
        line = file.ReadLine
        ' Only the first line of each record is tested for end of file. If the file ends
        ' inside a record, ReadLine returns Nothing for the remaining fields and the partial
        ' record is still counted.
        Do While Not line Is Nothing
            intCurrentNumberOfEntitys = intCurrentNumberOfEntitys + 1
            strEntityName(intCurrentNumberOfEntitys) = line
            ' A blank line is stored as an empty string, and a line missing at end of file is
            ' stored as Nothing. Visual Basic string comparison with "" treats the two the same,
            ' which the blank tests further down rely on.
            strEntityDescription(intCurrentNumberOfEntitys) = file.ReadLine
            strEntityAddress1(intCurrentNumberOfEntitys) = file.ReadLine
            strEntityAddress2(intCurrentNumberOfEntitys) = file.ReadLine
            strEntityCity(intCurrentNumberOfEntitys) = file.ReadLine
            strEntityState(intCurrentNumberOfEntitys) = file.ReadLine
            strEntityZip(intCurrentNumberOfEntitys) = file.ReadLine
            strEntityCountry(intCurrentNumberOfEntitys) = file.ReadLine
            ' Reading the next name at the bottom of the loop is what moves on to the next record.
            ' A record with one extra line would have that line taken as the next name, and every
            ' later field of the file would shift by one.
            line = file.ReadLine
        Loop
        file.Close()

        ' The same reader variable gets a new StreamReader for each file. The previous reader is
        ' closed before each new one is assigned, so only one configuration file is open at a
        ' time.
        Entityname = "c:\PlantWatchConfig\pwLocation.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        intCurrentNumberOfLocations = 0
        ' Locations take 3 lines each: name, description and the associated company text. The
        ' association is stored exactly as read. Nothing here checks that it matches a loaded
        ' entity name.
        line = file.ReadLine
        Do While Not line Is Nothing
            intCurrentNumberOfLocations = intCurrentNumberOfLocations + 1
            strLocationName(intCurrentNumberOfLocations) = line
            strLocationDescription(intCurrentNumberOfLocations) = file.ReadLine
            strLocationsAssociatedCompany(intCurrentNumberOfLocations) = file.ReadLine
            line = file.ReadLine
        Loop
        file.Close()

        Entityname = "c:\PlantWatchConfig\pwPlant.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        intCurrentNumberOfPlants = 0
        ' Plants take 3 lines each, ending with the associated location text, stored without any
        ' lookup. Example: 4 plants take 12 lines.
        line = file.ReadLine
        Do While Not line Is Nothing
            intCurrentNumberOfPlants = intCurrentNumberOfPlants + 1
            strPlantName(intCurrentNumberOfPlants) = line
            strPlantDescription(intCurrentNumberOfPlants) = file.ReadLine
            strPlantsAssociatedLocation(intCurrentNumberOfPlants) = file.ReadLine
            line = file.ReadLine
        Loop
        file.Close()

        Entityname = "c:\PlantWatchConfig\pwLine.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        intCurrentNumberOfLines = 0
        ' Lines take 3 lines each, ending with the associated plant text, which is kept as text
        ' and not resolved to an index.
        line = file.ReadLine
        Do While Not line Is Nothing
            intCurrentNumberOfLines = intCurrentNumberOfLines + 1
            strLineName(intCurrentNumberOfLines) = line
            strLineDescription(intCurrentNumberOfLines) = file.ReadLine
            strLinesAssociatedPlant(intCurrentNumberOfLines) = file.ReadLine
            line = file.ReadLine
        Loop
        file.Close()

        Entityname = "c:\PlantWatchConfig\pwStation.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        intCurrentNumberOfStations = 0
        ' Stations take 3 lines each, ending with the associated line text. This is the last of
        ' the five files the current-index lookups below depend on.
        line = file.ReadLine
        Do While Not line Is Nothing
            intCurrentNumberOfStations = intCurrentNumberOfStations + 1
            strStationName(intCurrentNumberOfStations) = line
            strStationDescription(intCurrentNumberOfStations) = file.ReadLine
            strStationsAssociatedLine(intCurrentNumberOfStations) = file.ReadLine
            line = file.ReadLine
        Loop
        file.Close()


        ' The entity index moves to the first entry whose name equals the saved copy. The scan
        ' starts at 0 and stops at the first match, so with duplicate names the lowest index wins.
        ' If nothing matches, the index keeps its value from before the load, even though that
        ' slot may now hold another record. Example: a name that was at index 4 and is now the
        ' second record sets the index to 2.
        For i = 0 To intCurrentNumberOfEntitys
            If strEntityName(i) = temp_entityname Then
                intCurrentEntityIndex = i
                Exit For
            End If
        Next

        ' The location index follows the same first-match rule. The readers never write index 0,
        ' so a current index of 0 still finds its saved name there on the first pass and stays 0.
        For i = 0 To intCurrentNumberOfLocations
            If strLocationName(i) = temp_locationname Then
                intCurrentLocationIndex = i
                Exit For
            End If
        Next

        ' The plant index is re-pointed the same way. An index above the new plant count can't be
        ' matched, because the scan stops at the count, so only the no-match rule can leave it
        ' there.
        For i = 0 To intCurrentNumberOfPlants
            If strPlantName(i) = temp_plantname Then
                intCurrentPlantIndex = i
                Exit For
            End If
        Next

        ' These five lookups depend only on the hierarchy files, so they run before the part,
        ' route and logic files. A failure in any later file still leaves the current indexes
        ' re-pointed to the freshly loaded names.
        For i = 0 To intCurrentNumberOfLines
            If strLineName(i) = temp_linename Then
                intCurrentLineIndex = i
                Exit For
            End If
        Next

        ' The station scan uses the count just set, so it can match only the entries loaded by
        ' this call, or index 0.
        For i = 0 To intCurrentNumberOfStations
            If strStationName(i) = temp_stationname Then
                intCurrentStationIndex = i
                Exit For
            End If
        Next

        Entityname = "c:\PlantWatchConfig\pwBOMPart.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        intCurrentNumberOfPartnumbers = 0
        line = file.ReadLine
        Do While Not line Is Nothing
            ' 7 lines per part.
            intCurrentNumberOfPartnumbers = intCurrentNumberOfPartnumbers + 1
            strPartnumberName(intCurrentNumberOfPartnumbers) = line
            strPartnumberDescription(intCurrentNumberOfPartnumbers) = file.ReadLine
            strPartnumberCompany(intCurrentNumberOfPartnumbers) = file.ReadLine
            ' The four flag lines are kept as text exactly as read. Nothing is converted or
            ' checked here, so any spelling is accepted and passed on to whatever code reads these
            ' arrays.
            strPartnumberIsActive(intCurrentNumberOfPartnumbers) = file.ReadLine
            strPartnumberIsProduction(intCurrentNumberOfPartnumbers) = file.ReadLine
            strPartnumberIsPrototype(intCurrentNumberOfPartnumbers) = file.ReadLine
            strPartnumberIsSerialized(intCurrentNumberOfPartnumbers) = file.ReadLine
            line = file.ReadLine
        Loop
        file.Close()

        Entityname = "c:\PlantWatchConfig\pwBOMsubpart.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        intCurrentNumberOfPartnumberSubparts = 0
        ' Subparts take 3 lines each: the parent part text, the subpart and the quantity. The
        ' quantity stays text, so a non-numeric value doesn't stop the load here.
        line = file.ReadLine
        Do While Not line Is Nothing
            intCurrentNumberOfPartnumberSubparts = intCurrentNumberOfPartnumberSubparts + 1
            strPartnumberSubpartPartAssociation(intCurrentNumberOfPartnumberSubparts) = line
            strPartnumberSubpart(intCurrentNumberOfPartnumberSubparts) = file.ReadLine
            strPartnumberSubpartQuantity(intCurrentNumberOfPartnumberSubparts) = file.ReadLine
            line = file.ReadLine
        Loop
        file.Close()

        Entityname = "c:\PlantWatchConfig\pwBOMAttribute.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        intCurrentNumberOfPartnumberAttributes = 0
        ' Attributes take 3 lines each. The first line names the part the attribute belongs to and
        ' also serves as the end-of-file test.
        line = file.ReadLine
        Do While Not line Is Nothing
            intCurrentNumberOfPartnumberAttributes = intCurrentNumberOfPartnumberAttributes + 1
            strPartnumberAttributePartAssociation(intCurrentNumberOfPartnumberAttributes) = line
            strPartnumberAttributeName(intCurrentNumberOfPartnumberAttributes) = file.ReadLine
            strPartnumberAttributeDescription(intCurrentNumberOfPartnumberAttributes) = file.ReadLine
            line = file.ReadLine
        Loop
        file.Close()

        Entityname = "c:\PlantWatchConfig\pwRtEf_Routes.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        intCurrentNumberOfRtEf_Routes = 0
        ' Routes take 3 lines each: name, description and version. The version stays text and is
        ' not compared or ordered here.
        line = file.ReadLine
        Do While Not line Is Nothing
            intCurrentNumberOfRtEf_Routes = intCurrentNumberOfRtEf_Routes + 1
            strRtEf_Route_Name(intCurrentNumberOfRtEf_Routes) = line
            strRtEf_Route_Desc(intCurrentNumberOfRtEf_Routes) = file.ReadLine
            strRtEf_Route_Version(intCurrentNumberOfRtEf_Routes) = file.ReadLine
            line = file.ReadLine
        Loop
        file.Close()

        Entityname = "c:\PlantWatchConfig\pwRtEf_Operations.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        intCurrentNumberOfRtEf_Operations = 0
        ' Operations take only 2 lines each, name and description. Example: 5 operations take 10
        ' lines.
        line = file.ReadLine
        Do While Not line Is Nothing
            intCurrentNumberOfRtEf_Operations = intCurrentNumberOfRtEf_Operations + 1
            strRtEf_Operation_Name(intCurrentNumberOfRtEf_Operations) = line
            strRtEf_Operation_Desc(intCurrentNumberOfRtEf_Operations) = file.ReadLine
            line = file.ReadLine
        Loop
        file.Close()

        Entityname = "c:\PlantWatchConfig\pwRtEf_RouteOps.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        intCurrentNumberOfRtEf_RouteOps = 0
        line = file.ReadLine
        Do While Not line Is Nothing
            ' 11 lines per route operation. The name line doubles as the end-of-file test.
            intCurrentNumberOfRtEf_RouteOps = intCurrentNumberOfRtEf_RouteOps + 1
            strRtEf_RouteOp_Name(intCurrentNumberOfRtEf_RouteOps) = line
            strRtEf_RouteOp_Desc(intCurrentNumberOfRtEf_RouteOps) = file.ReadLine
            strRtEf_RouteOp_RouteName(intCurrentNumberOfRtEf_RouteOps) = file.ReadLine
            strRtEf_RouteOp_OperationName(intCurrentNumberOfRtEf_RouteOps) = file.ReadLine
            strRtEf_RouteOp_StationName(intCurrentNumberOfRtEf_RouteOps) = file.ReadLine
            ' The cycle time and the five fields after it are stored as text. None of them is
            ' converted here, so odd values don't end the load.
            strRtEf_RouteOp_CycleTime(intCurrentNumberOfRtEf_RouteOps) = file.ReadLine
            strRtEf_RouteOp_XToScrap(intCurrentNumberOfRtEf_RouteOps) = file.ReadLine
            strRtEf_RouteOp_XToNewRoute(intCurrentNumberOfRtEf_RouteOps) = file.ReadLine
            strRtEf_RouteOp_XFromOtherRoute(intCurrentNumberOfRtEf_RouteOps) = file.ReadLine
            strRtEf_RouteOp_XFromOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = file.ReadLine
            strRtEf_RouteOp_XOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = file.ReadLine
            line = file.ReadLine
        Loop
        file.Close()

        Entityname = "c:\PlantWatchConfig\pwRtEf_SourceOps.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        intCurrentNumberOfRtEf_SourceOps = 0
        ' Source operations take 2 lines each. The first is the associated route operation and
        ' doubles as the end-of-file test, and the second is the source operation.
        line = file.ReadLine
        Do While Not line Is Nothing
            intCurrentNumberOfRtEf_SourceOps = intCurrentNumberOfRtEf_SourceOps + 1
            strRtEf_SourceOp_AssociatedRouteOp(intCurrentNumberOfRtEf_SourceOps) = line
            strRtEf_SourceOp(intCurrentNumberOfRtEf_SourceOps) = file.ReadLine
            line = file.ReadLine
        Loop
        file.Close()

        Entityname = "c:\PlantWatchConfig\pwServerConnections.txt"
        ' Dir returns the file name when a match exists and an empty string otherwise, so this
        ' file is optional. When it is absent, the four network client values keep whatever they
        ' held before this call.
        If Dir(Entityname, vbNormal) <> "" Then

            ReadInConfig_DebugData = "Opening " & Entityname
            file = New System.IO.StreamReader(Entityname)

            ' The four lines are read in fixed order with no header. Nothing is converted, so the
            ' port values stay text. A file shorter than four lines leaves the rest as Nothing.
            strNetworkClient_Enabled = file.ReadLine
            strNetworkClient_Server_IPAddress = file.ReadLine
            strNetworkClient_Server_TransmitPort = file.ReadLine
            strNetworkClient_Server_ReceivePort = file.ReadLine
            file.Close()


        End If


        Entityname = "c:\PlantWatchConfig\pwDebugLoggingSetup.txt"
        ' The logging setup file is optional in the same way. When it is absent, all eight logging
        ' values keep their earlier values.
        If Dir(Entityname, vbNormal) <> "" Then

            ReadInConfig_DebugData = "Opening " & Entityname
            file = New System.IO.StreamReader(Entityname)

            ' Eight flag lines are read in this fixed order, and each is stored as text exactly as
            ' read. Adding a flag means adding its line at the matching position in the file.
            strLogging_Enabled = file.ReadLine
            strLogging_KeepLogFileOpen = file.ReadLine
            strLogging_LogicChart_Enabled = file.ReadLine
            strLogging_DetailedLogicChart_Enabled = file.ReadLine
            strLogging_Stack_Enabled = file.ReadLine
            strLogging_Device_Enabled = file.ReadLine
            strLogging_Variable_Enabled = file.ReadLine
            strLogging_NetworkClient_Enabled = file.ReadLine
            file.Close()


        End If

        Entityname = "c:\PlantWatchConfig\pwUsers.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        ' The first line is skipped, and the second holds the user count. Each user then takes
        ' 13 lines: name, password, timeout and exactly 10 level lines. Example: 3 users take
        ' 2 + 39 = 41 lines.
        line = file.ReadLine
        line = file.ReadLine
        ' The count line is converted to Integer. A blank or non-numeric line raises an error
        ' and ends the load at PROC_ERR. Zero reads no users.
        intCurrentNumberOf_SecurityUsers = line
        ' The loop runs on the stored count, not on end of file. Lines after the last user are
        ' ignored, and a count larger than the records present reads Nothing for the missing users
        ' without raising an error.
        For i = 1 To intCurrentNumberOf_SecurityUsers

            Security_User_Name(i) = file.ReadLine
            ' The password line is stored exactly as read. Nothing here changes or checks it.
            Security_User_Password(i) = file.ReadLine
            ' The timeout is kept as text and not converted, so a non-numeric timeout doesn't stop
            ' the load.
            Security_User_TimeoutPeriod(i) = file.ReadLine

            count = 0
            ' All 10 level lines are read even when blank, so the next user stays aligned. The
            ' count is of non-blank lines wherever they sit, so levels in slots 1 and 4 give
            ' 2.
            For j = 1 To 10
                Security_User_AssignedLevels(i, j) = file.ReadLine
                ' A level line missing at end of file is Nothing, which compares equal to "", so
                ' it isn't counted. Example: a file that ends after a user's third level line
                ' gives that user at most 3.
                If Security_User_AssignedLevels(i, j) <> "" Then
                    count = count + 1
                End If
            Next

            ' The stored count is the number of non-blank slots, not the highest used slot. Code
            ' walking slots 1 to this count can miss a level placed after a blank slot.
            Security_User_NumberOfAssignedLevels(i) = count
        Next
        file.Close()

        Entityname = "c:\PlantWatchConfig\pwSecurityLevels.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        ' This file is required and has no header. Its first line is the name of level 1.
        intNumberOfUsedSecuritylevels = 0
        ' Always 10 name and description pairs. Only non-blank names are counted, and blanks
        ' can sit between used slots, so the count is not the highest used slot.
        For i = 1 To 10
            ' A file with fewer than 20 lines stores Nothing in the remaining slots, and the blank
            ' test treats those as unused.
            Security_Level_Name(i) = file.ReadLine
            Security_Level_Description(i) = file.ReadLine
            If Security_Level_Name(i) <> "" Then
                intNumberOfUsedSecuritylevels = intNumberOfUsedSecuritylevels + 1
            End If
        Next
        file.Close()

        Entityname = "c:\PlantWatchConfig\pwScreenDefaults.txt"
        ' The screen defaults file is optional. When it is absent, all sixteen screen values keep
        ' their earlier values.
        If Dir(Entityname, vbNormal) <> "" Then

            ReadInConfig_DebugData = "Opening " & Entityname
            file = New System.IO.StreamReader(Entityname)

            ' Sixteen lines in fixed order: three resolution lines, two form colours, two button
            ' colours, then name, size and bold for each of the three fonts. All stay text.
            strGUIResolutionWidth = file.ReadLine
            strGUIResolutionHeight = file.ReadLine
            strGUIFullScreenResolution = file.ReadLine

            strGUIMainFormFGColor = file.ReadLine
            strGUIMainFormBGColor = file.ReadLine

            strGUIMainFormButtonFGColor = file.ReadLine
            strGUIMainFormButtonBGColor = file.ReadLine

            strGUISmallFontName = file.ReadLine
            strGUISmallFontSize = file.ReadLine
            strGUISmallFontBold = file.ReadLine

            strGUIMediumFontName = file.ReadLine
            strGUIMediumFontSize = file.ReadLine
            strGUIMediumFontBold = file.ReadLine

            strGUILargeFontName = file.ReadLine
            strGUILargeFontSize = file.ReadLine
            strGUILargeFontBold = file.ReadLine

            file.Close()

        End If

        Entityname = "c:\PlantWatchConfig\pwLogic.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        ' The logic file is required. Its charts are read until a chart name line comes back
        ' Nothing.
        intCurrentNumberOfLogics = 0
        line = file.ReadLine
        Do While Not line Is Nothing
            ' Each chart starts with a 7-line header: name, description, station, device and three
            ' control-character lines. A cell with a blank type line matches no branch and takes 4
            ' lines, so a chart with no used cells takes 7 + 30 × 4 = 127 lines.
            intCurrentNumberOfLogics = intCurrentNumberOfLogics + 1
            strLogicName(intCurrentNumberOfLogics) = line
            strLogicDescription(intCurrentNumberOfLogics) = file.ReadLine
            strLogicStation(intCurrentNumberOfLogics) = file.ReadLine
            strLogicAssociatedDeviceName(intCurrentNumberOfLogics) = file.ReadLine
            ' The control-character flag, prefix and suffix are stored as text. Nothing here
            ' decodes or validates them.
            strLogicControlCharsEnabled(intCurrentNumberOfLogics) = file.ReadLine
            strLogicControlCharsPrefix(intCurrentNumberOfLogics) = file.ReadLine
            strLogicControlCharsSuffix(intCurrentNumberOfLogics) = file.ReadLine
            ' Every chart holds exactly 30 cell blocks, used or not. Each block opens with one
            ' line that is read into tempvalue and not kept, then the cell name, description
            ' and type, then a run of lines whose length depends on the type. A type that
            ' matches none of the branches below reads nothing more, so such a cell must have
            ' no extra lines after its type line, or every later cell and chart is read out of
            ' step.
            For i = 1 To 30
                tempvalue = file.ReadLine
                strLogicCellName(intCurrentNumberOfLogics, i) = file.ReadLine
                strLogicCellDescription(intCurrentNumberOfLogics, i) = file.ReadLine
                ' The type line picks the branch that reads this cell's extra lines, so it has to
                ' be read before any branch test. Only the matching branch overwrites its own
                ' fields. Every other type-specific array for this chart and cell keeps its
                ' earlier value.
                strLogicCellType(intCurrentNumberOfLogics, i) = file.ReadLine


                ' The type tests are separate If blocks, not ElseIf, but each tests a
                ' different string, so at most one branch reads lines for a cell. The order of
                ' ReadLine calls inside each branch is the file layout; adding, removing or
                ' reordering a line here shifts every later field in the file. ActionBirth
                ' reads 13 lines.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "ActionBirth" Then

                    strLogicCell_Birth_PartNumber_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Birth_PartNumber(intCurrentNumberOfLogics, i) = file.ReadLine


                    strLogicCell_Birth_PartProducer_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Birth_PartProducer(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_Birth_PartSerialNumber_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Birth_PartSerialNumber(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayLength(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_Birth_LotQuantity_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Birth_LotQuantity(intCurrentNumberOfLogics, i) = file.ReadLine

                    ' Six type-and-value pairs make 12 lines, and the status variable is the 13th
                    ' and last line of a birth cell.
                    strLogicCell_Birth_StatusVariable(intCurrentNumberOfLogics, i) = file.ReadLine


                End If

                ' Lot management reads 12 lines: four type-and-value pairs, then the action, the
                ' auto-birth flag, the result variable and the status variable.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "ActionLotManagement" Then

                    strLogicCell_LotManagement_PartNumber_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_LotManagement_PartNumber(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_LotManagement_PartProducer_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_LotManagement_PartProducer(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_LotManagement_PartSerialNumber_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_LotManagement_PartSerialNumber(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_LotManagement_LotQuantity_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_LotManagement_LotQuantity(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_LotManagement_Action(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_LotManagement_AutoBirth(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_LotManagement_ResultVariable(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_LotManagement_StatusVariable(intCurrentNumberOfLogics, i) = file.ReadLine

                End If

                ' Consume material reads 14 lines: four pairs for the consumed material, the BOM
                ' check line, two pairs for the parent, then the status variable.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "ActionConsumeMaterial" Then

                    strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_PartNumber(intCurrentNumberOfLogics, i) = file.ReadLine


                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_Consume_BOMCheck(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_Consume_Parent_PartNumber_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Consume_Parent_PartNumber(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_Consume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Consume_Parent_SerialNumber(intCurrentNumberOfLogics, i) = file.ReadLine


                    strLogicCell_Consume_StatusVariable(intCurrentNumberOfLogics, i) = file.ReadLine

                End If

                ' Unconsume material reads 10 lines. Unlike consume, its mode line comes first,
                ' followed by four type-and-value pairs and the status variable.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "ActionUnconsumeMaterial" Then

                    strLogicCell_Unconsume_Mode(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(intCurrentNumberOfLogics, i) = file.ReadLine


                    strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_Unconsume_Parent_PartNumber_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Unconsume_Parent_PartNumber(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_Unconsume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Unconsume_Parent_SerialNumber(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_Unconsume_StatusVariable(intCurrentNumberOfLogics, i) = file.ReadLine
                End If

                ' Collect data point reads 17 lines: eight type-and-value pairs, three for the
                ' value, three for the name and one each for part number and serial number, then
                ' the status variable.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "ActionCollectDataPoint" Then

                    strLogicCell_CollectDataPoint_Value_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_CollectDataPoint_Value(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_CollectDataPoint_Value_ArrayLength_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayLength(intCurrentNumberOfLogics, i) = file.ReadLine


                    strLogicCell_CollectDataPoint_Name_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_CollectDataPoint_Name(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex(intCurrentNumberOfLogics, i) = file.ReadLine


                    strLogicCell_CollectDataPoint_Name_ArrayLength_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayLength(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_CollectDataPoint_PartNumber_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_CollectDataPoint_PartNumber(intCurrentNumberOfLogics, i) = file.ReadLine


                    strLogicCell_CollectDataPoint_PartSerialNumber_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_CollectDataPoint_PartSerialNumber(intCurrentNumberOfLogics, i) = file.ReadLine


                    strLogicCell_CollectDataPoint_StatusVariable(intCurrentNumberOfLogics, i) = file.ReadLine


                End If

                ' Part transfer reads 10 lines: five single lines for transfer type, two checks,
                ' route and route operation, then two type-and-value pairs and the status
                ' variable.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "ActionPartXfer" Then

                    strLogicCell_PartXfer_XferType(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_PartXfer_CheckCurrentLocation(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_PartXfer_CheckPartRouteAccess(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_PartXfer_Route(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_PartXfer_RouteOp(intCurrentNumberOfLogics, i) = file.ReadLine


                    strLogicCell_PartXfer_PartNumber_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_PartXfer_PartNumber(intCurrentNumberOfLogics, i) = file.ReadLine


                    strLogicCell_PartXfer_PartSerialNumber_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_PartXfer_PartSerialNumber(intCurrentNumberOfLogics, i) = file.ReadLine


                    strLogicCell_PartXfer_StatusVariable(intCurrentNumberOfLogics, i) = file.ReadLine


                End If


                ' If reads 7 lines: source type, source, operator, the two contains variables,
                ' then the compared-to type and value.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "If" Then
                    strLogicCell_If_Source_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_If_Source_(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_If_CompareOperator(intCurrentNumberOfLogics, i) = file.ReadLine


                    strLogicCell_If_ContainsStartPositionVariable(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_If_ContainsInstanceCountVariable(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_If_ComparedTo_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_If_ComparedTo(intCurrentNumberOfLogics, i) = file.ReadLine

                End If

                ' IfThen reads 9 lines. It has no contains lines. Its five test lines follow the
                ' If order, and four result lines come after them.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "IfThen" Then
                    strLogicCell_IfThen_Source_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_IfThen_Source_(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_IfThen_CompareOperator(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_IfThen_ComparedTo_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_IfThen_ComparedTo(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_IfThen_ResultSource_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_IfThen_ResultSource_(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_IfThen_ResultOperator(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_IfThen_ResultOutputVariable(intCurrentNumberOfLogics, i) = file.ReadLine

                End If

                ' Math reads 12 lines: three source pairs, the operator, the target variable with
                ' its index pair, then clear start and clear length.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "Math" Then
                    strLogicCell_Math_Source_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Math_Source(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Math_Source_ArrayIndex_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Math_Source_ArrayIndex(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Math_Source2_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Math_Source2(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_Math_Operator(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Math_Variable(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Math_Variable_ArrayIndex_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Math_Variable_ArrayIndex(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_Math_ClearStartIndex(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Math_ClearLength(intCurrentNumberOfLogics, i) = file.ReadLine


                End If

                ' FileManager reads 21 lines: three source pairs and three destination pairs,
                ' operator, search pattern, status variable, then three result pairs.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "FileManager" Then
                    strLogicCell_FileManager_SourcePrefix_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_FileManager_SourcePrefix(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_FileManager_Source_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_FileManager_Source(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_FileManager_SourceSuffix_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_FileManager_SourceSuffix(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_FileManager_DestPrefix_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_FileManager_DestPrefix(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_FileManager_Dest_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_FileManager_Dest(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_FileManager_DestSuffix_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_FileManager_DestSuffix(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_FileManager_Operator(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_FileManager_DirSearchPattern(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_FileManager_StatusVariable(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_FileManager_ResultVariable_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_FileManager_ResultVariable(intCurrentNumberOfLogics, i) = file.ReadLine


                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_FileManager_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayLength(intCurrentNumberOfLogics, i) = file.ReadLine

                End If

                ' A DBBrowser cell reads 12 lines before its children: five connection and command
                ' lines, four array lines, two result lines and the child count. Each child adds 6
                ' lines. Example: 3 children take 12 + 18 = 30 lines after the type line.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "DBBrowser" Then


                    ' Unlike the per-file counts, this counter is not reset in this method, so
                    ' numbering continues from its value on entry. Each DBBrowser cell gets
                    ' the next number, and the link is kept both ways: chart and cell to child
                    ' index, and child index back to chart and cell. The child rows below are
                    ' keyed by this number, not by chart and cell.
                    CurrentNumberOfDBBrowsers = CurrentNumberOfDBBrowsers + 1

                    strLogicCell_DBBrowser_ChildIndex(intCurrentNumberOfLogics, i) = CurrentNumberOfDBBrowsers
                    ' The back-links are written before any line is read. If the count line below
                    ' fails to convert, this browser number stays taken and linked even though its
                    ' children were never read.
                    strLogicCell_DBBrowser_AssociatedLogicChart(CurrentNumberOfDBBrowsers) = intCurrentNumberOfLogics
                    strLogicCell_DBBrowser_AssociatedLogicCell(CurrentNumberOfDBBrowsers) = i
                    strLogicCell_DBBrowser_DatabaseConnection(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_DBBrowser_Database(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_DBBrowser_Table(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_DBBrowser_Command(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_DBBrowser_ArraysAreUsed(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_DBBrowser_ArrayStart_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_DBBrowser_ArrayStart_Value(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_DBBrowser_ArrayLength_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_DBBrowser_ArrayLength_Value(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_DBBrowser_UseResultVariable(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_DBBrowser_ResultVariable(intCurrentNumberOfLogics, i) = file.ReadLine
                    ' The count line decides how many 6-line child blocks follow. Zero reads
                    ' no children. A value that can't convert to a number raises an error and
                    ' ends the whole load at PROC_ERR.
                    strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, i) = file.ReadLine
                    For j = 1 To strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, i)

                        ' Child rows are written only for slots 1 to the count. Slots past it keep
                        ' rows from an earlier load under the same browser number.
                        strLogicCell_DBBrowserChild_Variable(CurrentNumberOfDBBrowsers, j) = file.ReadLine
                        strLogicCell_DBBrowserChild_Column(CurrentNumberOfDBBrowsers, j) = file.ReadLine
                        strLogicCell_DBBrowserChild_ColumnType(CurrentNumberOfDBBrowsers, j) = file.ReadLine
                        strLogicCell_DBBrowserChild_ColumnLength(CurrentNumberOfDBBrowsers, j) = file.ReadLine
                        strLogicCell_DBBrowserChild_Operator(CurrentNumberOfDBBrowsers, j) = file.ReadLine
                        strLogicCell_DBBrowserChild_Condition(CurrentNumberOfDBBrowsers, j) = file.ReadLine


                    Next

                End If


                If strLogicCellType(intCurrentNumberOfLogics, i) = "StoredProcedure" Then


                    ' Stored procedures use the same two-way numbering as DBBrowser cells, and
                    ' this counter is not reset here either.
                    intCurrentNumberOfStoredProcedures = intCurrentNumberOfStoredProcedures + 1

                    strLogicCell_StoredProcedure_ChildIndex(intCurrentNumberOfLogics, i) = intCurrentNumberOfStoredProcedures
                    strLogicCell_StoredProcedure_AssociatedLogicChart(intCurrentNumberOfStoredProcedures) = intCurrentNumberOfLogics
                    strLogicCell_StoredProcedure_AssociatedLogicCell(intCurrentNumberOfStoredProcedures) = i
                    ' The connection and the procedure name are the first two lines. Both count
                    ' lines follow before the status line.
                    strLogicCell_StoredProcedure_DatabaseConnection(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_StoredProcedure_Name(intCurrentNumberOfLogics, i) = file.ReadLine
                    ' Both counts are read before the status line and before any child lines,
                    ' so all 5-line input blocks come first, then all 3-line result blocks.
                    ' Example: 2 inputs and 1 result take 5 header lines, then 10, then 3, for
                    ' 18 lines after the type line.
                    strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_StoredProcedure_Status(intCurrentNumberOfLogics, i) = file.ReadLine

                    ' Each count line is converted to a number when its loop starts. A blank or
                    ' non-numeric count ends the load at PROC_ERR, and a count of zero reads no
                    ' blocks of that kind.
                    For j = 1 To strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, i)

                        ' Input rows are keyed by this cell's stored procedure number, not by
                        ' chart and cell. Slots past the count keep rows from an earlier load.
                        strLogicCell_StoredProcedureChild_Input_Name(intCurrentNumberOfStoredProcedures, j) = file.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataSourceType(intCurrentNumberOfStoredProcedures, j) = file.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataSource(intCurrentNumberOfStoredProcedures, j) = file.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataType(intCurrentNumberOfStoredProcedures, j) = file.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataLength(intCurrentNumberOfStoredProcedures, j) = file.ReadLine

                    Next
                    For j = 1 To strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, i)

                        strLogicCell_StoredProcedureChild_Result_Name(intCurrentNumberOfStoredProcedures, j) = file.ReadLine
                        strLogicCell_StoredProcedureChild_Result_DataType(intCurrentNumberOfStoredProcedures, j) = file.ReadLine
                        strLogicCell_StoredProcedureChild_Result_Variable(intCurrentNumberOfStoredProcedures, j) = file.ReadLine

                    Next


                End If

                If strLogicCellType(intCurrentNumberOfLogics, i) = "PrintBarcode" Then

                    ' Barcode cells use the same two-way numbering as DBBrowser cells. This
                    ' counter is not reset in this method either, so numbering continues from its
                    ' value on entry.
                    intCurrentNumberOfPrintBarCodes = intCurrentNumberOfPrintBarCodes + 1

                    strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, i) = intCurrentNumberOfPrintBarCodes
                    strLogicCell_PrintBarcode_AssociatedLogicChart(intCurrentNumberOfPrintBarCodes) = intCurrentNumberOfLogics
                    strLogicCell_PrintBarcode_AssociatedLogicCell(intCurrentNumberOfPrintBarCodes) = i
                    strLogicCell_PrintBarcode_PrinterName(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, i) = file.ReadLine
                    ' k is this cell's child number, so field rows are keyed by barcode cell,
                    ' not by chart and cell.
                    k = strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, i)
                    ' Each field takes 6 common lines, then more by field type: Text 4, Data
                    ' Matrix 8, Code 39 5, Box 5, any other type none. Example: one Text field
                    ' and one Box field take 2 header lines plus 10 plus 11, for 23 lines
                    ' after the type line.
                    For j = 1 To strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, i)

                        ' Name and type come first, then position and source. These six lines are
                        ' read for every field before the type decides how many more follow.
                        strLogicCell_PrintBarcodeChild_FieldName(k, j) = file.ReadLine
                        strLogicCell_PrintBarcodeChild_FieldType(k, j) = file.ReadLine

                        strLogicCell_PrintBarcodeChild_PositionX(k, j) = file.ReadLine
                        strLogicCell_PrintBarcodeChild_PositionY(k, j) = file.ReadLine


                        strLogicCell_PrintBarcodeChild_SourceType(k, j) = file.ReadLine
                        strLogicCell_PrintBarcodeChild_Source(k, j) = file.ReadLine


                        If strLogicCell_PrintBarcodeChild_FieldType(k, j) = "Text" Then

                            strLogicCell_PrintBarcodeChild_Text_FontName(k, j) = file.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Orientation(k, j) = file.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Height(k, j) = file.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Width(k, j) = file.ReadLine

                        End If

                        ' The test compares with the two-word type text, space included, so the
                        ' field type line has to match that text for the 8 extra lines to be read.
                        If strLogicCell_PrintBarcodeChild_FieldType(k, j) = "Data Matrix" Then

                            strLogicCell_PrintBarcodeChild_DMX_Orientation(k, j) = file.ReadLine

                            strLogicCell_PrintBarcodeChild_DMX_CellHeight(k, j) = file.ReadLine


                            strLogicCell_PrintBarcodeChild_DMX_ECC(k, j) = file.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_Columns(k, j) = file.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_Rows(k, j) = file.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_CharSet(k, j) = file.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_NonPrintableFlag(k, j) = file.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_AspectRatio(k, j) = file.ReadLine

                        End If

                        If strLogicCell_PrintBarcodeChild_FieldType(k, j) = "Code 39" Then

                            strLogicCell_PrintBarcodeChild_C39_Orientation(k, j) = file.ReadLine

                            strLogicCell_PrintBarcodeChild_C39_CheckDigit(k, j) = file.ReadLine


                            strLogicCell_PrintBarcodeChild_C39_Height(k, j) = file.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_PrintText(k, j) = file.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(k, j) = file.ReadLine

                        End If

                        ' A field whose type matches none of the four tests reads only its 6
                        ' common lines. The next field then starts straight after its source line.
                        If strLogicCell_PrintBarcodeChild_FieldType(k, j) = "Box" Then

                            strLogicCell_PrintBarcodeChild_Box_Width(k, j) = file.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_Height(k, j) = file.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_LineThickness(k, j) = file.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_LineColor(k, j) = file.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_CornerRoundness(k, j) = file.ReadLine

                        End If


                    Next


                End If


                If strLogicCellType(intCurrentNumberOfLogics, i) = "NetworkPrint" Then

                    ' This counter is not reset here, and no child index is stored for network
                    ' print cells; their three values are kept by chart and cell.
                    intCurrentNumberOfPrintNetwork = intCurrentNumberOfPrintNetwork + 1

                    strLogicCell_Network_PrinterName(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Network_Printer_SourceType(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_Network_Printer_SourceData(intCurrentNumberOfLogics, i) = file.ReadLine


                End If

                If strLogicCellType(intCurrentNumberOfLogics, i) = "SubString" Then
                    strLogicCellType(intCurrentNumberOfLogics, i) = "SubString"
                End If


                If strLogicCellType(intCurrentNumberOfLogics, i) = "SubString" Or strLogicCellType(intCurrentNumberOfLogics, i) = "SubString" Then

                    ' SubString reads 7 lines: source type and source, start type and start,
                    ' length type and length, then destination.
                    strLogicCell_SubString_Source_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_SubString_Source(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_SubString_StartChar_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_SubString_StartChar(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_SubString_Length_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_SubString_Length(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_SubString_Dest(intCurrentNumberOfLogics, i) = file.ReadLine

                End If

                ' List reads 8 lines: two type-and-value pairs for source and default value, then
                ' operation, array variable, length and output variable.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "List" Then

                    strLogicCell_List_Source_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_List_Source(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_List_DefaultValue_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_List_DefaultValue(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_List_Operation(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_List_ArrayVariable(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_List_Length(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_List_OutputVariable(intCurrentNumberOfLogics, i) = file.ReadLine

                End If

                ' Write to device reads 8 lines: prefix, source and suffix pairs, then the
                ' add-CRLF flag and the device name.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "ActionWriteToDevice" Then

                    strLogicCell_WriteToDevice_Prefix_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToDevice_Prefix(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_WriteToDevice_Source_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToDevice_Source(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_WriteToDevice_Suffix_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToDevice_Suffix(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_WriteToDevice_Addcrlf(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_WriteToDevice_Device(intCurrentNumberOfLogics, i) = file.ReadLine

                End If

                ' Write to OPC reads 9 lines: prefix, source and suffix pairs, then server name,
                ' server description and item address.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "ActionWriteToOPC" Then

                    strLogicCell_WriteToOPC_Prefix_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToOPC_Prefix(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_WriteToOPC_Source_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToOPC_Source(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_WriteToOPC_Suffix_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToOPC_Suffix(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_WriteToOPC_ServerName(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToOPC_ServerDesc(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToOPC_ItemAddress(intCurrentNumberOfLogics, i) = file.ReadLine


                End If

                ' Write to PLC reads 5 lines: a data pair, device name, item address and variable
                ' index, all kept as text.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "ActionWriteToPLC" Then

                    strLogicCell_WriteToPLC_Data_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToPLC_Data(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_WriteToPLC_DeviceName(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToPLC_ItemAddress(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_WriteToPLC_VarIndex(intCurrentNumberOfLogics, i) = file.ReadLine

                End If

                ' Write to IO reads 5 lines: a source pair, then rack, slot and output. No
                ' conversion is done here.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "ActionWriteToIO" Then

                    strLogicCell_WriteToIO_Source_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToIO_Source(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_WriteToIO_Rack(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToIO_Slot(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToIO_Output(intCurrentNumberOfLogics, i) = file.ReadLine

                End If

                ' Write to file reads 10 lines. The append flag sits between the value pair and
                ' the three path, name and extension pairs, and the add-CRLF flag comes last.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "ActionWriteToFile" Then

                    strLogicCell_WriteToFile_Value_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToFile_Value(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToFile_Append(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_WriteToFile_FileSpecPath_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToFile_FileSpecPath(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToFile_FileSpecFilename_Type(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_WriteToFile_FileSpecFilename(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToFile_FileSpecFileextension_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_WriteToFile_FileSpecFileextension(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_WriteToFile_Addcrlf(intCurrentNumberOfLogics, i) = file.ReadLine


                End If

                ' Read from file reads 12 lines: three result variable pairs, then path, name and
                ' extension pairs.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "ActionReadFromFile" Then

                    strLogicCell_ReadFromFile_ResultVariable_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayLength(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_ReadFromFile_FileSpecPath_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_ReadFromFile_FileSpecPath(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFilename_Type(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_ReadFromFile_FileSpecFilename(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFileextension_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFileextension(intCurrentNumberOfLogics, i) = file.ReadLine

                End If

                ' Trigger exe reads 10 lines: path and name pairs, extension, window style, an
                ' argument pair, the use-result flag and the result variable.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "ActionTriggerExe" Then

                    strLogicCell_TriggerExe_Path_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_TriggerExe_Path(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_TriggerExe_Name_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_TriggerExe_Name(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_TriggerExe_Extension(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_TriggerExe_WindowStyle(intCurrentNumberOfLogics, i) = file.ReadLine


                    strLogicCell_TriggerExe_Argument_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_TriggerExe_Argument(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_TriggerExe_UseResultVariable(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_TriggerExe_ResultVariable(intCurrentNumberOfLogics, i) = file.ReadLine


                End If

                ' Load web page reads 5 lines: the page name, an argument pair, the use-result
                ' flag and the result variable.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "LoadWebPage" Then

                    strLogicCell_LoadWebPage_Name(intCurrentNumberOfLogics, i) = file.ReadLine

                    strLogicCell_LoadWebPage_Argument_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_LoadWebPage_Argument(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_LoadWebPage_UseResultVariable(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_LoadWebPage_ResultVariable(intCurrentNumberOfLogics, i) = file.ReadLine

                End If

                ' Screen control reads 3 lines, action then a source pair, and is the last type
                ' test for a cell.
                If strLogicCellType(intCurrentNumberOfLogics, i) = "ScreenControl" Then

                    strLogicCell_ScreenControl_Action(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_ScreenControl_Source_Type(intCurrentNumberOfLogics, i) = file.ReadLine
                    strLogicCell_ScreenControl_Source(intCurrentNumberOfLogics, i) = file.ReadLine

                End If


            Next

            ' The duplicate test runs only after all 30 cells are read, so the chart's lines are
            ' always used up and the next chart stays aligned. When it returns True, the count
            ' drops back by one and the next chart is stored over the same index. The browser,
            ' stored procedure, barcode and network print counters raised by this chart's cells
            ' are not lowered.
            If CheckForDuplicateLogicChartOnLoad(intCurrentNumberOfLogics, strLogicName(intCurrentNumberOfLogics)) Then
                MsgBox("Duplicate Logic Chart Name: {" & strLogicName(intCurrentNumberOfLogics) & "}")
                intCurrentNumberOfLogics = intCurrentNumberOfLogics - 1

            End If


            line = file.ReadLine
        Loop
        file.Close()

        Entityname = "c:\PlantWatchConfig\pwDevice.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        ' The device file is required. Its count is reset after the reader opens, so a missing
        ' file leaves the old device count in place.
        intCurrentNumberOfDevices = 0
        line = file.ReadLine
        Do While Not line Is Nothing
            intCurrentNumberOfDevices = intCurrentNumberOfDevices + 1

            ' Name, description, type, station and disabled flag make the 5 common lines every
            ' device has.
            strDeviceName(intCurrentNumberOfDevices) = line
            strDeviceDescription(intCurrentNumberOfDevices) = file.ReadLine
            strDeviceType(intCurrentNumberOfDevices) = file.ReadLine
            strDeviceStation(intCurrentNumberOfDevices) = file.ReadLine
            strDeviceDisabled(intCurrentNumberOfDevices) = file.ReadLine


            ' The device type decides how many lines follow the 5 common ones: Interval 1,
            ' Variable 2, Socket 13, COMPort 8, ReadFromFile 5, and any other type none. A
            ' type spelled differently from these reads no extra lines, and the next record
            ' would start inside this one.
            If strDeviceType(intCurrentNumberOfDevices) = "Interval" Then
                ' The interval is stored as text. It is not converted here, so a non-numeric
                ' interval doesn't end the load.
                strDevice_Interval_Sec(intCurrentNumberOfDevices) = file.ReadLine
            End If

            If strDeviceType(intCurrentNumberOfDevices) = "Variable" Then


                ' A variable device reads the watched variable name and then the trigger flag,
                ' both as text.
                strDevice_Variable_AssociatedVariable(intCurrentNumberOfDevices) = file.ReadLine
                strDevice_Variable_TriggerOnChangetoZero(intCurrentNumberOfDevices) = file.ReadLine


            End If


            If strDeviceType(intCurrentNumberOfDevices) = "Socket" Then
                ' Port and IP address are kept as text, with no trimming or format check.
                strDevice_Socket_PortID(intCurrentNumberOfDevices) = file.ReadLine

                strDevice_Socket_IPAddress(intCurrentNumberOfDevices) = file.ReadLine


                ' Only a line equal to "y" sets the flag. Anything else, including an empty
                ' line or a missing one at end of file, sets it False.
                temp = file.ReadLine
                If temp = "y" Then
                    bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = False
                End If


                temp = file.ReadLine

                ' A non-numeric count shows a message and leaves the array entry as it was,
                ' but loading goes on. The line is still used up, so the following fields stay
                ' aligned.
                If IsNumeric(temp) Then
                    ' Assigning the text to an Integer rounds a fractional value such as 7.6 to 8.
                    ' A value that passes IsNumeric but is too large for an Integer still raises
                    ' an error and ends the load at PROC_ERR.
                    intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfDevices) = temp
                Else
                    MsgBox("error nonumeric searchmethodNumberOFChars count" & temp)


                End If


                temp = file.ReadLine
                If temp = "y" Then
                    bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = False
                End If
                ' The prefix text line is always present whether or not its flag is y, which keeps
                ' the socket block a fixed size.
                strDevice_Socket_SearchMethodPrefix_Prefix(intCurrentNumberOfDevices) = file.ReadLine


                temp = file.ReadLine
                If temp = "y" Then
                    bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = False
                End If
                ' The suffix text line follows its flag in the same way. A flag that is not y
                ' leaves the text stored but unused by the flag.
                strDevice_Socket_SearchMethodSuffix_Suffix(intCurrentNumberOfDevices) = file.ReadLine

                ' The last five socket lines are the command-and-status group. They are read even
                ' when its use flag is off.
                strDevice_Socket_UseCommandAndStatusVariables(intCurrentNumberOfDevices) = file.ReadLine


                strDevice_Socket_StartCommandVariable(intCurrentNumberOfDevices) = file.ReadLine
                strDevice_Socket_StopCommandVariable(intCurrentNumberOfDevices) = file.ReadLine

                strDevice_Socket_StatusVariable(intCurrentNumberOfDevices) = file.ReadLine
                strDevice_Socket_LastErrorMsgVariable(intCurrentNumberOfDevices) = file.ReadLine


            End If

            If strDeviceType(intCurrentNumberOfDevices) = "COMPort" Then
                ' Port settings are kept as one text line and not split or checked here.
                strDevice_COMPort_PortID(intCurrentNumberOfDevices) = file.ReadLine
                strDevice_COMPort_PortSettings(intCurrentNumberOfDevices) = file.ReadLine


                temp = file.ReadLine
                If temp = "y" Then
                    bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = False
                End If

                temp = file.ReadLine
                ' Same rule as the socket count: a bad value is reported, the old entry is
                ' kept, and reading continues.
                If IsNumeric(temp) Then
                    intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfDevices) = temp
                Else
                    MsgBox("error nonumeric searchmethodNumberOFChars count" & temp)
                End If


                temp = file.ReadLine
                If temp = "y" Then
                    bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = False
                End If
                ' The prefix text is read whatever its flag says, so the COM block stays at 8
                ' lines.
                strDevice_COMPort_SearchMethodPrefix_Prefix(intCurrentNumberOfDevices) = file.ReadLine


                temp = file.ReadLine
                If temp = "y" Then
                    bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = False
                End If
                strDevice_COMPort_SearchMethodSuffix_Suffix(intCurrentNumberOfDevices) = file.ReadLine

            End If

            If strDeviceType(intCurrentNumberOfDevices) = "ReadFromFile" Then

                ' A ReadFromFile device reads 5 lines: file spec, search method, compare value,
                ' scan rate and delete flag, all as text.
                strDevice_ReadFromFile_FileSpec(intCurrentNumberOfDevices) = file.ReadLine

                strDevice_ReadFromFile_SearchMethod(intCurrentNumberOfDevices) = file.ReadLine

                strDevice_ReadFromFile_CompareToValue(intCurrentNumberOfDevices) = file.ReadLine


                strDevice_ReadFromFile_ScanRate(intCurrentNumberOfDevices) = file.ReadLine
                strDevice_ReadFromFile_DeleteFileAfterRead(intCurrentNumberOfDevices) = file.ReadLine


            End If

            line = file.ReadLine
        Loop
        file.Close()

        Entityname = "c:\PlantWatchConfig\pwVariable.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        ' The variable file is required. Its records are read until the name line comes back
        ' Nothing.
        intCurrentNumberOfVars = 0
        line = file.ReadLine
        Do While Not line Is Nothing
            ' 13 lines per variable.
            intCurrentNumberOfVars = intCurrentNumberOfVars + 1
            strVarName(intCurrentNumberOfVars) = line
            strVarDescription(intCurrentNumberOfVars) = file.ReadLine
            strVarType(intCurrentNumberOfVars) = file.ReadLine
            ' The array length stays text here and is not converted, so a bad length doesn't end
            ' the load.
            strVarArrayLength(intCurrentNumberOfVars) = file.ReadLine
            strVarOPCGroupName(intCurrentNumberOfVars) = file.ReadLine
            strVarOPCAddress(intCurrentNumberOfVars) = file.ReadLine
            strVarPLCGroupName(intCurrentNumberOfVars) = file.ReadLine
            strVarPLCAddress(intCurrentNumberOfVars) = file.ReadLine
            strVarPLCItemAddress(intCurrentNumberOfVars) = file.ReadLine
            strVarPLCDataType(intCurrentNumberOfVars) = file.ReadLine
            strVarIORack(intCurrentNumberOfVars) = file.ReadLine
            strVarIOSlot(intCurrentNumberOfVars) = file.ReadLine
            strVarIOInput(intCurrentNumberOfVars) = file.ReadLine
            line = file.ReadLine
        Loop
        file.Close()


        ' Called once the variable file is loaded, so intCurrentNumberOfVars already holds the
        ' file's count.
        AddSystemVariables()

        If Dir("c:\PlantWatchConfig\pwIO.txt", vbNormal) <> "" Then
            'so that it will load up backlevel systems that didn't have pwIO.txt file

            Entityname = "c:\PlantWatchConfig\pwIO.txt"
            ReadInConfig_DebugData = "Opening " & Entityname
            file = New System.IO.StreamReader(Entityname)

            ' The first line is the rack count. Each rack then takes 5 lines plus 8 slot-type
            ' lines. Example: 2 racks take 1 + 26 = 27 lines. A non-numeric count ends the
            ' load at PROC_ERR.
            temp = file.ReadLine
            intCurrentNumberOfRacks = temp
            ' Racks are read by count, not to end of file, so lines after the last rack are
            ' ignored. Trim turns a line missing at end of file into an empty string, so rack
            ' fields are never Nothing, unlike fields read elsewhere.
            For i = 1 To intCurrentNumberOfRacks
                'shared between all devices

                temp = file.ReadLine
                ' Values are trimmed, so stray spaces around a rack number, IP or slot type
                ' don't affect later comparisons.
                strIORackDisabled(i) = Trim(temp)
                temp = file.ReadLine
                strIORackNumber(i) = Trim(temp)
                temp = file.ReadLine
                strIORackIP(i) = Trim(temp)
                temp = file.ReadLine
                strIORackReadInputsPollRate(i) = Trim(temp)
                temp = file.ReadLine
                strIORackCommunicationTimeout(i) = Trim(temp)
                ' Every rack always has exactly 8 slot-type lines, used or not. A rack with fewer
                ' would pull the next rack's lines into its slots.
                For j = 1 To 8
                    temp = file.ReadLine
                    strIOSlotType(i, j) = Trim(temp)

                Next

            Next

            file.Close()


        Else
            ' With no IO file, the rack count and rack arrays keep whatever they held before
            ' this call.
            MsgBox("Not an error, but no pwIo.txt file")

        End If


        Entityname = "c:\PlantWatchConfig\pwOPCGroups.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        intCurrentNumberOf_OPC_Groups = 0
        ' The first line is the OPC enabled flag. The second line is read into tempstring and not
        ' kept, and group records start on the third line.
        strOPCEnabled = file.ReadLine
        Dim tempstring As String
        tempstring = file.ReadLine

        line = file.ReadLine
        Do While Not line Is Nothing
            intCurrentNumberOf_OPC_Groups = intCurrentNumberOf_OPC_Groups + 1
            strOPC_Group_Name(intCurrentNumberOf_OPC_Groups) = line
            ' Each OPC group takes 5 lines. The server name and its description feed the server
            ' list built at the end.
            strOPC_Group_Description(intCurrentNumberOf_OPC_Groups) = file.ReadLine
            strOPC_Group_Server(intCurrentNumberOf_OPC_Groups) = file.ReadLine
            strOPC_Group_Server_Description(intCurrentNumberOf_OPC_Groups) = file.ReadLine
            strOPC_Group_RefreshRate(intCurrentNumberOf_OPC_Groups) = file.ReadLine
            line = file.ReadLine
        Loop
        file.Close()

        Entityname = "c:\PlantWatchConfig\pwPLCGroups.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        intCurrentNumberOf_PLC_Groups = 0
        ' This value is replaced below: strPLCEnabled is set from whether pwPLCDevices.txt
        ' lists any device.
        strPLCEnabled = file.ReadLine
        ' The second header line is read and not kept. PLC group records then take 4 lines each.
        tempstring = file.ReadLine

        line = file.ReadLine
        Do While Not line Is Nothing
            intCurrentNumberOf_PLC_Groups = intCurrentNumberOf_PLC_Groups + 1
            strPLC_Group_Name(intCurrentNumberOf_PLC_Groups) = line
            strPLC_Group_Description(intCurrentNumberOf_PLC_Groups) = file.ReadLine
            ' The device name ties each group to a PLC device, and it is used at the end to add
            ' devices missing from the device file.
            strPLC_Group_Device_Name(intCurrentNumberOf_PLC_Groups) = file.ReadLine
            strPLC_Group_RefreshRate(intCurrentNumberOf_PLC_Groups) = file.ReadLine
            line = file.ReadLine
        Loop
        file.Close()

        ' The device count is cleared before this file is opened, so if pwPLCDevices.txt is
        ' missing, the count is already 0 when the load stops at PROC_ERR.
        intCurrentNumberOf_PLC_Devices = 0
        Entityname = "c:\PlantWatchConfig\pwPLCDevices.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)
        ' Two header lines are skipped, then 2-line records of name and IP address.
        ' strPLCEnabled ends as "Yes" only when at least one record is read.
        strPLCEnabled = "No"
        tempstring = file.ReadLine
        tempstring = file.ReadLine

        line = file.ReadLine
        Do While Not line Is Nothing
            intCurrentNumberOf_PLC_Devices = intCurrentNumberOf_PLC_Devices + 1
            strPLC_Device(intCurrentNumberOf_PLC_Devices) = line
            ' The IP address is the second line of each device record and is stored as text.
            strPLC_IP_Address(intCurrentNumberOf_PLC_Devices) = file.ReadLine
            line = file.ReadLine
        Loop
        If intCurrentNumberOf_PLC_Devices > 0 Then
            strPLCEnabled = "Yes"
        End If
        file.Close()


        Entityname = "c:\PlantWatchConfig\pwDBBDatabase.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        ' The database file is required. Its count is reset only after the reader opens.
        intCurrentNumberOfDBBDatabases = 0
        ' The first line is read and not kept. Each database record then takes 13 lines,
        ' starting with its name.
        temp = file.ReadLine
        line = file.ReadLine

        Do While Not line Is Nothing

            intCurrentNumberOfDBBDatabases = intCurrentNumberOfDBBDatabases + 1

            strDBB_Database_Name(intCurrentNumberOfDBBDatabases) = line
            strDBB_Database_Description(intCurrentNumberOfDBBDatabases) = file.ReadLine
            strDBB_Database_ConnectionString(intCurrentNumberOfDBBDatabases) = file.ReadLine


            strDBB_Database_Timeout(intCurrentNumberOfDBBDatabases) = file.ReadLine


            strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = file.ReadLine
            strDBB_Database_ConnectionTestQuery(intCurrentNumberOfDBBDatabases) = file.ReadLine
            strDBB_Database_ConnectionTestQuery_Period(intCurrentNumberOfDBBDatabases) = file.ReadLine


            strDBB_Database_Disabled(intCurrentNumberOfDBBDatabases) = file.ReadLine

            strDBB_Database_UseCommandAndStatusVariables(intCurrentNumberOfDBBDatabases) = file.ReadLine
            strDBB_Database_StartCommandVariable(intCurrentNumberOfDBBDatabases) = file.ReadLine
            strDBB_Database_StopCommandVariable(intCurrentNumberOfDBBDatabases) = file.ReadLine
            strDBB_Database_StatusVariable(intCurrentNumberOfDBBDatabases) = file.ReadLine
            strDBB_Database_LastErrorMsgVariable(intCurrentNumberOfDBBDatabases) = file.ReadLine


            ' A type line missing at end of file is Nothing, which also equals "", so a cut-off
            ' record gets the default type too.
            If strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = "" Then
                strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = "NativeSQL"
            End If
            'fall through for backlevel systems


            line = file.ReadLine
        Loop

        file.Close()

        ' The trace database file is optional. When present it supplies 7 lines: the enabled flag,
        ' the connection string and five command-and-status lines.
        If Dir("c:\PlantWatchConfig\pwTraceDatabase.txt", vbNormal) <> "" Then

            Entityname = "c:\PlantWatchConfig\pwTraceDatabase.txt"
            ReadInConfig_DebugData = "Opening " & Entityname
            file = New System.IO.StreamReader(Entityname)

            ' The enabled flag is stored as read here and normalised just below, after the
            ' optional block.
            strTraceabilityEnabled = file.ReadLine

            strTraceDB_ConnectionString = file.ReadLine

            strTraceDB_UseCommandAndStatusVariables = file.ReadLine
            strTraceDB_StartCommandVariable = file.ReadLine
            strTraceDB_StopCommandVariable = file.ReadLine
            strTraceDB_StatusVariable = file.ReadLine
            strTraceDB_LastErrorMsgVariable = file.ReadLine

        End If

        ' Any value other than "yes" in any letter case becomes "No". This also covers an
        ' empty value, or the value carried in from before when the trace file is absent.
        If LCase(strTraceabilityEnabled) <> "yes" And LCase(strTraceabilityEnabled) <> "yes" Then
            strTraceabilityEnabled = "No"
        End If
        ' The default connection string applies whenever none was read, including when the
        ' trace file is absent.
        If strTraceDB_ConnectionString = "" Then
            strTraceDB_ConnectionString = "Data Source=localhost\SQLEXPRESS;initial Catalog=PW;Integrated Security=SSPI"
        End If


        ' This closes the trace reader after the defaults above. When the trace file is
        ' absent, it closes the database reader a second time, which a StreamReader allows.
        file.Close()


        Entityname = "c:\PlantWatchConfig\pwBCPrinter.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        ' The barcode printer file is required. Its count is reset after the reader opens.
        intCurrentNumberOfBCPrinters = 0
        ' The first line is read and not kept. Each barcode printer record then takes 11
        ' lines, with both COM and socket settings present whatever the printer type.
        temp = file.ReadLine
        line = file.ReadLine

        Do While Not line Is Nothing

            intCurrentNumberOfBCPrinters = intCurrentNumberOfBCPrinters + 1

            strBCPrinter_Name(intCurrentNumberOfBCPrinters) = line
            strBCPrinter_Description(intCurrentNumberOfBCPrinters) = file.ReadLine
            strBCPrinter_Type(intCurrentNumberOfBCPrinters) = file.ReadLine
            strBCPrinter_COMPort_PortID(intCurrentNumberOfBCPrinters) = file.ReadLine


            strBCPrinter_COMPort_Baudrate(intCurrentNumberOfBCPrinters) = file.ReadLine
            strBCPrinter_COMPort_DataBits(intCurrentNumberOfBCPrinters) = file.ReadLine
            strBCPrinter_COMPort_Parity(intCurrentNumberOfBCPrinters) = file.ReadLine
            strBCPrinter_COMPort_StopBits(intCurrentNumberOfBCPrinters) = file.ReadLine

            strBCPrinter_Socket_IPAddress(intCurrentNumberOfBCPrinters) = file.ReadLine

            strBCPrinter_Socket_PortID(intCurrentNumberOfBCPrinters) = file.ReadLine
            ' The disabled flag is the eleventh and last line of a printer record and stays text.
            strBCPrinter_Disabled(intCurrentNumberOfBCPrinters) = file.ReadLine


            line = file.ReadLine
        Loop

        file.Close()


        Entityname = "c:\PlantWatchConfig\pwNetworkPrinter.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        ' The network printer file is required. Its count is reset after the reader opens.
        intCurrentNumberOfNetworkPrinters = 0
        ' The first line is read and not kept. Each network printer record then takes 4 lines.
        temp = file.ReadLine
        line = file.ReadLine

        Do While Not line Is Nothing

            intCurrentNumberOfNetworkPrinters = intCurrentNumberOfNetworkPrinters + 1


            strNetworkPrinter_Name(intCurrentNumberOfNetworkPrinters) = line
            strNetworkPrinter_Description(intCurrentNumberOfNetworkPrinters) = file.ReadLine
            ' Address and disabled flag are stored as text, with no check of the address format.
            strNetworkPrinter_Address(intCurrentNumberOfNetworkPrinters) = file.ReadLine
            strNetworkPrinter_Disabled(intCurrentNumberOfNetworkPrinters) = file.ReadLine


            line = file.ReadLine
        Loop

        file.Close()


        Entityname = "c:\PlantWatchConfig\pwGUI.txt"
        ReadInConfig_DebugData = "Opening " & Entityname
        file = New System.IO.StreamReader(Entityname)

        ' The first line is the startup screen name. Of the next two lines only the second,
        ' the screen count, is kept. A non-numeric count ends the load at PROC_ERR.
        strGUIStartupScreen = file.ReadLine
        temp = file.ReadLine
        temp = file.ReadLine

        intCurrentNumberOfGUIs = temp
        ' Each screen takes 3 lines, then 7 element sections in fixed order: buttons, labels,
        ' inputs, images, listboxes, dropdowns and web pages. Each section opens with two
        ' lines, of which only the second, the count, is kept, even when the count is zero.
        ' Example: a screen with 2 buttons and nothing else takes 3 + 2 + 40 + 6 × 2 = 57
        ' lines.
        For i = 1 To intCurrentNumberOfGUIs
            ' Screens are read by the count line, not to end of file, so lines after the last
            ' screen are ignored.
            strGUI_Name(i) = file.ReadLine
            strGUI_Description(i) = file.ReadLine
            strGUI_BackGroundColor(i) = file.ReadLine

            temp = file.ReadLine
            temp = file.ReadLine
            ' Each of the seven element counts is converted on assignment. A blank or non-numeric
            ' count ends the load at PROC_ERR, and the screens before it are already stored.
            intGUI_NumberOf_Used_Buttons(i) = temp
            ' 20 lines per button.
            For j = 1 To intGUI_NumberOf_Used_Buttons(i)
                strGUI_Button_Name(i, j) = file.ReadLine
                strGUI_Button_Description(i, j) = file.ReadLine
                strGUI_Button_Xposition(i, j) = file.ReadLine
                strGUI_Button_Yposition(i, j) = file.ReadLine
                strGUI_Button_Width(i, j) = file.ReadLine
                strGUI_Button_Height(i, j) = file.ReadLine
                strGUI_Button_FGColor(i, j) = file.ReadLine
                strGUI_Button_BGColor(i, j) = file.ReadLine
                strGUI_Button_Font(i, j) = file.ReadLine

                ' The type line is followed by the lines for every kind of button action, and all
                ' of them are read whatever the type, so every button keeps its 20-line size.
                strGUI_Button_Type(i, j) = file.ReadLine
                strGUI_Button_ScreenChange_ScreenName(i, j) = file.ReadLine
                strGUI_Button_ExecuteLogic_LogicName(i, j) = file.ReadLine


                strGUI_Button_ExecuteLogic_DeviceValue_SourceType(i, j) = file.ReadLine
                strGUI_Button_ExecuteLogic_DeviceValue_DataType(i, j) = file.ReadLine
                strGUI_Button_ExecuteLogic_DeviceValue(i, j) = file.ReadLine

                strGUI_Button_SetToValue_Variable(i, j) = file.ReadLine
                strGUI_Button_SetToValue_Value(i, j) = file.ReadLine
                strGUI_Button_SecurityLevel(i, j) = file.ReadLine
                strGUI_Button_HideVariable(i, j) = file.ReadLine
                strGUI_Button_BackgroundImage(i, j) = file.ReadLine

            Next


            temp = file.ReadLine
            temp = file.ReadLine
            intGUI_NumberOf_Used_Labels(i) = temp

            ' 15 lines per label.
            For j = 1 To intGUI_NumberOf_Used_Labels(i)
                ' Label rows are keyed by screen and label number. Slots past the new count keep
                ' older values.
                strGUI_Label_Name(i, j) = file.ReadLine

                strGUI_Label_Description(i, j) = file.ReadLine

                strGUI_Label_Xposition(i, j) = file.ReadLine

                strGUI_Label_Yposition(i, j) = file.ReadLine

                strGUI_Label_Width(i, j) = file.ReadLine

                strGUI_Label_Height(i, j) = file.ReadLine
                strGUI_Label_FGColor(i, j) = file.ReadLine
                strGUI_Label_BGColor(i, j) = file.ReadLine
                strGUI_Label_Font(i, j) = file.ReadLine


                strGUI_Label_Source(i, j) = file.ReadLine

                strGUI_Label_Source_SourceType(i, j) = file.ReadLine

                strGUI_Label_FGColorVariable(i, j) = file.ReadLine
                strGUI_Label_BGColorVariable(i, j) = file.ReadLine
                strGUI_Label_HideVariable(i, j) = file.ReadLine
                strGUI_Label_Textalign(i, j) = file.ReadLine

            Next


            temp = file.ReadLine
            temp = file.ReadLine
            intGUI_NumberOf_Used_Inputs(i) = temp

            ' 13 lines per input.
            For j = 1 To intGUI_NumberOf_Used_Inputs(i)
                ' Input rows follow the same screen and slot keying as labels, with 13 lines each.
                strGUI_Input_Name(i, j) = file.ReadLine

                strGUI_Input_Description(i, j) = file.ReadLine

                strGUI_Input_Xposition(i, j) = file.ReadLine

                strGUI_Input_Yposition(i, j) = file.ReadLine

                strGUI_Input_Width(i, j) = file.ReadLine

                strGUI_Input_Height(i, j) = file.ReadLine
                strGUI_Input_FGColor(i, j) = file.ReadLine
                strGUI_Input_BGColor(i, j) = file.ReadLine
                strGUI_Input_Font(i, j) = file.ReadLine

                strGUI_Input_Variable(i, j) = file.ReadLine
                strGUI_Input_SecurityLevel(i, j) = file.ReadLine
                strGUI_Input_HideVariable(i, j) = file.ReadLine

                strGUI_Input_UseKeypadVariable(i, j) = file.ReadLine


            Next
            temp = file.ReadLine
            temp = file.ReadLine
            intGUI_NumberOf_Used_Images(i) = temp
            ' 25 lines per image: 8 placement and source lines, 8 value and file-path pairs,
            ' then the refresh flag. All 8 pairs are read even when unused.
            For j = 1 To intGUI_NumberOf_Used_Images(i)
                ' Image rows are keyed by screen and slot. An image with fewer used pairs still
                ' needs its 8 pair slots present in the file.
                strGUI_Image_Name(i, j) = file.ReadLine

                strGUI_Image_Description(i, j) = file.ReadLine

                strGUI_Image_Xposition(i, j) = file.ReadLine
                strGUI_Image_Yposition(i, j) = file.ReadLine

                strGUI_Image_Width(i, j) = file.ReadLine

                strGUI_Image_Height(i, j) = file.ReadLine

                strGUI_Image_Source(i, j) = file.ReadLine

                strGUI_Image_Source_SourceType(i, j) = file.ReadLine
                strGUI_Image_Source_Value1(i, j) = file.ReadLine
                strGUI_Image_Source_Filepath1(i, j) = file.ReadLine

                strGUI_Image_Source_Value2(i, j) = file.ReadLine
                strGUI_Image_Source_Filepath2(i, j) = file.ReadLine

                strGUI_Image_Source_Value3(i, j) = file.ReadLine
                strGUI_Image_Source_Filepath3(i, j) = file.ReadLine

                strGUI_Image_Source_Value4(i, j) = file.ReadLine
                strGUI_Image_Source_Filepath4(i, j) = file.ReadLine

                strGUI_Image_Source_Value5(i, j) = file.ReadLine
                strGUI_Image_Source_Filepath5(i, j) = file.ReadLine

                strGUI_Image_Source_Value6(i, j) = file.ReadLine
                strGUI_Image_Source_Filepath6(i, j) = file.ReadLine

                strGUI_Image_Source_Value7(i, j) = file.ReadLine
                strGUI_Image_Source_Filepath7(i, j) = file.ReadLine

                strGUI_Image_Source_Value8(i, j) = file.ReadLine
                strGUI_Image_Source_Filepath8(i, j) = file.ReadLine
                strGUI_Image_Refresh_OnlyOnNameChange(i, j) = file.ReadLine


            Next
            temp = file.ReadLine
            temp = file.ReadLine
            intGUI_NumberOf_Used_Listboxes(i) = temp
            ' 14 lines per listbox.
            For j = 1 To intGUI_NumberOf_Used_Listboxes(i)

                ' Listbox rows are keyed by screen and slot. The array length stays text and is
                ' not converted here.
                strGUI_Listbox_Name(i, j) = file.ReadLine
                strGUI_Listbox_Description(i, j) = file.ReadLine

                strGUI_Listbox_Xposition(i, j) = file.ReadLine
                strGUI_Listbox_Yposition(i, j) = file.ReadLine

                strGUI_Listbox_Width(i, j) = file.ReadLine
                strGUI_Listbox_Height(i, j) = file.ReadLine
                strGUI_Listbox_FGColor(i, j) = file.ReadLine
                strGUI_Listbox_BGColor(i, j) = file.ReadLine
                strGUI_Listbox_Font(i, j) = file.ReadLine

                strGUI_Listbox_Variable(i, j) = file.ReadLine
                strGUI_Listbox_Arraylength(i, j) = file.ReadLine
                strGUI_Listbox_OutputVariable(i, j) = file.ReadLine

                strGUI_Listbox_SecurityLevel(i, j) = file.ReadLine
                strGUI_Listbox_HideVariable(i, j) = file.ReadLine

            Next
            temp = file.ReadLine
            temp = file.ReadLine
            intGUI_NumberOf_Used_Dropdowns(i) = temp
            ' 15 lines per dropdown, one more than a listbox, for the reset variable.
            For j = 1 To intGUI_NumberOf_Used_Dropdowns(i)

                ' Dropdown rows use the same layout as listboxes, with the reset variable added as
                ' the last line.
                strGUI_Dropdown_Name(i, j) = file.ReadLine
                strGUI_Dropdown_Description(i, j) = file.ReadLine

                strGUI_Dropdown_Xposition(i, j) = file.ReadLine
                strGUI_Dropdown_Yposition(i, j) = file.ReadLine

                strGUI_Dropdown_Width(i, j) = file.ReadLine
                strGUI_Dropdown_Height(i, j) = file.ReadLine
                strGUI_Dropdown_FGColor(i, j) = file.ReadLine
                strGUI_Dropdown_BGColor(i, j) = file.ReadLine
                strGUI_Dropdown_Font(i, j) = file.ReadLine

                strGUI_Dropdown_Variable(i, j) = file.ReadLine
                strGUI_Dropdown_Arraylength(i, j) = file.ReadLine
                strGUI_Dropdown_OutputVariable(i, j) = file.ReadLine

                strGUI_Dropdown_SecurityLevel(i, j) = file.ReadLine
                strGUI_Dropdown_HideVariable(i, j) = file.ReadLine
                strGUI_Dropdown_ResetVariable(i, j) = file.ReadLine

            Next

            temp = file.ReadLine
            temp = file.ReadLine
            intGUI_NumberOf_Used_WebPages(i) = temp
            ' 11 lines per web page.
            For j = 1 To intGUI_NumberOf_Used_WebPages(i)

                ' Web page rows are keyed by screen and slot. The zoom factor and the argument
                ' stay text.
                strGUI_LoadWebPage_Name(i, j) = file.ReadLine
                strGUI_LoadWebPage_Description(i, j) = file.ReadLine

                strGUI_LoadWebPage_Xposition(i, j) = file.ReadLine
                strGUI_LoadWebPage_Yposition(i, j) = file.ReadLine

                strGUI_LoadWebPage_Width(i, j) = file.ReadLine
                strGUI_LoadWebPage_Height(i, j) = file.ReadLine
                strGUI_LoadWebPage_FGColor(i, j) = file.ReadLine
                strGUI_LoadWebPage_BGColor(i, j) = file.ReadLine
                strGUI_LoadWebPage_Font(i, j) = file.ReadLine

                strGUI_LoadWebPage_ZoomFactor(i, j) = file.ReadLine

                strGUI_LoadWebPage_Argument(i, j) = file.ReadLine

            Next

        Next
        ' The reader is closed once the last screen is read. Any lines left in the file are never
        ' read.
        file.Close()


        'capture all assigned opc servers and descriptions

        intCurrentNumberOf_OPC_Servers = 0
        ' Builds the OPC server list from the groups, keeping each server name once by exact
        ' string match. The description comes from the first group that names the server.
        ' Example: groups on servers A, B, A give 2 servers, A and B.
        If intCurrentNumberOf_OPC_Groups > 0 Then
            ' Each group is checked against the servers collected so far, in group order, so the
            ' first group to name a server fixes its position and description.
            For i = 1 To intCurrentNumberOf_OPC_Groups
                Dim found As Integer
                ' A Dim inside a loop with no initializer keeps its value from the previous pass
                ' in Visual Basic. Setting found to 0 here is what starts each group fresh.
                found = 0

                ' The scan doesn't stop at the first match, so it costs one comparison per server
                ' found so far. Example: groups on A, B, A take 0 + 1 + 2 = 3 comparisons.
                For k = 1 To intCurrentNumberOf_OPC_Servers
                    'check for duplicate Servers
                    If strOPC_Server(k) = strOPC_Group_Server(i) Then
                        found = 1
                    End If
                Next
                If found = 0 Then
                    intCurrentNumberOf_OPC_Servers = intCurrentNumberOf_OPC_Servers + 1
                    ' Server slots past the new count keep entries from an earlier load, since the
                    ' list is rebuilt only up to the count.
                    strOPC_Server(intCurrentNumberOf_OPC_Servers) = strOPC_Group_Server(i)
                    strOPC_Server_Description(intCurrentNumberOf_OPC_Servers) = strOPC_Group_Server_Description(i)
                End If

            Next
        End If

        ' Appends any device named by a PLC group but not listed in pwPLCDevices.txt. Its
        ' description is the group's description, and no IP address is set for it here.
        ' strPLCEnabled was settled before this step, so devices added here don't change it.
        ' Because the device count grows inside the loop, a device named by two groups is
        ' added only once.
        If intCurrentNumberOf_PLC_Groups > 0 Then
            For i = 1 To intCurrentNumberOf_PLC_Groups
                Dim found As Integer
                ' found is reset for each group for the same reason as in the OPC scan above.
                found = 0

                ' The scan covers devices read from the file and those added by earlier groups in
                ' this loop, which is why a repeated device name is added only once.
                For k = 1 To intCurrentNumberOf_PLC_Devices
                    'check for duplicate Servers
                    If strPLC_Device(k) = strPLC_Group_Device_Name(i) Then
                        found = 1
                    End If
                Next
                If found = 0 Then
                    intCurrentNumberOf_PLC_Devices = intCurrentNumberOf_PLC_Devices + 1
                    strPLC_Device(intCurrentNumberOf_PLC_Devices) = strPLC_Group_Device_Name(i)
                    ' The description is copied from the group, while devices read from
                    ' pwPLCDevices.txt get no description in this method.
                    strPLC_Device_Description(intCurrentNumberOf_PLC_Devices) = strPLC_Group_Description(i)
                End If

            Next
        End If


        ' Keeps a normal finish from falling into the handler and showing the error message.
        Exit Sub
' One message covers every failure. ReadInConfig_DebugData names the file being read, not the line
' or field. Files handled before the failure have already replaced their data.
PROC_ERR:
        Dim Discard As Boolean = True
        ' The message shows the debug text last set, so after a failure while opening a file it
        ' names that file, and after a failure in the post-read steps it names the last file
        ' opened.
        MsgBox("Error on load of configuration = " & ReadInConfig_DebugData)
        ' file is Nothing only when the failure comes before the first reader is assigned, such as
        ' while copying the current names. Otherwise it holds the last reader, which may already
        ' be closed, and closing it again is allowed.
        If file IsNot Nothing Then file.Close()


    End Sub

End Module
