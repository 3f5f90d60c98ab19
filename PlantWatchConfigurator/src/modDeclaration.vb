''' <summary>
''' Holds the configurator's whole working model as module-level Public variables, so every form and
''' control in the project reads and writes one shared copy without passing anything. Most records
''' are kept as parallel fixed-size arrays whose slots line up by index, with scalar count and
''' current-index fields beside them. Logic-chart cell settings use two-dimensional arrays indexed
''' by chart and cell, and screen elements by screen and element. Nearly every setting, including
''' flags and numbers, is stored as text. Nothing here fills, clears or bounds-checks anything, and
''' VB array bounds are inclusive, so a bound of 100 gives 101 slots (0 to 100).
''' </summary>
Module modDeclaration

    ''' <summary>
    ''' Both flags start False, as module-level Booleans do, until some code assigns them.
    ''' </summary>
    Public bCollapseMenu As Boolean
    Public bClassicGUI As Boolean

	''' <summary>
	''' Equals the literal upper bound used by the chart-indexed arrays, such as strLogicName(1000)
	''' and the first dimension of the (1000, 30) cell arrays. A loop For i = 0 To
	''' MaxCount_LogicCharts visits 1001 slots and stays in range, while index 1001 raises
	''' IndexOutOfRangeException. The arrays use literal bounds, so changing this constant alone
	''' does not resize them.
	''' </summary>
	Public Const MaxCount_LogicCharts As Integer = 1000
	''' <summary>
	''' Equals the second dimension of the (1000, 30) logic-cell and station-cell arrays, giving 31
	''' cells per chart, numbered 0 to 30.
	''' </summary>
	Public Const MaxCount_LogicChartCells As Integer = 30
	''' <summary>
	''' Equals the upper bound of the per-screen arrays such as strGUI_Name(60), giving 61 screens,
	''' numbered 0 to 60.
	''' </summary>
	Public Const MaxCount_GUI As Integer = 60

	Public intIdentCounter As Integer
	Public bCellSelected As Boolean
	''' <summary>
	''' String fields start as Nothing. VB's = operator treats Nothing as equal to "", so a
	''' comparison with an empty string is True before any value is assigned.
	''' </summary>
	Public publictxtname As String
	Public publicdescription As String
	Public publicCurrentLogicName As String
	Public publicCurrentLogicChartDesc As String
	Public publicCurrentDevice As String

	Public strPWPassword As String
	''' <summary>
	''' Enable flags here are text, not Boolean. Any test on them is a string comparison, and no
	''' conversion to True or False is done in this module.
	''' </summary>
	Public strTraceabilityEnabled As String

	''' <summary>
	''' A single trace database is described by scalars, unlike the array of DBB databases further
	''' down. Its timeout and its disabled flag are text like the rest.
	''' </summary>
	Public strTraceDB_Name As String
	Public strTraceDB_Description As String
	Public strTraceDB_ConnectionString As String
	Public strTraceDB_Timeout As String
	Public strTraceDB_UseCommandAndStatusVariables As String
	Public strTraceDB_StartCommandVariable As String
	Public strTraceDB_StopCommandVariable As String
	Public strTraceDB_StatusVariable As String
	Public strTraceDB_LastErrorMsgVariable As String
	Public strTraceDB_Disabled As String

	Public strDatabaseEnabled As String
	Public strOPCEnabled As String
	Public strPLCEnabled As String
	Public strRemoteClientEnabled As String
	Public strPWDataSetVersion As String

	Public intStartupDelay As Integer
	Public strDoNotReadSecurityDongle As String
	Public strGUIStartupScreen As String

	''' <summary>
	''' Width and height are kept in both text and Integer form. These are separate variables, so
	''' assigning one form does not update the other.
	''' </summary>
	Public strGUIFullScreenResolution As String
	Public strGUIResolutionWidth As String
	Public intGUIResolutionWidth As Integer
	Public strGUIResolutionHeight As String
	Public intGUIResolutionHeight As Integer

	Public strGUIMainFormFGColor As String
	Public strGUIMainFormBGColor As String
	Public strGUIMainFormButtonFGColor As String
	Public strGUIMainFormButtonBGColor As String

	''' <summary>
	''' Three font sets (small, medium, large) each carry a name, size and bold flag, all stored as
	''' text.
	''' </summary>
	Public strGUISmallFontName As String
	Public strGUISmallFontSize As String
	Public strGUISmallFontBold As String
	Public strGUIMediumFontName As String
	Public strGUIMediumFontSize As String
	Public strGUIMediumFontBold As String
	Public strGUILargeFontName As String
	Public strGUILargeFontSize As String
	Public strGUILargeFontBold As String

	''' <summary>
	''' Both port timing values are text. The field names are used as they stand.
	''' </summary>
	Public strPortConnectionStatueCheckInterval As String
	Public strPortReconnectAttemptDelayTime As String

	''' <summary>
	''' These three Integers start at 0 until assigned.
	''' </summary>
	Public Dongle_Data1 As Integer
	Public Dongle_Data2 As Integer
	Public Dongle_Data3 As Integer

	Public ReadInConfig_DebugData As String

	''' <summary>
	''' The server address and its separate transmit and receive ports are all held as text.
	''' </summary>
	Public strNetworkClient_Server_IPAddress As String
	Public strNetworkClient_Server_TransmitPort As String
	Public strNetworkClient_Server_ReceivePort As String
	Public strNetworkClient_Enabled As String

	''' <summary>
	''' Each entity array has bound 100, so 101 slots. The eight arrays share that bound, so one
	''' index addresses the same slot in every one of them.
	''' </summary>
	Public strEntityName(100) As String
	Public strEntityDescription(100) As String
	Public strEntityAddress1(100) As String
	Public strEntityAddress2(100) As String
	Public strEntityCity(100) As String
	Public strEntityState(100) As String
	Public strEntityCountry(100) As String
	Public strEntityZip(100) As String
	''' <summary>
	''' The count and the cursor both start at 0. The count must stay at or below 101, the slot
	''' count, or indexing by count will leave the arrays.
	''' </summary>
	Public intCurrentNumberOfEntitys As Integer
	Public intCurrentEntityIndex As Integer

	Public strLocationName(100) As String
	Public strLocationDescription(100) As String
	''' <summary>
	''' The link to a parent company is held as a String, not as an index into the entity arrays.
	''' Plants, lines and stations below link to their parents the same way.
	''' </summary>
	Public strLocationsAssociatedCompany(100) As String
	Public intCurrentNumberOfLocations As Integer
	Public intCurrentLocationIndex As Integer

	Public strPlantName(100) As String
	Public strPlantDescription(100) As String
	Public strPlantsAssociatedLocation(100) As String
	Public intCurrentNumberOfPlants As Integer
	Public intCurrentPlantIndex As Integer

	Public strLineName(100) As String
	Public strLineDescription(100) As String
	Public strLinesAssociatedPlant(100) As String
	Public intCurrentNumberOfLines As Integer
	Public intCurrentLineIndex As Integer

	''' <summary>
	''' Stations have bound 1000, so 1001 slots, ten times the room of the 101-slot line arrays they
	''' point to by name.
	''' </summary>
	Public strStationName(1000) As String
	Public strStationDescription(1000) As String
	Public strStationsAssociatedLine(1000) As String
	Public intCurrentNumberOfStations As Integer
	Public intCurrentStationIndex As Integer
	''' <summary>
	''' A scalar copy of a station name, separate from the station arrays and the station index
	''' above.
	''' </summary>
	Public strCurrentStationName As String

	''' <summary>
	''' Part-number flags such as IsActive and IsSerialized are String arrays, so each flag per part
	''' is text.
	''' </summary>
	Public strPartnumberName(1000) As String
	Public strPartnumberDescription(1000) As String
	Public strPartnumberCompany(1000) As String
	Public strPartnumberIsActive(1000) As String
	Public strPartnumberIsPrototype(1000) As String
	Public strPartnumberIsProduction(1000) As String
	Public strPartnumberIsSerialized(1000) As String

	Public intCurrentPartnumberIndex As Integer
	Public intCurrentNumberOfPartnumbers As Integer

	''' <summary>
	''' Subparts share one pool of 1001 slots across all part numbers.
	''' strPartnumberSubpartPartAssociation records, as text, which part each slot belongs to, so
	''' the slots for one part need not be contiguous.
	''' </summary>
	Public strPartnumberSubpart(1000) As String
	Public strPartnumberSubpartQuantity(1000) As String
	Public strPartnumberSubpartPartAssociation(1000) As String
	Public intCurrentPartnumberSubpartIndex As Integer
	Public intCurrentNumberOfPartnumberSubparts As Integer
	Public intSubpart_DisplayOffset As Integer

	''' <summary>
	''' Attributes use the same pooled layout as subparts, with a text part association per slot and
	''' their own count, cursor and offset.
	''' </summary>
	Public strPartnumberAttributeName(1000) As String
	Public strPartnumberAttributeDescription(1000) As String
	Public strPartnumberAttributePartAssociation(1000) As String
	Public intCurrentPartnumberAttributeIndex As Integer
	Public intCurrentNumberOfPartnumberAttributes As Integer
	Public intAttribute_DisplayOffset As Integer

	''' <summary>
	''' Routes, operations, route-operations and source-operations each have 1001-slot arrays with
	''' their own count and cursor.
	''' </summary>
	Public intCurrentNumberOfRtEf_Routes As Integer
	Public intCurrentRtEf_RouteIndex As Integer
	Public strRtEf_Route_Name(1000) As String
	Public strRtEf_Route_Desc(1000) As String
	Public strRtEf_Route_Version(1000) As String

	Public intCurrentNumberOfRtEf_Operations As Integer
	Public intCurrentRtEf_OperationIndex As Integer
	Public strRtEf_Operation_Name(1000) As String
	Public strRtEf_Operation_Desc(1000) As String

	Public intCurrentNumberOfRtEf_RouteOps As Integer
	Public intCurrentRtEf_RouteOpIndex As Integer
	Public strRtEf_RouteOp_Name(1000) As String
	Public strRtEf_RouteOp_Desc(1000) As String
	''' <summary>
	''' A route-operation names its route, operation and station as text, so renaming a route,
	''' operation or station leaves these strings as they were.
	''' </summary>
	Public strRtEf_RouteOp_RouteName(1000) As String
	Public strRtEf_RouteOp_OperationName(1000) As String
	Public strRtEf_RouteOp_StationName(1000) As String
	Public strRtEf_RouteOp_CycleTime(1000) As String
	''' <summary>
	''' The five X* settings per route-operation are stored as text.
	''' </summary>
	Public strRtEf_RouteOp_XToScrap(1000) As String
	Public strRtEf_RouteOp_XToNewRoute(1000) As String
	Public strRtEf_RouteOp_XFromOtherRoute(1000) As String
	Public strRtEf_RouteOp_XOutOfRoute(1000) As String
	Public strRtEf_RouteOp_XFromOutOfRoute(1000) As String

	Public intCurrentNumberOfRtEf_SourceOps As Integer
	Public intCurrentRtEf_SourceOpIndex As Integer
	''' <summary>
	''' Each source-operation records its route-operation by text, in the slot parallel to
	''' strRtEf_SourceOp.
	''' </summary>
	Public strRtEf_SourceOp_AssociatedRouteOp(1000) As String
	Public strRtEf_SourceOp(1000) As String

	''' <summary>
	''' Screen-level cursor and names, plus the last mouse position recorded for screen editing, as
	''' Integers starting at 0.
	''' </summary>
	Public intCurrentNumberOfGUIs As Integer
	Public intCurrentGUIIndex As Integer
	Public strCurrentGUIName As String
	Public strCurrentGUIDescription As String
	Public intGUIEditMouseXPos As Integer
	Public intGUIEditMouseYPos As Integer

	''' <summary>
	''' Last used colours and font, kept as text across edits of different elements.
	''' </summary>
	Public strGUILastFGColor As String
	Public strGUILastBGColor As String
	Public strGUILastFont As String

	''' <summary>
	''' For each of six element kinds there is a count, a cursor and an edit-state flag. These
	''' scalars are separate from the per-screen intGUI_NumberOf_Used_* arrays, and nothing ties
	''' their values to those arrays.
	''' </summary>
	Public intGUI_NumberOf_Buttons As Integer
	Public intGUICurrentButtonIndex As Integer
	Public bolGUI_EditState_Button As Boolean

	Public intGUI_NumberOf_Inputs As Integer
	Public intGUICurrentInputIndex As Integer
	Public bolGUI_EditState_Input As Boolean

	Public intGUI_NumberOf_Labels As Integer
	Public intGUICurrentLabelIndex As Integer
	Public bolGUI_EditState_Label As Boolean

	Public intGUI_NumberOf_Images As Integer
	Public intGUICurrentImageIndex As Integer
	Public bolGUI_EditState_Image As Boolean

	Public intGUI_NumberOf_Listboxes As Integer
	Public intGUICurrentListboxIndex As Integer
	Public bolGUI_EditState_Listbox As Boolean

	''' <summary>
	''' The count is spelled Dropdownes here and Dropdowns in the per-screen array at 309; they are
	''' two distinct variables.
	''' </summary>
	Public intGUI_NumberOf_Dropdownes As Integer
	Public intGUICurrentDropdownIndex As Integer
	Public bolGUI_EditState_Dropdown As Boolean

	''' <summary>
	''' Screen arrays have 61 slots, matching MaxCount_GUI.
	''' </summary>
	Public strGUI_Name(60) As String
	Public strGUI_Description(60) As String
	Public strGUI_BackGroundColor(60) As String

	''' <summary>
	''' This holds the used-button count per screen, and the button arrays are (60, 50). Each button
	''' array therefore holds 61 × 51 = 3111 strings, and a screen's count must not exceed 51.
	''' </summary>
	Public intGUI_NumberOf_Used_Buttons(60) As Integer
	Public strGUI_Button_Name(60, 50) As String
	Public strGUI_Button_Description(60, 50) As String
	Public strGUI_Button_Xposition(60, 50) As String
	Public strGUI_Button_Yposition(60, 50) As String
	Public strGUI_Button_Width(60, 50) As String
	Public strGUI_Button_Height(60, 50) As String
	Public strGUI_Button_FGColor(60, 50) As String
	Public strGUI_Button_BGColor(60, 50) As String
	Public strGUI_Button_Font(60, 50) As String
	Public strGUI_Button_Type(60, 50) As String
	Public strGUI_Button_SecurityLevel(60, 50) As String
	Public strGUI_Button_HideVariable(60, 50) As String
	Public strGUI_Button_BackgroundImage(60, 50) As String
	''' <summary>
	''' A button stores settings for every action kind it might have: screen change, execute logic
	''' and set-to-value. All sit at the same (screen, button) slot whichever kind is chosen.
	''' </summary>
	Public strGUI_Button_ScreenChange_ScreenName(60, 50) As String
	Public strGUI_Button_ExecuteLogic_LogicName(60, 50) As String
	''' <summary>
	''' The execute-logic device value is kept as a source type, a data type and the value itself,
	''' three parallel texts.
	''' </summary>
	Public strGUI_Button_ExecuteLogic_DeviceValue_SourceType(60, 50) As String
	Public strGUI_Button_ExecuteLogic_DeviceValue_DataType(60, 50) As String
	Public strGUI_Button_ExecuteLogic_DeviceValue(60, 50) As String
	Public strGUI_Button_SetToValue_Variable(60, 50) As String
	Public strGUI_Button_SetToValue_Value(60, 50) As String

	''' <summary>
	''' Inputs allow 31 per screen (bound 30).
	''' </summary>
	Public intGUI_NumberOf_Used_Inputs(60) As Integer
	Public strGUI_Input_Name(60, 30) As String
	Public strGUI_Input_Description(60, 30) As String
	Public strGUI_Input_Xposition(60, 30) As String
	Public strGUI_Input_Yposition(60, 30) As String
	Public strGUI_Input_Width(60, 30) As String
	Public strGUI_Input_Height(60, 30) As String
	Public strGUI_Input_FGColor(60, 30) As String
	Public strGUI_Input_BGColor(60, 30) As String
	Public strGUI_Input_Font(60, 30) As String
	Public strGUI_Input_Variable(60, 30) As String
	Public strGUI_Input_SecurityLevel(60, 30) As String
	Public strGUI_Input_HideVariable(60, 30) As String
	Public strGUI_Input_UseKeypadVariable(60, 30) As String

	''' <summary>
	''' Labels allow 171 per screen, so each label array holds 61 × 171 = 10431 strings. Fixed
	''' colours and colour variables are separate arrays at the same slot.
	''' </summary>
	Public intGUI_NumberOf_Used_Labels(60) As Integer
	Public strGUI_Label_Name(60, 170) As String
	Public strGUI_Label_Description(60, 170) As String
	Public strGUI_Label_Xposition(60, 170) As String
	Public strGUI_Label_Yposition(60, 170) As String
	Public strGUI_Label_Width(60, 170) As String
	Public strGUI_Label_Height(60, 170) As String
	Public strGUI_Label_FGColor(60, 170) As String
	Public strGUI_Label_BGColor(60, 170) As String
	Public strGUI_Label_FGColorVariable(60, 170) As String
	Public strGUI_Label_BGColorVariable(60, 170) As String
	Public strGUI_Label_HideVariable(60, 170) As String
	Public strGUI_Label_Textalign(60, 170) As String
	Public strGUI_Label_Font(60, 170) As String
	Public strGUI_Label_Source(60, 170) As String
	Public strGUI_Label_Source_SourceType(60, 170) As String


	''' <summary>
	''' Images allow 71 per screen (bound 70).
	''' </summary>
	Public intGUI_NumberOf_Used_Images(60) As Integer
	Public strGUI_Image_Name(60, 70) As String
	Public strGUI_Image_Description(60, 70) As String
	Public strGUI_Image_Xposition(60, 70) As String
	Public strGUI_Image_Yposition(60, 70) As String
	Public strGUI_Image_Width(60, 70) As String
	Public strGUI_Image_FGColor(60, 70) As String
	Public strGUI_Image_BGColor(60, 70) As String
	Public strGUI_Image_Font(60, 70) As String
	Public strGUI_Image_Height(60, 70) As String
	Public strGUI_Image_Source(60, 70) As String
	Public strGUI_Image_Source_SourceType(60, 70) As String
	''' <summary>
	''' The eight numbered value arrays pair with the eight numbered file-path arrays by their
	''' digit. There is no ninth pair, so an image has room for at most eight value/path entries.
	''' </summary>
	Public strGUI_Image_Source_Value1(60, 70) As String
	Public strGUI_Image_Source_Value2(60, 70) As String
	Public strGUI_Image_Source_Value3(60, 70) As String
	Public strGUI_Image_Source_Value4(60, 70) As String
	Public strGUI_Image_Source_Value5(60, 70) As String
	Public strGUI_Image_Source_Value6(60, 70) As String
	Public strGUI_Image_Source_Value7(60, 70) As String
	Public strGUI_Image_Source_Value8(60, 70) As String
	Public strGUI_Image_Source_Filepath1(60, 70) As String
	Public strGUI_Image_Source_Filepath2(60, 70) As String
	Public strGUI_Image_Source_Filepath3(60, 70) As String
	Public strGUI_Image_Source_Filepath4(60, 70) As String
	Public strGUI_Image_Source_Filepath5(60, 70) As String
	Public strGUI_Image_Source_Filepath6(60, 70) As String
	Public strGUI_Image_Source_Filepath7(60, 70) As String
	Public strGUI_Image_Source_Filepath8(60, 70) As String
	Public strGUI_Image_Refresh_OnlyOnNameChange(60, 70) As String

	''' <summary>
	''' Listboxes allow 71 per screen. Variable, array length and output variable are text per slot.
	''' </summary>
	Public intGUI_NumberOf_Used_Listboxes(60) As Integer
	Public strGUI_Listbox_Name(60, 70) As String
	Public strGUI_Listbox_Description(60, 70) As String
	Public strGUI_Listbox_Xposition(60, 70) As String
	Public strGUI_Listbox_Yposition(60, 70) As String
	Public strGUI_Listbox_Width(60, 70) As String
	Public strGUI_Listbox_Height(60, 70) As String
	Public strGUI_Listbox_FGColor(60, 70) As String
	Public strGUI_Listbox_BGColor(60, 70) As String
	Public strGUI_Listbox_Font(60, 70) As String
	Public strGUI_Listbox_Variable(60, 70) As String
	Public strGUI_Listbox_Arraylength(60, 70) As String
	Public strGUI_Listbox_OutputVariable(60, 70) As String
	Public strGUI_Listbox_SecurityLevel(60, 70) As String
	Public strGUI_Listbox_HideVariable(60, 70) As String

	''' <summary>
	''' Dropdowns mirror the listbox layout and add a reset variable per slot.
	''' </summary>
	Public intGUI_NumberOf_Used_Dropdowns(60) As Integer
	Public strGUI_Dropdown_Name(60, 70) As String
	Public strGUI_Dropdown_Description(60, 70) As String
	Public strGUI_Dropdown_Xposition(60, 70) As String
	Public strGUI_Dropdown_Yposition(60, 70) As String
	Public strGUI_Dropdown_Width(60, 70) As String
	Public strGUI_Dropdown_Height(60, 70) As String
	Public strGUI_Dropdown_FGColor(60, 70) As String
	Public strGUI_Dropdown_BGColor(60, 70) As String
	Public strGUI_Dropdown_Font(60, 70) As String
	Public strGUI_Dropdown_Variable(60, 70) As String
	Public strGUI_Dropdown_Arraylength(60, 70) As String
	Public strGUI_Dropdown_OutputVariable(60, 70) As String
	Public strGUI_Dropdown_SecurityLevel(60, 70) As String
	Public strGUI_Dropdown_HideVariable(60, 70) As String
	Public strGUI_Dropdown_ResetVariable(60, 70) As String


	''' <summary>
	''' Web-page elements allow 71 per screen, with zoom factor and argument stored as text.
	''' </summary>
	Public intGUI_NumberOf_Used_WebPages(60) As Integer
	Public strGUI_LoadWebPage_Name(60, 70) As String
	Public strGUI_LoadWebPage_Description(60, 70) As String
	Public strGUI_LoadWebPage_Xposition(60, 70) As String
	Public strGUI_LoadWebPage_Yposition(60, 70) As String
	Public strGUI_LoadWebPage_Width(60, 70) As String
	Public strGUI_LoadWebPage_Height(60, 70) As String
	Public strGUI_LoadWebPage_FGColor(60, 70) As String
	Public strGUI_LoadWebPage_BGColor(60, 70) As String
	Public strGUI_LoadWebPage_Font(60, 70) As String
	Public strGUI_LoadWebPage_ZoomFactor(60, 70) As String
	Public strGUI_LoadWebPage_Argument(60, 70) As String

	''' <summary>
	''' Up to 1001 database definitions, each spread over 15 parallel text arrays. One Boolean flag
	''' covers the open-for-config state for all of them, not one per database.
	''' </summary>
	Public intCurrentNumberOfDBBDatabases As Integer
	Public intCurrentDBBDatabaseIndex As Integer
	Public bolDBB_Database_OpenforConfig As Boolean
	Public strDBB_Database_Name(1000) As String
	Public strDBB_Database_Description(1000) As String
	Public strDBB_Database_ConnectionString(1000) As String
	Public strDBB_Database_UserName(1000) As String
	Public strDBB_Database_UserPassword(1000) As String
	Public strDBB_Database_Timeout(1000) As String
	Public strDBB_Database_SQLorODBCType(1000) As String
	Public strDBB_Database_ConnectionTestQuery(1000) As String
	Public strDBB_Database_ConnectionTestQuery_Period(1000) As String
	Public strDBB_Database_UseCommandAndStatusVariables(1000) As String
	Public strDBB_Database_StartCommandVariable(1000) As String
	Public strDBB_Database_StopCommandVariable(1000) As String
	Public strDBB_Database_StatusVariable(1000) As String
	Public strDBB_Database_LastErrorMsgVariable(1000) As String
	Public strDBB_Database_Disabled(1000) As String

	''' <summary>
	''' Each barcode printer slot has room for both socket and COM-port settings at once.
	''' strBCPrinter_Type sits beside them in the same slot.
	''' </summary>
	Public intCurrentNumberOfBCPrinters As Integer
	Public intCurrentBCPrinterIndex As Integer
	Public strBCPrinter_Name(1000) As String
	Public strBCPrinter_Disabled(1000) As String
	Public strBCPrinter_Description(1000) As String
	Public strBCPrinter_Type(1000) As String
	Public strBCPrinter_Socket_IPAddress(1000) As String
	Public strBCPrinter_Socket_PortID(1000) As String
	Public strBCPrinter_COMPort_PortID(1000) As String
	Public strBCPrinter_COMPort_Baudrate(1000) As String
	Public strBCPrinter_COMPort_DataBits(1000) As String
	Public strBCPrinter_COMPort_Parity(1000) As String
	Public strBCPrinter_COMPort_StopBits(1000) As String

	''' <summary>
	''' Local and network printers have their own 1001-slot arrays, counts and cursors, separate
	''' from barcode printers.
	''' </summary>
	Public intCurrentNumberOfLocalPrinters As Integer
	Public intCurrentLocalPrinterIndex As Integer
	Public strLocalPrinter_Socket_IPAddress(1000) As String
	Public strLocalPrinter_Socket_PortID(1000) As String
	Public strLocalPrinter_Name(1000) As String
	Public strLocalPrinter_Disabled(1000) As String
	Public strLocalPrinter_Description(1000) As String

	Public intCurrentNumberOfNetworkPrinters As Integer
	Public intCurrentNetworkPrinterIndex As Integer
	Public strNetworkPrinter_Name(1000) As String
	Public strNetworkPrinter_Disabled(1000) As String
	Public strNetworkPrinter_Description(1000) As String
	Public strNetworkPrinter_Address(1000) As String

	''' <summary>
	''' Devices have 1001 slots. The interval, socket, variable, COM-port and file-reading settings
	''' all use arrays indexed by the same device index, so every slot has room for every kind at
	''' once.
	''' </summary>
	Public intCurrentNumberOfDevices As Integer
	Public intCurrentDeviceIndex As Integer
	Public strDeviceName(1000) As String
	Public strDeviceDescription(1000) As String
	Public strDeviceType(1000) As String
	Public strDeviceStation(1000) As String
	Public strDeviceDisabled(1000) As String

	''' <summary>
	''' OPC and PLC group cursors are separate Integers, both starting at 0.
	''' </summary>
	Public intCurrentOPCGroupIndex As Integer
	Public intCurrentPLCGroupIndex As Integer

	Public strDevice_Interval_Sec(1000) As String

	Public strDevice_Socket_IPAddress(1000) As String
	Public strDevice_Socket_PortID(1000) As String
	Public strDevice_Socket_UseCommandAndStatusVariables(1000) As String
	Public strDevice_Socket_StartCommandVariable(1000) As String
	Public strDevice_Socket_StopCommandVariable(1000) As String
	Public strDevice_Socket_StatusVariable(1000) As String
	Public strDevice_Socket_LastErrorMsgVariable(1000) As String
	''' <summary>
	''' Each search method keeps a Boolean flag and its parameter in separate arrays. Setting the
	''' flag to False does not by itself clear the stored number of characters, prefix or suffix.
	''' </summary>
	Public bolDevice_Socket_SearchMethodNumberOfChars_Used(1000) As Boolean
	Public intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(1000) As Integer
	Public bolDevice_Socket_SearchMethodPrefix_Used(1000) As Boolean
	Public strDevice_Socket_SearchMethodPrefix_Prefix(1000) As String
	Public bolDevice_Socket_SearchMethodSuffix_Used(1000) As Boolean
	Public strDevice_Socket_SearchMethodSuffix_Suffix(1000) As String

	Public strDevice_Variable_AssociatedVariable(1000) As String
	Public strDevice_Variable_TriggerOnChangetoZero(1000) As String

	Public strDevice_COMPort_PortID(1000) As String
	Public strDevice_COMPort_PortSettings(1000) As String
	''' <summary>
	''' The COM-port search methods repeat the socket layout exactly, with their own flag and
	''' parameter arrays.
	''' </summary>
	Public bolDevice_COMPort_SearchMethodNumberOfChars_Used(1000) As Boolean
	Public intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(1000) As Integer
	Public bolDevice_COMPort_SearchMethodPrefix_Used(1000) As Boolean
	Public strDevice_COMPort_SearchMethodPrefix_Prefix(1000) As String
	Public bolDevice_COMPort_SearchMethodSuffix_Used(1000) As Boolean
	Public strDevice_COMPort_SearchMethodSuffix_Suffix(1000) As String

	''' <summary>
	''' The file-reading settings, including the scan rate and the delete-after-read flag, are text
	''' per device.
	''' </summary>
	Public strDevice_ReadFromFile_FileSpec(1000) As String
	Public strDevice_ReadFromFile_SearchMethod(1000) As String
	Public strDevice_ReadFromFile_CompareToValue(1000) As String
	Public strDevice_ReadFromFile_ScanRate(1000) As String
	Public strDevice_ReadFromFile_DeleteFileAfterRead(1000) As String

	''' <summary>
	''' Both arrays are (4, 40), so 5 × 41 = 205 slots each, and both start as Nothing. Because they
	''' share a shape, one (row, column) pair can address an entry in each.
	''' </summary>
	Public cells(4, 40) As uclLogicCellEditor
	Public ctl(4, 40) As System.Windows.Forms.Control

	''' <summary>
	''' Per-chart arrays are indexed 0 to 1000, the same range as the first index of the cell
	''' arrays, so a chart index is valid for both.
	''' </summary>
	Public strLogicName(1000) As String
	Public strLogicDescription(1000) As String
	Public strLogicStation(1000) As String
	Public strLogicAssociatedDeviceName(1000) As String
	Public strLogicAssociatedStationName(1000) As String

	''' <summary>
	''' The control-character settings are text per chart: an enabled flag, a prefix and a suffix.
	''' </summary>
	Public strLogicControlCharsEnabled(1000) As String
	Public strLogicControlCharsPrefix(1000) As String
	Public strLogicControlCharsSuffix(1000) As String

	''' <summary>
	''' Chart count, cursor, copy source, page and scroll position are plain Integers starting at 0.
	''' </summary>
	Public intCurrentNumberOfLogics As Integer
	Public intLogicShiftPriorIndex As Integer
	Public intCurrentLogicIndex As Integer
	Public intCopyLogicIndex As Integer
	Public intLogic_PageNumber As Integer
	Public intLogicChart_ScrollIndex As Integer

	''' <summary>
	''' False until set, so a fresh start has no clipboard content recorded.
	''' </summary>
	Public bolLogicEditorClipboardFilled As Boolean

	''' <summary>
	''' Cell position is tracked by three separate pairs: index, row/column and row/column index.
	''' Assigning one pair does not update the others.
	''' </summary>
	Public intCurrentLogicCellIndex As Integer
	Public intCurrentLogicCellRow As Integer
	Public intCurrentLogicCellCol As Integer
	Public intCopyLogicCellIndex As Integer
	Public intCurrentLogicCellRowIndex As Integer
	Public intCurrentLogicCellColIndex As Integer
	Public intCurrentNumberOfLogicCells As Integer
	Public bolLogicCellJustCreated As Boolean

	''' <summary>
	''' Browser count, mode text and the last database and table chosen are scalars shared by every
	''' caller.
	''' </summary>
	Public CurrentNumberOfDBBrowsers As Integer
	Public DBBrowserCreateOrEdit As String
	Public strLastDatabase As String
	Public strLastTable As String
	Public intDatabaseConnectionStringIndex As Integer

	''' <summary>
	''' There is one set of temporary browser settings, so only one cell's values can be buffered at
	''' a time. Filling it again overwrites the previous contents.
	''' </summary>
	Public tmpLogicCell_DBBrowser_DatabaseConnection As String
	Public tmpLogicCell_DBBrowser_DatabaseConnectionString As String
	Public tmpLogicCell_DBBrowser_Database As String
	Public tmpLogicCell_DBBrowser_Table As String
	Public tmpLogicCell_DBBrowser_Command As String
	Public tmpLogicCell_DBBrowser_TagIndexingUsed As String
	Public tmpLogicCell_DBBrowser_TagIndexStart As String
	Public tmpLogicCell_DBBrowser_TagIndexEnd As String
	Public tmpLogicCell_DBBrowser_ArraysAreUsed As String
	Public tmpLogicCell_DBBrowser_ArrayStart_Type As String
	Public tmpLogicCell_DBBrowser_ArrayStart_Value As String
	Public tmpLogicCell_DBBrowser_ArrayLength_Type As String
	Public tmpLogicCell_DBBrowser_ArrayLength_Value As String
	Public tmpLogicCell_DBBrowser_UseResultVariable As String
	Public tmpLogicCell_DBBrowser_ResultVariable As String
	Public intLogicCell_DBBrowser_ChildIndex As Integer
	Public DBbrowserChildCount As Integer

	Public intCurrentNumberOfPrintBarCodes As Integer
	Public intCurrentNumberOfPrintNetwork As Integer
	Public intCurrentNumberOfStoredProcedures As Integer

	''' <summary>
	''' Record-set and record limits for the three child-table families. The DBBrowser and
	''' StoredProcedure values equal the (500, 260) bounds of their child arrays.
	''' </summary>
	Public Const MaxCount_DBBRowser_ChildRecordSets As Integer = 500
	Public Const MaxCount_DBBRowser_ChildRecords As Integer = 260
	''' <summary>
	''' The print-barcode child arrays further down are declared (500, 260). Code that iterates to
	''' MaxCount_PrintBarcode_ChildRecords reaches only slots 0 to 50 of the second dimension.
	''' </summary>
	Public Const MaxCount_PrintBarcode_ChildRecordSets As Integer = 500
	Public Const MaxCount_PrintBarcode_ChildRecords As Integer = 50
	Public Const MaxCount_StoredProcedure_ChildRecordSets As Integer = 500
	Public Const MaxCount_StoredProcedure_ChildRecords As Integer = 260

	''' <summary>
	''' Action and variable counts and cursors. System-variable count is a separate Integer from the
	''' variable count.
	''' </summary>
	Public intCurrentNumberOfActions As Integer
	Public intCurrentActionIndex As Integer
	Public intCurrentNumberOfVars As Integer
	Public intCurrentNumberOfSystemVars As Integer
	Public intCurrentVarIndex As Integer

	''' <summary>
	''' Action arrays have 1001 slots. The triggering event and unique part ID variable are kept as
	''' text per action.
	''' </summary>
	Public strActionName(1000) As String
	Public strActionDescription(1000) As String
	Public strActionType(1000) As String
	Public strActionUniquePartIDVariableName(1000) As String
	Public strActionTriggeringEvent(1000) As String
	Public strLoadWebPageEvent(1000) As String

	''' <summary>
	''' The collect-data-point action settings are three texts per action, parallel to
	''' strActionName.
	''' </summary>
	Public strActionCollectDataPointDataPointIdentifier(1000) As String
	Public strActionCollectDataPointVariableName(1000) As String
	Public strActionCollectDataPointLocation(1000) As String

	Public intCurrentNumberOfRacks As Integer
	Public intCurrentRackIndex As Integer
	Public intCurrentSlotIndex As Integer

	Public intCurrentNumberOf_OPC_Servers As Integer
	Public intCurrentOPCServerIndex As Integer
	Public intCurrentNumberOf_OPC_Groups As Integer
	Public intCurrentNumberOf_PLC_Devices As Integer
	Public intCurrentPLCDeviceIndex As Integer
	Public intCurrentNumberOf_PLC_Groups As Integer

	''' <summary>
	''' Logging switches are text, one general switch plus six per-area switches.
	''' </summary>
	Public strLogging_Enabled As String
	Public strLogging_KeepLogFileOpen As String

	Public strLogging_LogicChart_Enabled As String
	Public strLogging_DetailedLogicChart_Enabled As String
	Public strLogging_Stack_Enabled As String
	Public strLogging_Device_Enabled As String
	Public strLogging_Variable_Enabled As String
	Public strLogging_NetworkClient_Enabled As String

	''' <summary>
	''' Despite its prefix this array is Boolean, so every cell starts False. It shares the (1000,
	''' 30) chart-and-cell shape with the other station-cell arrays, 31031 slots each.
	''' </summary>
	Public strStationGUICellIsUsed(1000, 30) As Boolean
	Public strStationGUICellType(1000, 30) As String
	Public strStationGUICellLabel(1000, 30) As String
	Public strStationGUICellDescription(1000, 30) As String
	Public strStationGUICellVariableName(1000, 30) As String
	Public strStationGUICellDataType(1000, 30) As String

	Public strFormReturnToFromVariables As String
	Public strFormReturnToFromLogicChart As String

	''' <summary>
	''' These fields record which tree node was last clicked and its parent, as text tags and type
	''' names plus an Integer type index.
	''' </summary>
	Public TreeViewMouseButton As Integer '0 = left, 1 = Right
	Public TreeEditOrNewMode As String
	Public strClickedNodeType As String
	Public strClickedNodeParentType As String
	Public strClickedNodeTag As String
	Public strClickedNodeParentTag As String
	Public intClickedNodeTypeIndex As Integer

	''' <summary>
	''' Both tree display switches are Booleans starting False.
	''' </summary>
	Public TreeDisplayArrayMembers As Boolean
	Public TreeSortVariables As Boolean

	''' <summary>
	''' Variable arrays have bound 10000, so 10001 slots each. Thirteen parallel arrays means over
	''' 130000 string slots reserved whether used or not.
	''' </summary>
	Public strVarName(10000) As String
	Public strVarDescription(10000) As String
	Public strVarType(10000) As String
	Public strVarArrayLength(10000) As String
	Public strVarOPCGroupName(10000) As String
	Public strVarOPCAddress(10000) As String
	Public strVarPLCGroupName(10000) As String
	Public strVarPLCAddress(10000) As String
	Public strVarPLCItemAddress(10000) As String
	Public strVarPLCDataType(10000) As String
	''' <summary>
	''' The IO rack, slot and input of a variable are text. They are not typed indices into the rack
	''' and slot arrays below.
	''' </summary>
	Public strVarIORack(10000) As String
	Public strVarIOSlot(10000) As String
	Public strVarIOInput(10000) As String

	''' <summary>
	''' Racks have 101 slots. Slot arrays are (100, 16), giving 17 slots per rack, numbered 0 to 16.
	''' </summary>
	Public strIORackDisabled(100) As String
	Public strIORackNumber(100) As String
	Public strIORackIP(100) As String
	Public strIORackReadInputsPollRate(100) As String
	Public strIORackCommunicationTimeout(100) As String
	Public strIORackReadStartingAddress(100) As String
	Public strIORackReadLength(100) As String
	Public strIORackWriteStartingAddress(100) As String
	Public strIORackWriteLength(100) As String
	Public strIOSlotType(100, 16) As String
	Public strIOSlotStartingAddress(100, 16) As String

	''' <summary>
	''' OPC arrays have bound 45, so 46 slots. A group stores its server name and server description
	''' as text copies, so a later change to the server entry leaves these copies as they were.
	''' </summary>
	Public strOPC_Server(45) As String
	Public strOPC_Server_Description(45) As String
	Public strOPC_Group_Name(45) As String
	Public strOPC_Group_Description(45) As String
	Public strOPC_Group_Server(45) As String
	Public strOPC_Group_Server_Description(45) As String
	Public strOPC_Group_RefreshRate(45) As String

	''' <summary>
	''' PLC arrays follow the OPC layout, with 46 slots. A group names its device as text.
	''' </summary>
	Public strPLC_Device(45) As String
	Public strPLC_Device_Description(45) As String
	Public strPLC_IP_Address(45) As String
	Public strPLC_Group_Name(45) As String
	Public strPLC_Group_Description(45) As String
	Public strPLC_Group_Device_Name(45) As String
	Public strPLC_Group_RefreshRate(45) As String
	Public strPLC_Group(45) As String

	''' <summary>
	''' Every cell-type family below is declared (1000, 30), so each cell has room in every family
	''' at once, whatever its type. Each such array holds 1001 × 31 = 31031 strings.
	''' </summary>
	Public strLogicCellName(1000, 30) As String
	Public strLogicCellDescription(1000, 30) As String
	Public strLogicCellType(1000, 30) As String

	''' <summary>
	''' Most values have a companion _Type array at the same (chart, cell) index, and array start
	''' and length values have their own _Type entries too.
	''' </summary>
	Public strLogicCell_Birth_PartNumber_Type(1000, 30) As String
	Public strLogicCell_Birth_PartNumber(1000, 30) As String
	Public strLogicCell_Birth_PartProducer_Type(1000, 30) As String
	Public strLogicCell_Birth_PartProducer(1000, 30) As String
	Public strLogicCell_Birth_PartSerialNumber_Type(1000, 30) As String
	Public strLogicCell_Birth_PartSerialNumber(1000, 30) As String
	Public strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(1000, 30) As String
	Public strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(1000, 30) As String
	Public strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(1000, 30) As String
	Public strLogicCell_Birth_PartSerialNumber_ArrayLength(1000, 30) As String
	Public strLogicCell_Birth_LotQuantity_Type(1000, 30) As String
	Public strLogicCell_Birth_LotQuantity(1000, 30) As String
	Public strLogicCell_Birth_StatusVariable(1000, 30) As String

	Public strLogicCell_LotManagement_PartNumber_Type(1000, 30) As String
	Public strLogicCell_LotManagement_PartNumber(1000, 30) As String
	Public strLogicCell_LotManagement_PartProducer_Type(1000, 30) As String
	Public strLogicCell_LotManagement_PartProducer(1000, 30) As String
	Public strLogicCell_LotManagement_PartSerialNumber_Type(1000, 30) As String
	Public strLogicCell_LotManagement_PartSerialNumber(1000, 30) As String
	Public strLogicCell_LotManagement_LotQuantity_Type(1000, 30) As String
	Public strLogicCell_LotManagement_LotQuantity(1000, 30) As String
	Public strLogicCell_LotManagement_Action(1000, 30) As String
	Public strLogicCell_LotManagement_AutoBirth(1000, 30) As String
	Public strLogicCell_LotManagement_ResultVariable(1000, 30) As String
	Public strLogicCell_LotManagement_StatusVariable(1000, 30) As String

	Public strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(1000, 30) As String
	Public strLogicCell_Consume_ConsumedMaterial_PartNumber(1000, 30) As String
	Public strLogicCell_Consume_ConsumedMaterial_SerialNumber(1000, 30) As String
	Public strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(1000, 30) As String
	Public strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(1000, 30) As String
	Public strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(1000, 30) As String
	Public strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(1000, 30) As String
	Public strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(1000, 30) As String
	Public strLogicCell_Consume_BOMCheck(1000, 30) As String
	Public strLogicCell_Consume_Parent_SerialNumber_Type(1000, 30) As String
	Public strLogicCell_Consume_Parent_SerialNumber(1000, 30) As String
	Public strLogicCell_Consume_Parent_PartNumber_Type(1000, 30) As String
	Public strLogicCell_Consume_Parent_PartNumber(1000, 30) As String
	Public strLogicCell_Consume_StatusVariable(1000, 30) As String

	Public strLogicCell_Unconsume_Mode(1000, 30) As String
	Public strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(1000, 30) As String
	Public strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(1000, 30) As String
	Public strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(1000, 30) As String
	Public strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(1000, 30) As String
	Public strLogicCell_Unconsume_Parent_SerialNumber_Type(1000, 30) As String
	Public strLogicCell_Unconsume_Parent_SerialNumber(1000, 30) As String
	Public strLogicCell_Unconsume_Parent_PartNumber_Type(1000, 30) As String
	Public strLogicCell_Unconsume_Parent_PartNumber(1000, 30) As String
	Public strLogicCell_Unconsume_StatusVariable(1000, 30) As String

	Public strLogicCell_CollectDataPoint_Value_Type(1000, 30) As String
	Public strLogicCell_CollectDataPoint_Value(1000, 30) As String
	Public strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(1000, 30) As String
	Public strLogicCell_CollectDataPoint_Value_ArrayStartIndex(1000, 30) As String
	Public strLogicCell_CollectDataPoint_Value_ArrayLength_Type(1000, 30) As String
	Public strLogicCell_CollectDataPoint_Value_ArrayLength(1000, 30) As String
	Public strLogicCell_CollectDataPoint_Name_Type(1000, 30) As String
	Public strLogicCell_CollectDataPoint_Name(1000, 30) As String
	Public strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(1000, 30) As String
	Public strLogicCell_CollectDataPoint_Name_ArrayStartIndex(1000, 30) As String
	Public strLogicCell_CollectDataPoint_Name_ArrayLength_Type(1000, 30) As String
	Public strLogicCell_CollectDataPoint_Name_ArrayLength(1000, 30) As String
	Public strLogicCell_CollectDataPoint_PartNumber_Type(1000, 30) As String
	Public strLogicCell_CollectDataPoint_PartNumber(1000, 30) As String
	Public strLogicCell_CollectDataPoint_PartSerialNumber_Type(1000, 30) As String
	Public strLogicCell_CollectDataPoint_PartSerialNumber(1000, 30) As String
	Public strLogicCell_CollectDataPoint_PartSerialNumber_ArrayStartIndex_Type(1000, 30) As String
	Public strLogicCell_CollectDataPoint_PartSerialNumber_ArrayStartIndex(1000, 30) As String
	Public strLogicCell_CollectDataPoint_PartSerialNumber_ArrayLength_Type(1000, 30) As String
	Public strLogicCell_CollectDataPoint_PartSerialNumber_ArrayLength(1000, 30) As String
	Public strLogicCell_CollectDataPoint_StatusVariable(1000, 30) As String

	''' <summary>
	''' The part-transfer settings name the route and route-operation as text, not by index into the
	''' route arrays.
	''' </summary>
	Public strLogicCell_PartXfer_XferType(1000, 30) As String
	Public strLogicCell_PartXfer_CheckCurrentLocation(1000, 30) As String
	Public strLogicCell_PartXfer_CheckPartRouteAccess(1000, 30) As String
	Public strLogicCell_PartXfer_Route(1000, 30) As String
	Public strLogicCell_PartXfer_RouteOp(1000, 30) As String
	Public strLogicCell_PartXfer_PartNumber_Type(1000, 30) As String
	Public strLogicCell_PartXfer_PartNumber(1000, 30) As String
	Public strLogicCell_PartXfer_PartSerialNumber_Type(1000, 30) As String
	Public strLogicCell_PartXfer_PartSerialNumber(1000, 30) As String
	Public strLogicCell_PartXfer_StatusVariable(1000, 30) As String

	Public strLogicCell_If_Source_Type(1000, 30) As String
	Public strLogicCell_If_Source_(1000, 30) As String
	Public strLogicCell_If_CompareOperator(1000, 30) As String
	Public strLogicCell_If_ComparedTo_Type(1000, 30) As String
	Public strLogicCell_If_ComparedTo(1000, 30) As String
	Public strLogicCell_If_ContainsStartPositionVariable(1000, 30) As String
	Public strLogicCell_If_ContainsInstanceCountVariable(1000, 30) As String

	Public strLogicCell_IfThen_Source_Type(1000, 30) As String
	Public strLogicCell_IfThen_Source_(1000, 30) As String
	Public strLogicCell_IfThen_CompareOperator(1000, 30) As String
	Public strLogicCell_IfThen_ComparedTo_Type(1000, 30) As String
	Public strLogicCell_IfThen_ComparedTo(1000, 30) As String
	Public strLogicCell_IfThen_ResultSource_Type(1000, 30) As String
	Public strLogicCell_IfThen_ResultSource_(1000, 30) As String
	Public strLogicCell_IfThen_ResultOperator(1000, 30) As String
	Public strLogicCell_IfThen_ResultOutputVariable(1000, 30) As String

	''' <summary>
	''' Math cells carry a second source, an operator, an output variable with its own index, and
	''' clear start/length fields, all as text.
	''' </summary>
	Public strLogicCell_Math_Source_Type(1000, 30) As String
	Public strLogicCell_Math_Source(1000, 30) As String
	Public strLogicCell_Math_Source_ArrayIndex_Type(1000, 30) As String
	Public strLogicCell_Math_Source_ArrayIndex(1000, 30) As String
	Public strLogicCell_Math_Source2_Type(1000, 30) As String
	Public strLogicCell_Math_Source2(1000, 30) As String
	Public strLogicCell_Math_Operator(1000, 30) As String
	Public strLogicCell_Math_Variable(1000, 30) As String
	Public strLogicCell_Math_Variable_ArrayIndex_Type(1000, 30) As String
	Public strLogicCell_Math_Variable_ArrayIndex(1000, 30) As String
	Public strLogicCell_Math_ClearStartIndex(1000, 30) As String
	Public strLogicCell_Math_ClearLength(1000, 30) As String

	Public strLogicCell_FileManager_SourcePrefix_Type(1000, 30) As String
	Public strLogicCell_FileManager_SourcePrefix(1000, 30) As String
	Public strLogicCell_FileManager_Source_Type(1000, 30) As String
	Public strLogicCell_FileManager_Source(1000, 30) As String
	Public strLogicCell_FileManager_SourceSuffix_Type(1000, 30) As String
	Public strLogicCell_FileManager_SourceSuffix(1000, 30) As String
	Public strLogicCell_FileManager_DestPrefix_Type(1000, 30) As String
	Public strLogicCell_FileManager_DestPrefix(1000, 30) As String
	Public strLogicCell_FileManager_Dest_Type(1000, 30) As String
	Public strLogicCell_FileManager_Dest(1000, 30) As String
	Public strLogicCell_FileManager_DestSuffix_Type(1000, 30) As String
	Public strLogicCell_FileManager_DestSuffix(1000, 30) As String
	Public strLogicCell_FileManager_Operator(1000, 30) As String
	Public strLogicCell_FileManager_DirSearchPattern(1000, 30) As String
	Public strLogicCell_FileManager_ResultVariable_Type(1000, 30) As String
	Public strLogicCell_FileManager_ResultVariable(1000, 30) As String
	Public strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(1000, 30) As String
	Public strLogicCell_FileManager_ResultVariable_ArrayStartIndex(1000, 30) As String
	Public strLogicCell_FileManager_ResultVariable_ArrayLength_Type(1000, 30) As String
	Public strLogicCell_FileManager_ResultVariable_ArrayLength(1000, 30) As String
	Public strLogicCell_FileManager_StatusVariable(1000, 30) As String

	''' <summary>
	''' ChildIndex and ChildCount are stored as text per cell. The child rows live in the separate
	''' (500, 260) arrays below, not in the cell grid.
	''' </summary>
	Public strLogicCell_DBBrowser_DatabaseConnection(1000, 30) As String
	Public strLogicCell_DBBrowser_Database(1000, 30) As String
	Public strLogicCell_DBBrowser_Table(1000, 30) As String
	Public strLogicCell_DBBrowser_Command(1000, 30) As String
	Public strLogicCell_DBBrowser_ArraysAreUsed(1000, 30) As String
	Public strLogicCell_DBBrowser_ArrayStart_Type(1000, 30) As String
	Public strLogicCell_DBBrowser_ArrayStart_Value(1000, 30) As String
	Public strLogicCell_DBBrowser_ArrayLength_Type(1000, 30) As String
	Public strLogicCell_DBBrowser_ArrayLength_Value(1000, 30) As String
	Public strLogicCell_DBBrowser_TagIndexingUsed(1000, 30) As String
	Public strLogicCell_DBBrowser_TagIndexStart(1000, 30) As String
	Public strLogicCell_DBBrowser_TagIndexEnd(1000, 30) As String
	Public strLogicCell_DBBrowser_UseResultVariable(1000, 30) As String
	Public strLogicCell_DBBrowser_ResultVariable(1000, 30) As String
	Public strLogicCell_DBBrowser_ChildIndex(1000, 30) As String
	Public strLogicCell_DBBrowser_ChildCount(1000, 30) As String
	''' <summary>
	''' Child arrays are (500, 260), so 501 × 261 = 130761 strings each. The first index is a
	''' record-set number, not a chart or cell index.
	''' </summary>
	Public strLogicCell_DBBrowserChild_Variable(500, 260) As String
	Public strLogicCell_DBBrowserChild_Column(500, 260) As String
	Public strLogicCell_DBBrowserChild_ColumnType(500, 260) As String
	Public strLogicCell_DBBrowserChild_ColumnLength(500, 260) As String
	Public strLogicCell_DBBrowserChild_Operator(500, 260) As String
	Public strLogicCell_DBBrowserChild_Condition(500, 260) As String

	''' <summary>
	''' These arrays have 501 slots, matching the first dimension of the child arrays, so each
	''' record-set number can record the chart and cell it belongs to.
	''' </summary>
	Public strLogicCell_DBBrowser_AssociatedLogicChart(500) As String
	Public strLogicCell_DBBrowser_AssociatedLogicCell(500) As String
	''' <summary>
	''' Holds 11 recent variable names (bound 10).
	''' </summary>
	Public strLastVariable(10) As String

	''' <summary>
	''' Despite the tmp prefix, the count array has the full (1000, 30) cell shape. The tmp child
	''' arrays below hold a single 261-slot row set.
	''' </summary>
	Public tmpLogicCell_DBBrowser_ChildCount(1000, 30) As String
	Public tmpLogicCell_DBBrowserChild_Variable(260) As String
	Public tmpLogicCell_DBBrowserChild_Column(260) As String
	Public tmpLogicCell_DBBrowserChild_Operator(260) As String
	Public tmpLogicCell_DBBrowserChild_Condition(260) As String


	Public strLogicCell_PrintBarcode_PrinterName(1000, 30) As String
	Public strLogicCell_PrintBarcode_NumberOfFields(1000, 30) As String
	''' <summary>
	''' Declared without an As clause, so under Option Strict Off each element is an Object,
	''' starting as Nothing, and can hold a value of any type. The same holds at 781–782 and
	''' 826–828.
	''' </summary>
	Public strLogicCell_PrintBarcode_ChildIndex(1000, 30)
	Public strLogicCell_PrintBarcode_AssociatedLogicChart(500)
	Public strLogicCell_PrintBarcode_AssociatedLogicCell(500)

	''' <summary>
	''' Network-print cells keep a printer name, source type and source data per cell.
	''' </summary>
	Public strLogicCell_Network_PrinterName(1000, 30) As String
	Public strLogicCell_Network_Printer_SourceType(1000, 30) As String
	Public strLogicCell_Network_Printer_SourceData(1000, 30) As String

	''' <summary>
	''' Every print-barcode child slot has room for data matrix, Code 39, box and text settings at
	''' once, all in separate (500, 260) arrays.
	''' </summary>
	Public strLogicCell_PrintBarcodeChild_FieldName(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_FieldType(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_SourceType(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_Source(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_PositionX(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_PositionY(500, 260) As String

	Public strLogicCell_PrintBarcodeChild_DMX_Orientation(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_DMX_CellHeight(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_DMX_ECC(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_DMX_Columns(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_DMX_Rows(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_DMX_CharSet(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_DMX_NonPrintableFlag(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_DMX_AspectRatio(500, 260) As String

	Public strLogicCell_PrintBarcodeChild_C39_Orientation(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_C39_CheckDigit(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_C39_Height(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_C39_PrintText(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(500, 260) As String

	Public strLogicCell_PrintBarcodeChild_Box_Width(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_Box_Height(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_Box_LineThickness(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_Box_LineColor(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_Box_CornerRoundness(500, 260) As String

	Public strLogicCell_PrintBarcodeChild_Text_FontName(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_Text_Orientation(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_Text_Height(500, 260) As String
	Public strLogicCell_PrintBarcodeChild_Text_Width(500, 260) As String

	''' <summary>
	''' Stored-procedure cells keep input and result counts as text. Their child rows use a
	''' record-set number, like the database browser.
	''' </summary>
	Public strLogicCell_StoredProcedure_DatabaseConnection(1000, 30) As String
	Public strLogicCell_StoredProcedure_Name(1000, 30) As String
	Public strLogicCell_StoredProcedure_NumberOfInputs(1000, 30) As String
	Public strLogicCell_StoredProcedure_NumberOfResults(1000, 30) As String
	Public strLogicCell_StoredProcedure_Status(1000, 30) As String
	Public strLogicCell_StoredProcedure_ChildIndex(1000, 30)
	Public strLogicCell_StoredProcedure_AssociatedLogicChart(500)
	Public strLogicCell_StoredProcedure_AssociatedLogicCell(500)

	''' <summary>
	''' Input and result fields share the same (500, 260) slots, so one record-set row can carry
	''' both an input and a result entry.
	''' </summary>
	Public strLogicCell_StoredProcedureChild_Input_DataSourceType(500, 260) As String
	Public strLogicCell_StoredProcedureChild_Input_DataSource(500, 260) As String
	Public strLogicCell_StoredProcedureChild_Input_DataType(500, 260) As String
	Public strLogicCell_StoredProcedureChild_Input_DataLength(500, 260) As String
	Public strLogicCell_StoredProcedureChild_Input_Name(500, 260) As String
	Public strLogicCell_StoredProcedureChild_Result_DataType(500, 260) As String
	Public strLogicCell_StoredProcedureChild_Result_Variable(500, 260) As String
	Public strLogicCell_StoredProcedureChild_Result_Name(500, 260) As String

	Public strLogicCell_SubString_Source_Type(1000, 30) As String
	Public strLogicCell_SubString_Source(1000, 30) As String
	Public strLogicCell_SubString_StartChar_Type(1000, 30) As String
	Public strLogicCell_SubString_StartChar(1000, 30) As String
	Public strLogicCell_SubString_Length_Type(1000, 30) As String
	Public strLogicCell_SubString_Length(1000, 30) As String
	Public strLogicCell_SubString_Dest(1000, 30) As String

	Public strLogicCell_List_Source_Type(1000, 30) As String
	Public strLogicCell_List_Source(1000, 30) As String
	Public strLogicCell_List_DefaultValue_Type(1000, 30) As String
	Public strLogicCell_List_DefaultValue(1000, 30) As String
	Public strLogicCell_List_Operation(1000, 30) As String
	Public strLogicCell_List_ArrayVariable(1000, 30) As String
	Public strLogicCell_List_Length(1000, 30) As String
	Public strLogicCell_List_OutputVariable(1000, 30) As String

	Public strLogicCell_WriteToDevice_Prefix_Type(1000, 30) As String
	Public strLogicCell_WriteToDevice_Prefix(1000, 30) As String
	Public strLogicCell_WriteToDevice_Source_Type(1000, 30) As String
	Public strLogicCell_WriteToDevice_Source(1000, 30) As String
	Public strLogicCell_WriteToDevice_Suffix_Type(1000, 30) As String
	Public strLogicCell_WriteToDevice_Suffix(1000, 30) As String
	Public strLogicCell_WriteToDevice_Addcrlf(1000, 30) As String
	Public strLogicCell_WriteToDevice_Device(1000, 30) As String

	Public strLogicCell_WriteToOPC_Prefix_Type(1000, 30) As String
	Public strLogicCell_WriteToOPC_Prefix(1000, 30) As String
	Public strLogicCell_WriteToOPC_Source_Type(1000, 30) As String
	Public strLogicCell_WriteToOPC_Source(1000, 30) As String
	Public strLogicCell_WriteToOPC_Suffix_Type(1000, 30) As String
	Public strLogicCell_WriteToOPC_Suffix(1000, 30) As String
	Public strLogicCell_WriteToOPC_ServerName(1000, 30) As String
	Public strLogicCell_WriteToOPC_ServerDesc(1000, 30) As String
	Public strLogicCell_WriteToOPC_ItemAddress(1000, 30) As String
	''' <summary>
	''' Read-OPC and read-PLC settings are indexed by action, with bound 1000, not by chart and
	''' cell, even though they sit among cell arrays.
	''' </summary>
	Public strActionReadOPCWriteToVariable(1000) As String
	Public strActionReadOPCServer(1000) As String
	Public strActionReadOPCProgram(1000) As String
	Public strActionReadOPCItem(1000) As String
	Public strActionReadOPCItemType(1000) As String

	Public strLogicCell_WriteToPLC_Data_Type(1000, 30) As String
	Public strLogicCell_WriteToPLC_Data(1000, 30) As String
	Public strLogicCell_WriteToPLC_Source_Type(1000, 30) As String
	Public strLogicCell_WriteToPLC_Source(1000, 30) As String
	Public strLogicCell_WriteToPLC_Suffix_Type(1000, 30) As String
	Public strLogicCell_WriteToPLC_Suffix(1000, 30) As String
	Public strLogicCell_WriteToPLC_DeviceName(1000, 30) As String
	Public strLogicCell_WriteToPLC_ServerDesc(1000, 30) As String
	Public strLogicCell_WriteToPLC_ItemAddress(1000, 30) As String
	Public strLogicCell_WriteToPLC_VarIndex(1000, 30) As String
	Public strActionReadPLCWriteToVariable(1000) As String
	Public strActionReadPLCServer(1000) As String
	Public strActionReadPLCProgram(1000) As String
	Public strActionReadPLCItem(1000) As String
	Public strActionReadPLCItemType(1000) As String

	''' <summary>
	''' The write-to-IO target rack, slot and output are text per cell.
	''' </summary>
	Public strLogicCell_WriteToIO_Source_Type(1000, 30) As String
	Public strLogicCell_WriteToIO_Source(1000, 30) As String
	Public strLogicCell_WriteToIO_Rack(1000, 30) As String
	Public strLogicCell_WriteToIO_Slot(1000, 30) As String
	Public strLogicCell_WriteToIO_Output(1000, 30) As String

	Public strLogicCell_WriteToFile_Value_Type(1000, 30) As String
	Public strLogicCell_WriteToFile_Value(1000, 30) As String
	Public strLogicCell_WriteToFile_FileSpecPath_Type(1000, 30) As String
	Public strLogicCell_WriteToFile_FileSpecPath(1000, 30) As String
	Public strLogicCell_WriteToFile_FileSpecFilename_Type(1000, 30) As String
	Public strLogicCell_WriteToFile_FileSpecFilename(1000, 30) As String
	Public strLogicCell_WriteToFile_FileSpecFileextension_Type(1000, 30) As String
	Public strLogicCell_WriteToFile_FileSpecFileextension(1000, 30) As String
	Public strLogicCell_WriteToFile_Append(1000, 30) As String
	Public strLogicCell_WriteToFile_Addcrlf(1000, 30) As String

	Public strLogicCell_ReadFromFile_ResultVariable(1000, 30) As String
	Public strLogicCell_ReadFromFile_ResultVariable_Type(1000, 30) As String
	Public strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(1000, 30) As String
	Public strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(1000, 30) As String
	Public strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(1000, 30) As String
	Public strLogicCell_ReadFromFile_ResultVariable_ArrayLength(1000, 30) As String
	Public strLogicCell_ReadFromFile_FileSpecPath_Type(1000, 30) As String
	Public strLogicCell_ReadFromFile_FileSpecPath(1000, 30) As String
	Public strLogicCell_ReadFromFile_FileSpecFilename_Type(1000, 30) As String
	Public strLogicCell_ReadFromFile_FileSpecFilename(1000, 30) As String
	Public strLogicCell_ReadFromFile_FileSpecFileextension_Type(1000, 30) As String
	Public strLogicCell_ReadFromFile_FileSpecFileextension(1000, 30) As String

	''' <summary>
	''' Trigger-exe cells keep path, name and argument each with a _Type, plus a window style and an
	''' optional result variable.
	''' </summary>
	Public strLogicCell_TriggerExe_Path_Type(1000, 30) As String
	Public strLogicCell_TriggerExe_Path(1000, 30) As String
	Public strLogicCell_TriggerExe_Name_Type(1000, 30) As String
	Public strLogicCell_TriggerExe_Name(1000, 30) As String
	Public strLogicCell_TriggerExe_Extension(1000, 30) As String
	Public strLogicCell_TriggerExe_WindowStyle(1000, 30) As String
	Public strLogicCell_TriggerExe_Argument_Type(1000, 30) As String
	Public strLogicCell_TriggerExe_Argument(1000, 30) As String
	Public strLogicCell_TriggerExe_UseResultVariable(1000, 30) As String
	Public strLogicCell_TriggerExe_ResultVariable(1000, 30) As String

	Public strLogicCell_LoadWebPage_Name(1000, 30) As String
	Public strLogicCell_LoadWebPage_Argument_Type(1000, 30) As String
	Public strLogicCell_LoadWebPage_Argument(1000, 30) As String
	Public strLogicCell_LoadWebPage_UseResultVariable(1000, 30) As String
	Public strLogicCell_LoadWebPage_ResultVariable(1000, 30) As String

	Public strLogicCell_ScreenControl_Action(1000, 30) As String
	Public strLogicCell_ScreenControl_Source_Type(1000, 30) As String
	Public strLogicCell_ScreenControl_Source(1000, 30) As String

	''' <summary>
	''' User cursor and level count are Integers starting at 0.
	''' </summary>
	Public intCurrentUserIndex As Integer
	Public intCurrentUserNumberOfAssignedLevels As Integer

	Public intNumberOfUsedSecuritylevels As Integer
	''' <summary>
	''' Levels have 12 slots (bound 11).
	''' </summary>
	Public Security_Level_Name(11) As String
	Public Security_Level_Description(11) As String

	Public intCurrentNumberOf_SecurityUsers As Integer
	''' <summary>
	''' Users have 52 slots. Security_User_AssignedLevels is (51, 11), so each user has one slot per
	''' possible level, and the per-user level count is stored as text.
	''' </summary>
	Public Security_User_Name(51) As String
	Public Security_User_Password(51) As String
	Public Security_User_TimeoutPeriod(51) As String
	Public Security_User_NumberOfAssignedLevels(51) As String
	Public Security_User_AssignedLevels(51, 11) As String


#Region "GlobalProcedures"
	''' <summary>
	''' Menu identifiers have no As clause, so each takes Integer from its literal. They run 0 to 36
	''' without gaps or repeats, so a new identifier needs a value not already taken, such as 37, to
	''' stay distinct in a Select Case.
	''' </summary>
	Public Const mnuNewVariable = 0
	Public Const mnuVariablesShowMembers = 1
	Public Const mnuTreeDoNotSortVariables = 2
	Public Const mnuTreeSortVariables = 3
	Public Const mnuImportVariables = 4
	Public Const mnuWhereReferenced = 5
	Public Const mnuVariablesHideMembers = 6
	Public Const mnuNewDevice = 7
	Public Const mnuNewOPCServer = 8
	Public Const mnuNewOPCGroup = 9
	Public Const mnuNewUser = 10
	Public Const mnuNewLevel = 11
	Public Const mnuNewScreen = 12
	Public Const mnuNewLogicChartForDevice = 13
	Public Const mnuCopyRenameReorderLogicCharts = 14
	Public Const mnuNewRack = 15
	Public Const mnuNewBCPrinter = 16
	Public Const mnuEnableOPC = 17
	Public Const mnuDisableOPC = 18
	Public Const mnuEnableTraceability = 19
	Public Const mnuDisableTraceability = 20
	Public Const mnuTraceDBConnectionSetup = 21
	Public Const mnuNewDBBDatabase = 22
	Public Const mnuNetworkClientEnable = 23
	Public Const mnuNetworkClientDisable = 24
	Public Const mnuNewLocalPrinter = 25
	Public Const mnuNewNetworkPrinter = 26
	Public Const mnuNewPLC = 27
	Public Const mnuNewPLCGroup = 28
	Public Const mnuAddDevice = 29
	Public Const mnuNewDeviceInterval = 30
	Public Const mnuNewDeviceCOMPort = 31
	Public Const mnuNewDeviceSocket = 32
	Public Const mnuNewDeviceVariable = 33
	Public Const mnuNewDeviceReadfromFile = 34
	Public Const mnuDelete = 35
	Public Const mnuCancel = 36

#End Region

End Module
