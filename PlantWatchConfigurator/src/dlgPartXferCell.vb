Option Strict Off
Option Explicit On

''' <summary>
''' Editor for one part-transfer logic cell. It reads and writes the PartXfer_* entry at
''' intCurrentLogicIndex and intCurrentLogicCellIndex; routes and route operations come from the
''' routing tables (strRtEf_*).
''' </summary>
Friend Class dlgPartXferCell
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Closing here writes nothing, so the PartXfer arrays keep their previous values.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        ' Each failing check overwrites StrError, so only the last failure found is shown.
        Dim StrError As String = ""
        Dim OK_To_Save As Boolean = True

        ' The part number and serial number names are checked only when their Variable option is
        ' chosen.
        If optPartNumberTypeVariable.Checked = True AndAlso GetVariableIndex(cboPartNumberVariable.Text) < 1 Then
            StrError = "You must enter a valid Variable Name for the Part Number"
            OK_To_Save = False
        End If
        If optPartSerialNumberTypeVariable.Checked = True AndAlso GetVariableIndex(cboPartSerialNumberVariable.Text) < 1 Then
            StrError = "You must enter a valid Variable Name for the Serial Number"
            OK_To_Save = False
        End If
        ' Only an empty transfer type is rejected. The route and route operation are not checked
        ' and are saved as their text, even when empty.
        If cboXferType.Text = "" Then
            StrError = "You must choose a Transfer Type"
            OK_To_Save = False
        End If
        If GetVariableIndex(cboStatusVariable.Text) < 1 Then
            StrError = "You must enter a valid Variable Name for the Status Variable"
            OK_To_Save = False
        End If

        ' Nothing is written unless every check passed, and then all eleven entries are written
        ' together.
        If OK_To_Save = True Then
            strLogicCell_PartXfer_XferType(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboXferType.Text
            ' Both checkboxes are stored as "Yes" or "No", and LoadData compares against "Yes".
            strLogicCell_PartXfer_CheckCurrentLocation(intCurrentLogicIndex, intCurrentLogicCellIndex) = IIf(chkCheckCurrentLocation.Checked, "Yes", "No")
            strLogicCell_PartXfer_CheckPartRouteAccess(intCurrentLogicIndex, intCurrentLogicCellIndex) = IIf(chkCheckPartRouteAccess.Checked, "Yes", "No")
            strLogicCell_PartXfer_Route(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboRoute.Text
            strLogicCell_PartXfer_RouteOp(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboRouteOp.Text
            strLogicCell_PartXfer_PartNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = SourceType(optPartNumberTypeConstant, optPartNumberTypeVariable)
            strLogicCell_PartXfer_PartNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = SourceValue(optPartNumberTypeConstant, txtPartNumberConstant, optPartNumberTypeVariable, cboPartNumberVariable)
            ' The serial number has no Constant option, so Nothing stands in for the constant
            ' option and text box, and its type comes from the Variable option alone.
            strLogicCell_PartXfer_PartSerialNumber_Type(intCurrentLogicIndex, intCurrentLogicCellIndex) = SourceType(Nothing, optPartSerialNumberTypeVariable)
            strLogicCell_PartXfer_PartSerialNumber(intCurrentLogicIndex, intCurrentLogicCellIndex) = SourceValue(Nothing, Nothing, optPartSerialNumberTypeVariable, cboPartSerialNumberVariable)
            strLogicCell_PartXfer_StatusVariable(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboStatusVariable.Text
            Me.Close()
        Else
            MsgBox(StrError)
        End If
    End Sub

    Private Sub dlgPartXferCell_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Me.Text = "Part Transfer Cell Editor - [Logic Chart -> " & publicCurrentLogicName & ",  Device -> " & publicCurrentDevice & ",   Cell -> " & publictxtname & "]"
        LoadData()
    End Sub

    Public Sub LoadData()
        Dim i As Integer
        Dim c As Integer = intCurrentLogicIndex
        Dim k As Integer = intCurrentLogicCellIndex
        ' Only these three combos list variables and are owner drawn. The route combos hold plain
        ' names.
        Dim lists() As ComboBox = {cboPartNumberVariable, cboPartSerialNumberVariable, cboStatusVariable}

        cboXferType.Items.Clear()
        ' The stored transfer type must match one of these strings exactly to be selected again on
        ' load.
        cboXferType.Items.AddRange(New Object() {"WithinRoute", "OutOfRoute", "FromOutOfRoute"})
        For Each cbo As ComboBox In lists
            cbo.DrawMode = DrawMode.OwnerDrawVariable
            cbo.Items.Clear()
            ' Each combo gets every non-Array variable, user variables first, and stays empty when
            ' there are no variables.
            If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
                For i = 1 To intCurrentNumberOfVars + intCurrentNumberOfSystemVars
                    If strVarType(i) <> "Array" Then cbo.Items.Add(strVarName(i))
                Next i
            End If
        Next
        cboRoute.Items.Clear()
        ' The route names come from the routing table, indexed from 1. A count of 0 leaves the
        ' list empty.
        For i = 1 To intCurrentNumberOfRtEf_Routes
            cboRoute.Items.Add(strRtEf_Route_Name(i))
        Next i
        cboRouteOp.Items.Clear()
        ' Route operations are listed in the same way, from their own table and count.
        For i = 1 To intCurrentNumberOfRtEf_RouteOps
            cboRouteOp.Items.Add(strRtEf_RouteOp_Name(i))
        Next i

        ' Appending "" turns an unset entry into an empty string. An unmatched value gives index
        ' -1, so no type is selected.
        cboXferType.SelectedIndex = cboXferType.Items.IndexOf(strLogicCell_PartXfer_XferType(c, k) & "")
        chkCheckCurrentLocation.Checked = (strLogicCell_PartXfer_CheckCurrentLocation(c, k) = "Yes")
        chkCheckPartRouteAccess.Checked = (strLogicCell_PartXfer_CheckPartRouteAccess(c, k) = "Yes")
        ' The route and route operation are set as text, so a stored name missing from the routing
        ' tables still shows.
        cboRoute.Text = strLogicCell_PartXfer_Route(c, k)
        cboRouteOp.Text = strLogicCell_PartXfer_RouteOp(c, k)
        ' Part number gets Nothing in the device slot. Serial number gets Nothing in both constant
        ' slots, which matches the options the save reads.
        ShowSource(strLogicCell_PartXfer_PartNumber_Type(c, k), strLogicCell_PartXfer_PartNumber(c, k), optPartNumberTypeConstant, txtPartNumberConstant, optPartNumberTypeVariable, cboPartNumberVariable, Nothing)
        ShowSource(strLogicCell_PartXfer_PartSerialNumber_Type(c, k), strLogicCell_PartXfer_PartSerialNumber(c, k), Nothing, Nothing, optPartSerialNumberTypeVariable, cboPartSerialNumberVariable, optPartSerialNumberTypeDevice)
        cboStatusVariable.Text = strLogicCell_PartXfer_StatusVariable(c, k)
    End Sub

    Private Sub cboVariable_DrawItem(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboPartNumberVariable.DrawItem, cboPartSerialNumberVariable.DrawItem, cboStatusVariable.DrawItem
        ' Index -1 means there is no item to draw, so it is skipped before CommonComboBoxLogic is
        ' called.
        If e.Index >= 0 Then CommonComboBoxLogic(sender, e)
    End Sub
End Class
