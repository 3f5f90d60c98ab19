Option Explicit On

Imports System.Diagnostics
Imports System.ComponentModel
Imports System.IO
Imports AutomatedSolutions.ASCommStd


''' <summary>
''' The arrays are filled from index 1 because every counter is incremented before use. That allows
''' at most 10 channels, 10 devices, 10 groups and 30 items. The counters are never reset, so
''' calling ASCommInit again continues numbering after the existing entries.
''' </summary>
Module modASCommFunctions
    ' Module scoped variables to store channel,device,group and item objects to collect diagnostic data.
    Private intmyChannel As Integer
    Private intmyDevices As Integer
    Private intmyGroups As Integer
    Private intmyItems As Integer

    Private iLogIndex As Integer
    Private _myChannel(10) As AutomatedSolutions.ASCommStd.AB.Logix.Net.Channel
    Private _myDevice(10) As AutomatedSolutions.ASCommStd.AB.Logix.Device
    Private _myGroup(10) As AutomatedSolutions.ASCommStd.AB.Logix.Group
    Private _myItem(30) As AutomatedSolutions.ASCommStd.AB.Logix.Item

    Public Log(100000) As String
    Public Sub LogRecordtoArray(ByVal s As String)
        ' Log(0) is never written because the index is incremented before use. Once the index
        ' reaches 100000 it stays there, so each later entry overwrites the last slot and earlier
        ' entries are kept.
        iLogIndex += 1
        If iLogIndex > 100000 Then
            iLogIndex = 100000
        End If
        ' "hh" is a 12-hour hour with no AM/PM marker, so entries made at 01:00 and at 13:00 both
        ' show hour 01.
        Log(iLogIndex) = DateTime.Now.ToString("hh:mm:ss:fff") & " " & s
    End Sub
    Public Sub AddEvent(ByVal eventText As String)
        LogRecordtoArray(eventText)
        ' Items can only be changed on the UI thread. ASComm events arrive on ThreadPool threads,
        ' so the call is marshalled through Invoke, which blocks the caller until the UI thread
        ' has run it.
        If frmASCComm.listBoxMessage.InvokeRequired Then
            frmASCComm.listBoxMessage.Invoke(New Action(Of String)(AddressOf AddEvent), eventText)
        Else
            ' Inserting at index 0 keeps the newest message at the top of the list box.
            frmASCComm.listBoxMessage.Items.Insert(0, DateTime.Now.ToString("hh:mm:ss:fff") & " " & eventText)
        End If
    End Sub
    Public Sub ASCommInit()
        ' Initialize libraries if required, typically done once when the application loads.
        Dim strPLCIPAddress As String = Trim("192.168.0.18,1,0")

        Dim strPLCTag As String = Trim("myTag")
        Dim bUseAlternateSource As Boolean = False
        If bUseAlternateSource = True Then
            Try

                Dim s2 As String
                Dim objReader As StreamReader
                AddEvent("Trace-ASComm-Attempt File Open:c:\plantwatchconfig\pwJSPPLCConfig.txt")
                objReader = New StreamReader("c:\plantwatchconfig\pwJSPPLCConfig.txt")
                AddEvent("Trace-ASComm-File Open:-c:\plantwatchconfig\pwJSPPLCConfig.txt")
                ' The first line of the file is the address and the second is the tag. If a line
                ' is missing, Trim turns the Nothing from ReadLine into an empty string.
                s2 = objReader.ReadLine
                strPLCIPAddress = Trim(s2)
                AddEvent("Trace-ASComm-IP Address: " & strPLCIPAddress)
                s2 = objReader.ReadLine
                strPLCTag = Trim(s2)
                AddEvent("Trace-ASComm-PLC  Tag: " & strPLCTag)
                AddEvent("Trace-ASComm-File Close:-c:\plantwatchconfig\pwJSPPLCConfig.txt")
                objReader.Close()
            Catch ex As System.Exception
                AddEvent("Trace-ASComm-File Error: Failed to open file c:\plantwatchconfig\pwJSPPLCConfig.txt " & ex.Message)
                System.Windows.Forms.MessageBox.Show(ex.Message, "System Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

        ' Each configured PLC gets its own channel and exactly one device, so the channel and
        ' device counters advance together.
        For i As Integer = 1 To intCurrentNumberOfPLCDevices ' Create the ASComm Channel, Device, Groups and ITem object.
            Try
                ' Create the channel's object
                intmyChannel += 1
                _myChannel(intmyChannel) = New AutomatedSolutions.ASCommStd.AB.Logix.Net.Channel()
                AddHandler _myChannel(intmyChannel).Error, AddressOf Channel_Error
            Catch lex As LicenseException
                ' License Exceptions are thrown when a runtime component on an unlicensed machine is created with a development component.
                If lex.Message.ToLower.Contains("expired") Then
                    ' This exception was thrown because the license is missing or formatted incorrectly, or possibly expired.
                    MessageBox.Show(lex.Message, "ASComm IoT License Expired Exception Thrown", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    ' This exception was thrown because the current project namespace is not found in the allowed licensed namespaces.
                    MessageBox.Show(lex.Message, "ASComm IoT License Exception Thrown", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message, "System Exception", MessageBoxButtons.OK, MessageBoxIcon.Error)
                frmMain.Close()
            End Try

            intmyDevices += 1
            ' The same path suffix is appended to every configured address, so the configuration
            ' holds only the address part.
            _myDevice(intmyDevices) = New AutomatedSolutions.ASCommStd.AB.Logix.Device(strPLC_IP_Address(i) & ",1,0")

            _myChannel(intmyChannel).Devices.Add(_myDevice(intmyDevices))
            AddHandler _myDevice(intmyDevices).Error, AddressOf Device_Error
            AddEvent("Trace-ASCommInit()-Device created:  " & strPLC_IP_Address(i))

            For k As Integer = 1 To intCurrentNumberOfPLCGroups ' Create the ASComm Groups and Item objects.
                ' Groups are attached to a device by matching device names, and every matching
                ' group is created.
                If strPLC_Device(i) = strPLC_Group_Device_Name(k) Then
                    intmyGroups += 1
                    ' Integer.Parse throws on an empty or non-numeric refresh rate. This loop has
                    ' no Try around it, so that exception leaves ASCommInit.
                    _myGroup(intmyGroups) = New AutomatedSolutions.ASCommStd.AB.Logix.Group(False, Integer.Parse(strPLC_Group_Refreshrate(k)))
                    _myGroup(intmyGroups).Active = True
                    _myGroup(intmyGroups).UpdateRate = Integer.Parse(strPLC_Group_Refreshrate(k))
                    _myDevice(intmyDevices).Groups.Add(_myGroup(intmyGroups))
                    AddEvent("Trace-ASCommInit()-Group created:  " & strPLC_Group_Name(k))
                    For x As Integer = 1 To intCurrentNumberOfVars
                        ' Items are linked to a group through strPLC_Device_Group_Name, not
                        ' through the strPLC_Group_Name written to the log.
                        If strVarPLCGroupName(x) = strPLC_Device_Group_Name(k) Then
                            intmyItems += 1
                            _myItem(intmyItems) = New AutomatedSolutions.ASCommStd.AB.Logix.Item(strVarName(x), strVarPLCItemAddress(x))
                            AddHandler _myItem(intmyItems).Error, AddressOf Item_Error
                            ' Handlers are attached before the item joins an active group, so the
                            ' first data change is not missed.
                            AddHandler _myItem(intmyItems).DataChanged, AddressOf ASComm_Item_Data_Changed
                            _myGroup(intmyGroups).Items.Add(_myItem(intmyItems))
                            Dim groupIndex As Integer = _myGroup(intmyGroups).Items.Count
                            Try
                                ' The match is exact and case-sensitive. A type not in this list
                                ' leaves HWTagType at the library's default.
                                If strVarPLCDataType(x) = "AUTO" Then
                                    _myItem(intmyItems).HWTagType = AutomatedSolutions.ASCommStd.AB.Logix.TagType.Automatic
                                ElseIf strVarPLCDataType(x) = "BOOL" Then
                                    _myItem(intmyItems).HWTagType = AutomatedSolutions.ASCommStd.AB.Logix.TagType.AB_BOOL
                                ElseIf strVarPLCDataType(x) = "SINT" Then
                                    _myItem(intmyItems).HWTagType = AutomatedSolutions.ASCommStd.AB.Logix.TagType.AB_SINT
                                ElseIf strVarPLCDataType(x) = "INT" Then
                                    _myItem(intmyItems).HWTagType = AutomatedSolutions.ASCommStd.AB.Logix.TagType.AB_INT
                                ElseIf strVarPLCDataType(x) = "DINT" Then
                                    _myItem(intmyItems).HWTagType = AutomatedSolutions.ASCommStd.AB.Logix.TagType.AB_DINT
                                ElseIf strVarPLCDataType(x) = "SINT" Then
                                    _myItem(intmyItems).HWTagType = AutomatedSolutions.ASCommStd.AB.Logix.TagType.AB_SINT
                                ElseIf strVarPLCDataType(x) = "REAL" Then
                                    _myItem(intmyItems).HWTagType = AutomatedSolutions.ASCommStd.AB.Logix.TagType.AB_REAL
                                ElseIf strVarPLCDataType(x) = "STRING" Then
                                    _myItem(intmyItems).HWTagType = AutomatedSolutions.ASCommStd.AB.Logix.TagType.AB_STRING
                                ElseIf strVarPLCDataType(x) = "LINT" Then
                                    _myItem(intmyItems).HWTagType = AutomatedSolutions.ASCommStd.AB.Logix.TagType.AB_LINT
                                ElseIf strVarPLCDataType(x) = "USINT" Then
                                    _myItem(intmyItems).HWTagType = AutomatedSolutions.ASCommStd.AB.Logix.TagType.AB_USINT
                                ElseIf strVarPLCDataType(x) = "UINT" Then
                                    _myItem(intmyItems).HWTagType = AutomatedSolutions.ASCommStd.AB.Logix.TagType.AB_UINT
                                ElseIf strVarPLCDataType(x) = "UDINT" Then
                                    _myItem(intmyItems).HWTagType = AutomatedSolutions.ASCommStd.AB.Logix.TagType.AB_UDINT
                                ElseIf strVarPLCDataType(x) = "ULINT" Then
                                    _myItem(intmyItems).HWTagType = AutomatedSolutions.ASCommStd.AB.Logix.TagType.AB_ULINT
                                ElseIf strVarPLCDataType(x) = "LREAL" Then
                                    _myItem(intmyItems).HWTagType = AutomatedSolutions.ASCommStd.AB.Logix.TagType.AB_LREAL
                                ElseIf strVarPLCDataType(x) = "DWORD" Then
                                    _myItem(intmyItems).HWTagType = AutomatedSolutions.ASCommStd.AB.Logix.TagType.AB_DWORD
                                End If

                            Catch ex1 As Exception
                                AddEvent("Trace-ASCommInit()- " & ex1.Message)
                            End Try
                            AddEvent("Trace-ASCommInit()_Item added :  " & strVarName(x) & "-" & strVarPLCItemAddress(x))
                        End If
                    Next
                End If
            Next
        Next

    End Sub

    Public Sub ASCommDisconnect()
        AddEvent("Entry - ASCommDisconnect()")
        If _myChannel Is Nothing Then Return ' If never connected to start with just end the routine
        ' need to indicate to the channel that we no longer want to receive events
        For i As Integer = 1 To intmyChannel
            RemoveHandler _myChannel(i).Error, AddressOf Channel_Error
        Next
        For i As Integer = 1 To intmyDevices
            RemoveHandler _myDevice(i).Error, AddressOf Device_Error
        Next
        For i As Integer = 1 To intmyItems
            RemoveHandler _myItem(i).Error, AddressOf Item_Error
        Next
        For i As Integer = 1 To intmyItems
            RemoveHandler _myItem(i).DataChanged, AddressOf ASComm_Item_Data_Changed
        Next
        ' Once you no longer need the object, dispose of the object.
        For i As Integer = 1 To intmyChannel
            _myChannel(i).Dispose()
        Next
    End Sub
    Private Sub Channel_Error(ByVal sender As Object, ByVal e As AutomatedSolutions.ASCommStd.ChannelEventArgs)
        AddEvent("Error-ASComm-Channel.Error event fired: " & e.Message)
    End Sub
    Private Sub Device_Error(ByVal sender As Object, ByVal e As AutomatedSolutions.ASCommStd.DeviceEventArgs)
        AddEvent("Error-ASComm-Device.Error event fired: " & e.Message)
    End Sub
    Private Sub Item_Error(ByVal sender As Object, ByVal e As AutomatedSolutions.ASCommStd.ItemEventArgs)
        AddEvent("Error-ASComm-Item.Error event fired: " & e.Message)

    End Sub

    ''' <summary>
    ''' Only Good quality is acted on. For any other quality, the only trace is the
    ''' "ASComm_Item_Data_Changed" log line.
    ''' </summary>
    Private Sub ASComm_Item_Data_Changed(ByVal sender As Object, ByVal e As AutomatedSolutions.ASCommStd.ItemDataChangedEventArgs)
        ' ASComm Item_Data_Changed event. 
        ' Triggered when a data change occurs based upon an activated group's items and update rate.
        ' This callback is invoked from a ThreadPool thread on a periodic basis. Therefore,
        ' you should pay attention to thread-safety when acknowledging this callback.

        ' Sender argument is the ASComm.Item object.
        Dim theItem As AutomatedSolutions.ASCommStd.AB.Logix.Item = DirectCast(sender, AutomatedSolutions.ASCommStd.AB.Logix.Item)

        ' e argument provides additional information.
        ' ASCommStd.ItemDataChangedEventArgs.DataChangedIndexList provides a list of indexes that changed.
        ' If the item is a scalar, the DataChangerIndexList property returns nothing.
        ' If the item is an array or structure, the DataChangerIndexList describes to you the array or structure's 
        ' internal integer.
        ' Nothing is returned to you if the array or structure has not changed since the last gruop update.
        ' Note that if enableSmartCache is used, the DataChangerIndexList will be an empty collection.
        Dim strEventInfo As New Text.StringBuilder(" Item.DataChange event fired, quality is " & theItem.Quality.ToString())

        Dim strResult As String = ""
        AddEvent("ASComm_Item_Data_Changed")
        If theItem.Quality = AutomatedSolutions.ASCommStd.Quality.Good Then
            ' A scalar item is joined directly. For example, Values {42} gives "42", and a
            ' three-element item {1, 2, 3} gives "1,2,3".
            If CType(theItem.Values, Object())(0).GetType().IsArray = False Then
                strResult = String.Join(",", CType(theItem.Values, Object()))

            Else
                Dim sb As New Text.StringBuilder
                For i As Integer = 0 To theItem.Elements - 1
                    For Each element In CType(theItem.Values, Object())
                        sb.Append(element.ToString & ",")
                    Next
                Next
                ' This removes the trailing comma that the loop above leaves after the last value.
                sb.Remove(sb.Length - 1, 1)
                strResult = sb.ToString
            End If
            Dim bplctag As Boolean = False
            ' Only the first variable of type "PLC Tag" whose address equals the item's tag name
            ' gets the value. Any later variable with the same address is never updated.
            For i As Integer = 1 To intCurrentNumberOfVars
                If strVarType(i) = "PLC Tag" Then
                    If theItem.HWTagName = strVarPLCItemAddress(i) Then
                        bplctag = True
                        Dim intVarIndex As Integer = modLogicFunctions.GetVariableIndex(strVarName(i))
                        SetVarRunTimeValue(intVarIndex, strResult, 0, 0, "ASComm_Item_Data_Changed")
                        AddEvent("Trace-ASComm_Item_Data_Changed()--------------------->PLC Changed value-tag " & strVarName(i) & "=" & strResult)
                        Exit For
                    End If
                End If

            Next
            If bplctag = False Then
            End If

            If IsNothing(e.DataChangedIndexList) = False AndAlso e.DataChangedIndexList.Count > 0 Then
            End If
        End If

    End Sub
    ''' <summary>
    ''' An Async Sub cannot be awaited by its caller, so the caller cannot see whether the write
    ''' worked. Success and failure are reported only through AddEvent.
    ''' </summary>
    Public Async Sub ASComm_Write_Data_Item(ByVal strItemAddresss As String, ByVal strValuetoWrite As String)

        ' Example of asynchronously writing a value to a Tag item that is in a device connected to a PLC
        ' Write is the quickest action to do where AsyncWrite takes 3-4 updaterates with a slower device to complete
        AddEvent("Trace-ASComm_Write_Data_Item-Async write started...")
        ' The stopwatch starts before the item search, so the logged time includes the search as
        ' well as the write.
        Dim _timer As New Stopwatch
        _timer.Start()
        Dim allcells() As String = strValuetoWrite.Split(","c)
        Dim bFound As Boolean = False
        Dim j As Integer
        ' The first item with a matching tag name is used. After Exit For, j still points at that
        ' item, and it is used below.
        For j = 1 To intmyItems
            If strItemAddresss = _myItem(j).HWTagName Then
                bFound = True
                Exit For
            End If
        Next j
        If bFound = True Then
            Try
                AddEvent("Trace-ASComm_Write_Data_Item [" & strValuetoWrite & "]")

                ' The whole string, commas included, is passed to WriteAsync unchanged.
                Await _myItem(j).WriteAsync(strValuetoWrite)

                _timer.Stop()
                AddEvent("Trace-ASComm_Write_Data_Item-Successful write transaction (" + _timer.ElapsedMilliseconds.ToString() + " mSec), [" + strItemAddresss + "][" + strValuetoWrite + "]")
            Catch ex As Exception
                AddEvent("Error-ASComm_Write_Data_Item-Write Error (" + _timer.ElapsedMilliseconds.ToString() + " mSec) " & ex.Message)
            End Try
        Else
            AddEvent("Error-ASComm_Write_Data_Item-Write Error ( " & strItemAddresss & " )  PLC Item Addtess Not Found")
        End If
    End Sub

End Module
