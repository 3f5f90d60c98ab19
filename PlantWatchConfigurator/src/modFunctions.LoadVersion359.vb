' Reads a fixed set of plain-text configuration files from one folder into shared module-level
' arrays and counters. Each file stores one field per line with no keys. Most files are lists of
' fixed-length records read until end of file; some start with a count or a discarded header line.
' Logic charts, devices and GUI screens vary their length according to a type or count line read
' earlier in the same record. Files are read in a fixed order: the entity-to-station hierarchy
' first, so the current selection indexes can be found again by name; variables before
' AddSystemVariables; and OPC groups before the server list that is built from them at the end. A
' few files are optional and skipped when absent, and any runtime error stops the load at the
' failing file and reports the last file opened.
Imports PlantWatchConfigurator.modDeclaration
Imports System.IO
Imports System.IO.Ports
Imports System.Data.OleDb
Imports System.Drawing.Printing

Partial Module modFunctions

    ''' <summary>
    ''' Takes no arguments and returns nothing; its whole effect is on the shared arrays and
    ''' counters. Counters match the records read only when the routine reaches its normal exit. An
    ''' error stops it part way, leaving earlier files loaded and later ones as they were.
    ''' </summary>
    Public Sub LoadAllConfig_ForVersion359ofConfiguration()
        'THIS FUNCTION LOADS ALL OF THE CONFIGURATION FILES
        'THIS VERSION LOADS THE CONFIGURATION OF VERSION 3.5.8 
        Dim ConfigFilename As String
        ' i, x, w and y are reused as loop counters and scratch values by several sections below,
        ' and each section sets them before use. z holds raw text from the users file before
        ' conversion.
        Dim i As Integer
        Dim z As String
        Dim x As Integer
        Dim w As Integer
        Dim y As Integer
        Dim strTempString As String
        ' The names of the currently selected entity, location, plant, line and station are
        ' captured before the hierarchy files are reloaded, because reloading can put a record in
        ' a different slot. After loading, these names are searched for again to restore the
        ' selection indexes.
        Dim ParseLOCATION_Entity As String = strEntityName(intCurrentEntityIndex)
        Dim ParseLOCATION_Location As String = strLocationName(intCurrentLocationIndex)
        Dim ParseLOCATION_Plant As String = strPlantName(intCurrentPlantIndex)
        Dim ParseLOCATION_Line As String = strLineName(intCurrentLineIndex)
        Dim ParseLOCATION_Station As String = strStationName(intCurrentStationIndex)
        ' From here on, any runtime failure jumps to ErrHandler and abandons all remaining files.
        ' Examples are a required file that does not exist, or a count line that cannot be
        ' converted to an integer.
        On Error GoTo ErrHandler

        'PW - BEGIN - LOADING OF CONFIG CONTENT 'THIS LOADS THE CONFIGURATION OBJECTS
        'PW - Enitiy.txt file 
        ConfigFilename = "c:\PlantWatchConfig\pwEntity.txt"

        ' ReadInConfig_DebugData is set only when a file is opened. If a later line inside the
        ' same file fails, the error message still names that file, which is enough to find the
        ' malformed one.
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        ' A single reader variable, sr, is reused for every file. Each section closes it before
        ' assigning a new reader, and ErrHandler closes whatever reader is current.
        Dim sr = New StreamReader(ConfigFilename)
        ' Only the count is reset; the arrays are not cleared. Slots above the new count keep data
        ' from an earlier load, so anything reading these arrays must stop at the count.
        intCurrentNumberOfEntitys = 0
        ' Priming read: the first line of each record is read before the loop test. The loop
        ' therefore ends cleanly when ReadLine returns Nothing at end of file, and an empty file
        ' leaves the count at zero.
        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            ' Records are stored from index 1, and slot 0 is never written by this loader. Each
            ' entity record is exactly eight lines: name, description, two address lines, city,
            ' state, zip and country. A file with two entities therefore has sixteen lines.
            intCurrentNumberOfEntitys = intCurrentNumberOfEntitys + 1
            strEntityName(intCurrentNumberOfEntitys) = strTempString
            strEntityDescription(intCurrentNumberOfEntitys) = sr.ReadLine()
            strEntityAddress1(intCurrentNumberOfEntitys) = sr.ReadLine()
            strEntityAddress2(intCurrentNumberOfEntitys) = sr.ReadLine()
            strEntityCity(intCurrentNumberOfEntitys) = sr.ReadLine()
            strEntityState(intCurrentNumberOfEntitys) = sr.ReadLine()
            strEntityZip(intCurrentNumberOfEntitys) = sr.ReadLine()
            strEntityCountry(intCurrentNumberOfEntitys) = sr.ReadLine()
            ' If the file ends part way through a record, the remaining ReadLine calls return
            ' Nothing. The partial record is still counted, and this read then ends the loop.
            strTempString = sr.ReadLine
        Loop
        sr.Close()
        'pwLocation.txt
        ConfigFilename = "c:\PlantWatchConfig\pwLocation.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        ' Locations, plants, lines and stations all use a three-line record: name, description and
        ' an associated-record name. The association is stored as text, so these records are
        ' linked by name, not by index.
        sr = New StreamReader(ConfigFilename)
        intCurrentNumberOfLocations = 0
        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            intCurrentNumberOfLocations = intCurrentNumberOfLocations + 1
            strLocationName(intCurrentNumberOfLocations) = strTempString
            strLocationDescription(intCurrentNumberOfLocations) = sr.ReadLine()
            strLocationsAssociatedCompany(intCurrentNumberOfLocations) = sr.ReadLine()
            strTempString = sr.ReadLine
        Loop
        sr.Close()
        'pwPlant.txt
        ConfigFilename = "c:\PlantWatchConfig\pwPlant.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        sr = New StreamReader(ConfigFilename)
        intCurrentNumberOfPlants = 0
        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            intCurrentNumberOfPlants = intCurrentNumberOfPlants + 1
            strPlantName(intCurrentNumberOfPlants) = strTempString
            strPlantDescription(intCurrentNumberOfPlants) = sr.ReadLine()
            strPlantsAssociatedLocation(intCurrentNumberOfPlants) = sr.ReadLine()
            strTempString = sr.ReadLine
        Loop
        sr.Close()
        'pwLine.txt
        ConfigFilename = "c:\PlantWatchConfig\pwLine.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        sr = New StreamReader(ConfigFilename)
        intCurrentNumberOfLines = 0
        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            intCurrentNumberOfLines = intCurrentNumberOfLines + 1
            strLineName(intCurrentNumberOfLines) = strTempString
            strLineDescription(intCurrentNumberOfLines) = sr.ReadLine()
            strLinesAssociatedPlant(intCurrentNumberOfLines) = sr.ReadLine()

            strTempString = sr.ReadLine
        Loop
        sr.Close()
        'pwStation.txt
        ConfigFilename = "c:\PlantWatchConfig\pwStation.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        sr = New StreamReader(ConfigFilename)
        intCurrentNumberOfStations = 0
        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            intCurrentNumberOfStations = intCurrentNumberOfStations + 1
            strStationName(intCurrentNumberOfStations) = strTempString
            strStationDescription(intCurrentNumberOfStations) = sr.ReadLine()
            strStationsAssociatedLine(intCurrentNumberOfStations) = sr.ReadLine()
            strTempString = sr.ReadLine
        Loop
        sr.Close()
        'update the current indexes
        'pwEntity.txt
        For i = 0 To intCurrentNumberOfEntitys
            ' The search starts at slot 0 and stops at the first match, so if a name occurs twice
            ' the lower slot wins. If the name is not found, the index keeps its old value.
            ' Example: an entity that was selected at index 2 and now loads as the fifth record
            ' sets intCurrentEntityIndex to 5.
            If strEntityName(i) = ParseLOCATION_Entity Then
                intCurrentEntityIndex = i
                Exit For
            End If
        Next
        'pwLocation.txt
        For i = 0 To intCurrentNumberOfLocations
            If strLocationName(i) = ParseLOCATION_Location Then
                intCurrentLocationIndex = i
                Exit For
            End If
        Next
        'pwPlant.txt
        For i = 0 To intCurrentNumberOfPlants
            If strPlantName(i) = ParseLOCATION_Plant Then
                intCurrentPlantIndex = i
                Exit For
            End If
        Next
        'pwLine.txt
        For i = 0 To intCurrentNumberOfLines
            If strLineName(i) = ParseLOCATION_Line Then
                intCurrentLineIndex = i
                Exit For
            End If
        Next
        'pwStation.txt
        For i = 0 To intCurrentNumberOfStations
            ' All five searches follow the same rule. They can only run after all five hierarchy
            ' files are read, since each one compares against the freshly loaded names.
            If strStationName(i) = ParseLOCATION_Station Then
                intCurrentStationIndex = i
                Exit For
            End If
        Next
        'pwBOMPart.txt
        ConfigFilename = "c:\PlantWatchConfig\pwBOMPart.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        ' Bill-of-material part records are seven lines: name, description, company, then four
        ' flag lines for active, production, prototype and serialized. The flags are kept exactly
        ' as written, and nothing here checks their content.
        sr = New StreamReader(ConfigFilename)
        intCurrentNumberOfPartnumbers = 0

        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            intCurrentNumberOfPartnumbers = intCurrentNumberOfPartnumbers + 1
            strPartnumberName(intCurrentNumberOfPartnumbers) = strTempString
            strPartnumberDescription(intCurrentNumberOfPartnumbers) = sr.ReadLine()
            strPartnumberCompany(intCurrentNumberOfPartnumbers) = sr.ReadLine()
            strPartnumberIsActive(intCurrentNumberOfPartnumbers) = sr.ReadLine()
            strPartnumberIsProduction(intCurrentNumberOfPartnumbers) = sr.ReadLine()
            strPartnumberIsPrototype(intCurrentNumberOfPartnumbers) = sr.ReadLine()
            strPartnumberIsSerialized(intCurrentNumberOfPartnumbers) = sr.ReadLine()
            strTempString = sr.ReadLine
        Loop
        sr.Close()
        'pwBOMsubpart.txt
        ConfigFilename = "c:\PlantWatchConfig\pwBOMsubpart.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        ' Subpart records are three lines and begin with the owning part's name, so the first line
        ' is an association rather than the subpart itself. A part with four subparts contributes
        ' four separate records.
        sr = New StreamReader(ConfigFilename)
        intCurrentNumberOfPartnumberSubparts = 0
        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            intCurrentNumberOfPartnumberSubparts = intCurrentNumberOfPartnumberSubparts + 1
            strPartnumberSubpartPartAssociation(intCurrentNumberOfPartnumberSubparts) = strTempString
            strPartnumberSubpart(intCurrentNumberOfPartnumberSubparts) = sr.ReadLine()
            strPartnumberSubpartQuantity(intCurrentNumberOfPartnumberSubparts) = sr.ReadLine()
            strTempString = sr.ReadLine
        Loop
        sr.Close()
        'pwBOMAttribute.txt
        ConfigFilename = "c:\PlantWatchConfig\pwBOMAttribute.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        ' Attribute records likewise start with the owning part name, followed by the attribute
        ' name and description, three lines each.
        sr = New StreamReader(ConfigFilename)
        intCurrentNumberOfPartnumberAttributes = 0
        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            intCurrentNumberOfPartnumberAttributes = intCurrentNumberOfPartnumberAttributes + 1
            strPartnumberAttributePartAssociation(intCurrentNumberOfPartnumberAttributes) = strTempString
            strPartnumberAttributeName(intCurrentNumberOfPartnumberAttributes) = sr.ReadLine()
            strPartnumberAttributeDescription(intCurrentNumberOfPartnumberAttributes) = sr.ReadLine()
            strTempString = sr.ReadLine
        Loop
        sr.Close()
        'pwRtEf_Routes.txt
        ConfigFilename = "c:\PlantWatchConfig\pwRtEf_Routes.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        ' Route records are three lines: name, description and version text.
        sr = New StreamReader(ConfigFilename)
        intCurrentNumberOfRtEf_Routes = 0
        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            intCurrentNumberOfRtEf_Routes = intCurrentNumberOfRtEf_Routes + 1
            strRtEf_Route_Name(intCurrentNumberOfRtEf_Routes) = strTempString
            strRtEf_Route_Desc(intCurrentNumberOfRtEf_Routes) = sr.ReadLine()
            strRtEf_Route_Version(intCurrentNumberOfRtEf_Routes) = sr.ReadLine()
            strTempString = sr.ReadLine
        Loop
        sr.Close()
        'pwRtEf_Operations.txt
        ConfigFilename = "c:\PlantWatchConfig\pwRtEf_Operations.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        ' Operation records are only two lines, name and description; the loop pattern is the same
        ' as for the other lists.
        sr = New StreamReader(ConfigFilename)
        intCurrentNumberOfRtEf_Operations = 0
        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            intCurrentNumberOfRtEf_Operations = intCurrentNumberOfRtEf_Operations + 1
            strRtEf_Operation_Name(intCurrentNumberOfRtEf_Operations) = strTempString
            strRtEf_Operation_Desc(intCurrentNumberOfRtEf_Operations) = sr.ReadLine()
            strTempString = sr.ReadLine
        Loop
        sr.Close()
        'pwRtEf_RouteOps.txt
        ConfigFilename = "c:\PlantWatchConfig\pwRtEf_RouteOps.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        ' Each route-operation record is eleven lines. They are name and description; the route,
        ' operation and station names it ties together; the cycle time; and five transfer
        ' settings. Routes, operations and stations are referenced by name only.
        sr = New StreamReader(ConfigFilename)
        intCurrentNumberOfRtEf_RouteOps = 0
        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            intCurrentNumberOfRtEf_RouteOps = intCurrentNumberOfRtEf_RouteOps + 1
            strRtEf_RouteOp_Name(intCurrentNumberOfRtEf_RouteOps) = strTempString
            strRtEf_RouteOp_Desc(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine()
            strRtEf_RouteOp_RouteName(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine()
            strRtEf_RouteOp_OperationName(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine()
            strRtEf_RouteOp_StationName(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine()
            strRtEf_RouteOp_CycleTime(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine()
            strRtEf_RouteOp_XToScrap(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine()
            strRtEf_RouteOp_XToNewRoute(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine()
            strRtEf_RouteOp_XFromOtherRoute(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine()
            strRtEf_RouteOp_XFromOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine()
            strRtEf_RouteOp_XOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = sr.ReadLine()
            strTempString = sr.ReadLine
        Loop
        sr.Close()
        'pwRtEf_SourceOps.txt
        ConfigFilename = "c:\PlantWatchConfig\pwRtEf_SourceOps.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        sr = New StreamReader(ConfigFilename)
        ' Source-operation records are two lines. The first names the route operation they attach
        ' to and the second names the source operation, so one route operation can appear in
        ' several records.
        intCurrentNumberOfRtEf_SourceOps = 0
        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            intCurrentNumberOfRtEf_SourceOps = intCurrentNumberOfRtEf_SourceOps + 1
            strRtEf_SourceOp_AssociatedRouteOp(intCurrentNumberOfRtEf_SourceOps) = strTempString
            strRtEf_SourceOp(intCurrentNumberOfRtEf_SourceOps) = sr.ReadLine()
            strTempString = sr.ReadLine
        Loop
        sr.Close()

        'pwServerConnections.txt
        If Dir("c:\PlantWatchConfig\pwServerConnections.txt", FileAttribute.Normal) <> "" Then
            'use this file 
        Else
            'skip this file
            GoTo SkipServerConnections
        End If
        ' This file is optional. Dir returns an empty string when the file is absent, and the GoTo
        ' above jumps past these lines, so the network-client settings keep whatever values they
        ' held before. When present, it is a fixed four-line file rather than a record list.
        ConfigFilename = "c:\PlantWatchConfig\pwServerConnections.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        sr = New StreamReader(ConfigFilename)
        strNetworkClient_Enabled = sr.ReadLine
        strNetworkClient_Server_IPAddress = sr.ReadLine
        strNetworkClient_Server_TransmitPort = sr.ReadLine
        strNetworkClient_Server_ReceivePort = sr.ReadLine
        sr.Close()
SkipServerConnections:
        'pwDebugLoggingSetup.txt
        If Dir("c:\PlantWatchConfig\pwDebugLoggingSetup.txt", FileAttribute.Normal) <> "" Then
            'use this file 
        Else
            'skip this file
            GoTo SkipDebugLoggingSetup
        End If
        ' Also optional, and skipped the same way. Exactly eight flag lines are read in fixed
        ' order, and any extra lines in the file are ignored.
        ConfigFilename = "c:\PlantWatchConfig\pwDebugLoggingSetup.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        sr = New StreamReader(ConfigFilename)
        strLogging_Enabled = sr.ReadLine
        strLogging_KeepLogFileOpen = sr.ReadLine
        strLogging_LogicChart_Enabled = sr.ReadLine
        strLogging_DetailedLogicChart_Enabled = sr.ReadLine
        strLogging_Stack_Enabled = sr.ReadLine
        strLogging_Device_Enabled = sr.ReadLine
        strLogging_Variable_Enabled = sr.ReadLine
        strLogging_NetworkClient_Enabled = sr.ReadLine
        sr.Close()
SkipDebugLoggingSetup:
        'pwUsers.txt
        ConfigFilename = "c:\PlantWatchConfig\pwUsers.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        ' The users file is required. The first line is read and discarded, and the second must
        ' hold the user count. Assigning z to the integer counter converts the text, and text that
        ' is not a number raises an error that goes to ErrHandler.
        sr = New StreamReader(ConfigFilename)
        z = sr.ReadLine
        z = sr.ReadLine
        intCurrentNumberOf_SecurityUsers = z
        ' Each user takes thirteen lines: name, password and timeout period, then exactly ten
        ' level lines, blank or not. Example: two users need 2 + 2×13 = 28 lines after the two
        ' leading lines.
        For i = 1 To intCurrentNumberOf_SecurityUsers
            Security_User_Name(i) = sr.ReadLine()
            Security_User_Password(i) = sr.ReadLine()
            Security_User_TimeoutPeriod(i) = sr.ReadLine()
            ' x counts only the non-empty level lines, wherever they sit among the ten. Example:
            ' levels "Operator" and "Admin" followed by eight blank lines give a count of 2.
            ' Blanks between names are not compacted, so the count says how many levels are set,
            ' not which slots hold them.
            x = 0
            For w = 1 To 10
                Security_User_AssignedLevels(i, w) = sr.ReadLine()
                If Security_User_AssignedLevels(i, w) <> "" Then
                    x = x + 1
                End If
            Next
            Security_User_NumberOfAssignedLevels(i) = x
        Next
        sr.Close()

        'pwSecurityLevels.txt
        ConfigFilename = "c:\PlantWatchConfig\pwSecurityLevels.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        sr = New StreamReader(ConfigFilename)
        ' Security levels are a fixed block of ten name/description pairs, twenty lines in all.
        ' The used count is the number of non-empty names, again without compacting.
        intNumberOfUsedSecuritylevels = 0
        For i = 1 To 10
            Security_Level_Name(i) = sr.ReadLine
            Security_Level_Description(i) = sr.ReadLine
            If Security_Level_Name(i) <> "" Then
                intNumberOfUsedSecuritylevels = intNumberOfUsedSecuritylevels + 1
            End If
        Next
        sr.Close()

        'pwScreenDefaults.txt
        If Dir("c:\PlantWatchConfig\pwScreenDefaults.txt", FileAttribute.Normal) <> "" Then
            'use this file 
        Else
            'skip this file
            GoTo SkipScreenDefaults
        End If
        ' Optional. When present, sixteen lines give the screen width and height, the full-screen
        ' setting, four colours, and the name, size and bold flag for each of three fonts. When
        ' absent, these GUI settings keep their previous values.
        ConfigFilename = "c:\PlantWatchConfig\pwScreenDefaults.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        sr = New StreamReader(ConfigFilename)
        strGUIResolutionWidth = sr.ReadLine
        strGUIResolutionHeight = sr.ReadLine
        strGUIFullScreenResolution = sr.ReadLine()
        strGUIMainFormFGColor = sr.ReadLine()
        strGUIMainFormBGColor = sr.ReadLine()
        strGUIMainFormButtonFGColor = sr.ReadLine()
        strGUIMainFormButtonBGColor = sr.ReadLine()
        strGUISmallFontName = sr.ReadLine()
        strGUISmallFontSize = sr.ReadLine()
        strGUISmallFontBold = sr.ReadLine()
        strGUIMediumFontName = sr.ReadLine()
        strGUIMediumFontSize = sr.ReadLine()
        strGUIMediumFontBold = sr.ReadLine()
        strGUILargeFontName = sr.ReadLine()
        strGUILargeFontSize = sr.ReadLine()
        strGUILargeFontBold = sr.ReadLine()
        sr.Close()
SkipScreenDefaults:

        'pwLogic.txt
        ConfigFilename = "c:\PlantWatchConfig\pwLogic.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        ' Logic charts are required. Each chart starts with seven header lines: name, description,
        ' station, associated device, control-character enabled flag, prefix and suffix.
        sr = New StreamReader(ConfigFilename)
        intCurrentNumberOfLogics = 0
        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            intCurrentNumberOfLogics = intCurrentNumberOfLogics + 1
            If intCurrentNumberOfLogics = 48 Then
                intCurrentNumberOfLogics = 48
            End If
            ' Chart fields are written into the slot given by the new count straight away. The
            ' duplicate check happens only after all thirty cells have been read.
            strLogicName(intCurrentNumberOfLogics) = strTempString
            strLogicDescription(intCurrentNumberOfLogics) = sr.ReadLine()
            strLogicStation(intCurrentNumberOfLogics) = sr.ReadLine()
            strLogicAssociatedDeviceName(intCurrentNumberOfLogics) = sr.ReadLine()
            strLogicControlCharsEnabled(intCurrentNumberOfLogics) = sr.ReadLine()
            strLogicControlCharsPrefix(intCurrentNumberOfLogics) = sr.ReadLine()
            strLogicControlCharsSuffix(intCurrentNumberOfLogics) = sr.ReadLine()
            'read each logic cell and get the information
            For w = 1 To 30
                ' Every chart holds exactly thirty cells, used or not. Each cell starts with one
                ' line that is read into strTempString and discarded, followed by name,
                ' description and type. strTempString can be reused here because the next chart's
                ' first line is read fresh at the bottom of the chart loop.
                strTempString = sr.ReadLine()
                strLogicCellName(intCurrentNumberOfLogics, w) = sr.ReadLine()
                strLogicCellDescription(intCurrentNumberOfLogics, w) = sr.ReadLine()
                ' The type line decides how many more lines belong to the cell. Each If below
                ' tests a distinct string, so at most one block reads lines for a cell. A type not
                ' listed here reads no extra lines, so if the file has lines for it, every later
                ' field of the chart is shifted.
                strLogicCellType(intCurrentNumberOfLogics, w) = sr.ReadLine()
                'add all of the data and read for each of the different cell types
                If strLogicCellType(intCurrentNumberOfLogics, w) = "ActionBirth" Then
                    ' A birth cell has thirteen more lines. Six type/value pairs cover part
                    ' number, producer, serial number, serial start index, serial length and lot
                    ' quantity, followed by a status variable. Each _Type line is kept beside its
                    ' value as raw text.
                    strLogicCell_Birth_PartNumber_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Birth_PartNumber(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Birth_PartProducer_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Birth_PartProducer(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Birth_PartSerialNumber_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Birth_PartSerialNumber(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Birth_PartSerialNumber_ArrayLength(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Birth_LotQuantity_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Birth_LotQuantity(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Birth_StatusVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If
                If strLogicCellType(intCurrentNumberOfLogics, w) = "ActionLotManagement" Then
                    ' Lot-management cells have twelve more lines: four type/value pairs for part
                    ' number, producer, serial number and lot quantity, then action, auto-birth,
                    ' result variable and status variable.
                    strLogicCell_LotManagement_PartNumber_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_LotManagement_PartNumber(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_LotManagement_PartProducer_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_LotManagement_PartProducer(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_LotManagement_PartSerialNumber_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_LotManagement_PartSerialNumber(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_LotManagement_LotQuantity_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_LotManagement_LotQuantity(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_LotManagement_Action(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_LotManagement_AutoBirth(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_LotManagement_ResultVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_LotManagement_StatusVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If
                If strLogicCellType(intCurrentNumberOfLogics, w) = "ActionConsumeMaterial" Then
                    ' Consume cells have fourteen more lines. Four type/value pairs cover the
                    ' consumed part number, serial number, and serial start and length. Then come
                    ' a BOM check line, type/value pairs for the parent part and serial number,
                    ' and a status variable.
                    strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Consume_ConsumedMaterial_PartNumber(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Consume_BOMCheck(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Consume_Parent_PartNumber_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Consume_Parent_PartNumber(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Consume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Consume_Parent_SerialNumber(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Consume_StatusVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If
                If strLogicCellType(intCurrentNumberOfLogics, w) = "ActionUnconsumeMaterial" Then
                    ' Unconsume cells have ten more lines: a mode line, four type/value pairs for
                    ' the unconsumed and parent part and serial numbers, and a status variable.
                    strLogicCell_Unconsume_Mode(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Unconsume_Parent_PartNumber_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Unconsume_Parent_PartNumber(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Unconsume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Unconsume_Parent_SerialNumber(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Unconsume_StatusVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If
                If strLogicCellType(intCurrentNumberOfLogics, w) = "ActionCollectDataPoint" Then
                    ' Collect-data-point cells are the longest fixed block, seventeen lines. Eight
                    ' type/value pairs cover the value with its start index and length, the name
                    ' with its start index and length, the part number and the serial number,
                    ' followed by a status variable.
                    strLogicCell_CollectDataPoint_Value_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_CollectDataPoint_Value(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_CollectDataPoint_Value_ArrayLength_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_CollectDataPoint_Value_ArrayLength(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_CollectDataPoint_Name_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_CollectDataPoint_Name(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_CollectDataPoint_Name_ArrayLength_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_CollectDataPoint_Name_ArrayLength(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_CollectDataPoint_PartNumber_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_CollectDataPoint_PartNumber(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_CollectDataPoint_PartSerialNumber_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_CollectDataPoint_PartSerialNumber(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_CollectDataPoint_StatusVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If

                If strLogicCellType(intCurrentNumberOfLogics, w) = "ActionPartXfer" Then
                    ' Part-transfer cells have ten more lines: transfer type, two check flags,
                    ' route and route-operation names, type/value pairs for part number and serial
                    ' number, and a status variable.
                    strLogicCell_PartXfer_XferType(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_PartXfer_CheckCurrentLocation(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_PartXfer_CheckPartRouteAccess(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_PartXfer_Route(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_PartXfer_RouteOp(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_PartXfer_PartNumber_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_PartXfer_PartNumber(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_PartXfer_PartSerialNumber_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_PartXfer_PartSerialNumber(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_PartXfer_StatusVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If

                'add all of the data and read for each of the different cell types
                If strLogicCellType(intCurrentNumberOfLogics, w) = "If" Then
                    ' Plain If cells have seven more lines. Instead of a result section like
                    ' IfThen, they carry two variable names for a contains-style comparison, one
                    ' for start position and one for instance count.
                    strLogicCell_If_Source_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_If_Source_(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_If_CompareOperator(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_If_ContainsStartPositionVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_If_ContainsInstanceCountVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_If_ComparedTo_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_If_ComparedTo(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If
                If strLogicCellType(intCurrentNumberOfLogics, w) = "IfThen" Then
                    ' IfThen cells have nine more lines: a source pair, a compare operator, a
                    ' compared-to pair, a result source pair, a result operator and an output
                    ' variable.
                    strLogicCell_IfThen_Source_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_IfThen_Source_(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_IfThen_CompareOperator(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_IfThen_ComparedTo_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_IfThen_ComparedTo(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_IfThen_ResultSource_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_IfThen_ResultSource_(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_IfThen_ResultOperator(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_IfThen_ResultOutputVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If
                '
                If strLogicCellType(intCurrentNumberOfLogics, w) = "Math" Then
                    ' Math cells have twelve more lines. They are the first source pair with its
                    ' array-index pair, the second source pair, the operator, the target variable
                    ' with its array-index pair, and clear start and clear length.
                    strLogicCell_Math_Source_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Math_Source(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Math_Source_ArrayIndex_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Math_Source_ArrayIndex(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Math_Source2_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Math_Source2(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Math_Operator(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Math_Variable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Math_Variable_ArrayIndex_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Math_Variable_ArrayIndex(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Math_ClearStartIndex(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Math_ClearLength(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If
                '
                If strLogicCellType(intCurrentNumberOfLogics, w) = "FileManager" Then
                    ' File-manager cells have twenty-one more lines. Six type/value pairs give the
                    ' prefix, body and suffix of both source and destination. Then come operator,
                    ' search pattern and status variable, and three type/value pairs for the
                    ' result variable and its array start and length.
                    strLogicCell_FileManager_SourcePrefix_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_SourcePrefix(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_Source_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_Source(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_SourceSuffix_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_SourceSuffix(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_DestPrefix_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_DestPrefix(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_Dest_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_Dest(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_DestSuffix_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_DestSuffix(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_Operator(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_DirSearchPattern(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_StatusVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_ResultVariable_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_ResultVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_FileManager_ResultVariable_ArrayLength(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If
                '
                If strLogicCellType(intCurrentNumberOfLogics, w) = "DBBrowser" Then
                    ' DBBrowser cells keep their condition rows in a second table indexed by a
                    ' running DBBrowser number, not by chart and cell. The counter is advanced,
                    ' the cell stores that number as its ChildIndex, and the child slot stores the
                    ' chart and cell. Example: with the counter at 2 on reaching chart 4, cell 7,
                    ' the cell gets ChildIndex 3 and slot 3 points back to chart 4, cell 7.
                    CurrentNumberOfDBBrowsers = CurrentNumberOfDBBrowsers + 1
                    strLogicCell_DBBrowser_ChildIndex(intCurrentNumberOfLogics, w) = CurrentNumberOfDBBrowsers
                    strLogicCell_DBBrowser_AssociatedLogicChart(CurrentNumberOfDBBrowsers) = intCurrentNumberOfLogics
                    strLogicCell_DBBrowser_AssociatedLogicCell(CurrentNumberOfDBBrowsers) = w
                    ' this currentlogicchart and w currentlogiccell stores the information 
                    'for this data browser
                    strLogicCell_DBBrowser_DatabaseConnection(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_DBBrowser_Database(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    'If this is an old database config file version during scanning then the 
                    'first line read will be the ODBC selection (y/n)
                    '^^ THIS IS NOT HANDLED AS IT WAS REPLACED WITH NATIVE SQL IN VERSION 1.0
                    strLogicCell_DBBrowser_Table(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_DBBrowser_Command(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_DBBrowser_ArraysAreUsed(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_DBBrowser_ArrayStart_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_DBBrowser_ArrayStart_Value(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_DBBrowser_ArrayLength_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_DBBrowser_ArrayLength_Value(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_DBBrowser_UseResultVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_DBBrowser_ResultVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    ' The child count is read as a line and converted when it is used as the loop
                    ' limit. Each child row is six lines, so a count of 3 consumes eighteen more
                    ' lines. A non-numeric count raises an error that goes to ErrHandler.
                    strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    For x = 1 To strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, w)
                        ' Child rows are filed under the DBBrowser number rather than the chart
                        ' and cell, so each DBBrowser cell in the load has its own set of rows.
                        strLogicCell_DBBrowserChild_Variable(CurrentNumberOfDBBrowsers, x) = sr.ReadLine
                        strLogicCell_DBBrowserChild_Column(CurrentNumberOfDBBrowsers, x) = sr.ReadLine
                        strLogicCell_DBBrowserChild_ColumnType(CurrentNumberOfDBBrowsers, x) = sr.ReadLine
                        strLogicCell_DBBrowserChild_ColumnLength(CurrentNumberOfDBBrowsers, x) = sr.ReadLine
                        strLogicCell_DBBrowserChild_Operator(CurrentNumberOfDBBrowsers, x) = sr.ReadLine
                        strLogicCell_DBBrowserChild_Condition(CurrentNumberOfDBBrowsers, x) = sr.ReadLine
                    Next
                End If
                '
                If strLogicCellType(intCurrentNumberOfLogics, w) = "StoredProcedure" Then
                    ' Stored-procedure cells use the same running-number scheme as DBBrowser
                    ' cells, with their own counter. Five header lines are read, then all input
                    ' rows, then all result rows.
                    intCurrentNumberOfStoredProcedures = intCurrentNumberOfStoredProcedures + 1
                    strLogicCell_StoredProcedure_ChildIndex(intCurrentNumberOfLogics, w) = intCurrentNumberOfStoredProcedures
                    strLogicCell_StoredProcedure_AssociatedLogicChart(intCurrentNumberOfStoredProcedures) = intCurrentNumberOfLogics
                    strLogicCell_StoredProcedure_AssociatedLogicCell(intCurrentNumberOfStoredProcedures) = w
                    ' this currentlogicchart and w currentlogiccell stores the information 
                    'for this stored procedure
                    strLogicCell_StoredProcedure_DatabaseConnection(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_StoredProcedure_Name(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_StoredProcedure_Status(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    ' Inputs are five lines each and results three lines each, and all inputs come
                    ' before any result. Example: two inputs and one result consume 2×5 + 1×3 = 13
                    ' lines after the header.
                    For x = 1 To strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, w)
                        strLogicCell_StoredProcedureChild_Input_Name(intCurrentNumberOfStoredProcedures, x) = sr.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataSourceType(intCurrentNumberOfStoredProcedures, x) = sr.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataSource(intCurrentNumberOfStoredProcedures, x) = sr.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataType(intCurrentNumberOfStoredProcedures, x) = sr.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataLength(intCurrentNumberOfStoredProcedures, x) = sr.ReadLine
                    Next
                    For x = 1 To strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, w)
                        strLogicCell_StoredProcedureChild_Result_Name(intCurrentNumberOfStoredProcedures, x) = sr.ReadLine
                        strLogicCell_StoredProcedureChild_Result_DataType(intCurrentNumberOfStoredProcedures, x) = sr.ReadLine
                        strLogicCell_StoredProcedureChild_Result_Variable(intCurrentNumberOfStoredProcedures, x) = sr.ReadLine
                    Next
                End If

                If strLogicCellType(intCurrentNumberOfLogics, w) = "PrintBarcode" Then
                    'THIS IS A PRINTING LOGIC CELL FOR PLANTWATCH
                    intCurrentNumberOfPrintBarCodes = intCurrentNumberOfPrintBarCodes + 1
                    ' Print-barcode cells also use the running-number scheme. The printer name and
                    ' field count are stored by chart and cell, while y holds the child number so
                    ' that the field rows below are filed under it.
                    strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, w) = intCurrentNumberOfPrintBarCodes
                    strLogicCell_PrintBarcode_AssociatedLogicChart(intCurrentNumberOfPrintBarCodes) = intCurrentNumberOfLogics
                    strLogicCell_PrintBarcode_AssociatedLogicCell(intCurrentNumberOfPrintBarCodes) = w
                    ' this currentlogicchart and w currentlogiccell stores the information 
                    'for this print barcode
                    strLogicCell_PrintBarcode_PrinterName(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    y = strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, w)
                    'READ IN ALL OF THE FIELDS FOR THIS BARCODE
                    For x = 1 To strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, w)
                        ' Every field starts with six common lines: name, type, X and Y position,
                        ' source type and source. The field type then sets how many extra lines
                        ' follow: Text 4, Data Matrix 8, Code 39 5, Box 5, and any other type
                        ' none. Example: a Text field uses ten lines and a Data Matrix field
                        ' fourteen.
                        strLogicCell_PrintBarcodeChild_FieldName(y, x) = sr.ReadLine()
                        strLogicCell_PrintBarcodeChild_FieldType(y, x) = sr.ReadLine()
                        strLogicCell_PrintBarcodeChild_PositionX(y, x) = sr.ReadLine()
                        strLogicCell_PrintBarcodeChild_PositionY(y, x) = sr.ReadLine()
                        strLogicCell_PrintBarcodeChild_SourceType(y, x) = sr.ReadLine()
                        strLogicCell_PrintBarcodeChild_Source(y, x) = sr.ReadLine()
                        'if this is a text field then me will read the extra information - other wise we won't
                        If strLogicCell_PrintBarcodeChild_FieldType(y, x) = "Text" Then
                            strLogicCell_PrintBarcodeChild_Text_FontName(y, x) = sr.ReadLine()
                            strLogicCell_PrintBarcodeChild_Text_Orientation(y, x) = sr.ReadLine()
                            strLogicCell_PrintBarcodeChild_Text_Height(y, x) = sr.ReadLine()
                            strLogicCell_PrintBarcodeChild_Text_Width(y, x) = sr.ReadLine()
                        End If
                        'if this is a Data Matrix field then me will read the extra information - other wise we won't
                        If strLogicCell_PrintBarcodeChild_FieldType(y, x) = "Data Matrix" Then
                            strLogicCell_PrintBarcodeChild_DMX_Orientation(y, x) = sr.ReadLine()
                            strLogicCell_PrintBarcodeChild_DMX_CellHeight(y, x) = sr.ReadLine()
                            strLogicCell_PrintBarcodeChild_DMX_ECC(y, x) = sr.ReadLine()
                            strLogicCell_PrintBarcodeChild_DMX_Columns(y, x) = sr.ReadLine()
                            strLogicCell_PrintBarcodeChild_DMX_Rows(y, x) = sr.ReadLine()
                            strLogicCell_PrintBarcodeChild_DMX_CharSet(y, x) = sr.ReadLine()
                            strLogicCell_PrintBarcodeChild_DMX_NonPrintableFlag(y, x) = sr.ReadLine()
                            strLogicCell_PrintBarcodeChild_DMX_AspectRatio(y, x) = sr.ReadLine()
                        End If
                        'if this is a Code 39 Bar Code field then me will read the extra information - other wise we won't
                        If strLogicCell_PrintBarcodeChild_FieldType(y, x) = "Code 39" Then
                            strLogicCell_PrintBarcodeChild_C39_Orientation(y, x) = sr.ReadLine()
                            strLogicCell_PrintBarcodeChild_C39_CheckDigit(y, x) = sr.ReadLine()
                            strLogicCell_PrintBarcodeChild_C39_Height(y, x) = sr.ReadLine()
                            strLogicCell_PrintBarcodeChild_C39_PrintText(y, x) = sr.ReadLine()
                            strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(y, x) = sr.ReadLine()
                        End If
                        'if this is a Boxed field then me will read the extra information - other wise we won't
                        If strLogicCell_PrintBarcodeChild_FieldType(y, x) = "Box" Then
                            strLogicCell_PrintBarcodeChild_Box_Width(y, x) = sr.ReadLine()
                            strLogicCell_PrintBarcodeChild_Box_Height(y, x) = sr.ReadLine()
                            strLogicCell_PrintBarcodeChild_Box_LineThickness(y, x) = sr.ReadLine()
                            strLogicCell_PrintBarcodeChild_Box_LineColor(y, x) = sr.ReadLine()
                            strLogicCell_PrintBarcodeChild_Box_CornerRoundness(y, x) = sr.ReadLine()
                        End If
                    Next
                End If
                '
                If strLogicCellType(intCurrentNumberOfLogics, w) = "NetworkPrint" Then
                    'THIS IS A NETWORK PRINTING LOGIC CELL FOR PLANTWATCH
                    intCurrentNumberOfPrintNetwork = intCurrentNumberOfPrintNetwork + 1
                    ' Network-print cells advance their own counter, but their three lines
                    ' (printer name, source type and source data) are stored directly by chart and
                    ' cell, and no child link is set.
                    strLogicCell_Network_PrinterName(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Network_Printer_SourceType(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_Network_Printer_SourceData(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If
                '
                If strLogicCellType(intCurrentNumberOfLogics, w) = "Substring" Then
                    ' A type written as "Substring" is rewritten in the stored cell type to
                    ' "SubString". Both spellings then load with the same seven-line layout, and
                    ' the arrays hold only the "SubString" spelling afterwards.
                    strLogicCellType(intCurrentNumberOfLogics, w) = "SubString"
                End If
                '
                If strLogicCellType(intCurrentNumberOfLogics, w) = "SubString" Or strLogicCellType(intCurrentNumberOfLogics, w) = "SubString" Then
                    ' SubString cells have seven more lines: type/value pairs for source, start
                    ' character and length, then a destination.
                    strLogicCell_SubString_Source_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_SubString_Source(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_SubString_StartChar_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_SubString_StartChar(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_SubString_Length_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_SubString_Length(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_SubString_Dest(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If
                '
                If strLogicCellType(intCurrentNumberOfLogics, w) = "List" Then
                    ' List cells have eight more lines: a source pair, a default-value pair,
                    ' operation, array variable, length and output variable.
                    strLogicCell_List_Source_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_List_Source(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_List_DefaultValue_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_List_DefaultValue(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_List_Operation(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_List_ArrayVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_List_Length(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_List_OutputVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If
                'add all of the data and read for each of the different cell types
                If strLogicCellType(intCurrentNumberOfLogics, w) = "ActionWriteToDevice" Then
                    ' Write-to-device cells have eight more lines: prefix, source and suffix as
                    ' type/value pairs, a CR-LF flag, and the target device name.
                    strLogicCell_WriteToDevice_Prefix_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToDevice_Prefix(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToDevice_Source_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToDevice_Source(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToDevice_Suffix_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToDevice_Suffix(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToDevice_Addcrlf(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToDevice_Device(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If
                '
                If strLogicCellType(intCurrentNumberOfLogics, w) = "ActionWriteToOPC" Then
                    ' Write-to-OPC cells use the same prefix/source/suffix layout, then add server
                    ' name, server description and item address, nine lines in all.
                    strLogicCell_WriteToOPC_Prefix_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToOPC_Prefix(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToOPC_Source_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToOPC_Source(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToOPC_Suffix_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToOPC_Suffix(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToOPC_ServerName(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToOPC_ServerDesc(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToOPC_ItemAddress(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If
                '
                If strLogicCellType(intCurrentNumberOfLogics, w) = "ActionWriteToIO" Then
                    ' Write-to-IO cells have five more lines: a source pair, then the rack, slot
                    ' and output that identify the target.
                    strLogicCell_WriteToIO_Source_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToIO_Source(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToIO_Rack(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToIO_Slot(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToIO_Output(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If
                '

                If strLogicCellType(intCurrentNumberOfLogics, w) = "ActionWriteToFile" Then
                    ' Write-to-file cells have ten more lines: a value pair, an append flag,
                    ' type/value pairs for path, file name and extension, and a CR-LF flag.
                    strLogicCell_WriteToFile_Value_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToFile_Value(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToFile_Append(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToFile_FileSpecPath_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToFile_FileSpecPath(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToFile_FileSpecFilename_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToFile_FileSpecFilename(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToFile_FileSpecFileextension_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToFile_FileSpecFileextension(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_WriteToFile_Addcrlf(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If
                '
                If strLogicCellType(intCurrentNumberOfLogics, w) = "ActionReadFromFile" Then
                    ' Read-from-file cells have twelve more lines: type/value pairs for the result
                    ' variable and its array start and length, then for the path, file name and
                    ' extension.
                    strLogicCell_ReadFromFile_ResultVariable_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_ReadFromFile_ResultVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_ReadFromFile_ResultVariable_ArrayLength(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_ReadFromFile_FileSpecPath_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_ReadFromFile_FileSpecPath(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_ReadFromFile_FileSpecFilename_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_ReadFromFile_FileSpecFilename(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_ReadFromFile_FileSpecFileextension_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_ReadFromFile_FileSpecFileextension(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If
                '
                If strLogicCellType(intCurrentNumberOfLogics, w) = "ActionTriggerExe" Then
                    ' Trigger-exe cells have ten more lines: path and name pairs, an extension, a
                    ' window style, an argument pair, a flag for using a result variable, and that
                    ' variable.
                    strLogicCell_TriggerExe_Path_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_TriggerExe_Path(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_TriggerExe_Name_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_TriggerExe_Name(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_TriggerExe_Extension(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_TriggerExe_WindowStyle(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_TriggerExe_Argument_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_TriggerExe_Argument(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_TriggerExe_UseResultVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_TriggerExe_ResultVariable(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If
                '
                If strLogicCellType(intCurrentNumberOfLogics, w) = "ScreenControl" Then
                    ' Screen-control cells have three more lines: an action and a source pair.
                    strLogicCell_ScreenControl_Action(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_ScreenControl_Source_Type(intCurrentNumberOfLogics, w) = sr.ReadLine()
                    strLogicCell_ScreenControl_Source(intCurrentNumberOfLogics, w) = sr.ReadLine()
                End If
            Next w

            'check for duplicate logic chart and take it off the count of logic charts
            If CheckForDuplicateLogicChartOnLoad(intCurrentNumberOfLogics, strLogicName(intCurrentNumberOfLogics)) Then
                'take this off the count of logic charts
                MsgBox("Duplicate Logic Chart Name: {" & strLogicName(intCurrentNumberOfLogics) & "}")
                ' When the duplicate check returns True, a message is shown and the count is
                ' stepped back, so the next chart read overwrites this slot. Child numbers already
                ' claimed by this chart's DBBrowser, StoredProcedure or PrintBarcode cells are not
                ' stepped back. If the duplicate is the last chart, its data stays in the slot
                ' just above the count.
                intCurrentNumberOfLogics = intCurrentNumberOfLogics - 1
            End If
            ' The next chart name is read only after all thirty cells. If a chart's cells used too
            ' many or too few lines, this read lands on the wrong text and every later chart is
            ' misread.
            strTempString = sr.ReadLine
        Loop
        sr.Close()

        'pwDevice.txt
        ConfigFilename = "c:\PlantWatchConfig\pwDevice.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        ' Devices are required. Each record starts with five common lines: name, description,
        ' type, station and disabled flag. The type then adds Interval 1, Variable 2, Socket 13,
        ' COMPort 8 or ReadFromFile 5 lines, and any other type adds none.
        sr = New StreamReader(ConfigFilename)
        intCurrentNumberOfDevices = 0
        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            intCurrentNumberOfDevices = intCurrentNumberOfDevices + 1
            strDeviceName(intCurrentNumberOfDevices) = strTempString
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
                ' checks to see if the device search method is USED
                strTempString = sr.ReadLine
                ' Only a lowercase "y" turns a search method on; "Y", "yes" or a blank line all
                ' give False.
                If strTempString = "y" Then
                    bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = False
                End If
                ' reads the number of chars for the search method
                strTempString = sr.ReadLine()
                ' A non-numeric character count shows a message and leaves the slot's previous
                ' number in place. Loading continues rather than jumping to ErrHandler, because
                ' the conversion is never attempted.
                If IsNumeric(strTempString) = True Then
                    intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfDevices) = strTempString
                Else
                    MsgBox("error nonumeric searchmethodNumberOFChars count" & strTempString)
                End If

                ' checks to see if the device search method is USED
                strTempString = sr.ReadLine
                If strTempString = "y" Then
                    bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = False
                End If

                ' The prefix and suffix text lines are read even when their flag is off, so the
                ' number of lines per device stays fixed.
                strDevice_Socket_SearchMethodPrefix_Prefix(intCurrentNumberOfDevices) = sr.ReadLine

                ' checks to see if the device search method is USED
                strTempString = sr.ReadLine()
                If strTempString = "y" Then
                    bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = False
                End If
                strDevice_Socket_SearchMethodSuffix_Suffix(intCurrentNumberOfDevices) = sr.ReadLine

                ' These five command and status lines are read only for Socket devices; COMPort
                ' records end after the suffix line.
                strDevice_Socket_UseCommandAndStatusVariables(intCurrentNumberOfDevices) = sr.ReadLine
                strDevice_Socket_StartCommandVariable(intCurrentNumberOfDevices) = sr.ReadLine
                strDevice_Socket_StopCommandVariable(intCurrentNumberOfDevices) = sr.ReadLine
                strDevice_Socket_StatusVariable(intCurrentNumberOfDevices) = sr.ReadLine
                strDevice_Socket_LastErrorMsgVariable(intCurrentNumberOfDevices) = sr.ReadLine
            End If
            If strDeviceType(intCurrentNumberOfDevices) = "COMPort" Then
                ' COMPort records repeat the Socket search-method lines, with a port settings line
                ' in the position of the IP address and without the command and status block.
                strDevice_COMPort_PortID(intCurrentNumberOfDevices) = sr.ReadLine
                strDevice_COMPort_PortSettings(intCurrentNumberOfDevices) = sr.ReadLine

                ' checks to see if the device search method is USED
                strTempString = sr.ReadLine
                If strTempString = "y" Then
                    bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = False
                End If
                ' reads the number of chars for the search method
                strTempString = sr.ReadLine()
                If IsNumeric(strTempString) = True Then
                    intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfDevices) = strTempString
                Else
                    MsgBox("error nonumeric searchmethodNumberOFChars count" & strTempString)
                End If

                ' checks to see if the device search method is USED
                strTempString = sr.ReadLine
                If strTempString = "y" Then
                    bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = False
                End If

                strDevice_COMPort_SearchMethodPrefix_Prefix(intCurrentNumberOfDevices) = sr.ReadLine

                ' checks to see if the device search method is USED
                strTempString = sr.ReadLine()
                If strTempString = "y" Then
                    bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = False
                End If
                strDevice_COMPort_SearchMethodSuffix_Suffix(intCurrentNumberOfDevices) = sr.ReadLine
            End If
            If strDeviceType(intCurrentNumberOfDevices) = "ReadFromFile" Then
                ' Read-from-file devices add five lines: file specification, search method,
                ' compare value, scan rate and delete-after-read flag.
                strDevice_ReadFromFile_FileSpec(intCurrentNumberOfDevices) = sr.ReadLine
                strDevice_ReadFromFile_SearchMethod(intCurrentNumberOfDevices) = sr.ReadLine
                strDevice_ReadFromFile_CompareToValue(intCurrentNumberOfDevices) = sr.ReadLine
                strDevice_ReadFromFile_ScanRate(intCurrentNumberOfDevices) = sr.ReadLine
                strDevice_ReadFromFile_DeleteFileAfterRead(intCurrentNumberOfDevices) = sr.ReadLine
            End If

            strTempString = sr.ReadLine
        Loop
        sr.Close()

        ConfigFilename = "c:\PlantWatchConfig\pwVariable.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        ' Variables are required and take nine lines each: name, description, type, array length,
        ' OPC group and address, and IO rack, slot and input. All nine are read whatever the type,
        ' so every record has nine lines.
        sr = New StreamReader(ConfigFilename)
        intCurrentNumberOfVars = 0
        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            intCurrentNumberOfVars = intCurrentNumberOfVars + 1
            If intCurrentNumberOfVars = 87 Then
                i = i
            End If
            strVarName(intCurrentNumberOfVars) = strTempString
            strVarDescription(intCurrentNumberOfVars) = sr.ReadLine()
            strVarType(intCurrentNumberOfVars) = sr.ReadLine()
            If strVarType(intCurrentNumberOfVars) <> "OPC" And strVarType(intCurrentNumberOfVars) <> "Local" And strVarType(intCurrentNumberOfVars) <> "Array" Then
                i = i
            End If
            strVarArrayLength(intCurrentNumberOfVars) = sr.ReadLine()
            strVarOPCGroupName(intCurrentNumberOfVars) = sr.ReadLine()
            strVarOPCAddress(intCurrentNumberOfVars) = sr.ReadLine()
            strVarIORack(intCurrentNumberOfVars) = sr.ReadLine()
            strVarIOSlot(intCurrentNumberOfVars) = sr.ReadLine()
            strVarIOInput(intCurrentNumberOfVars) = sr.ReadLine()
            strTempString = sr.ReadLine
        Loop
        ' AddSystemVariables is called right after this close, once intCurrentNumberOfVars holds
        ' the count of variables read from the file.
        sr.Close()

        'Add the system variables
        AddSystemVariables()

        'pwIO.txt
        'NOTE: IF FILE IS NOT LOADED. THEN NO VARIABLES GET ASSIGNED AS VALUES BY THIS FILE
        If Dir("c:\PlantWatchConfig\pwIO.txt", FileAttribute.Normal) <> "" Then
            ' This file is optional. The first line is the rack count, converted when assigned.
            ' Each rack is five lines (disabled flag, number, IP, poll rate, timeout) followed by
            ' exactly eight slot-type lines, thirteen lines per rack. Example: two racks need 1 +
            ' 2×13 = 27 lines.
            ConfigFilename = "c:\PlantWatchConfig\pwIO.txt"
            ReadInConfig_DebugData = "Opening " & ConfigFilename
            sr = New StreamReader(ConfigFilename)
            'read in how many racks are used
            strTempString = sr.ReadLine
            intCurrentNumberOfRacks = strTempString
            For i = 1 To intCurrentNumberOfRacks
                strTempString = sr.ReadLine
                ' Only this file trims its values, so spaces around a rack or slot setting are
                ' dropped here, while the other files keep their lines exactly as read.
                strIORackDisabled(i) = Trim(strTempString)
                strTempString = sr.ReadLine
                strIORackNumber(i) = Trim(strTempString)
                strTempString = sr.ReadLine
                strIORackIP(i) = Trim(strTempString)
                strTempString = sr.ReadLine
                strIORackReadInputsPollRate(i) = Trim(strTempString)
                strTempString = sr.ReadLine
                strIORackCommunicationTimeout(i) = Trim(strTempString)
                For x = 1 To 8
                    ' these are the slots for each rack
                    strTempString = sr.ReadLine
                    strIOSlotType(i, x) = Trim(strTempString)
                Next x
            Next i
            sr.Close()
            'ELSE USE THE ELSE COMMAND TO SHOW NO IO LOADED BY VARIABLES
        Else
            ' A missing IO file only shows this notice. The rack arrays and count keep their
            ' previous values, and loading carries on.
            MsgBox("Not an error, but no pwIo.txt file")
        End If

        'pwOPCGroups.txt
        ConfigFilename = "c:\PlantWatchConfig\pwOPCGroups.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        ' OPC groups are required. The first line is the enabled flag and the second is read and
        ' discarded. Each group after that is five lines: name, description, server, server
        ' description and refresh rate.
        sr = New StreamReader(ConfigFilename)
        intCurrentNumberOf_OPC_Groups = 0
        strOPCEnabled = sr.ReadLine()
        strTempString = sr.ReadLine
        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            intCurrentNumberOf_OPC_Groups = intCurrentNumberOf_OPC_Groups + 1
            '
            strOPC_Group_Name(intCurrentNumberOf_OPC_Groups) = strTempString
            strOPC_Group_Description(intCurrentNumberOf_OPC_Groups) = sr.ReadLine
            strOPC_Group_Server(intCurrentNumberOf_OPC_Groups) = sr.ReadLine
            strOPC_Group_Server_Description(intCurrentNumberOf_OPC_Groups) = sr.ReadLine
            strOPC_Group_RefreshRate(intCurrentNumberOf_OPC_Groups) = sr.ReadLine
            strTempString = sr.ReadLine
        Loop
        sr.Close()

        'pwDBBDatabase.txt
        ConfigFilename = "c:\PlantWatchConfig\pwDBBDatabase.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        ' One line is skipped, then each database record is thirteen lines, running from name and
        ' connection string through to the command and status variable names.
        sr = New StreamReader(ConfigFilename)
        intCurrentNumberOfDBBDatabases = 0
        strTempString = sr.ReadLine
        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            intCurrentNumberOfDBBDatabases = intCurrentNumberOfDBBDatabases + 1
            strDBB_Database_Name(intCurrentNumberOfDBBDatabases) = strTempString
            strDBB_Database_Description(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_ConnectionString(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_Timeout(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            ' The type line is still read so that the remaining fields stay aligned, even though
            ' its value is replaced after the record is read.
            strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_ConnectionTestQuery(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_ConnectionTestQuery_Period(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_Disabled(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_UseCommandAndStatusVariables(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_StartCommandVariable(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_StopCommandVariable(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_StatusVariable(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            strDBB_Database_LastErrorMsgVariable(intCurrentNumberOfDBBDatabases) = sr.ReadLine
            'odbc drivers are not used so every database is set to NativeSQL
            strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = "NativeSQL"
            strTempString = sr.ReadLine
        Loop
        sr.Close()

        'pwTraceDatabase.txt
        If Dir("c:\PlantWatchConfig\pwTraceDatabase.txt", FileAttribute.Normal) <> "" Then
            'use this file 
        Else
            'skip this file
            GoTo SkipTraceDB
        End If
        ' Optional, seven lines. When the file is skipped, the traceability flag and connection
        ' string keep whatever they held before, and the checks below still run on those values.
        ConfigFilename = "c:\PlantWatchConfig\pwTraceDatabase.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        sr = New StreamReader(ConfigFilename)
        strTraceabilityEnabled = sr.ReadLine
        strTraceDB_ConnectionString = sr.ReadLine
        strTraceDB_UseCommandAndStatusVariables = sr.ReadLine
        strTraceDB_StartCommandVariable = sr.ReadLine
        strTraceDB_StopCommandVariable = sr.ReadLine
        strTraceDB_StatusVariable = sr.ReadLine
        strTraceDB_LastErrorMsgVariable = sr.ReadLine
SkipTraceDB:
        'THIS IS A FIX TO CORRECT SOME CONSIDENT FILE ERRORS
        If LCase(strTraceabilityEnabled) <> "yes" And LCase(strTraceabilityEnabled) <> "yes" Then
            ' Any value whose lowercase form is not "yes" becomes "No", while a matching value
            ' keeps its own spelling. Example: "YES" stays "YES", while "true" or a blank line
            ' becomes "No".
            strTraceabilityEnabled = "No"
        End If
        'Correct the connection string to starup to the correct.
        If strTraceDB_ConnectionString = "" Then
            ' An empty connection string is replaced by a built-in default that points at a local
            ' database server with integrated security. This includes one left empty by a missing
            ' value or by a file that ends early.
            strTraceDB_ConnectionString = "Data Source=localhost\SQLEXPRESS;initial Catalog=PW;Integrated Security=SSPI"
        End If
        ' This close sits after the label, so it runs on both paths. When the trace file was
        ' skipped, sr is still the database-file reader, which is already closed, and closing it
        ' again has no effect.
        sr.Close()

        'pwBCPrinter.txt
        ConfigFilename = "c:\PlantWatchConfig\pwBCPrinter.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        ' Barcode printers follow one discarded line and take eleven lines each: name,
        ' description, type, serial-port settings (port, baud rate, data bits, parity, stop bits),
        ' socket IP address and port, and disabled flag. Every record carries both serial and
        ' socket settings whatever its type.
        sr = New StreamReader(ConfigFilename)
        intCurrentNumberOfBCPrinters = 0
        strTempString = sr.ReadLine
        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            intCurrentNumberOfBCPrinters = intCurrentNumberOfBCPrinters + 1
            '
            strBCPrinter_Name(intCurrentNumberOfBCPrinters) = strTempString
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
            strTempString = sr.ReadLine
        Loop
        sr.Close()

        'pwNetworkPrinter.txt
        ConfigFilename = "c:\PlantWatchConfig\pwNetworkPrinter.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        ' Network printers follow one discarded line and take four lines each: name, description,
        ' address and disabled flag.
        sr = New StreamReader(ConfigFilename)
        intCurrentNumberOfNetworkPrinters = 0
        strTempString = sr.ReadLine
        strTempString = sr.ReadLine
        Do While Not strTempString Is Nothing
            intCurrentNumberOfNetworkPrinters = intCurrentNumberOfNetworkPrinters + 1
            '
            strNetworkPrinter_Name(intCurrentNumberOfNetworkPrinters) = strTempString
            strNetworkPrinter_Description(intCurrentNumberOfNetworkPrinters) = sr.ReadLine
            strNetworkPrinter_Address(intCurrentNumberOfNetworkPrinters) = sr.ReadLine
            strNetworkPrinter_Disabled(intCurrentNumberOfNetworkPrinters) = sr.ReadLine
            strTempString = sr.ReadLine
        Loop
        sr.Close()

        'pwGUI.txt
        ConfigFilename = "c:\PlantWatchConfig\pwGUI.txt"
        ReadInConfig_DebugData = "Opening " & ConfigFilename
        ' The GUI file is required. Line one is the startup screen name, line two is discarded,
        ' and line three is the screen count, which is converted when assigned.
        sr = New StreamReader(ConfigFilename)
        strGUIStartupScreen = sr.ReadLine
        strTempString = sr.ReadLine
        strTempString = sr.ReadLine
        intCurrentNumberOfGUIs = strTempString
        ' Each screen has three header lines, then six sections in fixed order: buttons, labels,
        ' inputs, images, listboxes and dropdowns. Each section starts with a discarded marker
        ' line and a count line, followed by that many records.
        For i = 1 To intCurrentNumberOfGUIs
            'read all of the objects and the sub data associated with the object
            strGUI_Name(i) = sr.ReadLine()
            strGUI_Description(i) = sr.ReadLine()
            strGUI_BackGroundColor(i) = sr.ReadLine()
            'below is entry=buttons, and below that is howmany buttons to read
            strTempString = sr.ReadLine()
            strTempString = sr.ReadLine()
            ' Buttons take eighteen lines each. They cover layout, colours, font and type, the
            ' screen-change, execute-logic and set-to-value settings whatever the type, then
            ' security level and hide variable. Example: three buttons use 2 + 3×18 = 56 lines for
            ' the section.
            intGUI_NumberOf_Used_Buttons(i) = strTempString
            For x = 1 To intGUI_NumberOf_Used_Buttons(i)
                strGUI_Button_Name(i, x) = sr.ReadLine()
                strGUI_Button_Description(i, x) = sr.ReadLine()
                strGUI_Button_Xposition(i, x) = sr.ReadLine()
                strGUI_Button_Yposition(i, x) = sr.ReadLine()
                strGUI_Button_Width(i, x) = sr.ReadLine()
                strGUI_Button_FGColor(i, x) = sr.ReadLine()
                strGUI_Button_BGColor(i, x) = sr.ReadLine()
                strGUI_Button_Font(i, x) = sr.ReadLine()
                strGUI_Button_Type(i, x) = sr.ReadLine()
                strGUI_Button_ScreenChange_ScreenName(i, x) = sr.ReadLine()
                strGUI_Button_ExecuteLogic_LogicName(i, x) = sr.ReadLine()
                strGUI_Button_ExecuteLogic_DeviceValue_SourceType(i, x) = sr.ReadLine()
                strGUI_Button_ExecuteLogic_DeviceValue_DataType(i, x) = sr.ReadLine()
                strGUI_Button_ExecuteLogic_DeviceValue(i, x) = sr.ReadLine()
                strGUI_Button_SetToValue_Variable(i, x) = sr.ReadLine()
                strGUI_Button_SetToValue_Value(i, x) = sr.ReadLine()
                strGUI_Button_SecurityLevel(i, x) = sr.ReadLine()
                strGUI_Button_HideVariable(i, x) = sr.ReadLine()
            Next
            'below is entry=labels, and below that is how many labels to read
            strTempString = sr.ReadLine()
            strTempString = sr.ReadLine()
            ' Labels take thirteen lines each. A screen with zero labels still needs its marker
            ' and count lines, since both are read unconditionally.
            intGUI_NumberOf_Used_Labels(i) = strTempString
            For x = 1 To intGUI_NumberOf_Used_Labels(i)
                strGUI_Label_Name(i, x) = sr.ReadLine()
                strGUI_Label_Description(i, x) = sr.ReadLine()
                strGUI_Label_Xposition(i, x) = sr.ReadLine()
                strGUI_Label_Yposition(i, x) = sr.ReadLine()
                strGUI_Label_Width(i, x) = sr.ReadLine()
                strGUI_Label_FGColor(i, x) = sr.ReadLine()
                strGUI_Label_BGColor(i, x) = sr.ReadLine()
                strGUI_Label_Font(i, x) = sr.ReadLine()
                strGUI_Label_Source(i, x) = sr.ReadLine()
                strGUI_Label_Source_SourceType(i, x) = sr.ReadLine()
                strGUI_Label_FGColorVariable(i, x) = sr.ReadLine()
                strGUI_Label_BGColorVariable(i, x) = sr.ReadLine()
                strGUI_Label_HideVariable(i, x) = sr.ReadLine()
            Next
            'below is entry=inputs, and below that is how many inputs to read
            strTempString = sr.ReadLine()
            strTempString = sr.ReadLine()
            ' Inputs take twelve lines each, ending with the keypad-variable line.
            intGUI_NumberOf_Used_Inputs(i) = strTempString
            For x = 1 To intGUI_NumberOf_Used_Inputs(i)
                strGUI_Input_Name(i, x) = sr.ReadLine()
                strGUI_Input_Description(i, x) = sr.ReadLine()
                strGUI_Input_Xposition(i, x) = sr.ReadLine()
                strGUI_Input_Yposition(i, x) = sr.ReadLine()
                strGUI_Input_Width(i, x) = sr.ReadLine()
                strGUI_Input_FGColor(i, x) = sr.ReadLine()
                strGUI_Input_BGColor(i, x) = sr.ReadLine()
                strGUI_Input_Font(i, x) = sr.ReadLine()
                strGUI_Input_Variable(i, x) = sr.ReadLine()
                strGUI_Input_SecurityLevel(i, x) = sr.ReadLine()
                strGUI_Input_HideVariable(i, x) = sr.ReadLine()
                strGUI_Input_UseKeypadVariable(i, x) = sr.ReadLine()
            Next
            'below is entry=images, and below that is how many images to read
            strTempString = sr.ReadLine()
            strTempString = sr.ReadLine()
            ' Images take twenty-five lines each: six for layout, four for the source, source type
            ' and first value/file pair, fourteen for value/file pairs 2 to 8, and a refresh flag.
            ' All eight pairs are read even when unused.
            intGUI_NumberOf_Used_Images(i) = strTempString
            For x = 1 To intGUI_NumberOf_Used_Images(i)

                '
                strGUI_Image_Name(i, x) = sr.ReadLine()
                strGUI_Image_Description(i, x) = sr.ReadLine()
                strGUI_Image_Xposition(i, x) = sr.ReadLine()
                strGUI_Image_Yposition(i, x) = sr.ReadLine()
                strGUI_Image_Width(i, x) = sr.ReadLine()
                strGUI_Image_Height(i, x) = sr.ReadLine()
                '
                strGUI_Image_Source(i, x) = sr.ReadLine()
                strGUI_Image_Source_SourceType(i, x) = sr.ReadLine()
                strGUI_Image_Source_Value1(i, x) = sr.ReadLine()
                strGUI_Image_Source_Filepath1(i, x) = sr.ReadLine()
                '
                strGUI_Image_Source_Value2(i, x) = sr.ReadLine()
                strGUI_Image_Source_Filepath2(i, x) = sr.ReadLine()
                strGUI_Image_Source_Value3(i, x) = sr.ReadLine()
                strGUI_Image_Source_Filepath3(i, x) = sr.ReadLine()
                strGUI_Image_Source_Value4(i, x) = sr.ReadLine()
                strGUI_Image_Source_Filepath4(i, x) = sr.ReadLine()
                strGUI_Image_Source_Value5(i, x) = sr.ReadLine()
                strGUI_Image_Source_Filepath5(i, x) = sr.ReadLine()
                strGUI_Image_Source_Value6(i, x) = sr.ReadLine()
                strGUI_Image_Source_Filepath6(i, x) = sr.ReadLine()
                strGUI_Image_Source_Value7(i, x) = sr.ReadLine()
                strGUI_Image_Source_Filepath7(i, x) = sr.ReadLine()
                strGUI_Image_Source_Value8(i, x) = sr.ReadLine()
                strGUI_Image_Source_Filepath8(i, x) = sr.ReadLine()
                strGUI_Image_Refresh_OnlyOnNameChange(i, x) = sr.ReadLine()
            Next
            'below is entry=listbox, and below that is how many listboxes to read
            strTempString = sr.ReadLine()
            strTempString = sr.ReadLine()
            ' Listboxes and dropdowns both take fourteen lines. Dropdowns have no height line and
            ' instead end with a reset variable.
            intGUI_NumberOf_Used_Listboxes(i) = strTempString
            For x = 1 To intGUI_NumberOf_Used_Listboxes(i)
                strGUI_Listbox_Name(i, x) = sr.ReadLine()
                strGUI_Listbox_Description(i, x) = sr.ReadLine()
                strGUI_Listbox_Xposition(i, x) = sr.ReadLine()
                strGUI_Listbox_Yposition(i, x) = sr.ReadLine()
                strGUI_Listbox_Width(i, x) = sr.ReadLine()
                strGUI_Listbox_Height(i, x) = sr.ReadLine()
                strGUI_Listbox_FGColor(i, x) = sr.ReadLine()
                strGUI_Listbox_BGColor(i, x) = sr.ReadLine()
                strGUI_Listbox_Font(i, x) = sr.ReadLine()
                strGUI_Listbox_Variable(i, x) = sr.ReadLine()
                strGUI_Listbox_Arraylength(i, x) = sr.ReadLine()
                strGUI_Listbox_OutputVariable(i, x) = sr.ReadLine()
                strGUI_Listbox_SecurityLevel(i, x) = sr.ReadLine()
                strGUI_Listbox_HideVariable(i, x) = sr.ReadLine()
            Next
            'below is entry=dropdown, and below that is how many dropdowns to read
            strTempString = sr.ReadLine()
            strTempString = sr.ReadLine()
            intGUI_NumberOf_Used_Dropdowns(i) = strTempString
            For x = 1 To intGUI_NumberOf_Used_Dropdowns(i)
                strGUI_Dropdown_Name(i, x) = sr.ReadLine()
                strGUI_Dropdown_Description(i, x) = sr.ReadLine()
                strGUI_Dropdown_Xposition(i, x) = sr.ReadLine()
                strGUI_Dropdown_Yposition(i, x) = sr.ReadLine()
                strGUI_Dropdown_Width(i, x) = sr.ReadLine()
                strGUI_Dropdown_FGColor(i, x) = sr.ReadLine()
                strGUI_Dropdown_BGColor(i, x) = sr.ReadLine()
                strGUI_Dropdown_Font(i, x) = sr.ReadLine()
                strGUI_Dropdown_Variable(i, x) = sr.ReadLine()
                strGUI_Dropdown_Arraylength(i, x) = sr.ReadLine()
                strGUI_Dropdown_OutputVariable(i, x) = sr.ReadLine()
                strGUI_Dropdown_SecurityLevel(i, x) = sr.ReadLine()
                strGUI_Dropdown_HideVariable(i, x) = sr.ReadLine()
                strGUI_Dropdown_ResetVariable(i, x) = sr.ReadLine()
            Next
        Next i
        sr.Close()

        'need to update the opc server list for OPC_SERVERS 
        intCurrentNumberOf_OPC_Servers = 0
        ' The server list is rebuilt from the groups just loaded. A group's server is added only
        ' if no earlier entry has the same name, which keeps first-seen order and the description
        ' from the first group that named it. Example: groups on servers A, B, A give two servers,
        ' A then B.
        If intCurrentNumberOf_OPC_Groups > 0 Then
            For i = 1 To intCurrentNumberOf_OPC_Groups
                y = 0
                For x = 1 To intCurrentNumberOf_OPC_Servers
                    ' The inner scan does not stop at a match; y only records that one was found.
                    If strOPC_Server(x) = strOPC_Group_Server(i) Then
                        y = 1
                    End If
                Next x
                If y = 0 Then
                    intCurrentNumberOf_OPC_Servers = intCurrentNumberOf_OPC_Servers + 1
                    strOPC_Server(intCurrentNumberOf_OPC_Servers) = strOPC_Group_Server(i)
                    strOPC_Server_Description(intCurrentNumberOf_OPC_Servers) = strOPC_Group_Server_Description(i)
                End If
            Next i
        End If

        ' Normal exit. Without it, execution would fall into ErrHandler and show an error message
        ' after a successful load.
        Exit Sub

ErrHandler:
        Dim f As Boolean = True
        ' The message names the last file opened, not the failing line. The handler does not
        ' resume, so files after the failing one are not loaded and their counts keep earlier
        ' values. The failing file's own count reflects the records read before the failure.
        MsgBox("Error on load of configuration = " & ReadInConfig_DebugData)
        ' sr may already be closed here, for example when the failure came from opening the next
        ' file; closing it again has no effect.
        If sr IsNot Nothing Then
            sr.Close()
        End If
    End Sub
End Module
