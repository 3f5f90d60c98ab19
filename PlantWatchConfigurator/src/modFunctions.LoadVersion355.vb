' Reloads the whole configuration from a fixed folder of line-oriented text files into
' module-level arrays and counters, one file after another in a fixed order, through a single
' StreamReader variable that is reopened for each file. Many lists are repeating fixed-length
' records read until ReadLine returns Nothing. Others start with header or count lines, and the
' logic, device and GUI files vary their record length by a type or count field, so every read
' must stay in step with how the files were written. The current entity, location, plant, line and
' station are remembered by name and matched again after their lists reload. Files guarded by Dir
' are optional; a missing required file or any other error jumps to one handler that reports the
' file named in ReadInConfig_DebugData and stops loading there. The last step derives a distinct
' OPC server list from the loaded OPC groups.
Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
Partial Module modFunctions
    ''' <summary>
    ''' Takes no arguments and returns nothing; all input comes from the files and all output goes
    ''' to module-level arrays and counters. Every list filled here starts at index 1. After an
    ''' error, the lists loaded before the failure have already been replaced and later ones are
    ''' untouched, so callers can see a mix of new and old configuration.
    ''' </summary>
    Public Sub LoadAllConfig_ForVersion355ofConfiguration()

        ' From here on, a runtime error transfers control to err_LoadConfig. This includes a
        ' missing required file, a text line that cannot convert to a number, or an index past an
        ' array's bounds. No statement after the failing one runs, so every later file in the
        ' sequence is skipped.
        On Error GoTo err_LoadConfig

        ' y is reused as the loop index for the selection searches, the user and security-level
        ' loops, the logic-cell child rows and the IO racks. No use depends on the value an
        ' earlier loop left behind.
        Dim y As Integer = 0
        Dim i As Integer
        Dim n As Integer
        Dim m As Integer
        Dim RecordLength As Object
        Dim FileLocation As String
        Dim UserID_File As System.IO.StreamReader
        Dim s As String
        Dim temp As Integer
        Dim LayerNum As Integer

        ' The selection is captured by name before the five lists below are overwritten, because
        ' positions can shift when the files change; the names are looked up again once the
        ' station file is read. These reads use the current indices as they stand on entry, so
        ' those indices must already be within the arrays' bounds.
        Dim PossibleEntityName As String = strEntityName(intCurrentEntityIndex)
        Dim PossibleLocationName As String = strLocationName(intCurrentLocationIndex)
        Dim PossiblePlantName As String = strPlantName(intCurrentPlantIndex)
        Dim PossibleLineName As String = strLineName(intCurrentLineIndex)
        Dim PossibleStationName As String = strStationName(intCurrentStationIndex)

        ' An entity record is eight lines: name, description, two address lines, city, state, zip
        ' and country. The first line of each record is read ahead into s, so the loop stops
        ' cleanly when ReadLine returns Nothing at end of file. If the file ends partway through a
        ' record, the remaining fields receive Nothing, the record is still counted, and the loop
        ' then ends.
        FileLocation = "c:\PlantWatchConfig\pwEntity.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        ' Opening a required file that does not exist throws, and loading ends in the handler;
        ' only the files tested with Dir first are optional.
        UserID_File = New System.IO.StreamReader(FileLocation)
        ' Only the count is reset. Slots above the new count keep the strings they held before, so
        ' a file with two entities after a previous load of five leaves entries 3 to 5 in the
        ' arrays, beyond the count.
        intCurrentNumberOfEntitys = 0
        s = UserID_File.ReadLine()
        Do Until s Is Nothing
            intCurrentNumberOfEntitys = intCurrentNumberOfEntitys + 1
            strEntityName(intCurrentNumberOfEntitys) = s
            strEntityDescription(intCurrentNumberOfEntitys) = UserID_File.ReadLine()
            strEntityAddress1(intCurrentNumberOfEntitys) = UserID_File.ReadLine()
            strEntityAddress2(intCurrentNumberOfEntitys) = UserID_File.ReadLine()
            strEntityCity(intCurrentNumberOfEntitys) = UserID_File.ReadLine()
            strEntityState(intCurrentNumberOfEntitys) = UserID_File.ReadLine()
            strEntityZip(intCurrentNumberOfEntitys) = UserID_File.ReadLine()
            strEntityCountry(intCurrentNumberOfEntitys) = UserID_File.ReadLine()
            ' Reads the next record's name line, or Nothing at end of file, which ends the loop.
            s = UserID_File.ReadLine
        Loop
        UserID_File.Close()

        ' A location record is three lines: name, description and the associated company, which is
        ' kept as plain text. Nothing here checks it against the entity list just loaded.
        FileLocation = "c:\PlantWatchConfig\pwLocation.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        UserID_File = New System.IO.StreamReader(FileLocation)
        intCurrentNumberOfLocations = 0
        s = UserID_File.ReadLine()
        Do Until s Is Nothing
            intCurrentNumberOfLocations = intCurrentNumberOfLocations + 1
            strLocationName(intCurrentNumberOfLocations) = s
            strLocationDescription(intCurrentNumberOfLocations) = UserID_File.ReadLine()
            strLocationsAssociatedCompany(intCurrentNumberOfLocations) = UserID_File.ReadLine()
            s = UserID_File.ReadLine
        Loop
        UserID_File.Close()

        ' A plant record is three lines: name, description and associated location, read with the
        ' same read-ahead loop.
        FileLocation = "c:\PlantWatchConfig\pwPlant.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        UserID_File = New System.IO.StreamReader(FileLocation)
        intCurrentNumberOfPlants = 0
        s = UserID_File.ReadLine()
        Do Until s Is Nothing
            intCurrentNumberOfPlants = intCurrentNumberOfPlants + 1
            strPlantName(intCurrentNumberOfPlants) = s
            strPlantDescription(intCurrentNumberOfPlants) = UserID_File.ReadLine()
            strPlantsAssociatedLocation(intCurrentNumberOfPlants) = UserID_File.ReadLine()
            s = UserID_File.ReadLine
        Loop
        UserID_File.Close()

        ' A line record is three lines: name, description and the plant it belongs to, stored as
        ' text.
        FileLocation = "c:\PlantWatchConfig\pwLine.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        UserID_File = New System.IO.StreamReader(FileLocation)
        intCurrentNumberOfLines = 0
        s = UserID_File.ReadLine()
        Do Until s Is Nothing
            intCurrentNumberOfLines = intCurrentNumberOfLines + 1
            strLineName(intCurrentNumberOfLines) = s
            strLineDescription(intCurrentNumberOfLines) = UserID_File.ReadLine()
            strLinesAssociatedPlant(intCurrentNumberOfLines) = UserID_File.ReadLine()
            s = UserID_File.ReadLine
        Loop
        UserID_File.Close()

        ' A station record is three lines: name, description and owning line. This is the last of
        ' the five lists that the saved selection names are matched against.
        FileLocation = "c:\PlantWatchConfig\pwStation.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        UserID_File = New System.IO.StreamReader(FileLocation)
        intCurrentNumberOfStations = 0
        s = UserID_File.ReadLine()
        Do Until s Is Nothing
            intCurrentNumberOfStations = intCurrentNumberOfStations + 1
            strStationName(intCurrentNumberOfStations) = s
            strStationDescription(intCurrentNumberOfStations) = UserID_File.ReadLine()
            strStationsAssociatedLine(intCurrentNumberOfStations) = UserID_File.ReadLine()
            s = UserID_File.ReadLine
        Loop
        UserID_File.Close()

        ' Each saved name is looked up in its freshly loaded list. The search starts at 0 even
        ' though loading fills from 1, so slot 0 is compared too. Exit For keeps the first match
        ' when a name repeats. If nothing matches, the index keeps its old value. Example: a saved
        ' entity name found at position 4 of the new list sets intCurrentEntityIndex to 4,
        ' whatever it was before.
        For y = 0 To intCurrentNumberOfEntitys
            If strEntityName(y) = PossibleEntityName Then
                'To figure out the Entity and Location index
                intCurrentEntityIndex = y
                Exit For
            End If
        Next

        For y = 0 To intCurrentNumberOfLocations
            If strLocationName(y) = PossibleLocationName Then
                'To figure out the Entity and Location index
                intCurrentLocationIndex = y
                Exit For
            End If
        Next

        ' Same matching rule as the entity and location searches: first match wins, and no match
        ' leaves intCurrentPlantIndex unchanged.
        For y = 0 To intCurrentNumberOfPlants
            If strPlantName(y) = PossiblePlantName Then
                intCurrentPlantIndex = y
                Exit For
            End If
        Next

        For y = 0 To intCurrentNumberOfLines
            If strLineName(y) = PossibleLineName Then
                intCurrentLineIndex = y
                Exit For
            End If
        Next

        ' Station selection is resolved last. None of the files read after this point use these
        ' five indices within this method.
        For y = 0 To intCurrentNumberOfStations
            If strStationName(y) = PossibleStationName Then
                intCurrentStationIndex = y
                Exit For
            End If
        Next

        ' A part record is seven lines: part number, description, company, then four flags for
        ' active, production, prototype and serialized. Each flag keeps the exact text of its
        ' line.
        FileLocation = "c:\PlantWatchConfig\pwBOMPart.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        UserID_File = New System.IO.StreamReader(FileLocation)
        intCurrentNumberOfPartnumbers = 0
        s = UserID_File.ReadLine()
        Do Until s Is Nothing
            intCurrentNumberOfPartnumbers = intCurrentNumberOfPartnumbers + 1
            strPartnumberName(intCurrentNumberOfPartnumbers) = s
            strPartnumberDescription(intCurrentNumberOfPartnumbers) = UserID_File.ReadLine()
            strPartnumberCompany(intCurrentNumberOfPartnumbers) = UserID_File.ReadLine()
            strPartnumberIsActive(intCurrentNumberOfPartnumbers) = UserID_File.ReadLine()
            strPartnumberIsProduction(intCurrentNumberOfPartnumbers) = UserID_File.ReadLine()
            strPartnumberIsPrototype(intCurrentNumberOfPartnumbers) = UserID_File.ReadLine()
            strPartnumberIsSerialized(intCurrentNumberOfPartnumbers) = UserID_File.ReadLine()
            s = UserID_File.ReadLine
        Loop
        UserID_File.Close()

        ' A subpart record is three lines: the parent part it belongs to, then the subpart and its
        ' quantity. Parents and children are related only by this repeated text; nothing here
        ' groups records by parent or checks that the parent exists in the part list.
        FileLocation = "c:\PlantWatchConfig\pwBOMsubpart.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        UserID_File = New System.IO.StreamReader(FileLocation)
        intCurrentNumberOfPartnumberSubparts = 0
        s = UserID_File.ReadLine()
        Do Until s Is Nothing
            intCurrentNumberOfPartnumberSubparts = intCurrentNumberOfPartnumberSubparts + 1
            strPartnumberSubpartPartAssociation(intCurrentNumberOfPartnumberSubparts) = s
            strPartnumberSubpart(intCurrentNumberOfPartnumberSubparts) = UserID_File.ReadLine()
            strPartnumberSubpartQuantity(intCurrentNumberOfPartnumberSubparts) = UserID_File.ReadLine()
            s = UserID_File.ReadLine
        Loop
        UserID_File.Close()

        ' An attribute record is three lines: owning part, attribute name and description. It is
        ' linked to its part by text, the same way subparts are.
        FileLocation = "c:\PlantWatchConfig\pwBOMAttribute.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        UserID_File = New System.IO.StreamReader(FileLocation)
        intCurrentNumberOfPartnumberAttributes = 0
        s = UserID_File.ReadLine()
        Do Until s Is Nothing
            intCurrentNumberOfPartnumberAttributes = intCurrentNumberOfPartnumberAttributes + 1
            strPartnumberAttributePartAssociation(intCurrentNumberOfPartnumberAttributes) = s
            strPartnumberAttributeName(intCurrentNumberOfPartnumberAttributes) = UserID_File.ReadLine()
            strPartnumberAttributeDescription(intCurrentNumberOfPartnumberAttributes) = UserID_File.ReadLine()
            s = UserID_File.ReadLine
        Loop
        UserID_File.Close()

        ' A route record is three lines: name, description and version.
        FileLocation = "c:\PlantWatchConfig\pwRtEf_Routes.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        UserID_File = New System.IO.StreamReader(FileLocation)
        intCurrentNumberOfRtEf_Routes = 0
        s = UserID_File.ReadLine()
        Do Until s Is Nothing
            intCurrentNumberOfRtEf_Routes = intCurrentNumberOfRtEf_Routes + 1
            strRtEf_Route_Name(intCurrentNumberOfRtEf_Routes) = s
            strRtEf_Route_Desc(intCurrentNumberOfRtEf_Routes) = UserID_File.ReadLine()
            strRtEf_Route_Version(intCurrentNumberOfRtEf_Routes) = UserID_File.ReadLine()
            s = UserID_File.ReadLine
        Loop
        UserID_File.Close()

        ' An operation record is only two lines, name and description.
        FileLocation = "c:\PlantWatchConfig\pwRtEf_Operations.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        UserID_File = New System.IO.StreamReader(FileLocation)
        intCurrentNumberOfRtEf_Operations = 0
        s = UserID_File.ReadLine()
        Do Until s Is Nothing
            intCurrentNumberOfRtEf_Operations = intCurrentNumberOfRtEf_Operations + 1
            strRtEf_Operation_Name(intCurrentNumberOfRtEf_Operations) = s
            strRtEf_Operation_Desc(intCurrentNumberOfRtEf_Operations) = UserID_File.ReadLine()
            s = UserID_File.ReadLine
        Loop
        UserID_File.Close()

        ' A route-operation record is eleven lines. The first five are name, description, route
        ' name, operation name and station name; then come cycle time and five X fields in a fixed
        ' order. A new field must be read at the same position the file writer puts it, or every
        ' later record shifts.
        FileLocation = "c:\PlantWatchConfig\pwRtEf_RouteOps.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        UserID_File = New System.IO.StreamReader(FileLocation)
        intCurrentNumberOfRtEf_RouteOps = 0
        s = UserID_File.ReadLine()
        Do Until s Is Nothing
            intCurrentNumberOfRtEf_RouteOps = intCurrentNumberOfRtEf_RouteOps + 1
            strRtEf_RouteOp_Name(intCurrentNumberOfRtEf_RouteOps) = s
            strRtEf_RouteOp_Desc(intCurrentNumberOfRtEf_RouteOps) = UserID_File.ReadLine()
            strRtEf_RouteOp_RouteName(intCurrentNumberOfRtEf_RouteOps) = UserID_File.ReadLine()
            strRtEf_RouteOp_OperationName(intCurrentNumberOfRtEf_RouteOps) = UserID_File.ReadLine()
            strRtEf_RouteOp_StationName(intCurrentNumberOfRtEf_RouteOps) = UserID_File.ReadLine()
            strRtEf_RouteOp_CycleTime(intCurrentNumberOfRtEf_RouteOps) = UserID_File.ReadLine()
            strRtEf_RouteOp_XToScrap(intCurrentNumberOfRtEf_RouteOps) = UserID_File.ReadLine()
            strRtEf_RouteOp_XToNewRoute(intCurrentNumberOfRtEf_RouteOps) = UserID_File.ReadLine()
            strRtEf_RouteOp_XFromOtherRoute(intCurrentNumberOfRtEf_RouteOps) = UserID_File.ReadLine()
            strRtEf_RouteOp_XFromOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = UserID_File.ReadLine()
            strRtEf_RouteOp_XOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = UserID_File.ReadLine()
            s = UserID_File.ReadLine
        Loop
        UserID_File.Close()

        ' A source-operation record is two lines: the route operation it belongs to comes first,
        ' then the source operation itself.
        FileLocation = "c:\PlantWatchConfig\pwRtEf_SourceOps.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        UserID_File = New System.IO.StreamReader(FileLocation)
        intCurrentNumberOfRtEf_SourceOps = 0
        s = UserID_File.ReadLine()
        Do Until s Is Nothing
            intCurrentNumberOfRtEf_SourceOps = intCurrentNumberOfRtEf_SourceOps + 1
            strRtEf_SourceOp_AssociatedRouteOp(intCurrentNumberOfRtEf_SourceOps) = s
            strRtEf_SourceOp(intCurrentNumberOfRtEf_SourceOps) = UserID_File.ReadLine()
            s = UserID_File.ReadLine
        Loop
        UserID_File.Close()

        ' Dir returns an empty string when no matching file exists. In that case the block is
        ' skipped and the four network-client globals keep whatever values they had before this
        ' call. When present, the file is just four lines read in order, with no record loop.
        If Dir("c:\PlantWatchConfig\pwServerConnections.txt", FileAttribute.Normal) <> "" Then
            FileLocation = "c:\PlantWatchConfig\pwServerConnections.txt"
            ReadInConfig_DebugData = "Opening " & FileLocation
            UserID_File = New System.IO.StreamReader(FileLocation)
            strNetworkClient_Enabled = UserID_File.ReadLine
            strNetworkClient_Server_IPAddress = UserID_File.ReadLine
            strNetworkClient_Server_TransmitPort = UserID_File.ReadLine
            strNetworkClient_Server_ReceivePort = UserID_File.ReadLine
            UserID_File.Close()
        End If

        ' An optional file of eight flag lines, read the same way as the server connection file.
        ' When it is absent, the logging settings keep their previous values.
        If Dir("c:\PlantWatchConfig\pwDebugLoggingSetup.txt", FileAttribute.Normal) <> "" Then
            FileLocation = "c:\PlantWatchConfig\pwDebugLoggingSetup.txt"
            ReadInConfig_DebugData = "Opening " & FileLocation
            UserID_File = New System.IO.StreamReader(FileLocation)
            strLogging_Enabled = UserID_File.ReadLine
            strLogging_KeepLogFileOpen = UserID_File.ReadLine
            strLogging_LogicChart_Enabled = UserID_File.ReadLine
            strLogging_DetailedLogicChart_Enabled = UserID_File.ReadLine
            strLogging_Stack_Enabled = UserID_File.ReadLine
            strLogging_Device_Enabled = UserID_File.ReadLine
            strLogging_Variable_Enabled = UserID_File.ReadLine
            strLogging_NetworkClient_Enabled = UserID_File.ReadLine
            UserID_File.Close()
        End If

        ' The first line of the user file is read and discarded; the second holds the number of
        ' users. Each user is then a fixed block of thirteen lines: name, password, timeout period
        ' and exactly ten level slots.
        FileLocation = "c:\PlantWatchConfig\pwUsers.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        UserID_File = New System.IO.StreamReader(FileLocation)
        s = UserID_File.ReadLine()
        s = UserID_File.ReadLine()
        ' With Option Strict Off the text line is converted to the integer count implicitly. A
        ' blank or non-numeric line raises a conversion error and ends loading in the handler.
        intCurrentNumberOf_SecurityUsers = s
        For y = 1 To intCurrentNumberOf_SecurityUsers
            Security_User_Name(y) = UserID_File.ReadLine()
            Security_User_Password(y) = UserID_File.ReadLine()
            Security_User_TimeoutPeriod(y) = UserID_File.ReadLine()
            ' The level count is the number of non-blank slots out of ten, not the position of the
            ' last one. Slots "A", "", "B" followed by seven blanks give a count of 2, while the
            ' names sit in slots 1 and 3. A slot read past end of file returns Nothing, which
            ' compares equal to an empty string, so it is not counted.
            temp = 0
            For n = 1 To 10
                Security_User_AssignedLevels(y, n) = UserID_File.ReadLine()
                If Security_User_AssignedLevels(y, n) <> "" Then temp = temp + 1
            Next n
            Security_User_NumberOfAssignedLevels(y) = temp
        Next y
        UserID_File.Close()

        ' Security levels are always ten name and description pairs, however many are in use.
        ' intNumberOfUsedSecuritylevels counts the non-blank names, so blank levels can sit
        ' between used ones and the count does not say which slots are filled.
        FileLocation = "c:\PlantWatchConfig\pwSecurityLevels.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        UserID_File = New System.IO.StreamReader(FileLocation)
        intNumberOfUsedSecuritylevels = 0
        For y = 1 To 10
            Security_Level_Name(y) = UserID_File.ReadLine()
            Security_Level_Description(y) = UserID_File.ReadLine()
            If Security_Level_Name(y) <> "" Then intNumberOfUsedSecuritylevels = intNumberOfUsedSecuritylevels + 1
        Next y
        UserID_File.Close()

        ' An optional file of fifteen lines: resolution width and height, four main-form colors,
        ' then name, size and bold for the small, medium and large fonts in that order.
        If Dir("c:\PlantWatchConfig\pwScreenDefaults.txt", FileAttribute.Normal) <> "" Then
            FileLocation = "c:\PlantWatchConfig\pwScreenDefaults.txt"
            ReadInConfig_DebugData = "Opening " & FileLocation
            UserID_File = New System.IO.StreamReader(FileLocation)
            strGUIResolutionWidth = UserID_File.ReadLine()
            strGUIResolutionHeight = UserID_File.ReadLine()
            strGUIMainFormFGColor = UserID_File.ReadLine()
            strGUIMainFormBGColor = UserID_File.ReadLine()
            strGUIMainFormButtonFGColor = UserID_File.ReadLine()
            strGUIMainFormButtonBGColor = UserID_File.ReadLine()
            strGUISmallFontName = UserID_File.ReadLine()
            strGUISmallFontSize = UserID_File.ReadLine()
            strGUISmallFontBold = UserID_File.ReadLine()
            strGUIMediumFontName = UserID_File.ReadLine()
            strGUIMediumFontSize = UserID_File.ReadLine()
            strGUIMediumFontBold = UserID_File.ReadLine()
            strGUILargeFontName = UserID_File.ReadLine()
            strGUILargeFontSize = UserID_File.ReadLine()
            strGUILargeFontBold = UserID_File.ReadLine()
            UserID_File.Close()
        End If

        ' A logic chart is a seven-line header followed by exactly 30 cell blocks, whether or not
        ' each cell is used. The header holds name, description, station, associated device and
        ' three control-character fields. The next chart's name follows directly after the last
        ' cell, so one misread line shifts every later field in the file.
        FileLocation = "c:\PlantWatchConfig\pwLogic.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        UserID_File = New System.IO.StreamReader(FileLocation)

        intCurrentNumberOfLogics = 0
        s = UserID_File.ReadLine()
        Do Until s Is Nothing
            intCurrentNumberOfLogics = intCurrentNumberOfLogics + 1

            If intCurrentNumberOfLogics = 48 Then
                intCurrentNumberOfLogics = 48 'Just a stopper
            End If
            ' The name is stored in the slot before the duplicate check at the end of the chart,
            ' so a rejected duplicate's fields sit in this slot until the next chart overwrites
            ' them.
            strLogicName(intCurrentNumberOfLogics) = s
            strLogicDescription(intCurrentNumberOfLogics) = UserID_File.ReadLine()
            strLogicStation(intCurrentNumberOfLogics) = UserID_File.ReadLine()
            strLogicAssociatedDeviceName(intCurrentNumberOfLogics) = UserID_File.ReadLine()
            strLogicControlCharsEnabled(intCurrentNumberOfLogics) = UserID_File.ReadLine()
            strLogicControlCharsPrefix(intCurrentNumberOfLogics) = UserID_File.ReadLine()
            strLogicControlCharsSuffix(intCurrentNumberOfLogics) = UserID_File.ReadLine()

            ' Each cell block begins with one line held in RecordLength, then the cell's name,
            ' description and type. The type string decides how many further lines belong to the
            ' cell. A type that matches none of the tests below reads no further lines, so such a
            ' cell must end at its type line in the file.
            For LayerNum = 1 To 30
                RecordLength = UserID_File.ReadLine()

                strLogicCellName(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                strLogicCellDescription(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                strLogicCellType(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                ' The type tests are separate If statements rather than an ElseIf chain. Each
                ' compares the one type string against a different literal, so at most one block
                ' reads fields for a cell. An ActionBirth cell adds thirteen lines, most of them
                ' values paired with a _Type line read just before them.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "ActionBirth" Then
                    strLogicCell_Birth_PartNumber_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Birth_PartNumber(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Birth_PartProducer_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Birth_PartProducer(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Birth_PartSerialNumber_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Birth_PartSerialNumber(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Birth_PartSerialNumber_ArrayLength(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()

                    strLogicCell_Birth_LotQuantity_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Birth_LotQuantity(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Birth_StatusVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                End If

                ' An ActionLotManagement cell adds twelve lines: part number, producer, serial
                ' number and lot quantity each with their _Type line, then action, auto-birth,
                ' result variable and status variable.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "ActionLotManagement" Then
                    strLogicCell_LotManagement_PartNumber_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_LotManagement_PartNumber(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_LotManagement_PartProducer_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_LotManagement_PartProducer(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_LotManagement_PartSerialNumber_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_LotManagement_PartSerialNumber(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_LotManagement_LotQuantity_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_LotManagement_LotQuantity(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_LotManagement_Action(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_LotManagement_AutoBirth(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_LotManagement_ResultVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_LotManagement_StatusVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                End If

                ' An ActionConsumeMaterial cell adds fourteen lines. Eight describe the consumed
                ' material, then one is the BOM check, four describe the parent part and serial,
                ' and the last is the status variable.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "ActionConsumeMaterial" Then
                    strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Consume_ConsumedMaterial_PartNumber(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Consume_BOMCheck(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Consume_Parent_PartNumber_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Consume_Parent_PartNumber(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Consume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Consume_Parent_SerialNumber(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Consume_StatusVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                End If

                ' An ActionUnconsumeMaterial cell adds ten lines, starting with the mode. It reads
                ' no array start or length fields, unlike the consume cell.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "ActionUnconsumeMaterial" Then
                    strLogicCell_Unconsume_Mode(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Unconsume_Parent_PartNumber_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Unconsume_Parent_PartNumber(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Unconsume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Unconsume_Parent_SerialNumber(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Unconsume_StatusVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                End If

                ' An ActionCollectDataPoint cell adds seventeen lines. The value and the name each
                ' carry a type, an array start and an array length with their own _Type lines;
                ' then come part number, serial number and status variable.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "ActionCollectDataPoint" Then
                    strLogicCell_CollectDataPoint_Value_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_CollectDataPoint_Value(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_CollectDataPoint_Value_ArrayLength_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_CollectDataPoint_Value_ArrayLength(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_CollectDataPoint_Name_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_CollectDataPoint_Name(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_CollectDataPoint_Name_ArrayLength_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_CollectDataPoint_Name_ArrayLength(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_CollectDataPoint_PartNumber_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_CollectDataPoint_PartNumber(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_CollectDataPoint_PartSerialNumber_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_CollectDataPoint_PartSerialNumber(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_CollectDataPoint_StatusVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                End If

                ' An ActionPartXfer cell adds ten lines. Transfer type, the two check flags, route
                ' and route operation come first, without _Type lines, followed by the part and
                ' serial pairs and the status variable.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "ActionPartXfer" Then
                    strLogicCell_PartXfer_XferType(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_PartXfer_CheckCurrentLocation(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_PartXfer_CheckPartRouteAccess(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_PartXfer_Route(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_PartXfer_RouteOp(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_PartXfer_PartNumber_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_PartXfer_PartNumber(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_PartXfer_PartSerialNumber_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_PartXfer_PartSerialNumber(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_PartXfer_StatusVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                End If

                ' An If cell adds seven lines. ReadLine without parentheses is the same call as
                ' ReadLine() elsewhere.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "If" Then
                    strLogicCell_If_Source_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_If_Source_(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_If_CompareOperator(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_If_ContainsStartPositionVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_If_ContainsInstanceCountVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_If_ComparedTo_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_If_ComparedTo(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                End If

                ' An IfThen cell adds nine lines in two groups: five for the comparison and four
                ' for the result.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "IfThen" Then
                    'First section: verbs
                    strLogicCell_IfThen_Source_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_IfThen_Source_(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_IfThen_CompareOperator(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_IfThen_ComparedTo_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_IfThen_ComparedTo(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()

                    'Second section: verbs
                    strLogicCell_IfThen_ResultSource_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_IfThen_ResultSource_(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_IfThen_ResultOperator(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_IfThen_ResultOutputVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                End If

                ' A Math cell adds twelve lines. Two sources and a target variable are read, the
                ' first source and the target each with an array index pair, and the last two
                ' lines are the clear start index and length.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "Math" Then
                    strLogicCell_Math_Source_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Math_Source(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Math_Source_ArrayIndex_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Math_Source_ArrayIndex(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Math_Source2_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Math_Source2(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Math_Operator(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Math_Variable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Math_Variable_ArrayIndex_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Math_Variable_ArrayIndex(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Math_ClearStartIndex(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_Math_ClearLength(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                End If
                ' A FileManager cell adds twenty-one lines. Source and destination are each read
                ' as prefix, body and suffix with _Type lines, then operator, search pattern,
                ' status variable and a result variable with array start and length.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "FileManager" Then
                    strLogicCell_FileManager_SourcePrefix_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_SourcePrefix(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_Source_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_Source(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_SourceSuffix_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_SourceSuffix(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_DestPrefix_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_DestPrefix(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_Dest_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_Dest(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_DestSuffix_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_DestSuffix(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_Operator(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_DirSearchPattern(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_StatusVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_ResultVariable_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_ResultVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_FileManager_ResultVariable_ArrayLength(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                End If
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "DBBrowser" Then
                    'dynamic array, grow as needed
                    CurrentNumberOfDBBrowsers = CurrentNumberOfDBBrowsers + 1
                    ' The cell records the number of its child entry, and the child entry records
                    ' the chart and cell it came from, so each side can find the other.
                    ' CurrentNumberOfDBBrowsers is not reset in this method, so numbering
                    ' continues from its value on entry. Example: entering with 0, a DBBrowser in
                    ' chart 2, cell 5 becomes child 1, with ChildIndex(2,5)=1,
                    ' AssociatedLogicChart(1)=2 and AssociatedLogicCell(1)=5.
                    strLogicCell_DBBrowser_ChildIndex(intCurrentNumberOfLogics, LayerNum) = CurrentNumberOfDBBrowsers
                    strLogicCell_DBBrowser_AssociatedLogicChart(CurrentNumberOfDBBrowsers) = intCurrentNumberOfLogics
                    strLogicCell_DBBrowser_AssociatedLogicCell(CurrentNumberOfDBBrowsers) = LayerNum

                    ' Twelve fixed lines follow. The last one is the number of condition rows that
                    ' come right after them.
                    strLogicCell_DBBrowser_DatabaseConnection(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_DBBrowser_Database(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_DBBrowser_Table(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_DBBrowser_Command(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_DBBrowser_ArraysAreUsed(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_DBBrowser_ArrayStart_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_DBBrowser_ArrayStart_Value(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_DBBrowser_ArrayLength_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_DBBrowser_ArrayLength_Value(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_DBBrowser_UseResultVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_DBBrowser_ResultVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine

                    ' Each condition row is six lines, stored under the browser's child number
                    ' rather than under chart and cell. The count line is used directly as the
                    ' loop bound: a count of 0 reads no rows, and a value that cannot convert to a
                    ' number raises an error into the handler.
                    For y = 1 To strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, LayerNum)
                        strLogicCell_DBBrowserChild_Variable(CurrentNumberOfDBBrowsers, y) = UserID_File.ReadLine
                        strLogicCell_DBBrowserChild_Column(CurrentNumberOfDBBrowsers, y) = UserID_File.ReadLine
                        strLogicCell_DBBrowserChild_ColumnType(CurrentNumberOfDBBrowsers, y) = UserID_File.ReadLine
                        strLogicCell_DBBrowserChild_ColumnLength(CurrentNumberOfDBBrowsers, y) = UserID_File.ReadLine
                        strLogicCell_DBBrowserChild_Operator(CurrentNumberOfDBBrowsers, y) = UserID_File.ReadLine
                        strLogicCell_DBBrowserChild_Condition(CurrentNumberOfDBBrowsers, y) = UserID_File.ReadLine
                    Next
                End If

                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "StoredProcedure" Then
                    'dynamic array, grow as needed
                    intCurrentNumberOfStoredProcedures = intCurrentNumberOfStoredProcedures + 1
                    ' Uses the same cross-link scheme as DBBrowser, numbered by
                    ' intCurrentNumberOfStoredProcedures, which is also not reset in this method.
                    strLogicCell_StoredProcedure_ChildIndex(intCurrentNumberOfLogics, LayerNum) = intCurrentNumberOfStoredProcedures
                    strLogicCell_StoredProcedure_AssociatedLogicChart(intCurrentNumberOfStoredProcedures) = intCurrentNumberOfLogics
                    strLogicCell_StoredProcedure_AssociatedLogicCell(intCurrentNumberOfStoredProcedures) = LayerNum

                    ' Five fixed lines precede the child rows: connection, procedure name, input
                    ' count, result count and status. Both counts come before any child row, and
                    ' the input rows are read before the result rows.
                    strLogicCell_StoredProcedure_DatabaseConnection(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_StoredProcedure_Name(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_StoredProcedure_Status(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine

                    ' Each input is five lines and each result three. A procedure with 2 inputs
                    ' and 1 result therefore takes 5 + 2×5 + 1×3 = 18 lines after the common cell
                    ' fields.
                    For y = 1 To strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, LayerNum)
                        strLogicCell_StoredProcedureChild_Input_Name(intCurrentNumberOfStoredProcedures, y) = UserID_File.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataSourceType(intCurrentNumberOfStoredProcedures, y) = UserID_File.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataSource(intCurrentNumberOfStoredProcedures, y) = UserID_File.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataType(intCurrentNumberOfStoredProcedures, y) = UserID_File.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataLength(intCurrentNumberOfStoredProcedures, y) = UserID_File.ReadLine
                    Next y

                    For y = 1 To strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, LayerNum)
                        strLogicCell_StoredProcedureChild_Result_Name(intCurrentNumberOfStoredProcedures, y) = UserID_File.ReadLine
                        strLogicCell_StoredProcedureChild_Result_DataType(intCurrentNumberOfStoredProcedures, y) = UserID_File.ReadLine
                        strLogicCell_StoredProcedureChild_Result_Variable(intCurrentNumberOfStoredProcedures, y) = UserID_File.ReadLine
                    Next y
                End If

                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "PrintBarcode" Then
                    intCurrentNumberOfPrintBarCodes = intCurrentNumberOfPrintBarCodes + 1
                    ' Uses the same cross-link scheme again, numbered by
                    ' intCurrentNumberOfPrintBarCodes, which this method does not reset.
                    strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, LayerNum) = intCurrentNumberOfPrintBarCodes
                    strLogicCell_PrintBarcode_AssociatedLogicChart(intCurrentNumberOfPrintBarCodes) = intCurrentNumberOfLogics
                    strLogicCell_PrintBarcode_AssociatedLogicCell(intCurrentNumberOfPrintBarCodes) = LayerNum

                    strLogicCell_PrintBarcode_PrinterName(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine
                    strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine

                    Dim PrintBarCodeIndex As Integer
                    Dim StrLogicCell_NumberOfFields As Integer

                    ' PrintBarCodeIndex is read back from the ChildIndex just written, so it
                    ' equals intCurrentNumberOfPrintBarCodes. Assigning the field count to an
                    ' Integer converts the text, and a non-numeric value raises an error into the
                    ' handler.
                    PrintBarCodeIndex = strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, LayerNum)
                    StrLogicCell_NumberOfFields = strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, LayerNum)
                    ' Each label field is six common lines followed by a tail that depends on its
                    ' type: Text adds 4, Data Matrix 8, Code 39 5 and Box 5, and any other field
                    ' type adds none. Example: a Text field followed by a Box field takes (6+4) +
                    ' (6+5) = 21 lines.
                    For y = 1 To StrLogicCell_NumberOfFields
                        strLogicCell_PrintBarcodeChild_FieldName(PrintBarCodeIndex, y) = UserID_File.ReadLine
                        strLogicCell_PrintBarcodeChild_FieldType(PrintBarCodeIndex, y) = UserID_File.ReadLine
                        strLogicCell_PrintBarcodeChild_PositionX(PrintBarCodeIndex, y) = UserID_File.ReadLine
                        strLogicCell_PrintBarcodeChild_PositionY(PrintBarCodeIndex, y) = UserID_File.ReadLine
                        strLogicCell_PrintBarcodeChild_SourceType(PrintBarCodeIndex, y) = UserID_File.ReadLine
                        strLogicCell_PrintBarcodeChild_Source(PrintBarCodeIndex, y) = UserID_File.ReadLine
                        If strLogicCell_PrintBarcodeChild_FieldType(PrintBarCodeIndex, y) = "Text" Then
                            strLogicCell_PrintBarcodeChild_Text_FontName(PrintBarCodeIndex, y) = UserID_File.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Orientation(PrintBarCodeIndex, y) = UserID_File.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Height(PrintBarCodeIndex, y) = UserID_File.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Width(PrintBarCodeIndex, y) = UserID_File.ReadLine
                        End If
                        If strLogicCell_PrintBarcodeChild_FieldType(PrintBarCodeIndex, y) = "Data Matrix" Then
                            strLogicCell_PrintBarcodeChild_DMX_Orientation(PrintBarCodeIndex, y) = UserID_File.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_CellHeight(PrintBarCodeIndex, y) = UserID_File.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_ECC(PrintBarCodeIndex, y) = UserID_File.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_Columns(PrintBarCodeIndex, y) = UserID_File.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_Rows(PrintBarCodeIndex, y) = UserID_File.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_CharSet(PrintBarCodeIndex, y) = UserID_File.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_NonPrintableFlag(PrintBarCodeIndex, y) = UserID_File.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_AspectRatio(PrintBarCodeIndex, y) = UserID_File.ReadLine
                        End If
                        If strLogicCell_PrintBarcodeChild_FieldType(PrintBarCodeIndex, y) = "Code 39" Then
                            strLogicCell_PrintBarcodeChild_C39_Orientation(PrintBarCodeIndex, y) = UserID_File.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_CheckDigit(PrintBarCodeIndex, y) = UserID_File.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_Height(PrintBarCodeIndex, y) = UserID_File.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_PrintText(PrintBarCodeIndex, y) = UserID_File.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(PrintBarCodeIndex, y) = UserID_File.ReadLine
                        End If
                        If strLogicCell_PrintBarcodeChild_FieldType(PrintBarCodeIndex, y) = "Box" Then

                            strLogicCell_PrintBarcodeChild_Box_Width(PrintBarCodeIndex, y) = UserID_File.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_Height(PrintBarCodeIndex, y) = UserID_File.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_LineThickness(PrintBarCodeIndex, y) = UserID_File.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_LineColor(PrintBarCodeIndex, y) = UserID_File.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_CornerRoundness(PrintBarCodeIndex, y) = UserID_File.ReadLine
                        End If
                    Next y
                End If
                'Depcriated version
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "SubString" Then
                    strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "SubString"
                End If
                ' A SubString cell adds seven lines: source, start character and length, each with
                ' a _Type line, then the destination.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "SubString" Or strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "SubString" Then
                    'First section: verbs
                    strLogicCell_SubString_Source_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_SubString_Source(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_SubString_StartChar_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_SubString_StartChar(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_SubString_Length_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_SubString_Length(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    'Second section: verbs
                    strLogicCell_SubString_Dest(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                End If
                ' A List cell adds eight lines: source and default value with their _Type lines,
                ' then operation, array variable, length and output variable.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "List" Then
                    'First section: verbs
                    strLogicCell_List_Source_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_List_Source(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_List_DefaultValue_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_List_DefaultValue(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_List_Operation(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_List_ArrayVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_List_Length(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_List_OutputVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                End If

                ' An ActionWriteToDevice cell adds eight lines: prefix, source and suffix with
                ' _Type lines, then the add-CRLF flag and the target device name.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "ActionWriteToDevice" Then
                    strLogicCell_WriteToDevice_Prefix_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToDevice_Prefix(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToDevice_Source_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToDevice_Source(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToDevice_Suffix_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToDevice_Suffix(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToDevice_Addcrlf(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToDevice_Device(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                End If

                ' An ActionWriteToOPC cell adds nine lines. It has the same prefix, source and
                ' suffix pairs as the device cell, followed by server name, server description and
                ' item address.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "ActionWriteToOPC" Then
                    strLogicCell_WriteToOPC_Prefix_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToOPC_Prefix(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToOPC_Source_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToOPC_Source(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToOPC_Suffix_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToOPC_Suffix(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToOPC_ServerName(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToOPC_ServerDesc(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToOPC_ItemAddress(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                End If

                ' An ActionWriteToIO cell adds five lines: source type and value, then rack, slot
                ' and output.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "ActionWriteToIO" Then
                    strLogicCell_WriteToIO_Source_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToIO_Source(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToIO_Rack(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToIO_Slot(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToIO_Output(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                End If

                ' An ActionWriteToFile cell adds ten lines: value pair, append flag, three
                ' file-spec pairs for path, filename and extension, and the add-CRLF flag.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "ActionWriteToFile" Then
                    strLogicCell_WriteToFile_Value_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToFile_Value(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToFile_Append(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToFile_FileSpecPath_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToFile_FileSpecPath(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToFile_FileSpecFilename_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToFile_FileSpecFilename(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToFile_FileSpecFileextension_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToFile_FileSpecFileextension(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_WriteToFile_Addcrlf(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                End If

                ' An ActionReadFromFile cell adds twelve lines. The six result-variable lines come
                ' before the six file-spec lines, which is the reverse of the write cell's order.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "ActionReadFromFile" Then
                    strLogicCell_ReadFromFile_ResultVariable_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_ReadFromFile_ResultVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_ReadFromFile_ResultVariable_ArrayLength(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()

                    strLogicCell_ReadFromFile_FileSpecPath_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_ReadFromFile_FileSpecPath(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_ReadFromFile_FileSpecFilename_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_ReadFromFile_FileSpecFilename(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_ReadFromFile_FileSpecFileextension_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_ReadFromFile_FileSpecFileextension(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                End If

                ' An ActionTriggerExe cell adds ten lines. Extension, window style and the
                ' result-variable flag have no _Type line of their own.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "ActionTriggerExe" Then
                    strLogicCell_TriggerExe_Path_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_TriggerExe_Path(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_TriggerExe_Name_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_TriggerExe_Name(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_TriggerExe_Extension(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_TriggerExe_WindowStyle(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_TriggerExe_Argument_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_TriggerExe_Argument(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_TriggerExe_UseResultVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_TriggerExe_ResultVariable(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                End If

                ' A ScreenControl cell adds three lines: action, then source type and source.
                If strLogicCellType(intCurrentNumberOfLogics, LayerNum) = "ScreenControl" Then
                    strLogicCell_ScreenControl_Action(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_ScreenControl_Source_Type(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                    strLogicCell_ScreenControl_Source(intCurrentNumberOfLogics, LayerNum) = UserID_File.ReadLine()
                End If

            Next
            ' After all 30 cells, the chart name is checked against the charts already loaded. On
            ' a duplicate a message is shown and the count drops by one, so the next chart read
            ' overwrites this slot and the duplicate is dropped from the list.
            If CheckForDuplicateLogicChartOnLoad(intCurrentNumberOfLogics, strLogicName(intCurrentNumberOfLogics)) = True Then
                MsgBox("Duplicate Logic Chart Name: {" & strLogicName(intCurrentNumberOfLogics) & "}")
                intCurrentNumberOfLogics = intCurrentNumberOfLogics - 1
            End If
            s = UserID_File.ReadLine()
        Loop
        UserID_File.Close()


        ' A device record is five common lines: name, description, type, station and disabled
        ' flag. The type string then decides how many lines follow: Interval adds 1, Variable 2,
        ' Socket 13, COMPort 8 and ReadFromFile 5. Any other type adds none.
        FileLocation = "c:\PlantWatchConfig\pwDevice.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        UserID_File = New System.IO.StreamReader(FileLocation)
        intCurrentNumberOfDevices = 0
        s = UserID_File.ReadLine
        Do Until s Is Nothing
            intCurrentNumberOfDevices = intCurrentNumberOfDevices + 1
            strDeviceName(intCurrentNumberOfDevices) = s
            strDeviceDescription(intCurrentNumberOfDevices) = UserID_File.ReadLine()
            strDeviceType(intCurrentNumberOfDevices) = UserID_File.ReadLine()
            strDeviceStation(intCurrentNumberOfDevices) = UserID_File.ReadLine()
            strDeviceDisabled(intCurrentNumberOfDevices) = UserID_File.ReadLine()

            If strDeviceType(intCurrentNumberOfDevices) = "Interval" Then
                strDevice_Interval_Sec(intCurrentNumberOfDevices) = UserID_File.ReadLine()
            End If
            If strDeviceType(intCurrentNumberOfDevices) = "Variable" Then
                strDevice_Variable_AssociatedVariable(intCurrentNumberOfDevices) = UserID_File.ReadLine()
                strDevice_Variable_TriggerOnChangetoZero(intCurrentNumberOfDevices) = UserID_File.ReadLine()
            End If

            ' Socket devices read port and IP address, then three search-method settings (number
            ' of chars, prefix and suffix), then five command and status variable lines.
            If strDeviceType(intCurrentNumberOfDevices) = "Socket" Then
                strDevice_Socket_PortID(intCurrentNumberOfDevices) = UserID_File.ReadLine()
                strDevice_Socket_IPAddress(intCurrentNumberOfDevices) = UserID_File.ReadLine()
                s = UserID_File.ReadLine()
                ' Only the text y turns the flag on; any other value, including a blank line,
                ' turns it off.
                If s = "y" Then
                    bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = False
                End If


                s = UserID_File.ReadLine()
                ' The character count is stored only when the line is numeric. Otherwise a message
                ' box appears and the device keeps its previous count. Reading carries on with the
                ' next line either way, so the record stays aligned.
                If IsNumeric(s) = True Then
                    intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfDevices) = s
                Else
                    MsgBox("error nonumeric searchmethodNumberOFChars count" & s)
                End If

                s = UserID_File.ReadLine()
                If s = "y" Then
                    bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = False
                End If
                strDevice_Socket_SearchMethodPrefix_Prefix(intCurrentNumberOfDevices) = UserID_File.ReadLine()

                s = UserID_File.ReadLine()
                If s = "y" Then
                    bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = False
                End If

                strDevice_Socket_SearchMethodSuffix_Suffix(intCurrentNumberOfDevices) = UserID_File.ReadLine()
                ' These last five socket lines name the command and status variables. COMPort
                ' records have no equivalent lines.
                strDevice_Socket_UseCommandAndStatusVariables(intCurrentNumberOfDevices) = UserID_File.ReadLine()
                strDevice_Socket_StartCommandVariable(intCurrentNumberOfDevices) = UserID_File.ReadLine()
                strDevice_Socket_StopCommandVariable(intCurrentNumberOfDevices) = UserID_File.ReadLine()
                strDevice_Socket_StatusVariable(intCurrentNumberOfDevices) = UserID_File.ReadLine()
                strDevice_Socket_LastErrorMsgVariable(intCurrentNumberOfDevices) = UserID_File.ReadLine()

            End If

            ' COMPort devices read port ID and a single settings line, then the same three
            ' search-method settings with the same y and numeric rules as sockets.
            If strDeviceType(intCurrentNumberOfDevices) = "COMPort" Then
                strDevice_COMPort_PortID(intCurrentNumberOfDevices) = UserID_File.ReadLine()
                strDevice_COMPort_PortSettings(intCurrentNumberOfDevices) = UserID_File.ReadLine()
                s = UserID_File.ReadLine()
                If s = "y" Then
                    bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = True

                Else
                    bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = False
                End If


                s = UserID_File.ReadLine()
                If IsNumeric(s) = True Then
                    intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfDevices) = s
                Else
                    MsgBox("error nonumeric searchmethodNumberOFChars count" & s)
                End If

                s = UserID_File.ReadLine()
                If s = "y" Then
                    bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = False
                End If
                strDevice_COMPort_SearchMethodPrefix_Prefix(intCurrentNumberOfDevices) = UserID_File.ReadLine()

                s = UserID_File.ReadLine()
                If s = "y" Then
                    bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = False
                End If
                strDevice_COMPort_SearchMethodSuffix_Suffix(intCurrentNumberOfDevices) = UserID_File.ReadLine()

            End If

            ' ReadFromFile devices read five lines: file spec, search method, compare value, scan
            ' rate and delete-after-read flag.
            If strDeviceType(intCurrentNumberOfDevices) = "ReadFromFile" Then
                strDevice_ReadFromFile_FileSpec(intCurrentNumberOfDevices) = UserID_File.ReadLine()
                strDevice_ReadFromFile_SearchMethod(intCurrentNumberOfDevices) = UserID_File.ReadLine()
                strDevice_ReadFromFile_CompareToValue(intCurrentNumberOfDevices) = UserID_File.ReadLine()
                strDevice_ReadFromFile_ScanRate(intCurrentNumberOfDevices) = UserID_File.ReadLine()
                strDevice_ReadFromFile_DeleteFileAfterRead(intCurrentNumberOfDevices) = UserID_File.ReadLine()
            End If

            s = UserID_File.ReadLine
        Loop
        UserID_File.Close()

        ' A variable record is always nine lines, whatever its type. The array length, OPC group
        ' and address, and IO rack, slot and input lines are all present even when the type does
        ' not use them.
        FileLocation = "c:\PlantWatchConfig\pwVariable.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        UserID_File = New System.IO.StreamReader(FileLocation)
        intCurrentNumberOfVars = 0
        s = UserID_File.ReadLine
        Do Until s Is Nothing
            intCurrentNumberOfVars = intCurrentNumberOfVars + 1
            If intCurrentNumberOfVars = 87 Then
                y = y

            End If
            strVarName(intCurrentNumberOfVars) = s
            strVarDescription(intCurrentNumberOfVars) = UserID_File.ReadLine()
            strVarType(intCurrentNumberOfVars) = UserID_File.ReadLine()

            If strVarType(intCurrentNumberOfVars) <> "OPC" And strVarType(intCurrentNumberOfVars) <> "Local" And strVarType(intCurrentNumberOfVars) <> "Array" Then
                y = y
            End If

            strVarArrayLength(intCurrentNumberOfVars) = UserID_File.ReadLine()
            strVarOPCGroupName(intCurrentNumberOfVars) = UserID_File.ReadLine()
            strVarOPCAddress(intCurrentNumberOfVars) = UserID_File.ReadLine()
            strVarIORack(intCurrentNumberOfVars) = UserID_File.ReadLine()
            strVarIOSlot(intCurrentNumberOfVars) = UserID_File.ReadLine()
            strVarIOInput(intCurrentNumberOfVars) = UserID_File.ReadLine()
            s = UserID_File.ReadLine
        Loop
        UserID_File.Close()

        ' Called only after the variable list from file is complete and before the IO, OPC and GUI
        ' files are read.
        AddSystemVariables()

        ' The IO file is optional. Its first line is the rack count, and each rack is then
        ' thirteen lines: five rack settings and exactly eight slot types. Unlike the other files,
        ' every value is trimmed. If the file is absent, an informational message box appears and
        ' loading continues.
        If Dir("c:\PlantWatchConfig\pwIO.txt", FileAttribute.Normal) <> "" Then
            FileLocation = "c:\PlantWatchConfig\pwIO.txt"
            ReadInConfig_DebugData = "Opening " & FileLocation
            UserID_File = New System.IO.StreamReader(FileLocation)
            s = UserID_File.ReadLine
            ' CInt raises an error on a blank or non-numeric first line, which ends loading in the
            ' handler.
            intCurrentNumberOfRacks = CInt(s)
            For y = 1 To intCurrentNumberOfRacks
                s = UserID_File.ReadLine() : strIORackDisabled(y) = Trim(s)
                s = UserID_File.ReadLine() : strIORackNumber(y) = Trim(s)
                s = UserID_File.ReadLine() : strIORackIP(y) = Trim(s)
                s = UserID_File.ReadLine() : strIORackReadInputsPollRate(y) = Trim(s)
                s = UserID_File.ReadLine() : strIORackCommunicationTimeout(y) = Trim(s)
                ' LayerNum is reused here as the slot number, one to eight, for each rack.
                For LayerNum = 1 To 8
                    s = UserID_File.ReadLine() : strIOSlotType(y, LayerNum) = Trim(s)
                Next LayerNum

            Next y

            UserID_File.Close()


        Else
            MsgBox("Not an error, but no pwIo.txt file")
        End If 'io


        ' The OPC group file is required. Its first line is the OPC enabled flag, its second is
        ' read and discarded, and groups follow as five-line records: name, description, server,
        ' server description and refresh rate.
        FileLocation = "c:\PlantWatchConfig\pwOPCGroups.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation

        UserID_File = New System.IO.StreamReader(FileLocation)

        intCurrentNumberOf_OPC_Groups = 0
        strOPCEnabled = UserID_File.ReadLine()
        s = UserID_File.ReadLine()

        s = UserID_File.ReadLine()
        Do Until s Is Nothing
            intCurrentNumberOf_OPC_Groups = intCurrentNumberOf_OPC_Groups + 1
            strOPC_Group_Name(intCurrentNumberOf_OPC_Groups) = s
            strOPC_Group_Description(intCurrentNumberOf_OPC_Groups) = UserID_File.ReadLine()
            strOPC_Group_Server(intCurrentNumberOf_OPC_Groups) = UserID_File.ReadLine()
            strOPC_Group_Server_Description(intCurrentNumberOf_OPC_Groups) = UserID_File.ReadLine()
            strOPC_Group_RefreshRate(intCurrentNumberOf_OPC_Groups) = UserID_File.ReadLine()
            s = UserID_File.ReadLine()
        Loop
        UserID_File.Close()

        ' The first line of the database file is read and discarded. Each database is then a
        ' thirteen-line record.
        FileLocation = "c:\PlantWatchConfig\pwDBBDatabase.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation

        UserID_File = New System.IO.StreamReader(FileLocation)

        intCurrentNumberOfDBBDatabases = 0
        s = UserID_File.ReadLine()
        s = UserID_File.ReadLine()
        Do Until s Is Nothing
            intCurrentNumberOfDBBDatabases = intCurrentNumberOfDBBDatabases + 1
            strDBB_Database_Name(intCurrentNumberOfDBBDatabases) = s
            strDBB_Database_Description(intCurrentNumberOfDBBDatabases) = UserID_File.ReadLine()
            strDBB_Database_ConnectionString(intCurrentNumberOfDBBDatabases) = UserID_File.ReadLine()
            strDBB_Database_Timeout(intCurrentNumberOfDBBDatabases) = UserID_File.ReadLine()
            strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = UserID_File.ReadLine()
            strDBB_Database_ConnectionTestQuery(intCurrentNumberOfDBBDatabases) = UserID_File.ReadLine()
            strDBB_Database_ConnectionTestQuery_Period(intCurrentNumberOfDBBDatabases) = UserID_File.ReadLine()
            strDBB_Database_Disabled(intCurrentNumberOfDBBDatabases) = UserID_File.ReadLine()
            strDBB_Database_UseCommandAndStatusVariables(intCurrentNumberOfDBBDatabases) = UserID_File.ReadLine()
            strDBB_Database_StartCommandVariable(intCurrentNumberOfDBBDatabases) = UserID_File.ReadLine()
            strDBB_Database_StopCommandVariable(intCurrentNumberOfDBBDatabases) = UserID_File.ReadLine()

            strDBB_Database_StatusVariable(intCurrentNumberOfDBBDatabases) = UserID_File.ReadLine()
            strDBB_Database_LastErrorMsgVariable(intCurrentNumberOfDBBDatabases) = UserID_File.ReadLine()
            ' A blank SQL or ODBC type defaults to NativeSQL. This includes a line read past end
            ' of file, since Nothing compares equal to an empty string.
            If strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = "" Then
                strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = "NativeSQL"
            End If
            s = UserID_File.ReadLine()

        Loop
        UserID_File.Close()

        ' An optional file of seven lines: the traceability flag, the connection string and five
        ' command and status variable lines.
        If Dir("c:\PlantWatchConfig\pwTraceDatabase.txt", FileAttribute.Normal) <> "" Then
            FileLocation = "c:\PlantWatchConfig\pwTraceDatabase.txt"
            ReadInConfig_DebugData = "Opening " & FileLocation

            UserID_File = New System.IO.StreamReader(FileLocation)
            strTraceabilityEnabled = UserID_File.ReadLine()
            strTraceDB_ConnectionString = UserID_File.ReadLine()
            strTraceDB_UseCommandAndStatusVariables = UserID_File.ReadLine()
            strTraceDB_StartCommandVariable = UserID_File.ReadLine()
            strTraceDB_StopCommandVariable = UserID_File.ReadLine()
            strTraceDB_StatusVariable = UserID_File.ReadLine()
            strTraceDB_LastErrorMsgVariable = UserID_File.ReadLine()

        End If

        ' These defaults apply whether or not the trace file was found. Any value whose lower-case
        ' form is not yes becomes No, while a yes value keeps its original casing.
        If LCase(strTraceabilityEnabled) <> "yes" And LCase(strTraceabilityEnabled) <> "yes" Then
            strTraceabilityEnabled = "No"
        End If
        ' An empty connection string, including one never set because the file was absent, is
        ' replaced with a built-in default connection string.
        If strTraceDB_ConnectionString = "" Then
            strTraceDB_ConnectionString = "Data Source=localhost\SQLEXPRESS;initial Catalog=PW;Integrated Security=SSPI"
        End If
        UserID_File.Close()

        ' The first line of the printer file is read and discarded. Each printer is then eleven
        ' lines, and both the COM port and socket settings are present whatever the printer type.
        FileLocation = "c:\PlantWatchConfig\pwBCPrinter.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        UserID_File = New System.IO.StreamReader(FileLocation)
        intCurrentNumberOfBCPrinters = 0
        s = UserID_File.ReadLine()
        s = UserID_File.ReadLine()
        Do Until s Is Nothing
            intCurrentNumberOfBCPrinters = intCurrentNumberOfBCPrinters + 1
            strBCPrinter_Name(intCurrentNumberOfBCPrinters) = s
            strBCPrinter_Description(intCurrentNumberOfBCPrinters) = UserID_File.ReadLine()
            strBCPrinter_Type(intCurrentNumberOfBCPrinters) = UserID_File.ReadLine()
            strBCPrinter_COMPort_PortID(intCurrentNumberOfBCPrinters) = UserID_File.ReadLine()
            strBCPrinter_COMPort_Baudrate(intCurrentNumberOfBCPrinters) = UserID_File.ReadLine()
            strBCPrinter_COMPort_DataBits(intCurrentNumberOfBCPrinters) = UserID_File.ReadLine()
            strBCPrinter_COMPort_Parity(intCurrentNumberOfBCPrinters) = UserID_File.ReadLine()
            strBCPrinter_COMPort_StopBits(intCurrentNumberOfBCPrinters) = UserID_File.ReadLine()
            strBCPrinter_Socket_IPAddress(intCurrentNumberOfBCPrinters) = UserID_File.ReadLine()
            strBCPrinter_Socket_PortID(intCurrentNumberOfBCPrinters) = UserID_File.ReadLine()
            strBCPrinter_Disabled(intCurrentNumberOfBCPrinters) = UserID_File.ReadLine()
            s = UserID_File.ReadLine()
        Loop
        UserID_File.Close()

        ' The first line of the GUI file is the startup screen name and the second is read and
        ' discarded. The third is the number of screens, converted with CInt.
        FileLocation = "c:\PlantWatchConfig\pwGUI.txt"
        ReadInConfig_DebugData = "Opening " & FileLocation
        UserID_File = New System.IO.StreamReader(FileLocation)
        strGUIStartupScreen = UserID_File.ReadLine
        s = UserID_File.ReadLine

        s = UserID_File.ReadLine

        intCurrentNumberOfGUIs = CInt(s)
        ' Each screen is three lines (name, description, background color) followed by six control
        ' sections in a fixed order: buttons, labels, inputs, images, listboxes and dropdowns.
        ' Every section starts with a discarded line and then a count line, so an empty section
        ' still takes two lines. Example: a screen with 1 button and nothing else takes 3 + (2+18)
        ' + 5×2 = 33 lines.
        For n = 1 To intCurrentNumberOfGUIs
            strGUI_Name(n) = UserID_File.ReadLine()
            strGUI_Description(n) = UserID_File.ReadLine()
            strGUI_BackGroundColor(n) = UserID_File.ReadLine()
            s = UserID_File.ReadLine
            s = UserID_File.ReadLine
            ' Each button is eighteen lines. CInt on a blank or non-numeric count line raises an
            ' error into the handler, as it does for every section count below.
            intGUI_NumberOf_Used_Buttons(n) = CInt(s)
            For i = 1 To intGUI_NumberOf_Used_Buttons(n)
                strGUI_Button_Name(n, i) = UserID_File.ReadLine()
                strGUI_Button_Description(n, i) = UserID_File.ReadLine()
                strGUI_Button_Xposition(n, i) = UserID_File.ReadLine()
                strGUI_Button_Yposition(n, i) = UserID_File.ReadLine()
                strGUI_Button_Width(n, i) = UserID_File.ReadLine()
                strGUI_Button_FGColor(n, i) = UserID_File.ReadLine()
                strGUI_Button_BGColor(n, i) = UserID_File.ReadLine()
                strGUI_Button_Font(n, i) = UserID_File.ReadLine()
                strGUI_Button_Type(n, i) = UserID_File.ReadLine()
                strGUI_Button_ScreenChange_ScreenName(n, i) = UserID_File.ReadLine()
                strGUI_Button_ExecuteLogic_LogicName(n, i) = UserID_File.ReadLine()
                strGUI_Button_ExecuteLogic_DeviceValue_SourceType(n, i) = UserID_File.ReadLine()
                strGUI_Button_ExecuteLogic_DeviceValue_DataType(n, i) = UserID_File.ReadLine()
                strGUI_Button_ExecuteLogic_DeviceValue(n, i) = UserID_File.ReadLine()
                strGUI_Button_SetToValue_Variable(n, i) = UserID_File.ReadLine()
                strGUI_Button_SetToValue_Value(n, i) = UserID_File.ReadLine()
                strGUI_Button_SecurityLevel(n, i) = UserID_File.ReadLine()
                strGUI_Button_HideVariable(n, i) = UserID_File.ReadLine()
            Next i
            s = UserID_File.ReadLine
            s = UserID_File.ReadLine
            ' Each label is thirteen lines, ending with its color variables and hide variable.
            intGUI_NumberOf_Used_Labels(n) = CInt(s)
            For i = 1 To intGUI_NumberOf_Used_Labels(n)
                strGUI_Label_Name(n, i) = UserID_File.ReadLine()
                strGUI_Label_Description(n, i) = UserID_File.ReadLine()
                strGUI_Label_Xposition(n, i) = UserID_File.ReadLine()
                strGUI_Label_Yposition(n, i) = UserID_File.ReadLine()
                strGUI_Label_Width(n, i) = UserID_File.ReadLine()
                strGUI_Label_FGColor(n, i) = UserID_File.ReadLine()
                strGUI_Label_BGColor(n, i) = UserID_File.ReadLine()
                strGUI_Label_Font(n, i) = UserID_File.ReadLine()
                strGUI_Label_Source(n, i) = UserID_File.ReadLine()
                strGUI_Label_Source_SourceType(n, i) = UserID_File.ReadLine()
                strGUI_Label_FGColorVariable(n, i) = UserID_File.ReadLine()
                strGUI_Label_BGColorVariable(n, i) = UserID_File.ReadLine()
                strGUI_Label_HideVariable(n, i) = UserID_File.ReadLine()
            Next i
            s = UserID_File.ReadLine
            s = UserID_File.ReadLine
            ' Each input is twelve lines, ending with security level, hide variable and keypad
            ' variable.
            intGUI_NumberOf_Used_Inputs(n) = CInt(s)
            For i = 1 To intGUI_NumberOf_Used_Inputs(n)
                strGUI_Input_Name(n, i) = UserID_File.ReadLine()
                strGUI_Input_Description(n, i) = UserID_File.ReadLine()
                strGUI_Input_Xposition(n, i) = UserID_File.ReadLine()
                strGUI_Input_Yposition(n, i) = UserID_File.ReadLine()
                strGUI_Input_Width(n, i) = UserID_File.ReadLine()
                strGUI_Input_FGColor(n, i) = UserID_File.ReadLine()
                strGUI_Input_BGColor(n, i) = UserID_File.ReadLine()
                strGUI_Input_Font(n, i) = UserID_File.ReadLine()
                strGUI_Input_Variable(n, i) = UserID_File.ReadLine()
                strGUI_Input_SecurityLevel(n, i) = UserID_File.ReadLine()
                strGUI_Input_HideVariable(n, i) = UserID_File.ReadLine()
                strGUI_Input_UseKeypadVariable(n, i) = UserID_File.ReadLine()
            Next i
            s = UserID_File.ReadLine
            s = UserID_File.ReadLine
            ' Each image is twenty-five lines: eight layout and source lines, eight value and
            ' file-path pairs, and a final refresh flag.
            intGUI_NumberOf_Used_Images(n) = CInt(s)
            For i = 1 To intGUI_NumberOf_Used_Images(n)
                strGUI_Image_Name(n, i) = UserID_File.ReadLine()
                strGUI_Image_Description(n, i) = UserID_File.ReadLine()
                strGUI_Image_Xposition(n, i) = UserID_File.ReadLine()
                strGUI_Image_Yposition(n, i) = UserID_File.ReadLine()
                strGUI_Image_Width(n, i) = UserID_File.ReadLine()
                strGUI_Image_Height(n, i) = UserID_File.ReadLine()
                strGUI_Image_Source(n, i) = UserID_File.ReadLine()
                strGUI_Image_Source_SourceType(n, i) = UserID_File.ReadLine()
                strGUI_Image_Source_Value1(n, i) = UserID_File.ReadLine()
                strGUI_Image_Source_Filepath1(n, i) = UserID_File.ReadLine()
                strGUI_Image_Source_Value2(n, i) = UserID_File.ReadLine()
                strGUI_Image_Source_Filepath2(n, i) = UserID_File.ReadLine()
                strGUI_Image_Source_Value3(n, i) = UserID_File.ReadLine()
                strGUI_Image_Source_Filepath3(n, i) = UserID_File.ReadLine()
                strGUI_Image_Source_Value4(n, i) = UserID_File.ReadLine()
                strGUI_Image_Source_Filepath4(n, i) = UserID_File.ReadLine()
                strGUI_Image_Source_Value5(n, i) = UserID_File.ReadLine()
                strGUI_Image_Source_Filepath5(n, i) = UserID_File.ReadLine()
                strGUI_Image_Source_Value6(n, i) = UserID_File.ReadLine()
                strGUI_Image_Source_Filepath6(n, i) = UserID_File.ReadLine()
                strGUI_Image_Source_Value7(n, i) = UserID_File.ReadLine()
                strGUI_Image_Source_Filepath7(n, i) = UserID_File.ReadLine()
                strGUI_Image_Source_Value8(n, i) = UserID_File.ReadLine()
                strGUI_Image_Source_Filepath8(n, i) = UserID_File.ReadLine()
                strGUI_Image_Refresh_OnlyOnNameChange(n, i) = UserID_File.ReadLine()
            Next i
            s = UserID_File.ReadLine
            s = UserID_File.ReadLine
            ' Each listbox is fourteen lines. It is the only section here besides images that
            ' reads a height.
            intGUI_NumberOf_Used_Listboxes(n) = CInt(s)
            For i = 1 To intGUI_NumberOf_Used_Listboxes(n)
                strGUI_Listbox_Name(n, i) = UserID_File.ReadLine()
                strGUI_Listbox_Description(n, i) = UserID_File.ReadLine()
                strGUI_Listbox_Xposition(n, i) = UserID_File.ReadLine()
                strGUI_Listbox_Yposition(n, i) = UserID_File.ReadLine()
                strGUI_Listbox_Width(n, i) = UserID_File.ReadLine()
                strGUI_Listbox_Height(n, i) = UserID_File.ReadLine()
                strGUI_Listbox_FGColor(n, i) = UserID_File.ReadLine()
                strGUI_Listbox_BGColor(n, i) = UserID_File.ReadLine()
                strGUI_Listbox_Font(n, i) = UserID_File.ReadLine()
                strGUI_Listbox_Variable(n, i) = UserID_File.ReadLine()
                strGUI_Listbox_Arraylength(n, i) = UserID_File.ReadLine()
                strGUI_Listbox_OutputVariable(n, i) = UserID_File.ReadLine()
                strGUI_Listbox_SecurityLevel(n, i) = UserID_File.ReadLine()
                strGUI_Listbox_HideVariable(n, i) = UserID_File.ReadLine()
            Next i
            s = UserID_File.ReadLine
            s = UserID_File.ReadLine
            ' Each dropdown is thirteen lines, the listbox layout without the height line.
            intGUI_NumberOf_Used_Dropdowns(n) = CInt(s)
            For i = 1 To intGUI_NumberOf_Used_Dropdowns(n)
                strGUI_Dropdown_Name(n, i) = UserID_File.ReadLine()
                strGUI_Dropdown_Description(n, i) = UserID_File.ReadLine()
                strGUI_Dropdown_Xposition(n, i) = UserID_File.ReadLine()
                strGUI_Dropdown_Yposition(n, i) = UserID_File.ReadLine()
                strGUI_Dropdown_Width(n, i) = UserID_File.ReadLine()
                strGUI_Dropdown_FGColor(n, i) = UserID_File.ReadLine()
                strGUI_Dropdown_BGColor(n, i) = UserID_File.ReadLine()
                strGUI_Dropdown_Font(n, i) = UserID_File.ReadLine()
                strGUI_Dropdown_Variable(n, i) = UserID_File.ReadLine()
                strGUI_Dropdown_Arraylength(n, i) = UserID_File.ReadLine()
                strGUI_Dropdown_OutputVariable(n, i) = UserID_File.ReadLine()
                strGUI_Dropdown_SecurityLevel(n, i) = UserID_File.ReadLine()
                strGUI_Dropdown_HideVariable(n, i) = UserID_File.ReadLine()
            Next i

        Next n
        UserID_File.Close()



        ' Rebuilds the distinct server list from the loaded groups, in order of first appearance;
        ' m records whether the current group's server is already listed. Example: groups using
        ' servers A, B, A give two servers, A then B, each with the description from the first
        ' group that named it. The list starts from zero on every call.
        intCurrentNumberOf_OPC_Servers = 0
        If intCurrentNumberOf_OPC_Groups > 0 Then
            For i = 1 To intCurrentNumberOf_OPC_Groups
                m = 0
                For n = 1 To intCurrentNumberOf_OPC_Servers
                    If strOPC_Server(n) = strOPC_Group_Server(i) Then m = 1
                Next n
                If m = 0 Then
                    intCurrentNumberOf_OPC_Servers = intCurrentNumberOf_OPC_Servers + 1
                    strOPC_Server(intCurrentNumberOf_OPC_Servers) = strOPC_Group_Server(i)
                    strOPC_Server_Description(intCurrentNumberOf_OPC_Servers) = strOPC_Group_Server_Description(i)
                End If
            Next i
        End If

        ' Exit Sub keeps a successful run from falling through into the error handler below.
        Exit Sub
err_LoadConfig:
        Dim Response As Boolean = True
        ' ReadInConfig_DebugData is set just before each file is opened and is not updated while
        ' that file is read. The message therefore names the file being opened or parsed when the
        ' error struck, not the field.
        MsgBox("Error on load of configuration = " & ReadInConfig_DebugData)
        ' If the failure happened while creating a reader, UserID_File still refers to the
        ' previous file's reader, which was already closed; calling Close on it again does not
        ' throw. The error is not raised again, so the caller cannot tell from the return that
        ' loading stopped early.
        If UserID_File IsNot Nothing Then UserID_File.Close()
    End Sub
End Module
