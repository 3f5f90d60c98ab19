' Reads the whole saved plant configuration from a fixed set of line-oriented text files in the
' configuration folder into the module-level arrays and counters that the rest of the configurator
' works from. One method opens each file in turn with a single StreamReader and reads records
' field by field, in a fixed order that must match how the files were written. Before filling its
' arrays from index 1, it resets each count to zero. It first remembers the names of the selected
' entity, location, plant, line and station, then finds their new indices once the hierarchy files
' are reloaded. A few files are optional and are skipped when absent; any other failure jumps to a
' handler that reports the file that was last being opened.
Imports System.Convert
Imports System.Math
Imports System.IO
Imports System.IO.Ports
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Net.Sockets
Imports System.IO.StreamReader
Imports System.IO.StreamWriter
Imports System.Data.SqlClient


Partial Module modFunctions
#Region "LoadDataMethods"
    ''' <summary>
    ''' Loads every file in a fixed order, and later steps depend on earlier ones. The selection
    ''' indices are found again only after the five hierarchy files are read, and the distinct OPC
    ''' server list is built only after the groups are loaded. Arrays are never cleared, so slots
    ''' above a new count keep whatever they held before. Counts only shrink what is considered
    ''' live. Errors from any statement, including a missing mandatory file or a non-numeric count,
    ''' go to Err_Handler and stop the load partway through.
    ''' </summary>
    Public Sub LoadAllConfig_ForVersion356ofConfiguration()
        ' Any runtime error jumps to the handler at the end and is not resumed. Files already read
        ' stay fully loaded, the file being read is left partly loaded with its count at the last
        ' record started, and all later files keep their previous contents.
        On Error GoTo Err_Handler
        ' G indexes GUI screens while the GUI file is read, and later OPC groups while the server
        ' list is built.
        Dim Idx, G As Integer
        Dim SubIdx As Integer
        ' Counter is reused for two jobs. It first counts a user's non-empty security levels, and
        ' later holds the child row number of the print-barcode cell being read.
        Dim Counter As Integer
        ' Set to 1 while building the server list, when an OPC group's server name is already
        ' present in the distinct list.
        Dim ServerFound As Integer
        Dim FileName As String
        Dim LoadString As String
        Dim I As Integer
        ' The current selections are saved as names, not indices, because the reload can reorder
        ' or shift records. The names are looked up again after the entity, location, plant, line
        ' and station files are read.
        Dim CurrentEntity As String = strEntityName(intCurrentEntityIndex)
        Dim CurrentLocation As String = strLocationName(intCurrentLocationIndex)
        Dim CurrentPlant As String = strPlantName(intCurrentPlantIndex)
        Dim CurrentLine As String = strLineName(intCurrentLineIndex)
        Dim CurrentStation As String = strStationName(intCurrentStationIndex)
        FileName = "c:\PlantWatchConfig\pwEntity.txt"
        ' ReadInConfig_DebugData is set just before each open so the error handler can say which
        ' file the load was working on. It is not updated per record, so when parsing fails
        ' halfway through a file it still names that file.
        ReadInConfig_DebugData = "Opening " & FileName
        Dim reader As StreamReader = New StreamReader(FileName)
        Dim LineIn As String
        ' Each count starts at 0 and is increased before the record is stored. Records therefore
        ' occupy indices 1 through the count, and index 0 is never written by this method.
        intCurrentNumberOfEntitys = 0
        ' Each entity record is eight lines: name, description, two address lines, city, state,
        ' zip and country. The loop finds the end of the file by reading the name first and
        ' testing it for Nothing. If the file ends mid-record, the missing fields get Nothing and
        ' the next name read stops the loop. Example: 16 lines give two entities, while 17 lines
        ' give a third entity holding only a name.
        LineIn = reader.ReadLine
        While (LineIn IsNot Nothing)
            intCurrentNumberOfEntitys = intCurrentNumberOfEntitys + 1
            strEntityName(intCurrentNumberOfEntitys) = LineIn
            strEntityDescription(intCurrentNumberOfEntitys) = reader.ReadLine
            strEntityAddress1(intCurrentNumberOfEntitys) = reader.ReadLine
            strEntityAddress2(intCurrentNumberOfEntitys) = reader.ReadLine
            strEntityCity(intCurrentNumberOfEntitys) = reader.ReadLine
            strEntityState(intCurrentNumberOfEntitys) = reader.ReadLine
            strEntityZip(intCurrentNumberOfEntitys) = reader.ReadLine
            strEntityCountry(intCurrentNumberOfEntitys) = reader.ReadLine
            LineIn = reader.ReadLine
        End While
        reader.Close()
        FileName = "c:\PlantWatchConfig\pwLocation.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)
        intCurrentNumberOfLocations = 0
        ' Location records are three lines: name, description and the name of the associated
        ' company. The link to the parent is the name text, not an index into the entity arrays.
        LineIn = reader.ReadLine
        While (LineIn IsNot Nothing)
            intCurrentNumberOfLocations = intCurrentNumberOfLocations + 1
            strLocationName(intCurrentNumberOfLocations) = LineIn
            strLocationDescription(intCurrentNumberOfLocations) = reader.ReadLine
            strLocationsAssociatedCompany(intCurrentNumberOfLocations) = reader.ReadLine
            LineIn = reader.ReadLine
        End While
        reader.Close()
        FileName = "c:\PlantWatchConfig\pwPlant.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)
        intCurrentNumberOfPlants = 0
        ' Plant records are three lines: name, description and the name of the location the plant
        ' belongs to.
        LineIn = reader.ReadLine
        While Not (LineIn Is Nothing)
            intCurrentNumberOfPlants = intCurrentNumberOfPlants + 1
            strPlantName(intCurrentNumberOfPlants) = LineIn
            strPlantDescription(intCurrentNumberOfPlants) = reader.ReadLine
            strPlantsAssociatedLocation(intCurrentNumberOfPlants) = reader.ReadLine
            LineIn = reader.ReadLine
        End While
        reader.Close()
        FileName = "c:\PlantWatchConfig\pwLine.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)
        intCurrentNumberOfLines = 0
        ' Line records are three lines: name, description and the name of the plant the line
        ' belongs to.
        LineIn = reader.ReadLine
        While Not (LineIn Is Nothing)
            intCurrentNumberOfLines = intCurrentNumberOfLines + 1
            strLineName(intCurrentNumberOfLines) = LineIn
            strLineDescription(intCurrentNumberOfLines) = reader.ReadLine
            strLinesAssociatedPlant(intCurrentNumberOfLines) = reader.ReadLine
            LineIn = reader.ReadLine
        End While
        reader.Close()
        FileName = "c:\PlantWatchConfig\pwStation.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)
        intCurrentNumberOfStations = 0
        ' Station records are three lines: name, description and the name of the line the station
        ' belongs to.
        LineIn = reader.ReadLine
        While Not (LineIn Is Nothing)
            intCurrentNumberOfStations = intCurrentNumberOfStations + 1
            strStationName(intCurrentNumberOfStations) = LineIn
            strStationDescription(intCurrentNumberOfStations) = reader.ReadLine
            strStationsAssociatedLine(intCurrentNumberOfStations) = reader.ReadLine
            LineIn = reader.ReadLine
        End While
        reader.Close()
        ' The search starts at index 0 and stops at the first match, so with duplicate names the
        ' lowest index wins. If the saved name is gone, the loop ends without assigning anything.
        ' The selection index then keeps its old number, which may now point at a different record
        ' or lie above the new count.
        For I = 0 To intCurrentNumberOfEntitys
            If (strEntityName(I) = CurrentEntity) Then
                intCurrentEntityIndex = I
                Exit For
            End If
        Next
        ' The same first-match lookup is repeated for location, plant, line and station. Each
        ' searches its own freshly loaded count and leaves its index unchanged when the saved name
        ' is not found.
        For I = 0 To intCurrentNumberOfLocations
            If (strLocationName(I) = CurrentLocation) Then
                intCurrentLocationIndex = I
                Exit For
            End If
        Next
        For I = 0 To intCurrentNumberOfPlants
            If (strPlantName(I) = CurrentPlant) Then
                intCurrentPlantIndex = I
                Exit For
            End If
        Next
        For I = 0 To intCurrentNumberOfLines
            If (strLineName(I) = CurrentLine) Then
                intCurrentLineIndex = I
                Exit For
            End If
        Next
        For I = 0 To intCurrentNumberOfStations
            If (strStationName(I) = CurrentStation) Then
                intCurrentStationIndex = I
                Exit For
            End If
        Next
        FileName = "c:\PlantWatchConfig\pwBOMPart.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)
        ' Part number records are seven lines: name, description, company, then the active,
        ' production, prototype and serialized flags. All are kept as the raw text read, with no
        ' conversion or checking here.
        intCurrentNumberOfPartnumbers = 0
        LineIn = reader.ReadLine
        While (LineIn IsNot Nothing)
            intCurrentNumberOfPartnumbers = intCurrentNumberOfPartnumbers + 1
            strPartnumberName(intCurrentNumberOfPartnumbers) = LineIn
            strPartnumberDescription(intCurrentNumberOfPartnumbers) = reader.ReadLine
            strPartnumberCompany(intCurrentNumberOfPartnumbers) = reader.ReadLine
            strPartnumberIsActive(intCurrentNumberOfPartnumbers) = reader.ReadLine
            strPartnumberIsProduction(intCurrentNumberOfPartnumbers) = reader.ReadLine
            strPartnumberIsPrototype(intCurrentNumberOfPartnumbers) = reader.ReadLine
            strPartnumberIsSerialized(intCurrentNumberOfPartnumbers) = reader.ReadLine
            LineIn = reader.ReadLine
        End While
        reader.Close()
        FileName = "c:\PlantWatchConfig\pwBOMsubpart.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)
        intCurrentNumberOfPartnumberSubparts = 0
        ' Subpart records are three lines. The first is the parent part association, which also
        ' serves as the end-of-file test, followed by the subpart and its quantity kept as text.
        LineIn = reader.ReadLine
        While Not (LineIn Is Nothing)
            intCurrentNumberOfPartnumberSubparts = intCurrentNumberOfPartnumberSubparts + 1
            strPartnumberSubpartPartAssociation(intCurrentNumberOfPartnumberSubparts) = LineIn
            strPartnumberSubpart(intCurrentNumberOfPartnumberSubparts) = reader.ReadLine
            strPartnumberSubpartQuantity(intCurrentNumberOfPartnumberSubparts) = reader.ReadLine
            LineIn = reader.ReadLine
        End While
        reader.Close()
        FileName = "c:\PlantWatchConfig\pwBOMAttribute.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)
        intCurrentNumberOfPartnumberAttributes = 0
        ' Attribute records are three lines: the part the attribute belongs to, then the attribute
        ' name and its description.
        LineIn = reader.ReadLine
        While Not (LineIn Is Nothing)
            intCurrentNumberOfPartnumberAttributes = intCurrentNumberOfPartnumberAttributes + 1
            strPartnumberAttributePartAssociation(intCurrentNumberOfPartnumberAttributes) = LineIn
            strPartnumberAttributeName(intCurrentNumberOfPartnumberAttributes) = reader.ReadLine
            strPartnumberAttributeDescription(intCurrentNumberOfPartnumberAttributes) = reader.ReadLine
            LineIn = reader.ReadLine
        End While
        reader.Close()
        FileName = "c:\PlantWatchConfig\pwRtEf_Routes.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)
        intCurrentNumberOfRtEf_Routes = 0
        ' Route records are three lines: route name, description and route version, all stored as
        ' text.
        LineIn = reader.ReadLine
        While Not (LineIn Is Nothing)
            intCurrentNumberOfRtEf_Routes = intCurrentNumberOfRtEf_Routes + 1
            strRtEf_Route_Name(intCurrentNumberOfRtEf_Routes) = LineIn
            strRtEf_Route_Desc(intCurrentNumberOfRtEf_Routes) = reader.ReadLine
            strRtEf_Route_Version(intCurrentNumberOfRtEf_Routes) = reader.ReadLine
            LineIn = reader.ReadLine
        End While
        reader.Close()
        FileName = "c:\PlantWatchConfig\pwRtEf_Operations.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)
        intCurrentNumberOfRtEf_Operations = 0
        ' Operation records are only two lines, name and description, so a file written with extra
        ' fields per operation would shift every following record.
        LineIn = reader.ReadLine
        While Not (LineIn Is Nothing)
            intCurrentNumberOfRtEf_Operations = intCurrentNumberOfRtEf_Operations + 1
            strRtEf_Operation_Name(intCurrentNumberOfRtEf_Operations) = LineIn
            strRtEf_Operation_Desc(intCurrentNumberOfRtEf_Operations) = reader.ReadLine
            LineIn = reader.ReadLine
        End While
        reader.Close()
        FileName = "c:\PlantWatchConfig\pwRtEf_RouteOps.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)
        intCurrentNumberOfRtEf_RouteOps = 0
        ' Route-operation records are twelve lines: name, description, route name, operation name,
        ' station name, cycle time, then five transfer settings. Routes, operations and stations
        ' are referred to by name, so the text must match names loaded from the earlier files for
        ' the links to resolve.
        LineIn = reader.ReadLine
        While Not (LineIn Is Nothing)
            intCurrentNumberOfRtEf_RouteOps = intCurrentNumberOfRtEf_RouteOps + 1
            strRtEf_RouteOp_Name(intCurrentNumberOfRtEf_RouteOps) = LineIn
            strRtEf_RouteOp_Desc(intCurrentNumberOfRtEf_RouteOps) = reader.ReadLine
            strRtEf_RouteOp_RouteName(intCurrentNumberOfRtEf_RouteOps) = reader.ReadLine
            strRtEf_RouteOp_OperationName(intCurrentNumberOfRtEf_RouteOps) = reader.ReadLine
            strRtEf_RouteOp_StationName(intCurrentNumberOfRtEf_RouteOps) = reader.ReadLine
            strRtEf_RouteOp_CycleTime(intCurrentNumberOfRtEf_RouteOps) = reader.ReadLine
            strRtEf_RouteOp_XToScrap(intCurrentNumberOfRtEf_RouteOps) = reader.ReadLine
            strRtEf_RouteOp_XToNewRoute(intCurrentNumberOfRtEf_RouteOps) = reader.ReadLine
            strRtEf_RouteOp_XFromOtherRoute(intCurrentNumberOfRtEf_RouteOps) = reader.ReadLine
            strRtEf_RouteOp_XFromOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = reader.ReadLine
            strRtEf_RouteOp_XOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = reader.ReadLine
            LineIn = reader.ReadLine
        End While
        reader.Close()
        FileName = "c:\PlantWatchConfig\pwRtEf_SourceOps.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)
        intCurrentNumberOfRtEf_SourceOps = 0
        ' Source-operation records are two lines: the route operation they belong to, read first
        ' and used for the end test, then the source operation itself.
        LineIn = reader.ReadLine
        While Not (LineIn Is Nothing)
            intCurrentNumberOfRtEf_SourceOps = intCurrentNumberOfRtEf_SourceOps + 1
            strRtEf_SourceOp_AssociatedRouteOp(intCurrentNumberOfRtEf_SourceOps) = LineIn
            strRtEf_SourceOp(intCurrentNumberOfRtEf_SourceOps) = reader.ReadLine
            LineIn = reader.ReadLine
        End While
        reader.Close()

        ' Dir returns an empty string when nothing matches, so this optional file is skipped when
        ' absent. In that case the network client settings keep their previous values. When
        ' present, exactly four lines are read: enabled flag, server IP, transmit port and receive
        ' port.
        If Dir("c:\PlantWatchConfig\pwServerConnections.txt") <> "" Then
            FileName = "c:\PlantWatchConfig\pwServerConnections.txt"
            ReadInConfig_DebugData = "Opening " & FileName
            reader = New StreamReader(FileName)
            strNetworkClient_Enabled = reader.ReadLine
            strNetworkClient_Server_IPAddress = reader.ReadLine
            strNetworkClient_Server_TransmitPort = reader.ReadLine
            strNetworkClient_Server_ReceivePort = reader.ReadLine
            reader.Close()
        End If

        ' An optional logging setup of eight flag lines, read in fixed order and kept as text.
        ' When the file is missing, every logging flag keeps whatever value it had before this
        ' call.
        If Dir("c:\PlantWatchConfig\pwDebugLoggingSetup.txt") <> "" Then

            FileName = "c:\PlantWatchConfig\pwDebugLoggingSetup.txt"
            ReadInConfig_DebugData = "Opening " & FileName
            reader = New StreamReader(FileName)
            strLogging_Enabled = reader.ReadLine
            strLogging_KeepLogFileOpen = reader.ReadLine
            strLogging_LogicChart_Enabled = reader.ReadLine
            strLogging_DetailedLogicChart_Enabled = reader.ReadLine
            strLogging_Stack_Enabled = reader.ReadLine
            strLogging_Device_Enabled = reader.ReadLine
            strLogging_Variable_Enabled = reader.ReadLine
            strLogging_NetworkClient_Enabled = reader.ReadLine
            reader.Close()
        End If

        FileName = "c:\PlantWatchConfig\pwUsers.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)
        ' The users file begins with one line that is read and not kept, followed by the user
        ' count. Assigning the count text to an Integer converts it implicitly. A non-numeric or
        ' empty count raises an error into the handler, and a count of 0 reads no users.
        LoadString = reader.ReadLine
        LoadString = reader.ReadLine
        intCurrentNumberOf_SecurityUsers = LoadString
        ' Each user takes exactly 13 lines: name, password, timeout period and ten assigned-level
        ' lines, whether or not all ten levels are used.
        For Idx = 1 To intCurrentNumberOf_SecurityUsers
            Security_User_Name(Idx) = reader.ReadLine
            Security_User_Password(Idx) = reader.ReadLine
            Security_User_TimeoutPeriod(Idx) = reader.ReadLine
            ' Counts the level lines that are not empty. At end of file ReadLine returns Nothing,
            ' which VB string comparison treats as equal to an empty string, so missing lines
            ' count as unused. The count does not record which slots are filled. Example:
            ' Operator, blank, Supervisor and seven blanks give 2 even though the used slots are 1
            ' and 3.
            Counter = 0
            For SubIdx = 1 To 10
                Security_User_AssignedLevels(Idx, SubIdx) = reader.ReadLine
                If Security_User_AssignedLevels(Idx, SubIdx) <> "" Then
                    Counter = Counter + 1
                End If
            Next
            Security_User_NumberOfAssignedLevels(Idx) = Counter
        Next
        reader.Close()
        FileName = "c:\PlantWatchConfig\pwSecurityLevels.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)
        intNumberOfUsedSecuritylevels = 0

        ' The security levels file always holds ten name and description pairs, 20 lines in all.
        ' The used count includes every non-empty name wherever it falls. It matches the highest
        ' used slot only when the used slots run without gaps from 1.
        For SubIdx = 1 To 10
            Security_Level_Name(SubIdx) = reader.ReadLine
            Security_Level_Description(SubIdx) = reader.ReadLine
            If Security_Level_Name(SubIdx) <> "" Then
                intNumberOfUsedSecuritylevels = intNumberOfUsedSecuritylevels + 1
            End If
        Next
        reader.Close()

        ' Optional screen defaults, 16 lines. They are resolution width, height and full-screen
        ' flag, four foreground and background colors, then font name, size and bold flag for the
        ' small, medium and large fonts. If the file is absent, every one of these keeps its
        ' previous value.
        If Dir("c:\PlantWatchConfig\pwScreenDefaults.txt") <> "" Then

            FileName = "c:\PlantWatchConfig\pwScreenDefaults.txt"
            ReadInConfig_DebugData = "Opening " & FileName
            reader = New StreamReader(FileName)
            strGUIResolutionWidth = reader.ReadLine
            strGUIResolutionHeight = reader.ReadLine
            strGUIFullScreenResolution = reader.ReadLine
            strGUIMainFormFGColor = reader.ReadLine
            strGUIMainFormBGColor = reader.ReadLine
            strGUIMainFormButtonFGColor = reader.ReadLine
            strGUIMainFormButtonBGColor = reader.ReadLine
            strGUISmallFontName = reader.ReadLine
            strGUISmallFontSize = reader.ReadLine
            strGUISmallFontBold = reader.ReadLine
            strGUIMediumFontName = reader.ReadLine
            strGUIMediumFontSize = reader.ReadLine
            strGUIMediumFontBold = reader.ReadLine
            strGUILargeFontName = reader.ReadLine
            strGUILargeFontSize = reader.ReadLine
            strGUILargeFontBold = reader.ReadLine
            reader.Close()
        End If

        FileName = "c:\PlantWatchConfig\pwLogic.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)
        ' Logic charts are the largest records. Each chart has seven header lines: name,
        ' description, station, associated device name, control-characters enabled flag, prefix
        ' and suffix. These are followed by exactly 30 cell blocks.
        intCurrentNumberOfLogics = 0
        LineIn = reader.ReadLine
        While (LineIn IsNot Nothing)
            intCurrentNumberOfLogics = intCurrentNumberOfLogics + 1
            If intCurrentNumberOfLogics = 48 Then intCurrentNumberOfLogics = 48
            strLogicName(intCurrentNumberOfLogics) = LineIn
            strLogicDescription(intCurrentNumberOfLogics) = reader.ReadLine
            strLogicStation(intCurrentNumberOfLogics) = reader.ReadLine
            strLogicAssociatedDeviceName(intCurrentNumberOfLogics) = reader.ReadLine
            strLogicControlCharsEnabled(intCurrentNumberOfLogics) = reader.ReadLine
            strLogicControlCharsPrefix(intCurrentNumberOfLogics) = reader.ReadLine
            strLogicControlCharsSuffix(intCurrentNumberOfLogics) = reader.ReadLine
            ' Every chart carries all 30 cell blocks, even unused ones. Each block opens with a
            ' line read into LoadString and discarded, then the cell's name, description and type.
            ' The type then decides how many more lines belong to the cell. A type matching none
            ' of the tests below reads no further lines, and the next block follows at once.
            For SubIdx = 1 To 30
                LoadString = reader.ReadLine
                strLogicCellName(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                strLogicCellDescription(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                ' The type is compared to exact strings in each test below. If a saved type does
                ' not match the string its writer used, that cell's specific lines are left unread
                ' and every later field in the file is shifted. The line counts in each branch
                ' must stay in step with the code that writes this file.
                strLogicCellType(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine

                'Add New Action Cells here for load data
                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "ActionBirth" Then
                    ' ActionBirth cells read 13 more lines. These are mostly pairs of a _Type line
                    ' and its value: part number, producer, serial number, serial array start
                    ' index and length, and lot quantity. The status variable name comes last.
                    strLogicCell_Birth_PartNumber_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Birth_PartNumber(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Birth_PartProducer_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Birth_PartProducer(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Birth_PartSerialNumber(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayLength(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Birth_LotQuantity_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Birth_LotQuantity(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Birth_StatusVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If
                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "ActionLotManagement" Then
                    ' ActionLotManagement cells read 12 more lines. Type and value pairs for part
                    ' number, producer, serial number and lot quantity come first, then the
                    ' action, the auto-birth flag, the result variable and the status variable.
                    strLogicCell_LotManagement_PartNumber_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_LotManagement_PartNumber(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_LotManagement_PartProducer_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_LotManagement_PartProducer(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_LotManagement_PartSerialNumber_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_LotManagement_PartSerialNumber(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_LotManagement_LotQuantity_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_LotManagement_LotQuantity(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_LotManagement_Action(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_LotManagement_AutoBirth(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_LotManagement_ResultVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_LotManagement_StatusVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If
                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "ActionConsumeMaterial" Then
                    ' ActionConsumeMaterial cells read 14 more lines. They cover the consumed part
                    ' number and serial number with array start and length pairs, a BOM check
                    ' flag, the parent part number and serial number pairs, and the status
                    ' variable.
                    strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_PartNumber(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Consume_BOMCheck(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Consume_Parent_PartNumber_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Consume_Parent_PartNumber(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Consume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Consume_Parent_SerialNumber(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Consume_StatusVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If
                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "ActionUnconsumeMaterial" Then
                    ' ActionUnconsumeMaterial cells read 10 more lines. The mode comes first, then
                    ' type and value pairs for the unconsumed part and serial and for the parent
                    ' part and serial, then the status variable.
                    strLogicCell_Unconsume_Mode(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Unconsume_Parent_PartNumber_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Unconsume_Parent_PartNumber(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Unconsume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Unconsume_Parent_SerialNumber(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Unconsume_StatusVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If
                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "ActionCollectDataPoint" Then
                    ' ActionCollectDataPoint cells read 17 more lines. These are type and value
                    ' pairs for the value, its array start and length, the name and its array
                    ' start and length, part number and serial number, followed by the status
                    ' variable.
                    strLogicCell_CollectDataPoint_Value_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_CollectDataPoint_Value(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayLength_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayLength(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_CollectDataPoint_Name_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_CollectDataPoint_Name(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayLength_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayLength(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_CollectDataPoint_PartNumber_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_CollectDataPoint_PartNumber(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_CollectDataPoint_PartSerialNumber_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_CollectDataPoint_PartSerialNumber(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_CollectDataPoint_StatusVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If
                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "ActionPartXfer" Then
                    ' ActionPartXfer cells read 10 more lines: transfer type, two check flags,
                    ' route and route operation names, part number and serial number pairs, then
                    ' the status variable.
                    strLogicCell_PartXfer_XferType(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_PartXfer_CheckCurrentLocation(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_PartXfer_CheckPartRouteAccess(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_PartXfer_Route(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_PartXfer_RouteOp(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_PartXfer_PartNumber_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_PartXfer_PartNumber(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_PartXfer_PartSerialNumber_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_PartXfer_PartSerialNumber(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_PartXfer_StatusVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "If" Then
                    ' If cells read seven more lines: source type and source, compare operator,
                    ' the two Contains helper variables (start position and instance count), and
                    ' the compared-to type and value.
                    strLogicCell_If_Source_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_If_Source_(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_If_CompareOperator(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_If_ContainsStartPositionVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_If_ContainsInstanceCountVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_If_ComparedTo_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_If_ComparedTo(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "IfThen" Then
                    ' IfThen cells read nine more lines. They are the source pair, compare
                    ' operator and compared-to pair, followed by a result source pair, result
                    ' operator and the output variable the result goes to.
                    strLogicCell_IfThen_Source_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_IfThen_Source_(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_IfThen_CompareOperator(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_IfThen_ComparedTo_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_IfThen_ComparedTo(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_IfThen_ResultSource_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_IfThen_ResultSource_(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_IfThen_ResultOperator(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_IfThen_ResultOutputVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "Math" Then
                    ' Math cells read 12 more lines: source pair with its array index pair, a
                    ' second source pair, operator, target variable with its array index pair, and
                    ' the clear start index and length.
                    strLogicCell_Math_Source_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Math_Source(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Math_Source_ArrayIndex_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Math_Source_ArrayIndex(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Math_Source2_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Math_Source2(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Math_Operator(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Math_Variable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Math_Variable_ArrayIndex_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Math_Variable_ArrayIndex(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Math_ClearStartIndex(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_Math_ClearLength(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "FileManager" Then
                    ' FileManager cells read 21 more lines. Source and destination each have
                    ' prefix, body and suffix type and value pairs; then come the operator,
                    ' directory search pattern, status variable, and the result variable with its
                    ' array start and length pairs.
                    strLogicCell_FileManager_SourcePrefix_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_SourcePrefix(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_Source_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_Source(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_SourceSuffix_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_SourceSuffix(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_DestPrefix_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_DestPrefix(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_Dest_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_Dest(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_DestSuffix_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_DestSuffix(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_Operator(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_DirSearchPattern(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_StatusVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_ResultVariable_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_ResultVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayLength(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If
                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "DBBrowser" Then
                    ' DBBrowser cells get a running number from CurrentNumberOfDBBrowsers. This
                    ' method increments that counter but never resets it, so numbering continues
                    ' from whatever value it held on entry. The number is stored on the cell as
                    ' text in ChildIndex. The owning chart and cell are stored under the same
                    ' number, so child rows can be traced back to their cell.
                    CurrentNumberOfDBBrowsers = CurrentNumberOfDBBrowsers + 1
                    strLogicCell_DBBrowser_ChildIndex(intCurrentNumberOfLogics, SubIdx) = CStr(CurrentNumberOfDBBrowsers)
                    strLogicCell_DBBrowser_AssociatedLogicChart(CurrentNumberOfDBBrowsers) = intCurrentNumberOfLogics
                    strLogicCell_DBBrowser_AssociatedLogicCell(CurrentNumberOfDBBrowsers) = SubIdx
                    ' After numbering, twelve header lines are read: connection, database, table,
                    ' command, arrays-used flag, array start and array length type and value
                    ' pairs, use-result flag, result variable and child count.
                    strLogicCell_DBBrowser_DatabaseConnection(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_DBBrowser_Database(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_DBBrowser_Table(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_DBBrowser_Command(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_DBBrowser_ArraysAreUsed(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_DBBrowser_ArrayStart_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_DBBrowser_ArrayStart_Value(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_DBBrowser_ArrayLength_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_DBBrowser_ArrayLength_Value(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_DBBrowser_UseResultVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_DBBrowser_ResultVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    ' The child count is converted with CInt, so a non-numeric value raises an
                    ' error into the handler, while 0 reads no children. Each child is six lines
                    ' stored under the browser's running number rather than under chart and cell.
                    ' Example: a child count of 3 reads 18 lines.
                    For Idx = 1 To CInt(strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, SubIdx))
                        strLogicCell_DBBrowserChild_Variable(CurrentNumberOfDBBrowsers, Idx) = reader.ReadLine
                        strLogicCell_DBBrowserChild_Column(CurrentNumberOfDBBrowsers, Idx) = reader.ReadLine
                        strLogicCell_DBBrowserChild_ColumnType(CurrentNumberOfDBBrowsers, Idx) = reader.ReadLine
                        strLogicCell_DBBrowserChild_ColumnLength(CurrentNumberOfDBBrowsers, Idx) = reader.ReadLine
                        strLogicCell_DBBrowserChild_Operator(CurrentNumberOfDBBrowsers, Idx) = reader.ReadLine
                        strLogicCell_DBBrowserChild_Condition(CurrentNumberOfDBBrowsers, Idx) = reader.ReadLine
                    Next
                End If
                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "StoredProcedure" Then
                    ' Stored procedure cells are numbered the same way from
                    ' intCurrentNumberOfStoredProcedures, which is also not reset here. The cell
                    ' keeps the running number in ChildIndex, and the chart and cell are recorded
                    ' under that number for the reverse lookup.
                    intCurrentNumberOfStoredProcedures = intCurrentNumberOfStoredProcedures + 1
                    strLogicCell_StoredProcedure_ChildIndex(intCurrentNumberOfLogics, SubIdx) = intCurrentNumberOfStoredProcedures
                    strLogicCell_StoredProcedure_AssociatedLogicChart(intCurrentNumberOfStoredProcedures) = intCurrentNumberOfLogics
                    strLogicCell_StoredProcedure_AssociatedLogicCell(intCurrentNumberOfStoredProcedures) = SubIdx

                    ' Five header lines are read: database connection, procedure name, input
                    ' count, result count and status. The two counts decide how many child lines
                    ' follow.
                    strLogicCell_StoredProcedure_DatabaseConnection(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_StoredProcedure_Name(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_StoredProcedure_Status(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine

                    ' Each input is five lines and each result is three, both stored under the
                    ' procedure's running number. Example: 2 inputs and 1 result read 10 lines and
                    ' then 3 more after the header. Both counts go through CInt, so non-numeric
                    ' text ends the load in the handler.
                    For Idx = 1 To CInt(strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, SubIdx))
                        strLogicCell_StoredProcedureChild_Input_Name(intCurrentNumberOfStoredProcedures, Idx) = reader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataSourceType(intCurrentNumberOfStoredProcedures, Idx) = reader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataSource(intCurrentNumberOfStoredProcedures, Idx) = reader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataType(intCurrentNumberOfStoredProcedures, Idx) = reader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataLength(intCurrentNumberOfStoredProcedures, Idx) = reader.ReadLine
                    Next


                    For Idx = 1 To CInt(strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, SubIdx))
                        strLogicCell_StoredProcedureChild_Result_Name(intCurrentNumberOfStoredProcedures, Idx) = reader.ReadLine
                        strLogicCell_StoredProcedureChild_Result_DataType(intCurrentNumberOfStoredProcedures, Idx) = reader.ReadLine
                        strLogicCell_StoredProcedureChild_Result_Variable(intCurrentNumberOfStoredProcedures, Idx) = reader.ReadLine
                    Next
                End If
                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "PrintBarcode" Then
                    ' Print barcode cells are numbered from intCurrentNumberOfPrintBarCodes, which
                    ' is likewise carried over rather than reset. The cell keeps the number in
                    ' ChildIndex, and the chart and cell are recorded under it.
                    intCurrentNumberOfPrintBarCodes = intCurrentNumberOfPrintBarCodes + 1
                    strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, SubIdx) = intCurrentNumberOfPrintBarCodes
                    strLogicCell_PrintBarcode_AssociatedLogicChart(intCurrentNumberOfPrintBarCodes) = intCurrentNumberOfLogics
                    strLogicCell_PrintBarcode_AssociatedLogicCell(intCurrentNumberOfPrintBarCodes) = SubIdx

                    strLogicCell_PrintBarcode_PrinterName(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    ' Counter takes back the running number just assigned, and all field rows for
                    ' this cell go in that row of the child arrays. Example: the third barcode
                    ' cell counted gets 3, so its fields land in row 3.
                    Counter = CInt(strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, SubIdx))

                    ' Each field starts with six lines: name, field type, X, Y, source type and
                    ' source. Text then adds four lines, "Data Matrix" adds eight, "Code 39" five
                    ' and "Box" five; any other field type adds none. Example: a Text field and a
                    ' Box field together take 10 plus 11, or 21 lines.
                    For Idx = 1 To CInt(strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, SubIdx))
                        strLogicCell_PrintBarcodeChild_FieldName(Counter, Idx) = reader.ReadLine
                        strLogicCell_PrintBarcodeChild_FieldType(Counter, Idx) = reader.ReadLine
                        strLogicCell_PrintBarcodeChild_PositionX(Counter, Idx) = reader.ReadLine
                        strLogicCell_PrintBarcodeChild_PositionY(Counter, Idx) = reader.ReadLine
                        strLogicCell_PrintBarcodeChild_SourceType(Counter, Idx) = reader.ReadLine
                        strLogicCell_PrintBarcodeChild_Source(Counter, Idx) = reader.ReadLine
                        If strLogicCell_PrintBarcodeChild_FieldType(Counter, Idx) = "Text" Then
                            strLogicCell_PrintBarcodeChild_Text_FontName(Counter, Idx) = reader.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Orientation(Counter, Idx) = reader.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Height(Counter, Idx) = reader.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Width(Counter, Idx) = reader.ReadLine
                        End If
                        If strLogicCell_PrintBarcodeChild_FieldType(Counter, Idx) = "Data Matrix" Then
                            strLogicCell_PrintBarcodeChild_DMX_Orientation(Counter, Idx) = reader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_CellHeight(Counter, Idx) = reader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_ECC(Counter, Idx) = reader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_Columns(Counter, Idx) = reader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_Rows(Counter, Idx) = reader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_CharSet(Counter, Idx) = reader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_NonPrintableFlag(Counter, Idx) = reader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_AspectRatio(Counter, Idx) = reader.ReadLine
                        End If
                        If strLogicCell_PrintBarcodeChild_FieldType(Counter, Idx) = "Code 39" Then
                            strLogicCell_PrintBarcodeChild_C39_Orientation(Counter, Idx) = reader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_CheckDigit(Counter, Idx) = reader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_Height(Counter, Idx) = reader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_PrintText(Counter, Idx) = reader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(Counter, Idx) = reader.ReadLine

                        End If
                        If strLogicCell_PrintBarcodeChild_FieldType(Counter, Idx) = "Box" Then
                            strLogicCell_PrintBarcodeChild_Box_Width(Counter, Idx) = reader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_Height(Counter, Idx) = reader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_LineThickness(Counter, Idx) = reader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_LineColor(Counter, Idx) = reader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_CornerRoundness(Counter, Idx) = reader.ReadLine

                        End If
                    Next
                End If
                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "SubString" Then
                    strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "SubString"
                End If

                ' SubString cells read seven more lines: source type and value, start character
                ' type and value, length type and value, and the destination variable.
                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "SubString" Or strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "SubString" Then
                    strLogicCell_SubString_Source_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_SubString_Source(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_SubString_StartChar_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_SubString_StartChar(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_SubString_Length_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_SubString_Length(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_SubString_Dest(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If
                ' List cells read eight more lines: source pair, default value pair, operation,
                ' array variable, length and output variable.
                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "List" Then
                    strLogicCell_List_Source_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_List_Source(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_List_DefaultValue_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_List_DefaultValue(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_List_Operation(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_List_ArrayVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_List_Length(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_List_OutputVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If

                'this will read in updates made as 3.55
                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "ActionWriteToDevice" Then
                    ' ActionWriteToDevice cells read eight more lines. They are prefix, source and
                    ' suffix type and value pairs, an add-CRLF flag, and the name of the target
                    ' device.
                    strLogicCell_WriteToDevice_Prefix_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToDevice_Prefix(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToDevice_Source_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToDevice_Source(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToDevice_Suffix_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToDevice_Suffix(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToDevice_Addcrlf(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToDevice_Device(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If
                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "ActionWriteToOPC" Then
                    ' ActionWriteToOPC cells read nine more lines. Prefix, source and suffix pairs
                    ' come first, then server name, server description and item address.
                    strLogicCell_WriteToOPC_Prefix_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToOPC_Prefix(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToOPC_Source_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToOPC_Source(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToOPC_Suffix_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToOPC_Suffix(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToOPC_ServerName(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToOPC_ServerDesc(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToOPC_ItemAddress(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "ActionWriteToIO" Then
                    ' ActionWriteToIO cells read five more lines: source type and value, then
                    ' rack, slot and output numbers kept as text.
                    strLogicCell_WriteToIO_Source_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToIO_Source(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToIO_Rack(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToIO_Slot(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToIO_Output(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If

                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "ActionWriteToFile" Then
                    ' ActionWriteToFile cells read ten more lines: value pair, append flag, path,
                    ' file name and extension type and value pairs, and an add-CRLF flag.
                    strLogicCell_WriteToFile_Value_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToFile_Value(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToFile_Append(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToFile_FileSpecPath_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToFile_FileSpecPath(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFilename_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFilename(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFileextension_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFileextension(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_WriteToFile_Addcrlf(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If
                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "ActionReadFromFile" Then
                    ' ActionReadFromFile cells read twelve more lines. They are the result
                    ' variable with its array start and length pairs, then path, file name and
                    ' extension type and value pairs.
                    strLogicCell_ReadFromFile_ResultVariable_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayLength(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecPath_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecPath(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFilename_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFilename(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFileextension_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFileextension(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If
                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "ActionTriggerExe" Then
                    ' ActionTriggerExe cells read ten more lines. Path and name type and value
                    ' pairs come first, then extension, window style, argument pair, use-result
                    ' flag and result variable.
                    strLogicCell_TriggerExe_Path_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_TriggerExe_Path(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_TriggerExe_Name_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_TriggerExe_Name(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_TriggerExe_Extension(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_TriggerExe_WindowStyle(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_TriggerExe_Argument_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_TriggerExe_Argument(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_TriggerExe_UseResultVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_TriggerExe_ResultVariable(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If
                If strLogicCellType(intCurrentNumberOfLogics, SubIdx) = "ScreenControl" Then
                    ' ScreenControl cells read three more lines: the action, followed by a source
                    ' type and source value.
                    strLogicCell_ScreenControl_Action(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_ScreenControl_Source_Type(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                    strLogicCell_ScreenControl_Source(intCurrentNumberOfLogics, SubIdx) = reader.ReadLine
                End If

            Next
            ' Once all 30 cells are read, CheckForDuplicateLogicChartOnLoad is asked about the
            ' chart just stored. When it returns True, a message names the chart and the count
            ' drops by one, so the next chart read overwrites that slot. If the duplicate was the
            ' last chart, its data stays in the arrays just above the count.
            If CheckForDuplicateLogicChartOnLoad(intCurrentNumberOfLogics, strLogicName(intCurrentNumberOfLogics)) Then
                MsgBox("Duplicate Logic Chart Name: {" & strLogicName(intCurrentNumberOfLogics) & "}")
                intCurrentNumberOfLogics = intCurrentNumberOfLogics - 1
            End If
            ' The next chart's name is read only after the full 30-cell chart is consumed. Its
            ' Nothing result at end of file ends the loop.
            LineIn = reader.ReadLine
        End While
        reader.Close()
        FileName = "c:\PlantWatchConfig\pwDevice.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)

        intCurrentNumberOfDevices = 0
        ' Device records start with five common lines: name, description, type, station and
        ' disabled flag. More lines follow by type: Interval 1, Variable 2, Socket 13, COMPort 8,
        ' ReadFromFile 5. Any other type adds none.
        LineIn = reader.ReadLine
        While (LineIn IsNot Nothing)
            intCurrentNumberOfDevices = intCurrentNumberOfDevices + 1
            strDeviceName(intCurrentNumberOfDevices) = LineIn
            strDeviceDescription(intCurrentNumberOfDevices) = reader.ReadLine
            strDeviceType(intCurrentNumberOfDevices) = reader.ReadLine
            strDeviceStation(intCurrentNumberOfDevices) = reader.ReadLine
            strDeviceDisabled(intCurrentNumberOfDevices) = reader.ReadLine
            If strDeviceType(intCurrentNumberOfDevices) = "Interval" Then
                strDevice_Interval_Sec(intCurrentNumberOfDevices) = reader.ReadLine
            End If
            If strDeviceType(intCurrentNumberOfDevices) = "Variable" Then
                strDevice_Variable_AssociatedVariable(intCurrentNumberOfDevices) = reader.ReadLine
                strDevice_Variable_TriggerOnChangetoZero(intCurrentNumberOfDevices) = reader.ReadLine
            End If
            If strDeviceType(intCurrentNumberOfDevices) = "Socket" Then
                strDevice_Socket_PortID(intCurrentNumberOfDevices) = reader.ReadLine
                strDevice_Socket_IPAddress(intCurrentNumberOfDevices) = reader.ReadLine
                LoadString = reader.ReadLine
                ' Each search-method flag is stored as True only when its line is exactly "y". Any
                ' other text, including an empty or missing line, stores False.
                If LoadString = "y" Then
                    bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = False
                End If
                LoadString = reader.ReadLine
                ' IsNumeric guards the number-of-characters line. Numeric text is converted on
                ' assignment; anything else shows a message and the load carries on, leaving that
                ' array element with its previous value. The line is consumed either way, so the
                ' following fields stay aligned.
                If IsNumeric(LoadString) Then
                    intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfDevices) = LoadString
                Else
                    MsgBox("error nonumeric searchmethodNumberOFChars count" & LoadString)
                End If
                LoadString = reader.ReadLine
                If LoadString = "y" Then
                    bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = False
                End If
                strDevice_Socket_SearchMethodPrefix_Prefix(intCurrentNumberOfDevices) = reader.ReadLine

                LoadString = reader.ReadLine
                If LoadString = "y" Then
                    bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = False
                End If
                strDevice_Socket_SearchMethodSuffix_Suffix(intCurrentNumberOfDevices) = reader.ReadLine
                ' The remaining five Socket lines are the use-command-and-status flag, then the
                ' start command, stop command, status and last-error-message variable names.
                strDevice_Socket_UseCommandAndStatusVariables(intCurrentNumberOfDevices) = reader.ReadLine
                strDevice_Socket_StartCommandVariable(intCurrentNumberOfDevices) = reader.ReadLine
                strDevice_Socket_StopCommandVariable(intCurrentNumberOfDevices) = reader.ReadLine
                strDevice_Socket_StatusVariable(intCurrentNumberOfDevices) = reader.ReadLine
                strDevice_Socket_LastErrorMsgVariable(intCurrentNumberOfDevices) = reader.ReadLine

            End If
            If strDeviceType(intCurrentNumberOfDevices) = "COMPort" Then
                ' COMPort devices read the port ID and a port settings line, then the same three
                ' search methods as sockets. There are no command or status variable lines.
                strDevice_COMPort_PortID(intCurrentNumberOfDevices) = reader.ReadLine
                strDevice_COMPort_PortSettings(intCurrentNumberOfDevices) = reader.ReadLine
                LoadString = reader.ReadLine
                If LoadString = "y" Then
                    bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = False
                End If
                LoadString = reader.ReadLine
                ' Same numeric guard as for sockets: non-numeric text warns, keeps the old count
                ' value and still consumes the line.
                If IsNumeric(LoadString) Then
                    intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfDevices) = LoadString
                Else
                    MsgBox("error nonumeric searchmethodNumberOFChars count" & LoadString)
                End If
                LoadString = reader.ReadLine
                If LoadString = "y" Then
                    bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = False
                End If
                strDevice_COMPort_SearchMethodPrefix_Prefix(intCurrentNumberOfDevices) = reader.ReadLine

                LoadString = reader.ReadLine
                If LoadString = "y" Then
                    bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = False
                End If
                strDevice_COMPort_SearchMethodSuffix_Suffix(intCurrentNumberOfDevices) = reader.ReadLine
            End If
            If strDeviceType(intCurrentNumberOfDevices) = "ReadFromFile" Then
                ' ReadFromFile devices read five lines: file spec, search method, compare-to
                ' value, scan rate and the delete-after-read flag.
                strDevice_ReadFromFile_FileSpec(intCurrentNumberOfDevices) = reader.ReadLine
                strDevice_ReadFromFile_SearchMethod(intCurrentNumberOfDevices) = reader.ReadLine
                strDevice_ReadFromFile_CompareToValue(intCurrentNumberOfDevices) = reader.ReadLine
                strDevice_ReadFromFile_ScanRate(intCurrentNumberOfDevices) = reader.ReadLine
                strDevice_ReadFromFile_DeleteFileAfterRead(intCurrentNumberOfDevices) = reader.ReadLine
            End If
            LineIn = reader.ReadLine
        End While
        reader.Close()
        FileName = "c:\PlantWatchConfig\pwVariable.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)

        intCurrentNumberOfVars = 0

        ' Variable records are nine lines: name, description, type, array length, OPC group name,
        ' OPC address, IO rack, IO slot and IO input. Every field is read for every type, so
        ' unused fields still take a line.
        LineIn = reader.ReadLine
        While (LineIn IsNot Nothing)
            intCurrentNumberOfVars = intCurrentNumberOfVars + 1
            If intCurrentNumberOfVars = 87 Then
                I = I
            End If
            strVarName(intCurrentNumberOfVars) = LineIn
            strVarDescription(intCurrentNumberOfVars) = reader.ReadLine
            strVarType(intCurrentNumberOfVars) = reader.ReadLine
            If strVarType(intCurrentNumberOfVars) <> "OPC" And strVarType(intCurrentNumberOfVars) <> "Local" And strVarType(intCurrentNumberOfVars) <> "Array" Then
                I = I 'error condition. do nothing to avoid break
            End If
            strVarArrayLength(intCurrentNumberOfVars) = reader.ReadLine
            strVarOPCGroupName(intCurrentNumberOfVars) = reader.ReadLine
            strVarOPCAddress(intCurrentNumberOfVars) = reader.ReadLine
            strVarIORack(intCurrentNumberOfVars) = reader.ReadLine
            strVarIOSlot(intCurrentNumberOfVars) = reader.ReadLine
            strVarIOInput(intCurrentNumberOfVars) = reader.ReadLine
            LineIn = reader.ReadLine
        End While

        reader.Close()

        ' AddSystemVariables is called only after the file's variables are loaded and
        ' intCurrentNumberOfVars holds their count.
        AddSystemVariables()

        ' The IO file is optional. Its first line is the rack count, converted implicitly to an
        ' Integer. Each rack is five lines (disabled, number, IP, poll rate, timeout) followed by
        ' eight slot types. Example: 2 racks read 1 plus 2 times 13, or 27 lines.
        If Dir("c:\PlantWatchConfig\pwIO.txt") <> "" Then
            FileName = "c:\PlantWatchConfig\pwIO.txt"
            ReadInConfig_DebugData = "Opening " & FileName
            reader = New StreamReader(FileName)
            LoadString = reader.ReadLine()
            intCurrentNumberOfRacks = LoadString
            For Idx = 1 To intCurrentNumberOfRacks
                LoadString = reader.ReadLine()
                ' Trim strips spaces around each value, so padding in the file does not become
                ' part of the stored IO settings.
                strIORackDisabled(Idx) = Trim(LoadString)
                LoadString = reader.ReadLine()
                strIORackNumber(Idx) = Trim(LoadString)
                LoadString = reader.ReadLine()
                strIORackIP(Idx) = Trim(LoadString)
                LoadString = reader.ReadLine()
                strIORackReadInputsPollRate(Idx) = Trim(LoadString)
                LoadString = reader.ReadLine()
                strIORackCommunicationTimeout(Idx) = Trim(LoadString)
                For SubIdx = 1 To 8
                    LoadString = reader.ReadLine()
                    strIOSlotType(Idx, SubIdx) = Trim(LoadString)
                Next
            Next
            reader.Close()

        Else
            ' When the IO file is absent, only this informational message appears. The rack count
            ' and all IO arrays keep their earlier values.
            MsgBox("Not an error, but no pwIo.txt file")
        End If
        FileName = "c:\PlantWatchConfig\pwOPCGroups.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)
        intCurrentNumberOf_OPC_Groups = 0
        ' The OPC groups file begins with the OPC enabled flag. A second line is read into
        ' LoadString and not kept, and group records follow.
        strOPCEnabled = reader.ReadLine

        LoadString = reader.ReadLine
        LineIn = reader.ReadLine
        ' Each OPC group is five lines: name, description, server, server description and refresh
        ' rate. The server fields feed the distinct server list built at the end.
        While (LineIn IsNot Nothing)
            intCurrentNumberOf_OPC_Groups = intCurrentNumberOf_OPC_Groups + 1
            strOPC_Group_Name(intCurrentNumberOf_OPC_Groups) = LineIn
            strOPC_Group_Description(intCurrentNumberOf_OPC_Groups) = reader.ReadLine
            strOPC_Group_Server(intCurrentNumberOf_OPC_Groups) = reader.ReadLine()
            strOPC_Group_Server_Description(intCurrentNumberOf_OPC_Groups) = reader.ReadLine()
            strOPC_Group_RefreshRate(intCurrentNumberOf_OPC_Groups) = reader.ReadLine
            LineIn = reader.ReadLine
        End While
        reader.Close()
        FileName = "c:\PlantWatchConfig\pwDBBDatabase.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)
        intCurrentNumberOfDBBDatabases = 0

        ' The database file's first line is read and not kept. Each database record after it is 13
        ' lines, read while a name line is present.
        LoadString = reader.ReadLine
        LineIn = reader.ReadLine
        While (LineIn IsNot Nothing)
            intCurrentNumberOfDBBDatabases = intCurrentNumberOfDBBDatabases + 1
            strDBB_Database_Name(intCurrentNumberOfDBBDatabases) = LineIn
            strDBB_Database_Description(intCurrentNumberOfDBBDatabases) = reader.ReadLine
            strDBB_Database_ConnectionString(intCurrentNumberOfDBBDatabases) = reader.ReadLine
            strDBB_Database_Timeout(intCurrentNumberOfDBBDatabases) = reader.ReadLine
            strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = reader.ReadLine
            strDBB_Database_ConnectionTestQuery(intCurrentNumberOfDBBDatabases) = reader.ReadLine

            strDBB_Database_ConnectionTestQuery_Period(intCurrentNumberOfDBBDatabases) = reader.ReadLine
            strDBB_Database_Disabled(intCurrentNumberOfDBBDatabases) = reader.ReadLine
            strDBB_Database_UseCommandAndStatusVariables(intCurrentNumberOfDBBDatabases) = reader.ReadLine
            strDBB_Database_StartCommandVariable(intCurrentNumberOfDBBDatabases) = reader.ReadLine
            strDBB_Database_StopCommandVariable(intCurrentNumberOfDBBDatabases) = reader.ReadLine
            strDBB_Database_StatusVariable(intCurrentNumberOfDBBDatabases) = reader.ReadLine
            strDBB_Database_LastErrorMsgVariable(intCurrentNumberOfDBBDatabases) = reader.ReadLine

            If strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = "" Then
            End If

            ' Whatever the SQL-or-ODBC line held, every database ends up with "NativeSQL" here.
            ' The read above serves only to consume that line and keep the fields aligned.
            strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = "NativeSQL"
            LineIn = reader.ReadLine
        End While
        reader.Close()

        ' The optional trace database file holds seven lines: enabled flag, connection string,
        ' use-command-and-status flag, then start command, stop command, status and last-error
        ' variables. When it is absent, all seven keep their previous values.
        If Dir("c:\PlantWatchConfig\pwTraceDatabase.txt") <> "" Then

            '1.43 compatibility
            FileName = "c:\PlantWatchConfig\pwTraceDatabase.txt"
            ReadInConfig_DebugData = "Opening " & FileName
            reader = New StreamReader(FileName)
            strTraceabilityEnabled = reader.ReadLine
            strTraceDB_ConnectionString = reader.ReadLine

            strTraceDB_UseCommandAndStatusVariables = reader.ReadLine
            strTraceDB_StartCommandVariable = reader.ReadLine
            strTraceDB_StopCommandVariable = reader.ReadLine
            strTraceDB_StatusVariable = reader.ReadLine
            strTraceDB_LastErrorMsgVariable = reader.ReadLine

        End If
        ' Any traceability value other than "yes" in lower case, including an empty or missing
        ' one, becomes "No". A value that passes keeps its original capitalisation.
        If LCase(strTraceabilityEnabled) <> "yes" And LCase(strTraceabilityEnabled) <> "yes" Then
            strTraceabilityEnabled = "No"
        End If
        ' An empty or missing trace connection string is replaced with a default: a local SQL
        ' Server Express instance, catalog PW, using Windows integrated security.
        If strTraceDB_ConnectionString = "" Then
            strTraceDB_ConnectionString = "Data Source=localhost\SQLEXPRESS;initial Catalog=PW;Integrated Security=SSPI"
        End If

        reader.Close()
        FileName = "c:\PlantWatchConfig\pwBCPrinter.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)
        intCurrentNumberOfBCPrinters = 0

        ' The barcode printer file's first line is read and not kept. Each printer is 11 lines:
        ' name, description, type, COM port ID, baud rate, data bits, parity, stop bits, socket
        ' IP, socket port and disabled flag. Both the COM and socket fields are present whatever
        ' the printer type.
        LoadString = reader.ReadLine
        LineIn = reader.ReadLine
        While (LineIn IsNot Nothing)
            intCurrentNumberOfBCPrinters = intCurrentNumberOfBCPrinters + 1
            strBCPrinter_Name(intCurrentNumberOfBCPrinters) = LineIn
            strBCPrinter_Description(intCurrentNumberOfBCPrinters) = reader.ReadLine
            strBCPrinter_Type(intCurrentNumberOfBCPrinters) = reader.ReadLine
            strBCPrinter_COMPort_PortID(intCurrentNumberOfBCPrinters) = reader.ReadLine
            strBCPrinter_COMPort_Baudrate(intCurrentNumberOfBCPrinters) = reader.ReadLine
            strBCPrinter_COMPort_DataBits(intCurrentNumberOfBCPrinters) = reader.ReadLine
            strBCPrinter_COMPort_Parity(intCurrentNumberOfBCPrinters) = reader.ReadLine
            strBCPrinter_COMPort_StopBits(intCurrentNumberOfBCPrinters) = reader.ReadLine
            strBCPrinter_Socket_IPAddress(intCurrentNumberOfBCPrinters) = reader.ReadLine()
            strBCPrinter_Socket_PortID(intCurrentNumberOfBCPrinters) = reader.ReadLine()
            strBCPrinter_Disabled(intCurrentNumberOfBCPrinters) = reader.ReadLine()

            LineIn = reader.ReadLine
        End While

        reader.Close()

        FileName = "c:\PlantWatchConfig\pwGUI.txt"
        ReadInConfig_DebugData = "Opening " & FileName
        reader = New StreamReader(FileName)
        ' The GUI file starts with the startup screen name, then a line that is read and not kept,
        ' then the screen count. Each screen has name, description and background color. Six
        ' control sections follow in fixed order: buttons, labels, inputs, images, listboxes,
        ' dropdowns.
        strGUIStartupScreen = reader.ReadLine
        LoadString = reader.ReadLine

        LoadString = reader.ReadLine
        intCurrentNumberOfGUIs = LoadString
        ' Each control section opens with a discarded line and then its count line. Example: a
        ' screen with 2 buttons and no other controls reads 3 header lines, 2 plus 36 for the
        ' buttons, and 2 for each of the five empty sections, 51 lines in all.
        For G = 1 To intCurrentNumberOfGUIs
            strGUI_Name(G) = reader.ReadLine
            strGUI_Description(G) = reader.ReadLine
            strGUI_BackGroundColor(G) = reader.ReadLine
            LoadString = reader.ReadLine
            LoadString = reader.ReadLine
            ' Each section's count is assigned to an Integer array by implicit conversion.
            ' Non-numeric text therefore goes to the handler, and 0 skips that section's records.
            intGUI_NumberOf_Used_Buttons(G) = LoadString
            ' Buttons are 18 lines each. After the layout, colors, font and type come the target
            ' fields for screen change, execute logic with its device value, and set-to-value.
            ' Last are the security level and hide variable, and all of them are read whatever the
            ' button type is.
            For Idx = 1 To intGUI_NumberOf_Used_Buttons(G)
                strGUI_Button_Name(G, Idx) = reader.ReadLine
                strGUI_Button_Description(G, Idx) = reader.ReadLine
                strGUI_Button_Xposition(G, Idx) = reader.ReadLine
                strGUI_Button_Yposition(G, Idx) = reader.ReadLine
                strGUI_Button_Width(G, Idx) = reader.ReadLine
                strGUI_Button_FGColor(G, Idx) = reader.ReadLine
                strGUI_Button_BGColor(G, Idx) = reader.ReadLine
                strGUI_Button_Font(G, Idx) = reader.ReadLine
                strGUI_Button_Type(G, Idx) = reader.ReadLine
                strGUI_Button_ScreenChange_ScreenName(G, Idx) = reader.ReadLine
                strGUI_Button_ExecuteLogic_LogicName(G, Idx) = reader.ReadLine
                strGUI_Button_ExecuteLogic_DeviceValue_SourceType(G, Idx) = reader.ReadLine
                strGUI_Button_ExecuteLogic_DeviceValue_DataType(G, Idx) = reader.ReadLine
                strGUI_Button_ExecuteLogic_DeviceValue(G, Idx) = reader.ReadLine
                strGUI_Button_SetToValue_Variable(G, Idx) = reader.ReadLine
                strGUI_Button_SetToValue_Value(G, Idx) = reader.ReadLine
                strGUI_Button_SecurityLevel(G, Idx) = reader.ReadLine
                strGUI_Button_HideVariable(G, Idx) = reader.ReadLine
            Next
            LoadString = reader.ReadLine
            LoadString = reader.ReadLine
            intGUI_NumberOf_Used_Labels(G) = LoadString
            ' Labels are 13 lines each: layout, colors, font, source and source type, then the
            ' variables that drive the foreground color, background color and hiding.
            For Idx = 1 To intGUI_NumberOf_Used_Labels(G)
                strGUI_Label_Name(G, Idx) = reader.ReadLine
                strGUI_Label_Description(G, Idx) = reader.ReadLine
                strGUI_Label_Xposition(G, Idx) = reader.ReadLine
                strGUI_Label_Yposition(G, Idx) = reader.ReadLine
                strGUI_Label_Width(G, Idx) = reader.ReadLine
                strGUI_Label_FGColor(G, Idx) = reader.ReadLine
                strGUI_Label_BGColor(G, Idx) = reader.ReadLine
                strGUI_Label_Font(G, Idx) = reader.ReadLine
                strGUI_Label_Source(G, Idx) = reader.ReadLine
                strGUI_Label_Source_SourceType(G, Idx) = reader.ReadLine
                strGUI_Label_FGColorVariable(G, Idx) = reader.ReadLine
                strGUI_Label_BGColorVariable(G, Idx) = reader.ReadLine
                strGUI_Label_HideVariable(G, Idx) = reader.ReadLine
            Next
            LoadString = reader.ReadLine
            LoadString = reader.ReadLine
            intGUI_NumberOf_Used_Inputs(G) = LoadString
            ' Inputs are 12 lines each: layout, colors, font, the target variable, security level,
            ' hide variable and use-keypad variable.
            For Idx = 1 To intGUI_NumberOf_Used_Inputs(G)
                strGUI_Input_Name(G, Idx) = reader.ReadLine
                strGUI_Input_Description(G, Idx) = reader.ReadLine
                strGUI_Input_Xposition(G, Idx) = reader.ReadLine
                strGUI_Input_Yposition(G, Idx) = reader.ReadLine
                strGUI_Input_Width(G, Idx) = reader.ReadLine
                strGUI_Input_FGColor(G, Idx) = reader.ReadLine
                strGUI_Input_BGColor(G, Idx) = reader.ReadLine
                strGUI_Input_Font(G, Idx) = reader.ReadLine
                strGUI_Input_Variable(G, Idx) = reader.ReadLine
                strGUI_Input_SecurityLevel(G, Idx) = reader.ReadLine
                strGUI_Input_HideVariable(G, Idx) = reader.ReadLine
                strGUI_Input_UseKeypadVariable(G, Idx) = reader.ReadLine
            Next
            LoadString = reader.ReadLine
            LoadString = reader.ReadLine
            intGUI_NumberOf_Used_Images(G) = LoadString
            ' Images are 25 lines each. They are name, description, position, size, source and
            ' source type, then eight value and file path pairs, and finally the
            ' refresh-only-on-name-change flag.
            For Idx = 1 To intGUI_NumberOf_Used_Images(G)
                strGUI_Image_Name(G, Idx) = reader.ReadLine
                strGUI_Image_Description(G, Idx) = reader.ReadLine
                strGUI_Image_Xposition(G, Idx) = reader.ReadLine
                strGUI_Image_Yposition(G, Idx) = reader.ReadLine
                strGUI_Image_Width(G, Idx) = reader.ReadLine
                strGUI_Image_Height(G, Idx) = reader.ReadLine
                strGUI_Image_Source(G, Idx) = reader.ReadLine
                strGUI_Image_Source_SourceType(G, Idx) = reader.ReadLine
                strGUI_Image_Source_Value1(G, Idx) = reader.ReadLine
                strGUI_Image_Source_Filepath1(G, Idx) = reader.ReadLine
                strGUI_Image_Source_Value2(G, Idx) = reader.ReadLine
                strGUI_Image_Source_Filepath2(G, Idx) = reader.ReadLine
                strGUI_Image_Source_Value3(G, Idx) = reader.ReadLine
                strGUI_Image_Source_Filepath3(G, Idx) = reader.ReadLine
                strGUI_Image_Source_Value4(G, Idx) = reader.ReadLine
                strGUI_Image_Source_Filepath4(G, Idx) = reader.ReadLine
                strGUI_Image_Source_Value5(G, Idx) = reader.ReadLine
                strGUI_Image_Source_Filepath5(G, Idx) = reader.ReadLine
                strGUI_Image_Source_Value6(G, Idx) = reader.ReadLine
                strGUI_Image_Source_Filepath6(G, Idx) = reader.ReadLine
                strGUI_Image_Source_Value7(G, Idx) = reader.ReadLine
                strGUI_Image_Source_Filepath7(G, Idx) = reader.ReadLine
                strGUI_Image_Source_Value8(G, Idx) = reader.ReadLine
                strGUI_Image_Source_Filepath8(G, Idx) = reader.ReadLine
                strGUI_Image_Refresh_OnlyOnNameChange(G, Idx) = reader.ReadLine
            Next
            LoadString = reader.ReadLine
            LoadString = reader.ReadLine
            intGUI_NumberOf_Used_Listboxes(G) = LoadString
            ' Listboxes are 14 lines each: layout with height, colors, font, source variable,
            ' array length, output variable, security level and hide variable.
            For Idx = 1 To intGUI_NumberOf_Used_Listboxes(G)
                strGUI_Listbox_Name(G, Idx) = reader.ReadLine
                strGUI_Listbox_Description(G, Idx) = reader.ReadLine
                strGUI_Listbox_Xposition(G, Idx) = reader.ReadLine
                strGUI_Listbox_Yposition(G, Idx) = reader.ReadLine
                strGUI_Listbox_Width(G, Idx) = reader.ReadLine
                strGUI_Listbox_Height(G, Idx) = reader.ReadLine
                strGUI_Listbox_FGColor(G, Idx) = reader.ReadLine
                strGUI_Listbox_BGColor(G, Idx) = reader.ReadLine
                strGUI_Listbox_Font(G, Idx) = reader.ReadLine
                strGUI_Listbox_Variable(G, Idx) = reader.ReadLine
                strGUI_Listbox_Arraylength(G, Idx) = reader.ReadLine
                strGUI_Listbox_OutputVariable(G, Idx) = reader.ReadLine
                strGUI_Listbox_SecurityLevel(G, Idx) = reader.ReadLine
                strGUI_Listbox_HideVariable(G, Idx) = reader.ReadLine
            Next
            LoadString = reader.ReadLine
            LoadString = reader.ReadLine
            intGUI_NumberOf_Used_Dropdowns(G) = LoadString
            ' Dropdowns are 13 lines each, the same fields as a listbox except that there is no
            ' height line.
            For Idx = 1 To intGUI_NumberOf_Used_Dropdowns(G)
                strGUI_Dropdown_Name(G, Idx) = reader.ReadLine
                strGUI_Dropdown_Description(G, Idx) = reader.ReadLine
                strGUI_Dropdown_Xposition(G, Idx) = reader.ReadLine
                strGUI_Dropdown_Yposition(G, Idx) = reader.ReadLine
                strGUI_Dropdown_Width(G, Idx) = reader.ReadLine
                strGUI_Dropdown_FGColor(G, Idx) = reader.ReadLine
                strGUI_Dropdown_BGColor(G, Idx) = reader.ReadLine
                strGUI_Dropdown_Font(G, Idx) = reader.ReadLine
                strGUI_Dropdown_Variable(G, Idx) = reader.ReadLine
                strGUI_Dropdown_Arraylength(G, Idx) = reader.ReadLine
                strGUI_Dropdown_OutputVariable(G, Idx) = reader.ReadLine
                strGUI_Dropdown_SecurityLevel(G, Idx) = reader.ReadLine
                strGUI_Dropdown_HideVariable(G, Idx) = reader.ReadLine
            Next
        Next
        reader.Close()
        'now back fill information
        intCurrentNumberOf_OPC_Servers = 0
        ' Rebuilds the list of distinct OPC servers from the groups just loaded. The server count
        ' is reset first, so the list is built from scratch each time. Example: groups naming
        ' servers A, B, A produce the list A, B. Each server keeps the description from the first
        ' group that named it.
        If intCurrentNumberOf_OPC_Groups > 0 Then
            For G = 1 To intCurrentNumberOf_OPC_Groups
                ServerFound = 0
                ' The inner scan goes through the whole list without stopping early, and
                ' ServerFound only records that some match exists. A server is added only when no
                ' entry so far has the same name.
                For Idx = 1 To intCurrentNumberOf_OPC_Servers
                    If strOPC_Server(Idx) = strOPC_Group_Server(G) Then
                        ServerFound = 1
                    End If
                Next
                If ServerFound = 0 Then  'push a server name/description to the list
                    intCurrentNumberOf_OPC_Servers = intCurrentNumberOf_OPC_Servers + 1
                    strOPC_Server(intCurrentNumberOf_OPC_Servers) = strOPC_Group_Server(G)
                    strOPC_Server_Description(intCurrentNumberOf_OPC_Servers) = strOPC_Group_Server_Description(G)

                End If
            Next
        End If
        ' Exit Sub stops a successful load from falling through into the error handler below.
        Exit Sub
Err_Handler:
        Dim bolErZero As Boolean = True
        ' The message shows the last "Opening" text, so it names the file being read when the
        ' error happened rather than the exact field. The load is not retried or resumed.
        MsgBox("Error on load of configuration = " & ReadInConfig_DebugData)

        ' reader is still Nothing when the error happens before the first file is opened, for
        ' example a selection index outside its array. Hence the check before closing.
        If reader IsNot Nothing Then reader.Close()
    End Sub

#End Region

End Module
