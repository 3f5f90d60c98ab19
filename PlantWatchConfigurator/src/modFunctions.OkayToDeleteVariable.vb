' Decides whether a named variable may be removed from the configuration by scanning every logic
' chart cell for a reference to it. A single function reads module-level arrays indexed by logic
' number and cell position, along with the current logic count and the per-chart cell limit, all
' of which must be filled before the call. For each cell it branches on the cell's type text and
' compares the name against the fields that type can hold. Most fields count only when their
' paired type field reads "Variable"; result, status and destination fields count whenever they
' match. One match anywhere makes the answer False, and no array is changed.
Partial Module modFunctions
    ''' <summary>
    ''' Returns True when no cell refers to VariableName and False when at least one does.
    ''' Comparisons use the = operator, so they follow the project's Option Compare setting. A
    ''' Nothing argument compares equal to an empty string, so it matches any empty field that is
    ''' checked without a type guard.
    ''' </summary>
    Public Function OkayToDeleteVariable(ByVal VariableName As String) As Boolean
        Dim iCount As Integer
        Dim iCount2 As Integer

        ' Start from "allowed" and let any matching reference turn it off. Nothing later sets it
        ' back to True, so one hit is final even though the scan keeps running.
        OkayToDeleteVariable = True

        ' With no logics defined there is nothing to search, so deletion is allowed at once. A
        ' zero or negative count also keeps the loop below from reading the arrays at all.
        If intCurrentNumberOfLogics <= 0 Then Exit Function

        'loop thru all logic cells, child by child.. if an ActionBirth cell has a variable in it matching VaribleName, return false, since its in use!
        For iCount = 1 To intCurrentNumberOfLogics

            ' Every cell slot up to the fixed maximum is visited, not just the slots in use.
            ' Unused slots are filtered out by the empty-type test below.
            For iCount2 = 1 To MaxCount_LogicChartCells


                ' An empty type marks an unused slot, and its leftover field values are ignored.
                ' Without this test, stale text in an empty slot could block a deletion.
                If strLogicCellType(iCount, iCount2) <> "" Then


                    ' The type blocks below are separate If statements rather than ElseIf
                    ' branches, but a cell holds one type string, so at most one block applies per
                    ' cell. Type names must match exactly as stored, including their spelling.
                    If strLogicCellType(iCount, iCount2) = "ActionBirth" Then
                        ' The pattern used throughout: the _Type array says how the paired value
                        ' array should be read. Only "Variable" means the value is a variable
                        ' name. For example, with PartNumber_Type = "Variable" and PartNumber =
                        ' "Lot1", a call with "Lot1" returns False; with any other type text, the
                        ' same value is ignored.
                        If strLogicCell_Birth_PartNumber_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Birth_PartNumber(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' The part producer field of a birth cell follows the same type-guarded
                        ' check.
                        If strLogicCell_Birth_PartProducer_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Birth_PartProducer(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If
                        Dim strtempTest As String = strLogicCell_Birth_PartProducer(intCurrentNumberOfLogics, iCount2)

                        ' The serial number, and next its array start index and length, can each
                        ' name a variable, so each is checked on its own.
                        If strLogicCell_Birth_PartSerialNumber_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Birth_PartSerialNumber(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If
                        strtempTest = strLogicCell_Birth_PartSerialNumber(intCurrentNumberOfLogics, iCount2)

                        ' Array start index and length fields can each be a variable reference,
                        ' separate from the serial number field itself.
                        If strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Birth_PartSerialNumber_ArrayLength(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' The lot quantity is checked once under its type guard.
                        If strLogicCell_Birth_LotQuantity_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Birth_LotQuantity(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' It is then compared again with no type check. A birth cell whose lot
                        ' quantity text equals the name therefore returns False even when its type
                        ' is not "Variable".
                        If strLogicCell_Birth_LotQuantity(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If
                    End If

                    ' Lot management cells hold part, producer, serial and quantity inputs, and
                    ' also result and status outputs.
                    If strLogicCellType(iCount, iCount2) = "ActionLotManagement" Then
                        If strLogicCell_LotManagement_PartNumber_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_LotManagement_PartNumber(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_LotManagement_PartProducer_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_LotManagement_PartProducer(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_LotManagement_PartSerialNumber_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_LotManagement_PartSerialNumber(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_LotManagement_LotQuantity_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_LotManagement_LotQuantity(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' Result and status fields are compared without a type guard because they
                        ' have no paired type array here. Any exact match counts, including an
                        ' empty field when the name passed in is empty.
                        If strLogicCell_LotManagement_ResultVariable(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If

                        ' The status variable is checked the same way as the result variable, with
                        ' no type guard.
                        If strLogicCell_LotManagement_StatusVariable(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If
                    End If

                    ' The type text must be "ActionComsumeMaterial" exactly as spelled here. A
                    ' cell stored under another spelling falls through every block and is never
                    ' checked.
                    If strLogicCellType(iCount, iCount2) = "ActionComsumeMaterial" Then
                        ' Consume cells reference both the consumed material and its parent. Each
                        ' has part number and serial number fields, and the serial has its own
                        ' array start and length fields.
                        If strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Consume_ConsumedMaterial_PartNumber(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Consume_ConsumedMaterial_SerialNumber(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' The start index of the consumed serial number array can itself be a
                        ' variable.
                        If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' The parent part number and parent serial number follow the same guarded
                        ' pattern as the consumed material fields.
                        If strLogicCell_Consume_Parent_PartNumber_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Consume_Parent_PartNumber(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_Consume_Parent_SerialNumber_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Consume_Parent_SerialNumber(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' The consume status output is matched without a type check.
                        If strLogicCell_Consume_StatusVariable(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If
                    End If


                    ' Unconsume cells mirror consume cells, without the array start and length
                    ' fields.
                    If strLogicCellType(iCount, iCount2) = "ActionUnconsumeMaterial" Then
                        If strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' Parent fields of an unconsume cell are checked the same way as the
                        ' unconsumed material fields.
                        If strLogicCell_Unconsume_Parent_PartNumber_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Unconsume_Parent_PartNumber(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_Unconsume_Parent_SerialNumber_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Unconsume_Parent_SerialNumber(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' The unconsume status output is matched unconditionally.
                        If strLogicCell_Unconsume_StatusVariable(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If
                    End If

                    ' A data point cell can draw its value, its name, its part number and its
                    ' serial number from variables. The value and name each also carry array start
                    ' and length fields, giving eight guarded checks in all.
                    If strLogicCellType(iCount, iCount2) = "ActionCollectDataPoint" Then
                        If strLogicCell_CollectDataPoint_Value_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_CollectDataPoint_Value(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_CollectDataPoint_Name_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_CollectDataPoint_Name(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_CollectDataPoint_PartNumber_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_CollectDataPoint_PartNumber(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_CollectDataPoint_PartSerialNumber_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_CollectDataPoint_PartSerialNumber(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' The value array's start index and length are separate guarded fields
                        ' from the value itself.
                        If strLogicCell_CollectDataPoint_Value_ArrayStartIndex_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_CollectDataPoint_Value_ArrayStartIndex(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_CollectDataPoint_Value_ArrayLength_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_CollectDataPoint_Value_ArrayLength(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' The name array's start index and length are checked the same way as the
                        ' value array's.
                        If strLogicCell_CollectDataPoint_Name_ArrayStartIndex_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_CollectDataPoint_Name_ArrayStartIndex(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_CollectDataPoint_Name_ArrayLength_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_CollectDataPoint_Name_ArrayLength(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' The status output of a data point cell is compared with no type guard.
                        If strLogicCell_CollectDataPoint_StatusVariable(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If

                    End If

                    ' Part transfer cells have two guarded inputs and one unguarded status output.
                    If strLogicCellType(iCount, iCount2) = "ActionPartXfer" Then
                        If strLogicCell_PartXfer_PartNumber_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_PartXfer_PartNumber(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If
                        If strLogicCell_PartXfer_PartSerialNumber_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_PartXfer_PartSerialNumber(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If
                        ' The part transfer status variable is matched whenever its text equals
                        ' the name.
                        If strLogicCell_PartXfer_StatusVariable(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If
                    End If

                    ' A plain If cell compares a source with a second operand, and either may be a
                    ' variable. The source array name ends in an underscore, and that exact name
                    ' is the one read here.
                    If strLogicCellType(iCount, iCount2) = "If" Then

                        If strLogicCell_If_Source_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_If_Source_(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_If_ComparedTo_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_If_ComparedTo(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                    End If

                    ' An IfThen cell adds a result source on top of the source and compared-to
                    ' operands of a plain If cell.
                    If strLogicCellType(iCount, iCount2) = "IfThen" Then
                        If strLogicCell_IfThen_Source_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_IfThen_Source_(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If
                        If strLogicCell_IfThen_ComparedTo_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_IfThen_ComparedTo(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' The result source is guarded by its own type field.
                        If strLogicCell_IfThen_ResultSource_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_IfThen_ResultSource_(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_PartXfer_StatusVariable(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If
                    End If


                    ' Math cells take two operands that may be variables and write into a target
                    ' variable. That target can be indexed by a value that is itself a variable.
                    If (strLogicCellType(iCount, iCount2) = "Math") Then
                        If strLogicCell_Math_Source_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Math_Source(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_Math_Source2_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Math_Source2(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' The target variable is always a variable name, so it is compared without
                        ' a type check. For example, with Math_Variable = "Count", a call with
                        ' "Count" returns False.
                        If strLogicCell_Math_Variable(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If

                        ' An array index given by a variable also counts as a reference,
                        ' separately from the target itself.
                        If strLogicCell_Math_Variable_ArrayIndex_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Math_Variable_ArrayIndex(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                    End If

                    ' A file manager cell builds source and destination paths from a prefix, a
                    ' body and a suffix. Each of these six parts has its own type guard.
                    If strLogicCellType(iCount, iCount2) = "FileManager" Then
                        If strLogicCell_FileManager_SourcePrefix_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_FileManager_SourcePrefix(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If
                        If strLogicCell_FileManager_Source_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_FileManager_Source(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_FileManager_SourceSuffix_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_FileManager_SourceSuffix(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_FileManager_DestPrefix_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_FileManager_DestPrefix(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If


                        If strLogicCell_FileManager_Dest_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_FileManager_Dest(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_FileManager_DestSuffix_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_FileManager_DestSuffix(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' The status output is compared with no type guard.
                        If strLogicCell_FileManager_StatusVariable(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If

                        ' Unlike the status output, the result variable here is guarded by a type
                        ' field, as is its array start index below.
                        If strLogicCell_FileManager_ResultVariable_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_FileManager_ResultVariable(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_FileManager_ResultVariable_ArrayStartIndex(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If
                    End If

                    ' Database browser cells can take array start and length from variables. Their
                    ' matching value arrays are named with a _Value suffix.
                    If strLogicCellType(iCount, iCount2) = "DBBrowser" Then
                        If strLogicCell_DBBrowser_ArrayStart_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_DBBrowser_ArrayStart_Value(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_DBBrowser_ArrayLength_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_DBBrowser_ArrayLength_Value(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' The result variable used by the browser is compared with no type guard.
                        If strLogicCell_DBBrowser_UseResultVariable(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If

                        For iCount3 As Integer = 1 To CInt(strLogicCell_DBBrowser_ChildCount(iCount, iCount2))

                        Next
                    End If

                    ' Stored procedure cells hold a status field plus lists of input and result
                    ' children, all of which are searched.
                    If strLogicCellType(iCount, iCount2) = "StoredProcedure" Then

                        ' The status field is compared with no type guard.
                        If strLogicCell_StoredProcedure_Status(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If

                        'loop thru input children
                        For iCount3 As Integer = 1 To CInt(strLogicCell_StoredProcedure_NumberOfInputs(iCount, iCount2))
                            ' The input count is stored as text and converted with CInt. "3"
                            ' checks children 1 to 3, and "0" checks none. Empty or non-numeric
                            ' text throws an InvalidCastException, which ends the whole search
                            ' with an error. Children are read from the child arrays by logic
                            ' number and child position; the cell position is used only to fetch
                            ' the count.
                            If strLogicCell_StoredProcedureChild_Input_DataSourceType(iCount, iCount3) = "Variable" Then
                                If strLogicCell_StoredProcedureChild_Input_DataSource(iCount, iCount3) = VariableName Then
                                    OkayToDeleteVariable = False
                                End If
                            End If
                        Next iCount3

                        ' Result children are walked the same way as inputs, using their own
                        ' stored count.
                        For iCount3 As Integer = 1 To CInt(strLogicCell_StoredProcedure_NumberOfResults(iCount, iCount2))
                            ' For result children, the data type field is what must read
                            ' "Variable" before the result variable name is compared.
                            If strLogicCell_StoredProcedureChild_Result_DataType(iCount, iCount3) = "Variable" Then
                                If strLogicCell_StoredProcedureChild_Result_Variable(iCount, iCount3) = VariableName Then
                                    OkayToDeleteVariable = False
                                End If
                            End If
                        Next iCount3


                    End If

                    ' A barcode print cell's fields are searched as children, in the same way as
                    ' stored procedure inputs.
                    If strLogicCellType(iCount, iCount2) = "PrintBarcode" Then
                        Dim iTempCount As Integer = CInt(strLogicCell_PrintBarcode_ChildIndex(iCount, iCount2))
                        ' The field count is stored as text. CInt turns it into the loop bound and
                        ' throws on text that is not numeric.
                        Dim iFieldCount As Integer = CInt(strLogicCell_PrintBarcode_NumberOfFields(iCount, iCount2))

                        ' Fields are visited from 1 to the count, and none are visited when the
                        ' count is zero or less.
                        For iCount3 As Integer = 1 To iFieldCount

                            ' A field counts only when its source type is "Variable" and its
                            ' source text equals the name.
                            If strLogicCell_PrintBarcodeChild_SourceType(iCount, iCount3) = "Variable" Then
                                If strLogicCell_PrintBarcodeChild_Source(iCount, iCount3) = VariableName Then
                                    OkayToDeleteVariable = False
                                End If
                            End If
                        Next iCount3

                    End If

                    ' A network print cell has a single guarded source: its printer data.
                    If strLogicCellType(iCount, iCount2) = "NetworkPrint" Then
                        If strLogicCell_Network_Printer_SourceType(iCount, iCount2) = "Variable" Then
                            If strLogicCell_Network_Printer_SourceData(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If
                    End If

                    ' Substring cells take a source, a start character and a length, each of which
                    ' may be a variable, and write to a destination.
                    If strLogicCellType(iCount, iCount2) = "SubString" Then

                        If strLogicCell_SubString_Source_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_SubString_Source(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_SubString_StartChar_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_SubString_StartChar(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_SubString_Length_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_SubString_Length(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' The destination is a variable name, so it is matched with no type guard.
                        If strLogicCell_SubString_Dest(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If
                    End If

                    ' List cells read a source and a default value that may be variables. They
                    ' also refer directly to an array variable and an output variable.
                    If (strLogicCellType(iCount, iCount2) = "List") Then
                        If strLogicCell_List_Source_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_List_Source(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_List_DefaultValue_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_List_DefaultValue(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' The array variable and, below, the output variable are compared
                        ' unconditionally.
                        If strLogicCell_List_ArrayVariable(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If

                        If strLogicCell_List_OutputVariable(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If

                    End If

                    ' A write-to-device cell builds its output from a prefix, a source and a
                    ' suffix. Each of the three parts is checked under its own type guard.
                    If strLogicCellType(iCount, iCount2) = "ActionWriteToDevice" Then
                        If strLogicCell_WriteToDevice_Prefix_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_WriteToDevice_Prefix(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_WriteToDevice_Source_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_WriteToDevice_Source(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_WriteToDevice_Suffix_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_WriteToDevice_Suffix(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If
                    End If

                    ' Writes to OPC use the same prefix, source and suffix arrangement as device
                    ' writes.
                    If strLogicCellType(iCount, iCount2) = "ActionWriteToOPC" Then
                        If strLogicCell_WriteToOPC_Prefix_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_WriteToOPC_Prefix(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_WriteToOPC_Source_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_WriteToOPC_Source(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_WriteToOPC_Suffix_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_WriteToOPC_Suffix(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If
                    End If

                    ' An IO write has only a source value to check.
                    If strLogicCellType(iCount, iCount2) = "ActionWriteToIO" Then
                        If strLogicCell_WriteToIO_Source_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_WriteToIO_Source(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If
                    End If

                    ' A file write can take the value, the folder path, the file name and the
                    ' extension from variables. Each is checked separately.
                    If strLogicCellType(iCount, iCount2) = "ActionWriteToFile" Then
                        If strLogicCell_WriteToFile_Value_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_WriteToFile_Value(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_WriteToFile_FileSpecPath_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_WriteToFile_FileSpecPath(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_WriteToFile_FileSpecFilename_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_WriteToFile_FileSpecFilename(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_WriteToFile_FileSpecFileextension_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_WriteToFile_FileSpecFileextension(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If
                    End If

                    ' File read cells mirror file writes. They add a result variable with array
                    ' start and length fields in place of the value.
                    If strLogicCellType(iCount, iCount2) = "ActionReadFromFile" Then
                        ' The result variable is matched with no type guard, since it is always a
                        ' variable name.
                        If strLogicCell_ReadFromFile_ResultVariable(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If

                        If strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_ReadFromFile_ResultVariable_ArrayLength(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_ReadFromFile_FileSpecPath_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_ReadFromFile_FileSpecPath(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_ReadFromFile_FileSpecFilename_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_ReadFromFile_FileSpecFilename(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_ReadFromFile_FileSpecFileextension_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_ReadFromFile_FileSpecFileextension(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                    End If

                    ' The type text must be "ActionTrigggerExe" exactly as spelled here. The path,
                    ' executable name and argument are each guarded, and the result output is not.
                    If strLogicCellType(iCount, iCount2) = "ActionTrigggerExe" Then
                        If strLogicCell_TriggerExe_Path_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_TriggerExe_Path(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_TriggerExe_Name_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_TriggerExe_Name(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_TriggerExe_Argument_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_TriggerExe_Argument(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        ' The executable's result variable is matched whenever its text equals the
                        ' name.
                        If strLogicCell_TriggerExe_ResultVariable(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If
                    End If

                    ' A web page cell's name field is compared without a type guard, while its
                    ' argument is guarded. Its result variable is unguarded.
                    If strLogicCellType(iCount, iCount2) = "LoadWebPage" Then
                        If strLogicCell_LoadWebPage_Name(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If

                        If strLogicCell_LoadWebPage_Argument_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_LoadWebPage_Argument(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If

                        If strLogicCell_LoadWebPage_ResultVariable(iCount, iCount2) = VariableName Then
                            OkayToDeleteVariable = False
                        End If
                    End If

                    ' Screen control is the last type searched; its only reference is a guarded
                    ' source. A cell whose type matches none of the strings above never blocks a
                    ' deletion.
                    If strLogicCellType(iCount, iCount2) = "ScreenControl" Then
                        If strLogicCell_ScreenControl_Source_Type(iCount, iCount2) = "Variable" Then
                            If strLogicCell_ScreenControl_Source(iCount, iCount2) = VariableName Then
                                OkayToDeleteVariable = False
                            End If
                        End If
                    End If
                End If
            Next iCount2

        Next iCount

    End Function

End Module
