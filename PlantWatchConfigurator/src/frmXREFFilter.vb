''' <summary>
''' Narrows the cross-reference grid of frmCrossRef: only the rows whose value in the chosen
''' column contains the selection (any letter case) stay visible. Remove Filter on the grid's menu
''' shows every row again.
''' </summary>
Public Class frmXREFFilter

    ''' <summary>
    ''' Offers the grid's columns; frmCrossRef clears cboFilterSelection before the call.
    ''' </summary>
    Public Sub Form_Init()
        cboFilterColumn.Items.Clear()
        For Each col As DataGridViewColumn In frmCrossRef.xrFlexGrid.Columns
            cboFilterColumn.Items.Add(col.HeaderText)
        Next
        If cboFilterColumn.Items.Count > 0 Then cboFilterColumn.SelectedIndex = cboFilterColumn.Items.IndexOf("Variable List")
    End Sub

    ''' <summary>
    ''' Lists the distinct values of the chosen column to pick from.
    ''' </summary>
    Private Sub cboFilterColumn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFilterColumn.SelectedIndexChanged
        Dim text As String = cboFilterSelection.Text
        cboFilterSelection.Items.Clear()
        If cboFilterColumn.SelectedIndex < 0 Then Exit Sub
        For Each row As DataGridViewRow In frmCrossRef.xrFlexGrid.Rows
            Dim v As String = CStr(row.Cells(cboFilterColumn.SelectedIndex).Value & "")
            If v <> "" AndAlso Not cboFilterSelection.Items.Contains(v) Then cboFilterSelection.Items.Add(v)
        Next
        cboFilterSelection.Text = text
    End Sub

    Public Sub ApplyFilter()
        Dim grid As DataGridView = frmCrossRef.xrFlexGrid
        If cboFilterColumn.SelectedIndex >= 0 Then
            grid.CurrentCell = Nothing
            For Each row As DataGridViewRow In grid.Rows
                Dim v As String = CStr(row.Cells(cboFilterColumn.SelectedIndex).Value & "")
                row.Visible = InStr(1, v, cboFilterSelection.Text, CompareMethod.Text) > 0
            Next
            frmCrossRef.NoOfReferencesText.Text = grid.Rows.GetRowCount(DataGridViewElementStates.Visible)
        End If
    End Sub

    Private Sub cmdApply_Click(sender As Object, e As EventArgs) Handles cmdApply.Click
        ApplyFilter()
        Me.Close()
    End Sub

    Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' frmCrossRef hides its grid while the filter is chosen; it shows again however this closes.
    ''' </summary>
    Private Sub frmXREFFilter_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        frmCrossRef.xrFlexGrid.Visible = True
    End Sub
End Class
