' Carries out four kinds of logic-chart action for one cell, each configured through
' strLogicCell_* arrays indexed by ChartIndex and CellIndex: unconsuming material, transferring a
' part along a route, and writing a composed value to an OPC item or a PLC item. Each configured
' input is resolved first, from a Constant, a runtime variable looked up through
' GetVarRunTimeValue, or the DeviceValue argument. The two database actions then reuse the shared
' myCommand object, calling stored procedures and reading an integer from the @SP_Result output.
' The outcome goes to the cell's status variable through SetVarRunTimeValue: "0" on success,
' otherwise an error text. The two write actions compose a string, send it only when the matching
' enabled flag reads "yes", and log it.
Partial Module modLogicFunctions

    ''' <summary>
    ''' Resolves the unconsumed and parent part and serial numbers, then calls one of two stored
    ''' procedures depending on the cell's mode. A type string other than the ones checked leaves
    ''' its value as "". A mode other than "RemoveAll" or "RemoveSpecificItem" calls neither
    ''' procedure and leaves the status variable untouched.
    ''' </summary>
    Public Sub ExecuteActionUnconsumeMaterial(ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer, ByVal StationName As String)

        Dim strUnconsumedMaterial_PartNumber As String = ""
        Dim strUnconsumedMaterial_SerialNumber As String = ""
        Dim strUnconsumedMaterial_Parent_PartNumber As String = ""
        Dim strUnconsumedMaterial_Parent_SerialNumber As String = ""
        Dim strErrorMsg As String = ""

        ' if  in remove specific Item mode
        If strLogicCell_Unconsume_Mode(ChartIndex, CellIndex) = "RemoveSpecificItem" Then
            ' Determine the value of Unconsumed Material Part Number
            If strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(ChartIndex, CellIndex) = "Constant" Then
                strUnconsumedMaterial_PartNumber = strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(ChartIndex, CellIndex)
            End If
            If strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(ChartIndex, CellIndex) = "Variable" Then
                ' In Variable mode the configured text is a variable index, so CInt must succeed;
                ' a non-numeric entry raises InvalidCastException out of this Sub, before any
                ' database call.
                strUnconsumedMaterial_PartNumber = GetVarRunTimeValue(CInt(strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
            End If

            ' Determine the value of Unconsumed Material Serial Number
            If strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(ChartIndex, CellIndex) = "Device" Then
                ' "Device" takes the value handed in by the caller rather than anything stored in
                ' the cell configuration.
                strUnconsumedMaterial_SerialNumber = DeviceValue
            End If
            If strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(ChartIndex, CellIndex) = "Variable" Then
                strUnconsumedMaterial_SerialNumber = GetVarRunTimeValue(CInt(strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
            End If
        End If

        ' Determine the value of Parent Part Number
        If strLogicCell_Unconsume_Parent_PartNumber_Type(ChartIndex, CellIndex) = "Constant" Then
            ' The parent values are resolved in both modes, unlike the unconsumed values above,
            ' which are filled only in RemoveSpecificItem mode.
            strUnconsumedMaterial_Parent_PartNumber = strLogicCell_Unconsume_Parent_PartNumber(ChartIndex, CellIndex)
        End If
        If strLogicCell_Unconsume_Parent_PartNumber_Type(ChartIndex, CellIndex) = "Variable" Then
            strUnconsumedMaterial_Parent_PartNumber = GetVarRunTimeValue(CInt(strLogicCell_Unconsume_Parent_PartNumber(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If


        ' Determine the value of Parent Serial Number
        If strLogicCell_Unconsume_Parent_SerialNumber_Type(ChartIndex, CellIndex) = "Device" Then
            strUnconsumedMaterial_Parent_SerialNumber = DeviceValue
        End If
        If strLogicCell_Unconsume_Parent_SerialNumber_Type(ChartIndex, CellIndex) = "Variable" Then
            strUnconsumedMaterial_Parent_SerialNumber = GetVarRunTimeValue(CInt(strLogicCell_Unconsume_Parent_SerialNumber(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If

        ' The StationName argument is replaced by the chart's configured station, so the value
        ' passed in has no effect; being ByVal, the caller's variable is not changed.
        StationName = strLogicStation(ChartIndex)

        Dim intResult As Integer = 0
        Dim strActivity As String

        ' In this mode the unconsumed part and serial numbers are still "", because they were only
        ' resolved inside the RemoveSpecificItem block above.
        If strLogicCell_Unconsume_Mode(ChartIndex, CellIndex) = "RemoveAll" Then

            myCommand.CommandText = "Item_Gene_UnconsumeAll"
            myCommand.CommandType = CommandType.StoredProcedure
            ' myCommand is shared with the other actions, so its parameters must be cleared;
            ' otherwise parameters from the previous call would be sent with this procedure.
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@Entity_Key", intEntityKeyValue)
            myCommand.Parameters.AddWithValue("@Station_Name", StationName)
            myCommand.Parameters.AddWithValue("@UnconsumedPN", strUnconsumedMaterial_PartNumber)
            myCommand.Parameters.AddWithValue("@UnconsumedSN", strUnconsumedMaterial_SerialNumber)
            myCommand.Parameters.AddWithValue("@ParentPN", strUnconsumedMaterial_Parent_PartNumber)
            myCommand.Parameters.AddWithValue("@ParentSN", strUnconsumedMaterial_Parent_SerialNumber)
            ' The output parameter starts as an empty string and needs an explicit Size, because a
            ' variable-length output parameter without a size cannot receive the procedure's
            ' result text.
            myCommand.Parameters.AddWithValue("@SP_Result", "")
            myCommand.Parameters("@SP_Result").Direction = ParameterDirection.Output
            myCommand.Parameters("@SP_Result").Size = 20

            Try
                myCommand.ExecuteNonQuery()
                ' CInt of the output text throws if the procedure returns something non-numeric or
                ' DBNull; that exception is caught below like a failed execution.
                intResult = CInt(myCommand.Parameters("@SP_Result").Value)
            Catch ex As Exception
                ' Setting -1 also sends control into the nonzero branch after the Try, so the
                ' status variable ends up holding the "Error -" text rather than this exception
                ' text.
                intResult = -1
                strActivity = "Exception Error - Unconsumed:PN=" + strUnconsumedMaterial_PartNumber + ", SN=" + strUnconsumedMaterial_SerialNumber
                strActivity = strActivity + "Parent:PN=" + strUnconsumedMaterial_Parent_PartNumber + ", SN=" + strUnconsumedMaterial_Parent_SerialNumber
                strActivity = strActivity + ", Error="
                LogRecord("Error", "ActionUnconsumematerial", "Failed-Exception, " + strActivity)
                SetVarRunTimeValue(CInt(strLogicCell_Unconsume_StatusVariable(ChartIndex, CellIndex)), strActivity, ChartIndex, CellIndex, "")
            End Try

            ' Zero from the procedure means success and stores "0" in the status variable; any
            ' other value, including the -1 from an exception, stores the error description.
            If intResult <> 0 Then

                ' strErrorMsg is never assigned in this method, so the text begins "Error -
                ' Unconsumed:PN=".
                strActivity = "Error -" + strErrorMsg + " Unconsumed:PN=" + strUnconsumedMaterial_PartNumber + ", SN=" + strUnconsumedMaterial_SerialNumber
                strActivity = strActivity + "Parent:PN=" + strUnconsumedMaterial_Parent_PartNumber + ", SN=" + strUnconsumedMaterial_Parent_SerialNumber
                strActivity = strActivity + ", Error="
                LogRecord("Error", "ActionUnconsumematerial", "Failed, " + strActivity)
                SetVarRunTimeValue(CInt(strLogicCell_Unconsume_StatusVariable(ChartIndex, CellIndex)), strActivity, ChartIndex, CellIndex, "")
            Else
                SetVarRunTimeValue(CInt(strLogicCell_Unconsume_StatusVariable(ChartIndex, CellIndex)), "0", ChartIndex, CellIndex, "")
            End If
        End If
        ' Same sequence as RemoveAll with a different procedure; here the unconsumed part and
        ' serial numbers carry the values resolved at the top.
        If strLogicCell_Unconsume_Mode(ChartIndex, CellIndex) = "RemoveSpecificItem" Then

            myCommand.CommandText = "Item_Gene_UnconsumeSpecificItem"
            myCommand.CommandType = CommandType.StoredProcedure
            myCommand.Parameters.Clear()
            myCommand.Parameters.AddWithValue("@Entity_Key", intEntityKeyValue)
            myCommand.Parameters.AddWithValue("@Station_Name", StationName)
            myCommand.Parameters.AddWithValue("@UnconsumedPN", strUnconsumedMaterial_PartNumber)
            myCommand.Parameters.AddWithValue("@UnconsumedSN", strUnconsumedMaterial_SerialNumber)
            myCommand.Parameters.AddWithValue("@ParentPN", strUnconsumedMaterial_Parent_PartNumber)
            myCommand.Parameters.AddWithValue("@ParentSN", strUnconsumedMaterial_Parent_SerialNumber)
            myCommand.Parameters.AddWithValue("@SP_Result", "")
            myCommand.Parameters("@SP_Result").Direction = ParameterDirection.Output
            myCommand.Parameters("@SP_Result").Size = 20

            Try
                myCommand.ExecuteNonQuery()
                intResult = CInt(myCommand.Parameters("@SP_Result").Value)
            Catch ex As Exception
                intResult = -1
                strActivity = "Exception Error - Unconsumed:PN=" + strUnconsumedMaterial_PartNumber + ", SN=" + strUnconsumedMaterial_SerialNumber
                strActivity = strActivity + "Parent:PN=" + strUnconsumedMaterial_Parent_PartNumber + ", SN=" + strUnconsumedMaterial_Parent_SerialNumber
                strActivity = strActivity + ", Error="
                LogRecord("Error", "ActionUnconsumematerial", "Failed-Exception, " + strActivity)
                SetVarRunTimeValue(CInt(strLogicCell_Unconsume_StatusVariable(ChartIndex, CellIndex)), strActivity, ChartIndex, CellIndex, "")
            End Try

            If intResult <> 0 Then

                strActivity = "Error -" + strErrorMsg + " Unconsumed:PN=" + strUnconsumedMaterial_PartNumber + ", SN=" + strUnconsumedMaterial_SerialNumber
                strActivity = strActivity + "Parent:PN=" + strUnconsumedMaterial_Parent_PartNumber + ", SN=" + strUnconsumedMaterial_Parent_SerialNumber
                strActivity = strActivity + ", Error="
                LogRecord("Error", "ActionUnconsumematerial", "Failed, " + strActivity)
                SetVarRunTimeValue(CInt(strLogicCell_Unconsume_StatusVariable(ChartIndex, CellIndex)), strActivity, ChartIndex, CellIndex, "")
            Else
                SetVarRunTimeValue(CInt(strLogicCell_Unconsume_StatusVariable(ChartIndex, CellIndex)), "0", ChartIndex, CellIndex, "")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Checks the item's current status, optionally decides whether the transfer is permitted for
    ''' the configured transfer type, and then inserts a route-operation visit record. For a
    ''' transfer from out of route, the item's status is also changed to 2. Route and RouteOp are
    ''' taken directly from the configuration, with no Constant or Variable choice.
    ''' </summary>
    Public Sub ExecuteActionPartXfer(ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer, ByVal StationName As String)
        Dim strPartXfer_PartNumber As String = ""
        Dim strPartXfer_SerialNumber As String = ""
        Dim strPartXfer_XferType As String = ""
        Dim strPartXfer_Route As String = ""
        Dim strPartXfer_RouteOp As String = ""

        Dim strActivity As String
        Dim iResult As Integer
        Dim strErrorMsg As String
        Dim intItemStatus As Integer
        Dim strPermission As String = ""
        Dim strPermission_WithinRoute As String = ""

        ' -1 stays in place if the status check throws, so neither the status 1 nor the status 2
        ' test below can pass in that case.
        intItemStatus = -1
        strPartXfer_XferType = strLogicCell_PartXfer_XferType(ChartIndex, CellIndex)
        strPartXfer_Route = strLogicCell_PartXfer_Route(ChartIndex, CellIndex)
        strPartXfer_RouteOp = strLogicCell_PartXfer_RouteOp(ChartIndex, CellIndex)

        ' Determine the value of the Part Number
        If strLogicCell_PartXfer_PartNumber_Type(ChartIndex, CellIndex) = "Constant" Then
            strPartXfer_PartNumber = strLogicCell_PartXfer_PartNumber(ChartIndex, CellIndex)
        End If
        If strLogicCell_PartXfer_PartNumber_Type(ChartIndex, CellIndex) = "Variable" Then
            strPartXfer_PartNumber = GetVarRunTimeValue(CInt(strLogicCell_PartXfer_PartNumber(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If

        ' Determine the value of the Part Serial Number
        If strLogicCell_PartXfer_PartSerialNumber_Type(ChartIndex, CellIndex) = "Device" Then
            strPartXfer_SerialNumber = DeviceValue
        End If
        If strLogicCell_PartXfer_PartSerialNumber_Type(ChartIndex, CellIndex) = "Variable" Then
            strPartXfer_SerialNumber = GetVarRunTimeValue(CInt(strLogicCell_PartXfer_PartSerialNumber(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If
        iResult = 0
        strErrorMsg = ""
        ' Check the status of the item
        myCommand.CommandText = "Item_CheckCurrentStatus"
        myCommand.CommandType = CommandType.StoredProcedure
        myCommand.Parameters.Clear()
        ' The status lookup uses only the serial number; the part number is not sent.
        myCommand.Parameters.AddWithValue("@SerialNumber", strPartXfer_SerialNumber)
        myCommand.Parameters.AddWithValue("@SP_Result", "")
        myCommand.Parameters("@SP_Result").Direction = ParameterDirection.Output
        myCommand.Parameters("@SP_Result").Size = 20
        Try
            myCommand.ExecuteNonQuery()
            ' iResult keeps this status value; unless the WithinRoute call replaces it, the error
            ' check further down reads this number.
            iResult = CInt(myCommand.Parameters("@SP_Result").Value)
            intItemStatus = iResult
        Catch ex As Exception

            strActivity = ex.ToString
            LogRecord("Error", "StoredProc=Item_CheckCurrentStatus", "Failed-Exception, " + strActivity)
            SetVarRunTimeValue(CInt(strLogicCell_PartXfer_StatusVariable(ChartIndex, CellIndex)), strActivity, ChartIndex, CellIndex, "")

        End Try

        ' Only a value of exactly "Yes" runs the permission checks; any other value grants
        ' permission directly.
        If strLogicCell_PartXfer_CheckPartRouteAccess(ChartIndex, CellIndex) = "Yes" Then

            ' Check if part has permission to xfer (if the xfer is from out of route or within route)
            If strPartXfer_XferType = "FromOutOfRoute" Then
                ' For example, with FromOutOfRoute an item whose status check returned 1 gets
                ' "Pass" here, while one that returned 2 or -1 does not.
                If intItemStatus = 1 Then
                    strPermission = "Pass"
                Else
                End If
            End If

            If strPartXfer_XferType = "OutOfRoute" Then
                If intItemStatus = 2 Then
                    strPermission = "Pass"
                Else
                End If

            End If

            ' WithinRoute asks the database for permission and needs both a zero result and an
            ' item status of 2; for instance, a result of 0 with status 1 leaves the permission
            ' unset.
            If strPartXfer_XferType = "WithinRoute" Then

                myCommand.CommandText = "Item_Xfer_WithinRoute_Permission"
                myCommand.CommandType = CommandType.StoredProcedure
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("@Route", strPartXfer_Route)
                myCommand.Parameters.AddWithValue("@RouteOp", strPartXfer_RouteOp)
                myCommand.Parameters.AddWithValue("@PartNumber", strPartXfer_PartNumber)
                myCommand.Parameters.AddWithValue("@SerialNumber", strPartXfer_SerialNumber)
                strActivity = DateTime.Now.ToString()
                myCommand.Parameters.AddWithValue("@SP_Result", "")
                myCommand.Parameters("@SP_Result").Direction = ParameterDirection.Output
                myCommand.Parameters("@SP_Result").Size = 20

                Try
                    myCommand.ExecuteNonQuery()
                    iResult = CInt(myCommand.Parameters("@SP_Result").Value)
                    If iResult = 0 And intItemStatus = 2 Then
                        strPermission = "Pass"
                    End If
                Catch ex As Exception
                    strActivity = "Exception Error - PN=" + strPartXfer_PartNumber + ", SN=" + strPartXfer_SerialNumber
                    strActivity = strActivity + ", Error="
                    LogRecord("Error", "ActionPartXfer", "Failed-Exception, " + strActivity)
                    SetVarRunTimeValue(CInt(strLogicCell_PartXfer_StatusVariable(ChartIndex, CellIndex)), strActivity, ChartIndex, CellIndex, "")
                End Try
            End If

            ' iResult holds the most recent procedure result, either the status check or the
            ' WithinRoute permission call. A positive value is turned into a message and written
            ' to the status variable as error text, while zero or a negative value takes the else
            ' branch.
            If iResult <> 0 And iResult > 0 Then
                If iResult = 1 Then strErrorMsg = "Bad SerialNumber"
                If iResult = 2 Then strErrorMsg = "Bad RouteOp"
                If iResult = 3 Then strErrorMsg = "Bad RouteOp Name"
                If iResult = 4 Then strErrorMsg = "Route Enforcement error, no SourceOp"
                If iResult = 5 Then strErrorMsg = "Route Enforcement error, Not allowed to enter Route Here"
                If iResult = 5 Then strErrorMsg = "Route Enforcement error, Already In Route "
                strActivity = "Error -" + strErrorMsg + " PN=" + strPartXfer_PartNumber + ", SN=" + strPartXfer_SerialNumber
                strActivity = strActivity + ", Error="
                LogRecord("Error", "ActionPartXfer", "Failed, " + strActivity)
                SetVarRunTimeValue(CInt(strLogicCell_PartXfer_StatusVariable(ChartIndex, CellIndex)), strActivity, ChartIndex, CellIndex, "")
            Else
                ' This branch stores "0" as the status and grants permission whatever the
                ' transfer-type checks above decided.
                SetVarRunTimeValue(CInt(strLogicCell_PartXfer_StatusVariable(ChartIndex, CellIndex)), "0", ChartIndex, CellIndex, "")
                strPermission = "Pass"
            End If
        Else
            strPermission = "Pass"
        End If

        ' Both branches assign "Pass", so only strPermission decides whether the insert below
        ' runs.
        If strLogicCell_PartXfer_CheckPartRouteAccess(ChartIndex, CellIndex) = "Yes" Then
            strPermission_WithinRoute = "Pass"
        Else
            strPermission_WithinRoute = "Pass"
        End If

        If strPermission = "Pass" Then
            If strPermission_WithinRoute = "Pass" Then
                ' Create the Visit RouteOp record
                myCommand.CommandText = "Item_RouteOp_Insert"
                myCommand.CommandType = CommandType.StoredProcedure
                myCommand.Parameters.Clear()
                ' The insert receives the transfer type, route, operation and both identifiers, so
                ' the procedure can tell the three transfer kinds apart.
                myCommand.Parameters.AddWithValue("@XferType", strPartXfer_XferType)
                myCommand.Parameters.AddWithValue("@Route", strPartXfer_Route)
                myCommand.Parameters.AddWithValue("@RouteOp", strPartXfer_RouteOp)
                myCommand.Parameters.AddWithValue("@PartNumber", strPartXfer_PartNumber)
                myCommand.Parameters.AddWithValue("@SerialNumber", strPartXfer_SerialNumber)
                ' TimeIn is sent as a string formatted in the current culture, not as a typed date
                ' value.
                strActivity = DateTime.Now.ToString()
                myCommand.Parameters.AddWithValue("@TimeIn", strActivity)
                myCommand.Parameters.AddWithValue("@SP_Result", "")
                myCommand.Parameters("@SP_Result").Direction = ParameterDirection.Output
                myCommand.Parameters("@SP_Result").Size = 20
                Try
                    myCommand.ExecuteNonQuery()
                    iResult = CInt(myCommand.Parameters("@SP_Result").Value)
                Catch ex As Exception
                    ' -1 takes the error branch below, so the status change for FromOutOfRoute is
                    ' skipped after a failed insert.
                    iResult = -1
                    strActivity = "Exception Error - PN=" + strPartXfer_PartNumber + ", SN=" + strPartXfer_SerialNumber
                    strActivity = strActivity + ", Error="
                    LogRecord("Error", "ActionPartXfer", "Failed-Exception, " + strActivity)
                    SetVarRunTimeValue(CInt(strLogicCell_PartXfer_StatusVariable(ChartIndex, CellIndex)), strActivity, ChartIndex, CellIndex, "")
                End Try
                ' Result codes 1 to 4 have their own messages; any other nonzero value, including
                ' -1, leaves strErrorMsg as whatever earlier code set, possibly "".
                If iResult <> 0 Then
                    If iResult = 1 Then strErrorMsg = "Bad SerialNumber"
                    If iResult = 2 Then strErrorMsg = "Missing Scrap Item Type ID"
                    If iResult = 3 Then strErrorMsg = "Bad RouteOp Name"
                    If iResult = 4 Then strErrorMsg = "Route Enforcement error, no SourceOp"
                    strActivity = "Error -" + strErrorMsg + " PN=" + strPartXfer_PartNumber + ", SN=" + strPartXfer_SerialNumber
                    strActivity = strActivity + ", Error="
                    LogRecord("Error", "ActionPartXfer", "Failed, " + strActivity)
                    SetVarRunTimeValue(CInt(strLogicCell_PartXfer_StatusVariable(ChartIndex, CellIndex)), strActivity, ChartIndex, CellIndex, "")
                Else
                    ' A successful FromOutOfRoute insert moves the item to status 2, which the
                    ' OutOfRoute and WithinRoute checks above require before they grant
                    ' permission.
                    If strPartXfer_XferType = "FromOutOfRoute" Then

                        myCommand.CommandText = "Item_ChangeCurrentStatus"
                        myCommand.CommandType = CommandType.StoredProcedure
                        myCommand.Parameters.Clear()
                        myCommand.Parameters.AddWithValue("@SerialNumber", strPartXfer_SerialNumber)
                        myCommand.Parameters.AddWithValue("@NewStatus", 2)
                        myCommand.Parameters.AddWithValue("@SP_Result", "")
                        myCommand.Parameters("@SP_Result").Direction = ParameterDirection.Output
                        myCommand.Parameters("@SP_Result").Size = 20

                        Try
                            myCommand.ExecuteNonQuery()
                            iResult = CInt(myCommand.Parameters("@SP_Result").Value)
                            intItemStatus = iResult
                        Catch ex As Exception

                            strActivity = ex.ToString
                            LogRecord("Error", "StoredProc=Item_CheckCurrentStatus", "Failed-Exception, " + strActivity)
                            SetVarRunTimeValue(CInt(strLogicCell_PartXfer_StatusVariable(ChartIndex, CellIndex)), strActivity, ChartIndex, CellIndex, "")

                        End Try

                    End If
                    ' This runs after the status change whether or not it failed, so "0"
                    ' overwrites any exception text just stored in the status variable.
                    SetVarRunTimeValue(CInt(strLogicCell_PartXfer_StatusVariable(ChartIndex, CellIndex)), "0", ChartIndex, CellIndex, "")
                End If
            Else
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Builds prefix + value + suffix from the cell's configuration and writes it to the configured
    ''' OPC item address, then records it in the logic detail log, the chart tracking array and the
    ''' trace log.
    ''' </summary>
    Public Sub ExecuteActionWriteToOPC(ByVal DeviceIndex As Integer, ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer, ByVal StationName As String)
        Dim strLoggingParam As String = ""

        ' Record activity start for debugging
        intDebugCount = intDebugCount + 1
        ' The incremented counter is stored as text in the shared strStackTimeOnStack field, which
        ' marks the start of this action for debugging.
        strStackTimeOnStack = intDebugCount.ToString

        'Determine what to write to OPC

        Dim strPrefix As String
        Dim strValue As String
        Dim strSuffix As String
        Dim strNewValue As String

        strPrefix = ""
        strValue = ""
        strSuffix = ""
        ' Each part is selected by its type string; an unrecognised type leaves that part as "".
        If strLogicCell_WriteToOPC_Prefix_Type(ChartIndex, CellIndex) = "Constant" Then
            strPrefix = strLogicCell_WriteToOPC_Prefix(ChartIndex, CellIndex)
        End If
        If strLogicCell_WriteToOPC_Prefix_Type(ChartIndex, CellIndex) = "Variable" Then
            strPrefix = GetVarRunTimeValue(CInt(strLogicCell_WriteToOPC_Prefix(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If

        If strLogicCell_WriteToOPC_Source_Type(ChartIndex, CellIndex) = "Constant" Then
            strValue = strLogicCell_WriteToOPC_Source(ChartIndex, CellIndex)
        End If
        ' Only the middle value can come from the device; the prefix and suffix accept Constant or
        ' Variable.
        If strLogicCell_WriteToOPC_Source_Type(ChartIndex, CellIndex) = "Device" Then
            strValue = DeviceValue
        End If
        If strLogicCell_WriteToOPC_Source_Type(ChartIndex, CellIndex) = "Variable" Then
            strValue = GetVarRunTimeValue(CInt(strLogicCell_WriteToOPC_Source(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If

        If strLogicCell_WriteToOPC_Suffix_Type(ChartIndex, CellIndex) = "Constant" Then
            strSuffix = strLogicCell_WriteToOPC_Suffix(ChartIndex, CellIndex)
        End If
        If strLogicCell_WriteToOPC_Suffix_Type(ChartIndex, CellIndex) = "Variable" Then
            strSuffix = GetVarRunTimeValue(CInt(strLogicCell_WriteToOPC_Suffix(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If


        ' For example, prefix "A", a device value of "123" and suffix "" give "A123".
        strNewValue = strPrefix + strValue + strSuffix

        ' Write the value to the OPC item
        If LCase(strOPCEnabled) = "yes" Then
            ' The enabled flag is compared in lower case, so "Yes" or "YES" also enable the write;
            ' any other value only logs an error and writes nothing.
            OPCWriteToItem(strLogicCell_WriteToOPC_ItemAddress(ChartIndex, CellIndex), strNewValue)

            strLoggingParam = "OPCItem-" + strLogicCell_WriteToOPC_ItemAddress(ChartIndex, CellIndex)
            strLoggingParam = strLoggingParam + ControlChars.NewLine + "Value Written-" + strNewValue
            LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "WriteToOPC", strLoggingParam)

            ' The same text is stored against this chart and cell, so the latest write can be
            ' shown per cell.
            debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = strLoggingParam
            LogRecord("Trace", "WriteToOPC", strLoggingParam)
        Else
            LogRecord("Error", "ExecuteActionWriteToOPC", "Tried to write to OPC when OPC is not enabled")
        End If

    End Sub

    ''' <summary>
    ''' Writes the cell's configured data to a PLC item address through ASComm_Write_Data_Item and
    ''' logs the value written.
    ''' </summary>
    Public Sub ExecuteActionWriteToPLC(ByVal DeviceIndex As Integer, ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer, ByVal StationName As String)
        Dim strLoggingParam As String = ""

        'Determine what to write to ASCommDDE
        Dim strPrefix As String
        Dim strValue As String
        Dim strSuffix As String
        Dim strNewValue As String


        ' Record activity start for debugging
        intDebugCount = intDebugCount + 1
        ' Same debug marker as the OPC write: the shared counter is increased and its text stored
        ' in strStackTimeOnStack.
        strStackTimeOnStack = intDebugCount.ToString


        ' Prefix and suffix are never assigned after this, so the value written is the data value
        ' alone.
        strPrefix = ""
        strValue = ""
        strSuffix = ""

        ' The data comes from a Constant or a Variable; unlike the OPC write there is no Device
        ' option, and any other type writes "".
        If strLogicCell_WriteToPLC_Data_Type(ChartIndex, CellIndex) = "Constant" Then
            strValue = strLogicCell_WriteToPLC_Data(ChartIndex, CellIndex)
        End If
        If strLogicCell_WriteToPLC_Data_Type(ChartIndex, CellIndex) = "Variable" Then
            strValue = GetVarRunTimeValue(CInt(strLogicCell_WriteToPLC_Data(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If

        strNewValue = strPrefix + strValue + strSuffix


        ' Write the value to the PLC item
        If LCase(strPLCEnabled) = "yes" Then
            ' The write goes ahead only when strPLCEnabled reads "yes" in any letter case;
            ' otherwise an error is logged and nothing is sent.
            ASComm_Write_Data_Item(strLogicCell_WriteToPLC_ItemAddress(ChartIndex, CellIndex), strNewValue)
            LogRecord("Trace", "ASComm_Write_Data_Item: ", strNewValue)
            strLoggingParam = "PLCItem-" + strLogicCell_WriteToPLC_ItemAddress(ChartIndex, CellIndex)
            strLoggingParam = strLoggingParam + ControlChars.NewLine + "Value Written-" + strNewValue
            LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "WriteToPLC", strLoggingParam)

            debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = strLoggingParam
        Else
            LogRecord("Error", "ExecuteActionWriteToPLC", "Tried to write to PLC when PLC's are not configured")
        End If

    End Sub

End Module
