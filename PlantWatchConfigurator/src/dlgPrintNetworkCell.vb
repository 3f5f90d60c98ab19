''' <summary>
''' Edits the network printer settings of one logic cell, chosen by the shared indexes
''' intCurrentLogicIndex and intCurrentLogicCellIndex, which must point at that cell before the form
''' is shown. On load, the dialog fills its combo boxes from the shared printer and variable tables.
''' It then copies the cell's stored printer name, source type and source data into the controls. OK
''' checks the entries and writes them back to the same three shared arrays, while Cancel closes
''' without writing anything.
''' </summary>
Public Class dlgPrintNetworkCell
    Private Sub cmdCancell_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancell.Click
        Me.Close()
    End Sub
    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Each check below stops at the first problem, leaving the dialog open and the stored cell
        ' unchanged; only empty text is rejected, not its content.
        If cboPrinter.Text = "" Then
            MsgBox("You must select a network printer")
            Exit Sub
        End If
        If optSourceTypeConstant.Checked = False And optSourceTypeVariable.Checked = False Then
            MsgBox("You must select either a constant or variable source")
            Exit Sub
        End If
        If optSourceTypeConstant.Checked = True And txtSource.Text = "" Then
            MsgBox("You must specify a source constant value")
            Exit Sub
        End If
        If optSourceTypeVariable.Checked = True And cboSource.Text = "" Then
            MsgBox("You must specify a source variable value")
            Exit Sub
        End If

        ' The shared arrays are written only after all four checks pass, so a rejected entry never
        ' leaves a cell half updated.
        strLogicCell_Network_PrinterName(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboPrinter.Text

        ' The source type is kept as the literal "Constant" or "Variable"; the load handler tests
        ' only for "Constant", so any other stored value reopens as a variable source.
        If optSourceTypeConstant.Checked = True Then
            strLogicCell_Network_Printer_SourceType(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant"
            strLogicCell_Network_Printer_SourceData(intCurrentLogicIndex, intCurrentLogicCellIndex) = txtSource.Text
        Else
            strLogicCell_Network_Printer_SourceType(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Variable"
            strLogicCell_Network_Printer_SourceData(intCurrentLogicIndex, intCurrentLogicCellIndex) = cboSource.Text
        End If
        Me.Close()
    End Sub
    Public Sub LoadCBOs()
        Dim X, C As Short
        ' Owner drawing hands the painting of each source item to CommonComboBoxLogic through
        ' cboSource_DrawItem.
        cboSource.DrawMode = DrawMode.OwnerDrawVariable

        ' Clearing first keeps repeated calls from listing the same entries twice.
        cboPrinter.Items.Clear()
        cboSource.Items.Clear()

        If intCurrentNumberOfNetworkPrinters > 0 Then
            C = intCurrentNumberOfNetworkPrinters
            ' The printer table is read from index 1, so with three printers the entries at
            ' indexes 1 to 3 are listed.
            For X = 1 To C
                cboPrinter.Items.Add(strNetworkPrinter_Name(X))
            Next
        End If
        If intCurrentNumberOfVars + intCurrentNumberOfSystemVars > 0 Then
            ' System variables follow the user variables in the same arrays, so one loop covers
            ' both, e.g. 5 user plus 3 system gives indexes 1 to 8. Array variables are left out.
            C = intCurrentNumberOfVars + intCurrentNumberOfSystemVars
            For X = 1 To C
                If strVarType(X) <> "Array" Then cboSource.Items.Add(strVarName(X))
            Next
        End If
    End Sub
    Private Sub cboSource_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawItemEventArgs) Handles cboSource.DrawItem
        CommonComboBoxLogic(sender, e)
    End Sub
    Private Sub dlgPrintNetworkCell_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "Network Printer Cell Editor - " & "[Logic Chart -> " & publicCurrentLogicName & ", " & " Device -> " & publicCurrentDevice & ", " & "  Cell -> " & publictxtname & "]"

        ' Defaults come first, so a cell with no saved type opens as a variable source with an
        ' empty constant box.
        optSourceTypeConstant.Checked = False
        optSourceTypeVariable.Checked = True
        txtSource.Text = ""
        ' The lists are filled before the stored printer and variable texts are assigned to the
        ' combo boxes below.
        LoadCBOs()

        cboPrinter.Text = strLogicCell_Network_PrinterName(intCurrentLogicIndex, intCurrentLogicCellIndex)

        If strLogicCell_Network_Printer_SourceType(intCurrentLogicIndex, intCurrentLogicCellIndex) = "Constant" Then
            optSourceTypeConstant.Checked = True
            optSourceTypeVariable.Checked = False
            txtSource.Text = strLogicCell_Network_Printer_SourceData(intCurrentLogicIndex, intCurrentLogicCellIndex)
        Else
            optSourceTypeConstant.Checked = False
            optSourceTypeVariable.Checked = True
            cboSource.Text = strLogicCell_Network_Printer_SourceData(intCurrentLogicIndex, intCurrentLogicCellIndex)
        End If
    End Sub

    Private Sub optSourceTypeConstant_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSourceTypeConstant.CheckedChanged
        ' Checking one option clears the other, and the cleared option's handler then does nothing
        ' because its Checked is False, so the pair stays exclusive.
        If optSourceTypeConstant.Checked = True Then optSourceTypeVariable.Checked = False
    End Sub

    Private Sub optSourceTypeVariable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSourceTypeVariable.CheckedChanged
        If optSourceTypeVariable.Checked = True Then optSourceTypeConstant.Checked = False

    End Sub

End Class
