' Edits the link between one variable and the current OPC group, working on shared 1-based
' parallel arrays of name, type, group and address together with the current variable and group
' indexes. InitData prepares a new link, and LoadData shows an existing one with the variable
' locked. OK and Delete turn the combo text back into an index by the first exact name match, then
' rewrite that variable's entries. Both then hide the editor through frmMain and refresh its tree;
' Cancel hides the editor and changes nothing.
Imports Microsoft.VisualBasic.Compatibility
Imports System.Windows.Forms

Public Class uclOPCGroupVarEditor
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Clears both fields for a new link. The list depends on
    ''' intCurrentOPCGroupIndex, so set it first.
    ''' </summary>
    Public Sub InitData()

        LoadCBOs()
        cboVar.Enabled = True
        cboVar.Text = ""
        txtOPCItemAddress.Text = ""
    End Sub

    ''' <summary>
    ''' Expects intCurrentVarIndex to be set before the call. When that variable is not OPC, it
    ''' moves intCurrentVarIndex to the group's first OPC variable if there is one. Disabling the
    ''' combo leaves only the address editable.
    ''' </summary>
    Public Sub LoadData()

        cboVar.Text = strVarName(intCurrentVarIndex)
        If strVarType(intCurrentVarIndex) <> "OPC" Then
            Dim blnOpcVarFound As Boolean = False
            For i As Short = 1 To CShort(intCurrentNumberOfVars)
                ' The flag keeps the first OPC variable of this group in table order; later matches never
                ' overwrite it.
                If CBool(strVarType(i) = "OPC") And CBool(strVarOPCGroupName(i) = strOPC_Group_Name(intCurrentOPCGroupIndex)) And blnOpcVarFound = False Then
                    cboVar.Text = strVarName(i)
                    intCurrentVarIndex = i
                    blnOpcVarFound = True
                End If
            Next
            If blnOpcVarFound = False Then
                ' Shown when no variable of this group is typed OPC, so the name lookups in OK and Delete cannot
                ' match it.
                cboVar.Text = "*****"
            End If
        End If

        ' After a fallback this is the found variable's address; if no OPC variable was found, it
        ' is the address of the variable that was passed in.
        txtOPCItemAddress.Text = strVarOPCAddress(intCurrentVarIndex)

        cboVar.Enabled = False

    End Sub

    ''' <summary>
    ''' Offers variables from outside the current group, skipping arrays. OPC variables of other
    ''' groups still appear here, and cboVar_Leave warns about them.
    ''' </summary>
    Private Sub LoadCBOs()

        cboVar.Items.Clear()

        For i As Short = 1 To CShort(intCurrentNumberOfVars)
            If CBool(strVarOPCGroupName(i) <> strOPC_Group_Name(intCurrentOPCGroupIndex)) Then
                If CBool(strVarType(i) <> "Array") Then
                    cboVar.Items.Add(strVarName(i))
                End If
            End If
        Next i
    End Sub


    ''' <summary>
    ''' Sets the current index to the first exact name match. If the text matches no variable, the
    ''' index keeps its old value.
    ''' </summary>
    Private Sub cboVar_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboVar.Leave

        For i As Short = 1 To CShort(intCurrentNumberOfVars)
            If CBool(strVarName(i) = cboVar.Text) Then
                intCurrentVarIndex = i
                ' OK will move such a variable into this group and overwrite its address.
                If strVarType(i) = "OPC" Then
                    MsgBox("Note that this variable is already associated to OPC Group " & strVarOPCGroupName(intCurrentVarIndex))
                End If
                Exit For
            End If
        Next i

    End Sub

    ''' <summary>
    ''' Hides the editor only; the shared arrays keep their values.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click

        frmMain.UclOPCGroupVarEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"

    End Sub

    ''' <summary>
    ''' Text that matches no variable returns with no message.
    ''' </summary>
    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click


        Dim blnVarFound As Boolean = False
        For i As Short = 1 To CShort(intCurrentNumberOfVars)
            If CBool(strVarName(i) = cboVar.Text) Then
                intCurrentVarIndex = i
                blnVarFound = True
                Exit For
            End If
        Next i
        If blnVarFound = False Then Exit Sub

        If strVarType(intCurrentVarIndex) <> "OPC" Then
            MsgBox("Note that variable " & strVarName(intCurrentVarIndex) & " is not declared as an OPC variable: ")
        Else


            ' Going back to Local makes the variable eligible for OK again, because OK accepts
            ' Local as well as OPC.
            strVarType(intCurrentVarIndex) = "Local"
            strVarOPCGroupName(intCurrentVarIndex) = ""

            strVarOPCAddress(intCurrentVarIndex) = ""


            frmMain.UclOPCGroupVarEditor.Visible = False
            frmMain.editorPanel.Text = "Editor"
            frmMain.RefreshTreeData()
        End If
    End Sub

    Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click


        Dim blnVarFound As Boolean = False
        For i As Short = 1 To CShort(intCurrentNumberOfVars)
            If CBool(strVarName(i) = cboVar.Text) Then
                intCurrentVarIndex = i
                blnVarFound = True
                Exit For
            End If
        Next i
        If blnVarFound = False Then Exit Sub

        ' Only an OPC or a Local variable is saved, the Local one becoming OPC; any other type
        ' shows a note and nothing changes.
        If strVarType(intCurrentVarIndex) <> "OPC" And strVarType(intCurrentVarIndex) <> "Local" Then
            MsgBox("Note that variable " & strVarName(intCurrentVarIndex) & " is not declared as an OPC variable: ")
        Else


            ' An OPC variable from another group is taken over here, and its old group and address
            ' are replaced.
            strVarType(intCurrentVarIndex) = "OPC"
            strVarOPCGroupName(intCurrentVarIndex) = strOPC_Group_Name(intCurrentOPCGroupIndex)

            strVarOPCAddress(intCurrentVarIndex) = txtOPCItemAddress.Text

            frmMain.UclOPCGroupVarEditor.Visible = False

            frmMain.editorPanel.Text = "Editor"
            frmMain.RefreshTreeData()
        End If

    End Sub
End Class
