' Runs one logic-chart cell's lot-management action. It works out the part number, serial number
' and lot quantity from the cell's settings, then calls one of four stored procedures through the
' shared myCommand, chosen by the cell's action string. Each setting is either a constant stored
' in the cell or the numeric ID of a runtime variable read with GetVarRunTimeValue, and the serial
' number can also be the triggering device value. The @Result and @SPStatus outputs decide the
' outcome, which is logged with LogRecord and written into the cell's result and status variables
' with SetVarRunTimeValue. The command's text, type and parameters are set again on every call, so
' no parameter from an earlier use of myCommand carries over.
Imports System.Data.OleDb
Imports System.DateTime
Imports System.String
Imports AutomatedSolutions.ASCommStd

Partial Module modLogicFunctions

    ''' <summary>
    ''' DeviceValue is read only when the serial-number source is Device. StationName is replaced
    ''' from strLogicStation before anything uses it, and since it is ByVal the caller's value does
    ''' not change. An action string that matches none of the four cases sets neither output
    ''' variable.
    ''' </summary>
    Public Sub ExecuteActionLotManagement(ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer, ByVal StationName As String)
        'Lot Management
        '--------------
        Dim StrActionDetails As String = ""
        Dim PartNumber As String = ""
        Dim strProducer As String = ""
        Dim StrSerialNum As String = ""
        Dim SerialNumberVariable As String
        Dim SerialNumberID As Integer
        Dim iCurrentQuantity As Integer
        Dim ResultCode As Integer, SPStatus As Integer
        ' LotIsSerialized is 1 for a serialized part and 2 for a non-serialized one, and stays 0
        ' when no entry in the part table matches.
        Dim iCurrentPN, LotIsSerialized As Integer
        Dim Action As String = ""
        Dim AutoBirth As String = ""
        Dim ActionSuccess As Boolean = False


        ' Each source is a type string plus a value. Constant uses the value as it is, and
        ' Variable parses it with CInt as a variable ID, outside any Try, so a non-numeric ID
        ' throws to the caller. Any other type leaves PartNumber empty.
        If strLogicCell_LotManagement_PartNumber_Type(ChartIndex, CellIndex) = "Constant" Then
            PartNumber = strLogicCell_LotManagement_PartNumber(ChartIndex, CellIndex)
        End If
        If strLogicCell_LotManagement_PartNumber_Type(ChartIndex, CellIndex) = "Variable" Then
            PartNumber = GetVarRunTimeValue(CInt(strLogicCell_LotManagement_PartNumber(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If

        'Find Part Name
        For iCurrentPN = 1 To intCurrentNumberOfPartnumbers
            ' Scans the 1-based part table for an exact match on the resolved number. With no
            ' match, the quantity still comes from the cell settings below.
            If strPartnumber(iCurrentPN) = PartNumber Then
                If strPartnumberIsSerialized(iCurrentPN) = "True" Then
                    LotIsSerialized = 1 'True
                    ' -1 marks a serialized part. It skips the quantity lookup below and is the
                    ' value a set action then sends as @LotQuantity. Once set it stays -1, even if
                    ' a later duplicate entry is not serialized.
                    iCurrentQuantity = -1
                Else
                    LotIsSerialized = 2 'False
                End If
            End If
        Next

        If strLogicCell_LotManagement_PartProducer_Type(ChartIndex, CellIndex) = "Constant" Then
            strProducer = strLogicCell_LotManagement_PartProducer(ChartIndex, CellIndex)
        End If
        If strLogicCell_LotManagement_PartProducer_Type(ChartIndex, CellIndex) = "Variable" Then
            strProducer = GetVarRunTimeValue(CInt(strLogicCell_LotManagement_PartProducer(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If


        ' Only Variable and Device are handled for the serial number, so any other type sends an
        ' empty @SN.
        If strLogicCell_LotManagement_PartSerialNumber_Type(ChartIndex, CellIndex) = "Variable" Then
            SerialNumberVariable = strLogicCell_LotManagement_PartSerialNumber(ChartIndex, CellIndex)
            SerialNumberID = CInt(SerialNumberVariable)
            StrSerialNum = GetVarRunTimeValue(SerialNumberID, ChartIndex, CellIndex, "")
        End If
        If strLogicCell_LotManagement_PartSerialNumber_Type(ChartIndex, CellIndex) = "Device" Then
            StrSerialNum = DeviceValue
        End If

        ' Example: a non-serialized part with a Constant quantity of "25" gives 25. A serialized
        ' part keeps -1 whatever the quantity setting holds.
        If iCurrentQuantity <> -1 Then
            If strLogicCell_LotManagement_LotQuantity_Type(ChartIndex, CellIndex) = "Constant" Then
                iCurrentQuantity = CInt(strLogicCell_LotManagement_LotQuantity(ChartIndex, CellIndex))
            End If

            If strLogicCell_LotManagement_LotQuantity_Type(ChartIndex, CellIndex) = "Variable" Then
                iCurrentQuantity = CInt(GetVarRunTimeValue(CInt(strLogicCell_LotManagement_LotQuantity(ChartIndex, CellIndex)), ChartIndex, CellIndex, ""))
            End If
        End If

        StationName = strLogicStation(ChartIndex)

        Action = strLogicCell_LotManagement_Action(ChartIndex, CellIndex)

        AutoBirth = strLogicCell_LotManagement_AutoBirth(ChartIndex, CellIndex)
        'Set Lot Quantity value
        '----------------------
        If Action = "SetLotQuantityToValue" Then
            'Update Lot Quantity
            Try
                ' myCommand is shared by every action, so the procedure name has to be set here.
                ' The comparison only skips assigning a name that is already in place.
                If Not myCommand.CommandText = "Lot_SetQuantity" Then myCommand.CommandText = "Lot_SetQuantity"
                StrActionDetails = "Lot Quantity Set to Value" & vbCrLf &
                                    "Updated PartNumber-" & PartNumber & vbCrLf &
                                    "Serial Number-" & StrSerialNum & vbCrLf &
                                    "New Quantity-" & iCurrentQuantity.ToString
                myCommand.CommandType = System.Data.CommandType.StoredProcedure
                ' Clearing removes parameters left by the previous use of the command. Without it,
                ' the new ones would be added next to stale entries.
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("@Entity_Key", intEntityKeyValue)
                myCommand.Parameters.AddWithValue("@SN", StrSerialNum)
                myCommand.Parameters.AddWithValue("@Part_Name", PartNumber)
                myCommand.Parameters.AddWithValue("@LotQuantity", iCurrentQuantity)
                ' The output parameters are added with an empty placeholder and then switched to
                ' Output. Size 20 gives the provider room to return each value.
                myCommand.Parameters.AddWithValue("@Result", "")
                myCommand.Parameters.AddWithValue("@SPStatus", "")
                myCommand.Parameters("@Result").Direction = ParameterDirection.Output
                myCommand.Parameters("@Result").Size = 20
                myCommand.Parameters("@SPStatus").Direction = ParameterDirection.Output
                myCommand.Parameters("@SPStatus").Size = 20

                myCommand.ExecuteNonQuery()
                ' This flag only records that the procedure ran. A negative @SPStatus is logged
                ' below and ends in a failure status for the set, increment and decrement actions.
                ActionSuccess = True
                ' Both Object outputs are converted implicitly to Integer. A value that cannot
                ' convert throws into the Catch below.
                ResultCode = myCommand.Parameters("@Result").Value
                SPStatus = myCommand.Parameters("@SPStatus").Value

                If SPStatus < 0 Then
                    LogRecord("Error", "ActionLotManagement", "Failed, code = " & SPStatus.ToString)
                End If

            Catch ex As Exception
                ' If the call fails before ExecuteNonQuery returns, ActionSuccess stays False and
                ' SPStatus stays 0, so the branch below writes "Fail0".
                LogRecord("Error", "ExecuteActionLotManagement", ex.ToString)
            End Try

            ' Passing needs both a completed call and a non-negative status. Example: status 3
            ' writes ResultCode and "Pass", while status -2 writes an empty result and "Fail-2".
            If ActionSuccess = True And SPStatus >= 0 Then
                LogRecord("Logic", "LotManagement", StrActionDetails)
                ' The result and status settings hold variable IDs, so the values are written into
                ' whichever runtime variables the cell names.
                SetVarRunTimeValue(CInt(strLogicCell_LotManagement_ResultVariable(ChartIndex, CellIndex)), ResultCode.ToString, ChartIndex, CellIndex, "")
                SetVarRunTimeValue(CInt(strLogicCell_LotManagement_StatusVariable(ChartIndex, CellIndex)), "Pass", ChartIndex, CellIndex, "")
            Else
                ' The set action builds its own failure message, where the other actions put
                ' "Failed-" in front of their detail text.
                StrActionDetails = "Failed to set Lot Quantity to Value:PartNumber=" & PartNumber & ";" & " Serial Number=" & StrSerialNum & "Quantity to " & iCurrentQuantity.ToString
                LogRecord("Logic", "LotManagement", StrActionDetails)
                SetVarRunTimeValue(CInt(strLogicCell_LotManagement_ResultVariable(ChartIndex, CellIndex)), "", ChartIndex, CellIndex, "")
                SetVarRunTimeValue(CInt(strLogicCell_LotManagement_StatusVariable(ChartIndex, CellIndex)), "Fail" & SPStatus.ToString, ChartIndex, CellIndex, "")
            End If

        End If

        'Increment Lot Quantity Value
        '----------------------------
        If Action = "IncrementLotQuantityValue" Then
            'Update Lot Quantity
            Try
                If Not myCommand.CommandText = "Lot_IncQuantity" Then myCommand.CommandText = "Lot_IncQuantity"
                StrActionDetails = "Increment Lot Quantity Value:" & "Updated PartNumber=" & PartNumber & ";" & " Serial Number=" & StrSerialNum
                myCommand.CommandType = System.Data.CommandType.StoredProcedure
                myCommand.Parameters.Clear()
                ' Unlike the set and get calls, increment sends no @Entity_Key, so the lot is
                ' identified by serial number and part name alone.
                myCommand.Parameters.AddWithValue("@SN", StrSerialNum)
                myCommand.Parameters.AddWithValue("@Part_Name", PartNumber)
                myCommand.Parameters.AddWithValue("@Result", "")
                myCommand.Parameters.AddWithValue("@SPStatus", "")
                myCommand.Parameters("@Result").Direction = ParameterDirection.Output
                myCommand.Parameters("@Result").Size = 20
                myCommand.Parameters("@SPStatus").Direction = ParameterDirection.Output
                myCommand.Parameters("@SPStatus").Size = 20

                myCommand.ExecuteNonQuery()
                ActionSuccess = True
                ResultCode = myCommand.Parameters("@Result").Value
                SPStatus = myCommand.Parameters("@SPStatus").Value
                If SPStatus < 0 Then
                    LogRecord("Error", "ActionLotManagement", "Failed, code = " & SPStatus.ToString)
                End If

            Catch ex As Exception
                LogRecord("Error", "ExecuteActionLotManagement", ex.ToString)
            End Try

            ' The same rule as the set action applies: any non-negative status counts as a pass.
            If ActionSuccess = True And SPStatus >= 0 Then
                LogRecord("Logic", "LotManagement", StrActionDetails)
                SetVarRunTimeValue(CInt(strLogicCell_LotManagement_ResultVariable(ChartIndex, CellIndex)), ResultCode.ToString, ChartIndex, CellIndex, "")
                SetVarRunTimeValue(CInt(strLogicCell_LotManagement_StatusVariable(ChartIndex, CellIndex)), "Pass", ChartIndex, CellIndex, "")

            Else
                LogRecord("Logic", "LotManagement", "Failed-" & StrActionDetails)
                SetVarRunTimeValue(CInt(strLogicCell_LotManagement_ResultVariable(ChartIndex, CellIndex)), "", ChartIndex, CellIndex, "")
                SetVarRunTimeValue(CInt(strLogicCell_LotManagement_StatusVariable(ChartIndex, CellIndex)), "Fail" & SPStatus.ToString, ChartIndex, CellIndex, "")
            End If
        End If

        'Decrement Lot value
        '----------------------------
        If Action = "DecrementLotQuantityValue" Then
            'Update Lot Quantity
            Try
                If Not myCommand.CommandText = "Lot_DecQuantity" Then myCommand.CommandText = "Lot_DecQuantity"
                StrActionDetails = "Decrement Lot Quantity Value:" & "Updated PartNumber=" & PartNumber & ";" & " Serial Number=" & StrSerialNum
                myCommand.CommandType = System.Data.CommandType.StoredProcedure
                myCommand.Parameters.Clear()
                ' Decrement sends the same two inputs as increment and no @Entity_Key or quantity.
                myCommand.Parameters.AddWithValue("@SN", StrSerialNum)
                myCommand.Parameters.AddWithValue("@Part_Name", PartNumber)
                myCommand.Parameters.AddWithValue("@Result", "")
                myCommand.Parameters.AddWithValue("@SPStatus", "")
                myCommand.Parameters("@Result").Direction = ParameterDirection.Output
                myCommand.Parameters("@Result").Size = 20
                myCommand.Parameters("@SPStatus").Direction = ParameterDirection.Output
                myCommand.Parameters("@SPStatus").Size = 20

                myCommand.ExecuteNonQuery()
                ActionSuccess = True
                ResultCode = myCommand.Parameters("@Result").Value
                SPStatus = myCommand.Parameters("@SPStatus").Value
                If SPStatus < 0 Then
                    ' A distinct source tag here keeps decrement failures apart in the error log.
                    LogRecord("Error", "ActionLotManagement-DecrementLotQuantity", "Failed, code = " & SPStatus.ToString)
                End If

            Catch ex As Exception
                LogRecord("Error", "ExecuteActionlotManagement", ex.ToString)
            End Try


            If ActionSuccess = True And SPStatus >= 0 Then
                LogRecord("Logic", "LotManagement", StrActionDetails)
                SetVarRunTimeValue(CInt(strLogicCell_LotManagement_ResultVariable(ChartIndex, CellIndex)), ResultCode.ToString, ChartIndex, CellIndex, "")
                SetVarRunTimeValue(CInt(strLogicCell_LotManagement_StatusVariable(ChartIndex, CellIndex)), "Pass", ChartIndex, CellIndex, "")
            Else
                LogRecord("Logic", "LotManagement", "Failed-" & StrActionDetails)
                SetVarRunTimeValue(CInt(strLogicCell_LotManagement_ResultVariable(ChartIndex, CellIndex)), "", ChartIndex, CellIndex, "")
                SetVarRunTimeValue(CInt(strLogicCell_LotManagement_StatusVariable(ChartIndex, CellIndex)), "Fail" & SPStatus.ToString, ChartIndex, CellIndex, "")
            End If
        End If

        'Get Lot Quantity Value
        '----------------------
        If Action = "GetLotQuantityValue" Then
            Try
                If Not myCommand.CommandText = "Lot_GetQuantity" Then myCommand.CommandText = "Lot_GetQuantity"
                StrActionDetails = "Get Lot Quantity Value:" & "PartNumber=" & PartNumber & ";" & " Serial Number=" & StrSerialNum
                myCommand.CommandType = System.Data.CommandType.StoredProcedure
                myCommand.Parameters.Clear()
                ' Get sends @Entity_Key like the set action, but no quantity, because the quantity
                ' comes back in @Result.
                myCommand.Parameters.AddWithValue("@Entity_Key", intEntityKeyValue)
                myCommand.Parameters.AddWithValue("@SN", StrSerialNum)
                myCommand.Parameters.AddWithValue("@Part_Name", PartNumber)
                myCommand.Parameters.AddWithValue("@Result", "")
                myCommand.Parameters.AddWithValue("@SPStatus", "")
                myCommand.Parameters("@Result").Direction = ParameterDirection.Output
                myCommand.Parameters("@Result").Size = 20
                myCommand.Parameters("@SPStatus").Direction = ParameterDirection.Output
                myCommand.Parameters("@SPStatus").Size = 20

                myCommand.ExecuteNonQuery()
                ActionSuccess = True
                ' Only the status is read first. @Result is read only when the status is not
                ' negative, so ResultCode stays 0 otherwise.
                SPStatus = myCommand.Parameters("@SPStatus").Value
                If SPStatus < 0 Then
                    LogRecord("Error", "ActionLotManagement", "Failed, code = " & SPStatus.ToString)
                Else
                    ResultCode = myCommand.Parameters("@Result").Value

                End If


            Catch ex As Exception
                LogRecord("Error", "ExecuteActionLotManagement", "Get Existing Lot Quatitiy failed" & ex.ToString)
            End Try

            ' This test is stricter than the other actions: only a status of exactly 0 passes. A
            ' positive status reaches the failure branch even though its result was read, giving
            ' for example "Fail1".
            If ActionSuccess = True And SPStatus = 0 Then
                LogRecord("Logic", "LotManagement", StrActionDetails)
                SetVarRunTimeValue(CInt(strLogicCell_LotManagement_ResultVariable(ChartIndex, CellIndex)), ResultCode.ToString, ChartIndex, CellIndex, "")
                SetVarRunTimeValue(CInt(strLogicCell_LotManagement_StatusVariable(ChartIndex, CellIndex)), "Pass", ChartIndex, CellIndex, "")
            Else
                LogRecord("Logic", "LotManagement", "Failed-" & StrActionDetails)
                SetVarRunTimeValue(CInt(strLogicCell_LotManagement_ResultVariable(ChartIndex, CellIndex)), "", ChartIndex, CellIndex, "")
                ' A failed get clears the result variable, so a quantity from an earlier run is
                ' not left behind in it.
                SetVarRunTimeValue(CInt(strLogicCell_LotManagement_StatusVariable(ChartIndex, CellIndex)), "Fail" & SPStatus.ToString, ChartIndex, CellIndex, "")
            End If
        End If

    End Sub

End Module
