' Reloads the whole configuration from line-oriented text files in a fixed folder into the
' module's shared global arrays and counters. Each section opens one file, resets its count, and
' reads each record as a fixed run of lines until the read for a record's first line hits end of
' file. Counted files instead read a count line and loop that many times. The hierarchy files are
' read first so the selected entity, location, plant, line and station can be found again by name.
' The OPC server and PLC device lists are derived last from the groups just loaded, and any
' runtime error jumps to one handler.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.IO

Partial Module modFunctions
    ''' <summary>
    ''' Fills globals only and returns nothing. Every field is stored as the raw string read, except
    ''' a few counts, flags and trimmed rack values. Each record's field order here must match the
    ''' order the files were written in. One missing or extra line shifts every later field of that
    ''' file into the wrong array.
    ''' </summary>
    Sub LoadAllConfig_ForVersion361ofConfiguration()
        ' A required file that is absent, a failed CInt on a count line, or an index past an array
        ' bound stops the load and jumps to ErrorHandler. Sections read before the error keep
        ' their new values. Sections after it keep whatever they held before the call.
        On Error GoTo ErrorHandler


        Dim TmpStr As String
        Dim strFileName As String
        ' The selected names are captured before the hierarchy files overwrite the name arrays.
        ' After the reload they are used to find each selection's new index, so the selection
        ' follows the name even if records were reordered.
        Dim strCurrentEntityName As String = strEntityName(intCurrentEntityIndex)
        Dim strCurrentLocationName As String = strLocationName(intCurrentLocationIndex)
        Dim strCurrentPlantName As String = strPlantName(intCurrentPlantIndex)
        Dim strCurrentLineName As String = strLineName(intCurrentLineIndex)
        Dim strCurrentStationName As String = strStationName(intCurrentStationIndex)
        ' c, d, e and f are reused as loop counters and scratch values in many sections. Each use
        ' sets its own starting value, so nothing carries over from one section to the next.
        Dim c As Integer
        Dim d As Integer
        Dim e As Integer
        Dim f As Integer
        ' One reader variable is reused for every file. Each section closes it before the next
        ' New, and the error handler closes whichever reader is current.
        Dim StreamReader As System.IO.StreamReader

        'ENTITY ----------------------------------------------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwEntity.txt"
        ' Records the file being opened so the error handler can name it. Errors raised after the
        ' last open, during the derivation at the end, still report the last file name set here.
        ReadInConfig_DebugData = "Opening " & strFileName
        ' Opening a missing file throws, which jumps to ErrorHandler. Files the routine treats as
        ' optional are guarded with Dir first.
        StreamReader = New System.IO.StreamReader(strFileName)
        ' Counts are 1-based: the first record goes in slot 1 and slot 0 is never written by these
        ' loaders.
        intCurrentNumberOfEntitys = 0
        TmpStr = StreamReader.ReadLine
        ' Only end of file stops the loop. An empty line read where a name is expected still
        ' starts a new record. If the file ends part way through a record, the remaining fields
        ' get Nothing and the next read ends the loop.
        Do Until TmpStr Is Nothing
            intCurrentNumberOfEntitys = intCurrentNumberOfEntitys + 1
            strEntityName(intCurrentNumberOfEntitys) = TmpStr
            ' An entity record is exactly eight lines: name, description, two address lines, city,
            ' state, zip and country.
            strEntityDescription(intCurrentNumberOfEntitys) = StreamReader.ReadLine
            strEntityAddress1(intCurrentNumberOfEntitys) = StreamReader.ReadLine
            strEntityAddress2(intCurrentNumberOfEntitys) = StreamReader.ReadLine
            strEntityCity(intCurrentNumberOfEntitys) = StreamReader.ReadLine
            strEntityState(intCurrentNumberOfEntitys) = StreamReader.ReadLine
            strEntityZip(intCurrentNumberOfEntitys) = StreamReader.ReadLine
            strEntityCountry(intCurrentNumberOfEntitys) = StreamReader.ReadLine
            ' Reading the next record's first line here is what drives the loop test. It must stay
            ' the last read in each pass.
            TmpStr = StreamReader.ReadLine
        Loop
        ' Closed before the variable is pointed at the next file, so only one file is held open at
        ' a time.
        StreamReader.Close()

        'LOCATION ----------------------------------------------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwLocation.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        intCurrentNumberOfLocations = 0
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOfLocations = intCurrentNumberOfLocations + 1
            ' A location record is three lines: name, description and the associated company.
            strLocationName(intCurrentNumberOfLocations) = TmpStr
            strLocationDescription(intCurrentNumberOfLocations) = StreamReader.ReadLine
            ' The parent link is kept as a name string, not as an index. It stays valid however
            ' the entity file is ordered.
            strLocationsAssociatedCompany(intCurrentNumberOfLocations) = StreamReader.ReadLine
            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close()

        'PLANT ----------------------------------------------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwPlant.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        intCurrentNumberOfPlants = 0
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOfPlants = intCurrentNumberOfPlants + 1
            ' A plant record is three lines: name, description and the name of its location.
            strPlantName(intCurrentNumberOfPlants) = TmpStr
            strPlantDescription(intCurrentNumberOfPlants) = StreamReader.ReadLine
            strPlantsAssociatedLocation(intCurrentNumberOfPlants) = StreamReader.ReadLine
            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close()

        'LINE ----------------------------------------------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwLine.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        intCurrentNumberOfLines = 0
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOfLines = intCurrentNumberOfLines + 1
            ' A line record is three lines: name, description and the name of its plant.
            strLineName(intCurrentNumberOfLines) = TmpStr
            strLineDescription(intCurrentNumberOfLines) = StreamReader.ReadLine
            strLinesAssociatedPlant(intCurrentNumberOfLines) = StreamReader.ReadLine
            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close()

        'STATION ----------------------------------------------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwStation.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        intCurrentNumberOfStations = 0
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOfStations = intCurrentNumberOfStations + 1
            ' A station record is three lines: name, description and the name of its line.
            strStationName(intCurrentNumberOfStations) = TmpStr
            strStationDescription(intCurrentNumberOfStations) = StreamReader.ReadLine
            strStationsAssociatedLine(intCurrentNumberOfStations) = StreamReader.ReadLine
            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close()

        ' The search starts at 0 and runs through the new count, stopping at the first match. If
        ' no name matches, the index keeps its value from before the reload. For example, an
        ' entity captured as "East" that is now the second record makes the index 2.
        For c = 0 To intCurrentNumberOfEntitys
            If strEntityName(c) = strCurrentEntityName Then
                intCurrentEntityIndex = c
                Exit For
            End If
        Next

        ' Same search for the location selection, with a first-match stop and the old index kept
        ' when there is no match.
        For c = 0 To intCurrentNumberOfLocations
            If strLocationName(c) = strCurrentLocationName Then
                intCurrentLocationIndex = c
                Exit For
            End If
        Next

        ' Same search for the plant selection.
        For c = 0 To intCurrentNumberOfPlants
            If strPlantName(c) = strCurrentPlantName Then
                intCurrentPlantIndex = c
                Exit For
            End If
        Next

        ' Same search for the line selection.
        For c = 0 To intCurrentNumberOfLines
            If strLineName(c) = strCurrentLineName Then
                intCurrentLineIndex = c
                Exit For
            End If
        Next

        ' Same search for the station selection. It is the last of the five index recoveries, all
        ' of which need the hierarchy files read above.
        For c = 0 To intCurrentNumberOfStations
            If strStationName(c) = strCurrentStationName Then
                intCurrentStationIndex = c
                Exit For
            End If
        Next

        'BOM Part --------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwBOMPart.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        ' A bill-of-materials part record is seven lines: name, description, company and four flag
        ' lines.
        intCurrentNumberOfPartnumbers = 0
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOfPartnumbers = intCurrentNumberOfPartnumbers + 1
            strPartnumberName(intCurrentNumberOfPartnumbers) = TmpStr
            strPartnumberDescription(intCurrentNumberOfPartnumbers) = StreamReader.ReadLine
            strPartnumberCompany(intCurrentNumberOfPartnumbers) = StreamReader.ReadLine
            ' The active, production, prototype and serialized flags are kept as the text read.
            ' They are not converted to Boolean.
            strPartnumberIsActive(intCurrentNumberOfPartnumbers) = StreamReader.ReadLine
            strPartnumberIsProduction(intCurrentNumberOfPartnumbers) = StreamReader.ReadLine
            strPartnumberIsPrototype(intCurrentNumberOfPartnumbers) = StreamReader.ReadLine
            strPartnumberIsSerialized(intCurrentNumberOfPartnumbers) = StreamReader.ReadLine
            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close()

        '------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwBOMsubpart.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        intCurrentNumberOfPartnumberSubparts = 0
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOfPartnumberSubparts = intCurrentNumberOfPartnumberSubparts + 1
            ' A subpart record starts with the owning part's name, then the subpart name and
            ' quantity. Each subpart link is one record, so a part with three subparts appears
            ' three times.
            strPartnumberSubpartPartAssociation(intCurrentNumberOfPartnumberSubparts) = TmpStr
            strPartnumberSubpart(intCurrentNumberOfPartnumberSubparts) = StreamReader.ReadLine
            strPartnumberSubpartQuantity(intCurrentNumberOfPartnumberSubparts) = StreamReader.ReadLine
            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close()

        '------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwBOMAttribute.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        intCurrentNumberOfPartnumberAttributes = 0
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOfPartnumberAttributes = intCurrentNumberOfPartnumberAttributes + 1
            ' An attribute record is the owning part's name followed by the attribute name and
            ' description.
            strPartnumberAttributePartAssociation(intCurrentNumberOfPartnumberAttributes) = TmpStr
            strPartnumberAttributeName(intCurrentNumberOfPartnumberAttributes) = StreamReader.ReadLine
            strPartnumberAttributeDescription(intCurrentNumberOfPartnumberAttributes) = StreamReader.ReadLine
            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close() 'ROUTING

        '----------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwRtEf_Routes.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        intCurrentNumberOfRtEf_Routes = 0
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOfRtEf_Routes = intCurrentNumberOfRtEf_Routes + 1
            ' A route record is three lines: name, description and version, with the version kept
            ' as text.
            strRtEf_Route_Name(intCurrentNumberOfRtEf_Routes) = TmpStr
            strRtEf_Route_Desc(intCurrentNumberOfRtEf_Routes) = StreamReader.ReadLine
            strRtEf_Route_Version(intCurrentNumberOfRtEf_Routes) = StreamReader.ReadLine
            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close()

        '----------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwRtEf_Operations.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        intCurrentNumberOfRtEf_Operations = 0
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOfRtEf_Operations = intCurrentNumberOfRtEf_Operations + 1
            ' An operation record is only two lines: name and description.
            strRtEf_Operation_Name(intCurrentNumberOfRtEf_Operations) = TmpStr
            strRtEf_Operation_Desc(intCurrentNumberOfRtEf_Operations) = StreamReader.ReadLine
            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close()

        '----------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwRtEf_RouteOps.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        intCurrentNumberOfRtEf_RouteOps = 0
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOfRtEf_RouteOps = intCurrentNumberOfRtEf_RouteOps + 1
            ' A route-operation record is eleven lines. It ties a route name, an operation name
            ' and a station name together and adds a cycle time and five transfer settings, all
            ' kept as text.
            strRtEf_RouteOp_Name(intCurrentNumberOfRtEf_RouteOps) = TmpStr
            strRtEf_RouteOp_Desc(intCurrentNumberOfRtEf_RouteOps) = StreamReader.ReadLine
            strRtEf_RouteOp_RouteName(intCurrentNumberOfRtEf_RouteOps) = StreamReader.ReadLine
            strRtEf_RouteOp_OperationName(intCurrentNumberOfRtEf_RouteOps) = StreamReader.ReadLine
            strRtEf_RouteOp_StationName(intCurrentNumberOfRtEf_RouteOps) = StreamReader.ReadLine
            strRtEf_RouteOp_CycleTime(intCurrentNumberOfRtEf_RouteOps) = StreamReader.ReadLine
            strRtEf_RouteOp_XToScrap(intCurrentNumberOfRtEf_RouteOps) = StreamReader.ReadLine
            strRtEf_RouteOp_XToNewRoute(intCurrentNumberOfRtEf_RouteOps) = StreamReader.ReadLine
            strRtEf_RouteOp_XFromOtherRoute(intCurrentNumberOfRtEf_RouteOps) = StreamReader.ReadLine
            strRtEf_RouteOp_XFromOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = StreamReader.ReadLine
            strRtEf_RouteOp_XOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = StreamReader.ReadLine
            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close()

        '----------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwRtEf_SourceOps.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        intCurrentNumberOfRtEf_SourceOps = 0
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOfRtEf_SourceOps = intCurrentNumberOfRtEf_SourceOps + 1
            ' A source-operation record is two lines: the route operation it belongs to, followed
            ' by the source operation.
            strRtEf_SourceOp_AssociatedRouteOp(intCurrentNumberOfRtEf_SourceOps) = TmpStr
            strRtEf_SourceOp(intCurrentNumberOfRtEf_SourceOps) = StreamReader.ReadLine
            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close()

        '----------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwServerConnections.txt"
        ' Dir returns an empty string when the file does not exist. In that case the four network
        ' client values keep whatever they held before this call.
        If Dir(strFileName) <> "" Then
            ReadInConfig_DebugData = "Opening " & strFileName
            StreamReader = New System.IO.StreamReader(strFileName)
            ' The file holds exactly four lines with no loop: the enabled flag, server address,
            ' transmit port and receive port.
            strNetworkClient_Enabled = StreamReader.ReadLine
            strNetworkClient_Server_IPAddress = StreamReader.ReadLine
            strNetworkClient_Server_TransmitPort = StreamReader.ReadLine
            strNetworkClient_Server_ReceivePort = StreamReader.ReadLine
            StreamReader.Close()
        End If


        '----------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwDebugLoggingSetup.txt"
        ' An optional file; when it is absent every logging switch keeps its previous value. When
        ' present, exactly eight switch lines are read in this order.
        If Dir(strFileName) <> "" Then
            ReadInConfig_DebugData = "Opening " & strFileName
            StreamReader = New System.IO.StreamReader(strFileName)
            strLogging_Enabled = StreamReader.ReadLine
            strLogging_KeepLogFileOpen = StreamReader.ReadLine
            strLogging_LogicChart_Enabled = StreamReader.ReadLine
            strLogging_DetailedLogicChart_Enabled = StreamReader.ReadLine
            strLogging_Stack_Enabled = StreamReader.ReadLine
            strLogging_Device_Enabled = StreamReader.ReadLine
            strLogging_Variable_Enabled = StreamReader.ReadLine
            strLogging_NetworkClient_Enabled = StreamReader.ReadLine
            StreamReader.Close()
        End If

        'SECURITY USERS ----------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwUsers.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        ' The first line is read and dropped. The second holds the user count, which CInt
        ' converts; a non-numeric count raises an error.
        TmpStr = StreamReader.ReadLine()
        TmpStr = StreamReader.ReadLine()
        intCurrentNumberOf_SecurityUsers = CInt(TmpStr)
        ' Each user record is three lines followed by exactly ten level lines, so it is always
        ' thirteen lines.
        For c = 1 To intCurrentNumberOf_SecurityUsers
            Security_User_Name(c) = StreamReader.ReadLine()
            Security_User_Password(c) = StreamReader.ReadLine()
            Security_User_TimeoutPeriod(c) = StreamReader.ReadLine()
            e = 0
            ' All ten slots are read even when empty, which keeps the next user's lines aligned.
            For d = 1 To 10 'assume 10 levels of assigned levels
                Security_User_AssignedLevels(c, d) = StreamReader.ReadLine()
                ' Only non-empty slots are counted, wherever they sit. Levels in slots 1 and 5
                ' with the rest empty give a count of 2, while the names stay in slots 1 and 5.
                If Security_User_AssignedLevels(c, d) <> "" Then
                    e = e + 1
                End If
            Next

            Security_User_NumberOfAssignedLevels(c) = e
        Next
        StreamReader.Close()

        'SECURITY LEVEL ----------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwSecurityLevels.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        intNumberOfUsedSecuritylevels = 0
        ' The levels file has no count line. It is read as exactly ten name and description pairs,
        ' so slot numbers match the file's order.
        For c = 1 To 10
            Security_Level_Name(c) = StreamReader.ReadLine()
            Security_Level_Description(c) = StreamReader.ReadLine()
            ' A level counts as used only when its name is non-empty. Empty pairs are still stored
            ' so the slots stay aligned.
            If Security_Level_Name(c) <> "" Then intNumberOfUsedSecuritylevels = intNumberOfUsedSecuritylevels + 1

        Next
        StreamReader.Close()

        '----------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwScreenDefaults.txt"
        ' An optional file. When it is present, exactly sixteen lines are read: resolution and
        ' full-screen settings, four form colors, then name, size and bold for small, medium and
        ' large fonts. When it is absent all sixteen keep their previous values.
        If Dir(strFileName) <> "" Then
            ReadInConfig_DebugData = "Opening " & strFileName
            StreamReader = New System.IO.StreamReader(strFileName)
            strGUIResolutionWidth = StreamReader.ReadLine
            strGUIResolutionHeight = StreamReader.ReadLine
            strGUIFullScreenResolution = StreamReader.ReadLine
            strGUIMainFormFGColor = StreamReader.ReadLine
            strGUIMainFormBGColor = StreamReader.ReadLine
            strGUIMainFormButtonFGColor = StreamReader.ReadLine
            strGUIMainFormButtonBGColor = StreamReader.ReadLine
            strGUISmallFontName = StreamReader.ReadLine
            strGUISmallFontSize = StreamReader.ReadLine
            strGUISmallFontBold = StreamReader.ReadLine
            strGUIMediumFontName = StreamReader.ReadLine
            strGUIMediumFontSize = StreamReader.ReadLine
            strGUIMediumFontBold = StreamReader.ReadLine
            strGUILargeFontName = StreamReader.ReadLine
            strGUILargeFontSize = StreamReader.ReadLine
            strGUILargeFontBold = StreamReader.ReadLine
            StreamReader.Close()
        End If

        'LOGICS ----------------------------------------------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwLogic.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        ' Logic charts reset only their own count here. The DBBrowser, stored procedure, print and
        ' network-print child counters used further down are not zeroed in this routine.
        intCurrentNumberOfLogics = 0
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOfLogics = intCurrentNumberOfLogics + 1
            If intCurrentNumberOfLogics = 48 Then
                intCurrentNumberOfLogics = 48
            End If
            ' Each chart starts with seven lines: name, description, station, associated device,
            ' and the control-character enabled flag with its prefix and suffix.
            strLogicName(intCurrentNumberOfLogics) = TmpStr
            strLogicDescription(intCurrentNumberOfLogics) = StreamReader.ReadLine
            strLogicStation(intCurrentNumberOfLogics) = StreamReader.ReadLine
            strLogicAssociatedDeviceName(intCurrentNumberOfLogics) = StreamReader.ReadLine
            strLogicControlCharsEnabled(intCurrentNumberOfLogics) = StreamReader.ReadLine
            strLogicControlCharsPrefix(intCurrentNumberOfLogics) = StreamReader.ReadLine
            strLogicControlCharsSuffix(intCurrentNumberOfLogics) = StreamReader.ReadLine
            ' Every chart always holds exactly thirty cells. Each cell is read whether or not it
            ' is used.
            For c = 1 To 30
                ' A line at the start of each cell is read into TmpStr and dropped. TmpStr is set
                ' again after the cell loop, so this does not disturb the loop test.
                TmpStr = StreamReader.ReadLine
                strLogicCellName(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                strLogicCellDescription(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                ' The type line decides which block of extra lines follows. A type that matches
                ' none of the blocks below reads no further lines for that cell.
                strLogicCellType(intCurrentNumberOfLogics, c) = StreamReader.ReadLine

                ' A birth cell has thirteen more lines. Most values come as a type line followed
                ' by its value, such as the part number type and then the part number.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "ActionBirth" Then
                    strLogicCell_Birth_PartNumber_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Birth_PartNumber(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Birth_PartProducer_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Birth_PartProducer(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Birth_PartSerialNumber(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayLength(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Birth_LotQuantity_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Birth_LotQuantity(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Birth_StatusVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If

                ' A lot management cell has twelve more lines: four type and value pairs, then the
                ' action, the auto-birth setting and the result and status variables.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "ActionLotManagement" Then
                    strLogicCell_LotManagement_PartNumber_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_LotManagement_PartNumber(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_LotManagement_PartProducer_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_LotManagement_PartProducer(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_LotManagement_PartSerialNumber_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_LotManagement_PartSerialNumber(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_LotManagement_LotQuantity_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_LotManagement_LotQuantity(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_LotManagement_Action(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_LotManagement_AutoBirth(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_LotManagement_ResultVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_LotManagement_StatusVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If
                ' A consume cell has fourteen more lines. They cover the consumed material's part
                ' and serial numbers with array start and length, a BOM check flag, the parent
                ' part and serial numbers, and a status variable.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "ActionConsumeMaterial" Then
                    strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_PartNumber(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Consume_BOMCheck(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Consume_Parent_PartNumber_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Consume_Parent_PartNumber(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Consume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Consume_Parent_SerialNumber(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Consume_StatusVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If
                ' An unconsume cell has ten more lines: a mode line, then type and value pairs for
                ' the unconsumed material and the parent, then a status variable.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "ActionUnconsumeMaterial" Then
                    strLogicCell_Unconsume_Mode(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Unconsume_Parent_PartNumber_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Unconsume_Parent_PartNumber(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Unconsume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Unconsume_Parent_SerialNumber(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Unconsume_StatusVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If
                ' A collect-data-point cell has seventeen more lines. The value and the name each
                ' have a type and value with array start and length, then come part number and
                ' serial number pairs and a status variable.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "ActionCollectDataPoint" Then
                    strLogicCell_CollectDataPoint_Value_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_CollectDataPoint_Value(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayLength_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayLength(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_CollectDataPoint_Name_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_CollectDataPoint_Name(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayLength_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayLength(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_CollectDataPoint_PartNumber_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_CollectDataPoint_PartNumber(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_CollectDataPoint_PartSerialNumber_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_CollectDataPoint_PartSerialNumber(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_CollectDataPoint_StatusVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If
                ' A part-transfer cell has ten more lines: transfer type, two check flags, route
                ' and route operation, part number and serial number pairs, then a status
                ' variable.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "ActionPartXfer" Then
                    strLogicCell_PartXfer_XferType(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_PartXfer_CheckCurrentLocation(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_PartXfer_CheckPartRouteAccess(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_PartXfer_Route(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_PartXfer_RouteOp(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_PartXfer_PartNumber_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_PartXfer_PartNumber(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_PartXfer_PartSerialNumber_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_PartXfer_PartSerialNumber(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_PartXfer_StatusVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If
                ' An If cell has seven more lines: the source pair, the compare operator, two
                ' variables used by contains-style comparisons, and the compared-to pair.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "If" Then
                    strLogicCell_If_Source_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_If_Source_(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_If_CompareOperator(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_If_ContainsStartPositionVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_If_ContainsInstanceCountVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_If_ComparedTo_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_If_ComparedTo(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If
                ' An IfThen cell has nine more lines. A comparison like the If cell's, without the
                ' contains variables, is followed by a result source pair, a result operator and
                ' an output variable.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "IfThen" Then
                    strLogicCell_IfThen_Source_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_IfThen_Source_(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_IfThen_CompareOperator(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_IfThen_ComparedTo_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_IfThen_ComparedTo(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_IfThen_ResultSource_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_IfThen_ResultSource_(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_IfThen_ResultOperator(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_IfThen_ResultOutputVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If
                ' A Math cell has twelve more lines: source and index, a second source, the
                ' operator, the target variable and its index, then a clear start and length.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "Math" Then
                    strLogicCell_Math_Source_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Math_Source(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Math_Source_ArrayIndex_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Math_Source_ArrayIndex(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Math_Source2_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Math_Source2(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Math_Operator(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Math_Variable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Math_Variable_ArrayIndex_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Math_Variable_ArrayIndex(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Math_ClearStartIndex(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_Math_ClearLength(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If
                ' A FileManager cell has twenty-one more lines. Source and destination are each
                ' built from prefix, body and suffix type and value pairs. Then come operator,
                ' search pattern, status variable and a result variable with array start and
                ' length.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "FileManager" Then
                    strLogicCell_FileManager_SourcePrefix_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_SourcePrefix(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_Source_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_Source(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_SourceSuffix_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_SourceSuffix(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_DestPrefix_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_DestPrefix(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_Dest_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_Dest(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_DestSuffix_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_DestSuffix(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_Operator(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_DirSearchPattern(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_StatusVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_ResultVariable_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_ResultVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayLength(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If

                ' A DBBrowser cell gets the next shared child number. The cell stores that number,
                ' and the child slot stores the chart and cell back. For example, with the counter
                ' at 0, a browser in chart 2, cell 5 becomes child 1 with chart 2 and cell 5
                ' recorded against it.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "DBBrowser" Then
                    ' Not zeroed in this routine, so numbering continues from the value the
                    ' counter had on entry.
                    CurrentNumberOfDBBrowsers = CurrentNumberOfDBBrowsers + 1
                    strLogicCell_DBBrowser_ChildIndex(intCurrentNumberOfLogics, c) = CurrentNumberOfDBBrowsers
                    strLogicCell_DBBrowser_AssociatedLogicChart(CurrentNumberOfDBBrowsers) = intCurrentNumberOfLogics
                    strLogicCell_DBBrowser_AssociatedLogicCell(CurrentNumberOfDBBrowsers) = c
                    ' Twelve fixed lines follow the mapping. The last one is the child count,
                    ' which sizes the loop below.
                    strLogicCell_DBBrowser_DatabaseConnection(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_DBBrowser_Database(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_DBBrowser_Table(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_DBBrowser_Command(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_DBBrowser_ArraysAreUsed(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_DBBrowser_ArrayStart_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_DBBrowser_ArrayStart_Value(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_DBBrowser_ArrayLength_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_DBBrowser_ArrayLength_Value(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_DBBrowser_UseResultVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_DBBrowser_ResultVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, c) = StreamReader.ReadLine

                    ' Child rows are stored under the shared child number, not under the chart and
                    ' cell. Each row is six lines, so a child count of "3" reads eighteen lines. A
                    ' non-numeric count raises an error.
                    For d = 1 To CInt(strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, c))
                        strLogicCell_DBBrowserChild_Variable(CurrentNumberOfDBBrowsers, d) = StreamReader.ReadLine
                        strLogicCell_DBBrowserChild_Column(CurrentNumberOfDBBrowsers, d) = StreamReader.ReadLine
                        strLogicCell_DBBrowserChild_ColumnType(CurrentNumberOfDBBrowsers, d) = StreamReader.ReadLine
                        strLogicCell_DBBrowserChild_ColumnLength(CurrentNumberOfDBBrowsers, d) = StreamReader.ReadLine
                        strLogicCell_DBBrowserChild_Operator(CurrentNumberOfDBBrowsers, d) = StreamReader.ReadLine
                        strLogicCell_DBBrowserChild_Condition(CurrentNumberOfDBBrowsers, d) = StreamReader.ReadLine
                    Next

                End If

                ' Stored procedure cells use the same scheme as DBBrowser: a shared child number
                ' plus a reverse link to chart and cell. This counter is also not zeroed here.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "StoredProcedure" Then
                    intCurrentNumberOfStoredProcedures = intCurrentNumberOfStoredProcedures + 1
                    strLogicCell_StoredProcedure_ChildIndex(intCurrentNumberOfLogics, c) = intCurrentNumberOfStoredProcedures
                    strLogicCell_StoredProcedure_AssociatedLogicChart(intCurrentNumberOfStoredProcedures) = intCurrentNumberOfLogics
                    strLogicCell_StoredProcedure_AssociatedLogicCell(intCurrentNumberOfStoredProcedures) = c
                    ' Five fixed lines. The input and result counts among them size the two loops
                    ' below.
                    strLogicCell_StoredProcedure_DatabaseConnection(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_StoredProcedure_Name(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_StoredProcedure_Status(intCurrentNumberOfLogics, c) = StreamReader.ReadLine

                    ' Each input is five lines: name, data source type, data source, data type and
                    ' length.
                    For d = 1 To CInt(strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, c))
                        strLogicCell_StoredProcedureChild_Input_Name(intCurrentNumberOfStoredProcedures, d) = StreamReader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataSourceType(intCurrentNumberOfStoredProcedures, d) = StreamReader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataSource(intCurrentNumberOfStoredProcedures, d) = StreamReader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataType(intCurrentNumberOfStoredProcedures, d) = StreamReader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataLength(intCurrentNumberOfStoredProcedures, d) = StreamReader.ReadLine
                    Next

                    ' Each result is three lines. With 2 inputs and 1 result, the cell reads 5 +
                    ' 10 + 3 = 18 lines after its type.
                    For d = 1 To CInt(strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, c))
                        strLogicCell_StoredProcedureChild_Result_Name(intCurrentNumberOfStoredProcedures, d) = StreamReader.ReadLine
                        strLogicCell_StoredProcedureChild_Result_DataType(intCurrentNumberOfStoredProcedures, d) = StreamReader.ReadLine
                        strLogicCell_StoredProcedureChild_Result_Variable(intCurrentNumberOfStoredProcedures, d) = StreamReader.ReadLine
                    Next

                End If
                ' Barcode print cells also take a shared child number with a reverse link to chart
                ' and cell, and the counter is not zeroed here.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "PrintBarcode" Then
                    intCurrentNumberOfPrintBarCodes = intCurrentNumberOfPrintBarCodes + 1
                    strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, c) = intCurrentNumberOfPrintBarCodes
                    strLogicCell_PrintBarcode_AssociatedLogicChart(intCurrentNumberOfPrintBarCodes) = intCurrentNumberOfLogics
                    strLogicCell_PrintBarcode_AssociatedLogicCell(intCurrentNumberOfPrintBarCodes) = c
                    strLogicCell_PrintBarcode_PrinterName(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, c) = StreamReader.ReadLine

                    ' The child number stored above is turned back into an integer. Field data is
                    ' filed under that number.
                    e = CInt(strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, c))
                    ' Each field starts with six common lines: name, type, X and Y position,
                    ' source type and source. The field type then adds its own lines.
                    For f = 1 To CInt(strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, c))

                        strLogicCell_PrintBarcodeChild_FieldName(e, f) = StreamReader.ReadLine
                        strLogicCell_PrintBarcodeChild_FieldType(e, f) = StreamReader.ReadLine
                        strLogicCell_PrintBarcodeChild_PositionX(e, f) = StreamReader.ReadLine
                        strLogicCell_PrintBarcodeChild_PositionY(e, f) = StreamReader.ReadLine
                        strLogicCell_PrintBarcodeChild_SourceType(e, f) = StreamReader.ReadLine
                        strLogicCell_PrintBarcodeChild_Source(e, f) = StreamReader.ReadLine
                        ' A Text field adds four lines, so it uses ten lines in all.
                        If strLogicCell_PrintBarcodeChild_FieldType(e, f) = "Text" Then
                            strLogicCell_PrintBarcodeChild_Text_FontName(e, f) = StreamReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Orientation(e, f) = StreamReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Height(e, f) = StreamReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Width(e, f) = StreamReader.ReadLine
                        End If
                        ' A Data Matrix field adds eight lines: orientation, cell height, error
                        ' correction, columns, rows, character set, non-printable flag and aspect
                        ' ratio.
                        If strLogicCell_PrintBarcodeChild_FieldType(e, f) = "Data Matrix" Then
                            strLogicCell_PrintBarcodeChild_DMX_Orientation(e, f) = StreamReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_CellHeight(e, f) = StreamReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_ECC(e, f) = StreamReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_Columns(e, f) = StreamReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_Rows(e, f) = StreamReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_CharSet(e, f) = StreamReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_NonPrintableFlag(e, f) = StreamReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_AspectRatio(e, f) = StreamReader.ReadLine
                        End If
                        ' A Code 39 field adds five lines, so it uses eleven lines in all.
                        If strLogicCell_PrintBarcodeChild_FieldType(e, f) = "Code 39" Then
                            strLogicCell_PrintBarcodeChild_C39_Orientation(e, f) = StreamReader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_CheckDigit(e, f) = StreamReader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_Height(e, f) = StreamReader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_PrintText(e, f) = StreamReader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(e, f) = StreamReader.ReadLine
                        End If
                        ' A Box field adds five lines. A field type other than these four uses
                        ' only the six common lines.
                        If strLogicCell_PrintBarcodeChild_FieldType(e, f) = "Box" Then
                            strLogicCell_PrintBarcodeChild_Box_Width(e, f) = StreamReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_Height(e, f) = StreamReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_LineThickness(e, f) = StreamReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_LineColor(e, f) = StreamReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_CornerRoundness(e, f) = StreamReader.ReadLine
                        End If
                    Next
                End If

                ' A network print cell only advances its counter and reads three lines: printer
                ' name, source type and source data. It keeps no child mapping.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "NetworkPrint" Then
                    intCurrentNumberOfPrintNetwork = intCurrentNumberOfPrintNetwork + 1
                    strLogicCell_Network_PrinterName(intCurrentNumberOfLogics, c) = StreamReader.ReadLine()
                    strLogicCell_Network_Printer_SourceType(intCurrentNumberOfLogics, c) = StreamReader.ReadLine()
                    strLogicCell_Network_Printer_SourceData(intCurrentNumberOfLogics, c) = StreamReader.ReadLine()

                End If

                If strLogicCellType(intCurrentNumberOfLogics, c) = "SubString" Then
                    strLogicCellType(intCurrentNumberOfLogics, c) = "SubString"
                End If

                ' A SubString cell has seven more lines: source, start character and length as
                ' type and value pairs, then the destination.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "SubString" Or strLogicCellType(intCurrentNumberOfLogics, c) = "SubString" Then
                    strLogicCell_SubString_Source_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_SubString_Source(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_SubString_StartChar_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_SubString_StartChar(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_SubString_Length_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_SubString_Length(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_SubString_Dest(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If
                ' A List cell has eight more lines: the source and default value pairs, operation,
                ' array variable, length and output variable.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "List" Then
                    strLogicCell_List_Source_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_List_Source(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_List_DefaultValue_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_List_DefaultValue(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_List_Operation(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_List_ArrayVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_List_Length(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_List_OutputVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If
                ' A write-to-device cell has eight more lines: prefix, source and suffix pairs, an
                ' add-CRLF flag and the device name.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "ActionWriteToDevice" Then
                    strLogicCell_WriteToDevice_Prefix_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToDevice_Prefix(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToDevice_Source_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToDevice_Source(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToDevice_Suffix_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToDevice_Suffix(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToDevice_Addcrlf(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToDevice_Device(intCurrentNumberOfLogics, c) = StreamReader.ReadLine

                End If
                ' A write-to-OPC cell has nine more lines: prefix, source and suffix pairs, then
                ' server name, server description and item address.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "ActionWriteToOPC" Then
                    strLogicCell_WriteToOPC_Prefix_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToOPC_Prefix(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToOPC_Source_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToOPC_Source(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToOPC_Suffix_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToOPC_Suffix(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToOPC_ServerName(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToOPC_ServerDesc(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToOPC_ItemAddress(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If

                ' A write-to-PLC cell has five more lines: the data pair, device name, item
                ' address and variable index.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "ActionWriteToPLC" Then
                    strLogicCell_WriteToPLC_Data_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToPLC_Data(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToPLC_DeviceName(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToPLC_ItemAddress(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToPLC_VarIndex(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If

                ' A write-to-IO cell has five more lines: the source pair, then rack, slot and
                ' output.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "ActionWriteToIO" Then
                    strLogicCell_WriteToIO_Source_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToIO_Source(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToIO_Rack(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToIO_Slot(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToIO_Output(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If

                ' A write-to-file cell has ten more lines: the value pair, an append flag, path,
                ' file name and extension pairs, and an add-CRLF flag.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "ActionWriteToFile" Then
                    strLogicCell_WriteToFile_Value_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToFile_Value(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToFile_Append(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToFile_FileSpecPath_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToFile_FileSpecPath(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFilename_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFilename(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFileextension_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFileextension(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_WriteToFile_Addcrlf(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If


                ' A read-from-file cell has twelve more lines: a result variable with array start
                ' and length pairs, then path, file name and extension pairs.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "ActionReadFromFile" Then
                    strLogicCell_ReadFromFile_ResultVariable_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayLength(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecPath_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecPath(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFilename_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFilename(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFileextension_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFileextension(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If
                ' A trigger-exe cell has ten more lines: path and name pairs, extension, window
                ' style, the argument pair, and a use-result flag with its variable.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "ActionTriggerExe" Then
                    strLogicCell_TriggerExe_Path_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_TriggerExe_Path(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_TriggerExe_Name_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_TriggerExe_Name(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_TriggerExe_Extension(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_TriggerExe_WindowStyle(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_TriggerExe_Argument_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_TriggerExe_Argument(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_TriggerExe_UseResultVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_TriggerExe_ResultVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If

                ' A load-web-page cell has five more lines: name, the argument pair, and a
                ' use-result flag with its variable.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "LoadWebPage" Then
                    strLogicCell_LoadWebPage_Name(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_LoadWebPage_Argument_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_LoadWebPage_Argument(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_LoadWebPage_UseResultVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_LoadWebPage_ResultVariable(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If

                ' A screen control cell has three more lines: the action and a source pair. It is
                ' the last type checked.
                If strLogicCellType(intCurrentNumberOfLogics, c) = "ScreenControl" Then
                    strLogicCell_ScreenControl_Action(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_ScreenControl_Source_Type(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                    strLogicCell_ScreenControl_Source(intCurrentNumberOfLogics, c) = StreamReader.ReadLine
                End If


            Next
            ' Runs only after all thirty cells are read, so the stream is already at the next
            ' chart whether or not this one is kept.
            If CheckForDuplicateLogicChartOnLoad(intCurrentNumberOfLogics, strLogicName(intCurrentNumberOfLogics)) = True Then
                MsgBox("Duplicate Logic Chart Name: {" & strLogicName(intCurrentNumberOfLogics) & "}")
                ' Lowering the count lets the next chart overwrite this slot, and at end of file
                ' the slot is simply ignored. Child counters advanced while reading this chart
                ' keep their new values.
                intCurrentNumberOfLogics = intCurrentNumberOfLogics - 1
            End If
            ' Reads the next chart's name, or Nothing at end of file, which ends the loop.
            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close()


        'pwDevice.txt -----------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwDevice.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        ' Devices reset their count. Each device record starts with five lines: name, description,
        ' type, station and disabled flag.
        intCurrentNumberOfDevices = 0
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOfDevices = intCurrentNumberOfDevices + 1
            strDeviceName(intCurrentNumberOfDevices) = TmpStr
            strDeviceDescription(intCurrentNumberOfDevices) = StreamReader.ReadLine
            strDeviceType(intCurrentNumberOfDevices) = StreamReader.ReadLine
            strDeviceStation(intCurrentNumberOfDevices) = StreamReader.ReadLine
            strDeviceDisabled(intCurrentNumberOfDevices) = StreamReader.ReadLine

            ' An Interval device adds one line, the interval in seconds.
            If strDeviceType(intCurrentNumberOfDevices) = "Interval" Then
                strDevice_Interval_Sec(intCurrentNumberOfDevices) = StreamReader.ReadLine
            End If

            ' A Variable device adds two lines: the watched variable and the
            ' trigger-on-change-to-zero setting.
            If strDeviceType(intCurrentNumberOfDevices) = "Variable" Then
                strDevice_Variable_AssociatedVariable(intCurrentNumberOfDevices) = StreamReader.ReadLine
                strDevice_Variable_TriggerOnChangetoZero(intCurrentNumberOfDevices) = StreamReader.ReadLine
            End If

            ' A Socket device adds fifteen lines: port, address, three search-method groups, and
            ' five command and status variable names.
            If strDeviceType(intCurrentNumberOfDevices) = "Socket" Then
                strDevice_Socket_PortID(intCurrentNumberOfDevices) = StreamReader.ReadLine
                strDevice_Socket_IPAddress(intCurrentNumberOfDevices) = StreamReader.ReadLine

                TmpStr = StreamReader.ReadLine
                ' Only an exact lowercase "y" sets the flag. "Y", "yes" or an empty line all give
                ' False.
                If TmpStr = "y" Then
                    bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = False
                End If

                TmpStr = StreamReader.ReadLine
                ' A numeric value is converted and stored. Otherwise a message shows, the stored
                ' count keeps its old value, and reading continues, so the line is still consumed
                ' and alignment holds.
                If IsNumeric(TmpStr) Then
                    intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfDevices) = CInt(TmpStr)
                Else
                    MsgBox("error nonumeric searchmethodNumberOFChars count" & TmpStr)
                End If

                TmpStr = StreamReader.ReadLine
                If TmpStr = "y" Then
                    bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = False
                End If
                ' The prefix text is read whether or not the prefix flag is set, which keeps the
                ' record length fixed.
                strDevice_Socket_SearchMethodPrefix_Prefix(intCurrentNumberOfDevices) = StreamReader.ReadLine

                TmpStr = StreamReader.ReadLine
                If TmpStr = "y" Then
                    bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = False
                End If
                ' The suffix text is likewise always read.
                strDevice_Socket_SearchMethodSuffix_Suffix(intCurrentNumberOfDevices) = StreamReader.ReadLine

                ' Five lines naming the start, stop, status and last-error variables, preceded by
                ' the flag that says whether they are used.
                strDevice_Socket_UseCommandAndStatusVariables(intCurrentNumberOfDevices) = StreamReader.ReadLine
                strDevice_Socket_StartCommandVariable(intCurrentNumberOfDevices) = StreamReader.ReadLine
                strDevice_Socket_StopCommandVariable(intCurrentNumberOfDevices) = StreamReader.ReadLine
                strDevice_Socket_StatusVariable(intCurrentNumberOfDevices) = StreamReader.ReadLine
                strDevice_Socket_LastErrorMsgVariable(intCurrentNumberOfDevices) = StreamReader.ReadLine

            End If

            ' A COMPort device adds ten lines: port, port settings, then the same three
            ' search-method groups as a socket. It has no command or status variables.
            If strDeviceType(intCurrentNumberOfDevices) = "COMPort" Then
                strDevice_COMPort_PortID(intCurrentNumberOfDevices) = StreamReader.ReadLine
                strDevice_COMPort_PortSettings(intCurrentNumberOfDevices) = StreamReader.ReadLine

                TmpStr = StreamReader.ReadLine
                If TmpStr = "y" Then
                    bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = False
                End If

                ' Same numeric check as the socket case: a bad count shows a message and leaves
                ' the old stored value in place.
                TmpStr = StreamReader.ReadLine
                If IsNumeric(TmpStr) Then
                    intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfDevices) = CInt(TmpStr)
                Else
                    MsgBox("error nonumeric searchmethodNumberOFChars count" & TmpStr)
                End If

                TmpStr = StreamReader.ReadLine
                If TmpStr = "y" Then
                    bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = False
                End If
                strDevice_COMPort_SearchMethodPrefix_Prefix(intCurrentNumberOfDevices) = StreamReader.ReadLine

                TmpStr = StreamReader.ReadLine
                If TmpStr = "y" Then
                    bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = False
                End If
                strDevice_COMPort_SearchMethodSuffix_Suffix(intCurrentNumberOfDevices) = StreamReader.ReadLine

            End If

            ' A ReadFromFile device adds five lines: file spec, search method, compare value, scan
            ' rate and delete-after-read flag. Other device types add nothing.
            If strDeviceType(intCurrentNumberOfDevices) = "ReadFromFile" Then
                strDevice_ReadFromFile_FileSpec(intCurrentNumberOfDevices) = StreamReader.ReadLine
                strDevice_ReadFromFile_SearchMethod(intCurrentNumberOfDevices) = StreamReader.ReadLine
                strDevice_ReadFromFile_CompareToValue(intCurrentNumberOfDevices) = StreamReader.ReadLine
                strDevice_ReadFromFile_ScanRate(intCurrentNumberOfDevices) = StreamReader.ReadLine
                strDevice_ReadFromFile_DeleteFileAfterRead(intCurrentNumberOfDevices) = StreamReader.ReadLine
            End If
            ' Last read of the device loop; it supplies the next device name or ends the loop at
            ' end of file.
            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close()

        'pwVariable.txt------------------------------------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwVariable.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        intCurrentNumberOfVars = 0
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOfVars = intCurrentNumberOfVars + 1
            ' A variable record is always thirteen lines. The OPC, PLC and IO address fields are
            ' read for every variable whatever its type.
            strVarName(intCurrentNumberOfVars) = TmpStr
            strVarDescription(intCurrentNumberOfVars) = StreamReader.ReadLine
            strVarType(intCurrentNumberOfVars) = StreamReader.ReadLine
            strVarArrayLength(intCurrentNumberOfVars) = StreamReader.ReadLine
            strVarOPCGroupName(intCurrentNumberOfVars) = StreamReader.ReadLine
            strVarOPCAddress(intCurrentNumberOfVars) = StreamReader.ReadLine
            strVarPLCGroupName(intCurrentNumberOfVars) = StreamReader.ReadLine
            strVarPLCAddress(intCurrentNumberOfVars) = StreamReader.ReadLine
            strVarPLCItemAddress(intCurrentNumberOfVars) = StreamReader.ReadLine
            strVarPLCDataType(intCurrentNumberOfVars) = StreamReader.ReadLine
            strVarIORack(intCurrentNumberOfVars) = StreamReader.ReadLine
            strVarIOSlot(intCurrentNumberOfVars) = StreamReader.ReadLine
            strVarIOInput(intCurrentNumberOfVars) = StreamReader.ReadLine

            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close()

        ' Called only after the variable file has been read and its count set.
        AddSystemVariables()

        ''''------------------------------------------------------------------------------------------------------------
        'FEEDBACK polling enhancement --- SOME OF THE ITEMS IN THIS FILE MISSING NOTES ERROR IF CONFIGURATION DOSENT HAVE THESE WITH VERSION 3.40
        'pwIO.txt ---- this file optional ,they did not change the version so we might load old data and if no iO exsits we out right exit
        If Dir("c:\PlantWatchConfig\pwIO.txt") <> "" Then
            ' Only read when the file exists. The rack count is not reset otherwise, so the rack
            ' data from before the call stays in place.
            strFileName = "c:\PlantWatchConfig\pwIO.txt"
            ReadInConfig_DebugData = "Opening " & strFileName
            StreamReader = New System.IO.StreamReader(strFileName)
            TmpStr = StreamReader.ReadLine
            ' The first line is the rack count and must be numeric, or the load stops in the error
            ' handler.
            intCurrentNumberOfRacks = CInt(TmpStr)
            For f = 1 To intCurrentNumberOfRacks

                TmpStr = StreamReader.ReadLine
                ' Rack values are trimmed, unlike most other sections, so surrounding spaces in
                ' this file are ignored.
                strIORackDisabled(f) = Trim(TmpStr)

                TmpStr = StreamReader.ReadLine
                strIORackNumber(f) = Trim(TmpStr)

                TmpStr = StreamReader.ReadLine
                strIORackIP(f) = Trim(TmpStr)

                TmpStr = StreamReader.ReadLine
                strIORackReadInputsPollRate(f) = Trim(TmpStr)

                TmpStr = StreamReader.ReadLine
                strIORackCommunicationTimeout(f) = Trim(TmpStr)

                ' Each rack is five lines plus exactly eight slot-type lines. Two racks therefore
                ' take 1 + 2 × 13 = 27 lines.
                For c = 1 To 8
                    TmpStr = StreamReader.ReadLine
                    strIOSlotType(f, c) = Trim(TmpStr)
                Next
            Next


            StreamReader.Close()
        Else
            ' Shows a notice and carries on. Missing IO setup does not stop the rest of the load.
            MsgBox("Not an error, but no pwIo.txt file")
        End If




        'pwOPCGroups.txt -----------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwOPCGroups.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        ' The OPC group count is reset before reading. The group records are the input for the
        ' server list built at the end.
        intCurrentNumberOf_OPC_Groups = 0
        ' The first line is the OPC enabled flag. The next line is read and dropped, and the one
        ' after it is the first group's name.
        strOPCEnabled = StreamReader.ReadLine
        TmpStr = StreamReader.ReadLine
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOf_OPC_Groups = intCurrentNumberOf_OPC_Groups + 1
            strOPC_Group_Name(intCurrentNumberOf_OPC_Groups) = TmpStr
            strOPC_Group_Description(intCurrentNumberOf_OPC_Groups) = StreamReader.ReadLine
            ' A group record is five lines. Its server name and server description feed the server
            ' list built at the end.
            strOPC_Group_Server(intCurrentNumberOf_OPC_Groups) = StreamReader.ReadLine
            strOPC_Group_Server_Description(intCurrentNumberOf_OPC_Groups) = StreamReader.ReadLine
            strOPC_Group_RefreshRate(intCurrentNumberOf_OPC_Groups) = StreamReader.ReadLine
            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close()

        'pwPLCGroups.txt -----------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwPLCGroups.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        intCurrentNumberOf_PLC_Groups = 0
        ' The flag read here is replaced by the device section below. Only whether any PLC device
        ' is listed decides its final value.
        strPLCEnabled = StreamReader.ReadLine
        TmpStr = StreamReader.ReadLine
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOf_PLC_Groups = intCurrentNumberOf_PLC_Groups + 1
            ' A PLC group record is four lines: name, description, device name and refresh rate.
            strPLC_Group_Name(intCurrentNumberOf_PLC_Groups) = TmpStr
            strPLC_Group_Description(intCurrentNumberOf_PLC_Groups) = StreamReader.ReadLine
            strPLC_Group_Device_Name(intCurrentNumberOf_PLC_Groups) = StreamReader.ReadLine
            strPLC_Group_RefreshRate(intCurrentNumberOf_PLC_Groups) = StreamReader.ReadLine
            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close()

        'pwPLCDevices.txt -----------------------------------------------------------------------------
        intCurrentNumberOf_PLC_Devices = 0
        ' The device count is reset before opening this file so the Yes/No test below sees only
        ' devices from this file.
        strFileName = "c:\PlantWatchConfig\pwPLCDevices.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        ' Starts as "No" and becomes "Yes" only when at least one device record is read.
        strPLCEnabled = "No"
        ' The first two lines are read and dropped. The third read is the first device's name.
        TmpStr = StreamReader.ReadLine
        TmpStr = StreamReader.ReadLine
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOf_PLC_Devices = intCurrentNumberOf_PLC_Devices + 1
            strPLC_Device(intCurrentNumberOf_PLC_Devices) = TmpStr
            ' A device record is two lines: the device name and its IP address.
            strPLC_IP_Address(intCurrentNumberOf_PLC_Devices) = StreamReader.ReadLine
            TmpStr = StreamReader.ReadLine
        Loop
        ' Decided before the end-of-load step appends devices from groups, so appended devices do
        ' not change this flag.
        If intCurrentNumberOf_PLC_Devices > 0 Then strPLCEnabled = "Yes"
        StreamReader.Close()

        'pwDBBDatabase.txt -----------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwDBBDatabase.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        intCurrentNumberOfDBBDatabases = 0
        TmpStr = StreamReader.ReadLine  'historical SQL usage line
        ' After the dropped first line, this read is the first database name.
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOfDBBDatabases = intCurrentNumberOfDBBDatabases + 1
            strDBB_Database_Name(intCurrentNumberOfDBBDatabases) = TmpStr
            strDBB_Database_Description(intCurrentNumberOfDBBDatabases) = StreamReader.ReadLine
            ' A database record is thirteen lines: connection, timeout, type, test query and
            ' period, disabled flag, and the command and status variable names.
            strDBB_Database_ConnectionString(intCurrentNumberOfDBBDatabases) = StreamReader.ReadLine
            strDBB_Database_Timeout(intCurrentNumberOfDBBDatabases) = StreamReader.ReadLine
            strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = StreamReader.ReadLine
            strDBB_Database_ConnectionTestQuery(intCurrentNumberOfDBBDatabases) = StreamReader.ReadLine
            strDBB_Database_ConnectionTestQuery_Period(intCurrentNumberOfDBBDatabases) = StreamReader.ReadLine
            strDBB_Database_Disabled(intCurrentNumberOfDBBDatabases) = StreamReader.ReadLine
            strDBB_Database_UseCommandAndStatusVariables(intCurrentNumberOfDBBDatabases) = StreamReader.ReadLine
            strDBB_Database_StartCommandVariable(intCurrentNumberOfDBBDatabases) = StreamReader.ReadLine
            strDBB_Database_StopCommandVariable(intCurrentNumberOfDBBDatabases) = StreamReader.ReadLine
            strDBB_Database_StatusVariable(intCurrentNumberOfDBBDatabases) = StreamReader.ReadLine
            strDBB_Database_LastErrorMsgVariable(intCurrentNumberOfDBBDatabases) = StreamReader.ReadLine

            ' An empty type line defaults to "NativeSQL". Records written before the type field
            ' existed therefore still get a connection type.
            If strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = "" Then
                strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = "NativeSQL"
            End If
            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close()

        'pwTraceDatabase.txt -----------------------------------------------------------------------------
        If Dir("c:\PlantWatchConfig\pwTraceDatabase.txt") <> "" Then
            ' Optional. When the file is absent, all seven trace values keep their previous
            ' contents before the checks below are applied.
            strFileName = "c:\PlantWatchConfig\pwTraceDatabase.txt"
            ReadInConfig_DebugData = "Opening " & strFileName
            StreamReader = New System.IO.StreamReader(strFileName)
            strTraceabilityEnabled = StreamReader.ReadLine
            strTraceDB_ConnectionString = StreamReader.ReadLine
            strTraceDB_UseCommandAndStatusVariables = StreamReader.ReadLine
            strTraceDB_StartCommandVariable = StreamReader.ReadLine
            strTraceDB_StopCommandVariable = StreamReader.ReadLine
            strTraceDB_StatusVariable = StreamReader.ReadLine
            strTraceDB_LastErrorMsgVariable = StreamReader.ReadLine

        End If

        ' The check is case-insensitive, so "Yes" or "YES" stay as written. Any other text, such
        ' as "true" or an empty line, becomes "No".
        If LCase(strTraceabilityEnabled) <> "yes" And LCase(strTraceabilityEnabled) <> "yes" Then
            strTraceabilityEnabled = "No"
        End If

        ' An empty connection string is replaced with a built-in local default, so later code
        ' always receives a non-empty string.
        If strTraceDB_ConnectionString = "" Then
            strTraceDB_ConnectionString = "Data Source=localhost\SQLEXPRESS;initial Catalog=PW;Integrated Security=SSPI"
        End If
        ' Closes the current reader. When the trace file was skipped, this is the reader from the
        ' previous section.
        StreamReader.Close()

        'pwBCPrinter.txt -----------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwBCPrinter.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        ' The printer count is reset. The first line is dropped, the second is the first printer
        ' name, and each record is eleven lines with both COM and socket settings.
        intCurrentNumberOfBCPrinters = 0
        TmpStr = StreamReader.ReadLine
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOfBCPrinters = intCurrentNumberOfBCPrinters + 1
            strBCPrinter_Name(intCurrentNumberOfBCPrinters) = TmpStr
            strBCPrinter_Description(intCurrentNumberOfBCPrinters) = StreamReader.ReadLine
            strBCPrinter_Type(intCurrentNumberOfBCPrinters) = StreamReader.ReadLine
            strBCPrinter_COMPort_PortID(intCurrentNumberOfBCPrinters) = StreamReader.ReadLine
            strBCPrinter_COMPort_Baudrate(intCurrentNumberOfBCPrinters) = StreamReader.ReadLine
            strBCPrinter_COMPort_DataBits(intCurrentNumberOfBCPrinters) = StreamReader.ReadLine
            strBCPrinter_COMPort_Parity(intCurrentNumberOfBCPrinters) = StreamReader.ReadLine
            strBCPrinter_COMPort_StopBits(intCurrentNumberOfBCPrinters) = StreamReader.ReadLine
            strBCPrinter_Socket_IPAddress(intCurrentNumberOfBCPrinters) = StreamReader.ReadLine
            strBCPrinter_Socket_PortID(intCurrentNumberOfBCPrinters) = StreamReader.ReadLine
            strBCPrinter_Disabled(intCurrentNumberOfBCPrinters) = StreamReader.ReadLine
            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close()

        'pwNetworkPrinter.txt -----------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwNetworkPrinter.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        ' Network printers follow the same layout: one dropped line, then four-line records of
        ' name, description, address and disabled flag.
        intCurrentNumberOfNetworkPrinters = 0
        TmpStr = StreamReader.ReadLine
        TmpStr = StreamReader.ReadLine
        Do Until TmpStr Is Nothing
            intCurrentNumberOfNetworkPrinters = intCurrentNumberOfNetworkPrinters + 1
            strNetworkPrinter_Name(intCurrentNumberOfNetworkPrinters) = TmpStr
            strNetworkPrinter_Description(intCurrentNumberOfNetworkPrinters) = StreamReader.ReadLine
            strNetworkPrinter_Address(intCurrentNumberOfNetworkPrinters) = StreamReader.ReadLine
            strNetworkPrinter_Disabled(intCurrentNumberOfNetworkPrinters) = StreamReader.ReadLine
            TmpStr = StreamReader.ReadLine
        Loop
        StreamReader.Close()

        '----------------------------------------------------------------------------------
        strFileName = "c:\PlantWatchConfig\pwGUI.txt"
        ReadInConfig_DebugData = "Opening " & strFileName
        StreamReader = New System.IO.StreamReader(strFileName)
        ' The first line names the startup screen. The next two lines are a pair whose second line
        ' holds the screen count.
        strGUIStartupScreen = StreamReader.ReadLine()
        TmpStr = StreamReader.ReadLine()
        TmpStr = StreamReader.ReadLine()

        ' A non-numeric screen count stops the load in the error handler.
        intCurrentNumberOfGUIs = CInt(TmpStr)
        ' Each screen is three lines followed by seven sections in a fixed order: buttons, labels,
        ' inputs, images, listboxes, dropdowns and web pages. Each section starts with a two-line
        ' header whose second line is its item count.
        For c = 1 To intCurrentNumberOfGUIs
            strGUI_Name(c) = StreamReader.ReadLine()
            strGUI_Description(c) = StreamReader.ReadLine()
            strGUI_BackGroundColor(c) = StreamReader.ReadLine()
            ' The first header line is dropped, and the second is converted to the button count. A
            ' count of 0 skips the loop.
            TmpStr = StreamReader.ReadLine()
            TmpStr = StreamReader.ReadLine()

            intGUI_NumberOf_Used_Buttons(c) = CInt(TmpStr)
            ' A button is nineteen lines. A screen with two buttons and nothing else takes 3 + 14
            ' header lines + 38 = 55 lines.
            For d = 1 To intGUI_NumberOf_Used_Buttons(c)
                strGUI_Button_Name(c, d) = StreamReader.ReadLine()
                strGUI_Button_Description(c, d) = StreamReader.ReadLine()
                strGUI_Button_Xposition(c, d) = StreamReader.ReadLine()
                strGUI_Button_Yposition(c, d) = StreamReader.ReadLine()
                strGUI_Button_Width(c, d) = StreamReader.ReadLine()
                strGUI_Button_FGColor(c, d) = StreamReader.ReadLine()
                strGUI_Button_BGColor(c, d) = StreamReader.ReadLine()
                strGUI_Button_Font(c, d) = StreamReader.ReadLine()
                strGUI_Button_Type(c, d) = StreamReader.ReadLine()
                strGUI_Button_ScreenChange_ScreenName(c, d) = StreamReader.ReadLine()
                strGUI_Button_ExecuteLogic_LogicName(c, d) = StreamReader.ReadLine()
                strGUI_Button_ExecuteLogic_DeviceValue_SourceType(c, d) = StreamReader.ReadLine()
                strGUI_Button_ExecuteLogic_DeviceValue_DataType(c, d) = StreamReader.ReadLine()
                strGUI_Button_ExecuteLogic_DeviceValue(c, d) = StreamReader.ReadLine()
                strGUI_Button_SetToValue_Variable(c, d) = StreamReader.ReadLine()
                strGUI_Button_SetToValue_Value(c, d) = StreamReader.ReadLine()
                strGUI_Button_SecurityLevel(c, d) = StreamReader.ReadLine()
                strGUI_Button_HideVariable(c, d) = StreamReader.ReadLine()
                strGUI_Button_BackgroundImage(c, d) = StreamReader.ReadLine()

            Next

            TmpStr = StreamReader.ReadLine()
            TmpStr = StreamReader.ReadLine()

            ' A label is thirteen lines, including variables that can set its colors and hide it.
            intGUI_NumberOf_Used_Labels(c) = CInt(TmpStr)
            For d = 1 To intGUI_NumberOf_Used_Labels(c)
                strGUI_Label_Name(c, d) = StreamReader.ReadLine()
                strGUI_Label_Description(c, d) = StreamReader.ReadLine()
                strGUI_Label_Xposition(c, d) = StreamReader.ReadLine()
                strGUI_Label_Yposition(c, d) = StreamReader.ReadLine()
                strGUI_Label_Width(c, d) = StreamReader.ReadLine()
                strGUI_Label_FGColor(c, d) = StreamReader.ReadLine()
                strGUI_Label_BGColor(c, d) = StreamReader.ReadLine()
                strGUI_Label_Font(c, d) = StreamReader.ReadLine()
                strGUI_Label_Source(c, d) = StreamReader.ReadLine()
                strGUI_Label_Source_SourceType(c, d) = StreamReader.ReadLine()
                strGUI_Label_FGColorVariable(c, d) = StreamReader.ReadLine()
                strGUI_Label_BGColorVariable(c, d) = StreamReader.ReadLine()
                strGUI_Label_HideVariable(c, d) = StreamReader.ReadLine()
            Next

            TmpStr = StreamReader.ReadLine()
            TmpStr = StreamReader.ReadLine()

            ' An input is twelve lines, ending with its security level, hide variable and keypad
            ' variable.
            intGUI_NumberOf_Used_Inputs(c) = CInt(TmpStr)
            For d = 1 To intGUI_NumberOf_Used_Inputs(c)
                strGUI_Input_Name(c, d) = StreamReader.ReadLine()
                strGUI_Input_Description(c, d) = StreamReader.ReadLine()
                strGUI_Input_Xposition(c, d) = StreamReader.ReadLine()
                strGUI_Input_Yposition(c, d) = StreamReader.ReadLine()
                strGUI_Input_Width(c, d) = StreamReader.ReadLine()
                strGUI_Input_FGColor(c, d) = StreamReader.ReadLine()
                strGUI_Input_BGColor(c, d) = StreamReader.ReadLine()
                strGUI_Input_Font(c, d) = StreamReader.ReadLine()
                strGUI_Input_Variable(c, d) = StreamReader.ReadLine()
                strGUI_Input_SecurityLevel(c, d) = StreamReader.ReadLine()
                strGUI_Input_HideVariable(c, d) = StreamReader.ReadLine()
                strGUI_Input_UseKeypadVariable(c, d) = StreamReader.ReadLine()
            Next

            TmpStr = StreamReader.ReadLine()
            TmpStr = StreamReader.ReadLine()

            ' An image is twenty-five lines. After position, size and source it holds eight value
            ' and file-path pairs, then a refresh-on-name-change flag.
            intGUI_NumberOf_Used_Images(c) = CInt(TmpStr)
            For d = 1 To intGUI_NumberOf_Used_Images(c)
                strGUI_Image_Name(c, d) = StreamReader.ReadLine()
                strGUI_Image_Description(c, d) = StreamReader.ReadLine()
                strGUI_Image_Xposition(c, d) = StreamReader.ReadLine()
                strGUI_Image_Yposition(c, d) = StreamReader.ReadLine()
                strGUI_Image_Width(c, d) = StreamReader.ReadLine()
                strGUI_Image_Height(c, d) = StreamReader.ReadLine()
                strGUI_Image_Source(c, d) = StreamReader.ReadLine()
                strGUI_Image_Source_SourceType(c, d) = StreamReader.ReadLine()
                strGUI_Image_Source_Value1(c, d) = StreamReader.ReadLine()
                strGUI_Image_Source_Filepath1(c, d) = StreamReader.ReadLine()
                strGUI_Image_Source_Value2(c, d) = StreamReader.ReadLine()
                strGUI_Image_Source_Filepath2(c, d) = StreamReader.ReadLine()
                strGUI_Image_Source_Value3(c, d) = StreamReader.ReadLine()
                strGUI_Image_Source_Filepath3(c, d) = StreamReader.ReadLine()
                strGUI_Image_Source_Value4(c, d) = StreamReader.ReadLine()
                strGUI_Image_Source_Filepath4(c, d) = StreamReader.ReadLine()
                strGUI_Image_Source_Value5(c, d) = StreamReader.ReadLine()
                strGUI_Image_Source_Filepath5(c, d) = StreamReader.ReadLine()
                strGUI_Image_Source_Value6(c, d) = StreamReader.ReadLine()
                strGUI_Image_Source_Filepath6(c, d) = StreamReader.ReadLine()
                strGUI_Image_Source_Value7(c, d) = StreamReader.ReadLine()
                strGUI_Image_Source_Filepath7(c, d) = StreamReader.ReadLine()
                strGUI_Image_Source_Value8(c, d) = StreamReader.ReadLine()
                strGUI_Image_Source_Filepath8(c, d) = StreamReader.ReadLine()
                strGUI_Image_Refresh_OnlyOnNameChange(c, d) = StreamReader.ReadLine()
            Next

            TmpStr = StreamReader.ReadLine()
            TmpStr = StreamReader.ReadLine()

            ' A listbox is fourteen lines, with the bound variable, array length and output
            ' variable before security and hide.
            intGUI_NumberOf_Used_Listboxes(c) = CInt(TmpStr)
            For d = 1 To intGUI_NumberOf_Used_Listboxes(c)
                strGUI_Listbox_Name(c, d) = StreamReader.ReadLine()
                strGUI_Listbox_Description(c, d) = StreamReader.ReadLine()
                strGUI_Listbox_Xposition(c, d) = StreamReader.ReadLine()
                strGUI_Listbox_Yposition(c, d) = StreamReader.ReadLine()
                strGUI_Listbox_Width(c, d) = StreamReader.ReadLine()
                strGUI_Listbox_Height(c, d) = StreamReader.ReadLine()
                strGUI_Listbox_FGColor(c, d) = StreamReader.ReadLine()
                strGUI_Listbox_BGColor(c, d) = StreamReader.ReadLine()
                strGUI_Listbox_Font(c, d) = StreamReader.ReadLine()
                strGUI_Listbox_Variable(c, d) = StreamReader.ReadLine()
                strGUI_Listbox_Arraylength(c, d) = StreamReader.ReadLine()
                strGUI_Listbox_OutputVariable(c, d) = StreamReader.ReadLine()
                strGUI_Listbox_SecurityLevel(c, d) = StreamReader.ReadLine()
                strGUI_Listbox_HideVariable(c, d) = StreamReader.ReadLine()
            Next


            TmpStr = StreamReader.ReadLine()
            TmpStr = StreamReader.ReadLine()

            ' A dropdown is fourteen lines. It matches the listbox layout except that it has no
            ' height and adds a reset variable at the end.
            intGUI_NumberOf_Used_Dropdowns(c) = CInt(TmpStr)
            For d = 1 To intGUI_NumberOf_Used_Dropdowns(c)
                strGUI_Dropdown_Name(c, d) = StreamReader.ReadLine()
                strGUI_Dropdown_Description(c, d) = StreamReader.ReadLine()
                strGUI_Dropdown_Xposition(c, d) = StreamReader.ReadLine()
                strGUI_Dropdown_Yposition(c, d) = StreamReader.ReadLine()
                strGUI_Dropdown_Width(c, d) = StreamReader.ReadLine()
                strGUI_Dropdown_FGColor(c, d) = StreamReader.ReadLine()
                strGUI_Dropdown_BGColor(c, d) = StreamReader.ReadLine()
                strGUI_Dropdown_Font(c, d) = StreamReader.ReadLine()
                strGUI_Dropdown_Variable(c, d) = StreamReader.ReadLine()
                strGUI_Dropdown_Arraylength(c, d) = StreamReader.ReadLine()
                strGUI_Dropdown_OutputVariable(c, d) = StreamReader.ReadLine()
                strGUI_Dropdown_SecurityLevel(c, d) = StreamReader.ReadLine()
                strGUI_Dropdown_HideVariable(c, d) = StreamReader.ReadLine()
                strGUI_Dropdown_ResetVariable(c, d) = StreamReader.ReadLine()
            Next


            TmpStr = StreamReader.ReadLine()
            TmpStr = StreamReader.ReadLine()

            ' A web page area is eleven lines. It is the last section of a screen, so the next
            ' read belongs to the following screen.
            intGUI_NumberOf_Used_WebPages(c) = CInt(TmpStr)
            For d = 1 To intGUI_NumberOf_Used_WebPages(c)
                strGUI_LoadWebPage_Name(c, d) = StreamReader.ReadLine()
                strGUI_LoadWebPage_Description(c, d) = StreamReader.ReadLine()
                strGUI_LoadWebPage_Xposition(c, d) = StreamReader.ReadLine()
                strGUI_LoadWebPage_Yposition(c, d) = StreamReader.ReadLine()
                strGUI_LoadWebPage_Width(c, d) = StreamReader.ReadLine()
                strGUI_LoadWebPage_Height(c, d) = StreamReader.ReadLine()
                strGUI_LoadWebPage_FGColor(c, d) = StreamReader.ReadLine()
                strGUI_LoadWebPage_BGColor(c, d) = StreamReader.ReadLine()
                strGUI_LoadWebPage_Font(c, d) = StreamReader.ReadLine()
                strGUI_LoadWebPage_ZoomFactor(c, d) = StreamReader.ReadLine()
                strGUI_LoadWebPage_Argument(c, d) = StreamReader.ReadLine()

            Next


        Next
        ' After this close no reader is open. The two derivation steps below work only on arrays
        ' already in memory.
        StreamReader.Close()

        'Add servers here
        intCurrentNumberOf_OPC_Servers = 0
        ' The OPC server list is rebuilt from the groups, with each distinct server name kept
        ' once. For example, groups on servers A, B and A give two servers, A and B.
        If intCurrentNumberOf_OPC_Groups > 0 Then
            For d = 1 To intCurrentNumberOf_OPC_Groups
                f = 0
                For c = 1 To intCurrentNumberOf_OPC_Servers
                    ' The comparison is an exact string match, so names that differ only in case
                    ' count as different servers.
                    If strOPC_Server(c) = strOPC_Group_Server(d) Then
                        f = 1
                    End If
                Next c

                ' A server is added only on its first appearance, so its description comes from
                ' the first group that names it.
                If f = 0 Then
                    intCurrentNumberOf_OPC_Servers = intCurrentNumberOf_OPC_Servers + 1
                    strOPC_Server(intCurrentNumberOf_OPC_Servers) = strOPC_Group_Server(d)
                    strOPC_Server_Description(intCurrentNumberOf_OPC_Servers) = strOPC_Group_Server_Description(d)
                End If

            Next d
        End If


        'Add servers here
        If intCurrentNumberOf_PLC_Groups > 0 Then
            ' Any group whose device name is not already in the device list is appended to it.
            ' Devices from the device file keep their place and their addresses.
            For d = 1 To intCurrentNumberOf_PLC_Groups
                f = 0
                For c = 1 To intCurrentNumberOf_PLC_Devices
                    If strPLC_Device(c) = strPLC_Group_Device_Name(d) Then
                        f = 1
                    End If
                Next c

                If f = 0 Then
                    intCurrentNumberOf_PLC_Devices = intCurrentNumberOf_PLC_Devices + 1
                    strPLC_Device(intCurrentNumberOf_PLC_Devices) = strPLC_Group_Device_Name(d)
                    ' An appended device takes its description from the group. No IP address is
                    ' set for it here.
                    strPLC_Device_Description(intCurrentNumberOf_PLC_Devices) = strPLC_Group_Description(d)
                End If
            Next

        End If
        ' Leaves before the handler label, so a successful load never runs the handler code.
        Exit Sub
' Reached from any runtime error above. It does not resume, so the rest of the load is skipped.
ErrorHandler:

        Dim res As Boolean
        res = True
        ' The message names the file from the most recent open, which points to the section where
        ' the load stopped.
        MsgBox("Error on load of configuration = " & ReadInConfig_DebugData)
        ' Closes the reader that was in use when the error happened, so that file is not left
        ' open.
        If StreamReader IsNot Nothing Then StreamReader.Close()
    End Sub

End Module
