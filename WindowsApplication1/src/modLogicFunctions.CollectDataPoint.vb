' Records attribute values for a part by resolving a name, a value, a part number and a serial
' number from the current logic cell's settings, then passing them to the Item_Attribute_Insert
' stored procedure. Each input's type setting picks its source: the device reading, a runtime
' variable, a constant, or, for Name and Value, a numbered series of variables. When Name or Value
' is an array, nested loops insert every name/value pairing across the two index ranges. Otherwise
' each range stays 1 to 1 and a single insert runs, and each insert's status goes to the cell's
' status variable and to the logs.
Option Explicit On
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports AutomatedSolutions.Shuttle.IPC

Partial Module modLogicFunctions
    ''' <summary>
    ''' Reads every setting from modVariables arrays indexed by ChartIndex and CellIndex. It reuses
    ''' myCommand and intEntityKeyValue, which are not declared in this method, and the command's
    ''' connection must already be open because ExecuteNonQuery needs it.
    ''' </summary>
    Public Sub ExecuteActionCollectDataPoint(ByVal DeviceValue As String, ByVal ChartIndex As Integer, ByVal CellIndex As Integer, ByVal StationName As String)
        Dim sLoopIndex As Integer, nLoopIndex As Integer
        Dim strTemp As String, varIndex As Integer
        Dim strNameArray As String
        Dim strVarName As String
        Dim strLogData As String
        Dim strName2 As String = ""
        Dim strValue2 As String = ""
        Dim strPartPN As String = ""
        Dim strPartSN As String = ""
        ' Implicit conversion stores the text "0", which the later numeric comparison treats as
        ' success.
        Dim strResult As String = 0
        Dim strPartNumberValue As String = ""
        ' Start and end both default to 1, so a non-array Name or Value makes its loop run exactly
        ' once.
        Dim iSNarrayStart As Integer = 1, iSNarrayEnd As Integer = 1, iPNarrayStart As Integer = 1, iPNarrayEnd As Integer = 1

        ' Value has no Constant branch, so any type other than Device, Variable or Array leaves it
        ' empty.
        If modVariables.strLogicCell_CollectDataPoint_Value_Type(ChartIndex, CellIndex) = "Device" Then
            strValue2 = DeviceValue
        End If
        If modVariables.strLogicCell_CollectDataPoint_Value_Type(ChartIndex, CellIndex) = "Variable" Then
            ' The configured field holds a variable index as text, so CInt throws if that text is
            ' not numeric.
            strValue2 = modGeneralFunctions.GetVarRunTimeValue(CInt(modVariables.strLogicCell_CollectDataPoint_Value(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If
        ' The range end is start plus length minus one: start 3 with length 4 gives 3 to 6, which
        ' is four elements. A length of 0 gives 3 to 2, so the inner loop never runs and nothing
        ' is inserted.
        If modVariables.strLogicCell_CollectDataPoint_Value_Type(ChartIndex, CellIndex) = "Array" Then
            If modVariables.strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(ChartIndex, CellIndex) = "Constant" Then
                iPNarrayStart = CInt(modVariables.strLogicCell_CollectDataPoint_Value_ArrayStartIndex(ChartIndex, CellIndex))
            End If
            If modVariables.strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(ChartIndex, CellIndex) = "Variable" Then
                strTemp = modVariables.strLogicCell_CollectDataPoint_Value_ArrayStartIndex(ChartIndex, CellIndex)
                varIndex = CInt(strTemp)
                iPNarrayStart = CInt(modGeneralFunctions.GetVarRunTimeValue(varIndex, ChartIndex, CellIndex, ""))
            End If
            If modVariables.strLogicCell_CollectDataPoint_Value_ArrayLength_Type(ChartIndex, CellIndex) = "Constant" Then
                iPNarrayEnd = iPNarrayStart + CInt(modVariables.strLogicCell_CollectDataPoint_Value_ArrayLength(ChartIndex, CellIndex)) - 1
            End If
            If modVariables.strLogicCell_CollectDataPoint_Value_ArrayLength_Type(ChartIndex, CellIndex) = "Variable" Then
                strTemp = modVariables.strLogicCell_CollectDataPoint_Value_ArrayLength(ChartIndex, CellIndex)
                varIndex = CInt(strTemp)
                iPNarrayEnd = iPNarrayStart + CInt(modGeneralFunctions.GetVarRunTimeValue(varIndex, ChartIndex, CellIndex, "")) - 1
            End If
            ' Reads the base variable itself, but the loop below replaces this with each numbered
            ' element before any insert.
            strValue2 = modGeneralFunctions.GetVarRunTimeValue(CInt(modVariables.strLogicCell_CollectDataPoint_Value(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If

        If modVariables.strLogicCell_CollectDataPoint_Name_Type(ChartIndex, CellIndex) = "Constant" Then
            strName2 = modVariables.strLogicCell_CollectDataPoint_Name(ChartIndex, CellIndex)
        End If
        If modVariables.strLogicCell_CollectDataPoint_Name_Type(ChartIndex, CellIndex) = "Variable" Then
            strName2 = modGeneralFunctions.GetVarRunTimeValue(CInt(modVariables.strLogicCell_CollectDataPoint_Name(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If
        If modVariables.strLogicCell_CollectDataPoint_Name_Type(ChartIndex, CellIndex) = "Device" Then
            strName2 = DeviceValue
        End If
        ' Uses the same range rules as the Value array; a Name length of 0 makes the outer loop
        ' run zero times, so no inserts happen at all.
        If modVariables.strLogicCell_CollectDataPoint_Name_Type(ChartIndex, CellIndex) = "Array" Then
            If modVariables.strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(ChartIndex, CellIndex) = "Constant" Then
                iSNarrayStart = CInt(modVariables.strLogicCell_CollectDataPoint_Name_ArrayStartIndex(ChartIndex, CellIndex))
            End If
            If modVariables.strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(ChartIndex, CellIndex) = "Variable" Then
                strTemp = modVariables.strLogicCell_CollectDataPoint_Name_ArrayStartIndex(ChartIndex, CellIndex)
                varIndex = CInt(strTemp)
                iSNarrayStart = CInt(modGeneralFunctions.GetVarRunTimeValue(varIndex, ChartIndex, CellIndex, ""))
            End If
            If modVariables.strLogicCell_CollectDataPoint_Name_ArrayLength_Type(ChartIndex, CellIndex) = "Constant" Then
                iSNarrayEnd = iSNarrayStart + CInt(modVariables.strLogicCell_CollectDataPoint_Name_ArrayLength(ChartIndex, CellIndex)) - 1
            End If
            If modVariables.strLogicCell_CollectDataPoint_Name_ArrayLength_Type(ChartIndex, CellIndex) = "Variable" Then
                strTemp = modVariables.strLogicCell_CollectDataPoint_Name_ArrayLength(ChartIndex, CellIndex)
                varIndex = CInt(strTemp)
                iSNarrayEnd = iSNarrayStart + CInt(modGeneralFunctions.GetVarRunTimeValue(varIndex, ChartIndex, CellIndex, "")) - 1
            End If
            strName2 = modGeneralFunctions.GetVarRunTimeValue(CInt(modVariables.strLogicCell_CollectDataPoint_Name(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If

        ' Part number supports only Variable and Constant, and serial number only Variable and
        ' Device; any other type sends an empty string.
        If modVariables.strLogicCell_CollectDataPoint_PartNumber_Type(ChartIndex, CellIndex) = "Variable" Then
            strPartPN = modGeneralFunctions.GetVarRunTimeValue(CInt(modVariables.strLogicCell_CollectDataPoint_PartNumber(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If
        If modVariables.strLogicCell_CollectDataPoint_PartNumber_Type(ChartIndex, CellIndex) = "Constant" Then
            strPartPN = modVariables.strLogicCell_CollectDataPoint_PartNumber(ChartIndex, CellIndex)
        End If

        If modVariables.strLogicCell_CollectDataPoint_PartSerialNumber_Type(ChartIndex, CellIndex) = "Variable" Then
            strPartSN = modGeneralFunctions.GetVarRunTimeValue(CInt(modVariables.strLogicCell_CollectDataPoint_PartSerialNumber(ChartIndex, CellIndex)), ChartIndex, CellIndex, "")
        End If
        If modVariables.strLogicCell_CollectDataPoint_PartSerialNumber_Type(ChartIndex, CellIndex) = "Device" Then
            strPartSN = DeviceValue
        End If
        ' The StationName argument is replaced with the chart's station, so the value passed in
        ' never reaches the insert.
        StationName = modVariables.strLogicStation(ChartIndex)
        For sLoopIndex = iSNarrayStart To iSNarrayEnd
            If modVariables.strLogicCell_CollectDataPoint_Name_Type(ChartIndex, CellIndex) = "Array" Then
                ' An element's name is the base variable's name, an underscore and the index, so
                ' base X with index 3 looks up X_3. A CheckVariableIndex result of 0 or less means
                ' no such variable exists.
                strNameArray = modVariables.strVarName(CInt(modVariables.strLogicCell_CollectDataPoint_Name(ChartIndex, CellIndex)))
                strVarName = strNameArray & "_" & sLoopIndex.ToString
                varIndex = modGeneralFunctions.CheckVariableIndex(strVarName)
                If varIndex > 0 Then 'let's make sure the variable is defined
                    strName2 = modGeneralFunctions.GetVarRunTimeValue(varIndex, ChartIndex, CellIndex, "")
                Else
                    ' The missing element is skipped, so no insert runs for it.
                    strLogData = "Failed to find " & strVarName & "for Name array variable"
                    modGeneralFunctions.LogRecord("Error", "ExecuteActionCollectDataPoint", strLogData)
                    ' This Continue For sits in the outer loop, so a missing name element skips
                    ' every value insert for that index.
                    Continue For
                End If
            End If
            For nLoopIndex = iPNarrayStart To iPNarrayEnd
                If modVariables.strLogicCell_CollectDataPoint_Value_Type(ChartIndex, CellIndex) = "Array" Then
                    strNameArray = modVariables.strVarName(CInt(modVariables.strLogicCell_CollectDataPoint_Value(ChartIndex, CellIndex)))
                    strVarName = strNameArray & "_" & nLoopIndex.ToString
                    varIndex = modGeneralFunctions.CheckVariableIndex(strVarName)
                    If varIndex > 0 Then 'let's make sure the variable is defined
                        strValue2 = modGeneralFunctions.GetVarRunTimeValue(varIndex, ChartIndex, CellIndex, "")
                    Else
                        ' The missing element is skipped, so no insert runs for it.
                        strLogData = "Failed to find " & strVarName & "for Value array variable"
                        modGeneralFunctions.LogRecord("Error", "ExecuteActionCollectDataPoint", strLogData)
                        ' This continues only the inner loop, so the remaining values for the
                        ' current name still run.
                        Continue For
                    End If
                End If


                myCommand.CommandText = "Item_Attribute_Insert"
                myCommand.CommandType = CommandType.StoredProcedure
                ' The command object is reused on every pass, so old parameters must be cleared or
                ' the procedure would receive duplicates.
                myCommand.Parameters.Clear()
                myCommand.Parameters.AddWithValue("@Entity_Key", intEntityKeyValue)
                myCommand.Parameters.AddWithValue("@Station_Name", StationName)
                myCommand.Parameters.AddWithValue("@AttributeName", strName2)
                myCommand.Parameters.AddWithValue("@AttributeValue", strValue2)
                myCommand.Parameters.AddWithValue("@PartPN", strPartPN)
                myCommand.Parameters.AddWithValue("@PartSN", strPartSN)
                myCommand.Parameters.AddWithValue("@SP_Result", "")
                myCommand.Parameters("@SP_Result").Direction = ParameterDirection.Output
                ' A variable-length output parameter needs an explicit size, so the status comes
                ' back as text of up to 20 characters.
                myCommand.Parameters("@SP_Result").Size = 20
                myCommand.ExecuteNonQuery()
                strResult = CStr(myCommand.Parameters("@SP_Result").Value)
                ' The status variable is overwritten on each insert, so after the loops it holds
                ' only the last result.
                modGeneralFunctions.SetVarRunTimeValue(CInt(modVariables.strLogicCell_CollectDataPoint_StatusVariable(ChartIndex, CellIndex)), strResult, ChartIndex, CellIndex, "")

                ' The text is converted to a number for this comparison, so the status must be
                ' numeric text; any nonzero value is logged as a failure.
                If strResult <> 0 Then
                    strLogData = "Collect Data Point Failed" & vbNewLine & "Data Point Name-" & strName2 & vbNewLine & "Value-" & strValue2 & vbNewLine & "Serial Number-" & strPartSN & vbNewLine & "Part Number-" & strPartPN & vbNewLine
                Else
                    strLogData = "Collect Data Point Successfull" & vbNewLine & "Data Point Name-" & strName2 & vbNewLine & "Value-" & strValue2 & vbNewLine & "Serial Number-" & strPartSN & vbNewLine & "Part Number-" & strPartPN & vbNewLine
                End If
                modGeneralFunctions.LogRecord("Error", "ActionCollectDataPoint", strLogData)
                modGeneralFunctions.LogLogicDetail(strLogicName(ChartIndex), ChartIndex, CellIndex.ToString, "CollectDataPoint", strLogData)
                ' This tracking slot is per cell, so with arrays it ends up holding only the last
                ' pairing's message.
                debugLogicChartTracking_DetailedLoggingData(ChartIndex, CellIndex) = strLogData
            Next
        Next
    End Sub

End Module
