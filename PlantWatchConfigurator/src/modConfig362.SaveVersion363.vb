Partial Module modConfig362

    ''' <summary>
    ''' Writes the whole in-memory configuration to fixed text files under c:\PlantWatchConfig, one
    ''' file per area. Each file is a bare sequence of lines in a set order, with field names only
    ''' in a few label lines, so the order of the WriteLine calls is the whole format. Some files
    ''' open with a record count and others do not. Nothing is returned: a refused save shows a
    ''' message and leaves every folder and file as it was.
    ''' </summary>
    Public Sub SaveAllConfig363()
        '( does not save menus)
        Dim i As Integer
        ' j is the second index: the ten user levels, the thirty cells of a chart and the eight
        ' rack slots. In the GUI section it is the screen number instead, and i then names the
        ' item on that screen.
        Dim j As Integer
        ' k holds the row of the child arrays that a DBBrowser, StoredProcedure or PrintBarcode
        ' cell points to through its ChildIndex value, so child data is addressed by (k, m) and
        ' not by the chart and cell indexes.
        Dim k As Integer
        ' m counts the children within row k for DBBrowser and StoredProcedure cells. For
        ' PrintBarcode it holds the field count, and n walks the fields.
        Dim m As Integer
        Dim n As Integer
        Dim LogicCheckResult As Integer
        ' One writer variable is reused for every file, and each file is closed before the next is
        ' opened. If a write throws part way, the files already written hold the new content and
        ' the later ones keep their previous content.
        Dim savefile As System.IO.StreamWriter
        Dim LogicCheckName As String
        Dim LogicCheckDevice As String


        ' The chart check runs first, and zero means every chart passed. Any other value is used
        ' as a chart index to look up that chart's name and device. The save then ends before any
        ' folder is created or any file is opened.
        LogicCheckResult = Logic_DataCheck_CheckAllCharts
        If (LogicCheckResult <> 0) Then
            LogicCheckName = strLogicName(LogicCheckResult)
            LogicCheckDevice = strLogicAssociatedDeviceName(LogicCheckResult)
            MsgBox("Errors exist in the application, save not allowed", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Dir with vbDirectory returns an empty string when the folder is missing.
        ' pwClodbuster.txt, holding the password line, is written only when the folder is created
        ' here, so an existing folder leaves that file untouched.
        If Dir("c:\PlantWatchConfig", vbDirectory) = "" Then
            MkDir("C:\PlantWatchConfig")
            savefile = New System.IO.StreamWriter("c:\plantwatchconfig\pwClodbuster.txt")
            savefile.WriteLine(strPWPassword)
            savefile.Close()
        End If
        ' The Images and Documentation subfolders are created when absent; nothing is written into
        ' them by this routine.
        If Dir("c:\PlantWatchConfig\Images", vbDirectory) = "" Then
            MkDir("C:\PlantWatchConfig\Images")
        End If
        If Dir("c:\PlantWatchConfig\Documentation", vbDirectory) = "" Then
            MkDir("C:\PlantWatchConfig\Documentation")
        End If


        ' A StreamWriter opened on a path without an append flag replaces the file's previous
        ' content. Every file below therefore holds only what this save writes, and a record
        ' deleted in memory disappears from the file as well.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwsystem.txt")
        ' The password is the first line, ahead of the label and value pairs.
        savefile.WriteLine(strPWPassword)
        savefile.WriteLine("PlantwatchApplicationVersion:")
        ' The version is written as the fixed text 363, the same number as in the routine's name,
        ' and does not come from any setting.
        savefile.WriteLine("363" & "") '<Version>
        ' Each setting here is a label line ending in a colon, followed by a line holding its
        ' value.
        savefile.WriteLine("StartupDelay:")
        savefile.WriteLine(intStartupDelay)
        savefile.WriteLine("DoNotReadSecurityDongle:")
        savefile.WriteLine(strDoNotReadSecurityDongle)
        ' The startup delay and dongle pairs are written a second time, so the file is eleven
        ' lines: the password, the version pair, and then the two pairs twice in the same order.
        savefile.WriteLine("StartupDelay:")
        savefile.WriteLine(intStartupDelay)
        savefile.WriteLine("DoNotReadSecurityDongle:")
        savefile.WriteLine(strDoNotReadSecurityDongle)
        ' Close flushes the writer's buffered lines to disk and releases the file before the same
        ' variable is pointed at the next path.
        savefile.Close()

        ' Four fixed lines, with no labels and no count: the client enabled flag, the server
        ' address, and then the transmit and receive ports.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwServerConnections.txt")
        savefile.WriteLine(strNetworkClient_Enabled)
        savefile.WriteLine(strNetworkClient_Server_IPAddress)
        savefile.WriteLine(strNetworkClient_Server_TransmitPort)
        savefile.WriteLine(strNetworkClient_Server_ReceivePort)
        savefile.Close()


        ' Eight debug-logging flags follow one per line, in this fixed order, with no labels or
        ' count, so a reader tells them apart only by position.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwDebugLoggingSetup.txt")
        savefile.WriteLine(strLogging_Enabled)
        savefile.WriteLine(strLogging_KeepLogFileOpen)
        savefile.WriteLine(strLogging_LogicChart_Enabled)
        savefile.WriteLine(strLogging_DetailedLogicChart_Enabled)
        savefile.WriteLine(strLogging_Stack_Enabled)
        savefile.WriteLine(strLogging_Device_Enabled)
        savefile.WriteLine(strLogging_Variable_Enabled)
        savefile.WriteLine(strLogging_NetworkClient_Enabled)
        savefile.Close()

        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwUsers.txt")
        ' A text line describing the next line comes first, then the user count. Str gives a
        ' non-negative number a leading space, so three users are written as " 3", unlike the
        ' trimmed counts further down.
        savefile.WriteLine("Next line is the number of users")
        savefile.WriteLine(Str(intCurrentNumberOf_SecurityUsers))
        ' Each user takes thirteen lines: name, password, timeout period and ten assigned-level
        ' values. With three users the file is therefore two plus thirty-nine lines.
        For i = 1 To intCurrentNumberOf_SecurityUsers
            savefile.WriteLine(Security_User_Name(i))
            savefile.WriteLine(Security_User_Password(i))
            savefile.WriteLine(Security_User_TimeoutPeriod(i))
            ' The level slots are a fixed ten per user and are written whether filled or not. This
            ' matches the ten levels that are always written to pwSecurityLevels.
            For j = 1 To 10
                savefile.WriteLine(Security_User_AssignedLevels(i, j))
            Next j
        Next i
        savefile.Close()

        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwSecurityLevels.txt")
        ' Exactly ten levels are written, with name then description, giving a twenty-line file
        ' with no count line.
        For i = 1 To 10
            savefile.WriteLine(Security_Level_Name(i))
            savefile.WriteLine(Security_Level_Description(i))
        Next i
        savefile.Close()

        ' Empty colour and font settings are filled with defaults in the shared variables
        ' themselves, not just in the file. Screens and later saves then see the same defaults
        ' after this runs.
        If strGUIMainFormFGColor = "" Then strGUIMainFormFGColor = "White"
        If strGUIMainFormBGColor = "" Then strGUIMainFormBGColor = "Gray"
        If strGUIMainFormButtonFGColor = "" Then strGUIMainFormButtonFGColor = "White"
        If strGUIMainFormButtonBGColor = "" Then strGUIMainFormButtonBGColor = "Black"
        If strGUISmallFontName = "" Then strGUISmallFontName = "Helvetica"
        ' Font sizes are kept as text. Unset sizes become 8, 12 and 24 for small, medium and
        ' large, and unset names and weights become Helvetica and bold.
        If strGUISmallFontSize = "" Then strGUISmallFontSize = "8"
        If strGUISmallFontBold = "" Then strGUISmallFontBold = "bold"
        If strGUIMediumFontName = "" Then strGUIMediumFontName = "Helvetica"
        If strGUIMediumFontSize = "" Then strGUIMediumFontSize = "12"
        If strGUIMediumFontBold = "" Then strGUIMediumFontBold = "bold"
        If strGUILargeFontName = "" Then strGUILargeFontName = "Helvetica"
        If strGUILargeFontSize = "" Then strGUILargeFontSize = "24"
        If strGUILargeFontBold = "" Then strGUILargeFontBold = "bold"

        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwScreenDefaults.txt")
        ' A missing resolution falls back to 1024 by 768, and the fallback is stored in the shared
        ' variable before the line is written. VB string comparison treats an empty string as
        ' equal to vbNullString, so both count as missing.
        If strGUIResolutionWidth = vbNullString Then strGUIResolutionWidth = 1024
        savefile.WriteLine(strGUIResolutionWidth)
        If strGUIResolutionHeight = vbNullString Then strGUIResolutionHeight = 768
        savefile.WriteLine(strGUIResolutionHeight)
        ' The full-screen setting is written as it stands and gets no default.
        savefile.WriteLine(strGUIFullScreenResolution)

        ' After the three resolution lines come the four main-form colours, then name, size and
        ' bold for each of the three fonts: sixteen lines in all.
        savefile.WriteLine(strGUIMainFormFGColor)
        savefile.WriteLine(strGUIMainFormBGColor)
        savefile.WriteLine(strGUIMainFormButtonFGColor)
        savefile.WriteLine(strGUIMainFormButtonBGColor)
        savefile.WriteLine(strGUISmallFontName)
        savefile.WriteLine(strGUISmallFontSize)
        savefile.WriteLine(strGUISmallFontBold)
        savefile.WriteLine(strGUIMediumFontName)
        savefile.WriteLine(strGUIMediumFontSize)
        savefile.WriteLine(strGUIMediumFontBold)
        savefile.WriteLine(strGUILargeFontName)
        savefile.WriteLine(strGUILargeFontSize)
        savefile.WriteLine(strGUILargeFontBold)
        savefile.Close()

        ' The place files have no count line; records simply follow one another. Entities take
        ' eight lines each, so the record count is the line count divided by eight.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwEntity.txt")
        For i = 1 To intCurrentNumberOfEntitys
            savefile.WriteLine(strEntityName(i))
            savefile.WriteLine(strEntityDescription(i))
            savefile.WriteLine(strEntityAddress1(i))
            savefile.WriteLine(strEntityAddress2(i))
            savefile.WriteLine(strEntityCity(i))
            savefile.WriteLine(strEntityState(i))
            savefile.WriteLine(strEntityZip(i))
            savefile.WriteLine(strEntityCountry(i))
        Next i
        savefile.Close()
        ' Locations, plants, lines and stations take three lines each: name, description, and the
        ' record one level up (company, location, plant or line), which is given by name rather
        ' than by index.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwLocation.txt")
        For i = 1 To intCurrentNumberOfLocations
            savefile.WriteLine(strLocationName(i))
            savefile.WriteLine(strLocationDescription(i))
            savefile.WriteLine(strLocationsAssociatedCompany(i))
        Next i
        savefile.Close()
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwPlant.txt")
        For i = 1 To intCurrentNumberOfPlants
            savefile.WriteLine(strPlantName(i))
            savefile.WriteLine(strPlantDescription(i))
            savefile.WriteLine(strPlantsAssociatedLocation(i))
        Next i
        savefile.Close()
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwLine.txt")
        For i = 1 To intCurrentNumberOfLines
            savefile.WriteLine(strLineName(i))
            savefile.WriteLine(strLineDescription(i))
            savefile.WriteLine(strLinesAssociatedPlant(i))
        Next i
        savefile.Close()
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwStation.txt")
        For i = 1 To intCurrentNumberOfStations
            savefile.WriteLine(strStationName(i))
            savefile.WriteLine(strStationDescription(i))
            savefile.WriteLine(strStationsAssociatedLine(i))
        Next i
        savefile.Close()

        ' Part numbers take seven lines each: name, description, company and four flag values. As
        ' with the place files, no count line comes first.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwBOMPart.txt")
        For i = 1 To intCurrentNumberOfPartnumbers
            savefile.WriteLine(strPartnumberName(i))
            savefile.WriteLine(strPartnumberDescription(i))
            savefile.WriteLine(strPartnumberCompany(i))
            savefile.WriteLine(strPartnumberIsActive(i))
            savefile.WriteLine(strPartnumberIsProduction(i))
            savefile.WriteLine(strPartnumberIsPrototype(i))
            savefile.WriteLine(strPartnumberIsSerialized(i))
        Next i
        savefile.Close()
        ' Subparts and attributes take three lines each and begin with the name of the part they
        ' belong to, so they link to pwBOMPart by name.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwBOMSubpart.txt")
        For i = 1 To intCurrentNumberOfPartnumberSubparts
            savefile.WriteLine(strPartnumberSubpartPartAssociation(i))
            savefile.WriteLine(strPartnumberSubpart(i))
            savefile.WriteLine(strPartnumberSubpartQuantity(i))
        Next i
        savefile.Close()
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwBOMAttribute.txt")
        For i = 1 To intCurrentNumberOfPartnumberAttributes
            savefile.WriteLine(strPartnumberAttributePartAssociation(i))
            savefile.WriteLine(strPartnumberAttributeName(i))
            savefile.WriteLine(strPartnumberAttributeDescription(i))
        Next i
        savefile.Close()

        ' The four routing files hold the strRtEf_* arrays that frmRoutes fills, in the order of
        ' its grid columns, with no count line. Routes take three lines each and operations two.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwRtEf_Routes.txt")
        For i = 1 To intCurrentNumberOfRtEf_Routes
            savefile.WriteLine(strRtEf_Route_Name(i))
            savefile.WriteLine(strRtEf_Route_Desc(i))
            savefile.WriteLine(strRtEf_Route_Version(i))
        Next i
        savefile.Close()
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwRtEf_Operations.txt")
        For i = 1 To intCurrentNumberOfRtEf_Operations
            savefile.WriteLine(strRtEf_Operation_Name(i))
            savefile.WriteLine(strRtEf_Operation_Desc(i))
        Next i
        savefile.Close()
        ' A route operation takes eleven lines. It names its route, operation and station by name,
        ' and then gives the cycle time and the five X values.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwRtEf_RouteOps.txt")
        For i = 1 To intCurrentNumberOfRtEf_RouteOps
            savefile.WriteLine(strRtEf_RouteOp_Name(i))
            savefile.WriteLine(strRtEf_RouteOp_Desc(i))
            savefile.WriteLine(strRtEf_RouteOp_RouteName(i))
            savefile.WriteLine(strRtEf_RouteOp_OperationName(i))
            savefile.WriteLine(strRtEf_RouteOp_StationName(i))
            savefile.WriteLine(strRtEf_RouteOp_CycleTime(i))
            savefile.WriteLine(strRtEf_RouteOp_XToScrap(i))
            savefile.WriteLine(strRtEf_RouteOp_XToNewRoute(i))
            savefile.WriteLine(strRtEf_RouteOp_XFromOtherRoute(i))
            savefile.WriteLine(strRtEf_RouteOp_XFromOutOfRoute(i))
            savefile.WriteLine(strRtEf_RouteOp_XOutOfRoute(i))
        Next i
        savefile.Close()
        ' Source operations are pairs: the name of the route operation they attach to, then the
        ' source value.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwRtEf_SourceOps.txt")
        For i = 1 To intCurrentNumberOfRtEf_SourceOps
            savefile.WriteLine(strRtEf_SourceOp_AssociatedRouteOp(i))
            savefile.WriteLine(strRtEf_SourceOp(i))
        Next i
        savefile.Close()

        ' The logic file has no count line. Each chart is seven header lines followed by thirty
        ' cells, so how many lines a chart takes depends on its cell types.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwLogic.txt")
        For i = 1 To intCurrentNumberOfLogics
            savefile.WriteLine(strLogicName(i))
            savefile.WriteLine(strLogicDescription(i))
            savefile.WriteLine(strLogicStation(i))
            savefile.WriteLine(strLogicAssociatedDeviceName(i))
            savefile.WriteLine(strLogicControlCharsEnabled(i))
            savefile.WriteLine(strLogicControlCharsPrefix(i))
            savefile.WriteLine(strLogicControlCharsSuffix(i))
            ' All thirty cell slots are written for every chart. An empty slot still writes its
            ' marker, name, description and type lines, so every chart has at least 120 cell
            ' lines.
            For j = 1 To 30
                ' Each cell opens with a marker line built from both indexes. Str pads each index
                ' with a leading space, so chart 2, cell 5 gives "index =  2 5" with two spaces
                ' after the equals sign.
                savefile.WriteLine("index = " & Str(i) & Str(j))
                savefile.WriteLine(strLogicCellName(i, j))
                savefile.WriteLine(strLogicCellDescription(i, j))
                ' The type line decides which block follows. The blocks below test distinct type
                ' strings, so at most one matches. A type that none of them names writes nothing
                ' more, and the next marker follows at once.
                savefile.WriteLine(strLogicCellType(i, j))
                ' Birth cells write thirteen lines: part number, producer, serial number with its
                ' array start and length, and lot quantity, each value preceded by its _Type line,
                ' and then the status variable.
                If strLogicCellType(i, j) = "ActionBirth" Then
                    savefile.WriteLine(strLogicCell_Birth_PartNumber_Type(i, j))
                    savefile.WriteLine(strLogicCell_Birth_PartNumber(i, j))
                    savefile.WriteLine(strLogicCell_Birth_PartProducer_Type(i, j))
                    savefile.WriteLine(strLogicCell_Birth_PartProducer(i, j))
                    savefile.WriteLine(strLogicCell_Birth_PartSerialNumber_Type(i, j))
                    savefile.WriteLine(strLogicCell_Birth_PartSerialNumber(i, j))
                    savefile.WriteLine(strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(i, j))
                    savefile.WriteLine(strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(i, j))
                    savefile.WriteLine(strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(i, j))
                    savefile.WriteLine(strLogicCell_Birth_PartSerialNumber_ArrayLength(i, j))
                    savefile.WriteLine(strLogicCell_Birth_LotQuantity_Type(i, j))
                    savefile.WriteLine(strLogicCell_Birth_LotQuantity(i, j))
                    savefile.WriteLine(strLogicCell_Birth_StatusVariable(i, j))
                End If
                ' Lot management cells write twelve lines: four _Type and value pairs for part,
                ' producer, serial and quantity, then the action, the auto-birth flag, and the
                ' result and status variables.
                If strLogicCellType(i, j) = "ActionLotManagement" Then
                    savefile.WriteLine(strLogicCell_LotManagement_PartNumber_Type(i, j))
                    savefile.WriteLine(strLogicCell_LotManagement_PartNumber(i, j))
                    savefile.WriteLine(strLogicCell_LotManagement_PartProducer_Type(i, j))
                    savefile.WriteLine(strLogicCell_LotManagement_PartProducer(i, j))
                    savefile.WriteLine(strLogicCell_LotManagement_PartSerialNumber_Type(i, j))
                    savefile.WriteLine(strLogicCell_LotManagement_PartSerialNumber(i, j))
                    savefile.WriteLine(strLogicCell_LotManagement_LotQuantity_Type(i, j))
                    savefile.WriteLine(strLogicCell_LotManagement_LotQuantity(i, j))
                    savefile.WriteLine(strLogicCell_LotManagement_Action(i, j))
                    savefile.WriteLine(strLogicCell_LotManagement_AutoBirth(i, j))
                    savefile.WriteLine(strLogicCell_LotManagement_ResultVariable(i, j))
                    savefile.WriteLine(strLogicCell_LotManagement_StatusVariable(i, j))
                End If
                ' Consume cells write fourteen lines: the consumed material's part and serial
                ' pairs with the serial's array start and length, the BOM check flag, the parent's
                ' part and serial pairs, and the status variable.
                If strLogicCellType(i, j) = "ActionConsumeMaterial" Then
                    savefile.WriteLine(strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(i, j))
                    savefile.WriteLine(strLogicCell_Consume_ConsumedMaterial_PartNumber(i, j))
                    savefile.WriteLine(strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(i, j))
                    savefile.WriteLine(strLogicCell_Consume_ConsumedMaterial_SerialNumber(i, j))
                    savefile.WriteLine(strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(i, j))
                    savefile.WriteLine(strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(i, j))
                    savefile.WriteLine(strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(i, j))
                    savefile.WriteLine(strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(i, j))
                    savefile.WriteLine(strLogicCell_Consume_BOMCheck(i, j))
                    savefile.WriteLine(strLogicCell_Consume_Parent_PartNumber_Type(i, j))
                    savefile.WriteLine(strLogicCell_Consume_Parent_PartNumber(i, j))
                    savefile.WriteLine(strLogicCell_Consume_Parent_SerialNumber_Type(i, j))
                    savefile.WriteLine(strLogicCell_Consume_Parent_SerialNumber(i, j))
                    savefile.WriteLine(strLogicCell_Consume_StatusVariable(i, j))
                End If
                ' Unconsume cells begin with their mode, then the unconsumed material's and the
                ' parent's part and serial pairs, and end with the status variable: ten lines.
                If strLogicCellType(i, j) = "ActionUnconsumeMaterial" Then
                    savefile.WriteLine(strLogicCell_Unconsume_Mode(i, j))
                    savefile.WriteLine(strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(i, j))
                    savefile.WriteLine(strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(i, j))
                    savefile.WriteLine(strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(i, j))
                    savefile.WriteLine(strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(i, j))
                    savefile.WriteLine(strLogicCell_Unconsume_Parent_PartNumber_Type(i, j))
                    savefile.WriteLine(strLogicCell_Unconsume_Parent_PartNumber(i, j))
                    savefile.WriteLine(strLogicCell_Unconsume_Parent_SerialNumber_Type(i, j))
                    savefile.WriteLine(strLogicCell_Unconsume_Parent_SerialNumber(i, j))
                    savefile.WriteLine(strLogicCell_Unconsume_StatusVariable(i, j))
                End If
                ' Collect-data-point cells write seventeen lines: the value and the name, each
                ' with array start and length pairs, then the part and serial pairs, and the
                ' status variable.
                If strLogicCellType(i, j) = "ActionCollectDataPoint" Then
                    savefile.WriteLine(strLogicCell_CollectDataPoint_Value_Type(i, j))
                    savefile.WriteLine(strLogicCell_CollectDataPoint_Value(i, j))
                    savefile.WriteLine(strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(i, j))
                    savefile.WriteLine(strLogicCell_CollectDataPoint_Value_ArrayStartIndex(i, j))
                    savefile.WriteLine(strLogicCell_CollectDataPoint_Value_ArrayLength_Type(i, j))
                    savefile.WriteLine(strLogicCell_CollectDataPoint_Value_ArrayLength(i, j))
                    savefile.WriteLine(strLogicCell_CollectDataPoint_Name_Type(i, j))
                    savefile.WriteLine(strLogicCell_CollectDataPoint_Name(i, j))
                    savefile.WriteLine(strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(i, j))
                    savefile.WriteLine(strLogicCell_CollectDataPoint_Name_ArrayStartIndex(i, j))
                    savefile.WriteLine(strLogicCell_CollectDataPoint_Name_ArrayLength_Type(i, j))
                    savefile.WriteLine(strLogicCell_CollectDataPoint_Name_ArrayLength(i, j))
                    savefile.WriteLine(strLogicCell_CollectDataPoint_PartNumber_Type(i, j))
                    savefile.WriteLine(strLogicCell_CollectDataPoint_PartNumber(i, j))
                    savefile.WriteLine(strLogicCell_CollectDataPoint_PartSerialNumber_Type(i, j))
                    savefile.WriteLine(strLogicCell_CollectDataPoint_PartSerialNumber(i, j))
                    savefile.WriteLine(strLogicCell_CollectDataPoint_StatusVariable(i, j))
                End If
                ' Part-transfer cells write ten lines: transfer type, two check flags, the route
                ' and route operation by name, the part and serial pairs, and the status variable.
                If strLogicCellType(i, j) = "ActionPartXfer" Then
                    savefile.WriteLine(strLogicCell_PartXfer_XferType(i, j))
                    savefile.WriteLine(strLogicCell_PartXfer_CheckCurrentLocation(i, j))
                    savefile.WriteLine(strLogicCell_PartXfer_CheckPartRouteAccess(i, j))
                    savefile.WriteLine(strLogicCell_PartXfer_Route(i, j))
                    savefile.WriteLine(strLogicCell_PartXfer_RouteOp(i, j))
                    savefile.WriteLine(strLogicCell_PartXfer_PartNumber_Type(i, j))
                    savefile.WriteLine(strLogicCell_PartXfer_PartNumber(i, j))
                    savefile.WriteLine(strLogicCell_PartXfer_PartSerialNumber_Type(i, j))
                    savefile.WriteLine(strLogicCell_PartXfer_PartSerialNumber(i, j))
                    savefile.WriteLine(strLogicCell_PartXfer_StatusVariable(i, j))
                End If
                ' If cells write seven lines: the source pair, the compare operator, the
                ' ContainsStartPosition and ContainsInstanceCount variables, and the compared-to
                ' pair.
                If strLogicCellType(i, j) = "If" Then
                    savefile.WriteLine(strLogicCell_If_Source_Type(i, j))
                    savefile.WriteLine(strLogicCell_If_Source_(i, j))
                    savefile.WriteLine(strLogicCell_If_CompareOperator(i, j))
                    savefile.WriteLine(strLogicCell_If_ContainsStartPositionVariable(i, j))
                    savefile.WriteLine(strLogicCell_If_ContainsInstanceCountVariable(i, j))
                    savefile.WriteLine(strLogicCell_If_ComparedTo_Type(i, j))
                    savefile.WriteLine(strLogicCell_If_ComparedTo(i, j))
                End If
                ' IfThen cells write nine lines: the source pair, the compare operator, the
                ' compared-to pair, the result source pair, the result operator and the output
                ' variable. Unlike If, they have no Contains variables.
                If strLogicCellType(i, j) = "IfThen" Then
                    savefile.WriteLine(strLogicCell_IfThen_Source_Type(i, j))
                    savefile.WriteLine(strLogicCell_IfThen_Source_(i, j))
                    savefile.WriteLine(strLogicCell_IfThen_CompareOperator(i, j))
                    savefile.WriteLine(strLogicCell_IfThen_ComparedTo_Type(i, j))
                    savefile.WriteLine(strLogicCell_IfThen_ComparedTo(i, j))
                    savefile.WriteLine(strLogicCell_IfThen_ResultSource_Type(i, j))
                    savefile.WriteLine(strLogicCell_IfThen_ResultSource_(i, j))
                    savefile.WriteLine(strLogicCell_IfThen_ResultOperator(i, j))
                    savefile.WriteLine(strLogicCell_IfThen_ResultOutputVariable(i, j))
                End If
                ' Math cells write twelve lines: the first source with its array index pair, the
                ' second source, the operator, the target variable with its own index pair, and
                ' then the clear start and length.
                If strLogicCellType(i, j) = "Math" Then

                    savefile.WriteLine(strLogicCell_Math_Source_Type(i, j))
                    savefile.WriteLine(strLogicCell_Math_Source(i, j))
                    savefile.WriteLine(strLogicCell_Math_Source_ArrayIndex_Type(i, j))
                    savefile.WriteLine(strLogicCell_Math_Source_ArrayIndex(i, j))
                    savefile.WriteLine(strLogicCell_Math_Source2_Type(i, j))
                    savefile.WriteLine(strLogicCell_Math_Source2(i, j))
                    savefile.WriteLine(strLogicCell_Math_Operator(i, j))
                    savefile.WriteLine(strLogicCell_Math_Variable(i, j))
                    savefile.WriteLine(strLogicCell_Math_Variable_ArrayIndex_Type(i, j))
                    savefile.WriteLine(strLogicCell_Math_Variable_ArrayIndex(i, j))
                    savefile.WriteLine(strLogicCell_Math_ClearStartIndex(i, j))
                    savefile.WriteLine(strLogicCell_Math_ClearLength(i, j))

                End If
                ' File-manager cells write twenty-one lines: source and destination, each as
                ' prefix, body and suffix pairs, then the operator, search pattern and status
                ' variable, and finally the result variable with its array start and length pairs.
                If strLogicCellType(i, j) = "FileManager" Then
                    savefile.WriteLine(strLogicCell_FileManager_SourcePrefix_Type(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_SourcePrefix(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_Source_Type(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_Source(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_SourceSuffix_Type(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_SourceSuffix(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_DestPrefix_Type(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_DestPrefix(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_Dest_Type(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_Dest(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_DestSuffix_Type(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_DestSuffix(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_Operator(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_DirSearchPattern(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_StatusVariable(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_ResultVariable_Type(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_ResultVariable(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_ResultVariable_ArrayStartIndex(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_ResultVariable_ArrayLength_Type(i, j))
                    savefile.WriteLine(strLogicCell_FileManager_ResultVariable_ArrayLength(i, j))
                End If
                ' DBBrowser cells write eleven fixed lines, then a child count, then six lines for
                ' each child taken from row k of the child arrays.
                If strLogicCellType(i, j) = "DBBrowser" Then
                    savefile.WriteLine(strLogicCell_DBBrowser_DatabaseConnection(i, j))
                    savefile.WriteLine(strLogicCell_DBBrowser_Database(i, j))
                    savefile.WriteLine(strLogicCell_DBBrowser_Table(i, j))
                    savefile.WriteLine(strLogicCell_DBBrowser_Command(i, j))
                    savefile.WriteLine(strLogicCell_DBBrowser_ArraysAreUsed(i, j))
                    savefile.WriteLine(strLogicCell_DBBrowser_ArrayStart_Type(i, j))
                    savefile.WriteLine(strLogicCell_DBBrowser_ArrayStart_Value(i, j))
                    savefile.WriteLine(strLogicCell_DBBrowser_ArrayLength_Type(i, j))
                    savefile.WriteLine(strLogicCell_DBBrowser_ArrayLength_Value(i, j))
                    savefile.WriteLine(strLogicCell_DBBrowser_UseResultVariable(i, j))
                    savefile.WriteLine(strLogicCell_DBBrowser_ResultVariable(i, j))
                    ' An empty child count is set to "1" in the shared array before it is written,
                    ' so an unset count still produces one child block and the stored value
                    ' changes too. A count of "3" produces eighteen child lines.
                    If strLogicCell_DBBrowser_ChildCount(i, j) = "" Then strLogicCell_DBBrowser_ChildCount(i, j) = "1"
                    savefile.WriteLine(strLogicCell_DBBrowser_ChildCount(i, j))
                    ' The cell's ChildIndex selects row k, and m runs along that row. The text
                    ' count serves directly as the loop bound, converted implicitly.
                    k = strLogicCell_DBBrowser_ChildIndex(i, j)
                    For m = 1 To strLogicCell_DBBrowser_ChildCount(i, j)
                        savefile.WriteLine(strLogicCell_DBBrowserChild_Variable(k, m))
                        savefile.WriteLine(strLogicCell_DBBrowserChild_Column(k, m))
                        savefile.WriteLine(strLogicCell_DBBrowserChild_ColumnType(k, m))
                        savefile.WriteLine(strLogicCell_DBBrowserChild_ColumnLength(k, m))
                        savefile.WriteLine(strLogicCell_DBBrowserChild_Operator(k, m))
                        savefile.WriteLine(strLogicCell_DBBrowserChild_Condition(k, m))
                    Next
                End If
                ' StoredProcedure cells write five lines, including the input and result counts,
                ' followed by the children those counts announce, all taken from row k.
                If strLogicCellType(i, j) = "StoredProcedure" Then
                    savefile.WriteLine(strLogicCell_StoredProcedure_DatabaseConnection(i, j))
                    savefile.WriteLine(strLogicCell_StoredProcedure_Name(i, j))
                    savefile.WriteLine(strLogicCell_StoredProcedure_NumberOfInputs(i, j))
                    savefile.WriteLine(strLogicCell_StoredProcedure_NumberOfResults(i, j))
                    savefile.WriteLine(strLogicCell_StoredProcedure_Status(i, j))
                    k = strLogicCell_StoredProcedure_ChildIndex(i, j)
                    ' A zero count skips its loop. With two inputs and one result, the cell adds
                    ' ten input lines and then three result lines after its five fixed ones.
                    If strLogicCell_StoredProcedure_NumberOfInputs(i, j) > 0 Then
                        For m = 1 To strLogicCell_StoredProcedure_NumberOfInputs(i, j)
                            savefile.WriteLine(strLogicCell_StoredProcedureChild_Input_Name(k, m))
                            savefile.WriteLine(strLogicCell_StoredProcedureChild_Input_DataSourceType(k, m))
                            savefile.WriteLine(strLogicCell_StoredProcedureChild_Input_DataSource(k, m))
                            savefile.WriteLine(strLogicCell_StoredProcedureChild_Input_DataType(k, m))
                            savefile.WriteLine(strLogicCell_StoredProcedureChild_Input_DataLength(k, m))

                        Next
                    End If
                    ' Results share child row k with the inputs, and their m index starts again at
                    ' 1, so input m and result m are separate arrays in the same row.
                    If strLogicCell_StoredProcedure_NumberOfResults(i, j) > 0 Then
                        For m = 1 To strLogicCell_StoredProcedure_NumberOfResults(i, j)

                            savefile.WriteLine(strLogicCell_StoredProcedureChild_Result_Name(k, m))
                            savefile.WriteLine(strLogicCell_StoredProcedureChild_Result_DataType(k, m))
                            savefile.WriteLine(strLogicCell_StoredProcedureChild_Result_Variable(k, m))

                        Next
                    End If
                End If
                ' PrintBarcode cells write the printer and the field count. Each field then gets
                ' six common lines plus a block chosen by its field type.
                If strLogicCellType(i, j) = "PrintBarcode" Then
                    savefile.WriteLine(strLogicCell_PrintBarcode_PrinterName(i, j))
                    savefile.WriteLine(strLogicCell_PrintBarcode_NumberOfFields(i, j))
                    k = strLogicCell_PrintBarcode_ChildIndex(i, j)
                    ' m keeps the field count so that n can walk the fields. A Data Matrix field
                    ' writes six plus eight, fourteen lines; a field type none of the blocks names
                    ' writes just the six.
                    m = strLogicCell_PrintBarcode_NumberOfFields(i, j)
                    For n = 1 To m
                        savefile.WriteLine(strLogicCell_PrintBarcodeChild_FieldName(k, n))
                        savefile.WriteLine(strLogicCell_PrintBarcodeChild_FieldType(k, n))
                        savefile.WriteLine(strLogicCell_PrintBarcodeChild_PositionX(k, n))
                        savefile.WriteLine(strLogicCell_PrintBarcodeChild_PositionY(k, n))
                        savefile.WriteLine(strLogicCell_PrintBarcodeChild_SourceType(k, n))
                        savefile.WriteLine(strLogicCell_PrintBarcodeChild_Source(k, n))
                        ' Text fields add four lines: font name, orientation, height and width.
                        If strLogicCell_PrintBarcodeChild_FieldType(k, n) = "Text" Then
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_Text_FontName(k, n))
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_Text_Orientation(k, n))
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_Text_Height(k, n))
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_Text_Width(k, n))
                        End If
                        ' Data Matrix fields add eight lines: orientation, cell height, ECC,
                        ' columns, rows, character set, non-printable flag and aspect ratio.
                        If strLogicCell_PrintBarcodeChild_FieldType(k, n) = "Data Matrix" Then
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_DMX_Orientation(k, n))
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_DMX_CellHeight(k, n))
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_DMX_ECC(k, n))
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_DMX_Columns(k, n))
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_DMX_Rows(k, n))
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_DMX_CharSet(k, n))
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_DMX_NonPrintableFlag(k, n))
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_DMX_AspectRatio(k, n))
                        End If
                        ' Code 39 fields add five lines: orientation, check digit, height, and the
                        ' print-text flag with its above-or-below setting.
                        If strLogicCell_PrintBarcodeChild_FieldType(k, n) = "Code 39" Then
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_C39_Orientation(k, n))
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_C39_CheckDigit(k, n))
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_C39_Height(k, n))
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_C39_PrintText(k, n))
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(k, n))
                        End If
                        ' Box fields add five lines: width, height, line thickness, line colour
                        ' and corner roundness.
                        If strLogicCell_PrintBarcodeChild_FieldType(k, n) = "Box" Then
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_Box_Width(k, n))
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_Box_Height(k, n))
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_Box_LineThickness(k, n))
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_Box_LineColor(k, n))
                            savefile.WriteLine(strLogicCell_PrintBarcodeChild_Box_CornerRoundness(k, n))
                        End If
                    Next
                End If
                ' Network-print cells write three lines: the printer name and the source type and
                ' data.
                If strLogicCellType(i, j) = "NetworkPrint" Then
                    savefile.WriteLine(strLogicCell_Network_PrinterName(i, j))
                    savefile.WriteLine(strLogicCell_Network_Printer_SourceType(i, j))
                    savefile.WriteLine(strLogicCell_Network_Printer_SourceData(i, j))
                End If
                ' SubString cells write seven lines: the source, start and length pairs, then the
                ' destination.
                If strLogicCellType(i, j) = "SubString" Then
                    savefile.WriteLine(strLogicCell_SubString_Source_Type(i, j))
                    savefile.WriteLine(strLogicCell_SubString_Source(i, j))
                    savefile.WriteLine(strLogicCell_SubString_StartChar_Type(i, j))
                    savefile.WriteLine(strLogicCell_SubString_StartChar(i, j))
                    savefile.WriteLine(strLogicCell_SubString_Length_Type(i, j))
                    savefile.WriteLine(strLogicCell_SubString_Length(i, j))
                    savefile.WriteLine(strLogicCell_SubString_Dest(i, j))
                End If
                ' List cells write eight lines: the source and default-value pairs, then the
                ' operation, array variable, length and output variable.
                If strLogicCellType(i, j) = "List" Then
                    savefile.WriteLine(strLogicCell_List_Source_Type(i, j))
                    savefile.WriteLine(strLogicCell_List_Source(i, j))
                    savefile.WriteLine(strLogicCell_List_DefaultValue_Type(i, j))
                    savefile.WriteLine(strLogicCell_List_DefaultValue(i, j))
                    savefile.WriteLine(strLogicCell_List_Operation(i, j))
                    savefile.WriteLine(strLogicCell_List_ArrayVariable(i, j))
                    savefile.WriteLine(strLogicCell_List_Length(i, j))
                    savefile.WriteLine(strLogicCell_List_OutputVariable(i, j))
                End If
                ' Write-to-device cells write eight lines: the prefix, source and suffix pairs,
                ' the CR/LF flag, and the device name.
                If strLogicCellType(i, j) = "ActionWriteToDevice" Then
                    savefile.WriteLine(strLogicCell_WriteToDevice_Prefix_Type(i, j))
                    savefile.WriteLine(strLogicCell_WriteToDevice_Prefix(i, j))
                    savefile.WriteLine(strLogicCell_WriteToDevice_Source_Type(i, j))
                    savefile.WriteLine(strLogicCell_WriteToDevice_Source(i, j))
                    savefile.WriteLine(strLogicCell_WriteToDevice_Suffix_Type(i, j))
                    savefile.WriteLine(strLogicCell_WriteToDevice_Suffix(i, j))
                    savefile.WriteLine(strLogicCell_WriteToDevice_Addcrlf(i, j))
                    savefile.WriteLine(strLogicCell_WriteToDevice_Device(i, j))
                End If
                ' OPC write cells use the same three pairs, then the server name, its description
                ' and the item address: nine lines.
                If strLogicCellType(i, j) = "ActionWriteToOPC" Then
                    savefile.WriteLine(strLogicCell_WriteToOPC_Prefix_Type(i, j))
                    savefile.WriteLine(strLogicCell_WriteToOPC_Prefix(i, j))
                    savefile.WriteLine(strLogicCell_WriteToOPC_Source_Type(i, j))
                    savefile.WriteLine(strLogicCell_WriteToOPC_Source(i, j))
                    savefile.WriteLine(strLogicCell_WriteToOPC_Suffix_Type(i, j))
                    savefile.WriteLine(strLogicCell_WriteToOPC_Suffix(i, j))
                    savefile.WriteLine(strLogicCell_WriteToOPC_ServerName(i, j))
                    savefile.WriteLine(strLogicCell_WriteToOPC_ServerDesc(i, j))
                    savefile.WriteLine(strLogicCell_WriteToOPC_ItemAddress(i, j))
                End If

                ' PLC write cells write five lines: the data pair, device name, item address and
                ' variable index.
                If strLogicCellType(i, j) = "ActionWriteToPLC" Then
                    savefile.WriteLine(strLogicCell_WriteToPLC_Data_Type(i, j))
                    savefile.WriteLine(strLogicCell_WriteToPLC_Data(i, j))
                    savefile.WriteLine(strLogicCell_WriteToPLC_DeviceName(i, j))
                    savefile.WriteLine(strLogicCell_WriteToPLC_ItemAddress(i, j))
                    savefile.WriteLine(strLogicCell_WriteToPLC_VarIndex(i, j))

                End If
                ' IO write cells write five lines: the source pair, then rack, slot and output.
                If strLogicCellType(i, j) = "ActionWriteToIO" Then

                    savefile.WriteLine(strLogicCell_WriteToIO_Source_Type(i, j))
                    savefile.WriteLine(strLogicCell_WriteToIO_Source(i, j))
                    savefile.WriteLine(strLogicCell_WriteToIO_Rack(i, j))
                    savefile.WriteLine(strLogicCell_WriteToIO_Slot(i, j))
                    savefile.WriteLine(strLogicCell_WriteToIO_Output(i, j))
                End If
                ' Write-to-file cells write ten lines: the value pair, the append flag, the path,
                ' name and extension pairs, and the CR/LF flag.
                If strLogicCellType(i, j) = "ActionWriteToFile" Then
                    savefile.WriteLine(strLogicCell_WriteToFile_Value_Type(i, j))
                    savefile.WriteLine(strLogicCell_WriteToFile_Value(i, j))
                    savefile.WriteLine(strLogicCell_WriteToFile_Append(i, j))
                    savefile.WriteLine(strLogicCell_WriteToFile_FileSpecPath_Type(i, j))
                    savefile.WriteLine(strLogicCell_WriteToFile_FileSpecPath(i, j))
                    savefile.WriteLine(strLogicCell_WriteToFile_FileSpecFilename_Type(i, j))
                    savefile.WriteLine(strLogicCell_WriteToFile_FileSpecFilename(i, j))
                    savefile.WriteLine(strLogicCell_WriteToFile_FileSpecFileextension_Type(i, j))
                    savefile.WriteLine(strLogicCell_WriteToFile_FileSpecFileextension(i, j))
                    savefile.WriteLine(strLogicCell_WriteToFile_Addcrlf(i, j))
                End If
                ' Read-from-file cells write twelve lines: the result variable with its array
                ' start and length pairs, then the path, file name and extension pairs.
                If strLogicCellType(i, j) = "ActionReadFromFile" Then
                    savefile.WriteLine(strLogicCell_ReadFromFile_ResultVariable_Type(i, j))
                    savefile.WriteLine(strLogicCell_ReadFromFile_ResultVariable(i, j))
                    savefile.WriteLine(strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(i, j))
                    savefile.WriteLine(strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(i, j))
                    savefile.WriteLine(strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(i, j))
                    savefile.WriteLine(strLogicCell_ReadFromFile_ResultVariable_ArrayLength(i, j))
                    savefile.WriteLine(strLogicCell_ReadFromFile_FileSpecPath_Type(i, j))
                    savefile.WriteLine(strLogicCell_ReadFromFile_FileSpecPath(i, j))
                    savefile.WriteLine(strLogicCell_ReadFromFile_FileSpecFilename_Type(i, j))
                    savefile.WriteLine(strLogicCell_ReadFromFile_FileSpecFilename(i, j))
                    savefile.WriteLine(strLogicCell_ReadFromFile_FileSpecFileextension_Type(i, j))
                    savefile.WriteLine(strLogicCell_ReadFromFile_FileSpecFileextension(i, j))
                End If
                ' Trigger-exe cells write ten lines: the path and name pairs, the extension, the
                ' window style, the argument pair, the use-result flag and the result variable.
                If strLogicCellType(i, j) = "ActionTriggerExe" Then
                    savefile.WriteLine(strLogicCell_TriggerExe_Path_Type(i, j))
                    savefile.WriteLine(strLogicCell_TriggerExe_Path(i, j))
                    savefile.WriteLine(strLogicCell_TriggerExe_Name_Type(i, j))
                    savefile.WriteLine(strLogicCell_TriggerExe_Name(i, j))
                    savefile.WriteLine(strLogicCell_TriggerExe_Extension(i, j))
                    savefile.WriteLine(strLogicCell_TriggerExe_WindowStyle(i, j))
                    savefile.WriteLine(strLogicCell_TriggerExe_Argument_Type(i, j))
                    savefile.WriteLine(strLogicCell_TriggerExe_Argument(i, j))
                    savefile.WriteLine(strLogicCell_TriggerExe_UseResultVariable(i, j))
                    savefile.WriteLine(strLogicCell_TriggerExe_ResultVariable(i, j))
                End If
                ' Web-page cells write five lines: the name, the argument pair, the use-result
                ' flag and the result variable.
                If strLogicCellType(i, j) = "LoadWebPage" Then
                    savefile.WriteLine(strLogicCell_LoadWebPage_Name(i, j))
                    savefile.WriteLine(strLogicCell_LoadWebPage_Argument_Type(i, j))
                    savefile.WriteLine(strLogicCell_LoadWebPage_Argument(i, j))
                    savefile.WriteLine(strLogicCell_LoadWebPage_UseResultVariable(i, j))
                    savefile.WriteLine(strLogicCell_LoadWebPage_ResultVariable(i, j))
                End If
                ' Screen-control cells write three lines: the action and the source pair.
                If strLogicCellType(i, j) = "ScreenControl" Then
                    savefile.WriteLine(strLogicCell_ScreenControl_Action(i, j))
                    savefile.WriteLine(strLogicCell_ScreenControl_Source_Type(i, j))
                    savefile.WriteLine(strLogicCell_ScreenControl_Source(i, j))
                End If

            Next j
        Next i
        savefile.Close()

        ' Chart names alone, one per line and in the same order as pwLogic, so position n in both
        ' files refers to the same chart.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwLogicNames.txt")
        For i = 1 To intCurrentNumberOfLogics
            savefile.WriteLine(strLogicName(i))
        Next i
        savefile.Close()

        ' Devices have no count line. Each writes five common lines and then a block chosen by its
        ' type; a type not named below adds nothing after the disabled flag.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwDevice.txt")
        For i = 1 To intCurrentNumberOfDevices

            savefile.WriteLine(strDeviceName(i))
            savefile.WriteLine(strDeviceDescription(i))
            savefile.WriteLine(strDeviceType(i))
            savefile.WriteLine(strDeviceStation(i))
            savefile.WriteLine(strDeviceDisabled(i))
            ' Interval devices add one line, the seconds value.
            If strDeviceType(i) = "Interval" Then
                savefile.WriteLine(strDevice_Interval_Sec(i))
            End If
            ' Socket devices add thirteen lines. Each search method's Boolean is written as "y" or
            ' "n" ahead of its setting, and the setting is written whether or not the method is
            ' used.
            If strDeviceType(i) = "Socket" Then
                savefile.WriteLine(strDevice_Socket_PortID(i))
                savefile.WriteLine(strDevice_Socket_IPAddress(i))
                If bolDevice_Socket_SearchMethodNumberOfChars_Used(i) = True Then
                    savefile.WriteLine("y")
                Else
                    savefile.WriteLine("n")
                End If
                savefile.WriteLine(intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(i))
                If bolDevice_Socket_SearchMethodPrefix_Used(i) = True Then
                    savefile.WriteLine("y")
                Else
                    savefile.WriteLine("n")
                End If
                savefile.WriteLine(strDevice_Socket_SearchMethodPrefix_Prefix(i))
                If bolDevice_Socket_SearchMethodSuffix_Used(i) = True Then
                    savefile.WriteLine("y")
                Else
                    savefile.WriteLine("n")
                End If
                savefile.WriteLine(strDevice_Socket_SearchMethodSuffix_Suffix(i))
                ' Socket devices end with the command-and-status flag and the start, stop, status
                ' and last-error variable names.
                savefile.WriteLine(strDevice_Socket_UseCommandAndStatusVariables(i))
                savefile.WriteLine(strDevice_Socket_StartCommandVariable(i))
                savefile.WriteLine(strDevice_Socket_StopCommandVariable(i))
                savefile.WriteLine(strDevice_Socket_StatusVariable(i))
                savefile.WriteLine(strDevice_Socket_LastErrorMsgVariable(i))


            End If
            ' Variable-triggered devices add two lines: the watched variable and the
            ' trigger-on-change-to-zero flag.
            If strDeviceType(i) = "Variable" Then
                savefile.WriteLine(strDevice_Variable_AssociatedVariable(i))
                savefile.WriteLine(strDevice_Variable_TriggerOnChangetoZero(i))
            End If
            ' COM port devices add port and settings, then the same three y/n-and-value pairs as
            ' sockets: eight lines, with none of the command variables.
            If strDeviceType(i) = "COMPort" Then
                savefile.WriteLine(strDevice_COMPort_PortID(i))
                savefile.WriteLine(strDevice_COMPort_PortSettings(i))
                If bolDevice_COMPort_SearchMethodNumberOfChars_Used(i) = True Then
                    savefile.WriteLine("y")
                Else
                    savefile.WriteLine("n")
                End If
                savefile.WriteLine(intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(i))
                If bolDevice_COMPort_SearchMethodPrefix_Used(i) = True Then
                    savefile.WriteLine("y")
                Else
                    savefile.WriteLine("n")
                End If
                savefile.WriteLine(strDevice_COMPort_SearchMethodPrefix_Prefix(i))
                If bolDevice_COMPort_SearchMethodSuffix_Used(i) = True Then
                    savefile.WriteLine("y")
                Else
                    savefile.WriteLine("n")
                End If
                savefile.WriteLine(strDevice_COMPort_SearchMethodSuffix_Suffix(i))
            End If

            ' File-read devices add five lines: file spec, search method, compare value, scan rate
            ' and the delete-after-read flag.
            If strDeviceType(i) = "ReadFromFile" Then
                savefile.WriteLine(strDevice_ReadFromFile_FileSpec(i))
                savefile.WriteLine(strDevice_ReadFromFile_SearchMethod(i))
                savefile.WriteLine(strDevice_ReadFromFile_CompareToValue(i))
                savefile.WriteLine(strDevice_ReadFromFile_ScanRate(i))
                savefile.WriteLine(strDevice_ReadFromFile_DeleteFileAfterRead(i))
            End If
        Next i
        savefile.Close()
        ' Variables have no count line; each variable takes thirteen lines, from name to IO input.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwVariable.txt")
        For i = 1 To intCurrentNumberOfVars

            savefile.WriteLine(strVarName(i))
            savefile.WriteLine(strVarDescription(i))
            ' The type line is derived rather than copied. A non-blank rack writes "IO". Without a
            ' rack, a type of "IO" is written as "Local" and any other type as it stands. So rack
            ' " 1 " with type Local writes IO, and type IO with an empty rack writes Local.
            If Trim(strVarIORack(i)) <> "" Then
                savefile.WriteLine("IO")
            Else
                If strVarType(i) <> "IO" Then
                    savefile.WriteLine(strVarType(i))
                Else
                    savefile.WriteLine("Local")
                End If

            End If
            savefile.WriteLine(strVarArrayLength(i))
            savefile.WriteLine(strVarOPCGroupName(i))
            savefile.WriteLine(strVarOPCAddress(i))
            savefile.WriteLine(strVarPLCGroupName(i))
            savefile.WriteLine(strVarPLCAddress(i))
            savefile.WriteLine(strVarPLCItemAddress(i))
            savefile.WriteLine(strVarPLCDataType(i))
            ' Rack, slot and input are trimmed only as they are written; the in-memory values keep
            ' any surrounding spaces.
            savefile.WriteLine(Trim(strVarIORack(i)))
            savefile.WriteLine(Trim(strVarIOSlot(i)))
            savefile.WriteLine(Trim(strVarIOInput(i)))
        Next i
        savefile.Close()
        ' OPC groups begin with the enabled flag and the group count, written by WriteLine as a
        ' plain number without Str's leading space, followed by five lines per group.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwOPCGroups.txt")
        savefile.WriteLine(strOPCEnabled)
        savefile.WriteLine(intCurrentNumberOf_OPC_Groups)
        For i = 1 To intCurrentNumberOf_OPC_Groups
            savefile.WriteLine(strOPC_Group_Name(i))
            savefile.WriteLine(strOPC_Group_Description(i))
            savefile.WriteLine(strOPC_Group_Server(i))
            savefile.WriteLine(strOPC_Group_Server_Description(i))
            savefile.WriteLine(strOPC_Group_RefreshRate(i))
        Next i
        savefile.Close()

        ' PLC devices and PLC groups both begin with the same enabled flag, then their own count.
        ' Devices take two lines each and groups four, with each group naming its device by name.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwPLCDevices.txt")
        savefile.WriteLine(strPLCEnabled)
        savefile.WriteLine(intCurrentNumberOf_PLC_Devices)
        For i = 1 To intCurrentNumberOf_PLC_Devices
            savefile.WriteLine(strPLC_Device(i))
            savefile.WriteLine(strPLC_IP_Address(i))
        Next i
        savefile.Close()
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwPLCGroups.txt")
        savefile.WriteLine(strPLCEnabled)
        savefile.WriteLine(intCurrentNumberOf_PLC_Groups)
        For i = 1 To intCurrentNumberOf_PLC_Groups
            savefile.WriteLine(strPLC_Group_Name(i))
            savefile.WriteLine(strPLC_Group_Description(i))
            savefile.WriteLine(strPLC_Group_Device_Name(i))
            savefile.WriteLine(strPLC_Group_RefreshRate(i))
        Next i
        savefile.Close()

        ' The rack count comes first. Each rack then writes five settings and eight slot types,
        ' thirteen lines, so two racks add twenty-six lines after the count.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwIO.txt")
        savefile.WriteLine(intCurrentNumberOfRacks)
        For i = 1 To intCurrentNumberOfRacks
            savefile.WriteLine(strIORackDisabled(i))
            savefile.WriteLine(strIORackNumber(i))
            savefile.WriteLine(strIORackIP(i))
            savefile.WriteLine(strIORackReadInputsPollRate(i))
            savefile.WriteLine(strIORackCommunicationTimeout(i))
            ' All eight slot types are written for every rack, filled or not.
            For j = 1 To 8
                savefile.WriteLine(strIOSlotType(i, j))
            Next j
        Next i
        savefile.Close()

        ' Trim(Str()) removes Str's leading space, so two databases are written as "2", unlike the
        ' user count.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwDBBDatabase.txt")
        savefile.WriteLine(Trim(Str(intCurrentNumberOfDBBDatabases)))
        ' Each database takes thirteen lines: name, description, connection string, timeout, type,
        ' test query with its period, disabled flag, and the command-and-status flag with its four
        ' variable names.
        For i = 1 To intCurrentNumberOfDBBDatabases
            savefile.WriteLine(strDBB_Database_Name(i))
            savefile.WriteLine(strDBB_Database_Description(i))
            savefile.WriteLine(strDBB_Database_ConnectionString(i))
            savefile.WriteLine(strDBB_Database_Timeout(i))
            savefile.WriteLine(strDBB_Database_SQLorODBCType(i))
            savefile.WriteLine(strDBB_Database_ConnectionTestQuery(i))
            savefile.WriteLine(strDBB_Database_ConnectionTestQuery_Period(i))
            savefile.WriteLine(strDBB_Database_Disabled(i))
            savefile.WriteLine(strDBB_Database_UseCommandAndStatusVariables(i))
            savefile.WriteLine(strDBB_Database_StartCommandVariable(i))
            savefile.WriteLine(strDBB_Database_StopCommandVariable(i))
            savefile.WriteLine(strDBB_Database_StatusVariable(i))
            savefile.WriteLine(strDBB_Database_LastErrorMsgVariable(i))

        Next i
        savefile.Close()


        ' Traceability is a single record of seven fixed lines with no count.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwTraceDatabase.txt")
        savefile.WriteLine(strTraceabilityEnabled)
        savefile.WriteLine(strTraceDB_ConnectionString)
        savefile.WriteLine(strTraceDB_UseCommandAndStatusVariables)
        savefile.WriteLine(strTraceDB_StartCommandVariable)
        savefile.WriteLine(strTraceDB_StopCommandVariable)
        savefile.WriteLine(strTraceDB_StatusVariable)
        savefile.WriteLine(strTraceDB_LastErrorMsgVariable)
        savefile.Close()

        ' Barcode printers have a trimmed count, then eleven lines each. Both the COM settings and
        ' the socket settings are written for every printer, whatever its type.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwBCPrinter.txt")
        savefile.WriteLine(Trim(Str(intCurrentNumberOfBCPrinters)))
        For i = 1 To intCurrentNumberOfBCPrinters
            savefile.WriteLine(strBCPrinter_Name(i))
            savefile.WriteLine(strBCPrinter_Description(i))
            savefile.WriteLine(strBCPrinter_Type(i))
            savefile.WriteLine(strBCPrinter_COMPort_PortID(i))
            savefile.WriteLine(strBCPrinter_COMPort_Baudrate(i))
            savefile.WriteLine(strBCPrinter_COMPort_DataBits(i))
            savefile.WriteLine(strBCPrinter_COMPort_Parity(i))
            savefile.WriteLine(strBCPrinter_COMPort_StopBits(i))
            savefile.WriteLine(strBCPrinter_Socket_IPAddress(i))
            savefile.WriteLine(strBCPrinter_Socket_PortID(i))
            savefile.WriteLine(strBCPrinter_Disabled(i))

        Next i
        savefile.Close()

        ' Network printers have a trimmed count, then four lines each: name, description, address
        ' and disabled flag.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwNetworkPrinter.txt")
        savefile.WriteLine(Trim(Str(intCurrentNumberOfNetworkPrinters)))
        For i = 1 To intCurrentNumberOfNetworkPrinters
            savefile.WriteLine(strNetworkPrinter_Name(i))
            savefile.WriteLine(strNetworkPrinter_Description(i))
            savefile.WriteLine(strNetworkPrinter_Address(i))
            savefile.WriteLine(strNetworkPrinter_Disabled(i))

        Next i
        savefile.Close()

        ' The GUI file starts with the startup screen name, a label line and the screen count.
        ' Each screen is three lines followed by seven sections, each being a label line, a count
        ' and then the items.
        savefile = New System.IO.StreamWriter("c:\PlantWatchConfig\pwGui.txt")
        savefile.WriteLine(strGUIStartupScreen)
        savefile.WriteLine("Screens, count is next line")
        savefile.WriteLine(intCurrentNumberOfGUIs)
        ' Here j walks the screens and i the items of one screen, the reverse of their roles in
        ' the logic section. Each item count is per screen, so screens differ in length.
        For j = 1 To intCurrentNumberOfGUIs
            savefile.WriteLine(strGUI_Name(j))
            savefile.WriteLine(strGUI_Description(j))
            savefile.WriteLine(strGUI_BackGroundColor(j))

            ' Section label lines are fixed text that carries no data, each placed directly before
            ' the count it describes.
            savefile.WriteLine("Buttons, count is next line")
            savefile.WriteLine(intGUI_NumberOf_Used_Buttons(j))
            ' Buttons take twenty lines each. After placement, colours, font and type come the
            ' settings of every button type together: target screen, logic name with its device
            ' value, the set-to-value pair, security level, hide variable and background image.
            For i = 1 To intGUI_NumberOf_Used_Buttons(j)
                savefile.WriteLine(strGUI_Button_Name(j, i))
                savefile.WriteLine(strGUI_Button_Description(j, i))
                savefile.WriteLine(strGUI_Button_Xposition(j, i))
                savefile.WriteLine(strGUI_Button_Yposition(j, i))
                savefile.WriteLine(strGUI_Button_Width(j, i))
                savefile.WriteLine(strGUI_Button_Height(j, i))
                savefile.WriteLine(strGUI_Button_FGColor(j, i))
                savefile.WriteLine(strGUI_Button_BGColor(j, i))
                savefile.WriteLine(strGUI_Button_Font(j, i))
                savefile.WriteLine(strGUI_Button_Type(j, i))
                savefile.WriteLine(strGUI_Button_ScreenChange_ScreenName(j, i))
                savefile.WriteLine(strGUI_Button_ExecuteLogic_LogicName(j, i))
                savefile.WriteLine(strGUI_Button_ExecuteLogic_DeviceValue_SourceType(j, i))
                savefile.WriteLine(strGUI_Button_ExecuteLogic_DeviceValue_DataType(j, i))
                savefile.WriteLine(strGUI_Button_ExecuteLogic_DeviceValue(j, i))
                savefile.WriteLine(strGUI_Button_SetToValue_Variable(j, i))
                savefile.WriteLine(strGUI_Button_SetToValue_Value(j, i))
                savefile.WriteLine(strGUI_Button_SecurityLevel(j, i))
                savefile.WriteLine(strGUI_Button_HideVariable(j, i))
                savefile.WriteLine(strGUI_Button_BackgroundImage(j, i))

            Next i
            savefile.WriteLine("Labels, count is next line")
            savefile.WriteLine(intGUI_NumberOf_Used_Labels(j))
            ' Labels take fifteen lines, including a source with its type, the variables that
            ' drive foreground colour, background colour and hiding, and the text alignment.
            For i = 1 To intGUI_NumberOf_Used_Labels(j)
                savefile.WriteLine(strGUI_Label_Name(j, i))
                savefile.WriteLine(strGUI_Label_Description(j, i))
                savefile.WriteLine(strGUI_Label_Xposition(j, i))
                savefile.WriteLine(strGUI_Label_Yposition(j, i))
                savefile.WriteLine(strGUI_Label_Width(j, i))
                savefile.WriteLine(strGUI_Label_Height(j, i))
                savefile.WriteLine(strGUI_Label_FGColor(j, i))
                savefile.WriteLine(strGUI_Label_BGColor(j, i))
                savefile.WriteLine(strGUI_Label_Font(j, i))
                savefile.WriteLine(strGUI_Label_Source(j, i))
                savefile.WriteLine(strGUI_Label_Source_SourceType(j, i))
                savefile.WriteLine(strGUI_Label_FGColorVariable(j, i))
                savefile.WriteLine(strGUI_Label_BGColorVariable(j, i))
                savefile.WriteLine(strGUI_Label_HideVariable(j, i))
                savefile.WriteLine(strGUI_Label_Textalign(j, i))

            Next i
            savefile.WriteLine("Inputs, count is next line")
            savefile.WriteLine(intGUI_NumberOf_Used_Inputs(j))
            ' Inputs take thirteen lines: placement and look, the bound variable, security level,
            ' hide variable and keypad flag.
            For i = 1 To intGUI_NumberOf_Used_Inputs(j)
                savefile.WriteLine(strGUI_Input_Name(j, i))
                savefile.WriteLine(strGUI_Input_Description(j, i))
                savefile.WriteLine(strGUI_Input_Xposition(j, i))
                savefile.WriteLine(strGUI_Input_Yposition(j, i))
                savefile.WriteLine(strGUI_Input_Width(j, i))
                savefile.WriteLine(strGUI_Input_Height(j, i))
                savefile.WriteLine(strGUI_Input_FGColor(j, i))
                savefile.WriteLine(strGUI_Input_BGColor(j, i))
                savefile.WriteLine(strGUI_Input_Font(j, i))
                savefile.WriteLine(strGUI_Input_Variable(j, i))
                savefile.WriteLine(strGUI_Input_SecurityLevel(j, i))
                savefile.WriteLine(strGUI_Input_HideVariable(j, i))
                savefile.WriteLine(strGUI_Input_UseKeypadVariable(j, i))

            Next i
            savefile.WriteLine("Images, count is next line")
            savefile.WriteLine(intGUI_NumberOf_Used_Images(j))
            ' Images take twenty-five lines, ending with eight value and file path pairs and the
            ' refresh-only-on-name-change flag.
            For i = 1 To intGUI_NumberOf_Used_Images(j)
                savefile.WriteLine(strGUI_Image_Name(j, i))
                savefile.WriteLine(strGUI_Image_Description(j, i))
                savefile.WriteLine(strGUI_Image_Xposition(j, i))
                savefile.WriteLine(strGUI_Image_Yposition(j, i))
                savefile.WriteLine(strGUI_Image_Width(j, i))
                savefile.WriteLine(strGUI_Image_Height(j, i))
                savefile.WriteLine(strGUI_Image_Source(j, i))
                savefile.WriteLine(strGUI_Image_Source_SourceType(j, i))
                savefile.WriteLine(strGUI_Image_Source_Value1(j, i))
                savefile.WriteLine(strGUI_Image_Source_Filepath1(j, i))
                savefile.WriteLine(strGUI_Image_Source_Value2(j, i))
                savefile.WriteLine(strGUI_Image_Source_Filepath2(j, i))
                savefile.WriteLine(strGUI_Image_Source_Value3(j, i))
                savefile.WriteLine(strGUI_Image_Source_Filepath3(j, i))
                savefile.WriteLine(strGUI_Image_Source_Value4(j, i))
                savefile.WriteLine(strGUI_Image_Source_Filepath4(j, i))
                savefile.WriteLine(strGUI_Image_Source_Value5(j, i))
                savefile.WriteLine(strGUI_Image_Source_Filepath5(j, i))
                savefile.WriteLine(strGUI_Image_Source_Value6(j, i))
                savefile.WriteLine(strGUI_Image_Source_Filepath6(j, i))
                savefile.WriteLine(strGUI_Image_Source_Value7(j, i))
                savefile.WriteLine(strGUI_Image_Source_Filepath7(j, i))
                savefile.WriteLine(strGUI_Image_Source_Value8(j, i))
                savefile.WriteLine(strGUI_Image_Source_Filepath8(j, i))
                savefile.WriteLine(strGUI_Image_Refresh_OnlyOnNameChange(j, i))

            Next i
            savefile.WriteLine("Listboxes, count is next line")
            savefile.WriteLine(intGUI_NumberOf_Used_Listboxes(j))
            ' Listboxes take fourteen lines: placement and look, source variable, array length,
            ' output variable, security level and hide variable.
            For i = 1 To intGUI_NumberOf_Used_Listboxes(j)
                savefile.WriteLine(strGUI_Listbox_Name(j, i))
                savefile.WriteLine(strGUI_Listbox_Description(j, i))
                savefile.WriteLine(strGUI_Listbox_Xposition(j, i))
                savefile.WriteLine(strGUI_Listbox_Yposition(j, i))
                savefile.WriteLine(strGUI_Listbox_Width(j, i))
                savefile.WriteLine(strGUI_Listbox_Height(j, i))
                savefile.WriteLine(strGUI_Listbox_FGColor(j, i))
                savefile.WriteLine(strGUI_Listbox_BGColor(j, i))
                savefile.WriteLine(strGUI_Listbox_Font(j, i))
                savefile.WriteLine(strGUI_Listbox_Variable(j, i))
                savefile.WriteLine(strGUI_Listbox_Arraylength(j, i))
                savefile.WriteLine(strGUI_Listbox_OutputVariable(j, i))
                savefile.WriteLine(strGUI_Listbox_SecurityLevel(j, i))
                savefile.WriteLine(strGUI_Listbox_HideVariable(j, i))

            Next i
            savefile.WriteLine("Dropdowns, count is next line")
            savefile.WriteLine(intGUI_NumberOf_Used_Dropdowns(j))
            ' Dropdowns take fifteen lines, the listbox layout with a reset variable added after
            ' the hide variable.
            For i = 1 To intGUI_NumberOf_Used_Dropdowns(j)
                savefile.WriteLine(strGUI_Dropdown_Name(j, i))
                savefile.WriteLine(strGUI_Dropdown_Description(j, i))
                savefile.WriteLine(strGUI_Dropdown_Xposition(j, i))
                savefile.WriteLine(strGUI_Dropdown_Yposition(j, i))
                savefile.WriteLine(strGUI_Dropdown_Width(j, i))
                savefile.WriteLine(strGUI_Dropdown_Height(j, i))
                savefile.WriteLine(strGUI_Dropdown_FGColor(j, i))
                savefile.WriteLine(strGUI_Dropdown_BGColor(j, i))
                savefile.WriteLine(strGUI_Dropdown_Font(j, i))
                savefile.WriteLine(strGUI_Dropdown_Variable(j, i))
                savefile.WriteLine(strGUI_Dropdown_Arraylength(j, i))
                savefile.WriteLine(strGUI_Dropdown_OutputVariable(j, i))
                savefile.WriteLine(strGUI_Dropdown_SecurityLevel(j, i))
                savefile.WriteLine(strGUI_Dropdown_HideVariable(j, i))
                savefile.WriteLine(strGUI_Dropdown_ResetVariable(j, i))
            Next i
            savefile.WriteLine("WebPages, count is next line")
            savefile.WriteLine(intGUI_NumberOf_Used_WebPages(j))
            ' Web pages take eleven lines: placement and look, then the zoom factor and the
            ' argument.
            For i = 1 To intGUI_NumberOf_Used_WebPages(j)
                savefile.WriteLine(strGUI_LoadWebPage_Name(j, i))
                savefile.WriteLine(strGUI_LoadWebPage_Description(j, i))
                savefile.WriteLine(strGUI_LoadWebPage_Xposition(j, i))
                savefile.WriteLine(strGUI_LoadWebPage_Yposition(j, i))
                savefile.WriteLine(strGUI_LoadWebPage_Width(j, i))
                savefile.WriteLine(strGUI_LoadWebPage_Height(j, i))
                savefile.WriteLine(strGUI_LoadWebPage_FGColor(j, i))
                savefile.WriteLine(strGUI_LoadWebPage_BGColor(j, i))
                savefile.WriteLine(strGUI_LoadWebPage_Font(j, i))
                savefile.WriteLine(strGUI_LoadWebPage_ZoomFactor(j, i))
                savefile.WriteLine(strGUI_LoadWebPage_Argument(j, i))

            Next i
        Next
        savefile.Close()



    End Sub


End Module
