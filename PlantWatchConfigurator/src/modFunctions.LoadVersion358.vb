' Reloads the whole configuration from a fixed set of line-based text files into the module-level
' arrays and counters that the rest of the program shares, reading one file after another in a
' fixed order. Most files hold repeating records with a fixed number of lines, read until end of
' file, and the first line of each record also serves as the end-of-file test; a few files start
' with a count line or with lines that are read and thrown away. The entity, location, plant, line
' and station files are read first, so the previously selected records can be matched by name to
' their new indexes. Variables are read before AddSystemVariables runs, and OPC groups are read
' before the list of distinct servers is built from them at the end. Any runtime error jumps to
' one handler, which reports the file last opened and closes the reader, and leaves in place
' whatever was loaded up to that point.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports System.IO.Ports
Imports Microsoft.VisualBasic.FileIO.FileSystem
Partial Module modFunctions


    ''' <summary>
    ''' Refills every shared configuration array from disk. The order of fields inside each record
    ''' is set only by the order of the ReadLine calls here, so adding, removing or moving one read
    ''' shifts every later field and record in that file by one line, and this code must match
    ''' whatever writes these files exactly. With Option Strict off, text read from a file is
    ''' converted silently wherever it is assigned to a numeric target, and text that cannot be
    ''' converted raises a runtime error.
    ''' </summary>
    Public Sub LoadAllConfig_ForVersion358ofConfiguration()

        Dim FileName As String
        Dim strTemp As String
        ' The names of the current selections are saved before the files overwrite the name
        ' arrays, because the same index may hold a different record after reloading. The lookup
        ' loops after the station file use these saved names to find each selection's new
        ' position.
        Dim strEntityNameSaved As String = strEntityName(intCurrentEntityIndex)
        Dim strLocationNameSaved As String = strLocationName(intCurrentLocationIndex)
        Dim strPlantNameSaved As String = strPlantName(intCurrentPlantIndex)
        Dim strLineNameSaved As String = strLineName(intCurrentLineIndex)
        Dim strStationNameSaved As String = strStationName(intCurrentStationIndex)

        Dim intCounter As Integer
        Dim intCounter2 As Integer
        Dim intCounter3 As Integer
        Dim intCounter4 As Integer
        Dim intChildIndex As Integer
        ' Set to 1 when an OPC group's server is already in the distinct server list built at the
        ' end of the routine. A value of 0 means the server still has to be appended.
        Dim intServerFound As Integer

        ' From here on, any runtime error jumps to ErrorFound. Examples are a missing required
        ' file, a non-numeric count given to CInt, or an index past an array's bounds. Data
        ' already loaded stays in the arrays, and the remaining files are not read.
        On Error GoTo ErrorFound

        '.ini file load - Load Entity, Location, Plant, Line, Station
        FileName = "c:\PlantWatchConfig\pwEntity.txt"
        ' The file name is recorded before the file is opened, so the error handler can report
        ' which file was being read when a failure happened. It identifies only the file, not the
        ' record or the line within it.
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        Dim MyReader As New System.IO.StreamReader(FileName)
        ' Each count is reset to zero before its file is read, but the array slots are not
        ' cleared. After a reload with fewer records, the slots above the new count still hold the
        ' previous contents, and other code must go by the count rather than by what the slots
        ' contain.
        intCurrentNumberOfEntitys = 0
        ' The first line of each record is read ahead of the loop and again at the end of each
        ' pass, and only that line is tested for end of file. Each entity record is eight lines,
        ' so a 16-line file gives two entities, stored at 1 and 2. Slot 0 is never written.
        Dim newLine As String = MyReader.ReadLine
        ' ReadLine returns Nothing only at end of file. A blank line in the name position is an
        ' empty string, not Nothing, so it starts a new record whose name is empty.
        Do Until newLine Is Nothing

            intCurrentNumberOfEntitys = intCurrentNumberOfEntitys + 1
            strEntityName(intCurrentNumberOfEntitys) = newLine
            ' Lines after the first are read without checking for end of file. If the file stops
            ' partway through a record, the missing fields receive Nothing, the next read-ahead
            ' also returns Nothing, and the loop ends with the partial last record still counted.
            strEntityDescription(intCurrentNumberOfEntitys) = MyReader.ReadLine
            strEntityAddress1(intCurrentNumberOfEntitys) = MyReader.ReadLine
            strEntityAddress2(intCurrentNumberOfEntitys) = MyReader.ReadLine
            strEntityCity(intCurrentNumberOfEntitys) = MyReader.ReadLine
            strEntityState(intCurrentNumberOfEntitys) = MyReader.ReadLine
            strEntityZip(intCurrentNumberOfEntitys) = MyReader.ReadLine
            strEntityCountry(intCurrentNumberOfEntitys) = MyReader.ReadLine

            newLine = MyReader.ReadLine
        Loop
        MyReader.Close()

        ' A location record is three lines: name, description, and a third line stored in
        ' strLocationsAssociatedCompany. The parent is linked by its name text, not by an index.
        FileName = "c:\PlantWatchConfig\pwLocation.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        MyReader = New System.IO.StreamReader(FileName)
        intCurrentNumberOfLocations = 0
        newLine = MyReader.ReadLine
        Do Until newLine Is Nothing

            intCurrentNumberOfLocations = intCurrentNumberOfLocations + 1
            strLocationName(intCurrentNumberOfLocations) = newLine
            strLocationDescription(intCurrentNumberOfLocations) = MyReader.ReadLine
            strLocationsAssociatedCompany(intCurrentNumberOfLocations) = MyReader.ReadLine

            newLine = MyReader.ReadLine
        Loop
        MyReader.Close()

        ' Plants, lines and stations use the same three-line layout as locations, and the third
        ' line holds the name of the parent record one level up. Because parents are linked by
        ' name, renaming a record in one file breaks the link unless the child files are changed
        ' to match.
        FileName = "c:\PlantWatchConfig\pwPlant.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        MyReader = New System.IO.StreamReader(FileName)
        intCurrentNumberOfPlants = 0
        newLine = MyReader.ReadLine
        Do Until newLine Is Nothing

            intCurrentNumberOfPlants = intCurrentNumberOfPlants + 1
            strPlantName(intCurrentNumberOfPlants) = newLine
            strPlantDescription(intCurrentNumberOfPlants) = MyReader.ReadLine
            strPlantsAssociatedLocation(intCurrentNumberOfPlants) = MyReader.ReadLine

            newLine = MyReader.ReadLine
        Loop
        MyReader.Close()

        FileName = "c:\PlantWatchConfig\pwLine.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        MyReader = New System.IO.StreamReader(FileName)
        intCurrentNumberOfLines = 0
        newLine = MyReader.ReadLine
        Do Until newLine Is Nothing

            intCurrentNumberOfLines = intCurrentNumberOfLines + 1
            strLineName(intCurrentNumberOfLines) = newLine
            strLineDescription(intCurrentNumberOfLines) = MyReader.ReadLine
            strLinesAssociatedPlant(intCurrentNumberOfLines) = MyReader.ReadLine

            newLine = MyReader.ReadLine
        Loop
        MyReader.Close()

        FileName = "c:\PlantWatchConfig\pwStation.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        MyReader = New System.IO.StreamReader(FileName)
        intCurrentNumberOfStations = 0
        newLine = MyReader.ReadLine
        Do Until newLine Is Nothing

            intCurrentNumberOfStations = intCurrentNumberOfStations + 1
            strStationName(intCurrentNumberOfStations) = newLine
            strStationDescription(intCurrentNumberOfStations) = MyReader.ReadLine
            strStationsAssociatedLine(intCurrentNumberOfStations) = MyReader.ReadLine

            newLine = MyReader.ReadLine
        Loop
        MyReader.Close()

        'Set current Entity, LocationPlant, Line and station indexes
        For intCounter = 0 To intCurrentNumberOfEntitys
            ' The search starts at index 0, although records are stored from 1, and stops at the
            ' first match, so the lowest index wins when names are duplicated. If no record
            ' carries the saved name, the index keeps its old number, which may now point at a
            ' different record. Example: station S2 was at index 3, and after the reload S2 is the
            ' second record, so intCurrentStationIndex becomes 2.
            If strEntityName(intCounter) = strEntityNameSaved Then
                intCurrentEntityIndex = intCounter
                Exit For
            End If
        Next
        For intCounter = 0 To intCurrentNumberOfLocations
            If strLocationName(intCounter) = strLocationNameSaved Then
                intCurrentLocationIndex = intCounter
                Exit For
            End If
        Next
        For intCounter = 0 To intCurrentNumberOfPlants
            If strPlantName(intCounter) = strPlantNameSaved Then
                intCurrentPlantIndex = intCounter
                Exit For
            End If
        Next
        For intCounter = 0 To intCurrentNumberOfLines
            If strLineName(intCounter) = strLineNameSaved Then
                intCurrentLineIndex = intCounter
                Exit For
            End If
        Next
        ' All five lookups depend on the name arrays just reloaded, which is why they run after
        ' the five hierarchy files and before any other file.
        For intCounter = 0 To intCurrentNumberOfStations
            If strStationName(intCounter) = strStationNameSaved Then
                intCurrentStationIndex = intCounter
                Exit For
            End If
        Next


        '----------BOM Part
        FileName = "c:\PlantWatchConfig\pwBOMPart.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        ' A part record is seven lines: name, description, company, and four flag lines (active,
        ' production, prototype, serialized). The flags are kept as the raw text from the file,
        ' with no conversion to Boolean here.
        MyReader = New System.IO.StreamReader(FileName)

        'Set number of parts to zero
        intCurrentNumberOfPartnumbers = 0

        '.ini file load
        newLine = MyReader.ReadLine
        Do Until newLine Is Nothing


            'Increment current number of parts
            intCurrentNumberOfPartnumbers = intCurrentNumberOfPartnumbers + 1


            strPartnumberName(intCurrentNumberOfPartnumbers) = newLine
            strPartnumberDescription(intCurrentNumberOfPartnumbers) = MyReader.ReadLine
            strPartnumberCompany(intCurrentNumberOfPartnumbers) = MyReader.ReadLine
            ' The flag values are not checked, so anything in the file, including a blank line, is
            ' stored unchanged for later code to interpret.
            strPartnumberIsActive(intCurrentNumberOfPartnumbers) = MyReader.ReadLine
            strPartnumberIsProduction(intCurrentNumberOfPartnumbers) = MyReader.ReadLine
            strPartnumberIsPrototype(intCurrentNumberOfPartnumbers) = MyReader.ReadLine
            strPartnumberIsSerialized(intCurrentNumberOfPartnumbers) = MyReader.ReadLine


            newLine = MyReader.ReadLine
        Loop


        'Close File
        MyReader.Close()

        '----------BOM Part Subparts
        FileName = "c:\PlantWatchConfig\pwBOMsubpart.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        ' A subpart record is three lines. The first line names the parent part, so one part can
        ' have any number of subpart records placed anywhere in the file. The subpart name and the
        ' quantity, kept as text, follow.
        MyReader = New System.IO.StreamReader(FileName)

        'Set number of subparts to zero
        intCurrentNumberOfPartnumberSubparts = 0

        '.ini file load
        newLine = MyReader.ReadLine
        Do Until newLine Is Nothing


            'Increment current number of subparts
            intCurrentNumberOfPartnumberSubparts = intCurrentNumberOfPartnumberSubparts + 1


            ' The record's first line is the parent part name rather than the subpart's own name,
            ' yet it still serves as the end-of-file test.
            strPartnumberSubpartPartAssociation(intCurrentNumberOfPartnumberSubparts) = newLine
            strPartnumberSubpart(intCurrentNumberOfPartnumberSubparts) = MyReader.ReadLine
            strPartnumberSubpartQuantity(intCurrentNumberOfPartnumberSubparts) = MyReader.ReadLine

            newLine = MyReader.ReadLine
        Loop


        'Close File
        MyReader.Close()

        '----------BOM Part Attribute
        FileName = "c:\PlantWatchConfig\pwBOMAttribute.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        ' An attribute record is three lines: the part it belongs to, then the attribute name and
        ' description. A part may own several records, linked only through the matching part name
        ' text.
        MyReader = New System.IO.StreamReader(FileName)

        'Set number of part attributes to zero
        intCurrentNumberOfPartnumberAttributes = 0

        '.ini file load
        newLine = MyReader.ReadLine
        Do Until newLine Is Nothing


            'Increment current number of part attributes
            intCurrentNumberOfPartnumberAttributes = intCurrentNumberOfPartnumberAttributes + 1


            strPartnumberAttributePartAssociation(intCurrentNumberOfPartnumberAttributes) = newLine
            strPartnumberAttributeName(intCurrentNumberOfPartnumberAttributes) = MyReader.ReadLine
            strPartnumberAttributeDescription(intCurrentNumberOfPartnumberAttributes) = MyReader.ReadLine

            newLine = MyReader.ReadLine
        Loop


        'Close File
        MyReader.Close()

        '----------Routes
        FileName = "c:\PlantWatchConfig\pwRtEf_Routes.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        ' A route record is three lines: name, description and version. The version is stored as
        ' text.
        MyReader = New System.IO.StreamReader(FileName)

        'Set number of routes to zero
        intCurrentNumberOfRtEf_Routes = 0

        '.ini file load
        newLine = MyReader.ReadLine
        Do Until newLine Is Nothing


            'Increment current number of routes
            intCurrentNumberOfRtEf_Routes = intCurrentNumberOfRtEf_Routes + 1


            strRtEf_Route_Name(intCurrentNumberOfRtEf_Routes) = newLine
            strRtEf_Route_Desc(intCurrentNumberOfRtEf_Routes) = MyReader.ReadLine
            strRtEf_Route_Version(intCurrentNumberOfRtEf_Routes) = MyReader.ReadLine

            newLine = MyReader.ReadLine
        Loop


        'Close File
        MyReader.Close()
        '----------Operations
        FileName = "c:\PlantWatchConfig\pwRtEf_Operations.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        ' An operation record is only two lines, name and description. A three-line record written
        ' here would shift every later operation by one line.
        MyReader = New System.IO.StreamReader(FileName)

        'Set number of operations to zero
        intCurrentNumberOfRtEf_Operations = 0

        '.ini file load
        newLine = MyReader.ReadLine
        Do Until newLine Is Nothing


            'Increment current number of operations
            intCurrentNumberOfRtEf_Operations = intCurrentNumberOfRtEf_Operations + 1


            strRtEf_Operation_Name(intCurrentNumberOfRtEf_Operations) = newLine
            strRtEf_Operation_Desc(intCurrentNumberOfRtEf_Operations) = MyReader.ReadLine

            newLine = MyReader.ReadLine
        Loop


        'Close File
        MyReader.Close()
        '----------RouteOps
        FileName = "c:\PlantWatchConfig\pwRtEf_RouteOps.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        ' A route operation record is eleven lines, so a 22-line file gives two route operations.
        ' The route, operation and station are stored by name, and the cycle time and the five
        ' transfer settings after it are kept as text.
        MyReader = New System.IO.StreamReader(FileName)

        'Set number of route operations to zero
        intCurrentNumberOfRtEf_RouteOps = 0

        '.ini file load
        newLine = MyReader.ReadLine
        Do Until newLine Is Nothing


            'Increment current number of route operations
            intCurrentNumberOfRtEf_RouteOps = intCurrentNumberOfRtEf_RouteOps + 1


            strRtEf_RouteOp_Name(intCurrentNumberOfRtEf_RouteOps) = newLine
            strRtEf_RouteOp_Desc(intCurrentNumberOfRtEf_RouteOps) = MyReader.ReadLine
            ' These three name lines tie the route operation to entries in the route, operation
            ' and station arrays. Those links exist only as matching text, and nothing here checks
            ' that the names exist.
            strRtEf_RouteOp_RouteName(intCurrentNumberOfRtEf_RouteOps) = MyReader.ReadLine
            strRtEf_RouteOp_OperationName(intCurrentNumberOfRtEf_RouteOps) = MyReader.ReadLine
            strRtEf_RouteOp_StationName(intCurrentNumberOfRtEf_RouteOps) = MyReader.ReadLine
            strRtEf_RouteOp_CycleTime(intCurrentNumberOfRtEf_RouteOps) = MyReader.ReadLine
            strRtEf_RouteOp_XToScrap(intCurrentNumberOfRtEf_RouteOps) = MyReader.ReadLine
            strRtEf_RouteOp_XToNewRoute(intCurrentNumberOfRtEf_RouteOps) = MyReader.ReadLine
            strRtEf_RouteOp_XFromOtherRoute(intCurrentNumberOfRtEf_RouteOps) = MyReader.ReadLine
            strRtEf_RouteOp_XFromOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = MyReader.ReadLine
            strRtEf_RouteOp_XOutOfRoute(intCurrentNumberOfRtEf_RouteOps) = MyReader.ReadLine
            newLine = MyReader.ReadLine
        Loop


        'Close File
        MyReader.Close()


        '----------SourceOPs
        FileName = "c:\PlantWatchConfig\pwRtEf_SourceOps.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        ' A source operation record is two lines: the route operation it belongs to, then the
        ' source operation. One route operation can therefore have several source records.
        MyReader = New System.IO.StreamReader(FileName)

        'Set number of source operations to zero
        intCurrentNumberOfRtEf_SourceOps = 0

        '.ini file load
        newLine = MyReader.ReadLine
        Do Until newLine Is Nothing


            'Increment current number of source operations
            intCurrentNumberOfRtEf_SourceOps = intCurrentNumberOfRtEf_SourceOps + 1


            strRtEf_SourceOp_AssociatedRouteOp(intCurrentNumberOfRtEf_SourceOps) = newLine
            strRtEf_SourceOp(intCurrentNumberOfRtEf_SourceOps) = MyReader.ReadLine

            newLine = MyReader.ReadLine
        Loop


        'Close File
        MyReader.Close()

        FileName = "c:\PlantWatchConfig\pwServerConnections.txt"
        ' Dir returns an empty string when no file matches, so a missing server connection file
        ' skips this block. The four network client settings then keep whatever values they held
        ' before the call.
        If Dir(FileName, FileAttribute.Normal) <> "" Then

            modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
            MyReader = New System.IO.StreamReader(FileName)

            'Load Server Connection File
            strNetworkClient_Enabled = MyReader.ReadLine
            strNetworkClient_Server_IPAddress = MyReader.ReadLine
            strNetworkClient_Server_TransmitPort = MyReader.ReadLine
            strNetworkClient_Server_ReceivePort = MyReader.ReadLine

            'Close File
            MyReader.Close()
        End If


        FileName = "c:\PlantWatchConfig\pwDebugLoggingSetup.txt"
        ' Optional in the same way. When the file is absent, the eight logging switches keep their
        ' previous values. When it is present, all eight lines are read in order and stored as
        ' text.
        If Dir(FileName, FileAttribute.Normal) <> "" Then
            modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
            MyReader = New System.IO.StreamReader(FileName)

            strLogging_Enabled = MyReader.ReadLine
            strLogging_KeepLogFileOpen = MyReader.ReadLine
            strLogging_LogicChart_Enabled = MyReader.ReadLine
            strLogging_DetailedLogicChart_Enabled = MyReader.ReadLine
            strLogging_Stack_Enabled = MyReader.ReadLine
            strLogging_Device_Enabled = MyReader.ReadLine
            strLogging_Variable_Enabled = MyReader.ReadLine
            strLogging_NetworkClient_Enabled = MyReader.ReadLine
            MyReader.Close()

        End If

        FileName = "c:\PlantWatchConfig\pwUsers.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        ' Unlike the files checked with Dir, a missing users file raises an error here and ends
        ' the load through ErrorFound.
        MyReader = New System.IO.StreamReader(FileName)


        'Load Users
        strTemp = MyReader.ReadLine
        ' The first line is read and discarded. The second line must be the user count; CInt
        ' raises an error if it is not numeric. Each user takes 3 + 10 = 13 lines, so a count of 2
        ' reads exactly 26 more lines, whatever the file actually contains.
        strTemp = MyReader.ReadLine
        intCurrentNumberOf_SecurityUsers = CInt(strTemp)

        For intCounter = 1 To intCurrentNumberOf_SecurityUsers
            ' The name, password and timeout period are stored exactly as read, with no conversion
            ' or checking of the timeout value.
            Security_User_Name(intCounter) = MyReader.ReadLine
            Security_User_Password(intCounter) = MyReader.ReadLine
            Security_User_TimeoutPeriod(intCounter) = MyReader.ReadLine

            ' Every user has exactly ten level lines. Blank lines are still read so the position
            ' in the file stays correct, but only non-empty lines are counted. A line missing at
            ' end of file comes back as Nothing, which Visual Basic treats as equal to an empty
            ' string, so it is not counted. Example: Operator, Supervisor and eight blank lines
            ' give a count of 2. The count does not say which of the ten slots are filled.
            intCounter3 = 0
            For intCounter2 = 1 To 10
                Security_User_AssignedLevels(intCounter, intCounter2) = MyReader.ReadLine
                If Security_User_AssignedLevels(intCounter, intCounter2) <> "" Then
                    intCounter3 = intCounter3 + 1
                End If
            Next
            Security_User_NumberOfAssignedLevels(intCounter) = intCounter3
        Next

        'Close File
        MyReader.Close()

        FileName = "c:\PlantWatchConfig\pwSecurityLevels.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        MyReader = New System.IO.StreamReader(FileName)

        ' This file always holds ten fixed name and description pairs, so 20 lines are read no
        ' matter how many levels are in use.
        intNumberOfUsedSecuritylevels = 0


        'Load Security Levels
        For intCounter = 1 To 10
            Security_Level_Name(intCounter) = MyReader.ReadLine
            Security_Level_Description(intCounter) = MyReader.ReadLine
            ' A level is counted as used when its name line is non-empty. Gaps are allowed, so
            ' names in slots 1 and 5 give a count of 2, not 5.
            If Security_Level_Name(intCounter) <> "" Then
                intNumberOfUsedSecuritylevels = intNumberOfUsedSecuritylevels + 1
            End If
        Next

        'Close File
        MyReader.Close()

        FileName = "c:\PlantWatchConfig\pwScreenDefaults.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        ' The debug text above is set before the existence check, so it names this file even when
        ' the file is absent. In that case the block is skipped and the sixteen screen default
        ' values keep their previous contents.
        If Dir(FileName, FileAttribute.Normal) <> "" Then


            MyReader = New System.IO.StreamReader(FileName)

            ' Sizes, colours, font names, font sizes and bold flags are all stored as text in the
            ' order the file lists them: resolution and full-screen setting, then four main form
            ' colours, then three fonts of three lines each.
            strGUIResolutionWidth = MyReader.ReadLine
            strGUIResolutionHeight = MyReader.ReadLine
            strGUIFullScreenResolution = MyReader.ReadLine
            strGUIMainFormFGColor = MyReader.ReadLine
            strGUIMainFormBGColor = MyReader.ReadLine
            strGUIMainFormButtonFGColor = MyReader.ReadLine
            strGUIMainFormButtonBGColor = MyReader.ReadLine
            strGUISmallFontName = MyReader.ReadLine
            strGUISmallFontSize = MyReader.ReadLine
            strGUISmallFontBold = MyReader.ReadLine
            strGUIMediumFontName = MyReader.ReadLine
            strGUIMediumFontSize = MyReader.ReadLine
            strGUIMediumFontBold = MyReader.ReadLine
            strGUILargeFontName = MyReader.ReadLine
            strGUILargeFontSize = MyReader.ReadLine
            strGUILargeFontBold = MyReader.ReadLine

            'Close File
            MyReader.Close()
        End If

        FileName = "c:\PlantWatchConfig\pwLogic.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        ' The logic file is required. If it cannot be opened, the load ends here through
        ' ErrorFound, and devices, variables and later files are not read.
        MyReader = New System.IO.StreamReader(FileName)
        'Set number of logics to zero
        intCurrentNumberOfLogics = 0


        'Load Logics
        newLine = MyReader.ReadLine
        ' A logic chart is seven header lines followed by exactly thirty cells. The chart's name
        ' line is the end-of-file test, so every chart record contains all thirty cells even when
        ' some are unused.
        Do Until newLine Is Nothing


            'Increment current number of logics
            intCurrentNumberOfLogics = intCurrentNumberOfLogics + 1

            ' The header also holds the station, the associated device name, and the control
            ' character enable, prefix and suffix settings, all stored as text.
            strLogicName(intCurrentNumberOfLogics) = newLine
            strLogicDescription(intCurrentNumberOfLogics) = MyReader.ReadLine
            strLogicStation(intCurrentNumberOfLogics) = MyReader.ReadLine
            strLogicAssociatedDeviceName(intCurrentNumberOfLogics) = MyReader.ReadLine
            strLogicControlCharsEnabled(intCurrentNumberOfLogics) = MyReader.ReadLine
            strLogicControlCharsPrefix(intCurrentNumberOfLogics) = MyReader.ReadLine
            strLogicControlCharsSuffix(intCurrentNumberOfLogics) = MyReader.ReadLine


            ' Each of the thirty cells starts with one line that is read into strTemp and
            ' discarded, followed by the name, description and type. The type string chooses at
            ' most one of the blocks below, and each block reads its own fixed number of extra
            ' lines. A type that matches no block reads nothing further, so the following line is
            ' taken as the next cell's discarded line.
            For intCounter2 = 1 To 30
                strTemp = MyReader.ReadLine
                strLogicCellName(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                strLogicCellDescription(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                ' The type is tested against every block in turn. The names are all different, so
                ' at most one block runs for a cell, and the order of the blocks does not affect
                ' what is read.
                strLogicCellType(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine


                'Start of If for Action Birth
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "ActionBirth" Then

                    'Add new items
                    strLogicCell_Birth_PartNumber_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' An ActionBirth cell carries thirteen extra lines. Most values come as a
                    ' pair, a _Type line followed by the value line: part number, producer, and
                    ' serial number with its start index and length pairs. These are followed by
                    ' the lot quantity pair and the status variable name.
                    strLogicCell_Birth_PartNumber(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Birth_PartProducer_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Birth_PartProducer(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Birth_PartSerialNumber(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Birth_PartSerialNumber_ArrayLength(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                    strLogicCell_Birth_LotQuantity_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Birth_LotQuantity(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Birth_StatusVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                End If
                'End if for Action Birth

                'Start of If for Action LotManagement
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "ActionLotManagement" Then

                    'Add new items
                    strLogicCell_LotManagement_PartNumber_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' An ActionLotManagement cell carries twelve extra lines: four type and value
                    ' pairs (part number, producer, serial number, lot quantity), then action,
                    ' auto-birth, result variable and status variable lines.
                    strLogicCell_LotManagement_PartNumber(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_LotManagement_PartProducer_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_LotManagement_PartProducer(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_LotManagement_PartSerialNumber_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_LotManagement_PartSerialNumber(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_LotManagement_LotQuantity_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_LotManagement_LotQuantity(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_LotManagement_Action(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_LotManagement_AutoBirth(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_LotManagement_ResultVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_LotManagement_StatusVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                End If
                'End if for Action LotManagement

                'Start of If for Action ConsumeMaterial
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "ActionConsumeMaterial" Then

                    'Add new items
                    strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' An ActionConsumeMaterial cell carries fourteen extra lines: eight for the
                    ' consumed material (part number pair, serial number pair, and the serial
                    ' start index and length pairs), the BOM check line, part number and serial
                    ' number pairs for the parent, and the status variable.
                    strLogicCell_Consume_ConsumedMaterial_PartNumber(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Consume_BOMCheck(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Consume_Parent_PartNumber_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Consume_Parent_PartNumber(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Consume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Consume_Parent_SerialNumber(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Consume_StatusVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                End If
                'End if for Action Consume

                'Start of If for Action UnconsumeMaterial
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "ActionUnconsumeMaterial" Then

                    'Add new items
                    strLogicCell_Unconsume_Mode(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' An ActionUnconsumeMaterial cell carries ten extra lines. The mode line comes
                    ' first, ahead of the pairs, followed by part number and serial number pairs
                    ' for the unconsumed material, then the same pairs for the parent, then the
                    ' status variable.
                    strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Unconsume_Parent_PartNumber_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Unconsume_Parent_PartNumber(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Unconsume_Parent_SerialNumber_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Unconsume_Parent_SerialNumber(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Unconsume_StatusVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine




                End If
                'End if for Action Unconsume

                'Start of If for Action CollectDatapoint
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "ActionCollectDataPoint" Then

                    'Add new items
                    strLogicCell_CollectDataPoint_Value_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' An ActionCollectDataPoint cell carries seventeen extra lines: value and
                    ' name, each with its own start index and length pairs (six lines each), then
                    ' part number and serial number pairs, then the status variable.
                    strLogicCell_CollectDataPoint_Value(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayStartIndex(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayLength_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_CollectDataPoint_Value_ArrayLength(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_CollectDataPoint_Name_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_CollectDataPoint_Name(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayStartIndex(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayLength_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_CollectDataPoint_Name_ArrayLength(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_CollectDataPoint_PartNumber_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_CollectDataPoint_PartNumber(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_CollectDataPoint_PartSerialNumber_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_CollectDataPoint_PartSerialNumber(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_CollectDataPoint_StatusVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine




                End If
                'End if for Action CollectDatapoint

                'Start of If for Action PartXfer
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "ActionPartXfer" Then

                    'Add new items
                    strLogicCell_PartXfer_XferType(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' An ActionPartXfer cell carries ten extra lines: transfer type, two check
                    ' flags, and the route and route operation names, then part number and serial
                    ' number pairs and the status variable. The route and route operation are
                    ' stored by name.
                    strLogicCell_PartXfer_CheckCurrentLocation(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_PartXfer_CheckPartRouteAccess(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_PartXfer_Route(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_PartXfer_RouteOp(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                    strLogicCell_PartXfer_PartNumber_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_PartXfer_PartNumber(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_PartXfer_PartSerialNumber_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_PartXfer_PartSerialNumber(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_PartXfer_StatusVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                End If
                'End if for Action PartXfer

                'Start of If for If cell
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "If" Then
                    'Add new items
                    strLogicCell_If_Source_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' An If cell carries seven extra lines: source pair, compare operator, two
                    ' variable names for contains start position and instance count, and
                    ' compared-to pair.
                    strLogicCell_If_Source_(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_If_CompareOperator(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_If_ContainsStartPositionVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_If_ContainsInstanceCountVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_If_ComparedTo_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_If_ComparedTo(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                End If
                'End if for If

                'Start of If for IfThen cell
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "IfThen" Then
                    'Add new items
                    strLogicCell_IfThen_Source_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' An IfThen cell carries nine extra lines: source pair, compare operator and
                    ' compared-to pair for the test, then result source pair, result operator and
                    ' output variable.
                    strLogicCell_IfThen_Source_(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_IfThen_CompareOperator(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_IfThen_ComparedTo_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_IfThen_ComparedTo(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_IfThen_ResultSource_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_IfThen_ResultSource_(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_IfThen_ResultOperator(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_IfThen_ResultOutputVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                End If
                'End if for IfThen

                'Start of If for Math
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "Math" Then

                    'Add new items
                    strLogicCell_Math_Source_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' A Math cell carries twelve extra lines: a source pair with an array index
                    ' pair, a second source pair, the operator, the target variable with its array
                    ' index pair, and the clear start index and length.
                    strLogicCell_Math_Source(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Math_Source_ArrayIndex_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Math_Source_ArrayIndex(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Math_Source2_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Math_Source2(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Math_Operator(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Math_Variable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Math_Variable_ArrayIndex_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Math_Variable_ArrayIndex(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Math_ClearStartIndex(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Math_ClearLength(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                End If
                'End if for Action Math

                'Start of If for FileManager
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "FileManager" Then

                    'Add new items
                    strLogicCell_FileManager_SourcePrefix_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' A FileManager cell carries twenty-one extra lines: prefix, body and suffix
                    ' pairs for the source (six lines) and for the destination (six lines), then
                    ' operator, directory search pattern and status variable, then the result
                    ' variable with its start index and length pairs (six lines).
                    strLogicCell_FileManager_SourcePrefix(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_FileManager_Source_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_FileManager_Source(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_FileManager_SourceSuffix_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_FileManager_SourceSuffix(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                    strLogicCell_FileManager_DestPrefix_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_FileManager_DestPrefix(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_FileManager_Dest_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_FileManager_Dest(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_FileManager_DestSuffix_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_FileManager_DestSuffix(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                    strLogicCell_FileManager_Operator(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_FileManager_DirSearchPattern(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_FileManager_StatusVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                    strLogicCell_FileManager_ResultVariable_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_FileManager_ResultVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_FileManager_ResultVariable_ArrayLength(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                End If
                'End if for Action FileManager

                'Start of If for DBBrowser
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "DBBrowser" Then
                    ' CurrentNumberOfDBBrowsers numbers DBBrowser cells across all charts in
                    ' reading order. This routine never sets it to zero, so numbering continues
                    ' from its value on entry. Assuming the counter was 0 on entry, the second
                    ' DBBrowser found, in chart 3 cell 5, gets ChildIndex(3,5) = 2,
                    ' AssociatedLogicChart(2) = 3 and AssociatedLogicCell(2) = 5, and its children
                    ' are stored at (2, 1..n).
                    CurrentNumberOfDBBrowsers = CurrentNumberOfDBBrowsers + 1
                    strLogicCell_DBBrowser_ChildIndex(intCurrentNumberOfLogics, intCounter2) = CurrentNumberOfDBBrowsers

                    strLogicCell_DBBrowser_AssociatedLogicChart(CurrentNumberOfDBBrowsers) = intCurrentNumberOfLogics
                    strLogicCell_DBBrowser_AssociatedLogicCell(CurrentNumberOfDBBrowsers) = intCounter2

                    ' A DBBrowser cell carries twelve lines before its children: connection,
                    ' database, table, command, the array switch with start and length pairs, the
                    ' result variable switch and name, and finally the child count.
                    strLogicCell_DBBrowser_DatabaseConnection(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_DBBrowser_Database(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_DBBrowser_Table(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_DBBrowser_Command(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_DBBrowser_ArraysAreUsed(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_DBBrowser_ArrayStart_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_DBBrowser_ArrayStart_Value(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_DBBrowser_ArrayLength_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_DBBrowser_ArrayLength_Value(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_DBBrowser_UseResultVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_DBBrowser_ResultVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' Assigning the stored count to the Integer counter converts the text, so a
                    ' blank or non-numeric count raises an error and ends the load through
                    ' ErrorFound. A count of 0 skips the loop. Each child is six lines, stored
                    ' under the DBBrowser number rather than under chart and cell, so a count of 3
                    ' reads 18 more lines.
                    intCounter3 = strLogicCell_DBBrowser_ChildCount(intCurrentNumberOfLogics, intCounter2)
                    For intCounter4 = 1 To intCounter3
                        strLogicCell_DBBrowserChild_Variable(CurrentNumberOfDBBrowsers, intCounter4) = MyReader.ReadLine
                        strLogicCell_DBBrowserChild_Column(CurrentNumberOfDBBrowsers, intCounter4) = MyReader.ReadLine
                        strLogicCell_DBBrowserChild_ColumnType(CurrentNumberOfDBBrowsers, intCounter4) = MyReader.ReadLine
                        strLogicCell_DBBrowserChild_ColumnLength(CurrentNumberOfDBBrowsers, intCounter4) = MyReader.ReadLine
                        strLogicCell_DBBrowserChild_Operator(CurrentNumberOfDBBrowsers, intCounter4) = MyReader.ReadLine
                        strLogicCell_DBBrowserChild_Condition(CurrentNumberOfDBBrowsers, intCounter4) = MyReader.ReadLine
                    Next
                End If


                'Start of If for StoredProcedure
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "StoredProcedure" Then
                    ' Stored procedure cells get their own running number, which works like the
                    ' DBBrowser number: the cell records it as its child index, and the number
                    ' records the chart and cell it came from. This counter is also not reset in
                    ' this routine.
                    intCurrentNumberOfStoredProcedures = intCurrentNumberOfStoredProcedures + 1
                    strLogicCell_StoredProcedure_ChildIndex(intCurrentNumberOfLogics, intCounter2) = intCurrentNumberOfStoredProcedures

                    strLogicCell_StoredProcedure_AssociatedLogicChart(intCurrentNumberOfStoredProcedures) = intCurrentNumberOfLogics
                    strLogicCell_StoredProcedure_AssociatedLogicCell(intCurrentNumberOfStoredProcedures) = intCounter2

                    ' Five header lines: connection, procedure name, input count, result count and
                    ' status. Both counts must be read before the child lines, because they decide
                    ' how many child lines follow.
                    strLogicCell_StoredProcedure_DatabaseConnection(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_StoredProcedure_Name(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_StoredProcedure_Status(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                    ' Each input is five lines and each result is three lines, both stored under
                    ' the stored procedure number. Example: two inputs and one result read 5 + 10
                    ' + 3 = 18 lines after the cell's four common lines. A non-numeric count
                    ' raises an error when it is converted for the loop bound.
                    intCounter3 = strLogicCell_StoredProcedure_NumberOfInputs(intCurrentNumberOfLogics, intCounter2)
                    For intCounter4 = 1 To intCounter3
                        strLogicCell_StoredProcedureChild_Input_Name(intCurrentNumberOfStoredProcedures, intCounter4) = MyReader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataSourceType(intCurrentNumberOfStoredProcedures, intCounter4) = MyReader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataSource(intCurrentNumberOfStoredProcedures, intCounter4) = MyReader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataType(intCurrentNumberOfStoredProcedures, intCounter4) = MyReader.ReadLine
                        strLogicCell_StoredProcedureChild_Input_DataLength(intCurrentNumberOfStoredProcedures, intCounter4) = MyReader.ReadLine
                    Next
                    intCounter3 = strLogicCell_StoredProcedure_NumberOfResults(intCurrentNumberOfLogics, intCounter2)
                    For intCounter4 = 1 To intCounter3
                        strLogicCell_StoredProcedureChild_Result_Name(intCurrentNumberOfStoredProcedures, intCounter4) = MyReader.ReadLine
                        strLogicCell_StoredProcedureChild_Result_DataType(intCurrentNumberOfStoredProcedures, intCounter4) = MyReader.ReadLine
                        strLogicCell_StoredProcedureChild_Result_Variable(intCurrentNumberOfStoredProcedures, intCounter4) = MyReader.ReadLine
                    Next
                End If


                'Start of If for PrintBarcode
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "PrintBarcode" Then
                    ' Barcode print cells are numbered the same way, with a running count, a child
                    ' index in the cell, and chart and cell back-references, all used by the field
                    ' arrays below.
                    intCurrentNumberOfPrintBarCodes = intCurrentNumberOfPrintBarCodes + 1
                    strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, intCounter2) = intCurrentNumberOfPrintBarCodes

                    strLogicCell_PrintBarcode_AssociatedLogicChart(intCurrentNumberOfPrintBarCodes) = intCurrentNumberOfLogics
                    strLogicCell_PrintBarcode_AssociatedLogicCell(intCurrentNumberOfPrintBarCodes) = intCounter2

                    strLogicCell_PrintBarcode_PrinterName(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                    ' intChildIndex is read back from the value just stored, so it equals
                    ' intCurrentNumberOfPrintBarCodes. It is used to store the field lines below.
                    intChildIndex = strLogicCell_PrintBarcode_ChildIndex(intCurrentNumberOfLogics, intCounter2)

                    intCounter3 = strLogicCell_PrintBarcode_NumberOfFields(intCurrentNumberOfLogics, intCounter2)
                    For intCounter4 = 1 To intCounter3


                        ' Every field has six common lines, followed by extra lines chosen by
                        ' field type: Text 4, Data Matrix 8, Code 39 5, Box 5, and any other type
                        ' none. Example: a Text field followed by a Box field reads 10 + 11 = 21
                        ' lines. The type names must match exactly, including the space in Data
                        ' Matrix and in Code 39.
                        strLogicCell_PrintBarcodeChild_FieldName(intChildIndex, intCounter4) = MyReader.ReadLine
                        strLogicCell_PrintBarcodeChild_FieldType(intChildIndex, intCounter4) = MyReader.ReadLine
                        strLogicCell_PrintBarcodeChild_PositionX(intChildIndex, intCounter4) = MyReader.ReadLine
                        strLogicCell_PrintBarcodeChild_PositionY(intChildIndex, intCounter4) = MyReader.ReadLine
                        strLogicCell_PrintBarcodeChild_SourceType(intChildIndex, intCounter4) = MyReader.ReadLine
                        strLogicCell_PrintBarcodeChild_Source(intChildIndex, intCounter4) = MyReader.ReadLine

                        If strLogicCell_PrintBarcodeChild_FieldType(intChildIndex, intCounter4) = "Text" Then

                            strLogicCell_PrintBarcodeChild_Text_FontName(intChildIndex, intCounter4) = MyReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Orientation(intChildIndex, intCounter4) = MyReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Height(intChildIndex, intCounter4) = MyReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Text_Width(intChildIndex, intCounter4) = MyReader.ReadLine

                        End If
                        'End if for Text

                        If strLogicCell_PrintBarcodeChild_FieldType(intChildIndex, intCounter4) = "Data Matrix" Then
                            strLogicCell_PrintBarcodeChild_DMX_Orientation(intChildIndex, intCounter4) = MyReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_CellHeight(intChildIndex, intCounter4) = MyReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_ECC(intChildIndex, intCounter4) = MyReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_Columns(intChildIndex, intCounter4) = MyReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_Rows(intChildIndex, intCounter4) = MyReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_CharSet(intChildIndex, intCounter4) = MyReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_NonPrintableFlag(intChildIndex, intCounter4) = MyReader.ReadLine
                            strLogicCell_PrintBarcodeChild_DMX_AspectRatio(intChildIndex, intCounter4) = MyReader.ReadLine
                        End If
                        ' End if for DMX

                        If strLogicCell_PrintBarcodeChild_FieldType(intChildIndex, intCounter4) = "Code 39" Then

                            strLogicCell_PrintBarcodeChild_C39_Orientation(intChildIndex, intCounter4) = MyReader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_CheckDigit(intChildIndex, intCounter4) = MyReader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_Height(intChildIndex, intCounter4) = MyReader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_PrintText(intChildIndex, intCounter4) = MyReader.ReadLine
                            strLogicCell_PrintBarcodeChild_C39_PrintTextAbove(intChildIndex, intCounter4) = MyReader.ReadLine

                        End If
                        'End if for Code 39

                        If strLogicCell_PrintBarcodeChild_FieldType(intChildIndex, intCounter4) = "Box" Then

                            strLogicCell_PrintBarcodeChild_Box_Width(intChildIndex, intCounter4) = MyReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_Height(intChildIndex, intCounter4) = MyReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_LineThickness(intChildIndex, intCounter4) = MyReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_LineColor(intChildIndex, intCounter4) = MyReader.ReadLine
                            strLogicCell_PrintBarcodeChild_Box_CornerRoundness(intChildIndex, intCounter4) = MyReader.ReadLine
                        End If

                    Next
                End If
                'End if for PrintBarcode

                'Start of If for Network Print
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "NetworkPrint" Then
                    ' Network print cells are counted, but no child index or back-reference is
                    ' stored. Their three lines (printer name and source pair) are kept under
                    ' chart and cell like the other cell types.
                    intCurrentNumberOfPrintNetwork = intCurrentNumberOfPrintNetwork + 1
                    strLogicCell_Network_PrinterName(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Network_Printer_SourceType(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_Network_Printer_SourceData(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                End If
                'End if for NetworkPrint

                'Start of If for subString
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "SubString" Or strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "SubString" Then

                    'Add new items
                    strLogicCell_SubString_Source_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' A SubString cell carries seven extra lines: source pair, start character
                    ' pair, length pair, and the destination variable.
                    strLogicCell_SubString_Source(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_SubString_StartChar_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_SubString_StartChar(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                    strLogicCell_SubString_Length_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_SubString_Length(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_SubString_Dest(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                End If


                'Start of If for List
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "List" Then

                    'Add new items
                    strLogicCell_List_Source_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' A List cell carries eight extra lines: source pair, default value pair,
                    ' operation, array variable, length and output variable.
                    strLogicCell_List_Source(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_List_DefaultValue_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_List_DefaultValue(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_List_Operation(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_List_ArrayVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_List_Length(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_List_OutputVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                End If
                'End if for List

                'Start of If for Write To Device
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "ActionWriteToDevice" Then

                    'Add new items
                    strLogicCell_WriteToDevice_Prefix_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' An ActionWriteToDevice cell carries eight extra lines: prefix, source and
                    ' suffix pairs, the add-CRLF switch, and the target device name.
                    strLogicCell_WriteToDevice_Prefix(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToDevice_Source_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToDevice_Source(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToDevice_Suffix_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToDevice_Suffix(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToDevice_Addcrlf(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToDevice_Device(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                End If
                'End if for Write To Device

                'start of write to opc if
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "ActionWriteToOPC" Then

                    'Add new items
                    strLogicCell_WriteToOPC_Prefix_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' An ActionWriteToOPC cell carries nine extra lines: prefix, source and suffix
                    ' pairs, then the OPC server name, its description and the item address.
                    strLogicCell_WriteToOPC_Prefix(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToOPC_Source_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToOPC_Source(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToOPC_Suffix_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToOPC_Suffix(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                    strLogicCell_WriteToOPC_ServerName(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToOPC_ServerDesc(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToOPC_ItemAddress(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                End If
                'end of write to opc if

                'start of write to io if
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "ActionWriteToIO" Then

                    'Add new items
                    strLogicCell_WriteToIO_Source_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' An ActionWriteToIO cell carries five extra lines: source pair, then rack,
                    ' slot and output, all kept as text.
                    strLogicCell_WriteToIO_Source(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToIO_Rack(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToIO_Slot(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToIO_Output(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                End If
                'end of write to io if

                'Start of If for Write To File
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "ActionWriteToFile" Then
                    'Add new items
                    strLogicCell_WriteToFile_Value_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' An ActionWriteToFile cell carries ten extra lines: value pair, append
                    ' switch, type and value pairs for path, file name and extension, and the
                    ' add-CRLF switch.
                    strLogicCell_WriteToFile_Value(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToFile_Append(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToFile_FileSpecPath_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToFile_FileSpecPath(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFilename_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFilename(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFileextension_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_WriteToFile_FileSpecFileextension(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                    strLogicCell_WriteToFile_Addcrlf(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                End If
                'End if for Write To File

                'Start of If for Read From File
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "ActionReadFromFile" Then
                    'Add new items
                    strLogicCell_ReadFromFile_ResultVariable_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' An ActionReadFromFile cell carries twelve extra lines: the result variable
                    ' with its start index and length pairs, followed by path, file name and
                    ' extension pairs.
                    strLogicCell_ReadFromFile_ResultVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_ReadFromFile_ResultVariable_ArrayLength(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecPath_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecPath(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFilename_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFilename(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFileextension_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_ReadFromFile_FileSpecFileextension(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine


                End If
                'End if for Read From File

                'Start of If for Trigger Exe
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "ActionTriggerExe" Then
                    'Add new items
                    strLogicCell_TriggerExe_Path_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' An ActionTriggerExe cell carries ten extra lines: path pair, name pair,
                    ' extension, window style, argument pair, result variable switch and result
                    ' variable name.
                    strLogicCell_TriggerExe_Path(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_TriggerExe_Name_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_TriggerExe_Name(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_TriggerExe_Extension(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_TriggerExe_WindowStyle(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                    strLogicCell_TriggerExe_Argument_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_TriggerExe_Argument(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                    strLogicCell_TriggerExe_UseResultVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_TriggerExe_ResultVariable(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine

                End If
                'End if for Trigger Exe

                'Start of If for Screen Control
                If strLogicCellType(intCurrentNumberOfLogics, intCounter2) = "ScreenControl" Then

                    'Add new items
                    strLogicCell_ScreenControl_Action(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    ' A ScreenControl cell carries three extra lines: action and source pair.
                    strLogicCell_ScreenControl_Source_Type(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                    strLogicCell_ScreenControl_Source(intCurrentNumberOfLogics, intCounter2) = MyReader.ReadLine
                End If
                'End if for ScreenControl


            Next

            ' The check runs after all thirty cells have been read, so the chart's lines are
            ' consumed even if the chart is then dropped. When CheckForDuplicateLogicChartOnLoad
            ' returns True, a message names the chart and the count steps back by one. The next
            ' chart read then overwrites this slot.
            If (CheckForDuplicateLogicChartOnLoad(intCurrentNumberOfLogics, strLogicName(intCurrentNumberOfLogics))) Then

                ' MsgBox is modal, so loading waits until the user closes the message. Each
                ' duplicate chart produces its own message.
                MsgBox("Duplicate Logic Chart Name: {" & strLogicName(intCurrentNumberOfLogics) & "}")
                ' Only the chart count steps back. The DBBrowser, stored procedure, barcode and
                ' network print counters raised while reading the dropped chart keep their values,
                ' and their back-references still name this chart index, which the next chart
                ' reuses.
                intCurrentNumberOfLogics = intCurrentNumberOfLogics - 1

            End If

            newLine = MyReader.ReadLine
        Loop


        'Close File
        MyReader.Close()


        FileName = "c:\PlantWatchConfig\pwDevice.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        ' Device records have five common lines (name, description, type, station, disabled),
        ' followed by a type-specific block: Interval 1 line, Variable 2, Socket 13, COMPort 8,
        ' ReadFromFile 5, and any other type none.
        MyReader = New System.IO.StreamReader(FileName)
        'Set number of devices to zero
        intCurrentNumberOfDevices = 0

        '.ini file load
        newLine = MyReader.ReadLine
        Do Until newLine Is Nothing


            'Increment current number of devices
            intCurrentNumberOfDevices = intCurrentNumberOfDevices + 1


            strDeviceName(intCurrentNumberOfDevices) = newLine
            strDeviceDescription(intCurrentNumberOfDevices) = MyReader.ReadLine
            strDeviceType(intCurrentNumberOfDevices) = MyReader.ReadLine
            strDeviceStation(intCurrentNumberOfDevices) = MyReader.ReadLine
            strDeviceDisabled(intCurrentNumberOfDevices) = MyReader.ReadLine

            'Start Device Interval Specific data
            If strDeviceType(intCurrentNumberOfDevices) = "Interval" Then

                ' An interval device adds just one line, the interval in seconds, kept as text.
                strDevice_Interval_Sec(intCurrentNumberOfDevices) = MyReader.ReadLine

            End If
            'End Device Interval Specific data

            'Start Device Variable Specific data
            If strDeviceType(intCurrentNumberOfDevices) = "Variable" Then

                ' A variable-triggered device adds two lines: the variable it watches and the
                ' trigger-on-change-to-zero switch.
                strDevice_Variable_AssociatedVariable(intCurrentNumberOfDevices) = MyReader.ReadLine
                strDevice_Variable_TriggerOnChangetoZero(intCurrentNumberOfDevices) = MyReader.ReadLine

            End If
            'End Device Variable Specific data

            'Start Device Socket Specific data
            If strDeviceType(intCurrentNumberOfDevices) = "Socket" Then

                ' A socket device reads port and IP address, then three search methods (character
                ' count, prefix and suffix), then five command and status variable lines.
                strDevice_Socket_PortID(intCurrentNumberOfDevices) = MyReader.ReadLine
                strDevice_Socket_IPAddress(intCurrentNumberOfDevices) = MyReader.ReadLine

                strTemp = MyReader.ReadLine
                ' Only the text y sets a search method switch. Any other line, including yes or a
                ' blank line, stores False.
                If strTemp = "y" Then
                    bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = False
                End If

                strTemp = MyReader.ReadLine
                ' A non-numeric character count shows a message but does not stop loading. The
                ' device's count slot keeps whatever it held before, and reading continues with
                ' the next line, so the position in the file stays correct. IsNumeric rejects a
                ' blank line, so an empty count also triggers the message.
                If IsNumeric(strTemp) Then
                    intDevice_Socket_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfDevices) = CInt(strTemp)
                Else
                    MsgBox("error nonumeric searchmethodNumberOFChars count" & strTemp)
                End If

                strTemp = MyReader.ReadLine
                If strTemp = "y" Then
                    bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = False
                End If
                ' The prefix text is stored even when the prefix switch is off, because the line
                ' is always present in the record.
                strDevice_Socket_SearchMethodPrefix_Prefix(intCurrentNumberOfDevices) = MyReader.ReadLine

                strTemp = MyReader.ReadLine
                If strTemp = "y" Then
                    bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_Socket_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = False
                End If
                strDevice_Socket_SearchMethodSuffix_Suffix(intCurrentNumberOfDevices) = MyReader.ReadLine

                ' These five lines exist only for socket devices. COMPort devices have the same
                ' search method lines but no command and status variables.
                strDevice_Socket_UseCommandAndStatusVariables(intCurrentNumberOfDevices) = MyReader.ReadLine
                strDevice_Socket_StartCommandVariable(intCurrentNumberOfDevices) = MyReader.ReadLine
                strDevice_Socket_StopCommandVariable(intCurrentNumberOfDevices) = MyReader.ReadLine
                strDevice_Socket_StatusVariable(intCurrentNumberOfDevices) = MyReader.ReadLine
                strDevice_Socket_LastErrorMsgVariable(intCurrentNumberOfDevices) = MyReader.ReadLine
            End If
            'End Device Socket Specific data


            'Start COMPort Specific data
            If strDeviceType(intCurrentNumberOfDevices) = "COMPort" Then

                ' A COMPort device adds eight lines: port, port settings, and the same three
                ' search methods with the same y rule and numeric check as sockets.
                strDevice_COMPort_PortID(intCurrentNumberOfDevices) = MyReader.ReadLine
                strDevice_COMPort_PortSettings(intCurrentNumberOfDevices) = MyReader.ReadLine

                strTemp = MyReader.ReadLine
                If strTemp = "y" Then
                    bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodNumberOfChars_Used(intCurrentNumberOfDevices) = False
                End If

                strTemp = MyReader.ReadLine
                If IsNumeric(strTemp) Then
                    intDevice_COMPort_SearchMethodNumberOfChars_NumberOfChars(intCurrentNumberOfDevices) = CInt(strTemp)
                Else
                    MsgBox("error nonumeric searchmethodNumberOFChars count" & strTemp)
                End If

                strTemp = MyReader.ReadLine
                If strTemp = "y" Then
                    bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodPrefix_Used(intCurrentNumberOfDevices) = False
                End If
                strDevice_COMPort_SearchMethodPrefix_Prefix(intCurrentNumberOfDevices) = MyReader.ReadLine

                strTemp = MyReader.ReadLine
                If strTemp = "y" Then
                    bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = True
                Else
                    bolDevice_COMPort_SearchMethodSuffix_Used(intCurrentNumberOfDevices) = False
                End If
                strDevice_COMPort_SearchMethodSuffix_Suffix(intCurrentNumberOfDevices) = MyReader.ReadLine


            End If
            'End COMPort Specific data

            'Start of device ReadFromFile
            If strDeviceType(intCurrentNumberOfDevices) = "ReadFromFile" Then

                ' A file-reading device adds five lines: file specification, search method,
                ' compare-to value, scan rate and delete-after-read switch.
                strDevice_ReadFromFile_FileSpec(intCurrentNumberOfDevices) = MyReader.ReadLine
                strDevice_ReadFromFile_SearchMethod(intCurrentNumberOfDevices) = MyReader.ReadLine
                strDevice_ReadFromFile_CompareToValue(intCurrentNumberOfDevices) = MyReader.ReadLine
                strDevice_ReadFromFile_ScanRate(intCurrentNumberOfDevices) = MyReader.ReadLine
                strDevice_ReadFromFile_DeleteFileAfterRead(intCurrentNumberOfDevices) = MyReader.ReadLine

            End If
            'End of device ReadFromFile


            newLine = MyReader.ReadLine
        Loop


        'Close File
        MyReader.Close()

        FileName = "c:\PlantWatchConfig\pwVariable.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        MyReader = New System.IO.StreamReader(FileName)




        'Set number of variables to zero
        intCurrentNumberOfVars = 0

        '.ini file load
        newLine = MyReader.ReadLine
        Do Until newLine Is Nothing


            'Increment current number of variables
            intCurrentNumberOfVars = intCurrentNumberOfVars + 1
            ' Every variable record is nine lines. The array length, OPC group and address, and IO
            ' rack, slot and input lines are present for every variable, whatever its type.
            strVarName(intCurrentNumberOfVars) = newLine
            strVarDescription(intCurrentNumberOfVars) = MyReader.ReadLine
            strVarType(intCurrentNumberOfVars) = MyReader.ReadLine
            strVarArrayLength(intCurrentNumberOfVars) = MyReader.ReadLine
            strVarOPCGroupName(intCurrentNumberOfVars) = MyReader.ReadLine
            strVarOPCAddress(intCurrentNumberOfVars) = MyReader.ReadLine
            strVarIORack(intCurrentNumberOfVars) = MyReader.ReadLine
            strVarIOSlot(intCurrentNumberOfVars) = MyReader.ReadLine
            strVarIOInput(intCurrentNumberOfVars) = MyReader.ReadLine

            newLine = MyReader.ReadLine
        Loop


        'Close File
        MyReader.Close()

        ' Called only after the variable file has been read and intCurrentNumberOfVars holds its
        ' count, so it sees the variables loaded from the file.
        AddSystemVariables()

        ' The IO file is optional. If it is missing, a notice is shown instead of raising an
        ' error, and the rack and slot arrays keep their previous values.
        If Dir("c:\PlantWatchConfig\pwIO.txt", FileAttribute.Normal) <> "" Then

            FileName = "c:\PlantWatchConfig\pwIO.txt"
            modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
            MyReader = New System.IO.StreamReader(FileName)
            strTemp = MyReader.ReadLine
            ' The first line is the rack count, and CInt raises an error if it is not numeric.
            ' Each rack then has five settings and eight slot type lines, 13 lines per rack, so 2
            ' racks need 1 + 26 = 27 lines. Every value is trimmed of leading and trailing spaces
            ' before it is stored.
            intCurrentNumberOfRacks = CInt(strTemp)

            For intCounter = 1 To intCurrentNumberOfRacks
                strTemp = MyReader.ReadLine
                strIORackDisabled(intCounter) = Trim(strTemp)
                strTemp = MyReader.ReadLine
                strIORackNumber(intCounter) = Trim(strTemp)
                strTemp = MyReader.ReadLine
                strIORackIP(intCounter) = Trim(strTemp)
                strTemp = MyReader.ReadLine
                strIORackReadInputsPollRate(intCounter) = Trim(strTemp)
                strTemp = MyReader.ReadLine
                strIORackCommunicationTimeout(intCounter) = Trim(strTemp)

                ' Every rack always has exactly eight slot lines, including empty slots, so the
                ' next rack starts at a fixed position.
                For intCounter2 = 1 To 8
                    strTemp = MyReader.ReadLine
                    strIOSlotType(intCounter, intCounter2) = Trim(strTemp)
                Next
            Next


            'Close File
            MyReader.Close()
        Else
            ' MsgBox is modal, so loading pauses here until the notice is closed, then continues
            ' with the OPC groups file.
            MsgBox("Not an error, but no pwIo.txt file")
        End If


        FileName = "c:\PlantWatchConfig\pwOPCGroups.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        MyReader = New System.IO.StreamReader(FileName)

        'Set number of OPC groups to zero
        intCurrentNumberOf_OPC_Groups = 0

        '.ini file load
        strOPCEnabled = MyReader.ReadLine
        ' The OPC groups file is required. Its first line is the enable setting, and the second
        ' line is read and discarded before the group records begin.
        strTemp = MyReader.ReadLine

        newLine = MyReader.ReadLine
        Do Until newLine Is Nothing


            'Increment current number of OPC groups
            intCurrentNumberOf_OPC_Groups = intCurrentNumberOf_OPC_Groups + 1


            ' Each group is five lines: name, description, server, server description and refresh
            ' rate. The server fields are later used to build the distinct server list.
            strOPC_Group_Name(intCurrentNumberOf_OPC_Groups) = newLine
            strOPC_Group_Description(intCurrentNumberOf_OPC_Groups) = MyReader.ReadLine
            strOPC_Group_Server(intCurrentNumberOf_OPC_Groups) = MyReader.ReadLine
            strOPC_Group_Server_Description(intCurrentNumberOf_OPC_Groups) = MyReader.ReadLine

            strOPC_Group_RefreshRate(intCurrentNumberOf_OPC_Groups) = MyReader.ReadLine

            newLine = MyReader.ReadLine
        Loop


        'Close File
        MyReader.Close()


        FileName = "c:\PlantWatchConfig\pwDBBDatabase.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        MyReader = New System.IO.StreamReader(FileName)

        'Set number of databases to zero
        intCurrentNumberOfDBBDatabases = 0

        '.ini file load
        strTemp = MyReader.ReadLine

        ' The first line of the database file is discarded. Each database record is thirteen
        ' lines: eight connection and test settings, then five command and status variable lines.
        newLine = MyReader.ReadLine
        Do Until newLine Is Nothing


            'Increment current number of databases
            intCurrentNumberOfDBBDatabases = intCurrentNumberOfDBBDatabases + 1


            strDBB_Database_Name(intCurrentNumberOfDBBDatabases) = newLine
            strDBB_Database_Description(intCurrentNumberOfDBBDatabases) = MyReader.ReadLine
            strDBB_Database_ConnectionString(intCurrentNumberOfDBBDatabases) = MyReader.ReadLine
            strDBB_Database_Timeout(intCurrentNumberOfDBBDatabases) = MyReader.ReadLine
            strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = MyReader.ReadLine
            strDBB_Database_ConnectionTestQuery(intCurrentNumberOfDBBDatabases) = MyReader.ReadLine
            strDBB_Database_ConnectionTestQuery_Period(intCurrentNumberOfDBBDatabases) = MyReader.ReadLine
            strDBB_Database_Disabled(intCurrentNumberOfDBBDatabases) = MyReader.ReadLine

            strDBB_Database_UseCommandAndStatusVariables(intCurrentNumberOfDBBDatabases) = MyReader.ReadLine
            strDBB_Database_StartCommandVariable(intCurrentNumberOfDBBDatabases) = MyReader.ReadLine
            strDBB_Database_StopCommandVariable(intCurrentNumberOfDBBDatabases) = MyReader.ReadLine
            strDBB_Database_StatusVariable(intCurrentNumberOfDBBDatabases) = MyReader.ReadLine
            strDBB_Database_LastErrorMsgVariable(intCurrentNumberOfDBBDatabases) = MyReader.ReadLine

            ' The type line read from the file is replaced with NativeSQL for every database. The
            ' line is still read so that the fields after it stay aligned.
            strDBB_Database_SQLorODBCType(intCurrentNumberOfDBBDatabases) = "NativeSQL"

            newLine = MyReader.ReadLine
        Loop


        'Close File
        MyReader.Close()

        ' The trace database file is optional and has no repeating records. When it is present,
        ' seven lines are read once in a fixed order.
        If Dir("c:\PlantWatchConfig\pwTraceDatabase.txt", FileAttribute.Normal) <> "" Then

            FileName = "c:\PlantWatchConfig\pwTraceDatabase.txt"
            modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
            MyReader = New System.IO.StreamReader(FileName)

            '.ini file load
            strTraceabilityEnabled = MyReader.ReadLine
            strTraceDB_ConnectionString = MyReader.ReadLine
            strTraceDB_UseCommandAndStatusVariables = MyReader.ReadLine
            strTraceDB_StartCommandVariable = MyReader.ReadLine
            strTraceDB_StopCommandVariable = MyReader.ReadLine
            strTraceDB_StatusVariable = MyReader.ReadLine
            strTraceDB_LastErrorMsgVariable = MyReader.ReadLine

        End If

        ' Runs whether or not the file existed. Any value other than yes, in any letter case,
        ' becomes No, so a missing, blank or unrecognised setting ends up as No.
        If (LCase(strTraceabilityEnabled) <> "yes" And LCase(strTraceabilityEnabled) <> "yes") Then

            strTraceabilityEnabled = "No"

        End If

        ' An empty connection string is replaced by a built-in default. Visual Basic treats
        ' Nothing as equal to an empty string, so a string never set because the file is missing
        ' is replaced too. The reader is then closed even if the optional file was skipped, which
        ' closes the already closed reader from the previous file; StreamReader allows that.
        If (strTraceDB_ConnectionString = "") Then
            strTraceDB_ConnectionString = "Data Source=localhost\SQLEXPRESS;initial Catalog=PW;Integrated Security=SSPI"
        End If

        'Close File
        MyReader.Close()

        FileName = "c:\PlantWatchConfig\pwBCPrinter.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        ' The first line of the barcode printer file is discarded. Each printer is eleven lines,
        ' and both the COM port settings and the socket address and port are present for every
        ' printer, whatever its type.
        MyReader = New System.IO.StreamReader(FileName)

        'Set number of barcode printers to zero
        intCurrentNumberOfBCPrinters = 0

        '.ini file load
        strTemp = MyReader.ReadLine

        newLine = MyReader.ReadLine
        Do Until newLine Is Nothing


            'Increment current number of barcode printers
            intCurrentNumberOfBCPrinters = intCurrentNumberOfBCPrinters + 1


            strBCPrinter_Name(intCurrentNumberOfBCPrinters) = newLine
            strBCPrinter_Description(intCurrentNumberOfBCPrinters) = MyReader.ReadLine
            strBCPrinter_Type(intCurrentNumberOfBCPrinters) = MyReader.ReadLine
            strBCPrinter_COMPort_PortID(intCurrentNumberOfBCPrinters) = MyReader.ReadLine
            strBCPrinter_COMPort_Baudrate(intCurrentNumberOfBCPrinters) = MyReader.ReadLine
            strBCPrinter_COMPort_DataBits(intCurrentNumberOfBCPrinters) = MyReader.ReadLine
            strBCPrinter_COMPort_Parity(intCurrentNumberOfBCPrinters) = MyReader.ReadLine
            strBCPrinter_COMPort_StopBits(intCurrentNumberOfBCPrinters) = MyReader.ReadLine
            strBCPrinter_Socket_IPAddress(intCurrentNumberOfBCPrinters) = MyReader.ReadLine
            strBCPrinter_Socket_PortID(intCurrentNumberOfBCPrinters) = MyReader.ReadLine
            strBCPrinter_Disabled(intCurrentNumberOfBCPrinters) = MyReader.ReadLine

            newLine = MyReader.ReadLine
        Loop


        'Close File
        MyReader.Close()

        FileName = "c:\PlantWatchConfig\pwNetworkPrinter.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        ' The first line of the network printer file is discarded. Each printer is four lines:
        ' name, description, address and disabled switch.
        MyReader = New System.IO.StreamReader(FileName)

        'Set number of network printers to zero
        intCurrentNumberOfNetworkPrinters = 0

        '.ini file load
        strTemp = MyReader.ReadLine

        newLine = MyReader.ReadLine
        Do Until newLine Is Nothing


            'Increment current number of network printers
            intCurrentNumberOfNetworkPrinters = intCurrentNumberOfNetworkPrinters + 1


            strNetworkPrinter_Name(intCurrentNumberOfNetworkPrinters) = newLine
            strNetworkPrinter_Description(intCurrentNumberOfNetworkPrinters) = MyReader.ReadLine
            strNetworkPrinter_Address(intCurrentNumberOfNetworkPrinters) = MyReader.ReadLine
            strNetworkPrinter_Disabled(intCurrentNumberOfNetworkPrinters) = MyReader.ReadLine


            newLine = MyReader.ReadLine
        Loop


        'Close File
        MyReader.Close()


        FileName = "c:\PlantWatchConfig\pwGUI.txt"
        modDeclaration.ReadInConfig_DebugData = "Opening " & FileName
        MyReader = New System.IO.StreamReader(FileName)

        ' The GUI file starts with the startup screen name, then one line that is discarded, then
        ' the screen count, which CInt converts and which raises an error if it is not numeric.
        strGUIStartupScreen = MyReader.ReadLine

        strTemp = MyReader.ReadLine

        strTemp = MyReader.ReadLine
        '.ini file load
        intCurrentNumberOfGUIs = CInt(strTemp)

        ' Each screen is three lines, followed by six sections in fixed order: buttons, labels,
        ' inputs, images, listboxes and dropdowns. Each section starts with a discarded line and a
        ' count line, followed by that many records of 18, 13, 12, 25, 14 and 14 lines. Example: a
        ' screen with 2 buttons, 1 label and nothing else takes 3 + 38 + 15 + 4 × 2 = 64 lines.
        For intCounter = 1 To intCurrentNumberOfGUIs

            strGUI_Name(intCounter) = MyReader.ReadLine
            strGUI_Description(intCounter) = MyReader.ReadLine
            strGUI_BackGroundColor(intCounter) = MyReader.ReadLine

            strTemp = MyReader.ReadLine
            strTemp = MyReader.ReadLine
            ' The button count is stored per screen and used as the loop bound. A count of 0 skips
            ' the loop, but the section's two header lines are still read.
            intGUI_NumberOf_Used_Buttons(intCounter) = CInt(strTemp)
            'doing buttons
            For intCounter2 = 1 To intGUI_NumberOf_Used_Buttons(intCounter)

                ' Every button reads the same eighteen lines whatever its type, so the
                ' screen-change, execute-logic and set-to-value lines are present, possibly blank,
                ' for every button.
                strGUI_Button_Name(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Button_Description(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Button_Xposition(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Button_Yposition(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Button_Width(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Button_FGColor(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Button_BGColor(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Button_Font(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Button_Type(intCounter, intCounter2) = MyReader.ReadLine

                'The following lines of code are additional code required to configure screen change buttons
                strGUI_Button_ScreenChange_ScreenName(intCounter, intCounter2) = MyReader.ReadLine
                'The following lines of code are additional code required to configure execute logic buttons
                strGUI_Button_ExecuteLogic_LogicName(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Button_ExecuteLogic_DeviceValue_SourceType(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Button_ExecuteLogic_DeviceValue_DataType(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Button_ExecuteLogic_DeviceValue(intCounter, intCounter2) = MyReader.ReadLine
                'The following lines of code are additional code required to configure set to value buttons
                strGUI_Button_SetToValue_Variable(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Button_SetToValue_Value(intCounter, intCounter2) = MyReader.ReadLine

                strGUI_Button_SecurityLevel(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Button_HideVariable(intCounter, intCounter2) = MyReader.ReadLine

            Next

            strTemp = MyReader.ReadLine
            strTemp = MyReader.ReadLine
            'doing labels
            intGUI_NumberOf_Used_Labels(intCounter) = CInt(strTemp)

            For intCounter2 = 1 To intGUI_NumberOf_Used_Labels(intCounter)

                ' A label is thirteen lines: layout and colours, font, source and source type,
                ' then the variables for foreground colour, background colour and hiding.
                strGUI_Label_Name(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Label_Description(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Label_Xposition(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Label_Yposition(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Label_Width(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Label_FGColor(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Label_BGColor(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Label_Font(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Label_Source(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Label_Source_SourceType(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Label_FGColorVariable(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Label_BGColorVariable(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Label_HideVariable(intCounter, intCounter2) = MyReader.ReadLine
            Next


            strTemp = MyReader.ReadLine
            strTemp = MyReader.ReadLine
            'doing inputs
            intGUI_NumberOf_Used_Inputs(intCounter) = CInt(strTemp)

            For intCounter2 = 1 To intGUI_NumberOf_Used_Inputs(intCounter)

                ' An input is twelve lines: layout and colours, font, the variable it edits,
                ' security level, hide variable and keypad variable.
                strGUI_Input_Name(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Input_Description(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Input_Xposition(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Input_Yposition(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Input_Width(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Input_FGColor(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Input_BGColor(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Input_Font(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Input_Variable(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Input_SecurityLevel(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Input_HideVariable(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Input_UseKeypadVariable(intCounter, intCounter2) = MyReader.ReadLine

            Next
            'End doing inputs

            'doing images
            strTemp = MyReader.ReadLine
            strTemp = MyReader.ReadLine
            intGUI_NumberOf_Used_Images(intCounter) = CInt(strTemp)

            For intCounter2 = 1 To intGUI_NumberOf_Used_Images(intCounter)

                ' An image is twenty-five lines: name, description, position and size, source and
                ' source type, eight value and file path pairs, then the
                ' refresh-only-on-name-change switch. All eight pairs are always present.
                strGUI_Image_Name(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Description(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Xposition(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Yposition(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Width(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Height(intCounter, intCounter2) = MyReader.ReadLine

                strGUI_Image_Source(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Source_SourceType(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Source_Value1(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Source_Filepath1(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Source_Value2(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Source_Filepath2(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Source_Value3(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Source_Filepath3(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Source_Value4(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Source_Filepath4(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Source_Value5(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Source_Filepath5(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Source_Value6(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Source_Filepath6(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Source_Value7(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Source_Filepath7(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Source_Value8(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Source_Filepath8(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Image_Refresh_OnlyOnNameChange(intCounter, intCounter2) = MyReader.ReadLine

            Next
            'End doing Images

            'doing listboxes
            strTemp = MyReader.ReadLine
            strTemp = MyReader.ReadLine
            intGUI_NumberOf_Used_Listboxes(intCounter) = CInt(strTemp)

            For intCounter2 = 1 To intGUI_NumberOf_Used_Listboxes(intCounter)

                ' A listbox is fourteen lines. Besides layout, colours and font, it names the
                ' source variable, array length, output variable, security level and hide
                ' variable.
                strGUI_Listbox_Name(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Listbox_Description(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Listbox_Xposition(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Listbox_Yposition(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Listbox_Width(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Listbox_Height(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Listbox_FGColor(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Listbox_BGColor(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Listbox_Font(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Listbox_Variable(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Listbox_Arraylength(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Listbox_OutputVariable(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Listbox_SecurityLevel(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Listbox_HideVariable(intCounter, intCounter2) = MyReader.ReadLine
            Next

            'doing dropdown
            strTemp = MyReader.ReadLine
            strTemp = MyReader.ReadLine
            intGUI_NumberOf_Used_Dropdowns(intCounter) = CInt(strTemp)

            For intCounter2 = 1 To intGUI_NumberOf_Used_Dropdowns(intCounter)

                ' A dropdown is fourteen lines with the same fields as a listbox except height,
                ' plus a reset variable as its last line.
                strGUI_Dropdown_Name(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Dropdown_Description(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Dropdown_Xposition(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Dropdown_Yposition(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Dropdown_Width(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Dropdown_FGColor(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Dropdown_BGColor(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Dropdown_Font(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Dropdown_Variable(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Dropdown_Arraylength(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Dropdown_OutputVariable(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Dropdown_SecurityLevel(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Dropdown_HideVariable(intCounter, intCounter2) = MyReader.ReadLine
                strGUI_Dropdown_ResetVariable(intCounter, intCounter2) = MyReader.ReadLine
            Next

        Next


        'Close File
        MyReader.Close()

        ' Builds the list of distinct OPC servers from the groups just loaded, in order of first
        ' appearance. Each server's description comes from the first group that names it. Example:
        ' groups on servers A, B and A give the servers A and B and a count of 2. The list is
        ' rebuilt from zero on every load.
        intCurrentNumberOf_OPC_Servers = 0
        If intCurrentNumberOf_OPC_Groups > 0 Then
            For intCounter = 1 To intCurrentNumberOf_OPC_Groups
                intServerFound = 0
                'Check to see if server name is already in list
                For intCounter2 = 1 To intCurrentNumberOf_OPC_Servers
                    ' Names are compared as whole strings, so two spellings of the same server are
                    ' listed as separate servers.
                    If strOPC_Server(intCounter2) = strOPC_Group_Server(intCounter) Then
                        intServerFound = 1
                    End If
                Next intCounter2

                If intServerFound = 0 Then
                    intCurrentNumberOf_OPC_Servers = intCurrentNumberOf_OPC_Servers + 1
                    strOPC_Server(intCurrentNumberOf_OPC_Servers) = strOPC_Group_Server(intCounter)
                    strOPC_Server_Description(intCurrentNumberOf_OPC_Servers) = strOPC_Group_Server_Description(intCounter)
                End If
            Next
        End If


        ' This exit stops a successful load from falling through into the error handler and
        ' showing the failure message.
        Exit Sub

ErrorFound:

        ' Reached only through On Error. The message shows the last Opening text, which names the
        ' file in progress. The routine then ends without resuming, so files after the failing one
        ' are not read and their arrays keep their earlier values.
        MsgBox("Error on load of configuration = " & modDeclaration.ReadInConfig_DebugData)
        'Close File
        If MyReader IsNot Nothing Then MyReader.Close()
    End Sub



End Module
