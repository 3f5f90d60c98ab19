' Builds a starter configuration in the module's shared arrays and settings, and reports the
' result of a logic chart check. AddDefaultConfiguration overwrites slot 1 (or slots 1 to 3) of
' each array, sets the matching counters, and links a single entity, location, plant, line and
' station chain by name. Font settings are filled only where they are blank.
' CheckApplicationForValidConfiguration reads the return value of Logic_DataCheck_CheckAllCharts
' as an index into the logic name and device arrays.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Math
Imports System.Convert
Partial Module modFunctions

    ''' <summary>
    ''' Arrays are used from index 1. The counters set here record how many slots, counting from 1,
    ''' hold entries, so each counter must match the slots filled.
    ''' </summary>
    Public Sub AddDefaultConfiguration()
        Security_Level_Name(1) = "Operator"
        Security_Level_Name(2) = "Setup"
        Security_Level_Name(3) = "Developer"
        intNumberOfUsedSecuritylevels = 3
        intCurrentNumberOf_SecurityUsers = 3
        Security_User_Name(1) = "DefaultOperator"
        Security_User_Password(1) = "DefaultOperator"
        Security_User_TimeoutPeriod(1) = "0"
        Security_User_NumberOfAssignedLevels(1) = 1
        ' Levels are stored by their name text, copied from Security_Level_Name, rather than by
        ' number. The array is indexed as (user, slot).
        Security_User_AssignedLevels(1, 1) = Security_Level_Name(1)
        Security_User_NumberOfAssignedLevels(1) = 1
        Security_User_Name(2) = "DefaultSetup"
        Security_User_Password(2) = "DefaultSetup"
        Security_User_TimeoutPeriod(2) = "0"
        Security_User_NumberOfAssignedLevels(2) = 1
        Security_User_AssignedLevels(2, 1) = Security_Level_Name(2)
        Security_User_NumberOfAssignedLevels(2) = 1
        Security_User_Name(3) = "DefaultDeveloper"
        Security_User_Password(3) = "DefaultDeveloper"
        Security_User_TimeoutPeriod(3) = "0"
        ' The third user gets all three levels, so its count of 3 matches slots 1 to 3.
        Security_User_NumberOfAssignedLevels(3) = 3
        Security_User_AssignedLevels(3, 1) = Security_Level_Name(1)
        Security_User_AssignedLevels(3, 2) = Security_Level_Name(2)
        Security_User_AssignedLevels(3, 3) = Security_Level_Name(3)
        Security_User_NumberOfAssignedLevels(3) = 3

        ' Font values are set only when blank, so font settings that are already present survive.
        ' Sizes are held as text, for example "12".
        If strGUISmallFontName = "" Then strGUISmallFontName = "Helvetica"
        If strGUISmallFontSize = "" Then strGUISmallFontSize = "8"
        If strGUISmallFontBold = "" Then strGUISmallFontBold = "normal"
        If strGUIMediumFontName = "" Then strGUIMediumFontName = "Helvetica"
        If strGUIMediumFontSize = "" Then strGUIMediumFontSize = "12"
        If strGUIMediumFontBold = "" Then strGUIMediumFontBold = "normal"
        If strGUILargeFontName = "" Then strGUILargeFontName = "Helvetica"
        If strGUILargeFontSize = "" Then strGUILargeFontSize = "24"
        If strGUILargeFontBold = "" Then strGUILargeFontBold = "normal"

        ' Each level of the hierarchy points to its parent by name: the location names
        ' "ABCCompany", the plant names "ABCLocation", and so on. Renaming a parent means changing
        ' its child's link too.
        strEntityName(1) = "ABCCompany"
        strEntityDescription(1) = "EntityDescription"
        strEntityAddress1(1) = "EntityAddress"
        strEntityAddress2(1) = "EntityAddress2"
        strEntityCity(1) = "EntityCity"
        strEntityState(1) = "EntityState"
        strEntityZip(1) = "EntityZip"
        strEntityCountry(1) = "EntityName"
        intCurrentNumberOfEntitys = 1

        strLocationName(1) = "ABCLocation"
        strLocationDescription(1) = "LocationDescription"
        strLocationsAssociatedCompany(1) = "ABCCompany"
        intCurrentNumberOfLocations = 1

        strPlantName(1) = "ABCPlant"
        strPlantDescription(1) = "PlantDescription"
        strPlantsAssociatedLocation(1) = "ABCLocation"
        intCurrentNumberOfPlants = 1

        strLineName(1) = "ABCLine"
        strLineDescription(1) = "LineDescription"
        strLinesAssociatedPlant(1) = "ABCPlant"
        intCurrentNumberOfLines = 1

        strStationName(1) = "ABCStation"
        strStationDescription(1) = "Description"
        strStationsAssociatedLine(1) = "ABCLine"
        intCurrentNumberOfStations = 1

        strTraceabilityEnabled = "no"
        strNetworkClient_Enabled = "no"

        strGUIMainFormBGColor = "LightSteelBlue"
        strGUIMainFormFGColor = "Black"
        strGUIMainFormButtonFGColor = "Black"
        strGUIMainFormButtonBGColor = "White"

        strPortConnectionStatueCheckInterval = "30"
        strPortReconnectAttemptDelayTime = "40"

        strNetworkClient_Enabled = "no"
        ' The server address is left blank because the client is disabled. The transmit port and
        ' the receive port use separate numbers.
        strNetworkClient_Server_IPAddress = ""
        strNetworkClient_Server_TransmitPort = "5000"
        strNetworkClient_Server_ReceivePort = "5001"


    End Sub

    Public Sub CheckApplicationForValidConfiguration()
        Dim intResults, x As Integer
        Dim strCheckStatus As String
        'LOGICS
        intResults = Logic_DataCheck_CheckAllCharts()
        ' A return of 0 means no chart failed. Any other value is the index of a failing chart,
        ' used to look up its name and device, and only that one chart is reported.
        If intResults <> 0 Then
            strCheckStatus = strLogicName(intResults)
            Dim Project_Tag_Name As String = strLogicAssociatedDeviceName(intResults)
            MsgBox("Errors exist in logic chart " & strCheckStatus & ", Located in Device " & Project_Tag_Name)
        Else
            MsgBox("The application has no errors")
        End If
    End Sub

End Module
