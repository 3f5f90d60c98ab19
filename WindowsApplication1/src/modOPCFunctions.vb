#Region "Option Settings"
Option Explicit On
#End Region

Module modOPCFunctions

    Public Sub OPCInit()

        Dim NumberOfGroups As Integer
        Dim r As Integer
        Dim RetVal As Integer
        Dim j As Integer
        Dim i As Integer
        Dim OPCMessage As String = ""
        Dim State As OPCDA.SERVERSTATUS

        ' Only one server is opened, so r is always 1 and the per-server arrays are read from
        ' index 1.
        For r = 1 To 1 ' need to check how many OPC servers we have to open

            'Since we could have more than one server defined here, connect only if the server
            'Srv object has not been already defined
            If Srv Is Nothing Then

                'Initialize status for this server to blank
                strOPC_Server_Status(r) = ""

                '**************************************** Connection
                Try
                    Srv = New OPCDA.NET.OpcServer()

                    ' make sure that the server name isn't changed
                    RetVal = Srv.Connect(strOPC_Server_Name(r))
                    ' On connect failure Srv is reset to Nothing so the next OPCInit call tries to
                    ' connect again.
                    If OPC.HRESULTS.Failed(RetVal) Then
                        strOPC_Server_Status(r) = "Error " & RetVal.ToString & " at connection to server."
                        Srv = Nothing
                        Exit Sub
                    End If

                Catch ex As Exception
                    strOPC_Server_Status(r) = ex.Message
                    Srv = Nothing
                    Exit Sub
                End Try

                '***************************************************** Get Status
                State = Nothing
                RetVal = Srv.GetStatus(State)
                If OPC.HRESULTS.Failed(RetVal) Then
                    strOPC_Server_Status(r) = "Error " & RetVal.ToString & " at GetStatus."
                    Srv.Disconnect()
                    Srv = Nothing
                    Exit Sub
                End If

                ' The status text is the name of the server's state value, e.g. its running state.
                strOPC_Server_Status(r) = State.eServerState.ToString

                '******************************************* Add group
                Try
                    ReadWriteGroup = New OPCDA.NET.SyncIOGroup(Srv)    ' this group will be used for read & write transactions
                    ' Items added to this group have their value changes delivered to
                    ' DataChangeHandler.
                    AsyncRefrGroup = New OPCDA.NET.RefreshGroup(Srv, AddressOf DataChangeHandler)   ' this group will be used for data change transactions

                Catch ex As Exception
                    Call LogRecord("Error", "OPCInit", ex.Message)
                    ' The server is disconnected before Srv is cleared, so a failed group setup
                    ' does not leave a connection open.
                    Srv.Disconnect()
                    Srv = Nothing
                    Exit Sub
                End Try
            End If

            ' The group loop also runs when Srv already existed, so each call registers the
            ' configured items again.
            NumberOfGroups = intOPC_NumberOf_OPCGroups

            For j = 1 To NumberOfGroups ' need to loop through each group within the server

                ' The match is exact and case-sensitive; a group marked anything other than "Read"
                ' or "Write" registers nothing.
                If strOPC_Group_ReadOrWrite(j) = "Read" Then ' if this is a read group (Async)
                    For i = 1 To intOPC_Group_Items_Counts(j)
                        'Add group items
                        RetVal = AsyncRefrGroup.Add(strOPC_Group_Items_Address(j, i)) ' this will add the item to the refresh group
                        If OPC.HRESULTS.Failed(RetVal) Then
                            OpcMessage = ReadWriteGroup.GetErrorString(RetVal)
                            OpcMessage = OpcMessage & ", Add to Refresh Group, Item id = " & strOPC_Group_Items_Address(j, i)
                            LogRecord("Error", "modGeneralFunctions-OPCInit", OpcMessage)
                            ' Leaving here skips the remaining items and groups. Items already
                            ' added stay registered.
                            Exit Sub
                        Else
                            ' Read and write items share one runtime table and one counter.
                            ' DataChangeHandler finds its variable by searching this table by
                            ' address.
                            intOPC_NumberOf_Read_Items = intOPC_NumberOf_Read_Items + 1
                            strOPC_Runtime_Read_Item_Name(intOPC_NumberOf_Read_Items) = strOPC_Group_Items_VariableName(j, i)
                            strOPC_Runtime_Read_Item_Address(intOPC_NumberOf_Read_Items) = strOPC_Group_Items_Address(j, i)
                            'identify the variable as OPC, and the tag index  [variable for OPC Read] is the mapping data index
                            strOPC_Runtime_Read_Item_VariableIndex(intOPC_NumberOf_Read_Items) = intOPC_Group_Items_VariableIndex(j, i)
                        End If
                    Next i
                End If

                ' Only the first item of a write group is used.
                If strOPC_Group_ReadOrWrite(j) = "Write" Then ' if this is a write
                    'Add 1 item for this group. Each write will have only 1 item
                    ItemData = ReadWriteGroup.Item(strOPC_Group_Items_Address(j, 1))
                    If ItemData Is Nothing Then 'Was not in the group
                        ReadWriteGroup.Add(strOPC_Group_Items_Address(j, 1))
                    End If
                    ItemData = ReadWriteGroup.Item(strOPC_Group_Items_Address(j, 1))
                    If ItemData Is Nothing Then
                        OpcMessage = "Item not found:" & strOPC_Group_Items_Address(j, 1)
                        Call LogRecord("Error", "modOPCFunctions-OPCInit", "Item not found:" & strOPC_Group_Items_Address(j, 1) & "-" & OpcMessage)
                        Exit Sub
                    Else
                        intOPC_NumberOf_Read_Items = intOPC_NumberOf_Read_Items + 1
                        strOPC_Runtime_Read_Item_Name(intOPC_NumberOf_Read_Items) = strOPC_Group_Items_VariableName(j, 1)
                        strOPC_Runtime_Read_Item_Address(intOPC_NumberOf_Read_Items) = strOPC_Group_Items_Address(j, 1)
                        'identify the variable as OPC, and the tag index  [variable for OPC Read] as the data index
                        strOPC_Runtime_Read_Item_VariableIndex(intOPC_NumberOf_Read_Items) = intOPC_Group_Items_VariableIndex(j, 1)
                        ' Access rights, data type and server handle are recorded only for write
                        ' items.
                        strOPC_Runtime_Read_Item_AccessRights(intOPC_NumberOf_Read_Items) = ItemData.OpcIInfo.AccessRights.ToString
                        strOPC_Runtime_Read_Item_DataType(intOPC_NumberOf_Read_Items) = ItemData.OpcIInfo.CanonicalDataType.ToString
                        strOPC_Runtime_Read_Item_ServerHandle(intOPC_NumberOf_Read_Items) = ItemData.OpcIInfo.HandleServer.ToString
                    End If
                End If

            Next j

        Next r

    End Sub

    Public Sub OPCWriteToItem(ItemAddress As String, ValueToWrite As String)
        Dim ErrorCode As Integer
        Try
            ItemData = ReadWriteGroup.Item(ItemAddress)
            ErrorCode = ReadWriteGroup.Write(ItemData, ValueToWrite)
            ' Any nonzero return is treated as a failure. The error code and message keep the last
            ' failure and are not cleared on success.
            If ErrorCode Then
                lngOPC_OPCWriteAction_ErrorCode = ErrorCode
                strOPC_OPCWriteAction_ErrorMessage = ReadWriteGroup.GetErrorString(ErrorCode)
                LogRecord("Error", "OPCWrite", "WriteToItem-NonZeroReturnCode, ItemAddress=" & ItemAddress & ", " & strOPC_OPCWriteAction_ErrorMessage)
            End If
        Catch ex As Exception
            ' Exceptions are logged and not rethrown, and they leave the write error code and
            ' message unchanged.
            LogRecord("Error", "OPCWrite", "WriteToItem-Exception, ItemAddress=" & ItemAddress & ", " & ex.Message)
        End Try
    End Sub

    Public Sub DataChangeHandler(sender As Object, e As OPCDA.NET.DataChangeEventArgs)
        Dim n As Integer
        Dim i As Integer
        Dim TempValue As Object
        Dim Quality As String
        Dim T As Date
        Dim ReadItemData As OPCDA.NET.ItemDef
        Dim TempItemID As String
        For i = 0 To e.sts.Length - 1
            n = e.sts(i).HandleClient
            TempValue = e.sts(i).DataValue
            Quality = AsyncRefrGroup.GetQualityString(e.sts(i).Quality)
            ' The server timestamp is a FILETIME and is converted to local time.
            T = Date.FromFileTime(e.sts(i).TimeStamp)

            ReadItemData = AsyncRefrGroup.FindClientHandle(n)
            If ReadItemData IsNot Nothing Then
                ' This records the local receive time, not the server timestamp.
                strOPC_OPCNewValue_Timestamp = Date.Now
                TempItemID = ReadItemData.OpcIDef.ItemID
                ' The scan does not stop at the first match, so every table entry with this
                ' address updates its variable. Write-group entries (variable index -1) have none.
                For m = 1 To intOPC_NumberOf_Read_Items
                    If strOPC_Runtime_Read_Item_Address(m) = TempItemID And CInt(strOPC_Runtime_Read_Item_VariableIndex(m)) > 0 Then
                        SetVarRunTimeValue(CInt(strOPC_Runtime_Read_Item_VariableIndex(m)), Convert.ToString(TempValue), 0, 0, "DataChangeHandler for OPC")
                        'Log the OPC value change for timestamp reasons.
                        LogRecord("OPC", "DataChangeHandler", "OPC Changed value-tag " & strVarName(CInt(strOPC_Runtime_Read_Item_VariableIndex(m))) & "=" & Convert.ToString(TempValue))
                    End If
                Next m
            End If

        Next
    End Sub

    Public Sub OPCDisconnect()

        'Clean up the group manually (otherwise the server object cannot be deleted).
        If Srv IsNot Nothing Then
            ' Both groups are disposed before the server disconnects.
            AsyncRefrGroup.Dispose()
            ReadWriteGroup.Dispose()
            Srv.Disconnect()
            Srv = Nothing
            ' Only server 1's status is updated, which matches OPCInit opening server 1 only.
            strOPC_Server_Status(1) = "Disconnected"
        End If

    End Sub

End Module
