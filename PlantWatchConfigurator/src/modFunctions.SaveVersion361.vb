' Saves the whole configuration, held in module-level arrays and counters, to a set of plain-text
' files under c:\PlantWatchConfig with one value per line. SaveAllConfig first runs the
' logic-chart check and stops if it reports a problem. Otherwise it makes sure the folder tree
' exists, then opens, fills and closes each file in turn. Every file is positional: records go out
' in index order from 1 to the current count, and fields go out in a fixed order. Some files carry
' count or label lines and others carry none, so any reader has to take lines in exactly this
' sequence. Several blank display settings are replaced by defaults in memory before they are
' written.
Option Strict Off
Option Explicit On
Imports System.IO
Imports Microsoft.VisualBasic.Compatibility
Partial Module modFunctions
	
	
	''' <summary>
	''' Writes every configuration file from scratch, because each StreamWriter(path) call creates
	''' or overwrites its target. The order of steps matters only for the early exit: the chart
	''' check runs before any folder or file is touched, so a refused save leaves the previous files
	''' on disk intact. After that the files are written one after another. An exception at any
	''' point leaves the files written so far updated and the later ones unchanged.
	''' </summary>
	Public Sub SaveAllConfig()
        ' One writer variable is reused for every file. Each file is opened, written and closed
        ' before the next New StreamWriter replaces the reference, so only one config file is open
        ' at a time.
        Dim objWriter As StreamWriter
        Dim intEntityIndex As Integer
        Dim intLocationIndex As Integer
        Dim intPlantIndex As Integer
        Dim intLineIndex As Integer
        Dim intStationIndex As Integer
        Dim intPartnumberIndex As Integer
        Dim intPartnumberSubpartIndex As Integer
        Dim intPartnumberAttributeIndex As Integer
        Dim intRtEf_RouteIndex As Integer
        Dim intRtEf_OperationIndex As Integer
        Dim intRtEf_RouteOpIndex As Integer
        Dim intRtEf_SourceOpIndex As Integer

        ' Indexes the logic charts, from 1 to intCurrentNumberOfLogics, both in pwLogic.txt and in
        ' pwLogicNames.txt.
        Dim intLogicIndex As Integer
        ' Is reused as the cell column (1 to 30) inside each logic chart and later as the slot
        ' number (1 to 8) inside each IO rack.
        Dim intcol As Integer
        ' Is reused as the record index for devices, OPC groups, PLC devices, PLC groups, IO
        ' racks, DBB databases, barcode printers and network printers.
        Dim intDeviceIndex As Integer

        Dim intVariableIndex As Integer
        Dim intSecurity_User_Index As Integer
        Dim intSecurity_Level_Index As Integer
        Dim intGUI_Index As Integer
        Dim intGUI_Button_Index As Integer
        Dim intGUI_Label_Index As Integer
        Dim intGUI_Input_Index As Integer
        Dim intGUI_Image_Index As Integer
        Dim intGUI_Listbox_Index As Integer
        Dim intGUI_Dropdown_Index As Integer
        Dim intGUI_LoadWebPage_Index As Integer


        ' Is set only for PrintBarcode cells and bounds the loop over that cell's label fields.
        Dim intNumberOfFields As Integer
        ' Despite its name, serves as the 1-based entry counter for the child rows of DBBrowser,
        ' StoredProcedure and PrintBarcode cells.
        Dim intException As Integer
        ' Holds the row in the two-dimensional child arrays that belongs to the current cell. It
        ' is read from that cell's own ChildIndex string, so child data is addressed by this
        ' number and not by the logic and column pair.
        Dim intChildIndex As Integer

        ' Receives the chart-check result; zero lets the save proceed.
        Dim intLogicCheck As Integer

        Dim strErrorLogicName As String
        Dim strErrorDeviceName As String

        ' Runs the logic chart validation before anything is written. A nonzero result stops the
        ' whole save, so no directory is created and no file is opened or truncated.
        intLogicCheck = Logic_DataCheck_CheckAllCharts()
        If intLogicCheck <> 0 Then
            ' The nonzero check result is treated as a chart index here, used to look up that
            ' chart's name and its associated device name.
            strErrorLogicName = strLogicName(intLogicCheck)
            strErrorDeviceName = strLogicAssociatedDeviceName(intLogicCheck)
            ' Shows a generic message and returns. All files from the previous save remain exactly
            ' as they were.
            MsgBox("Errors exist in the application, save not allowed")
            Exit Sub
        End If


        ' Dir returns an empty string when the folder is missing. Checking first matters because
        ' MkDir raises an error for a folder that already exists.
        If Dir("c:\PlantWatchConfig", FileAttribute.Directory) = "" Then
            'directory does not exist. Create it
            MkDir("C:\PlantWatchConfig")

            ' pwClodbuster.txt is written only in the branch where the base folder has just been
            ' created, so later saves do not rewrite it. It holds the same strPWPassword value
            ' that also heads pwsystem.txt.
            objWriter = New StreamWriter("c:\plantwatchconfig\pwClodbuster.txt")
            objWriter.WriteLine(strPWPassword)
            objWriter.Close()

        End If

        ' The subfolders are checked independently of the base folder, so either one is recreated
        ' if it has been removed, even when c:\PlantWatchConfig already exists.
        If Dir("c:\PlantWatchConfig\Images", FileAttribute.Directory) = "" Then
            'directory does not exist. Create it
            MkDir("C:\PlantWatchConfig\Images")
        End If
        ' Same check-then-create pattern for the Documentation subfolder; no file is written into
        ' either subfolder here.
        If Dir("c:\PlantWatchConfig\Documentation", FileAttribute.Directory) = "" Then
            'directory does not exist. Create it
            MkDir("C:\PlantWatchConfig\Documentation")
        End If

        ' pwsystem.txt begins with the strPWPassword value. Label lines and value lines then
        ' alternate, so each setting is found by reading the line after its label.
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwsystem.txt")
        objWriter.WriteLine(strPWPassword)
        objWriter.WriteLine("PlantwatchApplicationVersion:")
        ' The application version is the fixed text 361, not a variable, so every save made
        ' through this routine stamps the same version.
        objWriter.WriteLine("361")

        objWriter.WriteLine("StartupDelay:")
        ' CStr turns the integer into plain digits with no leading space, unlike the Str calls
        ' used elsewhere in this routine.
        objWriter.WriteLine(CStr(intStartupDelay))
        objWriter.WriteLine("DoNotReadSecurityDongle:")
        objWriter.WriteLine(strDoNotReadSecurityDongle)
        objWriter.WriteLine("StartupDelay:")
        objWriter.WriteLine(CStr(intStartupDelay))
        objWriter.WriteLine("DoNotReadSecurityDongle:")
        objWriter.WriteLine(strDoNotReadSecurityDongle)
        objWriter.Close()

        'Server and Network client connection
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwServerConnections.txt")
        ' pwServerConnections.txt has no labels or count: exactly four lines, in the order enabled
        ' flag, server IP address, transmit port, receive port.
        objWriter.WriteLine(strNetworkClient_Enabled)
        objWriter.WriteLine(strNetworkClient_Server_IPAddress)
        objWriter.WriteLine(strNetworkClient_Server_TransmitPort)
        objWriter.WriteLine(strNetworkClient_Server_ReceivePort)
        objWriter.Close()

        'write the pwDebugLoggingSetup.txt
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwDebugLoggingSetup.txt")
        ' pwDebugLoggingSetup.txt is eight positional lines with no labels. Inserting a new flag
        ' anywhere except at the end shifts every following value for whatever reads the file.
        objWriter.WriteLine(strLogging_Enabled)
        objWriter.WriteLine(strLogging_KeepLogFileOpen)
        objWriter.WriteLine(strLogging_LogicChart_Enabled)
        objWriter.WriteLine(strLogging_DetailedLogicChart_Enabled)
        objWriter.WriteLine(strLogging_Stack_Enabled)
        objWriter.WriteLine(strLogging_Device_Enabled)
        objWriter.WriteLine(strLogging_Variable_Enabled)
        objWriter.WriteLine(strLogging_NetworkClient_Enabled)
        objWriter.Close()

        'Security
        '*************************
        '* Write Config File
        '*************************
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwUsers.txt")
        ' The first line is descriptive text only. The count on the next line is the value to
        ' read.
        objWriter.WriteLine("Next line is the number of users")
        ' Str puts a leading space before a non-negative number, so 3 users are written as " 3";
        ' the loop below uses the same counter, so the count line always matches the number of
        ' user blocks.
        objWriter.WriteLine(Str(intCurrentNumberOf_SecurityUsers))
        ' Each user takes 13 lines: name, password, timeout period, then 10 level assignments.
        ' With 2 users the file holds 2 + 2 × 13 = 28 lines; with 0 users it holds only the two
        ' header lines.
        For intSecurity_User_Index = 1 To intCurrentNumberOf_SecurityUsers
            objWriter.WriteLine(Security_User_Name(intSecurity_User_Index))
            objWriter.WriteLine(Security_User_Password(intSecurity_User_Index))
            objWriter.WriteLine(Security_User_TimeoutPeriod(intSecurity_User_Index))
            ' Exactly 10 level flags are written per user, matching the fixed 10 security levels
            ' saved in pwSecurityLevels.txt. Columns 1 to 10 of Security_User_AssignedLevels must
            ' therefore exist for every saved user.
            For intSecurity_Level_Index = 1 To 10
                objWriter.WriteLine(Security_User_AssignedLevels(intSecurity_User_Index, intSecurity_Level_Index))
            Next intSecurity_Level_Index
        Next intSecurity_User_Index
        objWriter.Close()

        ' pwSecurityLevels.txt has no count line. It is always 10 name and description pairs, so
        ' 20 lines, whether or not the levels are in use.
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwSecurityLevels.txt")
        ' Level index n here lines up with assigned-level column n in pwUsers.txt, so the order of
        ' the two loops has to stay the same.
        For intSecurity_Level_Index = 1 To 10
            objWriter.WriteLine(Security_Level_Name(intSecurity_Level_Index))
            objWriter.WriteLine(Security_Level_Description(intSecurity_Level_Index))
        Next intSecurity_Level_Index
        objWriter.Close()

        '*************************
        '* Write GUI File
        '*************************
        If strGUIMainFormFGColor = "" Then strGUIMainFormFGColor = "White"
        ' These defaults assign the global variables themselves, not just the written values.
        ' After a save, any blank color, font name, size or bold setting now holds its default in
        ' memory as well as on disk.
        If strGUIMainFormBGColor = "" Then strGUIMainFormBGColor = "Gray"
        If strGUIMainFormButtonFGColor = "" Then strGUIMainFormButtonFGColor = "White"
        If strGUIMainFormButtonBGColor = "" Then strGUIMainFormButtonBGColor = "Black"
        If strGUISmallFontName = "" Then strGUISmallFontName = "Helvetica"
        ' Font sizes are kept and written as strings, so "8", "12" and "24" go to the file as
        ' text.
        If strGUISmallFontSize = "" Then strGUISmallFontSize = "8"
        If strGUISmallFontBold = "" Then strGUISmallFontBold = "bold"
        If strGUIMediumFontName = "" Then strGUIMediumFontName = "Helvetica"
        If strGUIMediumFontSize = "" Then strGUIMediumFontSize = "12"
        If strGUIMediumFontBold = "" Then strGUIMediumFontBold = "bold"
        If strGUILargeFontName = "" Then strGUILargeFontName = "Helvetica"
        If strGUILargeFontSize = "" Then strGUILargeFontSize = "24"
        If strGUILargeFontBold = "" Then strGUILargeFontBold = "bold"

        ' pwScreenDefaults.txt is 16 positional lines: width, height, full-screen flag, four main
        ' form colors, then name, size and bold for the small, medium and large fonts.
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwScreenDefaults.txt")
        ' In a Visual Basic string comparison, an empty string equals vbNullString, so both a
        ' blank and an unset width get the default. With Option Strict Off, the integer 1024 is
        ' converted implicitly and stored as the string "1024".
        If strGUIResolutionWidth = vbNullString Then strGUIResolutionWidth = 1024
        objWriter.WriteLine(strGUIResolutionWidth)
        ' Same defaulting as the width: a blank or unset height becomes "768" in memory before it
        ' is written.
        If strGUIResolutionHeight = vbNullString Then strGUIResolutionHeight = 768
        objWriter.WriteLine(strGUIResolutionHeight)
        ' The full-screen flag has no default. An unset value goes out as an empty line, which
        ' still keeps the line positions of the colors and fonts after it.
        objWriter.WriteLine(strGUIFullScreenResolution)
        objWriter.WriteLine(strGUIMainFormFGColor)
        objWriter.WriteLine(strGUIMainFormBGColor)
        objWriter.WriteLine(strGUIMainFormButtonFGColor)
        objWriter.WriteLine(strGUIMainFormButtonBGColor)
        objWriter.WriteLine(strGUISmallFontName)
        objWriter.WriteLine(strGUISmallFontSize)
        objWriter.WriteLine(strGUISmallFontBold)
        objWriter.WriteLine(strGUIMediumFontName)
        objWriter.WriteLine(strGUIMediumFontSize)
        objWriter.WriteLine(strGUIMediumFontBold)
        objWriter.WriteLine(strGUILargeFontName)
        objWriter.WriteLine(strGUILargeFontSize)
        objWriter.WriteLine(strGUILargeFontBold)
        objWriter.Close()

        'write the Entity file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwEntity.txt")
        '************************************
        '* Entity
        '************************************
        For intEntityIndex = 1 To intCurrentNumberOfEntitys
            ' Each entity takes 8 lines and no count line is written, so the number of records is
            ' the line count divided by 8. For example, 3 entities give 24 lines. With zero
            ' entities the file is still created, but left empty.
            objWriter.WriteLine(strEntityName(intEntityIndex))
            objWriter.WriteLine(strEntityDescription(intEntityIndex))
            objWriter.WriteLine(strEntityAddress1(intEntityIndex))
            objWriter.WriteLine(strEntityAddress2(intEntityIndex))
            objWriter.WriteLine(strEntityCity(intEntityIndex))
            objWriter.WriteLine(strEntityState(intEntityIndex))
            objWriter.WriteLine(strEntityZip(intEntityIndex))
            objWriter.WriteLine(strEntityCountry(intEntityIndex))
        Next intEntityIndex
        objWriter.Close()

        'write the Location file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwLocation.txt")
        '************************************
        '* Location
        '************************************
        For intLocationIndex = 1 To intCurrentNumberOfLocations
            ' Each location takes 3 lines: name, description and the associated-company value
            ' exactly as stored. There is no count line, so the record count is the line count
            ' divided by 3.
            objWriter.WriteLine(strLocationName(intLocationIndex))
            objWriter.WriteLine(strLocationDescription(intLocationIndex))
            objWriter.WriteLine(strLocationsAssociatedCompany(intLocationIndex))
        Next intLocationIndex
        objWriter.Close()

        'write the plant file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwPlant.txt")
        '************************************
        '* plant
        '************************************
        For intPlantIndex = 1 To intCurrentNumberOfPlants
            ' Each plant takes 3 lines: name, description and associated location, with no count
            ' line.
            objWriter.WriteLine(strPlantName(intPlantIndex))
            objWriter.WriteLine(strPlantDescription(intPlantIndex))
            objWriter.WriteLine(strPlantsAssociatedLocation(intPlantIndex))
        Next intPlantIndex
        objWriter.Close()

        'write the Line file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwLine.txt")
        '************************************
        '* Line
        '************************************
        For intLineIndex = 1 To intCurrentNumberOfLines
            ' Each line record takes 3 lines: name, description and associated plant, with no
            ' count line.
            objWriter.WriteLine(strLineName(intLineIndex))
            objWriter.WriteLine(strLineDescription(intLineIndex))
            objWriter.WriteLine(strLinesAssociatedPlant(intLineIndex))
        Next intLineIndex
        objWriter.Close()

        'write the Station file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwStation.txt")
        '************************************
        '* Station
        '************************************
        For intStationIndex = 1 To intCurrentNumberOfStations
            ' Each station takes 3 lines: name, description and associated line, with no count
            ' line.
            objWriter.WriteLine(strStationName(intStationIndex))
            objWriter.WriteLine(strStationDescription(intStationIndex))
            objWriter.WriteLine(strStationsAssociatedLine(intStationIndex))
        Next intStationIndex
        objWriter.Close()

        'write the BOM file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwBOMPart.txt")
        '************************************
        '* BOM
        '************************************
        For intPartnumberIndex = 1 To intCurrentNumberOfPartnumbers
            ' Each part number takes 7 lines: name, description, company, then the active,
            ' production, prototype and serialized flags written as stored strings.
            objWriter.WriteLine(strPartnumberName(intPartnumberIndex))
            objWriter.WriteLine(strPartnumberDescription(intPartnumberIndex))
            objWriter.WriteLine(strPartnumberCompany(intPartnumberIndex))
            objWriter.WriteLine(strPartnumberIsActive(intPartnumberIndex))
            objWriter.WriteLine(strPartnumberIsProduction(intPartnumberIndex))
            objWriter.WriteLine(strPartnumberIsPrototype(intPartnumberIndex))
            objWriter.WriteLine(strPartnumberIsSerialized(intPartnumberIndex))
        Next intPartnumberIndex
        objWriter.Close()

        'write the BOM Subpart file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwBOMSubpart.txt")
        '************************************
        '* BOM Subpart table
        '************************************
        For intPartnumberSubpartIndex = 1 To intCurrentNumberOfPartnumberSubparts
            ' Each subpart row takes 3 lines: the owning part value, the subpart and the quantity.
            ' Rows are written flat in index order and are not grouped under their parts.
            objWriter.WriteLine(strPartnumberSubpartPartAssociation(intPartnumberSubpartIndex))
            objWriter.WriteLine(strPartnumberSubpart(intPartnumberSubpartIndex))
            objWriter.WriteLine(strPartnumberSubpartQuantity(intPartnumberSubpartIndex))
        Next intPartnumberSubpartIndex
        objWriter.Close()

        'write the BOM Attribute file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwBOMAttribute.txt")
        '************************************
        '* BOM Attribute table
        '************************************
        For intPartnumberAttributeIndex = 1 To intCurrentNumberOfPartnumberAttributes
            ' Each attribute row takes 3 lines: the owning part value, the attribute name and its
            ' description, again flat in index order.
            objWriter.WriteLine(strPartnumberAttributePartAssociation(intPartnumberAttributeIndex))
            objWriter.WriteLine(strPartnumberAttributeName(intPartnumberAttributeIndex))
            objWriter.WriteLine(strPartnumberAttributeDescription(intPartnumberAttributeIndex))
        Next intPartnumberAttributeIndex
        objWriter.Close()

        'write the RtEf_Routes file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwRtEf_Routes.txt")
        '************************************
        '* RtEf_Routes
        '************************************
        For intRtEf_RouteIndex = 1 To intCurrentNumberOfRtEf_Routes
            ' Each route takes 3 lines: name, description and version.
            objWriter.WriteLine(strRtEf_Route_Name(intRtEf_RouteIndex))
            objWriter.WriteLine(strRtEf_Route_Desc(intRtEf_RouteIndex))
            objWriter.WriteLine(strRtEf_Route_Version(intRtEf_RouteIndex))
        Next intRtEf_RouteIndex
        objWriter.Close()

        'write the RtEf_Operations file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwRtEf_Operations.txt")
        '************************************
        '* RtEf_Operations table
        '************************************
        For intRtEf_OperationIndex = 1 To intCurrentNumberOfRtEf_Operations
            ' Each operation takes only 2 lines, name and description, so the record count is half
            ' the line count.
            objWriter.WriteLine(strRtEf_Operation_Name(intRtEf_OperationIndex))
            objWriter.WriteLine(strRtEf_Operation_Desc(intRtEf_OperationIndex))
        Next intRtEf_OperationIndex
        objWriter.Close()

        'write the RtEf_RouteOps file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwRtEf_RouteOps.txt")
        '************************************
        '* RtEf_RouteOp table
        '************************************
        For intRtEf_RouteOpIndex = 1 To intCurrentNumberOfRtEf_RouteOps
            ' Each route operation takes 11 lines: name, description, route name, operation name,
            ' station name, cycle time, then the five transfer flags in the fixed order shown.
            objWriter.WriteLine(strRtEf_RouteOp_Name(intRtEf_RouteOpIndex))
            objWriter.WriteLine(strRtEf_RouteOp_Desc(intRtEf_RouteOpIndex))
            objWriter.WriteLine(strRtEf_RouteOp_RouteName(intRtEf_RouteOpIndex))
            objWriter.WriteLine(strRtEf_RouteOp_OperationName(intRtEf_RouteOpIndex))
            objWriter.WriteLine(strRtEf_RouteOp_StationName(intRtEf_RouteOpIndex))
            objWriter.WriteLine(strRtEf_RouteOp_CycleTime(intRtEf_RouteOpIndex))
            objWriter.WriteLine(strRtEf_RouteOp_XToScrap(intRtEf_RouteOpIndex))
            objWriter.WriteLine(strRtEf_RouteOp_XToNewRoute(intRtEf_RouteOpIndex))
            objWriter.WriteLine(strRtEf_RouteOp_XFromOtherRoute(intRtEf_RouteOpIndex))
            objWriter.WriteLine(strRtEf_RouteOp_XFromOutOfRoute(intRtEf_RouteOpIndex))
            objWriter.WriteLine(strRtEf_RouteOp_XOutOfRoute(intRtEf_RouteOpIndex))
        Next intRtEf_RouteOpIndex
        objWriter.Close()

        'write the RtEf_SourceOps file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwRtEf_SourceOps.txt")
        '************************************
        '* RtEf_SourceOp table
        '************************************
        For intRtEf_SourceOpIndex = 1 To intCurrentNumberOfRtEf_SourceOps
            ' Each source operation takes 2 lines: the associated route operation value, then the
            ' source operation.
            objWriter.WriteLine(strRtEf_SourceOp_AssociatedRouteOp(intRtEf_SourceOpIndex))
            objWriter.WriteLine(strRtEf_SourceOp(intRtEf_SourceOpIndex))
        Next intRtEf_SourceOpIndex
        objWriter.Close()

        'write the Logic file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwLogic.txt")
        ' Only the logic file is wrapped in Try/Finally. If a CInt conversion or an array access
        ' throws while charts are written, the Finally still closes pwLogic.txt, and the exception
        ' then leaves SaveAllConfig, so none of the files after this point are written by this
        ' save.
        Try
        '************************************
        '* Logic
        '************************************
        For intLogicIndex = 1 To intCurrentNumberOfLogics
            ' Each chart starts with 7 header lines: name, description, station, associated
            ' device, control-characters flag, prefix and suffix.
            objWriter.WriteLine(strLogicName(intLogicIndex))
            objWriter.WriteLine(strLogicDescription(intLogicIndex))
            objWriter.WriteLine(strLogicStation(intLogicIndex))

            objWriter.WriteLine(strLogicAssociatedDeviceName(intLogicIndex))
            objWriter.WriteLine(strLogicControlCharsEnabled(intLogicIndex))
            objWriter.WriteLine(strLogicControlCharsPrefix(intLogicIndex))
            objWriter.WriteLine(strLogicControlCharsSuffix(intLogicIndex))
            ' Every chart writes all 30 cell columns, used or not, so a chart with only two
            ' configured cells still produces 30 cell blocks.
            For intcol = 1 To 30
                ' Writes a marker line for each cell. Str adds a leading space to each number, so
                ' chart 2, column 5 produces "index =  2 5".
                objWriter.WriteLine("index = " & Str(intLogicIndex) & Str(intcol))
                objWriter.WriteLine(strLogicCellName(intLogicIndex, intcol))
                objWriter.WriteLine(strLogicCellDescription(intLogicIndex, intcol))
                ' The cell type line decides which block follows. An empty or unrecognized type
                ' matches none of the checks below, so that cell is just the marker, name,
                ' description and type lines.
                objWriter.WriteLine(strLogicCellType(intLogicIndex, intcol))
                ' The type checks are separate If statements rather than ElseIf. Because the type
                ' strings differ, a cell still matches at most one block. ActionBirth writes 13
                ' lines; most settings are a _Type line followed by its value line.
                If strLogicCellType(intLogicIndex, intcol) = "ActionBirth" Then
                    objWriter.WriteLine(strLogicCell_Birth_PartNumber_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Birth_PartNumber(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Birth_PartProducer_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Birth_PartProducer(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Birth_PartSerialNumber_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Birth_PartSerialNumber(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Birth_PartSerialNumber_ArrayLength(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Birth_LotQuantity_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Birth_LotQuantity(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Birth_StatusVariable(intLogicIndex, intcol))
                End If
                ' ActionLotManagement writes 12 lines: four type and value pairs for part number,
                ' producer, serial number and lot quantity, then action, auto-birth, result
                ' variable and status variable.
                If strLogicCellType(intLogicIndex, intcol) = "ActionLotManagement" Then
                    objWriter.WriteLine(strLogicCell_LotManagement_PartNumber_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_LotManagement_PartNumber(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_LotManagement_PartProducer_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_LotManagement_PartProducer(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_LotManagement_PartSerialNumber_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_LotManagement_PartSerialNumber(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_LotManagement_LotQuantity_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_LotManagement_LotQuantity(intLogicIndex, intcol))

                    objWriter.WriteLine(strLogicCell_LotManagement_Action(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_LotManagement_AutoBirth(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_LotManagement_ResultVariable(intLogicIndex, intcol))

                    objWriter.WriteLine(strLogicCell_LotManagement_StatusVariable(intLogicIndex, intcol))
                End If
                ' ActionConsumeMaterial writes 14 lines: the consumed part and serial pairs, the
                ' serial array start and length pairs, the BOM check flag, the parent part and
                ' serial pairs, and the status variable.
                If strLogicCellType(intLogicIndex, intcol) = "ActionConsumeMaterial" Then
                    objWriter.WriteLine(strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Consume_ConsumedMaterial_PartNumber(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Consume_ConsumedMaterial_SerialNumber(intLogicIndex, intcol))

                    objWriter.WriteLine(strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intLogicIndex, intcol))

                    objWriter.WriteLine(strLogicCell_Consume_BOMCheck(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Consume_Parent_PartNumber_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Consume_Parent_PartNumber(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Consume_Parent_SerialNumber_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Consume_Parent_SerialNumber(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Consume_StatusVariable(intLogicIndex, intcol))
                End If
                ' ActionUnconsumeMaterial writes 10 lines, starting with the mode, then the
                ' unconsumed part and serial pairs, the parent part and serial pairs, and the
                ' status variable.
                If strLogicCellType(intLogicIndex, intcol) = "ActionUnconsumeMaterial" Then
                    objWriter.WriteLine(strLogicCell_Unconsume_Mode(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Unconsume_Parent_PartNumber_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Unconsume_Parent_PartNumber(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Unconsume_Parent_SerialNumber_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Unconsume_Parent_SerialNumber(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Unconsume_StatusVariable(intLogicIndex, intcol))
                End If
                ' ActionCollectDataPoint writes 17 lines. Value and name each get a type and value
                ' pair plus array start and length pairs (6 lines apiece), then come the part
                ' number and serial pairs and the status variable.
                If strLogicCellType(intLogicIndex, intcol) = "ActionCollectDataPoint" Then
                    objWriter.WriteLine(strLogicCell_CollectDataPoint_Value_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_CollectDataPoint_Value(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_CollectDataPoint_Value_ArrayStartIndex(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_CollectDataPoint_Value_ArrayLength_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_CollectDataPoint_Value_ArrayLength(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_CollectDataPoint_Name_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_CollectDataPoint_Name(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_CollectDataPoint_Name_ArrayStartIndex(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_CollectDataPoint_Name_ArrayLength_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_CollectDataPoint_Name_ArrayLength(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_CollectDataPoint_PartNumber_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_CollectDataPoint_PartNumber(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_CollectDataPoint_PartSerialNumber_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_CollectDataPoint_PartSerialNumber(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_CollectDataPoint_StatusVariable(intLogicIndex, intcol))
                End If
                ' ActionPartXfer writes 10 lines: transfer type, the two check flags, route, route
                ' operation, the part number and serial pairs, and the status variable.
                If strLogicCellType(intLogicIndex, intcol) = "ActionPartXfer" Then
                    objWriter.WriteLine(strLogicCell_PartXfer_XferType(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_PartXfer_CheckCurrentLocation(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_PartXfer_CheckPartRouteAccess(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_PartXfer_Route(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_PartXfer_RouteOp(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_PartXfer_PartNumber_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_PartXfer_PartNumber(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_PartXfer_PartSerialNumber_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_PartXfer_PartSerialNumber(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_PartXfer_StatusVariable(intLogicIndex, intcol))
                End If
                ' An If cell writes 7 lines: source type and source, compare operator, the
                ' contains start-position and instance-count variables, then the compared-to type
                ' and value.
                If strLogicCellType(intLogicIndex, intcol) = "If" Then
                    objWriter.WriteLine(strLogicCell_If_Source_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_If_Source_(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_If_CompareOperator(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_If_ContainsStartPositionVariable(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_If_ContainsInstanceCountVariable(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_If_ComparedTo_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_If_ComparedTo(intLogicIndex, intcol))
                End If
                ' IfThen writes 9 lines: a 5-line condition (source pair, operator, compared-to
                ' pair) followed by a 4-line result part (result source pair, result operator,
                ' output variable).
                If strLogicCellType(intLogicIndex, intcol) = "IfThen" Then
                    objWriter.WriteLine(strLogicCell_IfThen_Source_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_IfThen_Source_(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_IfThen_CompareOperator(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_IfThen_ComparedTo_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_IfThen_ComparedTo(intLogicIndex, intcol))

                    objWriter.WriteLine(strLogicCell_IfThen_ResultSource_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_IfThen_ResultSource_(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_IfThen_ResultOperator(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_IfThen_ResultOutputVariable(intLogicIndex, intcol))


                End If
                ' Math writes 12 lines: the source pair and its array-index pair, the second
                ' source pair, operator, target variable and its array-index pair, then clear
                ' start index and clear length.
                If strLogicCellType(intLogicIndex, intcol) = "Math" Then
                    objWriter.WriteLine(strLogicCell_Math_Source_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Math_Source(intLogicIndex, intcol))

                    objWriter.WriteLine(strLogicCell_Math_Source_ArrayIndex_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Math_Source_ArrayIndex(intLogicIndex, intcol))

                    objWriter.WriteLine(strLogicCell_Math_Source2_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Math_Source2(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Math_Operator(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Math_Variable(intLogicIndex, intcol))

                    objWriter.WriteLine(strLogicCell_Math_Variable_ArrayIndex_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Math_Variable_ArrayIndex(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Math_ClearStartIndex(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Math_ClearLength(intLogicIndex, intcol))

                End If
                ' FileManager writes 21 lines: prefix, main part and suffix as type and value
                ' pairs for the source (6), the same for the destination (6), then operator,
                ' search pattern, status variable and the result variable with its array start and
                ' length pairs (9).
                If strLogicCellType(intLogicIndex, intcol) = "FileManager" Then
                    objWriter.WriteLine(strLogicCell_FileManager_SourcePrefix_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_FileManager_SourcePrefix(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_FileManager_Source_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_FileManager_Source(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_FileManager_SourceSuffix_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_FileManager_SourceSuffix(intLogicIndex, intcol))

                    objWriter.WriteLine(strLogicCell_FileManager_DestPrefix_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_FileManager_DestPrefix(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_FileManager_Dest_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_FileManager_Dest(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_FileManager_DestSuffix_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_FileManager_DestSuffix(intLogicIndex, intcol))

                    objWriter.WriteLine(strLogicCell_FileManager_Operator(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_FileManager_DirSearchPattern(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_FileManager_StatusVariable(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_FileManager_ResultVariable_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_FileManager_ResultVariable(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_FileManager_ResultVariable_ArrayStartIndex(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_FileManager_ResultVariable_ArrayLength_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_FileManager_ResultVariable_ArrayLength(intLogicIndex, intcol))
                End If


                ' A DBBrowser cell writes 11 fixed lines, then a child count, then 6 lines per
                ' child condition row.
                If strLogicCellType(intLogicIndex, intcol) = "DBBrowser" Then
                    objWriter.WriteLine(strLogicCell_DBBrowser_DatabaseConnection(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_DBBrowser_Database(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_DBBrowser_Table(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_DBBrowser_Command(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_DBBrowser_ArraysAreUsed(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_DBBrowser_ArrayStart_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_DBBrowser_ArrayStart_Value(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_DBBrowser_ArrayLength_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_DBBrowser_ArrayLength_Value(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_DBBrowser_UseResultVariable(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_DBBrowser_ResultVariable(intLogicIndex, intcol))
                    ' An empty child count becomes "1" in memory before it is written, so a
                    ' DBBrowser cell with no stored count still gets one child block. For example,
                    ' the cell then holds 4 common lines + 11 + 1 + 6 = 22 lines.
                    If strLogicCell_DBBrowser_ChildCount(intLogicIndex, intcol) = "" Then strLogicCell_DBBrowser_ChildCount(intLogicIndex, intcol) = "1"
                    objWriter.WriteLine(strLogicCell_DBBrowser_ChildCount(intLogicIndex, intcol))
                    ' CInt needs the stored child index to be numeric. An empty or non-numeric
                    ' value raises an exception, which the Finally below lets propagate after
                    ' closing the file.
                    intChildIndex = CInt(strLogicCell_DBBrowser_ChildIndex(intLogicIndex, intcol))

                    ' Child rows are read from row intChildIndex of the child arrays at positions
                    ' 1 to the count, so the count written above and the rows written here come
                    ' from the same value.
                    For intException = 1 To CInt(strLogicCell_DBBrowser_ChildCount(intLogicIndex, intcol))
                        objWriter.WriteLine(strLogicCell_DBBrowserChild_Variable(intChildIndex, intException))
                        objWriter.WriteLine(strLogicCell_DBBrowserChild_Column(intChildIndex, intException))
                        objWriter.WriteLine(strLogicCell_DBBrowserChild_ColumnType(intChildIndex, intException))
                        objWriter.WriteLine(strLogicCell_DBBrowserChild_ColumnLength(intChildIndex, intException))
                        objWriter.WriteLine(strLogicCell_DBBrowserChild_Operator(intChildIndex, intException))
                        objWriter.WriteLine(strLogicCell_DBBrowserChild_Condition(intChildIndex, intException))
                    Next intException
                End If


                ' StoredProcedure writes 5 fixed lines, including the input and result counts,
                ' then 5 lines per input and 3 lines per result. For example, 2 inputs and 1
                ' result give 5 + 10 + 3 = 18 lines after the common cell lines.
                If strLogicCellType(intLogicIndex, intcol) = "StoredProcedure" Then
                    objWriter.WriteLine(strLogicCell_StoredProcedure_DatabaseConnection(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_StoredProcedure_Name(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_StoredProcedure_NumberOfInputs(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_StoredProcedure_NumberOfResults(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_StoredProcedure_Status(intLogicIndex, intcol))
                    ' Inputs and results share this one child row, but they are kept in separate
                    ' child arrays, so input n and result n do not overwrite each other.
                    intChildIndex = CInt(strLogicCell_StoredProcedure_ChildIndex(intLogicIndex, intcol))

                    ' The counts are stored as strings and converted with CInt each time they are
                    ' used. They have to hold numbers, because an empty string makes CInt throw.
                    If CInt(strLogicCell_StoredProcedure_NumberOfInputs(intLogicIndex, intcol)) > 0 Then
                        For intException = 1 To CInt(strLogicCell_StoredProcedure_NumberOfInputs(intLogicIndex, intcol))
                            objWriter.WriteLine(strLogicCell_StoredProcedureChild_Input_Name(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_StoredProcedureChild_Input_DataSourceType(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_StoredProcedureChild_Input_DataSource(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_StoredProcedureChild_Input_DataType(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_StoredProcedureChild_Input_DataLength(intChildIndex, intException))
                        Next intException
                    End If
                    ' Result rows follow all the input rows, so a reader needs both counts from
                    ' the fixed lines to know where one list ends and the next cell begins.
                    If CInt(strLogicCell_StoredProcedure_NumberOfResults(intLogicIndex, intcol)) > 0 Then
                        For intException = 1 To CInt(strLogicCell_StoredProcedure_NumberOfResults(intLogicIndex, intcol))
                            objWriter.WriteLine(strLogicCell_StoredProcedureChild_Result_Name(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_StoredProcedureChild_Result_DataType(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_StoredProcedureChild_Result_Variable(intChildIndex, intException))
                        Next intException
                    End If
                End If

                ' PrintBarcode writes the printer name and the field count, then for each field 6
                ' common lines plus a block that depends on the field type.
                If strLogicCellType(intLogicIndex, intcol) = "PrintBarcode" Then
                    objWriter.WriteLine(strLogicCell_PrintBarcode_PrinterName(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_PrintBarcode_NumberOfFields(intLogicIndex, intcol))

                    intChildIndex = CInt(strLogicCell_PrintBarcode_ChildIndex(intLogicIndex, intcol))
                    ' The same count string written on the line above bounds the loop, so the
                    ' number of field blocks always matches the count line.
                    intNumberOfFields = CInt(strLogicCell_PrintBarcode_NumberOfFields(intLogicIndex, intcol))
                    For intException = 1 To intNumberOfFields
                        objWriter.WriteLine(strLogicCell_PrintBarcodeChild_FieldName(intChildIndex, intException))
                        objWriter.WriteLine(strLogicCell_PrintBarcodeChild_FieldType(intChildIndex, intException))
                        objWriter.WriteLine(strLogicCell_PrintBarcodeChild_PositionX(intChildIndex, intException))
                        objWriter.WriteLine(strLogicCell_PrintBarcodeChild_PositionY(intChildIndex, intException))
                        objWriter.WriteLine(strLogicCell_PrintBarcodeChild_SourceType(intChildIndex, intException))
                        objWriter.WriteLine(strLogicCell_PrintBarcodeChild_Source(intChildIndex, intException))
                        ' The field type is matched exactly against "Text", "Data Matrix", "Code
                        ' 39" and "Box", adding 4, 8, 5 and 5 lines in turn. Any other field type
                        ' writes only the 6 common lines. For example, one Text and one Box field
                        ' give 2 + 10 + 11 = 23 lines.
                        If strLogicCell_PrintBarcodeChild_FieldType(intChildIndex, intException) = "Text" Then
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_Text_FontName(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_Text_Orientation(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_Text_Height(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_Text_Width(intChildIndex, intException))
                        End If
                        If strLogicCell_PrintBarcodeChild_FieldType(intChildIndex, intException) = "Data Matrix" Then
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_DMX_Orientation(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_DMX_CellHeight(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_DMX_ECC(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_DMX_Columns(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_DMX_Rows(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_DMX_CharSet(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_DMX_NonPrintableFlag(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_DMX_AspectRatio(intChildIndex, intException))
                        End If
                        If strLogicCell_PrintBarcodeChild_FieldType(intChildIndex, intException) = "Code 39" Then
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_C39_Orientation(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_C39_CheckDigit(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_C39_Height(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_C39_PrintText(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(intChildIndex, intException))
                        End If
                        If strLogicCell_PrintBarcodeChild_FieldType(intChildIndex, intException) = "Box" Then
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_Box_Width(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_Box_Height(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_Box_LineThickness(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_Box_LineColor(intChildIndex, intException))
                            objWriter.WriteLine(strLogicCell_PrintBarcodeChild_Box_CornerRoundness(intChildIndex, intException))
                        End If
                    Next intException
                End If


                ' NetworkPrint writes 3 lines: the printer name, the source type and the source
                ' data.
                If strLogicCellType(intLogicIndex, intcol) = "NetworkPrint" Then
                    objWriter.WriteLine(strLogicCell_Network_PrinterName(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Network_Printer_SourceType(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_Network_Printer_SourceData(intLogicIndex, intcol))
                End If

                ' SubString writes 7 lines: type and value pairs for the source, the start
                ' character and the length, then the destination.
                If strLogicCellType(intLogicIndex, intcol) = "SubString" Then
                    objWriter.WriteLine(strLogicCell_SubString_Source_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_SubString_Source(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_SubString_StartChar_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_SubString_StartChar(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_SubString_Length_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_SubString_Length(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_SubString_Dest(intLogicIndex, intcol))
                End If
                ' List writes 8 lines: the source pair, the default value pair, the operation, the
                ' array variable, the length and the output variable.
                If strLogicCellType(intLogicIndex, intcol) = "List" Then
                    objWriter.WriteLine(strLogicCell_List_Source_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_List_Source(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_List_DefaultValue_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_List_DefaultValue(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_List_Operation(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_List_ArrayVariable(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_List_Length(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_List_OutputVariable(intLogicIndex, intcol))
                End If
                ' ActionWriteToDevice writes 8 lines: prefix, source and suffix as type and value
                ' pairs, then the add-CR/LF flag and the target device.
                If strLogicCellType(intLogicIndex, intcol) = "ActionWriteToDevice" Then
                    objWriter.WriteLine(strLogicCell_WriteToDevice_Prefix_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToDevice_Prefix(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToDevice_Source_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToDevice_Source(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToDevice_Suffix_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToDevice_Suffix(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToDevice_Addcrlf(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToDevice_Device(intLogicIndex, intcol))
                End If
                ' ActionWriteToOPC writes 9 lines: the prefix, source and suffix pairs, then the
                ' server name, server description and item address.
                If strLogicCellType(intLogicIndex, intcol) = "ActionWriteToOPC" Then
                    objWriter.WriteLine(strLogicCell_WriteToOPC_Prefix_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToOPC_Prefix(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToOPC_Source_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToOPC_Source(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToOPC_Suffix_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToOPC_Suffix(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToOPC_ServerName(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToOPC_ServerDesc(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToOPC_ItemAddress(intLogicIndex, intcol))
                End If
                ' ActionWriteToPLC writes 5 lines: the data type and value, the device name, the
                ' item address and the variable index.
                If strLogicCellType(intLogicIndex, intcol) = "ActionWriteToPLC" Then
                    objWriter.WriteLine(strLogicCell_WriteToPLC_Data_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToPLC_Data(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToPLC_DeviceName(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToPLC_ItemAddress(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToPLC_VarIndex(intLogicIndex, intcol))
                End If
                ' ActionWriteToIO writes 5 lines: the source pair, then rack, slot and output.
                If strLogicCellType(intLogicIndex, intcol) = "ActionWriteToIO" Then
                    objWriter.WriteLine(strLogicCell_WriteToIO_Source_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToIO_Source(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToIO_Rack(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToIO_Slot(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToIO_Output(intLogicIndex, intcol))
                End If
                ' ActionWriteToFile writes 10 lines: the value pair and the append flag, then
                ' path, filename and extension as type and value pairs, then the add-CR/LF flag.
                If strLogicCellType(intLogicIndex, intcol) = "ActionWriteToFile" Then
                    objWriter.WriteLine(strLogicCell_WriteToFile_Value_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToFile_Value(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToFile_Append(intLogicIndex, intcol))

                    objWriter.WriteLine(strLogicCell_WriteToFile_FileSpecPath_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToFile_FileSpecPath(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToFile_FileSpecFilename_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToFile_FileSpecFilename(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToFile_FileSpecFileextension_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_WriteToFile_FileSpecFileextension(intLogicIndex, intcol))

                    objWriter.WriteLine(strLogicCell_WriteToFile_Addcrlf(intLogicIndex, intcol))
                End If
                ' ActionReadFromFile writes 12 lines: the result variable pair, its array start
                ' and length pairs, then the path, filename and extension pairs.
                If strLogicCellType(intLogicIndex, intcol) = "ActionReadFromFile" Then
                    objWriter.WriteLine(strLogicCell_ReadFromFile_ResultVariable_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_ReadFromFile_ResultVariable(intLogicIndex, intcol))

                    objWriter.WriteLine(strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_ReadFromFile_ResultVariable_ArrayLength(intLogicIndex, intcol))

                    objWriter.WriteLine(strLogicCell_ReadFromFile_FileSpecPath_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_ReadFromFile_FileSpecPath(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_ReadFromFile_FileSpecFilename_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_ReadFromFile_FileSpecFilename(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_ReadFromFile_FileSpecFileextension_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_ReadFromFile_FileSpecFileextension(intLogicIndex, intcol))
                End If
                ' ActionTriggerExe writes 10 lines. The path, name and argument have type and
                ' value pairs, while the extension and window style are single lines; the
                ' result-variable flag and result variable come last.
                If strLogicCellType(intLogicIndex, intcol) = "ActionTriggerExe" Then
                    objWriter.WriteLine(strLogicCell_TriggerExe_Path_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_TriggerExe_Path(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_TriggerExe_Name_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_TriggerExe_Name(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_TriggerExe_Extension(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_TriggerExe_WindowStyle(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_TriggerExe_Argument_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_TriggerExe_Argument(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_TriggerExe_UseResultVariable(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_TriggerExe_ResultVariable(intLogicIndex, intcol))
                End If
                ' LoadWebPage writes 5 lines: the page name, the argument pair, the use-result
                ' flag and the result variable.
                If strLogicCellType(intLogicIndex, intcol) = "LoadWebPage" Then
                    objWriter.WriteLine(strLogicCell_LoadWebPage_Name(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_LoadWebPage_Argument_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_LoadWebPage_Argument(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_LoadWebPage_UseResultVariable(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_LoadWebPage_ResultVariable(intLogicIndex, intcol))
                End If

                ' ScreenControl writes 3 lines: the action, then the source type and source.
                If strLogicCellType(intLogicIndex, intcol) = "ScreenControl" Then
                    objWriter.WriteLine(strLogicCell_ScreenControl_Action(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_ScreenControl_Source_Type(intLogicIndex, intcol))
                    objWriter.WriteLine(strLogicCell_ScreenControl_Source(intLogicIndex, intcol))
                End If
            Next intcol
        Next intLogicIndex
        Finally
            ' Runs on both normal completion and an exception, so pwLogic.txt is flushed and
            ' released in both cases.
            objWriter.Close()
        End Try

        'write the logic names file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwLogicNames.txt")
        ' Writes one chart name per line, in the same index order as pwLogic.txt, so line n here
        ' names chart n there.
        For intLogicIndex = 1 To intCurrentNumberOfLogics
            objWriter.WriteLine(strLogicName(intLogicIndex))
        Next intLogicIndex
        objWriter.Close()

        'write the device file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwDevice.txt")
        '************************************
        '*   Device
        '************************************
        For intDeviceIndex = 1 To intCurrentNumberOfDevices
            ' Each device starts with 5 lines: name, description, type, station and disabled flag.
            ' The type line decides which extra lines follow.
            objWriter.WriteLine(strDeviceName(intDeviceIndex))
            objWriter.WriteLine(strDeviceDescription(intDeviceIndex))
            objWriter.WriteLine(strDeviceType(intDeviceIndex))
            objWriter.WriteLine(strDeviceStation(intDeviceIndex))
            objWriter.WriteLine(strDeviceDisabled(intDeviceIndex))

            ' An Interval device adds 1 line, its seconds value. A device type not matched here
            ' writes only the 5 common lines.
            If strDeviceType(intDeviceIndex) = "Interval" Then
                objWriter.WriteLine(strDevice_Interval_Sec(intDeviceIndex))
            End If
            ' A Socket device adds 13 lines: port, IP address, three search methods each written
            ' as a y/n flag followed by its setting, then the command and status flag and four
            ' variable names.
            If strDeviceType(intDeviceIndex) = "Socket" Then
                objWriter.WriteLine(strDevice_Socket_PortID(intDeviceIndex))
                objWriter.WriteLine(strDevice_Socket_IPAddress(intDeviceIndex))
                ' Boolean options are written as "y" or "n", not as True or False, so any code
                ' that reads them has to compare against those single letters.
                If bolDevice_Socket_SearchMethodNumberOfChars_Used(intDeviceIndex) = True Then
                    objWriter.WriteLine("y")
                Else
                    objWriter.WriteLine("n")
                End If
                ' The character count is written whether or not the number-of-characters method is
                ' enabled, which keeps the line positions fixed.
                objWriter.WriteLine(intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(intDeviceIndex))

                If bolDevice_Socket_SearchMethodPrefix_Used(intDeviceIndex) = True Then
                    objWriter.WriteLine("y")
                Else
                    objWriter.WriteLine("n")
                End If
                objWriter.WriteLine(strDevice_Socket_SearchMethodPrefix_Prefix(intDeviceIndex))
                If bolDevice_Socket_SearchMethodSuffix_Used(intDeviceIndex) = True Then
                    objWriter.WriteLine("y")
                Else
                    objWriter.WriteLine("n")
                End If
                objWriter.WriteLine(strDevice_Socket_SearchMethodSuffix_Suffix(intDeviceIndex))
                objWriter.WriteLine(strDevice_Socket_UseCommandAndStatusVariables(intDeviceIndex))
                objWriter.WriteLine(strDevice_Socket_StartCommandVariable(intDeviceIndex))
                objWriter.WriteLine(strDevice_Socket_StopCommandVariable(intDeviceIndex))
                objWriter.WriteLine(strDevice_Socket_StatusVariable(intDeviceIndex))
                objWriter.WriteLine(strDevice_Socket_LastErrorMsgVariable(intDeviceIndex))
            End If

            ' A Variable device adds 2 lines: the associated variable and the
            ' trigger-on-change-to-zero setting.
            If strDeviceType(intDeviceIndex) = "Variable" Then
                objWriter.WriteLine(strDevice_Variable_AssociatedVariable(intDeviceIndex))
                objWriter.WriteLine(strDevice_Variable_TriggerOnChangetoZero(intDeviceIndex))
            End If
            ' A COMPort device adds 8 lines: port, port settings, then the same three y/n and
            ' setting pairs used for sockets, without the command and status variables.
            If strDeviceType(intDeviceIndex) = "COMPort" Then
                objWriter.WriteLine(strDevice_COMPort_PortID(intDeviceIndex))
                objWriter.WriteLine(strDevice_COMPort_PortSettings(intDeviceIndex))
                If bolDevice_COMPort_SearchMethodNumberOfChars_Used(intDeviceIndex) = True Then
                    objWriter.WriteLine("y")
                Else
                    objWriter.WriteLine("n")
                End If
                objWriter.WriteLine(intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(intDeviceIndex))
                If bolDevice_COMPort_SearchMethodPrefix_Used(intDeviceIndex) = True Then
                    objWriter.WriteLine("y")
                Else
                    objWriter.WriteLine("n")
                End If
                objWriter.WriteLine(strDevice_COMPort_SearchMethodPrefix_Prefix(intDeviceIndex))
                If bolDevice_COMPort_SearchMethodSuffix_Used(intDeviceIndex) = True Then
                    objWriter.WriteLine("y")
                Else
                    objWriter.WriteLine("n")
                End If
                objWriter.WriteLine(strDevice_COMPort_SearchMethodSuffix_Suffix(intDeviceIndex))
            End If
            ' A ReadFromFile device adds 5 lines: file spec, search method, compare value, scan
            ' rate and the delete-after-read flag.
            If strDeviceType(intDeviceIndex) = "ReadFromFile" Then
                objWriter.WriteLine(strDevice_ReadFromFile_FileSpec(intDeviceIndex))
                objWriter.WriteLine(strDevice_ReadFromFile_SearchMethod(intDeviceIndex))
                objWriter.WriteLine(strDevice_ReadFromFile_CompareToValue(intDeviceIndex))
                objWriter.WriteLine(strDevice_ReadFromFile_ScanRate(intDeviceIndex))
                objWriter.WriteLine(strDevice_ReadFromFile_DeleteFileAfterRead(intDeviceIndex))
            End If
        Next intDeviceIndex
        objWriter.Close()

        'write the variable file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwVariable.txt")
        '************************************
        '*   Variable Information
        '************************************
        For intVariableIndex = 1 To intCurrentNumberOfVars
            ' Each variable takes 13 lines: name, description, derived type, array length, two OPC
            ' lines, four PLC lines, then the trimmed IO rack, slot and input.
            objWriter.WriteLine(strVarName(intVariableIndex))
            objWriter.WriteLine(strVarDescription(intVariableIndex))

            ' The written type is derived. A non-blank IO rack forces "IO". Otherwise a stored
            ' type of "IO" is downgraded to "Local", and any other type is written unchanged. For
            ' example, rack "" with type "IO" is saved as "Local", while rack "2" with type
            ' "Local" is saved as "IO".
            If Trim(strVarIORack(intVariableIndex)) <> "" Then
                objWriter.WriteLine("IO")
            Else
                If strVarType(intVariableIndex) <> "IO" Then
                    objWriter.WriteLine(strVarType(intVariableIndex))
                Else
                    objWriter.WriteLine("Local")
                End If
            End If
            objWriter.WriteLine(strVarArrayLength(intVariableIndex))
            objWriter.WriteLine(strVarOPCGroupName(intVariableIndex))
            objWriter.WriteLine(strVarOPCAddress(intVariableIndex))
            objWriter.WriteLine(strVarPLCGroupName(intVariableIndex))
            objWriter.WriteLine(strVarPLCAddress(intVariableIndex))
            objWriter.WriteLine(strVarPLCItemAddress(intVariableIndex))
            objWriter.WriteLine(strVarPLCDataType(intVariableIndex))
            'IO
            objWriter.WriteLine(Trim(strVarIORack(intVariableIndex)))
            ' Slot and input are trimmed like the rack above, so surrounding spaces never reach
            ' the file.
            objWriter.WriteLine(Trim(strVarIOSlot(intVariableIndex)))
            objWriter.WriteLine(Trim(strVarIOInput(intVariableIndex)))
        Next intVariableIndex
        objWriter.Close()


        'write the OPC Groups file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwOPCGroups.txt")
        ' The OPC file starts with the enabled flag and the group count, written with CStr and so
        ' without a leading space, then 5 lines per group.
        objWriter.WriteLine(strOPCEnabled)
        objWriter.WriteLine(CStr(intCurrentNumberOf_OPC_Groups))
        For intDeviceIndex = 1 To intCurrentNumberOf_OPC_Groups
            objWriter.WriteLine(strOPC_Group_Name(intDeviceIndex))
            objWriter.WriteLine(strOPC_Group_Description(intDeviceIndex))
            objWriter.WriteLine(strOPC_Group_Server(intDeviceIndex))
            objWriter.WriteLine(strOPC_Group_Server_Description(intDeviceIndex))
            objWriter.WriteLine(strOPC_Group_RefreshRate(intDeviceIndex))
        Next intDeviceIndex
        objWriter.Close()

        'write the PLC Devices file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwPLCDevices.txt")
        ' The PLC devices file starts with strPLCEnabled and the device count, then 2 lines per
        ' device: its name and its IP address.
        objWriter.WriteLine(strPLCEnabled)
        objWriter.WriteLine(CStr(intCurrentNumberOf_PLC_Devices))
        For intDeviceIndex = 1 To intCurrentNumberOf_PLC_Devices
            objWriter.WriteLine(strPLC_Device(intDeviceIndex))
            objWriter.WriteLine(strPLC_IP_Address(intDeviceIndex))
        Next intDeviceIndex
        objWriter.Close()


        'write the PLC Groups file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwPLCGroups.txt")
        ' The PLC groups file repeats the same strPLCEnabled value as its first line, then the
        ' group count and 4 lines per group.
        objWriter.WriteLine(strPLCEnabled)
        objWriter.WriteLine(CStr(intCurrentNumberOf_PLC_Groups))
        For intDeviceIndex = 1 To intCurrentNumberOf_PLC_Groups
            objWriter.WriteLine(strPLC_Group_Name(intDeviceIndex))
            objWriter.WriteLine(strPLC_Group_Description(intDeviceIndex))
            objWriter.WriteLine(strPLC_Group_Device_Name(intDeviceIndex))
            objWriter.WriteLine(strPLC_Group_RefreshRate(intDeviceIndex))
        Next intDeviceIndex
        objWriter.Close()

        'write the IO rack file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwIO.txt")
        ' The rack count goes through the integer WriteLine overload, so it is plain digits such
        ' as "3".
        objWriter.WriteLine(intCurrentNumberOfRacks)
        ' Each rack takes 13 lines: disabled flag, rack number, IP address, poll rate, timeout,
        ' then 8 slot types.
        For intDeviceIndex = 1 To intCurrentNumberOfRacks
            objWriter.WriteLine(strIORackDisabled(intDeviceIndex))
            objWriter.WriteLine(strIORackNumber(intDeviceIndex))
            objWriter.WriteLine(strIORackIP(intDeviceIndex))
            objWriter.WriteLine(strIORackReadInputsPollRate(intDeviceIndex))
            objWriter.WriteLine(strIORackCommunicationTimeout(intDeviceIndex))
            ' Exactly 8 slot types are written per rack, so strIOSlotType needs columns 1 to 8 for
            ' every saved rack.
            For intcol = 1 To 8
                objWriter.WriteLine(strIOSlotType(intDeviceIndex, intcol))
            Next intcol
        Next intDeviceIndex
        objWriter.Close()

        'write the DBB Database file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwDBBDatabase.txt")
        ' Trim removes the leading space that Str adds, so 4 databases are written as "4", the
        ' same form CStr gives.
        objWriter.WriteLine(Trim(Str(intCurrentNumberOfDBBDatabases)))
        ' Each database takes 13 lines: name, description, connection string, timeout, SQL or ODBC
        ' type, test query and its period, disabled flag, then the command and status flag and
        ' four variable names.
        For intDeviceIndex = 1 To intCurrentNumberOfDBBDatabases
            objWriter.WriteLine(strDBB_Database_Name(intDeviceIndex))
            objWriter.WriteLine(strDBB_Database_Description(intDeviceIndex))
            objWriter.WriteLine(strDBB_Database_ConnectionString(intDeviceIndex))
            objWriter.WriteLine(strDBB_Database_Timeout(intDeviceIndex))
            objWriter.WriteLine(strDBB_Database_SQLorODBCType(intDeviceIndex))
            objWriter.WriteLine(strDBB_Database_ConnectionTestQuery(intDeviceIndex))
            objWriter.WriteLine(strDBB_Database_ConnectionTestQuery_Period(intDeviceIndex))
            objWriter.WriteLine(strDBB_Database_Disabled(intDeviceIndex))
            objWriter.WriteLine(strDBB_Database_UseCommandAndStatusVariables(intDeviceIndex))
            objWriter.WriteLine(strDBB_Database_StartCommandVariable(intDeviceIndex))
            objWriter.WriteLine(strDBB_Database_StopCommandVariable(intDeviceIndex))
            objWriter.WriteLine(strDBB_Database_StatusVariable(intDeviceIndex))
            objWriter.WriteLine(strDBB_Database_LastErrorMsgVariable(intDeviceIndex))
        Next intDeviceIndex
        objWriter.Close()

        'Traceability database
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwTraceDatabase.txt")
        ' pwTraceDatabase.txt is 7 positional lines with no count: enabled flag, connection
        ' string, command and status flag, then the start, stop, status and last-error variable
        ' names.
        objWriter.WriteLine(strTraceabilityEnabled)
        objWriter.WriteLine(strTraceDB_ConnectionString)
        objWriter.WriteLine(strTraceDB_UseCommandAndStatusVariables)
        objWriter.WriteLine(strTraceDB_StartCommandVariable)
        objWriter.WriteLine(strTraceDB_StopCommandVariable)
        objWriter.WriteLine(strTraceDB_StatusVariable)
        objWriter.WriteLine(strTraceDB_LastErrorMsgVariable)
        objWriter.Close()

        'write the bc printer file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwBCPrinter.txt")
        ' The printer count is trimmed to plain digits. Each barcode printer then takes 11 lines,
        ' and both the COM port and the socket settings are written whatever the printer type is.
        objWriter.WriteLine(Trim(Str(intCurrentNumberOfBCPrinters)))
        For intDeviceIndex = 1 To intCurrentNumberOfBCPrinters
            objWriter.WriteLine(strBCPrinter_Name(intDeviceIndex))
            objWriter.WriteLine(strBCPrinter_Description(intDeviceIndex))
            objWriter.WriteLine(strBCPrinter_Type(intDeviceIndex))
            objWriter.WriteLine(strBCPrinter_COMPort_PortID(intDeviceIndex))
            objWriter.WriteLine(strBCPrinter_COMPort_Baudrate(intDeviceIndex))
            objWriter.WriteLine(strBCPrinter_COMPort_DataBits(intDeviceIndex))
            objWriter.WriteLine(strBCPrinter_COMPort_Parity(intDeviceIndex))
            objWriter.WriteLine(strBCPrinter_COMPort_StopBits(intDeviceIndex))
            objWriter.WriteLine(strBCPrinter_Socket_IPAddress(intDeviceIndex))
            objWriter.WriteLine(strBCPrinter_Socket_PortID(intDeviceIndex))
            objWriter.WriteLine(strBCPrinter_Disabled(intDeviceIndex))
        Next intDeviceIndex
        objWriter.Close()

        'write the network printer file
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwNetworkPrinter.txt")
        ' The network printer count is written as plain digits, followed by 4 lines per printer:
        ' name, description, address and disabled flag.
        objWriter.WriteLine(Trim(Str(intCurrentNumberOfNetworkPrinters)))
        For intDeviceIndex = 1 To intCurrentNumberOfNetworkPrinters
            objWriter.WriteLine(strNetworkPrinter_Name(intDeviceIndex))
            objWriter.WriteLine(strNetworkPrinter_Description(intDeviceIndex))
            objWriter.WriteLine(strNetworkPrinter_Address(intDeviceIndex))
            objWriter.WriteLine(strNetworkPrinter_Disabled(intDeviceIndex))
        Next intDeviceIndex
        objWriter.Close()

        '*************************
        '* Write GUI Config File
        '*************************
        objWriter = New StreamWriter("c:\PlantWatchConfig\pwGui.txt")
        ' pwGui.txt opens with the startup screen name, a label line and the screen count. Each
        ' screen then writes its name, description and background color, followed by seven element
        ' sections.
        objWriter.WriteLine(strGUIStartupScreen)
        objWriter.WriteLine("Screens, count is next line")
        objWriter.WriteLine(CStr(intCurrentNumberOfGUIs))
        For intGUI_Index = 1 To intCurrentNumberOfGUIs
            objWriter.WriteLine(strGUI_Name(intGUI_Index))
            objWriter.WriteLine(strGUI_Description(intGUI_Index))
            objWriter.WriteLine(strGUI_BackGroundColor(intGUI_Index))

            ' Every section writes a label line and a count line even when the count is 0. The
            ' count and the loop bound come from the same array entry, so they always agree.
            objWriter.WriteLine("Buttons, count is next line")
            objWriter.WriteLine(CStr(intGUI_NumberOf_Used_Buttons(intGUI_Index)))

            ' Each button takes 20 lines, in the fixed order from name through background image.
            ' Insert new fields only at the end, or every later line of the file shifts.
            For intGUI_Button_Index = 1 To intGUI_NumberOf_Used_Buttons(intGUI_Index)
                objWriter.WriteLine(strGUI_Button_Name(intGUI_Index, intGUI_Button_Index))
                objWriter.WriteLine(strGUI_Button_Description(intGUI_Index, intGUI_Button_Index))
                objWriter.WriteLine(strGUI_Button_Xposition(intGUI_Index, intGUI_Button_Index))
                objWriter.WriteLine(strGUI_Button_Yposition(intGUI_Index, intGUI_Button_Index))
                objWriter.WriteLine(strGUI_Button_Width(intGUI_Index, intGUI_Button_Index))
                objWriter.WriteLine(strGUI_Button_Height(intGUI_Index, intGUI_Button_Index))
                objWriter.WriteLine(strGUI_Button_FGColor(intGUI_Index, intGUI_Button_Index))
                objWriter.WriteLine(strGUI_Button_BGColor(intGUI_Index, intGUI_Button_Index))
                objWriter.WriteLine(strGUI_Button_Font(intGUI_Index, intGUI_Button_Index))
                objWriter.WriteLine(strGUI_Button_Type(intGUI_Index, intGUI_Button_Index))
                objWriter.WriteLine(strGUI_Button_ScreenChange_ScreenName(intGUI_Index, intGUI_Button_Index))
                objWriter.WriteLine(strGUI_Button_ExecuteLogic_LogicName(intGUI_Index, intGUI_Button_Index))
                objWriter.WriteLine(strGUI_Button_ExecuteLogic_DeviceValue_SourceType(intGUI_Index, intGUI_Button_Index))
                objWriter.WriteLine(strGUI_Button_ExecuteLogic_DeviceValue_DataType(intGUI_Index, intGUI_Button_Index))
                objWriter.WriteLine(strGUI_Button_ExecuteLogic_DeviceValue(intGUI_Index, intGUI_Button_Index))
                objWriter.WriteLine(strGUI_Button_SetToValue_Variable(intGUI_Index, intGUI_Button_Index))
                objWriter.WriteLine(strGUI_Button_SetToValue_Value(intGUI_Index, intGUI_Button_Index))
                objWriter.WriteLine(strGUI_Button_SecurityLevel(intGUI_Index, intGUI_Button_Index))
                objWriter.WriteLine(strGUI_Button_HideVariable(intGUI_Index, intGUI_Button_Index))

                objWriter.WriteLine(strGUI_Button_BackgroundImage(intGUI_Index, intGUI_Button_Index))
            Next intGUI_Button_Index

            objWriter.WriteLine("Labels, count is next line")
            objWriter.WriteLine(CStr(intGUI_NumberOf_Used_Labels(intGUI_Index)))
            ' Each label takes 13 lines. Labels have no height line, unlike buttons, so the field
            ' order differs between element kinds.
            For intGUI_Label_Index = 1 To intGUI_NumberOf_Used_Labels(intGUI_Index)
                objWriter.WriteLine(strGUI_Label_Name(intGUI_Index, intGUI_Label_Index))
                objWriter.WriteLine(strGUI_Label_Description(intGUI_Index, intGUI_Label_Index))
                objWriter.WriteLine(strGUI_Label_Xposition(intGUI_Index, intGUI_Label_Index))
                objWriter.WriteLine(strGUI_Label_Yposition(intGUI_Index, intGUI_Label_Index))
                objWriter.WriteLine(strGUI_Label_Width(intGUI_Index, intGUI_Label_Index))
                objWriter.WriteLine(strGUI_Label_FGColor(intGUI_Index, intGUI_Label_Index))
                objWriter.WriteLine(strGUI_Label_BGColor(intGUI_Index, intGUI_Label_Index))
                objWriter.WriteLine(strGUI_Label_Font(intGUI_Index, intGUI_Label_Index))
                objWriter.WriteLine(strGUI_Label_Source(intGUI_Index, intGUI_Label_Index))
                objWriter.WriteLine(strGUI_Label_Source_SourceType(intGUI_Index, intGUI_Label_Index))
                objWriter.WriteLine(strGUI_Label_FGColorVariable(intGUI_Index, intGUI_Label_Index))
                objWriter.WriteLine(strGUI_Label_BGColorVariable(intGUI_Index, intGUI_Label_Index))
                objWriter.WriteLine(strGUI_Label_HideVariable(intGUI_Index, intGUI_Label_Index))
            Next intGUI_Label_Index

            objWriter.WriteLine("Inputs, count is next line")
            objWriter.WriteLine(CStr(intGUI_NumberOf_Used_Inputs(intGUI_Index)))
            ' Each input takes 12 lines, ending with the hide variable and the use-keypad
            ' variable.
            For intGUI_Input_Index = 1 To intGUI_NumberOf_Used_Inputs(intGUI_Index)
                objWriter.WriteLine(strGUI_Input_Name(intGUI_Index, intGUI_Input_Index))
                objWriter.WriteLine(strGUI_Input_Description(intGUI_Index, intGUI_Input_Index))
                objWriter.WriteLine(strGUI_Input_Xposition(intGUI_Index, intGUI_Input_Index))
                objWriter.WriteLine(strGUI_Input_Yposition(intGUI_Index, intGUI_Input_Index))
                objWriter.WriteLine(strGUI_Input_Width(intGUI_Index, intGUI_Input_Index))
                objWriter.WriteLine(strGUI_Input_FGColor(intGUI_Index, intGUI_Input_Index))
                objWriter.WriteLine(strGUI_Input_BGColor(intGUI_Index, intGUI_Input_Index))
                objWriter.WriteLine(strGUI_Input_Font(intGUI_Index, intGUI_Input_Index))
                objWriter.WriteLine(strGUI_Input_Variable(intGUI_Index, intGUI_Input_Index))
                objWriter.WriteLine(strGUI_Input_SecurityLevel(intGUI_Index, intGUI_Input_Index))
                objWriter.WriteLine(strGUI_Input_HideVariable(intGUI_Index, intGUI_Input_Index))
                objWriter.WriteLine(strGUI_Input_UseKeypadVariable(intGUI_Index, intGUI_Input_Index))
            Next intGUI_Input_Index

            objWriter.WriteLine("Images, count is next line")
            objWriter.WriteLine(CStr(intGUI_NumberOf_Used_Images(intGUI_Index)))
            ' Each image takes 25 lines: 8 layout and source lines, eight value and file-path
            ' pairs (16 lines) in order 1 to 8, then the refresh-only-on-name-change flag.
            For intGUI_Image_Index = 1 To intGUI_NumberOf_Used_Images(intGUI_Index)
                objWriter.WriteLine(strGUI_Image_Name(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Description(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Xposition(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Yposition(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Width(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Height(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Source(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Source_SourceType(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Source_Value1(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Source_Filepath1(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Source_Value2(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Source_Filepath2(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Source_Value3(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Source_Filepath3(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Source_Value4(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Source_Filepath4(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Source_Value5(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Source_Filepath5(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Source_Value6(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Source_Filepath6(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Source_Value7(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Source_Filepath7(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Source_Value8(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Source_Filepath8(intGUI_Index, intGUI_Image_Index))
                objWriter.WriteLine(strGUI_Image_Refresh_OnlyOnNameChange(intGUI_Index, intGUI_Image_Index))
            Next intGUI_Image_Index

            objWriter.WriteLine("Listboxes, count is next line")
            objWriter.WriteLine(CStr(intGUI_NumberOf_Used_Listboxes(intGUI_Index)))
            ' Each listbox takes 14 lines, including the array length and output variable that
            ' follow the bound variable.
            For intGUI_Listbox_Index = 1 To intGUI_NumberOf_Used_Listboxes(intGUI_Index)
                objWriter.WriteLine(strGUI_Listbox_Name(intGUI_Index, intGUI_Listbox_Index))
                objWriter.WriteLine(strGUI_Listbox_Description(intGUI_Index, intGUI_Listbox_Index))
                objWriter.WriteLine(strGUI_Listbox_Xposition(intGUI_Index, intGUI_Listbox_Index))
                objWriter.WriteLine(strGUI_Listbox_Yposition(intGUI_Index, intGUI_Listbox_Index))
                objWriter.WriteLine(strGUI_Listbox_Width(intGUI_Index, intGUI_Listbox_Index))
                objWriter.WriteLine(strGUI_Listbox_Height(intGUI_Index, intGUI_Listbox_Index))
                objWriter.WriteLine(strGUI_Listbox_FGColor(intGUI_Index, intGUI_Listbox_Index))
                objWriter.WriteLine(strGUI_Listbox_BGColor(intGUI_Index, intGUI_Listbox_Index))
                objWriter.WriteLine(strGUI_Listbox_Font(intGUI_Index, intGUI_Listbox_Index))
                objWriter.WriteLine(strGUI_Listbox_Variable(intGUI_Index, intGUI_Listbox_Index))
                objWriter.WriteLine(strGUI_Listbox_Arraylength(intGUI_Index, intGUI_Listbox_Index))
                objWriter.WriteLine(strGUI_Listbox_OutputVariable(intGUI_Index, intGUI_Listbox_Index))
                objWriter.WriteLine(strGUI_Listbox_SecurityLevel(intGUI_Index, intGUI_Listbox_Index))
                objWriter.WriteLine(strGUI_Listbox_HideVariable(intGUI_Index, intGUI_Listbox_Index))
            Next intGUI_Listbox_Index

            objWriter.WriteLine("Dropdowns, count is next line")
            objWriter.WriteLine(CStr(intGUI_NumberOf_Used_Dropdowns(intGUI_Index)))
            ' Each dropdown takes 15 lines: the same fields as a listbox plus a trailing reset
            ' variable.
            For intGUI_Dropdown_Index = 1 To intGUI_NumberOf_Used_Dropdowns(intGUI_Index)
                objWriter.WriteLine(strGUI_Dropdown_Name(intGUI_Index, intGUI_Dropdown_Index))
                objWriter.WriteLine(strGUI_Dropdown_Description(intGUI_Index, intGUI_Dropdown_Index))
                objWriter.WriteLine(strGUI_Dropdown_Xposition(intGUI_Index, intGUI_Dropdown_Index))
                objWriter.WriteLine(strGUI_Dropdown_Yposition(intGUI_Index, intGUI_Dropdown_Index))
                objWriter.WriteLine(strGUI_Dropdown_Width(intGUI_Index, intGUI_Dropdown_Index))
                objWriter.WriteLine(strGUI_Dropdown_Height(intGUI_Index, intGUI_Dropdown_Index))
                objWriter.WriteLine(strGUI_Dropdown_FGColor(intGUI_Index, intGUI_Dropdown_Index))
                objWriter.WriteLine(strGUI_Dropdown_BGColor(intGUI_Index, intGUI_Dropdown_Index))
                objWriter.WriteLine(strGUI_Dropdown_Font(intGUI_Index, intGUI_Dropdown_Index))
                objWriter.WriteLine(strGUI_Dropdown_Variable(intGUI_Index, intGUI_Dropdown_Index))
                objWriter.WriteLine(strGUI_Dropdown_Arraylength(intGUI_Index, intGUI_Dropdown_Index))
                objWriter.WriteLine(strGUI_Dropdown_OutputVariable(intGUI_Index, intGUI_Dropdown_Index))
                objWriter.WriteLine(strGUI_Dropdown_SecurityLevel(intGUI_Index, intGUI_Dropdown_Index))
                objWriter.WriteLine(strGUI_Dropdown_HideVariable(intGUI_Index, intGUI_Dropdown_Index))
                objWriter.WriteLine(strGUI_Dropdown_ResetVariable(intGUI_Index, intGUI_Dropdown_Index))
            Next intGUI_Dropdown_Index


            objWriter.WriteLine("WebPages, count is next line")
            objWriter.WriteLine(CStr(intGUI_NumberOf_Used_WebPages(intGUI_Index)))
            ' Each web page element takes 11 lines, ending with the zoom factor and the argument.
            For intGUI_LoadWebPage_Index = 1 To intGUI_NumberOf_Used_WebPages(intGUI_Index)
                objWriter.WriteLine(strGUI_LoadWebPage_Name(intGUI_Index, intGUI_LoadWebPage_Index))
                objWriter.WriteLine(strGUI_LoadWebPage_Description(intGUI_Index, intGUI_LoadWebPage_Index))
                objWriter.WriteLine(strGUI_LoadWebPage_Xposition(intGUI_Index, intGUI_LoadWebPage_Index))
                objWriter.WriteLine(strGUI_LoadWebPage_Yposition(intGUI_Index, intGUI_LoadWebPage_Index))
                objWriter.WriteLine(strGUI_LoadWebPage_Width(intGUI_Index, intGUI_LoadWebPage_Index))
                objWriter.WriteLine(strGUI_LoadWebPage_Height(intGUI_Index, intGUI_LoadWebPage_Index))
                objWriter.WriteLine(strGUI_LoadWebPage_FGColor(intGUI_Index, intGUI_LoadWebPage_Index))
                objWriter.WriteLine(strGUI_LoadWebPage_BGColor(intGUI_Index, intGUI_LoadWebPage_Index))
                objWriter.WriteLine(strGUI_LoadWebPage_Font(intGUI_Index, intGUI_LoadWebPage_Index))
                objWriter.WriteLine(strGUI_LoadWebPage_ZoomFactor(intGUI_Index, intGUI_LoadWebPage_Index))
                objWriter.WriteLine(strGUI_LoadWebPage_Argument(intGUI_Index, intGUI_LoadWebPage_Index))

            Next intGUI_LoadWebPage_Index

        Next intGUI_Index
        ' Closing the GUI file ends the save. It is the last of the files written in this pass.
        objWriter.Close()

    End Sub


End Module
