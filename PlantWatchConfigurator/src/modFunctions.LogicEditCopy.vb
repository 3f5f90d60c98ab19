' Copies one logic cell's configuration onto another cell position; each cell is addressed by a
' chart index and a cell index into many parallel two-dimensional arrays, one array per field. The
' name, description and type are always copied, and the type string then picks which block of
' type-specific arrays is also copied; fields that belong to other types are left as they were on
' the destination. Three types keep extra rows in separate child arrays keyed by a child slot
' number, and the ChartOrderShift flag decides what happens to those rows. On a normal copy, a
' fresh slot is taken from a shared counter and the source's rows are copied into it; on a shift,
' the destination reuses the source's slot as it stands. In both cases the slot's back-reference
' arrays are pointed at the destination chart and cell.
Partial Module modFunctions

    ''' <summary>
    ''' Reads from the source position and writes to the destination position, the child arrays and
    ''' the child counters; the source cell's own fields are not written unless it is the same
    ''' position as the destination. With ChartOrderShift True, source and destination end up
    ''' sharing one child slot whose back-reference names only the destination, so that mode fits
    ''' moving a cell rather than duplicating it.
    ''' </summary>
    Public Sub LogicEditCopy(ByVal SourceLogicIndex As Integer, ByVal SourceLogicCellIndex As Integer, ByVal DestLogicIndex As Integer, ByVal DestLogicCellIndex As Integer, ByVal ChartOrderShift As Boolean)
        ' Holds the child slot number read from the source cell for the three slot-based types;
        ' rows are copied from this slot, so it indexes the first dimension of the child arrays,
        ' not a cell position.
        Dim templateLogicCellIndex As Integer
        ' Child slot the destination will use: a newly allocated slot number on a normal copy, or
        ' the source's own slot when ChartOrderShift is True.
        Dim destChildIndex As Integer
        ' Row number inside a child slot; child rows are numbered from 1, not 0.
        Dim Index As Integer
        Dim templateCellType As String
        Dim destCellType As String

        ' The source type is read before any write, alongside the destination's type in the next
        ' statement.
        templateCellType = strLogicCellType(SourceLogicIndex, SourceLogicCellIndex)
        ' Captures the destination's type as it was before the copy; once strLogicCellType is
        ' assigned below, the old type can no longer be read from the arrays.
        destCellType = strLogicCellType(DestLogicIndex, DestLogicCellIndex)

        ' Name, description and type are copied for every cell whatever its type, so even a type
        ' matched by none of the blocks below still arrives with these three fields.
        strLogicCellName(DestLogicIndex, DestLogicCellIndex) = strLogicCellName(SourceLogicIndex, SourceLogicCellIndex)
        strLogicCellDescription(DestLogicIndex, DestLogicCellIndex) = strLogicCellDescription(SourceLogicIndex, SourceLogicCellIndex)
        ' This has to come before the type tests. Every block below checks the destination's type,
        ' which from here on equals the source's, so the block chosen is the source cell's. Each
        ' test compares against a different literal, so at most one block runs per call, and a
        ' destination that previously held another type keeps that type's old fields untouched in
        ' their arrays.
        strLogicCellType(DestLogicIndex, DestLogicCellIndex) = strLogicCellType(SourceLogicIndex, SourceLogicCellIndex)

        ' Birth cells: copies the part number, producer, serial number and lot quantity settings.
        ' Each value is copied together with its companion _Type entry, so the pair stays matched
        ' on the destination.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "ActionBirth" Then
            strLogicCell_Birth_PartNumber_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Birth_PartNumber_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Birth_PartNumber(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Birth_PartNumber(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Birth_PartProducer_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Birth_PartProducer_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Birth_PartProducer(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Birth_PartProducer(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Birth_PartSerialNumber_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Birth_PartSerialNumber_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Birth_PartSerialNumber(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Birth_PartSerialNumber(SourceLogicIndex, SourceLogicCellIndex)
            ' The serial number's array start index and array length are copied along with their
            ' own _Type entries, four arrays in all, so the destination carries the same start and
            ' length settings as the source.
            strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Birth_PartSerialNumber_ArrayStartIndex_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Birth_PartSerialNumber_ArrayStartIndex(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Birth_PartSerialNumber_ArrayLength_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Birth_PartSerialNumber_ArrayLength(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Birth_PartSerialNumber_ArrayLength(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Birth_LotQuantity_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Birth_LotQuantity_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Birth_LotQuantity(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Birth_LotQuantity(SourceLogicIndex, SourceLogicCellIndex)
            ' The status variable name is copied verbatim, so the copied cell refers to the same
            ' status variable as the source.
            strLogicCell_Birth_StatusVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Birth_StatusVariable(SourceLogicIndex, SourceLogicCellIndex)
        End If

        ' Lot management cells: besides the part number, producer, serial number and lot quantity
        ' pairs, this block copies the action, the auto-birth setting, and both the result and
        ' status variable names.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "ActionLotManagement" Then
            strLogicCell_LotManagement_PartNumber_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_LotManagement_PartNumber_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_LotManagement_PartNumber(DestLogicIndex, DestLogicCellIndex) = strLogicCell_LotManagement_PartNumber(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_LotManagement_PartProducer_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_LotManagement_PartProducer_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_LotManagement_PartProducer(DestLogicIndex, DestLogicCellIndex) = strLogicCell_LotManagement_PartProducer(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_LotManagement_PartSerialNumber_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_LotManagement_PartSerialNumber_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_LotManagement_PartSerialNumber(DestLogicIndex, DestLogicCellIndex) = strLogicCell_LotManagement_PartSerialNumber(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_LotManagement_LotQuantity_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_LotManagement_LotQuantity_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_LotManagement_LotQuantity(DestLogicIndex, DestLogicCellIndex) = strLogicCell_LotManagement_LotQuantity(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_LotManagement_Action(DestLogicIndex, DestLogicCellIndex) = strLogicCell_LotManagement_Action(SourceLogicIndex, SourceLogicCellIndex)
            ' The auto-birth setting is copied as stored; this routine does not inspect its value
            ' or trigger any birth handling.
            strLogicCell_LotManagement_AutoBirth(DestLogicIndex, DestLogicCellIndex) = strLogicCell_LotManagement_AutoBirth(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_LotManagement_ResultVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_LotManagement_ResultVariable(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_LotManagement_StatusVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_LotManagement_StatusVariable(SourceLogicIndex, SourceLogicCellIndex)
        End If

        ' Consume-material cells carry two part identities, the consumed material and its parent,
        ' each with part number and serial number fields. Both are copied, together with the BOM
        ' check setting and the consumed serial number's array start and length settings.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "ActionConsumeMaterial" Then
            strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Consume_ConsumedMaterial_PartNumber_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Consume_ConsumedMaterial_PartNumber(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Consume_ConsumedMaterial_PartNumber(SourceLogicIndex, SourceLogicCellIndex)
            ' For the consumed material, the serial number value is copied before its _Type entry,
            ' the reverse of the other pairs; the order has no effect because the two assignments
            ' touch separate arrays.
            strLogicCell_Consume_ConsumedMaterial_SerialNumber(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Consume_ConsumedMaterial_SerialNumber(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Consume_ConsumedMaterial_SerialNumber_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayStartIndex(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Consume_ConsumedMaterial_SerialNumber_ArrayLength(SourceLogicIndex, SourceLogicCellIndex)
            ' The BOM check setting is copied like any other field; nothing in this copy depends
            ' on its value.
            strLogicCell_Consume_BOMCheck(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Consume_BOMCheck(SourceLogicIndex, SourceLogicCellIndex)
            ' Parent part number and serial number are copied with their _Type entries, so the
            ' destination names the same parent as the source.
            strLogicCell_Consume_Parent_PartNumber_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Consume_Parent_PartNumber_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Consume_Parent_PartNumber(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Consume_Parent_PartNumber(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Consume_Parent_SerialNumber_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Consume_Parent_SerialNumber_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Consume_Parent_SerialNumber(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Consume_Parent_SerialNumber(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Consume_StatusVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Consume_StatusVariable(SourceLogicIndex, SourceLogicCellIndex)
        End If

        ' Unconsume-material cells: the mode is copied first, then the unconsumed material and
        ' parent identities. Unlike the consume block, no array start or length fields exist among
        ' these arrays, so none are copied.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "ActionUnconsumeMaterial" Then
            strLogicCell_Unconsume_Mode(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Unconsume_Mode(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Unconsume_UnconsumedMaterial_PartNumber_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Unconsume_UnconsumedMaterial_PartNumber(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Unconsume_UnconsumedMaterial_SerialNumber_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Unconsume_Parent_PartNumber_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Unconsume_Parent_PartNumber_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Unconsume_Parent_PartNumber(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Unconsume_Parent_PartNumber(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Unconsume_Parent_SerialNumber_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Unconsume_Parent_SerialNumber_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Unconsume_Parent_SerialNumber(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Unconsume_Parent_SerialNumber(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Unconsume_StatusVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Unconsume_StatusVariable(SourceLogicIndex, SourceLogicCellIndex)
        End If

        ' Data-point cells: the collected value and its name each come with a _Type entry,
        ' followed by the part number, the serial number and the serial number's array start and
        ' length settings.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "ActionCollectDataPoint" Then
            strLogicCell_CollectDataPoint_Value_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_CollectDataPoint_Value_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_CollectDataPoint_Value(DestLogicIndex, DestLogicCellIndex) = strLogicCell_CollectDataPoint_Value(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_CollectDataPoint_Name_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_CollectDataPoint_Name_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_CollectDataPoint_Name(DestLogicIndex, DestLogicCellIndex) = strLogicCell_CollectDataPoint_Name(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_CollectDataPoint_PartNumber_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_CollectDataPoint_PartNumber_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_CollectDataPoint_PartNumber(DestLogicIndex, DestLogicCellIndex) = strLogicCell_CollectDataPoint_PartNumber(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_CollectDataPoint_PartSerialNumber_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_CollectDataPoint_PartSerialNumber_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_CollectDataPoint_PartSerialNumber(DestLogicIndex, DestLogicCellIndex) = strLogicCell_CollectDataPoint_PartSerialNumber(SourceLogicIndex, SourceLogicCellIndex)
            ' The array start and length pairs are copied exactly as stored, so the destination
            ' uses the same positions as the source.
            strLogicCell_CollectDataPoint_PartSerialNumber_ArrayStartIndex_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_CollectDataPoint_PartSerialNumber_ArrayStartIndex_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_CollectDataPoint_PartSerialNumber_ArrayStartIndex(DestLogicIndex, DestLogicCellIndex) = strLogicCell_CollectDataPoint_PartSerialNumber_ArrayStartIndex(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_CollectDataPoint_PartSerialNumber_ArrayLength_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_CollectDataPoint_PartSerialNumber_ArrayLength_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_CollectDataPoint_PartSerialNumber_ArrayLength(DestLogicIndex, DestLogicCellIndex) = strLogicCell_CollectDataPoint_PartSerialNumber_ArrayLength(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_CollectDataPoint_StatusVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_CollectDataPoint_StatusVariable(SourceLogicIndex, SourceLogicCellIndex)
        End If

        ' Part transfer cells: copies the transfer type, the two check settings, the route and
        ' route operation, the part identity pairs and the status variable.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "ActionPartXfer" Then
            strLogicCell_PartXfer_XferType(DestLogicIndex, DestLogicCellIndex) = strLogicCell_PartXfer_XferType(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_PartXfer_CheckCurrentLocation(DestLogicIndex, DestLogicCellIndex) = strLogicCell_PartXfer_CheckCurrentLocation(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_PartXfer_CheckPartRouteAccess(DestLogicIndex, DestLogicCellIndex) = strLogicCell_PartXfer_CheckPartRouteAccess(SourceLogicIndex, SourceLogicCellIndex)
            ' Route and route operation are copied verbatim, so the copied cell names the same
            ' route step as its source.
            strLogicCell_PartXfer_Route(DestLogicIndex, DestLogicCellIndex) = strLogicCell_PartXfer_Route(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_PartXfer_RouteOp(DestLogicIndex, DestLogicCellIndex) = strLogicCell_PartXfer_RouteOp(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_PartXfer_PartNumber_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_PartXfer_PartNumber_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_PartXfer_PartNumber(DestLogicIndex, DestLogicCellIndex) = strLogicCell_PartXfer_PartNumber(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_PartXfer_PartSerialNumber_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_PartXfer_PartSerialNumber_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_PartXfer_PartSerialNumber(DestLogicIndex, DestLogicCellIndex) = strLogicCell_PartXfer_PartSerialNumber(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_PartXfer_StatusVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_PartXfer_StatusVariable(SourceLogicIndex, SourceLogicCellIndex)
        End If

        ' Comparison cells of type "If": the source, operator and compared-to value are copied
        ' along with the two contains-related variable names. The = test compares whole strings,
        ' so an "IfThen" cell never enters this block.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "If" Then
            strLogicCell_If_Source_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_If_Source_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_If_Source_(DestLogicIndex, DestLogicCellIndex) = strLogicCell_If_Source_(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_If_CompareOperator(DestLogicIndex, DestLogicCellIndex) = strLogicCell_If_CompareOperator(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_If_ComparedTo_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_If_ComparedTo_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_If_ComparedTo(DestLogicIndex, DestLogicCellIndex) = strLogicCell_If_ComparedTo(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_If_ContainsStartPositionVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_If_ContainsStartPositionVariable(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_If_ContainsInstanceCountVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_If_ContainsInstanceCountVariable(SourceLogicIndex, SourceLogicCellIndex)
        End If

        ' Type "IfThen" uses its own arrays, separate from those of "If". Besides the comparison
        ' fields, it copies a result source with its _Type entry, a result operator and a result
        ' output variable.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "IfThen" Then '3/10/16 added
            strLogicCell_IfThen_Source_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_IfThen_Source_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_IfThen_Source_(DestLogicIndex, DestLogicCellIndex) = strLogicCell_IfThen_Source_(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_IfThen_CompareOperator(DestLogicIndex, DestLogicCellIndex) = strLogicCell_IfThen_CompareOperator(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_IfThen_ComparedTo_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_IfThen_ComparedTo_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_IfThen_ComparedTo(DestLogicIndex, DestLogicCellIndex) = strLogicCell_IfThen_ComparedTo(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_IfThen_ResultSource_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_IfThen_ResultSource_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_IfThen_ResultSource_(DestLogicIndex, DestLogicCellIndex) = strLogicCell_IfThen_ResultSource_(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_IfThen_ResultOperator(DestLogicIndex, DestLogicCellIndex) = strLogicCell_IfThen_ResultOperator(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_IfThen_ResultOutputVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_IfThen_ResultOutputVariable(SourceLogicIndex, SourceLogicCellIndex)
        End If

        ' Math cells: copies two operands with their _Type entries, the operator, the target
        ' variable with its array index pair, and the clear start index and length.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "Math" Then
            strLogicCell_Math_Source_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Math_Source_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Math_Source(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Math_Source(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Math_Source2_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Math_Source2_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Math_Source2(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Math_Source2(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Math_Operator(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Math_Operator(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Math_Variable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Math_Variable(SourceLogicIndex, SourceLogicCellIndex)
            ' The target variable's array index is copied as a value and _Type pair, separately
            ' from the clear start index and length that follow.
            strLogicCell_Math_Variable_ArrayIndex_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Math_Variable_ArrayIndex_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Math_Variable_ArrayIndex(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Math_Variable_ArrayIndex(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Math_ClearStartIndex(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Math_ClearStartIndex(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_Math_ClearLength(DestLogicIndex, DestLogicCellIndex) = strLogicCell_Math_ClearLength(SourceLogicIndex, SourceLogicCellIndex) '3/10/16 added
        End If

        ' File manager cells: the source and destination names are each held as prefix, body and
        ' suffix, six arrays per side counting the _Type entries. These are followed by the
        ' operator, the directory search pattern, the status variable, and a result variable with
        ' its array start and length settings.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "FileManager" Then '9/5/17 added section
            strLogicCell_FileManager_SourcePrefix_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_SourcePrefix_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_SourcePrefix(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_SourcePrefix(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_Source_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_Source_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_Source(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_Source(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_SourceSuffix_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_SourceSuffix_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_SourceSuffix(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_SourceSuffix(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_DestPrefix_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_DestPrefix_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_DestPrefix(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_DestPrefix(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_Dest_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_Dest_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_Dest(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_Dest(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_DestSuffix_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_DestSuffix_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_DestSuffix(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_DestSuffix(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_Operator(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_Operator(SourceLogicIndex, SourceLogicCellIndex)
            ' The search pattern string is copied verbatim; it is not evaluated during the copy.
            strLogicCell_FileManager_DirSearchPattern(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_DirSearchPattern(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_StatusVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_StatusVariable(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_ResultVariable_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_ResultVariable_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_ResultVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_ResultVariable(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_ResultVariable_ArrayStartIndex_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_ResultVariable_ArrayStartIndex(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_ResultVariable_ArrayStartIndex(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_ResultVariable_ArrayLength_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_ResultVariable_ArrayLength_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_FileManager_ResultVariable_ArrayLength(DestLogicIndex, DestLogicCellIndex) = strLogicCell_FileManager_ResultVariable_ArrayLength(SourceLogicIndex, SourceLogicCellIndex)
        End If

        ' Database browser cells keep their column rows in child arrays addressed by a slot, so
        ' copying them takes more than the per-cell arrays. The two branches copy the same scalar
        ' fields; they differ in whether the destination gets a new slot filled from the source's
        ' rows or simply takes over the source's slot.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "DBBrowser" Then
            If Not ChartOrderShift Then 'This is to prevent new DBBrowser child items being added to the list box when order chart pressed.
                ' Normal path: the connection, database, table, command, array settings and result
                ' variable are copied first, independently of the child rows.
                strLogicCell_DBBrowser_DatabaseConnection(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_DatabaseConnection(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_Database(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_Database(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_Table(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_Table(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_Command(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_Command(SourceLogicIndex, SourceLogicCellIndex)
                ' The array start and length pairs are copied whatever ArraysAreUsed holds, so the
                ' destination keeps them even when that flag is off.
                strLogicCell_DBBrowser_ArraysAreUsed(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_ArraysAreUsed(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_ArrayStart_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_ArrayStart_Type(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_ArrayStart_Value(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_ArrayStart_Value(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_ArrayLength_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_ArrayLength_Type(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_ArrayLength_Value(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_ArrayLength_Value(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_UseResultVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_UseResultVariable(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_ResultVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_ResultVariable(SourceLogicIndex, SourceLogicCellIndex)
                ' The source's slot is read here, before the destination's ChildIndex is replaced
                ' further down, so rows come from the slot the source actually uses. The stored
                ' value must convert to an Integer; a non-numeric entry makes CType raise an
                ' exception.
                templateLogicCellIndex = CType(strLogicCell_DBBrowser_ChildIndex(SourceLogicIndex, SourceLogicCellIndex), Integer)
                ' ChildCount is copied before the loop because the loop bound is read from the
                ' destination, which at this point holds the source's count.
                strLogicCell_DBBrowser_ChildCount(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_ChildCount(SourceLogicIndex, SourceLogicCellIndex)
                ' Takes a new slot by raising the shared browser counter, so each normal copy uses
                ' up one slot number. Example: with the counter at 4 and a source in slot 2 with
                ' ChildCount "3", the counter becomes 5, the destination's ChildIndex becomes "5",
                ' and rows (5,1) to (5,3) are filled from (2,1) to (2,3). The slot number must
                ' stay within the child arrays' bounds, or the writes below raise an index
                ' exception.
                CurrentNumberOfDBBrowsers += 1
                destChildIndex = CurrentNumberOfDBBrowsers
                ' CStr writes the slot as plain digits, "5" for 5, with no leading space.
                strLogicCell_DBBrowser_ChildIndex(DestLogicIndex, DestLogicCellIndex) = CStr(destChildIndex)
                ' Rows run from 1 to the copied count. A count of 0 copies no rows and leaves the
                ' new slot's rows as they were; rows above the count in the new slot are likewise
                ' not cleared.
                For Index = 1 To CType(strLogicCell_DBBrowser_ChildCount(DestLogicIndex, DestLogicCellIndex), Integer)
                    ' All six column fields of a row (variable, column, column type, column
                    ' length, operator, condition) are copied together, so a row stays complete.
                    strLogicCell_DBBrowserChild_Variable(destChildIndex, Index) = strLogicCell_DBBrowserChild_Variable(templateLogicCellIndex, Index)
                    strLogicCell_DBBrowserChild_Column(destChildIndex, Index) = strLogicCell_DBBrowserChild_Column(templateLogicCellIndex, Index)
                    strLogicCell_DBBrowserChild_ColumnType(destChildIndex, Index) = strLogicCell_DBBrowserChild_ColumnType(templateLogicCellIndex, Index)
                    strLogicCell_DBBrowserChild_ColumnLength(destChildIndex, Index) = strLogicCell_DBBrowserChild_ColumnLength(templateLogicCellIndex, Index)
                    strLogicCell_DBBrowserChild_Operator(destChildIndex, Index) = strLogicCell_DBBrowserChild_Operator(templateLogicCellIndex, Index)
                    strLogicCell_DBBrowserChild_Condition(destChildIndex, Index) = strLogicCell_DBBrowserChild_Condition(templateLogicCellIndex, Index)
                Next
                ' The slot's back-reference is pointed at the destination chart and cell. Str
                ' reserves a leading position for the sign of non-negative numbers, so chart 3 is
                ' stored as " 3" rather than "3"; code that reads these entries back has to accept
                ' the space, as CInt does.
                strLogicCell_DBBrowser_AssociatedLogicChart(destChildIndex) = Str(DestLogicIndex) '6/24/19 changed ProcessLogic(0) to DestLogicIndex
                strLogicCell_DBBrowser_AssociatedLogicCell(destChildIndex) = Str(DestLogicCellIndex) '6/24/19 changed ProcessLogicCell to DestLogicCellIndex
            Else
                ' Shift path: the same scalar fields are copied, but no counter changes and no
                ' rows are copied.
                strLogicCell_DBBrowser_DatabaseConnection(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_DatabaseConnection(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_Database(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_Database(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_Table(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_Table(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_Command(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_Command(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_ArraysAreUsed(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_ArraysAreUsed(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_ArrayStart_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_ArrayStart_Type(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_ArrayStart_Value(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_ArrayStart_Value(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_ArrayLength_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_ArrayLength_Type(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_ArrayLength_Value(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_ArrayLength_Value(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_UseResultVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_UseResultVariable(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_ResultVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_ResultVariable(SourceLogicIndex, SourceLogicCellIndex)
                ' ChildCount and ChildIndex are taken verbatim from the source, so the destination
                ' now points at the very slot the source uses. Both cells share its rows, and a
                ' change made through either shows up in the other.
                strLogicCell_DBBrowser_ChildCount(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_ChildCount(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_DBBrowser_ChildIndex(DestLogicIndex, DestLogicCellIndex) = strLogicCell_DBBrowser_ChildIndex(SourceLogicIndex, SourceLogicCellIndex)
                ' CInt converts the shared slot number for the back-reference writes; a
                ' non-numeric entry makes the conversion raise an exception.
                destChildIndex = CInt(strLogicCell_DBBrowser_ChildIndex(DestLogicIndex, DestLogicCellIndex))
                ' The back-reference is rewritten to the destination, so after a shift the slot
                ' belongs to the new position and no longer names the source. Example: moving a
                ' browser from cell 4 to cell 3 of chart 1 leaves the slot's AssociatedLogicCell
                ' as " 3".
                strLogicCell_DBBrowser_AssociatedLogicChart(destChildIndex) = Str(DestLogicIndex) '6/24/19 changed ProcessLogic(0) to DestLogicIndex
                strLogicCell_DBBrowser_AssociatedLogicCell(destChildIndex) = Str(DestLogicCellIndex) '6/24/19 changed ProcessLogicCell to DestLogicCellIndex
            End If
        End If

        ' Barcode print cells keep one child row per label field in slot-addressed arrays and use
        ' the same two branches as the database browser. A normal copy takes a new slot from
        ' intCurrentNumberOfPrintBarCodes; a shift reuses the source's slot.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "PrintBarcode" Then
            If Not ChartOrderShift Then
                ' Printer name and field count are copied first. NumberOfFields also serves as the
                ' row count for the loop below, which reads it from the destination after this
                ' copy.
                strLogicCell_PrintBarcode_PrinterName(DestLogicIndex, DestLogicCellIndex) = strLogicCell_PrintBarcode_PrinterName(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_PrintBarcode_NumberOfFields(DestLogicIndex, DestLogicCellIndex) = strLogicCell_PrintBarcode_NumberOfFields(SourceLogicIndex, SourceLogicCellIndex)
                ' Each normal copy takes the next barcode slot. Example: with the counter at 2 and
                ' a source in slot 1 with NumberOfFields "4", the destination gets slot 3, and
                ' rows (3,1) to (3,4) are copied from (1,1) to (1,4).
                intCurrentNumberOfPrintBarCodes += 1
                destChildIndex = intCurrentNumberOfPrintBarCodes
                ' The slot number is assigned as an Integer here rather than through CStr; how it
                ' is stored follows the declared type of the ChildIndex array.
                strLogicCell_PrintBarcode_ChildIndex(DestLogicIndex, DestLogicCellIndex) = destChildIndex
                ' Template slot taken from the source cell's child index; the value must convert
                ' to an Integer or CType raises an exception.
                templateLogicCellIndex = CType(strLogicCell_PrintBarcode_ChildIndex(SourceLogicIndex, SourceLogicCellIndex), Integer)
                ' A field count of 0 skips the loop, so the new slot keeps whatever rows it
                ' already held.
                For Index = 1 To CType(strLogicCell_PrintBarcode_NumberOfFields(DestLogicIndex, DestLogicCellIndex), Integer)
                    ' Each row copies every settings group (position, DMX_, C39_, Box_ and Text_)
                    ' regardless of FieldType; the copy does not skip any field based on a row's
                    ' values.
                    strLogicCell_PrintBarcodeChild_FieldName(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_FieldName(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_FieldType(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_FieldType(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_SourceType(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_SourceType(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_Source(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_Source(templateLogicCellIndex, Index)
                    ' The X and Y positions are copied unchanged, so the copied label places each
                    ' field where the source did.
                    strLogicCell_PrintBarcodeChild_PositionX(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_PositionX(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_PositionY(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_PositionY(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_DMX_Orientation(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_DMX_Orientation(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_DMX_CellHeight(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_DMX_CellHeight(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_DMX_ECC(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_DMX_ECC(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_DMX_Columns(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_DMX_Columns(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_DMX_Rows(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_DMX_Rows(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_DMX_CharSet(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_DMX_CharSet(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_DMX_NonPrintableFlag(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_DMX_NonPrintableFlag(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_DMX_AspectRatio(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_DMX_AspectRatio(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_C39_Orientation(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_C39_Orientation(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_C39_CheckDigit(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_C39_CheckDigit(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_C39_Height(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_C39_Height(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_C39_PrintText(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_C39_PrintText(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_C39_PrintText(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_C39_PrintText(templateLogicCellIndex, Index)
                    ' The Box_ group (width, height, line thickness, line color and corner
                    ' roundness) is copied per row in the same way as the other groups.
                    strLogicCell_PrintBarcodeChild_Box_Width(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_Box_Width(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_Box_Height(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_Box_Height(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_Box_LineThickness(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_Box_LineThickness(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_Box_LineColor(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_Box_LineColor(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_Box_CornerRoundness(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_Box_CornerRoundness(templateLogicCellIndex, Index)
                    ' The Text_ group (font name, orientation, height and width) completes the
                    ' row, and the loop then moves on to the next field.
                    strLogicCell_PrintBarcodeChild_Text_FontName(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_Text_FontName(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_Text_Orientation(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_Text_Orientation(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_Text_Height(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_Text_Height(templateLogicCellIndex, Index)
                    strLogicCell_PrintBarcodeChild_Text_Width(destChildIndex, Index) = strLogicCell_PrintBarcodeChild_Text_Width(templateLogicCellIndex, Index)
                Next
                ' Back-reference to the destination, written with Str, so it carries a leading
                ' space for non-negative indexes.
                strLogicCell_PrintBarcode_AssociatedLogicChart(destChildIndex) = Str(DestLogicIndex) '5/21/19 changed ProcessLogic(0) to DestLogicIndex
                strLogicCell_PrintBarcode_AssociatedLogicCell(destChildIndex) = Str(DestLogicCellIndex)
            Else
                ' Shift path: the destination takes over the source's slot and field count without
                ' allocating a slot or copying rows, so both positions refer to the same field
                ' rows.
                strLogicCell_PrintBarcode_PrinterName(DestLogicIndex, DestLogicCellIndex) = strLogicCell_PrintBarcode_PrinterName(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_PrintBarcode_NumberOfFields(DestLogicIndex, DestLogicCellIndex) = strLogicCell_PrintBarcode_NumberOfFields(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_PrintBarcode_ChildIndex(DestLogicIndex, DestLogicCellIndex) = strLogicCell_PrintBarcode_ChildIndex(SourceLogicIndex, SourceLogicCellIndex)
                ' The slot number taken over from the source has to be numeric for CInt. The
                ' back-reference below then assigns that slot to the destination position.
                destChildIndex = CInt(strLogicCell_PrintBarcode_ChildIndex(DestLogicIndex, DestLogicCellIndex))
                strLogicCell_PrintBarcode_AssociatedLogicChart(destChildIndex) = Str(DestLogicIndex) '5/21/19 changed ProcessLogic(0) to DestLogicIndex
                strLogicCell_PrintBarcode_AssociatedLogicCell(destChildIndex) = Str(DestLogicCellIndex)
            End If
        End If

        ' Network print cells get no type-specific copy; only the name, description and type
        ' copied earlier reach the destination.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "NetworkPrint" Then
        End If

        ' Stored procedure cells keep input parameters and result mappings as child rows under one
        ' slot. They follow the same normal-copy and shift branches as the other slot-based types,
        ' with intCurrentNumberOfStoredProcedures as the slot counter.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "StoredProcedure" Then
            If Not ChartOrderShift Then 'This is to prevent new Stored Procedure child items being added to the list box when Order chart pressed.
                ' Connection, procedure name, both row counts and status are copied before the
                ' loops, which read their bounds from the destination.
                strLogicCell_StoredProcedure_DatabaseConnection(DestLogicIndex, DestLogicCellIndex) = strLogicCell_StoredProcedure_DatabaseConnection(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_StoredProcedure_Name(DestLogicIndex, DestLogicCellIndex) = strLogicCell_StoredProcedure_Name(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_StoredProcedure_NumberOfInputs(DestLogicIndex, DestLogicCellIndex) = strLogicCell_StoredProcedure_NumberOfInputs(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_StoredProcedure_NumberOfResults(DestLogicIndex, DestLogicCellIndex) = strLogicCell_StoredProcedure_NumberOfResults(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_StoredProcedure_Status(DestLogicIndex, DestLogicCellIndex) = strLogicCell_StoredProcedure_Status(SourceLogicIndex, SourceLogicCellIndex)
                ' Takes the next procedure slot; the input rows and the result rows both live
                ' under this one slot number.
                intCurrentNumberOfStoredProcedures += 1
                destChildIndex = intCurrentNumberOfStoredProcedures
                strLogicCell_StoredProcedure_ChildIndex(DestLogicIndex, DestLogicCellIndex) = destChildIndex
                ' Source slot to copy rows from; a non-numeric stored value makes the conversion
                ' raise an exception.
                templateLogicCellIndex = CType(strLogicCell_StoredProcedure_ChildIndex(SourceLogicIndex, SourceLogicCellIndex), Integer)
                ' Input rows: data source type, data source, data type, data length and name, for
                ' rows 1 to NumberOfInputs.
                For Index = 1 To CType(strLogicCell_StoredProcedure_NumberOfInputs(DestLogicIndex, DestLogicCellIndex), Integer)
                    strLogicCell_StoredProcedureChild_Input_DataSourceType(destChildIndex, Index) = strLogicCell_StoredProcedureChild_Input_DataSourceType(templateLogicCellIndex, Index)
                    strLogicCell_StoredProcedureChild_Input_DataSource(destChildIndex, Index) = strLogicCell_StoredProcedureChild_Input_DataSource(templateLogicCellIndex, Index)
                    strLogicCell_StoredProcedureChild_Input_DataType(destChildIndex, Index) = strLogicCell_StoredProcedureChild_Input_DataType(templateLogicCellIndex, Index)
                    strLogicCell_StoredProcedureChild_Input_DataLength(destChildIndex, Index) = strLogicCell_StoredProcedureChild_Input_DataLength(templateLogicCellIndex, Index)
                    strLogicCell_StoredProcedureChild_Input_Name(destChildIndex, Index) = strLogicCell_StoredProcedureChild_Input_Name(templateLogicCellIndex, Index)
                Next
                ' Result rows use a separate count from the inputs. Example: NumberOfInputs "2"
                ' with NumberOfResults "0" copies input rows 1 and 2, skips the result loop, and
                ' leaves the slot's result rows as they were.
                For Index = 1 To CType(strLogicCell_StoredProcedure_NumberOfResults(DestLogicIndex, DestLogicCellIndex), Integer)
                    strLogicCell_StoredProcedureChild_Result_DataType(destChildIndex, Index) = strLogicCell_StoredProcedureChild_Result_DataType(templateLogicCellIndex, Index)
                    strLogicCell_StoredProcedureChild_Result_Variable(destChildIndex, Index) = strLogicCell_StoredProcedureChild_Result_Variable(templateLogicCellIndex, Index)
                    strLogicCell_StoredProcedureChild_Result_Name(destChildIndex, Index) = strLogicCell_StoredProcedureChild_Result_Name(templateLogicCellIndex, Index)
                Next
                ' Back-reference to the destination position, stored with Str's leading space.
                strLogicCell_StoredProcedure_AssociatedLogicChart(destChildIndex) = Str(DestLogicIndex) '6/24/19 changed ProcessLogic(0) to DestLogicIndex
                strLogicCell_StoredProcedure_AssociatedLogicCell(destChildIndex) = Str(DestLogicCellIndex) '6/24/19 changed ProcessLogicCell to DestLogicCellIndex
            Else
                ' Shift path: the scalars and the child index are copied verbatim, so source and
                ' destination share one slot for both inputs and results, and no counter changes.
                strLogicCell_StoredProcedure_DatabaseConnection(DestLogicIndex, DestLogicCellIndex) = strLogicCell_StoredProcedure_DatabaseConnection(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_StoredProcedure_Name(DestLogicIndex, DestLogicCellIndex) = strLogicCell_StoredProcedure_Name(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_StoredProcedure_NumberOfInputs(DestLogicIndex, DestLogicCellIndex) = strLogicCell_StoredProcedure_NumberOfInputs(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_StoredProcedure_NumberOfResults(DestLogicIndex, DestLogicCellIndex) = strLogicCell_StoredProcedure_NumberOfResults(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_StoredProcedure_Status(DestLogicIndex, DestLogicCellIndex) = strLogicCell_StoredProcedure_Status(SourceLogicIndex, SourceLogicCellIndex)
                strLogicCell_StoredProcedure_ChildIndex(DestLogicIndex, DestLogicCellIndex) = strLogicCell_StoredProcedure_ChildIndex(SourceLogicIndex, SourceLogicCellIndex)
                ' Converts the shared slot number so its back-reference can be pointed at the
                ' destination.
                destChildIndex = CInt(strLogicCell_StoredProcedure_ChildIndex(DestLogicIndex, DestLogicCellIndex))
                strLogicCell_StoredProcedure_AssociatedLogicChart(destChildIndex) = Str(DestLogicIndex)
                strLogicCell_StoredProcedure_AssociatedLogicCell(destChildIndex) = Str(DestLogicCellIndex)
            End If
        End If

        ' Substring cells: source, start character and length each come with a _Type entry,
        ' followed by the destination variable.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "SubString" Then
            strLogicCell_SubString_Source_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_SubString_Source_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_SubString_Source(DestLogicIndex, DestLogicCellIndex) = strLogicCell_SubString_Source(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_SubString_StartChar_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_SubString_StartChar_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_SubString_StartChar(DestLogicIndex, DestLogicCellIndex) = strLogicCell_SubString_StartChar(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_SubString_Length_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_SubString_Length_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_SubString_Length(DestLogicIndex, DestLogicCellIndex) = strLogicCell_SubString_Length(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_SubString_Dest(DestLogicIndex, DestLogicCellIndex) = strLogicCell_SubString_Dest(SourceLogicIndex, SourceLogicCellIndex)
        End If

        ' List cells: the source and default value with their _Type entries, the operation, the
        ' array variable, the length and the output variable.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "List" Then '4/26/19 added section
            strLogicCell_List_Source_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_List_Source_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_List_Source(DestLogicIndex, DestLogicCellIndex) = strLogicCell_List_Source(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_List_DefaultValue_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_List_DefaultValue_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_List_DefaultValue(DestLogicIndex, DestLogicCellIndex) = strLogicCell_List_DefaultValue(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_List_Operation(DestLogicIndex, DestLogicCellIndex) = strLogicCell_List_Operation(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_List_ArrayVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_List_ArrayVariable(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_List_Length(DestLogicIndex, DestLogicCellIndex) = strLogicCell_List_Length(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_List_OutputVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_List_OutputVariable(SourceLogicIndex, SourceLogicCellIndex)
        End If

        ' Device write cells: the text to write is held as prefix, source and suffix, each with a
        ' _Type entry, plus the line-ending flag and the device setting. The copy targets the same
        ' device as the source.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "ActionWriteToDevice" Then
            strLogicCell_WriteToDevice_Prefix_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToDevice_Prefix_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToDevice_Prefix(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToDevice_Prefix(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToDevice_Source_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToDevice_Source_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToDevice_Source(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToDevice_Source(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToDevice_Suffix_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToDevice_Suffix_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToDevice_Suffix(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToDevice_Suffix(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToDevice_Addcrlf(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToDevice_Addcrlf(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToDevice_Device(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToDevice_Device(SourceLogicIndex, SourceLogicCellIndex)
        End If

        ' OPC write cells copy the same prefix, source and suffix pairs as the device block, then
        ' the server name, server description and item address, so the destination refers to the
        ' same OPC item as the source.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "ActionWriteToOPC" Then
            strLogicCell_WriteToOPC_Prefix_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToOPC_Prefix_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToOPC_Prefix(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToOPC_Prefix(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToOPC_Source_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToOPC_Source_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToOPC_Source(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToOPC_Source(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToOPC_Suffix_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToOPC_Suffix_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToOPC_Suffix(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToOPC_Suffix(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToOPC_ServerName(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToOPC_ServerName(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToOPC_ServerDesc(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToOPC_ServerDesc(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToOPC_ItemAddress(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToOPC_ItemAddress(SourceLogicIndex, SourceLogicCellIndex)
        End If

        ' I/O write cells: the source with its _Type entry, plus rack, slot and output, copied
        ' unchanged so the destination addresses the same output.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "ActionWriteToIO" Then
            strLogicCell_WriteToIO_Source_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToIO_Source_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToIO_Source(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToIO_Source(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToIO_Rack(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToIO_Rack(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToIO_Slot(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToIO_Slot(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToIO_Output(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToIO_Output(SourceLogicIndex, SourceLogicCellIndex)
        End If

        ' File write cells: the value plus path, filename and extension, each paired with a _Type
        ' entry, then the append and line-ending flags.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "ActionWriteToFile" Then '12/14/17 added section
            strLogicCell_WriteToFile_Value_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToFile_Value_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToFile_Value(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToFile_Value(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToFile_FileSpecPath_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToFile_FileSpecPath_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToFile_FileSpecPath(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToFile_FileSpecPath(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToFile_FileSpecFilename_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToFile_FileSpecFilename_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToFile_FileSpecFilename(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToFile_FileSpecFilename(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToFile_FileSpecFileextension_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToFile_FileSpecFileextension_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToFile_FileSpecFileextension(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToFile_FileSpecFileextension(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToFile_Append(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToFile_Append(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_WriteToFile_Addcrlf(DestLogicIndex, DestLogicCellIndex) = strLogicCell_WriteToFile_Addcrlf(SourceLogicIndex, SourceLogicCellIndex)
        End If

        ' File read cells: a result variable with array start and length settings, then path,
        ' filename and extension, each field paired with a _Type entry.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "ActionReadFromFile" Then '12/14/17 added section
            strLogicCell_ReadFromFile_ResultVariable_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_ReadFromFile_ResultVariable_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_ReadFromFile_ResultVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_ReadFromFile_ResultVariable(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(DestLogicIndex, DestLogicCellIndex) = strLogicCell_ReadFromFile_ResultVariable_ArrayStartIndex(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_ReadFromFile_ResultVariable_ArrayLength_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_ReadFromFile_ResultVariable_ArrayLength(DestLogicIndex, DestLogicCellIndex) = strLogicCell_ReadFromFile_ResultVariable_ArrayLength(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_ReadFromFile_FileSpecPath_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_ReadFromFile_FileSpecPath_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_ReadFromFile_FileSpecPath(DestLogicIndex, DestLogicCellIndex) = strLogicCell_ReadFromFile_FileSpecPath(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_ReadFromFile_FileSpecFilename_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_ReadFromFile_FileSpecFilename_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_ReadFromFile_FileSpecFilename(DestLogicIndex, DestLogicCellIndex) = strLogicCell_ReadFromFile_FileSpecFilename(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_ReadFromFile_FileSpecFileextension_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_ReadFromFile_FileSpecFileextension_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_ReadFromFile_FileSpecFileextension(DestLogicIndex, DestLogicCellIndex) = strLogicCell_ReadFromFile_FileSpecFileextension(SourceLogicIndex, SourceLogicCellIndex)
        End If

        ' Executable trigger cells: path and name with _Type entries, the extension and window
        ' style, an argument with its _Type entry, and the result-variable flag and name.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "ActionTriggerExe" Then '7/18/17 added section
            strLogicCell_TriggerExe_Path_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_TriggerExe_Path_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_TriggerExe_Path(DestLogicIndex, DestLogicCellIndex) = strLogicCell_TriggerExe_Path(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_TriggerExe_Name_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_TriggerExe_Name_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_TriggerExe_Name(DestLogicIndex, DestLogicCellIndex) = strLogicCell_TriggerExe_Name(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_TriggerExe_Extension(DestLogicIndex, DestLogicCellIndex) = strLogicCell_TriggerExe_Extension(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_TriggerExe_WindowStyle(DestLogicIndex, DestLogicCellIndex) = strLogicCell_TriggerExe_WindowStyle(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_TriggerExe_Argument_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_TriggerExe_Argument_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_TriggerExe_Argument(DestLogicIndex, DestLogicCellIndex) = strLogicCell_TriggerExe_Argument(SourceLogicIndex, SourceLogicCellIndex)
            ' The result-variable flag and its variable name are copied as a pair, so the
            ' destination keeps the same choice about returning a result.
            strLogicCell_TriggerExe_UseResultVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_TriggerExe_UseResultVariable(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_TriggerExe_ResultVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_TriggerExe_ResultVariable(SourceLogicIndex, SourceLogicCellIndex)
        End If


        ' Web page cells: page name, an argument with its _Type entry, and the result-variable
        ' flag and name; in this block the name has no _Type companion.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "LoadWebPage" Then '6/15/17 added section
            strLogicCell_LoadWebPage_Name(DestLogicIndex, DestLogicCellIndex) = strLogicCell_LoadWebPage_Name(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_LoadWebPage_Argument_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_LoadWebPage_Argument_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_LoadWebPage_Argument(DestLogicIndex, DestLogicCellIndex) = strLogicCell_LoadWebPage_Argument(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_LoadWebPage_UseResultVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_LoadWebPage_UseResultVariable(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_LoadWebPage_ResultVariable(DestLogicIndex, DestLogicCellIndex) = strLogicCell_LoadWebPage_ResultVariable(SourceLogicIndex, SourceLogicCellIndex)
        End If

        ' Screen control cells: the action plus a source with its _Type entry. This is the last
        ' type block, so a type named by no block gets only the shared name, description and type.
        If strLogicCellType(DestLogicIndex, DestLogicCellIndex) = "ScreenControl" Then '5/27/18 added section
            strLogicCell_ScreenControl_Action(DestLogicIndex, DestLogicCellIndex) = strLogicCell_ScreenControl_Action(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_ScreenControl_Source_Type(DestLogicIndex, DestLogicCellIndex) = strLogicCell_ScreenControl_Source_Type(SourceLogicIndex, SourceLogicCellIndex)
            strLogicCell_ScreenControl_Source(DestLogicIndex, DestLogicCellIndex) = strLogicCell_ScreenControl_Source(SourceLogicIndex, SourceLogicCellIndex)
        End If

    End Sub

End Module
