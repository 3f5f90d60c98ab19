''' <summary>
''' The value-source choice (Constant, Variable or Device) shared by dlgListCell,
''' dlgLotManagementCell and dlgPartXferCell: a Constant keeps the typed text, a Variable the
''' variable name and a Device nothing, as the other cell dialogs store them.
''' </summary>
Module modCellDialogs
    Public Function SourceType(optConstant As RadioButton, optVariable As RadioButton) As String
        If optConstant IsNot Nothing AndAlso optConstant.Checked Then Return "Constant"
        If optVariable IsNot Nothing AndAlso optVariable.Checked Then Return "Variable"
        Return "Device"
    End Function

    Public Function SourceValue(optConstant As RadioButton, txtConstant As TextBox, optVariable As RadioButton, cboVariable As ComboBox) As String
        Select Case SourceType(optConstant, optVariable)
            Case "Constant" : Return txtConstant.Text
            Case "Variable" : Return cboVariable.Text
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Shows a stored type and value; a type the field does not offer selects its first choice.
    ''' </summary>
    Public Sub ShowSource(storedType As String, storedValue As String, optConstant As RadioButton, txtConstant As TextBox,
                          optVariable As RadioButton, cboVariable As ComboBox, optDevice As RadioButton)
        If txtConstant IsNot Nothing Then txtConstant.Text = ""
        cboVariable.Text = ""
        If storedType = "Constant" And optConstant IsNot Nothing Then
            optConstant.Checked = True
            txtConstant.Text = storedValue
        ElseIf storedType = "Variable" Then
            optVariable.Checked = True
            cboVariable.Text = storedValue
        ElseIf storedType = "Device" And optDevice IsNot Nothing Then
            optDevice.Checked = True
        ElseIf optConstant IsNot Nothing Then
            optConstant.Checked = True
        Else
            optVariable.Checked = True
        End If
    End Sub
End Module
