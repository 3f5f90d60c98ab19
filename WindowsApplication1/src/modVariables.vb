Option Strict Off
Imports OPCDA.NET
Imports System.IO.Ports
Imports System.Drawing.Text
Imports System.Drawing
Imports System.Data.SqlClient
Imports System.Threading
Imports System.Data.Odbc
Imports System.Net.Sockets
Imports System.IO


''' <summary>
''' Every member of this module is Shared and Friend, so there is one copy per process that any form
''' or thread in the assembly reads and writes directly. No locking is declared here, so any
''' coordination between threads has to happen where the members are used. Numeric fields start at
''' 0, Booleans at False, Dates at Date.MinValue, and strings and objects at Nothing unless an
''' initializer is given. Every fixed-size array is allocated in the module's type initializer,
''' before the first access to any non-constant member, so the whole block is allocated at once. If
''' any allocation fails, that first access throws TypeInitializationException, and every later
''' access to the module throws it again.
''' </summary>
Friend Module modVariables

    ''' <summary>
    ''' This is an array bound, not a count. Each per-screen array declared with it has 61 entries,
    ''' 0 through 60.
    ''' </summary>
    Public Const MaxCount_GUI As Integer = 60
    ''' <summary>
    ''' Declared Short like intLogEntries, whose range tops out at 32,767.
    ''' </summary>
    Public Const MaxLogEntries As Short = 500
    Public intLogEntries As Short
    Public bCollapseMenu As Boolean
    Public bClassicGUI As Boolean
    Public WebViewInitalized As Boolean

    ''' <summary>
    ''' Held as text, so any comparison with a version string is a string comparison unless
    ''' converted first. As strings, "1000" sorts before "363".
    ''' </summary>
    Public Const VersionOfConfigurationFilesRequired As String = "363"

    'Next we declare counting variables for things being created during runtime.  Max count variables should be counts minus 1 (for array purposes)
    Public Const MaxCount_LogicCharts As Integer = 1000
    ''' <summary>
    ''' Bound 30 gives 31 cells per chart, 0 through 30. With MaxCount_LogicCharts at 1000, every
    ''' chart-by-cell array below has 1001 × 31 = 31,031 entries. Each String array of that shape is
    ''' about 248 KB of references in a 64-bit process, above the 85,000-byte large object heap
    ''' threshold, and more than two hundred arrays here use this shape. Changing either constant
    ''' resizes all of them at once.
    ''' </summary>
    Public Const MaxCount_LogicChartCells As Integer = 30
    ''' <summary>
    ''' DB browser children are 501 record sets by 261 records.
    ''' </summary>
    Public Const MaxCount_DBBRowser_ChildRecordSets As Integer = 500
    Public Const MaxCount_DBBRowser_ChildRecords As Integer = 260
    ''' <summary>
    ''' Barcode children are 501 record sets by 51 fields.
    ''' </summary>
    Public Const MaxCount_PrintBarcode_ChildRecordSets As Integer = 500
    Public Const MaxCount_PrintBarcode_ChildRecords As Integer = 50
    ''' <summary>
    ''' Stored-procedure children use the same 501 by 261 shape as the DB browser children.
    ''' </summary>
    Public Const MaxCount_StoredProcedure_ChildRecordSets As Integer = 500
    Public Const MaxCount_StoredProcedure_ChildRecords As Integer = 260

    'Next we have the client monitoring variables
    Public strRemoteClientEnabled As String
    Public PlantwatchServerIPAddress As String
    Public PlantwatchServerListeningPort As String
    Public PlantwatchServerSendingPort As String

    'Next we will create the variables that hold the log entries for the variables sent/received to/from the PWC.
    Public Client_ConnectedClientIPs(10) As String
    Public Client_IncommingData As String
    Public Client_CurrentNumberOfClients As Integer
    Public Client_LastDataReceived As String
    Public Client_TimestampOfLastDataReceived As String
    Public Client_LastDataSent As String
    Public Client_LastDataRefresh_MessageCountInt As Integer
    Public Client_LastDataRefresh_RefreshCountInt As Integer
    ''' <summary>
    ''' Count that goes with Client_MissedMessage_MessageIDs, whose slots run 0 through 30. An index
    ''' derived from it past 30 throws IndexOutOfRangeException.
    ''' </summary>
    Public Client_MissedMessage_CurrentCount As Integer
    Public Client_MissedMessage_MessageIDs(30) As String
    Public Client_TimestampOfLastDataSent As String
    ''' <summary>
    ''' Count for the Client_ChangedVariables arrays, each with 10,001 slots, the same bound as the
    ''' strVar* variable table.
    ''' </summary>
    Public Client_ChangedVariables_Count As Integer
    Public Client_ChangedVariables_VariableHasAlreadyChanged(10000) As Boolean
    Public Client_ChangedVariables_LastRefreshTime(10000) As String
    Public Client_ChangedVariables_LastRefreshMessageID(10000) As String
    Public Client_ChangedVariables_Index(10000) As Integer
    ''' <summary>
    ''' Count for the three Client_DebugTheRefresh arrays, each with 10,001 slots.
    ''' </summary>
    Public Client_DebugTheRefresh_ChangedVariableCount As Integer
    Public Client_DebugTheRefresh_Values(10000) As String
    Public Client_DebugTheRefresh_VariableName(10000) As String
    Public Client_DebugTheRefresh_VariableIndexes(10000) As Integer
    ''' <summary>
    ''' These three queues are declared but not constructed, so each is Nothing until assigned with
    ''' New, and Enqueue before that throws NullReferenceException. Queue(Of T) is not synchronized
    ''' for use by several threads at once.
    ''' </summary>
    Public Client_Debug_SentMessages_Que As Queue(Of String)
    Public Client_Debug_ReceivedMessages_Que As Queue(Of String)
    Public Client_Debug_ReceivedMissedMessageAlerts_Que As Queue(Of String)

    'Next we have the Demo mode variables used to ShutDown Plantwatch after a defined period has passed
    Public SecurityMode As String
    Public DemoModeMinuteCount As Integer
    Public DemoModeMinuteLimit As Integer

    'Next we have the Performance Monitoring variable definitions
    Public System_Scantime_Result As String
    Public System_Scantime As TimeSpan
    ''' <summary>
    ''' Both start at Date.MinValue. A scan time computed against the prior value before a first
    ''' completion is recorded spans from year 1 rather than one scan.
    ''' </summary>
    Public System_Prior_ScanCompletionDateTime, System_Current_ScanCompletionDateTime As DateTime

    'Variables to Shutdown System
    Public ShutDownAll As Boolean

    'Variable for the System Password stuff
    Public strPassword, strConfigurationFilesVersion As String
    Public strPasswordRequest As String

    'Next we have the TraceDB variable definitions
    Public strTraceDB_Enabled As String
    Public strTraceDB_ConnectionString As String
    Public strTraceDB_UseCommandAndStatusVariables As String
    Public strTraceDB_StartCommand As String
    Public strTraceDB_StopCommand As String
    Public strTraceDB_Status As String
    Public strTraceDB_LastErrorMsg As String

    'Next we have the OPC activation toggle
    Public strOPCEnabled As String

    'Next we have the PLC activation toggle
    Public strPLCEnabled As String

    'We now define the global variables needed to store the client resolution, foreground and background colors
    'frmMain will be initially created and it will send us the complete path and filespec which will be stored in strConfigurationFileDirectory
    'from there we will create the full filespec for additional configuration file user later on.
    Public strGUIMainFormBGColor As String
    ''' <summary>
    ''' Resolutions, colors and font settings are held as strings. With Option Strict Off, using one
    ''' where a number is expected converts it implicitly at run time, and a value that does not
    ''' parse throws InvalidCastException.
    ''' </summary>
    Public strGUIResolutionWidth As String
    Public strGUIResolutionHeight As String
    Public strGUIMainFormFGColor As String
    Public strGUIMainFormButtonBGColor As String
    Public strGUIMainFormButtonFGColor As String

    'Next we populate three variables used to define the font/font size for all button, labels, inputbox, etc on all GUI's.  This way
    'we can change every screen all at once or each individually by defining the variables locally.
    Public strGUISmallFontName As String
    Public strGUISmallFontSize As String
    Public strGUISmallFontBold As String

    Public strGUIMediumFontName As String
    Public strGUIMediumFontSize As String
    Public strGUIMediumFontBold As String

    Public strGUILargeFontName As String
    Public strGUILargeFontSize As String
    Public strGUILargeFontBold As String

    'Now we define the timing intervals for the connectionstatus checks
    Public intPortConnectionStatusCheckInterval As Integer
    Public intPortReconnectAttemptDelayTime As Integer

    'Next we create the variables used to sum the logicchart checks value and store the resultant calculated value
    Public intSecurityCheckValue1 As Integer
    Public intSecurityCheckValue2 As Integer
    Public intSecurityCheckValue3 As Integer
    Public intSecurityCheckCounter As Integer

    'Default Logging Setting Root Component
    Public strLogging_Enabled As String

    'Next is the Graphic Security variables
    Public GraphicsSecurity_CurrentUserSecurityLevels(10) As String
    Public GraphicsSecurity_UserLoggedIn As Boolean
    Public GraphicsSecurity_CurrentUserIndex As Integer
    Public GraphicsSecurity_CurrentUserName As String
    Public GraphicsSecurity_TimeoutEnabled As Boolean
    Public GraphicsSecurity_TimeoutMinutesRemaining As Integer
    ''' <summary>
    ''' Starts at Date.MinValue. An idle time computed before the first action is recorded shows a
    ''' span of about two thousand years.
    ''' </summary>
    Public GraphicsSecurity_LastActionTimeStamp As Date

    'Next is the Screen Security variables
    Public ScreenSecurity_Level_Name(10) As String
    ''' <summary>
    ''' Level name and description share one index, 0 through 10.
    ''' </summary>
    Public ScreenSecurity_Level_Description(10) As String
    Public ScreenSecurity_User_Name(50) As String
    Public ScreenSecurity_User_Password(50) As String
    Public ScreenSecurity_User_TimeoutPeriod(50) As String
    Public ScreenSecurity_User_NumberOfAssignedLevels(50) As String
    ''' <summary>
    ''' 51 users by 11 level slots. The level dimension matches ScreenSecurity_Level_Name and
    ''' GraphicsSecurity_CurrentUserSecurityLevels, both 0 through 10. The number of assigned levels
    ''' per user is stored as text beside it.
    ''' </summary>
    Public ScreenSecurity_User_AssignedLevels(50, 10) As String
    ''' <summary>
    ''' The user arrays run 0 through 50, so at most 51 user slots exist.
    ''' </summary>
    Public intCurrentNumberOfUsers As Integer

    'These variables are used to determine if we are reading in the various configuration files.  Some of them are used to
    'bypass a section of code respobsible for adding a Root component in the object tree control.  As a new component gets
    'created, we don't want the parent or this root component to get added to the tree since it is being read in from the configuration
    'file.  The variable activated will bypass that portion of the logic.
    Public bolReadingInConfig_Logics As Boolean
    Public bolReadingInConfig_DBBrowserChildren As Boolean
    Public bolReadingInConfig_Devices As Boolean
    Public bolReadingInConfig_GUIs As Boolean

    'Dynamic Debug Variables
    Public bolChartLoggingEnabled(MaxCount_LogicCharts) As Boolean
    Public intDebugCount As Integer
    Public bolDebugContinue As Boolean
    Public bolDebugShowContinueButton As Boolean
    Public bolDebugContinueLableText As String
    Public debugLogic_SingleStep_Enabled As Boolean
    Public debugDevice_Name As String
    Public debugDevice_Value As String

    'Live Monitor variables
    Public debugLiveMonitor_RefreshTime As Integer
    Public debugLiveMonitor_SelectedChart As Integer
    Public debugLiveMonitor_SelectedCell As Integer
    Public debugLiveMonitor_EnableBreakPoints As Boolean
    ''' <summary>
    ''' The +1 widens these tracking arrays to 1002 charts by 32 cells, indexes 0 through 1001 and 0
    ''' through 31, 32,064 entries each. That is one more in each dimension than the chart-by-cell
    ''' property arrays further down.
    ''' </summary>
    Public debugLogicChartTracking_LastChartExecutionStartTime(MaxCount_LogicCharts + 1) As String
    Public debugLogicChartTracking_LastChartExecutionEndTime(MaxCount_LogicCharts + 1) As String
    Public debugLogicChartTracking_CellExecuted(MaxCount_LogicCharts + 1, MaxCount_LogicChartCells + 1) As Boolean
    Public debugLogicChartTracking_LastCellExecutionStartTime(MaxCount_LogicCharts + 1, MaxCount_LogicChartCells + 1) As String
    Public debugLogicChartTracking_LastCellExecutionEndTime(MaxCount_LogicCharts + 1, MaxCount_LogicChartCells + 1) As String
    Public debugLogicChartTracking_DetailedLoggingData(MaxCount_LogicCharts + 1, MaxCount_LogicChartCells + 1) As String
    Public debugLogicChartTracking_ChartExecutionCount(MaxCount_LogicCharts + 1) As Integer
    Public debugLogicChartTracking_CellExecutionCount(MaxCount_LogicCharts + 1, MaxCount_LogicChartCells + 1) As Integer

    'Some logic cell variable trackers
    Public debugCurrentGUI_Name As String
    Public debugCurrentGUI_Number As String
    Public debugCurrentGUI_AnimationType As String
    Public debugCurrentGUI_AnimationName As String
    Public debugCurrentDevice_Name As String
    Public debugCurrentDevice_Number As String
    Public debugCurrentDevice_Type As String
    Public debugCurrentLogicChart_Name As String
    Public debugCurrentLogicChart_Number As String
    Public debugCurrentLogicChart_Description As String
    Public debugCurrentLogicCell_Number As Integer
    Public debugCurrentLogicCell_Name As String
    Public debugCurrentLogicCell_Index As String
    Public debugLastCompletedCell_Number As Integer
    Public debugLastCompletedCell_Name As String
    Public debugLastCompletedCell_Type As String
    Public debugNextCell_WillExecute As String
    Public debugNextCell_Name As String
    Public debugNextCell_Type As String
    Public debugRunningToEndOfChart As Boolean
    Public debugRunningToEndOfCell As Boolean
    Public debugRunningTo_SpecificChartCell As Boolean
    Public debugRunningTo_SpecificChartCell_ChartName As String
    Public debugRunningTo_SpecificChartCell_CellName As String

    'Next we have the watchvariables frmDebug variables
    Public intWatchIndex(MaxCount_LogicCharts) As Integer
    ''' <summary>
    ''' Watch indexes are stored in intWatchIndex, which is bounded by MaxCount_LogicCharts. That
    ''' gives at most 1001 watch slots, however many variables exist.
    ''' </summary>
    Public intCurrentNumberOfWatches As Integer

    'Next we declare some arrays used for storing the instances of the database objects.  These are used during runnmode so that
    'we don't have to keep passing data back and forth between variables and objects.  The arrays are substituted for the objects
    'after the objects are populated during editmode (and during read of configuration files
    Public DBGenealogy_IsConnected As Boolean
    ''' <summary>
    ''' The connection and the command are both created during module initialization, with no
    ''' connection string and no link between them. The command only uses this connection once its
    ''' Connection property is set.
    ''' </summary>
    Public myConnection As SqlConnection = New SqlConnection
    Public myCommand As SqlCommand = New SqlCommand
    ''' <summary>
    ''' One SqlDataReader for myConnection. Without Multiple Active Result Sets in the connection
    ''' string, ADO.NET allows only one open reader per connection. This reader has to be closed
    ''' before myCommand runs another reader-returning query on the same connection.
    ''' </summary>
    Public myReader As SqlDataReader
    ''' <summary>
    ''' Bound 5 gives connection slots 0 through 5, while the database definitions below run 0
    ''' through 100. Any database index used to pick a connection or command here must stay within 0
    ''' to 5.
    ''' </summary>
    Public myDBBrowserConnection(5) As SqlConnection
    Public myDBBrowserCommand(5) As SqlCommand
    ''' <summary>
    ''' One reader field serves all six native DB browser connections, so only one browse result can
    ''' be held here at a time. Assigning a new reader to the field does not close the one it
    ''' replaces.
    ''' </summary>
    Public myDBBrowserReader As SqlDataReader
    Public myDBBrowserODBCConnection(5) As OdbcConnection
    Public myDBBrowserODBCCommand(5) As OdbcCommand
    ''' <summary>
    ''' The ODBC side follows the same rule: one reader field for all six ODBC connections.
    ''' </summary>
    Public myDBBrowserODBCReader As OdbcDataReader
    Public myDBBrowseDatabase_frmDebugSelectedDBIndex As Integer
    ''' <summary>
    ''' Count for the strDBBrowseDatabase_* definitions, which run 0 through 100.
    ''' </summary>
    Public intCurrentNumberOfDBBrowserDatabases As Integer

    'We declare counting variables for how many actual devices of each us were populated in the configuration files during runtime
    Public strDBBrowseDatabase_Name(100) As String
    ''' <summary>
    ''' The strDBBrowseDatabase_* and DBBrowseDatabase_* arrays are parallel by database index, 0
    ''' through 100. Timeouts, periods, connection state and times are all held as text.
    ''' </summary>
    Public strDBBrowseDatabase_Description(100) As String
    Public strDBBrowseDatabase_ConnectionString(100) As String
    Public strDBBrowseDatabase_Timeout(100) As String
    Public strDBBrowseDatabase_NativeOrODBCType(100) As String
    Public strDBBrowseDatabase_AutoReconnectPeriod(100) As String
    Public strDBBrowseDatabase_ConnectionTestQuery(100) As String
    Public strDBBrowseDatabase_ConnectionTestQuery_Period(100) As String
    Public strDBBrowseDatabase_UseCommandAndStatusVariables(100) As String
    Public strDBBrowseDatabase_Variable_StartCommand(100) As String
    Public strDBBrowseDatabase_Variable_StopCommand(100) As String
    Public strDBBrowseDatabase_Variable_Status(100) As String
    Public strDBBrowseDatabase_Variable_LastErrorMsg(100) As String
    Public strDBBrowseDatabase_Disable(100) As String
    Public strDBBrowseDatabase_Disabled(100) As String
    Public DBBrowseDatabase_ConnectionState(100) As String
    Public DBBrowseDatabase_ConnectedSince(100) As String
    Public DBBrowseDatabase_DisconnectedSince(100) As String
    Public DBBrowseDatabase_LastConnectionAttempt(100) As String
    Public DBBrowseDatabase_frmDebugSelectedDB(100) As String

    'Some system variables for records counts
    Public intCurrentNumberOfBCPrinters As Integer
    Public intCurrentBCPrinterIndex As Integer
    Public intCurrentNumberOfNetworkPrinters As Integer

    'Next we have the barcode printer definitions
    Public strBCPrinter_Name(1000) As String
    ''' <summary>
    ''' Barcode printer fields are parallel by printer index, 0 through 1000. Socket and COM port
    ''' settings sit side by side for every printer, all as text.
    ''' </summary>
    Public strBCPrinter_Description(1000) As String
    Public strBCPrinter_Type(1000) As String
    Public strBCPrinter_Disabled(1000) As String
    Public strBCPrinter_Socket_IPAddress(1000) As String
    Public strBCPrinter_Socket_PortID(1000) As String
    Public strBCPrinter_COMPort_PortID(1000) As String
    Public strBCPrinter_COMPort_Baudrate(1000) As String
    Public strBCPrinter_COMPort_DataBits(1000) As String
    Public strBCPrinter_COMPort_Parity(1000) As String
    Public strBCPrinter_COMPort_StopBits(1000) As String

    'Next we have the network printer definitions
    Public strNetworkPrinter_Name(1000) As String
    ''' <summary>
    ''' Network printer fields are parallel by index, 0 through 1000.
    ''' </summary>
    Public strNetworkPrinter_Description(1000) As String
    Public strNetworkPrinter_Address(1000) As String
    Public strNetworkPrinter_Disabled(1000) As String

    'Variables for partnumber management
    Public intCurrentPartnumberIndex As Integer
    Public intCurrentNumberOfPartnumbers As Integer
    ''' <summary>
    ''' Part number fields are parallel, 0 through 1000. Subparts and attributes have their own
    ''' counters and tables and refer back to a part through the text in their PartAssociation
    ''' arrays rather than through a second array dimension.
    ''' </summary>
    Public strPartnumber(1000) As String
    Public strPartnumberDescription(1000) As String
    Public strPartnumberCompany(1000) As String
    Public strPartnumberIsActive(1000) As String
    Public strPartnumberIsPrototype(1000) As String
    Public strPartnumberIsSerialized(1000) As String
    Public strPartnumberIsProduction(1000) As String
    Public intCurrentPartnumberSubpartIndex As Integer
    Public intCurrentNumberOfPartnumberSubparts As Integer
    Public strPartnumberSubpart(1000) As String
    Public strPartnumberSubpartQuantity(1000) As String
    Public strPartnumberSubpartPartAssociation(1000) As String
    Public intCurrentPartnumberAttributeIndex As Integer
    Public intCurrentNumberOfPartnumberAttributes As Integer
    Public strPartnumberAttributeName(1000) As String
    Public strPartnumberAttributeDescription(1000) As String
    Public strPartnumberAttributeQuantity(1000) As String
    Public strPartnumberAttributePartAssociation(1000) As String

    'Variables for RtEf management
    Public intCurrentNumberOfRtEf_Routes As Integer
    Public intCurrentRtEf_RouteIndex As Integer
    Public intCurrentNumberOfRtEf_Operations As Integer
    Public intCurrentRtEf_OperationIndex As Integer
    Public intCurrentNumberOfRtEf_RouteOps As Integer
    Public intCurrentRtEf_RouteOpIndex As Integer
    Public intCurrentNumberOfRtEf_SourceOps As Integer
    Public intCurrentRtEf_SourceOpIndex As Integer
    ''' <summary>
    ''' Route, operation, route-op and source-op tables each run 0 through 1000 with their own
    ''' counter and index. Route-ops name their route and operation as text, and source-ops name
    ''' their route-op the same way.
    ''' </summary>
    Public strRtEf_Route_Name(1000) As String
    Public strRtEf_Route_Desc(1000) As String
    Public strRtEf_Route_Version(1000) As String
    Public strRtEf_Operation_Name(1000) As String
    Public strRtEf_Operation_Desc(1000) As String
    Public strRtEf_RouteOp_Name(1000) As String
    Public strRtEf_RouteOp_Desc(1000) As String
    Public strRtEf_RouteOp_RouteName(1000) As String
    Public strRtEf_RouteOp_OperationName(1000) As String
    Public strRtEf_RouteOp_StationName(1000) As String
    Public strRtEf_RouteOp_CycleTime(1000) As String
    Public strRtEf_RouteOp_XToScrap(1000) As String
    Public strRtEf_RouteOp_XToNewRoute(1000) As String
    Public strRtEf_RouteOp_XFromOtherRoute(1000) As String
    Public strRtEf_RouteOp_XFromOutOfRoute(1000) As String
    Public strRtEf_RouteOp_XOutOfRoute(1000) As String
    Public strRtEf_SourceOp_AssociatedRouteOp(1000) As String
    Public strRtEf_SourceOp(1000) As String

    'Next we define some devices used for high volume transfers each sampling.  This way they don't add/remove each
    'individual device each sampling, they just initialize and leave active.  Then the devices that regularly send the data from that
    'individual source will obtain the data by reference instead of by reconstructing each time.

    'We declare the variables used for Serial COM port communications and indexing
    Public COMPortDotNet(20) As SerialPort
    ''' <summary>
    ''' Indexed like COMPortDotNet, 0 through 20.
    ''' </summary>
    Public ComPort_RemainingDataToProcess(20) As String
    ''' <summary>
    ''' These start as String.Empty rather than Nothing, so string members such as Length can be
    ''' used on them before any port settings are loaded.
    ''' </summary>
    Public COMPort_baudRate As String = String.Empty
    Public COMPort_parity As String = String.Empty
    Public COMPort_stopBits As String = String.Empty
    Public COMPort_dataBits As String = String.Empty
    Public COMPort_portName As String = String.Empty
    Public COMPort_transType As String = String.Empty

    'Next we create the variables that hold the classes used to access sockets
    Public tcpClient(100) As TcpClient
    ''' <summary>
    ''' Parallel to tcpClient. Both run 0 through 100, matching AssociatedDeviceIndexSocket and the
    ''' socket status arrays.
    ''' </summary>
    Public networkStream(100) As NetworkStream
    Public Socket_RemainingDataToProcess(100) As String
    ''' <summary>
    ''' This field holds only one Thread reference. Storing a new thread here does not stop or join
    ''' the one stored before, and a running thread keeps running after its reference is replaced.
    ''' </summary>
    Public Device_Socket_Threads As Thread

    'Next we create the variables used to monitor the item socket connections in the status screen
    Public bolDevice_Socket_Connected(100) As Boolean
    ''' <summary>
    ''' The socket status arrays share the socket index, 0 through 100, with tcpClient and
    ''' networkStream.
    ''' </summary>
    Public strDevice_Thread_Heartbeat(100) As String
    Public intDevice_Thread_Heartbeat_NumericValue(100) As Integer
    Public strDevice_Socket_Thread_State(100) As String
    Public strDevice_Socket_NewDataFromPort(100) As String
    Public bolDevice_Socket_NewDataPresent(100) As Boolean

    'Next we declare some tcp and networkstream objects per the bcprinters for use during runtime.  They will
    'open and close the tcpclient connection as they print so as to avoid having to manage status all the time.
    Public tcpBCprinterClient(3) As TcpClient
    ''' <summary>
    ''' Paired with tcpBCprinterClient at the same index.
    ''' </summary>
    Public networkStreamBCprinter(3) As NetworkStream

    'Next we create the variables used for receiving/interpreting ModbusTCP data
    Public tcpModbusClient As TcpClient
    Public networkStreamModbus As NetworkStream
    Public tcpModbusClient_IsConnected As Boolean
    Public tcpModbusClient_LastValueReceived As String
    Public tcpModbusClient_LastValueReceivedTimestamp As String
    Public tcpModbusClient_LastValueSent As String
    Public tcpModbusClient_LastValueSentTimestamp As String
    Public tcpModbusClient_LastResponseTime As String
    Public tcpModbusClient_WriteBufferCurrentCount As Integer
    ''' <summary>
    ''' StartNew starts this stopwatch when the module is initialized, not when a Modbus connection
    ''' is made. Its elapsed time counts from the first access to this module until something calls
    ''' Restart or Reset.
    ''' </summary>
    Public tcpModbusClient_Stopwatch As Stopwatch = Stopwatch.StartNew()

    'Next we create the variablees to track changes in the Modbus Register
    Public tcpModbusClient_NewInputValues(256) As Boolean

    'Next we create the variables used to buffer Modbus Writes, variables used to identify which rack, slot and output a value should be written to
    Public tcpModbusClient_WriteBuffer(200) As Integer
    ''' <summary>
    ''' The write buffer, rack, slot and output arrays are parallel, 201 entries each, 0 through
    ''' 200. One buffered write uses the same index in all four. An index past 200, for example one
    ''' derived from tcpModbusClient_WriteBufferCurrentCount, throws IndexOutOfRangeException.
    ''' </summary>
    Public tcpModbusClient_WriteRack(200) As Integer
    Public tcpModbusClient_WriteSlot(200) As Integer
    Public tcpModbusClient_WriteOutput(200) As Integer

    'Next we create the variables used to convert from data from real to int and int to real
    Public MbusWriteArrayLen As Integer
    ''' <summary>
    ''' Bound 1 gives exactly two Integer elements, 0 and 1.
    ''' </summary>
    Public MbusWriteArray(1) As Integer
    Public MbusRead As Boolean
    Public MbusWrite As Boolean
    Public ModbusConnected As Boolean
    Public MbusNeedToWrite As Boolean

    'This variable is used to hold the state of a device that is being reinitialized.  It holds all the logic in it's device initialization
    'section and can cause the device to be delayed while reinitializing if it comes due (like if a socket gets disconnected and then
    'should be reinitialized and a read occurs before it becomes reinitialized.
    Public strSocketDeviceIsReinitializing As String

    'Next we create the variable used to determine if System Initialization has been completed or not
    Public bolSystemIsInitialized As Boolean

    Public A_MIN As Integer
    Public A_SEC As Integer
    Public A_TENTHOFSEC As Integer

    'Next we have the OPC server, item and group objects
    Public Srv As OpcServer
    ''' <summary>
    ''' Srv, ItemData and the two OPC groups start as Nothing until created.
    ''' </summary>
    Public ItemData As ItemDef
    Public ReadWriteGroup As SyncIOGroup
    Public AsyncRefrGroup As RefreshGroup

    'Now we declare some variables used at times to hold incoming values from devices before writing to variables (for better scope management)
    Public strVariableDevicePriorValue(1000) As String

    'Next we declare the date/time of the last read time for each Interval type device
    Public DeviceInterval_PreviouseDateTime(1000) As Date

    'Next we declare the date/time of the last read time for each ReadFromFile type device
    Public DeviceReadFromFile_PreviouseDateTime(1000) As Date
    ''' <summary>
    ''' Eleven reader slots, 0 through 10, against read-from-file tables sized to 1001. An index
    ''' into this array must stay within 0 to 10. Each StreamReader keeps its file open until it is
    ''' closed or disposed.
    ''' </summary>
    Public objStreamReaderForReadFromFileDevices(10) As StreamReader

    'Next we create the structural arrays used for storing the OPC configuration definitions
    Public strOPC_Server_Name(45) As String
    ''' <summary>
    ''' OPC server fields run 0 through 45.
    ''' </summary>
    Public strOPC_Server_Description(45) As String
    Public strOPC_Server_Status(45) As String

    'Next we create the structural arrays used for storing the group configuration definitions
    Public strOPC_Runtime_Read_Item_Name(5000) As String
    ''' <summary>
    ''' Runtime read item fields are parallel, 0 through 5000. Server handle, value, quality and
    ''' timestamp are all held as text.
    ''' </summary>
    Public strOPC_Runtime_Read_Item_Address(5000) As String
    Public strOPC_Runtime_Read_Item_VariableIndex(5000) As String
    Public strOPC_Runtime_Read_Item_AccessRights(5000) As String
    Public strOPC_Runtime_Read_Item_DataType(5000) As String
    Public strOPC_Runtime_Read_Item_ServerHandle(5000) As String
    Public strOPC_Runtime_Read_Item_Value(5000) As String
    Public strOPC_Runtime_Read_Item_Quality(5000) As String
    Public strOPC_Runtime_Read_Item_TimeStamp(5000) As String
    Public strOPC_Runtime_Write_Item_Name(5000) As String
    ''' <summary>
    ''' Write items follow the read layout, with an added status array, 0 through 5000 each.
    ''' </summary>
    Public strOPC_Runtime_Write_Item_Address(5000) As String
    Public strOPC_Runtime_Write_Item_VariableIndex(5000) As String
    Public strOPC_Runtime_Write_Item_AccessRights(5000) As String
    Public strOPC_Runtime_Write_Item_DataType(5000) As String
    Public strOPC_Runtime_Write_Item_ServerHandle(5000) As String
    Public strOPC_Runtime_Write_Item_Value(5000) As String
    Public strOPC_Runtime_Write_Item_Quality(5000) As String
    Public strOPC_Runtime_Write_Item_TimeStamp(5000) As String
    Public strOPC_Runtime_Write_Status(5000) As String

    'Next we create the structural arrays used for storing the PLC definitions
    Public strPLC_Device(45) As String
    ''' <summary>
    ''' PLC device fields run 0 through 45.
    ''' </summary>
    Public strPLC_Device_Description(45) As String
    Public strPLC_Device_Group_Name(45) As String
    Public strPLC_IP_Address(45) As String

    'Next we create the structural arrays used for storing the IOPacks definitions, the slots, state of the slot, state of commands
    'sent to the slots and finally the result of the command sent to the slot (if the command changes the state such as reading
    'inputs or writing outputs, the result will be stored in it's location in memory to be collected later.

    'frmRackConfiguration controls what fits on the screen in our counting of racks and slots.  We of course will add the ability
    'to make the screen larger later.
    Public strIORackDisabled(100) As String
    Public strIORackNumber(100) As String
    Public strIORackIP(100) As String
    Public strIORackReadInputsPollRate(100) As String
    Public strIORackCommunicationTimeout(100) As String

    'frmIOPack controls what fits on the screen in our counting of racks and slots.  We of course will add the ability
    'to make the screen larger later.
    Public strIO_SlotType(100, 15) As String
    ''' <summary>
    ''' Slot arrays are 101 racks by 16 slots, indexes 0 through 15.
    ''' </summary>
    Public strIO_SlotCommandState(100, 15) As String
    Public strIO_SlotState(100, 15) As String
    ''' <summary>
    ''' 101 racks by 66 bytes of returned data, byte index 0 through 65.
    ''' </summary>
    Public bytIO_SlotReturnedData(100, 65) As Byte
    Public strIO_SlotLastReturnedData(100) As String

    'We also create an array to hold all the values from the last read inputs of each Input in each Inpot Slot
    'so we can compare them with the new values from the latest read and only change the variablle to the new
    'value if it is different from before.
    Public strIO_IOLastValue(100, 12, 17) As String
    ''' <summary>
    ''' This array and strIO_IOLastValue are 101 racks by 13 slots by 18 points, 23,634 entries
    ''' each. The slot index here must stay within 0 to 12 and the point index within 0 to 17,
    ''' narrower than the 0 to 15 slot range of the slot arrays above. Long holds 64-bit values.
    ''' </summary>
    Public lngIO_IOCurrentInputValues(100, 12, 17) As Long

    'We now create an array to hold the array mapping for each mapped IO variable
    Public intIO_MappingVarIndex(100, 12, 17) As Integer

    'Now read/write variables for I/O
    Public lngIO_ReadWriteData As Long
    Public lngIO_ReadWriteStatus As Long

    'Now read/write variables for PLC/OPC
    Public strIOInitialized As String
    Public intCurrentNumberOfRacks As Integer
    Public intCurrentNumberOfSlots As Integer

    'Next we have the main stacking definitions
    Public strStackPriorValue(10000) As String
    ''' <summary>
    ''' The stack arrays are parallel over 0 through 10000. Prior value, current value, device index
    ''' and the times onto and off the stack for one entry share a position.
    ''' </summary>
    Public strStackCurrentValue(10000) As String
    Public intStackDeviceIndex(10000) As Integer
    Public strStackTimeOntoStack(10000) As String
    Public strStackTimeOffOfStack(10000) As String

    'Some daatabase varaibles needed for entitytype and routingtype oerationb (retreving the entity and route records)
    Public intEntityKeyValue As Integer
    Public intRoutingKeyValue As Integer
    Public strSystemLastStartTime As String

    'Dimension the stack popped off while checking if timevalue popped off has been dealt with
    Public intStackPoppedOffHasBeenHandled As Boolean
    ''' <summary>
    ''' These single fields hold one popped entry at a time.
    ''' </summary>
    Public intStackPoppedDeviceIndex As Integer
    Public strStackPoppedCurrentValue As String
    Public strStackPoppedTimeOntoStack As String
    Public strStackPoppedTimeOffOfStack As String
    Public strStackPoppedTimeWasHandled As String

    Public strStackTimeOnStack As String
    Public intStackLenghtCurrent As Integer

    Public intCurrentNumberOfEntitys As Integer
    ''' <summary>
    ''' Entity, location, plant, line and station tables each run 0 through 1000 with their own
    ''' counter. Each level below entity names its parent as text rather than by index.
    ''' </summary>
    Public strEntityName(1000) As String
    Public strEntityDescription(1000) As String
    Public strEntityKey(1000) As String
    Public strEntityAddress1(1000) As String
    Public strEntityAddress2(1000) As String
    Public strEntityCity(1000) As String
    Public strEntityState(1000) As String
    Public strEntityZip(1000) As String
    Public strEntityCountry(1000) As String
    Public strEntityIsUsed(1000) As Boolean

    'Next we create the arrays used to store the location variables used for polulating the AS tree control
    Public intCurrentNumberOfLocations As Integer
    Public intCurrentLocationIndex As Integer
    Public strLocationName(1000) As String
    Public strLocationDescription(1000) As String
    Public strLocationsAssociatedEntity(1000) As String
    Public strLocationIsUsed(1000) As Boolean

    'Next we create the arrays used to store the plant variables used for populating the AS tree control 
    Public intCurrentNumberOfPlants As Integer
    Public intCurrentPlantIndex As Integer
    Public strPlantName(1000) As String
    Public strPlantDescription(1000) As String
    Public strPlantsAssociatedLocation(1000) As String
    Public strPlantIsUsed(1000) As Boolean

    'Next we create the arrays used to store the line variables used for populating the AS tree control 
    Public intCurrentNumberOfLines As Integer
    Public intCurrentLineIndex As Integer
    Public strLineName(1000) As String
    Public strLineDescription(1000) As String
    Public strLinesAssociatedPlant(1000) As String
    Public strLineIsUsed(1000) As Boolean

    'Next we create the arrays used to store the station variables used for populating the AS tree control 
    Public intCurrentNumberOfStations As Integer
    Public intCurrentStationIndex As Integer
    Public strStationName(1000) As String
    Public strStationDescription(1000) As String
    Public strStationsAssociatedLine(1000) As String
    Public strStationIsUsed(1000) As Boolean

    'Next we create the arrays used to tore the device variables used for populating the AS tree control  
    Public intCurrentNumberOfDevices As Integer
    ''' <summary>
    ''' Each device kind has its own counter and association table pointing into the main device
    ''' arrays: sockets, COM ports, intervals, variable devices and read-from-file devices.
    ''' </summary>
    Public intCurrentNumberOfSockets As Integer
    Public intCurrentNumberOfComPorts As Integer
    Public intCurrentNumberOfIntervals As Integer
    Public intCurrentNumberOfVariableDevices As Integer
    Public intCurrentNumberOfReadFromFiles As Integer
    Public intCurrentDeviceIndex As Integer
    ''' <summary>
    ''' The main device table is parallel, 0 through 1000. Per-kind settings below use the same
    ''' bound, even though socket and COM port resources exist only in much smaller arrays.
    ''' </summary>
    Public strDeviceName(1000) As String
    Public strDeviceDescription(1000) As String
    Public strDeviceType(1000) As String
    Public strDeviceStation(1000) As String
    Public strDeviceDisabled(1000) As String
    Public strDeviceIsUsed(1000) As Boolean
    ''' <summary>
    ''' The socket association bound matches tcpClient and the socket status arrays, 0 through 100.
    ''' </summary>
    Public AssociatedDeviceIndexSocket(100) As Integer
    Public AssociatedDeviceNameSocket(100) As String
    ''' <summary>
    ''' Bound 100 here, but only COM port slots 0 through 20 exist in COMPortDotNet. A port index
    ''' used to reach a SerialPort must stay within that smaller range.
    ''' </summary>
    Public AssociatedDeviceIndexComPort(100) As Integer
    Public AssociatedDeviceNameComPort(100) As String
    ''' <summary>
    ''' Interval, variable and read-from-file associations run 0 through 1000, matching the main
    ''' device table.
    ''' </summary>
    Public AssociatedDeviceIndexInterval(1000) As Integer
    Public AssociatedDeviceIndexVariable(1000) As Integer
    Public AssociatedDeviceNameVariable(1000) As String
    Public AssociatedDeviceIndexReadFromFile(1000) As Integer
    Public AssociatedDeviceNameReadFromFile(1000) As String
    Public strDevice_Interval_Sec(1000) As String
    Public strDevice_Socket_PortID(1000) As String
    Public strDevice_Socket_IPAddress(1000) As String
    Public bolDevice_Socket_SearchMethodNumberOfChars_Used(1000) As Boolean
    ''' <summary>
    ''' Each search method, by number of chars, prefix or suffix, has a Used flag plus a value at
    ''' the same device index.
    ''' </summary>
    Public intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(1000) As Integer
    Public bolDevice_Socket_SearchMethodPrefix_Used(1000) As Boolean
    Public strDevice_Socket_SearchMethodPrefix_Prefix(1000) As String
    Public bolDevice_Socket_SearchMethodSuffix_Used(1000) As Boolean
    Public strDevice_Socket_SearchMethodSuffix_Suffix(1000) As String
    Public strDevice_Socket_UseCommandAndStatusVariables(1000) As String
    Public strDevice_Socket_StartCommandVariable(1000) As String
    Public strDevice_Socket_StopCommandVariable(1000) As String
    Public strDevice_Socket_StatusVariable(1000) As String
    Public strDevice_Socket_LastErrorMgsVariable(1000) As String
    Public strDeviceVariableAssociatedVariable(1000) As String
    Public strDeviceVariableTriggerOnChangeToZero(1000) As String
    ''' <summary>
    ''' Integer kept beside the text in strDeviceVariableAssociatedVariable at the same device
    ''' index.
    ''' </summary>
    Public strDeviceVariableAssociatedVariableIndex(1000) As Integer
    Public bolDevice_COMPort_DataPresent(1000) As Boolean
    Public strDevice_COMPort_PortID(1000) As String
    Public strDevice_COMPort_PortSettings(1000) As String
    Public bolDevice_COMPort_SearchMethodNumberOfChars_Used(1000) As Boolean
    Public intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(1000) As Integer
    Public bolDevice_COMPort_SearchMethodPrefix_Used(1000) As Boolean
    Public strDevice_COMPort_SearchMethodPrefix_Prefix(1000) As String
    Public bolDevice_COMPort_SearchMethodSuffix_Used(1000) As Boolean
    Public strDevice_COMPort_SearchMethodSuffix_Suffix(1000) As String
    Public strDevice_COMPort_CompareToValue(1000) As String
    Public strDevice_ReadFromFile_FileSpec(1000) As String
    Public strDevice_ReadFromFile_SearchMethod(1000) As String
    Public strDevice_ReadFromFile_CompareToValue(1000) As String
    Public strDevice_ReadFromFile_ScanRate(1000) As String
    Public strDevice_ReadFromFile_DeleteFileAfterRead(1000) As String

    'Next we create the arrays used to tore the logic variables used for populating the AS tree control  
    Public intCurrentNumberOfLogics As Integer
    Public intCurrentLogicIndex As Integer
    ''' <summary>
    ''' The logic chart table is parallel, 0 through 1000, matching the chart dimension of the cell
    ''' arrays.
    ''' </summary>
    Public strLogicName(1000) As String
    Public strLogicDescription(1000) As String
    Public strLogicStation(1000) As String
    Public strLogicAssociatedDeviceName(1000) As String
    Public strLogicControlCharsEnabled(1000) As String
    Public strLogicControlCharsPrefix(1000) As String
    Public strLogicControlCharsSuffix(1000) As String
    Public strLogicAssociatedStationName(1000) As String

    'Next we create the arrays used to store the logiccell varaibles used populating the AS tree control and holding the values used inputting data from
    'object walkthroughs.  These variables areused with their properties being stored in the corresponding array further below.
    Public intCurrentLogicCellIndex As Integer
    Public intCurrentNumberOfLogicCells As Integer
    ''' <summary>
    ''' One flag per cell index, 0 through 30, with no chart dimension, so every chart shares the
    ''' same 31 flags.
    ''' </summary>
    Public intLogicCellEnabled(MaxCount_LogicChartCells) As Boolean
    ''' <summary>
    ''' In the chart-by-cell property arrays the first index is the chart, 0 through 1000, and the
    ''' second is the cell, 0 through 30.
    ''' </summary>
    Public strLogicCellName(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCellDescription(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCellIsUsed(MaxCount_LogicCharts, MaxCount_LogicChartCells) As Boolean
    Public strLogicCellType(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCellStation(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCellsInChart(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public bolLogicCell_Loop_Active(MaxCount_LogicCharts, MaxCount_LogicChartCells) As Boolean
    ''' <summary>
    ''' Requested count, completed count and cells-to-go-back for a loop are kept per chart and
    ''' cell, so each loop cell has its own set.
    ''' </summary>
    Public intLogicCell_Loop_CountRequested(MaxCount_LogicCharts, MaxCount_LogicChartCells) As Integer
    Public intLogicCell_Loop_CountCompleted(MaxCount_LogicCharts, MaxCount_LogicChartCells) As Integer
    Public intLogicCell_Loop_CellsToGoBack(MaxCount_LogicCharts, MaxCount_LogicChartCells) As Integer

    'Birth cell properties
    Public strLogicCell_Birth_PartNumber_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    ''' <summary>
    ''' Most properties from here on come as a _Type array and a value array with the same chart and
    ''' cell shape.
    ''' </summary>
    Public strLogicCell_Birth_PartNumber(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Birth_PartProducer_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Birth_PartProducer(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Birth_PartSerialNumber_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Birth_PartSerialNumber(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Birth_PartSerialNumber_ArrayLength(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Birth_LotQuantity_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Birth_LotQuantity(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Birth_StatusVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'LotManagement cell properties
    Public strLogicCell_LotManagement_PartNumber_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_LotManagement_PartNumber(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_LotManagement_PartProducer_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_LotManagement_PartProducer(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_LotManagement_PartSerialNumber_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_LotManagement_PartSerialNumber(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_LotManagement_LotQuantity_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_LotManagement_LotQuantity(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_LotManagement_Action(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_LotManagement_AutoBirth(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_LotManagement_ResultVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_LotManagement_StatusVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'Consume cell properties
    Public strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Consume_ConsumedMaterial_PartNumber(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Consume_ConsumedMaterial_SerialNumber(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Consume_BOMChecking(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Consume_Parent_PartNumber_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Consume_Parent_PartNumber(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Consume_Parent_SerialNumber_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Consume_Parent_SerialNumber(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Consume_StatusVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'Unconsume cell properties
    Public strLogicCell_Unconsume_Mode(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Unconsume_Parent_PartNumber_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Unconsume_Parent_PartNumber(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Unconsume_Parent_SerialNumber_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Unconsume_Parent_SerialNumber(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Unconsume_StatusVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'CollectDataPoint cell properties
    Public strLogicCell_CollectDataPoint_Value_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_Value(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_Value_ArrayStartIndex(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_Value_ArrayLength_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_Value_ArrayLength(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_Name_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_Name(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_Name_ArrayStartIndex(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_Name_ArrayLength_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_Name_ArrayLength(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_PartNumber_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_PartNumber(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_PartSerialNumber_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_PartSerialNumber(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_StatusVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_PartSerialNumber_ArrayStartIndex_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_PartSerialNumber_ArrayStartIndex(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_PartSerialNumber_ArrayLength_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_CollectDataPoint_PartSerialNumber_ArrayLength(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'PartXfer cell properties
    Public strLogicCell_PartXfer_XferType(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_PartXfer_CheckCurrentLocation(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_PartXfer_CheckPartRouteAccess(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_PartXfer_Route(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_PartXfer_RouteOp(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_PartXfer_PartNumber_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_PartXfer_PartNumber(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_PartXfer_PartSerialNumber_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_PartXfer_PartSerialNumber(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_PartXfer_StatusVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'If cell properties
    Public strLogicCell_If_Source_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_If_Source(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_If_Compare_Operator(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_If_CompareTo_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_If_ContainsStartPositionVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_If_ContainsInstanceCountVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_If_CompareTo(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'IfThen cell properties
    Public strLogicCell_IfThen_Source_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_IfThen_Source(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_IfThen_Compare_Operator(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_IfThen_CompareTo_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_IfThen_CompareTo(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_IfThen_ResultSource_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_IfThen_ResultSource(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_IfThen_ResultOperator(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_IfThen_ResultOutputVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'Math cell properties
    Public strLogicCell_Math_Source_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Math_Source(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Math_Source_ArrayIndex_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Math_Source_ArrayIndex(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Math_Source2_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Math_Source2(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Math_Operator(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Math_Variable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Math_Variable_ArrayIndex_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Math_Variable_ArrayIndex(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Math_ClearStartIndex(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Math_ClearLength(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'FileManager cell properties
    Public strLogicCell_FileManager_SourcePrefix_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_SourcePrefix(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_Source_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_Source(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_SourceSuffix_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_SourceSuffix(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_DestPrefix_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_DestPrefix(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_Dest_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_Dest(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_DestSuffix_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_DestSuffix(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_Operator(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_DirSearchPattern(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_StatusVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_ResultVariable_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_ResultVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_ResultVariable_ArrayStartIndex(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_ResultVariable_ArrayLength_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_FileManager_ResultVariable_ArrayLength(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'We also have a variable used to determine if the IfCondition passed.  This varaible is updated by the LogicCell_If which looks to see
    'if the next cell is a LogicCell_IfThen.  If it is, AND the If does not pass, then it directs the cell processor to the next cell after
    'the LogicCell_IfThen.  If there is no LogicCell_IfThen after the LogicCell_If, this variable is used the same way in the LogicCell_EndIf
    'to determine if the short circuit GoToCell should be executed or not (this location is used to potentially cause a GoToCell on a chart
    'after the NextChart execution or else the cell after the EndIf.
    Public strLogicCell_If_Passed As Boolean

    'Next we have the special variable used to save the IfThenCondition so it can be inverted for the EndIfThen cell
    Public strLogicCell_IfThen_Passed As Boolean

    'Next we create the arrays used to store the dbbrowser children (filters) varaibles used populating the AS tree control  
    Public CurrentNumberOfDBBrowsers As Integer
    Public DBBrowserCreateOrEdit As String
    ''' <summary>
    ''' The association arrays are one-dimensional, indexed by child record set 0 through 500. They
    ''' hold the owning chart and cell as text, and the per-cell ChildIndex and ChildCount fields
    ''' below are strings too.
    ''' </summary>
    Public strLogicCell_DBBrowser_AssociatedLogicChart(MaxCount_DBBRowser_ChildRecordSets) As String
    Public strLogicCell_DBBrowser_AssociatedLogicCell(MaxCount_DBBRowser_ChildRecordSets) As String
    Public strLogicCell_DBBrowser_DatabaseConnection(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_DBBrowser_Database(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public intLogicCell_DBBrowser_DatabaseIndex(MaxCount_LogicCharts, MaxCount_LogicChartCells) As Integer
    Public strLogicCell_DBBrowser_Table(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_DBBrowser_Command(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_DBBrowser_ArraysAreUsed(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_DBBrowser_ArrayStart_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_DBBrowser_ArrayStart_Value(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_DBBrowser_ArrayLength_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_DBBrowser_ArrayLength_Value(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_DBBrowser_UseResultVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_DBBrowser_ResultVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_DBBrowser_ChildIndex(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_DBBrowser_ChildCount(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    ''' <summary>
    ''' Child filter arrays are 501 record sets by 261 records, 130,761 entries each. The first
    ''' index is the record set, not the chart.
    ''' </summary>
    Public strLogicCell_DBBrowserChild_Variable(MaxCount_DBBRowser_ChildRecordSets, MaxCount_DBBRowser_ChildRecords) As String
    Public strLogicCell_DBBrowserChild_Column(MaxCount_DBBRowser_ChildRecordSets, MaxCount_DBBRowser_ChildRecords) As String
    Public strLogicCell_DBBrowserChild_ColumnType(MaxCount_DBBRowser_ChildRecordSets, MaxCount_DBBRowser_ChildRecords) As String
    Public strLogicCell_DBBrowserChild_ColumnLength(MaxCount_DBBRowser_ChildRecordSets, MaxCount_DBBRowser_ChildRecords) As String
    Public strLogicCell_DBBrowserChild_Operator(MaxCount_DBBRowser_ChildRecordSets, MaxCount_DBBRowser_ChildRecords) As String
    Public strLogicCell_DBBrowserChild_Condition(MaxCount_DBBRowser_ChildRecordSets, MaxCount_DBBRowser_ChildRecords) As String

    Public intCurrentNumberOfStoredProcedures As Integer
    ''' <summary>
    ''' Stored-procedure associations have the same shape as the DB browser ones: record sets 0
    ''' through 500, with the owning chart and cell held as text.
    ''' </summary>
    Public strLogicCell_StoredProcedure_AssociatedLogicChart(MaxCount_StoredProcedure_ChildRecordSets) As String
    Public strLogicCell_StoredProcedure_AssociatedLogicCell(MaxCount_StoredProcedure_ChildRecordSets) As String
    Public strLogicCell_StoredProcedure_DatabaseConnection(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public intLogicCell_StoredProcedure_DatabaseIndex(MaxCount_LogicCharts, MaxCount_LogicChartCells) As Integer
    Public strLogicCell_StoredProcedure_Name(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_StoredProcedure_NumberOfInputs(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_StoredProcedure_NumberOfResults(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_StoredProcedure_Status(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_StoredProcedure_ChildIndex(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    ''' <summary>
    ''' Inputs and results share the 501 by 261 child shape, indexed by record set and then by row.
    ''' </summary>
    Public strLogicCell_StoredProcedureChild_Input_Name(MaxCount_StoredProcedure_ChildRecordSets, MaxCount_StoredProcedure_ChildRecords) As String
    Public strLogicCell_StoredProcedureChild_Input_DataSourceType(MaxCount_StoredProcedure_ChildRecordSets, MaxCount_StoredProcedure_ChildRecords) As String
    Public strLogicCell_StoredProcedureChild_Input_DataSource(MaxCount_StoredProcedure_ChildRecordSets, MaxCount_StoredProcedure_ChildRecords) As String
    Public strLogicCell_StoredProcedureChild_Input_DataType(MaxCount_StoredProcedure_ChildRecordSets, MaxCount_StoredProcedure_ChildRecords) As String
    Public strLogicCell_StoredProcedureChild_Input_DataLength(MaxCount_StoredProcedure_ChildRecordSets, MaxCount_StoredProcedure_ChildRecords) As String
    Public strLogicCell_StoredProcedureChild_Result_Name(MaxCount_StoredProcedure_ChildRecordSets, MaxCount_StoredProcedure_ChildRecords) As String
    Public strLogicCell_StoredProcedureChild_Result_DataType(MaxCount_StoredProcedure_ChildRecordSets, MaxCount_StoredProcedure_ChildRecords) As String
    Public strLogicCell_StoredProcedureChild_Result_Variable(MaxCount_StoredProcedure_ChildRecordSets, MaxCount_StoredProcedure_ChildRecords) As String

    Public intCurrentNumberOfPrintBarcodes As Integer
    ''' <summary>
    ''' Barcode associations run over record sets 0 through 500, with chart and cell held as text.
    ''' </summary>
    Public strLogicCell_PrintBarcode_AssociatedLogicChart(MaxCount_PrintBarcode_ChildRecordSets) As String
    Public strLogicCell_PrintBarcode_AssociatedLogicCell(MaxCount_PrintBarcode_ChildRecordSets) As String
    Public strLogicCell_PrintBarcode_PrinterName(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_PrintBarcode_NumberOfFields(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_PrintBarcode_ChildIndex(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    Public intCurrentNumberOfPrintNetwork As Integer
    Public strLogicCell_Network_PrinterName(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Network_Printer_FileName(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Network_Printer_SourceType(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Network_Printer_SourceData(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'PrintBarcode child (field) properties
    Public strLogicCell_PrintBarcodeChild_FieldName(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    ''' <summary>
    ''' Barcode field arrays are 501 record sets by 51 fields, 25,551 entries each. DMX, C39, box
    ''' and text settings sit side by side, so every field slot has room for all of them whatever
    ''' its field type.
    ''' </summary>
    Public strLogicCell_PrintBarcodeChild_FieldType(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_SourceType(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_Source(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_PositionX(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_PositionY(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_DMX_Orientation(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_DMX_CellHeight(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_DMX_ECC(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_DMX_Columns(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_DMX_Rows(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_DMX_CharSet(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_DMX_NonPrintableFlag(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_DMX_AspectRatio(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_C39_Orientation(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_C39_CheckDigit(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_C39_Height(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_C39_PrintText(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_Box_Width(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_Box_Height(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_Box_LineThickness(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_Box_LineColor(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_Box_CornerRoundness(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_Text_FontName(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_Text_Orientation(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_Text_Height(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String
    Public strLogicCell_PrintBarcodeChild_Text_Width(MaxCount_PrintBarcode_ChildRecordSets, MaxCount_PrintBarcode_ChildRecords) As String

    'Substring cell properties
    Public strLogicCell_Substring_Source_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Substring_Source(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Substring_Startchar_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Substring_Startchar(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Substring_Length_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Substring_Length(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_Substring_Dest(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'List cell properties
    Public strLogicCell_List_Source_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_List_Source(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_List_DefaultValue_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_List_DefaultValue(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_List_Operation(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_List_ArrayVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_List_Length(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_List_OutputVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'WriteToDevice cell properties
    Public strLogicCell_WriteToDevice_Prefix_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToDevice_Prefix(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToDevice_Source_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToDevice_Source(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToDevice_Suffix_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToDevice_Suffix(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToDevice_Addcrlf(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToDevice_Device(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToDevice_DeviceType(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'WriteToFile cell properties
    Public strLogicCell_WriteToFile_Value_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToFile_Value(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToFile_Append(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToFile_FileSpec_Path_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToFile_FileSpec_Path(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToFile_FileSpec_Filename_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToFile_FileSpec_Filename(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToFile_FileSpec_Fileextension_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToFile_FileSpec_Fileextension(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToFile_Addcrlf(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'ReadFromFile cell properties
    Public strLogicCell_ReadFromFile_ResultVariable_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_ReadFromFile_ResultVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_ReadFromFile_ResultVariable_ArrayLength(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_ReadFromFile_FileSpec_Path_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_ReadFromFile_FileSpec_Path(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_ReadFromFile_FileSpec_Filename_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_ReadFromFile_FileSpec_Filename(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_ReadFromFile_FileSpec_Fileextension_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_ReadFromFile_FileSpec_Fileextension(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'WriteToOPC cell properties
    Public strLogicCell_WriteToOPC_Prefix_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToOPC_Prefix(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToOPC_Source_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToOPC_Source(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToOPC_Suffix_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToOPC_Suffix(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToOPC_ServerName(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToOPC_ServerDesc(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToOPC_ItemAddress(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public intLogicCell_WriteToOPC_GroupIndex(MaxCount_LogicCharts, MaxCount_LogicChartCells) As Integer

    'WriteToPLC cell properties
    Public strLogicCell_WriteToPLC_Data_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToPLC_Data(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToPLC_DeviceName(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToPLC_ItemAddress(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToPLC_VarIndex(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'WriteToIOP cell properties
    Public strLogicCell_WriteToIOP_Source_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToIOP_Source(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToIOP_Rack(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToIOP_Slot(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_WriteToIOP_Output(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'TriggerExe cell properties
    Public strLogicCell_TriggerExe_Path_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_TriggerExe_Path(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_TriggerExe_Name_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_TriggerExe_Name(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_TriggerExe_Extension(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_TriggerExe_WindowStyle(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_TriggerExe_Argument_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_TriggerExe_Argument(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_TriggerExe_UseResultVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_TriggerExe_ResultVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'LoadWebPage cell properties
    Public strLogicCell_LoadWebPage_Name(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strActiveLogicCell_LoadWebPage_Name(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_LoadWebPage_Argument_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_LoadWebPage_Argument(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_LoadWebPage_UseResultVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_LoadWebPage_ResultVariable(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'ScreenControl cell properties
    Public strLogicCell_ScreenContol_Action(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_ScreenContol_Source_Type(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String
    Public strLogicCell_ScreenContol_Source(MaxCount_LogicCharts, MaxCount_LogicChartCells) As String

    'Next we create the arrays used to store actions and Variables 
    Public intCurrentNumberOfActions As Integer
    Public intCurrentActionIndex As Integer
    Public strActionName(1000) As String
    Public strActionDescription(1000) As String
    Public strActionType(1000) As String
    Public strActionUniquePartIDVariableName(1000) As String
    Public strActionTriggeringEvent(1000) As String
    Public strActionCollectDataPointDataPointIdentifier(1000) As String
    Public strActionCollectDataPointVariableName(1000) As String
    Public strActionCollectDataPointLocation(1000) As String
    Public strActionReadOPCWriteToVariable(1000) As String
    Public strActionReadOPCServer(1000) As String
    Public strActionReadOPCProgram(1000) As String
    Public strActionReadOPCItem(1000) As String
    Public strActionReadOPCItemType(1000) As String
    Public intCurrentNumberOfVars As Integer
    Public intCurrentVarIndex As Integer
    Public intCurrentNumberOfSystemVars As Integer
    ''' <summary>
    ''' The variable table is parallel, 0 through 10000. Runtime value, timestamp, quality, prior
    ''' value, data type and last update time are all text at the same index.
    ''' </summary>
    Public strVarName(10000) As String
    Public strVarDescription(10000) As String
    Public strVarType(10000) As String
    Public strVarArrayLength(10000) As String
    ''' <summary>
    ''' Integer list count per variable, kept beside the text length in strVarArrayLength.
    ''' </summary>
    Public intVarListItemCount(10000) As Integer
    Public strVarOPCGroupName(10000) As String
    Public strVarOPCAddress(10000) As String
    Public strVarPLCGroupName(10000) As String
    Public strVarPLCAddress(10000) As String
    Public strVarPLCItemAddress(10000) As String
    Public strVarPLCDataType(10000) As String
    Public strVarIORack(10000) As String
    Public strVarIOSlot(10000) As String
    Public strVarIOOutput(10000) As String
    Public strVarDevice(10000) As String
    Public strVarGroupName(10000) As String
    Public strVarItemAddr(10000) As String
    Public strVarRunTimeValue(10000) As String
    Public strVarRunTimeTimestamp(10000) As String
    Public strVarRunTimeQuality(10000) As String
    Public strVarRunTimePriorValue(10000) As String
    Public strVarRunTimeDataType(10000) As String
    Public strVarRunTimeLastUpdateTime(10000) As String
    ''' <summary>
    ''' Integer beside the runtime text fields, at the same variable index.
    ''' </summary>
    Public intVarRunTimeLastUpdateChartIndex(10000) As Integer

    'Next we have some specific system variables which are verypopular and has a little preferential treatment.
    'We capture the system variable indexes in these variables during varible initialization which will be declared now
    Public strVar_System_Date_Index As Integer
    ''' <summary>
    ''' This field and the other system index fields around it are Integers holding positions in the
    ''' variable arrays, 0 through 10000. They default to 0, which is also a valid index, so one
    ''' that was never set points at the first variable rather than failing.
    ''' </summary>
    Public strVar_System_Year_Index As Integer
    Public strVar_System_MonAsText_Index As Integer
    Public strVar_System_MonthAsNumber_Index As Integer
    Public strVar_System_DayOfMonth_Index As Integer
    Public strVar_System_DayOfWeek_Index As Integer
    Public strVar_System_Time_Index As Integer
    Public strVar_System_Hours_Index As Integer
    Public strVar_System_Minutes_Index As Integer
    Public strVar_System_Seconds_Index As Integer
    Public strVar_System_Timestamp_Index As Integer

    'Next we gave a global way to tell any child form which screen called them (in some cases we tell from the children
    'not being visible
    Public strFormReturnToFromVariables As String

    'Next we create the global variables used to set log file parameters
    Public bolLogFile_Enabled As Boolean
    Public bolLogFile_KeepLogOpen As Boolean

    'Next we define which types of logs we want to write to the log file
    Public bolLogFile_Logic_Enabled As Boolean
    Public bolLogFile_DetailedLogic_Enabled As Boolean
    Public bolLogFile_Stack_Enabled As Boolean
    Public bolLogFile_Device_Enabled As Boolean
    Public bolLogFile_Variable_Enabled As Boolean
    Public bolLogFile_Client_Enabled As Boolean
    Public bolLogFile_OPC_Enabled As Boolean

    'Next we declare the variable used to hold the file stream for the log file
    Public objLogFile_StreamWriter As StreamWriter
    ''' <summary>
    ''' StreamWriter buffers its output. Text written through these writers reaches the file only
    ''' after Flush, Close or Dispose, or when AutoFlush is set, so output still in the buffer is
    ''' lost if the process ends abruptly.
    ''' </summary>
    Public objLogLogicDetailFile_StreamWriter As StreamWriter
    Public objLogCoreDumpFile_StreamWriter As StreamWriter

    'Next we create the full filepath and filename string for the log file
    Public strLogFile_FileSpec As String
    Public strLogLogicChartFile_FileSpec As String

    'Next if we are logging, we must only log a message once.  Whenever we log a message, we save the message/timestamp/variable/group/item/value in 
    'the two string variables below.  Then, when a new change comes in, we compare the new message with either the previous message.
    'if they are different, we write to log file.  If they are the same, we skip the message and just set the strLogFile_LastLoggedMessage
    Public strLogFile_LastLoggedMessage_ForErrorLogging As String
    Public strLogFile_LastLoggedMessage_ForSystemLogging As String
    Public strLogFile_LastLoggedMessage_ForVariableLogging As String
    Public strLogFile_LastLoggedMessage_ForStackLogging As String
    Public strLogFile_LastLoggedMessage_ForLogicLogging As String
    Public strLogFile_LastLoggedMessage_ForDeviceLogging As String

    ''' <summary>
    ''' One flag per chart index, 0 through 1000.
    ''' </summary>
    Public bolLogicChartLogDetail(MaxCount_LogicCharts) As Boolean
    ''' <summary>
    ''' Here the cell dimension is widened by one, to 0 through 31, but the chart dimension is not,
    ''' unlike the tracking arrays used by the live monitor.
    ''' </summary>
    Public bolLogicChartCellLogDetail(MaxCount_LogicCharts, MaxCount_LogicChartCells + 1) As Boolean

    'Next we create the variables used to store the GUIScreen startup variables
    Public strGUI_StartupScreen As String
    Public strGUI_ScreenResolution_Width As String
    Public strGUI_ScreenResolution_Height As String
    Public strGUIFullScreenResolution As String
    Public intGUI_ScreenResolution_Width As Integer
    Public intGUI_ScreenResolution_Height As Integer

    'Next we create the array global variable used to store the actual GUI screen definitions during runmode
    Public intCurrentNumberOfGUIs As Integer
    Public intCurrentGUIIndex As Integer
    ''' <summary>
    ''' Screen tables run 0 through 60.
    ''' </summary>
    Public strGUI_Name(MaxCount_GUI) As String
    Public strGUI_Description(MaxCount_GUI) As String
    Public strGUI_BackGroundColor(MaxCount_GUI) As String

    'GUI button definitions
    Public intGUI_NumberOf_Used_Buttons(MaxCount_GUI) As Integer
    ''' <summary>
    ''' Button arrays are 61 screens by 51 buttons, 3,111 entries each.
    ''' </summary>
    Public strGUI_Button_Name(MaxCount_GUI, 50) As String
    Public strGUI_Button_Description(MaxCount_GUI, 50) As String
    Public strGUI_Button_Xposition(MaxCount_GUI, 50) As String
    Public strGUI_Button_Yposition(MaxCount_GUI, 50) As String
    Public strGUI_Button_Width(MaxCount_GUI, 50) As String
    Public strGUI_Button_Height(MaxCount_GUI, 50) As String
    Public strGUI_Button_FGColor(MaxCount_GUI, 50) As String
    Public strGUI_Button_BGColor(MaxCount_GUI, 50) As String
    Public strGUI_Button_Font(MaxCount_GUI, 50) As String
    Public strGUI_Button_Type(MaxCount_GUI, 50) As String
    Public strGUI_Button_ScreenChange_ScreenIndex(MaxCount_GUI, 50) As String
    Public strGUI_Button_ExecuteLogic_LogicIndex(MaxCount_GUI, 50) As String
    Public strGUI_Button_ExecuteLogic_DeviceValue_SourceType(MaxCount_GUI, 50) As String
    Public strGUI_Button_ExecuteLogic_DeviceValue_DataType(MaxCount_GUI, 50) As String
    Public strGUI_Button_ExecuteLogic_DeviceValue(MaxCount_GUI, 50) As String
    Public strGUI_Button_SetToValue_Variable(MaxCount_GUI, 50) As String
    Public strGUI_Button_SetToValue_Value(MaxCount_GUI, 50) As String
    Public strGUI_Button_SecurityLevel(MaxCount_GUI, 50) As String
    Public strGUI_Button_HideVariable(MaxCount_GUI, 50) As String
    Public strGUI_Button_HideVariable_Value(MaxCount_GUI, 50) As String
    Public strGUI_Button_HideVariable_PriorValue(MaxCount_GUI, 50) As String
    Public strGUI_Button_BackgroundImage(MaxCount_GUI, 50) As String

    'GUI input definitions
    Public intGUI_NumberOf_Used_Inputs(MaxCount_GUI) As Integer
    ''' <summary>
    ''' Input arrays are 61 screens by 31 inputs.
    ''' </summary>
    Public strGUI_Input_Name(MaxCount_GUI, 30) As String
    Public strGUI_Input_Description(MaxCount_GUI, 30) As String
    Public strGUI_Input_Xposition(MaxCount_GUI, 30) As String
    Public strGUI_Input_Yposition(MaxCount_GUI, 30) As String
    Public strGUI_Input_Width(MaxCount_GUI, 30) As String
    Public strGUI_Input_Height(MaxCount_GUI, 30) As String
    Public strGUI_Input_FGColor(MaxCount_GUI, 30) As String
    Public strGUI_Input_BGColor(MaxCount_GUI, 30) As String
    Public strGUI_Input_Font(MaxCount_GUI, 30) As String
    Public strGUI_Input_Variable(MaxCount_GUI, 30) As String
    Public strGUI_Input_SecurityLevel(MaxCount_GUI, 30) As String
    Public strGUI_Input_HideVariable(MaxCount_GUI, 30) As String
    Public strGUI_Input_HideVariable_Value(MaxCount_GUI, 30) As String
    Public strGUI_Input_HideVariable_PriorValue(MaxCount_GUI, 30) As String
    Public strGUI_Input_UseKeypadVariable(MaxCount_GUI, 30) As String
    ''' <summary>
    ''' These four arrays run 0 through 22 and have no screen dimension, so they are shared by every
    ''' screen. An input index above 22 is outside them, even though the per-screen input arrays go
    ''' to 30.
    ''' </summary>
    Public strGUI_Input_LastValueFromText(22) As String
    Public strGUI_Input_LastValueToText(22) As String
    Public bolGUI_Input_LockedByUse(22) As Boolean
    Public bolGUI_Input_HasNewData(22) As Boolean

    'GUI label definitions
    Public intGUI_NumberOf_Used_Labels(MaxCount_GUI) As Integer
    ''' <summary>
    ''' Label arrays are 61 screens by 161 labels, 9,821 entries each.
    ''' </summary>
    Public strGUI_Label_Name(MaxCount_GUI, 160) As String
    Public strGUI_Label_Description(MaxCount_GUI, 160) As String
    Public strGUI_Label_Xposition(MaxCount_GUI, 160) As String
    Public strGUI_Label_Yposition(MaxCount_GUI, 160) As String
    Public strGUI_Label_Width(MaxCount_GUI, 160) As String
    Public strGUI_Label_Height(MaxCount_GUI, 160) As String
    Public strGUI_Label_FGColor(MaxCount_GUI, 160) As String
    Public strGUI_Label_BGColor(MaxCount_GUI, 160) As String
    Public strGUI_Label_Font(MaxCount_GUI, 160) As String
    Public strGUI_Label_Source(MaxCount_GUI, 160) As String
    Public strGUI_Label_Source_SourceType(MaxCount_GUI, 160) As String
    Public strGUI_Label_FGColorVariable(MaxCount_GUI, 160) As String
    Public strGUI_Label_BGColorVariable(MaxCount_GUI, 160) As String
    Public strGUI_Label_FGColorVariable_PriorValue(MaxCount_GUI, 160) As String
    Public strGUI_Label_BGColorVariable_PriorValue(MaxCount_GUI, 160) As String
    Public strGUI_Label_HideVariable(MaxCount_GUI, 160) As String
    Public strGUI_Label_HideVariable_PriorValue(MaxCount_GUI, 160) As String
    Public strGUI_Label_TextAlignment(MaxCount_GUI, 160) As String

    'GUI image definitions
    Public intGUI_NumberOf_Used_Pictures(MaxCount_GUI) As Integer
    ''' <summary>
    ''' Image arrays are 61 screens by 51 images. Each image carries eight value and file path
    ''' pairs.
    ''' </summary>
    Public strGUI_Image_Name(MaxCount_GUI, 50) As String
    Public strGUI_Image_LastName(MaxCount_GUI, 50) As String
    Public strGUI_Image_Description(MaxCount_GUI, 50) As String
    Public strGUI_Image_Xposition(MaxCount_GUI, 50) As String
    Public strGUI_Image_Yposition(MaxCount_GUI, 50) As String
    Public strGUI_Image_Width(MaxCount_GUI, 50) As String
    Public strGUI_Image_Height(MaxCount_GUI, 50) As String
    Public strGUI_Image_Source(MaxCount_GUI, 50) As String
    Public strGUI_Image_Source_SourceType(MaxCount_GUI, 50) As String
    Public strGUI_Image_Source_Value1(MaxCount_GUI, 50) As String
    Public strGUI_Image_Source_Value2(MaxCount_GUI, 50) As String
    Public strGUI_Image_Source_Value3(MaxCount_GUI, 50) As String
    Public strGUI_Image_Source_Value4(MaxCount_GUI, 50) As String
    Public strGUI_Image_Source_Value5(MaxCount_GUI, 50) As String
    Public strGUI_Image_Source_Value6(MaxCount_GUI, 50) As String
    Public strGUI_Image_Source_Value7(MaxCount_GUI, 50) As String
    Public strGUI_Image_Source_Value8(MaxCount_GUI, 50) As String
    Public strGUI_Image_Source_Filepath1(MaxCount_GUI, 50) As String
    Public strGUI_Image_Source_Filepath2(MaxCount_GUI, 50) As String
    Public strGUI_Image_Source_Filepath3(MaxCount_GUI, 50) As String
    Public strGUI_Image_Source_Filepath4(MaxCount_GUI, 50) As String
    Public strGUI_Image_Source_Filepath5(MaxCount_GUI, 50) As String
    Public strGUI_Image_Source_Filepath6(MaxCount_GUI, 50) As String
    Public strGUI_Image_Source_Filepath7(MaxCount_GUI, 50) As String
    Public strGUI_Image_Source_Filepath8(MaxCount_GUI, 50) As String
    Public strGUI_Image_UpdateOnNameChangeOnly(MaxCount_GUI, 50) As String

    'GUI listbox definitions
    Public intGUI_NumberOf_Used_Listboxes(MaxCount_GUI) As Integer
    ''' <summary>
    ''' These per-screen variable list tables are 61 by 1001 integers, 61,061 entries each. The
    ''' dropdown and web page tables below use the same shape.
    ''' </summary>
    Public intGUI_Listbox_CurrentScreen_VariableLists(MaxCount_GUI, 1000) As Integer
    ''' <summary>
    ''' 61 screens by 31 listboxes by 1001 rows gives 1,892,891 string references, about 15 MB in a
    ''' 64-bit process, allocated whether or not any listbox exists.
    ''' </summary>
    Public strGUI_Listbox_PriorValues(MaxCount_GUI, 30, 1000) As String
    ''' <summary>
    ''' Prior and current selection indexes are kept per screen and listbox, 61 by 31.
    ''' </summary>
    Public intGUI_Listbox_PriorSelectionIndex(MaxCount_GUI, 30) As Integer
    Public intGUI_Listbox_CurrentSelectionIndex(MaxCount_GUI, 30) As Integer
    Public strGUI_Listbox_Name(MaxCount_GUI, 30) As String
    Public strGUI_Listbox_Description(MaxCount_GUI, 30) As String
    Public strGUI_Listbox_Xposition(MaxCount_GUI, 30) As String
    Public strGUI_Listbox_Yposition(MaxCount_GUI, 30) As String
    Public strGUI_Listbox_Width(MaxCount_GUI, 30) As String
    Public strGUI_Listbox_Height(MaxCount_GUI, 50) As String
    Public strGUI_Listbox_FGColor(MaxCount_GUI, 30) As String
    Public strGUI_Listbox_BGColor(MaxCount_GUI, 30) As String
    Public strGUI_Listbox_Font(MaxCount_GUI, 30) As String
    Public strGUI_Listbox_Variable(MaxCount_GUI, 30) As String
    Public strGUI_Listbox_UseTagArray(MaxCount_GUI, 30) As String
    Public strGUI_Listbox_ArrayLength(MaxCount_GUI, 30) As String
    Public strGUI_Listbox_OutputVariable(MaxCount_GUI, 30) As String
    Public intGUI_Listbox_OutputVariable(MaxCount_GUI, 30) As Integer
    Public strGUI_Listbox_SecurityLevel(MaxCount_GUI, 30) As String
    Public strGUI_Listbox_HideVariable(MaxCount_GUI, 30) As String
    Public strGUI_Listbox_HideVariable_PriorValue(MaxCount_GUI, 30) As String

    'GUI dropdown definitions
    Public intGUI_NumberOf_Used_Dropdowns(MaxCount_GUI) As Integer
    ''' <summary>
    ''' Dropdown arrays are 61 screens by 31 dropdowns.
    ''' </summary>
    Public strGUI_Dropdown_PriorText(MaxCount_GUI, 30) As String
    Public intGUI_Dropdown_CurrentScreen_VariableLists(MaxCount_GUI, 1000) As Integer
    Public strGUI_Dropdown_CurrentScreen_PriorValues(MaxCount_GUI, 1000) As String
    Public strGUI_Dropdown_Name(MaxCount_GUI, 30) As String
    Public strGUI_Dropdown_Description(MaxCount_GUI, 30) As String
    Public strGUI_Dropdown_Xposition(MaxCount_GUI, 30) As String
    Public strGUI_Dropdown_Yposition(MaxCount_GUI, 30) As String
    Public strGUI_Dropdown_Width(MaxCount_GUI, 30) As String
    Public strGUI_Dropdown_Height(MaxCount_GUI, 30) As String
    Public strGUI_Dropdown_FGColor(MaxCount_GUI, 30) As String
    Public strGUI_Dropdown_BGColor(MaxCount_GUI, 30) As String
    Public strGUI_Dropdown_Font(MaxCount_GUI, 30) As String
    Public strGUI_Dropdown_Variable(MaxCount_GUI, 30) As String
    Public strGUI_Dropdown_UseTagArray(MaxCount_GUI, 30) As String
    Public strGUI_Dropdown_ArrayLength(MaxCount_GUI, 30) As String
    Public intGUI_Dropdown_OutputVariable(MaxCount_GUI, 30) As Integer
    Public strGUI_Dropdown_SecurityLevel(MaxCount_GUI, 30) As String
    Public strGUI_Dropdown_HideVariable(MaxCount_GUI, 30) As String
    Public strGUI_Dropdown_HideVariable_PriorValue(MaxCount_GUI, 30) As String
    Public strGUI_Dropdown_ResetVariable(MaxCount_GUI, 30) As String
    Public strGUI_Dropdown_ResetVariable_PriorValue(MaxCount_GUI, 30) As String

    'GUI web page definitions
    Public intGUI_NumberOf_Used_WebBrowsers(MaxCount_GUI) As Integer
    Public strGUI_WebPages_PriorText(MaxCount_GUI, 30) As String
    Public strGUI_WebPages_CurrentText(MaxCount_GUI, 30) As String
    Public intGUI_WebPages_CurrentScreen_VariableLists(MaxCount_GUI, 1000) As Integer
    Public strGUI_WebPages_CurrentScreen_PriorValues(MaxCount_GUI, 1000) As String
    ''' <summary>
    ''' Web page controls allow 71 per screen, 0 through 70, while the prior and current text arrays
    ''' above stop at 30. A web page index above 30 has no text slot.
    ''' </summary>
    Public strGUI_LoadWebPage_Name(MaxCount_GUI, 70) As String
    Public strGUI_LoadWebPage_Description(MaxCount_GUI, 70) As String
    Public strGUI_LoadWebPage_Xposition(MaxCount_GUI, 70) As String
    Public strGUI_LoadWebPage_Yposition(MaxCount_GUI, 70) As String
    Public strGUI_LoadWebPage_Width(MaxCount_GUI, 70) As String
    Public strGUI_LoadWebPage_Height(MaxCount_GUI, 70) As String
    Public strGUI_LoadWebPage_FGColor(MaxCount_GUI, 70) As String
    Public strGUI_LoadWebPage_BGColor(MaxCount_GUI, 70) As String
    Public strGUI_LoadWebPage_Font(MaxCount_GUI, 70) As String
    Public strGUI_LoadWebPage_ZoomFactor(MaxCount_GUI, 70) As String
    Public strGUI_LoadWebPage_Argument(MaxCount_GUI, 70) As String

    'Next we work to the objects on a GUI screen.  We start with a variable to store the current GUI screen index/name/description
    Public intLastGUIIndex As Integer
    Public strCurrentGUIName As String
    Public strCurrentGUIDescription As String

    'Next we have the Fonts used in animations (we create 3 sizes small, medium and large
    Public ScreenFont As Font
    ''' <summary>
    ''' The fonts start as Nothing until created. Font holds an unmanaged handle, and replacing one
    ''' here does not dispose the previous Font.
    ''' </summary>
    Public FontSmall As Font
    Public FontMedium As Font
    Public FontLarge As Font

    'Next we create variables used to store the X/Y coordinates for when the mouse button is clicked and DoMouseDownLeft event is executed
    Public intGUIEditMouseXPos As Integer
    Public intGUIEditMouseYPos As Integer

    'NExt we create the required collection we will be working with when moving GUI objects with the arrow keys.
    Public RefreshInputPositions, RefreshButtonPositions, RefreshLabelPositions, RefreshImagePositions, RefreshDropdownPositions, RefreshWebBrowserPositions, RefreshListboxPositions As Boolean

    'Next we declare some global variables that verify if the dropdowns or webbrowsers have had their current/prior values initialized in 
    'DoGUI_WebPage and DoGUI_Dropdown (during the OnPaint event).
    Public RefreshDropdownValues, RefreshWebBroswerValues As Boolean

    'Next we create a global variable that can be used to notify new GUI screen has been loaded so the listbox values can all be reset 
    'since they may be the same values between screens while one of them will be the users' selection for the now loading screen.
    Public ResetListboxesForScreenChange As Boolean

    'Next we have the counters thast convert the array index on a gui (which is really just tell us the largest index an object has so we can 
    'determine how many times to loop through the object arrays.  This is not a true RecordCount the name of the variable can be sort of misleading
    Public intGUI_NumberOf_Buttons As Integer
    Public intGUICurrentButtonIndex As Integer
    Public intGUI_NumberOf_Inputs As Integer
    Public intGUICurrentInputIndex As Integer
    Public intGUI_NumberOf_Labels As Integer
    Public intGUICurrentLabelIndex As Integer
    Public intGUI_NumberOf_Pictures As Integer
    Public intGUICurrentPictureIndex As Integer
    Public intGUI_NumberOf_Listboxes As Integer
    Public intGUICurrentListboxIndex As Integer
    Public intGUI_NumberOf_Dropdowns As Integer
    Public intGUI_CurrentDropdown_Index As Integer
    Public intGUI_NumberOf_WebBrowsers As Integer
    Public intGUI_CurrentWebPages_Index As Integer


    'Next we declare the counters that count how many groups are initialized and also how many items are initialized for
    'both READ and WRITE OPC group items.  We count these after the initialization is completed (and the items are correctly
    'initialized.
    Public intOPC_NumberOf_OPCServers As Integer
    Public intOPC_NumberOf_OPCGroups As Integer
    Public intOPC_NumberOf_Read_Items As Integer
    Public intOPC_NumberOf_Write_Items As Integer

    'Next we have the same counters for the PLC groups and items
    Public intPLC_NumberOf_PLCGroups As Integer
    Public intPLC_NumberOf_Read_Items As Integer
    Public intPLC_NumberOf_Write_Items As Integer

    'Next we handle the items used for OPC Actions and Logic
    Public strOPC_OPCWriteAction_ErrorMessage As String
    Public lngOPC_OPCWriteAction_ErrorCode As String

    'Next we handle the items used to track new values to be written and connect them with a unique Timestamp of when they were created
    'just prior to writing them to the OPC Server (so we can dump them in the log file and catch delay times between the time they
    'arrive at the OPC Server side of things until the time the PLC actually receives them (as what happened before when a short delay
    'in the commandpulse resulted in a failure to transmit the command correctly to the PLC.
    Public strOPC_OPCNewValue_Timestamp As String

    ''' <summary>
    ''' The group arrays here share one group index, 0 through 2000. Name, description, server, read
    ''' or write direction, server index, server description and refresh rate for a group all sit at
    ''' the same position.
    ''' </summary>
    Public strOPC_Group_Name(2000) As String
    ''' <summary>
    ''' 2001 groups by 5001 items gives 10,007,001 entries in each group-item array. As a String
    ''' array this one holds that many references, about 80 MB in a 64-bit process or 40 MB in a
    ''' 32-bit one. The Integer array below takes about 40 MB either way. All of this is allocated
    ''' at startup even when no OPC group is configured, and raising either bound grows all three
    ''' arrays by the product of the two.
    ''' </summary>
    Public strOPC_Group_Items_VariableName(2000, 5000) As String
    Public intOPC_Group_Items_VariableIndex(2000, 5000) As Integer
    Public strOPC_Group_Items_Address(2000, 5000) As String
    ''' <summary>
    ''' Per-group item count. The item dimension of the two-dimensional group arrays only has room
    ''' for indexes 0 through 5000.
    ''' </summary>
    Public intOPC_Group_Items_Counts(2000) As Integer
    Public strOPC_Group_Description(2000) As String
    Public strOPC_Group_Server(2000) As String
    Public strOPC_Group_ReadOrWrite(2000) As String
    Public intOPC_Group_Server_Index(2000) As Integer
    Public strOPC_Group_Server_Description(2000) As String
    Public strOPC_Group_Refreshrate(2000) As String

    'Next we create the devices that will store the PLC Group definitions
    Public intCurrentNumberOfPLCDevices As Integer
    Public intCurrentPLCDeviceIndex As Integer
    Public intCurrentNumberOfPLCGroups As Integer
    ''' <summary>
    ''' PLC group tables run 0 through 2000, like the OPC groups. strPLC_Group_Device_Index is
    ''' declared Integer, while the other fields are text.
    ''' </summary>
    Public strPLC_Group_Name(2000) As String
    Public strPLC_Group_Description(2000) As String
    Public strPLC_Group_Device_Name(2000) As String
    Public strPLC_Group_Device_Index(2000) As Integer
    Public strPLC_Group_Device_Description(2000) As String
    Public strPLC_Group_Refreshrate(2000) As String

    'Next we have the global variables used to hold the current/prior values of the numpad (before being added to a variable or input box
    Public strNumpad_AccumulatedValue As String
    Public intNumpad_InputIndex As Integer

    'Next we have a road map of where the cmdEnableNumpad button is stored in the colors array
    Public bolNumpad_Enabled As Boolean
    Public intNumpad_cmdEnableNumpad_ControlIndex As Integer

End Module
