Partial Module modFunctions

    Public bLoadDBBColumnNames As Boolean

    ''' <summary>
    ''' Action must match "Switch", "Copy", "Delete" or "Rename" exactly, with the same case. Any
    ''' other value changes nothing.
    ''' </summary>
    Public Sub LogicChartManagement(ByVal Action As String, ByVal LogicChartIndex1 As Integer, ByVal LogicChartIndex2 As Integer)
        Dim index1, index11 As Integer

        ' Switch and Copy use intCurrentLogicIndex and intLogicShiftPriorIndex, not the two index
        ' parameters.
        If Action = "Switch" Then LogicEditSwitchAll(intCurrentLogicIndex, intLogicShiftPriorIndex)

        ' The copy goes into the slot just past the last chart, and only then is the count raised.
        ' For example, with 4 charts the copy lands in slot 5 and the count becomes 5.
        If Action = "Copy" Then LogicEditCopyAll(intCurrentLogicIndex, (intCurrentNumberOfLogics + 1)) : intCurrentNumberOfLogics += 1

        If Action = "Delete" Then
            ' With no charts, the count is left at zero rather than going negative.
            If intCurrentNumberOfLogics > 0 Then
                For index1 = 1 To intCurrentNumberOfLogics
                    If index1 < LogicChartIndex1 Then 'continue with same index for both
                    End If
                    If index1 = LogicChartIndex1 Then 'continue with same index for both
                    End If
                    ' Each later chart moves down one slot, in ascending order, so every chart is
                    ' read before it is overwritten. Deleting chart 2 of 5 copies 3 to 2, 4 to 3
                    ' and 5 to 4. Slot 5 keeps its old data but now lies past the count.
                    If index1 > LogicChartIndex1 Then
                        LogicEditCopyAll(index1, (index1 - 1))
                    End If
                Next index1
                intCurrentNumberOfLogics -= 1
            End If
        End If

        If Action = "Rename" Then
        End If

    End Sub

    ''' <summary>
    ''' Swaps two charts, using slot 0 as scratch space, so slot 0 must never hold a real chart.
    ''' Slot 0 has to be filled before LogicIndex1 is overwritten, or the first chart is lost.
    ''' </summary>
    Public Sub LogicEditSwitchAll(ByVal LogicIndex1 As Integer, ByVal LogicIndex2 As Integer)
        Dim index As Integer

        'copy the values of the first logic index to zero
        strLogicName(0) = strLogicName(LogicIndex1)
        strLogicDescription(0) = strLogicDescription(LogicIndex1)
        strLogicStation(0) = strLogicStation(LogicIndex1)
        strLogicAssociatedDeviceName(0) = strLogicAssociatedDeviceName(LogicIndex1)
        strLogicAssociatedStationName(0) = strLogicAssociatedStationName(LogicIndex1)
        strLogicControlCharsEnabled(0) = strLogicControlCharsEnabled(LogicIndex1)
        strLogicControlCharsPrefix(0) = strLogicControlCharsPrefix(LogicIndex1)
        strLogicControlCharsSuffix(0) = strLogicControlCharsSuffix(LogicIndex1)
        ' Entries 1 to 30 of each chart are moved with LogicEditCopy along with the chart's own
        ' fields.
        For index = 1 To MaxCount_LogicChartCells
            LogicEditCopy(LogicIndex1, index, 0, index, True)
        Next index

        'copy the values of the second logic index to the first
        strLogicName(LogicIndex1) = strLogicName(LogicIndex2)
        strLogicDescription(LogicIndex1) = strLogicDescription(LogicIndex2)
        strLogicStation(LogicIndex1) = strLogicStation(LogicIndex2)
        strLogicAssociatedDeviceName(LogicIndex1) = strLogicAssociatedDeviceName(LogicIndex2)
        strLogicAssociatedStationName(LogicIndex1) = strLogicAssociatedStationName(LogicIndex2)
        strLogicControlCharsEnabled(LogicIndex1) = strLogicControlCharsEnabled(LogicIndex2)
        strLogicControlCharsPrefix(LogicIndex1) = strLogicControlCharsPrefix(LogicIndex2)
        strLogicControlCharsSuffix(LogicIndex1) = strLogicControlCharsSuffix(LogicIndex2)
        For index = 1 To MaxCount_LogicChartCells
            LogicEditCopy(LogicIndex2, index, LogicIndex1, index, True)
        Next index

        'copy the values in zero to the second logic index
        strLogicName(LogicIndex2) = strLogicName(0)
        strLogicDescription(LogicIndex2) = strLogicDescription(0)
        strLogicStation(LogicIndex2) = strLogicStation(0)
        strLogicAssociatedDeviceName(LogicIndex2) = strLogicAssociatedDeviceName(0)
        strLogicAssociatedStationName(LogicIndex2) = strLogicAssociatedStationName(0)
        strLogicControlCharsEnabled(LogicIndex2) = strLogicControlCharsEnabled(0)
        strLogicControlCharsPrefix(LogicIndex2) = strLogicControlCharsPrefix(0)
        strLogicControlCharsSuffix(LogicIndex2) = strLogicControlCharsSuffix(0)
        For index = 1 To MaxCount_LogicChartCells
            LogicEditCopy(0, index, LogicIndex2, index, True)
        Next index
    End Sub

    Public Sub PLCGroupDeleteCurrent()
        Dim bIsClicked As Boolean
        Dim index1, index2 As Integer
        ' Shifts later groups down over the current one. When the current group is the last, the
        ' loop does not run and only the count drops. The vacated last slot keeps stale data past
        ' the count.
        For index1 = intCurrentPLCGroupIndex To intCurrentNumberOf_PLC_Groups - 1
            strPLC_Group_Name(index1) = strPLC_Group_Name(index1 + 1)
            strPLC_Group_Description(index1) = strPLC_Group_Description(index1 + 1)
            strPLC_Group_Device_Name(index1) = strPLC_Group_Device_Name(index1 + 1)
            strPLC_Group_RefreshRate(index1) = strPLC_Group_RefreshRate(index1 + 1)
        Next index1
        intCurrentNumberOf_PLC_Groups -= 1
    End Sub

    Public Sub OPCGroupDeleteCurrent()
        Dim bIsClicked As Boolean
        Dim index1, index2 As Integer
        'We are going to delete the current index.
        'Rearrange all of the coming records to prepare for if an OPC group index was deleted.
        For index1 = intCurrentOPCGroupIndex To intCurrentNumberOf_OPC_Groups - 1
            strOPC_Group_Name(index1) = strOPC_Group_Name(index1 + 1)
            strOPC_Group_Description(index1) = strOPC_Group_Description(index1 + 1)
            strOPC_Group_Server(index1) = strOPC_Group_Server(index1 + 1)
            strOPC_Group_Server_Description(index1) = strOPC_Group_Server_Description(index1 + 1)
            strOPC_Group_RefreshRate(index1) = strOPC_Group_RefreshRate(index1 + 1)
        Next index1
        intCurrentNumberOf_OPC_Groups -= 1
    End Sub

    Public Sub OPCServerDeleteCurrent()
        Dim bIsClicked As Boolean
        Dim index1, index2 As Integer
        'Since we chose delete from the menu, we are going to delete the selected OPC server.
        'Find the index of the selected OPC server; the number of OPC server records must be decreased.
        For index1 = 1 To intCurrentNumberOf_OPC_Servers
            If strOPC_Server(index1) = strClickedNodeTag Then
                intCurrentOPCServerIndex = index1
                Exit For
            End If
        Next index1
        If intCurrentOPCServerIndex > 0 Then 'we have found an index of an OPC server to delete.
            ' Removing the last server needs no shift, only a smaller count.
            If intCurrentOPCServerIndex = intCurrentNumberOf_OPC_Servers Then
                intCurrentNumberOf_OPC_Servers -= 1
            Else
                'We are going to delete the current index.
                'Rearrange all of the coming records to prepare for if an OPC server index was deleted.
                For index1 = intCurrentOPCServerIndex To intCurrentNumberOf_OPC_Servers - 1
                    strOPC_Server(index1) = strOPC_Server(index1 + 1)
                    strOPC_Server_Description(index1) = strOPC_Server_Description(index1 + 1)
                Next index1
                intCurrentNumberOf_OPC_Servers -= 1
            End If

            'Now check for any OPC groups that were dependent on this OPC server
            'check all groups to see if they are dependent on this OPC server
            For index1 = intCurrentNumberOf_OPC_Groups To 1 Step -1
                If strOPC_Group_Server(index1) = strClickedNodeTag Then 'this group belongs to the deleted server
                    intCurrentOPCGroupIndex = index1
                    OPCGroupDeleteCurrent()
                End If
            Next index1
        End If
    End Sub
    Public Sub PLCDeviceDeleteCurrent()
        Dim bIsClicked As Boolean
        Dim index1, index2 As Integer
        'Since we chose delete from the menu, we are going to delete the selected PLC device.
        'Find the index of the selected PLC device; the number of PLC device records must be decreased.
        For index1 = 1 To intCurrentNumberOf_PLC_Devices
            If strPLC_Device(index1) = strClickedNodeTag Then
                intCurrentPLCDeviceIndex = index1
                Exit For
            End If
        Next index1
        If intCurrentPLCDeviceIndex > 0 Then 'we have found an index of a PLC device to delete.
            Dim strDeletedDevice As String = strPLC_Device(intCurrentPLCDeviceIndex) 'the clicked node's tag is its index, not its name
            If intCurrentPLCDeviceIndex = intCurrentNumberOf_PLC_Devices Then
                intCurrentNumberOf_PLC_Devices -= 1
            Else
                'We are going to delete the current index.
                'Rearrange all of the coming records to prepare for if a PLC device index was deleted.
                For index1 = intCurrentPLCDeviceIndex To intCurrentNumberOf_PLC_Devices - 1
                    strPLC_Device(index1) = strPLC_Device(index1 + 1)
                    strPLC_Device_Description(index1) = strPLC_Device_Description(index1 + 1)
                    strPLC_IP_Address(index1) = strPLC_IP_Address(index1 + 1)
                Next index1
                intCurrentNumberOf_PLC_Devices -= 1
            End If

            'Now check for any PLC groups that were dependent on this PLC device
            'check all groups to see if they are dependent on this PLC device
            For index1 = intCurrentNumberOf_PLC_Groups To 1 Step -1
                If strPLC_Group_Device_Name(index1) = strDeletedDevice Then 'this group belongs to the deleted device
                    intCurrentPLCGroupIndex = index1
                    PLCGroupDeleteCurrent()
                End If
            Next index1
        End If
    End Sub

End Module
