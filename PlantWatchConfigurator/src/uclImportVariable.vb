''' <summary>
''' Imports variable definitions from a text file into the shared variable tables, either appended
''' after the existing entries or replacing them all. Import_Variables must run first to reset the
''' import count and show the unchecked Insert and Append options. The OK handler reads the file
''' into this control's staging arrays, then copies name, description and type into the shared
''' strVar arrays and adjusts intCurrentNumberOfVars. It then calls AddSystemVariables, hides the
''' control and refreshes the main form's tree; Cancel only hides the control.
''' </summary>
Public Class uclImportVariable

    ''' <summary>
    ''' Caps how many records one import reads; the staging arrays are declared with this upper
    ''' bound, so valid indexes run 0 to 500 and the code uses 1 to 500.
    ''' </summary>
    Const constMaxNoOfImportVars As Integer = 500

    ''' <summary>
    ''' Number of records held in the staging arrays, counted from index 1; the OK handler sets it
    ''' to 0 before reading the file.
    ''' </summary>
    Dim intCurrentNumberOfImportVars As Integer

    ''' <summary>
    ''' Staging arrays are parallel: the same index holds one imported variable's fields across all
    ''' of them.
    ''' </summary>
    Dim strImportVarName(constMaxNoOfImportVars) As String
    Dim strImportVarDescription(constMaxNoOfImportVars) As String
    Dim strImportVarType(constMaxNoOfImportVars) As String

    ''' <summary>
    ''' Only name, description and type are filled from the file; these arrays and the OPC and IO
    ''' ones below are only cleared to empty strings.
    ''' </summary>
    Dim strImportVarArrayLength(constMaxNoOfImportVars) As String

    Dim strImportVarOPCGroupName(constMaxNoOfImportVars) As String
    Dim strImportVarOPCAddress(constMaxNoOfImportVars) As String

    Dim strImportVarIORack(constMaxNoOfImportVars) As String
    Dim strImportVarIOSlot(constMaxNoOfImportVars) As String
    Dim strImportVarIOInput(constMaxNoOfImportVars) As String

    ''' <summary>
    ''' Prepares the control to be shown: resets the import count, shows the status text and leaves
    ''' both options unchecked, so the user must choose one before OK does anything.
    ''' </summary>
    Public Sub Import_Variables()

        intCurrentNumberOfImportVars = 0

        ImportedCountText.Text = "Preparing to Import Variable(s)...."
        ImportedCountText.Visible = True


        Insert_Option.Checked = False
        Insert_Option.Visible = True

        Append_Option.Checked = False
        Append_Option.Visible = True


        ' Shows a sample import file: the header line, then three lines per variable (name,
        ' description, type), with an empty line standing for an empty description.
        Label1.Text = "'ImportFileFormat       'header signature" _
             + vbCrLf + "'Timer_TickValue       'var name" _
           + vbCrLf + "'                                  'description" _
           + vbCrLf + "'Local                         'var type" _
           + vbCrLf + "'Garbage                   'var name" _
           + vbCrLf + "'                                  'description" _
           + vbCrLf + "'Local                         'var type" _
           + vbCrLf + "'garbage" _
           + vbCrLf + "'" _
           + vbCrLf + "'Local" _
           + vbCrLf + "'Timer_Tick_Value" _
           + vbCrLf + "'" _
           + vbCrLf + "'Local"

    End Sub

    ''' <summary>
    ''' Runs the whole import: pick the file, read it into staging, merge it into the shared tables,
    ''' then close the editor and refresh the tree.
    ''' </summary>
    Private Sub btnOkay_Click(sender As Object, e As EventArgs) Handles btnOkay.Click

        Dim strLine As String
        Dim idxCount As Integer
        Dim intNumberOfVarsAddedDeleted As Integer

        Dim stmSysFile As System.IO.StreamReader

        ' With neither option checked no file dialog opens; the control is still hidden and the
        ' tree refreshed at the end.
        If Append_Option.Checked = True Or Insert_Option.Checked = True Then 'verify that at least one option is selected

            OpenFileDialog.Filter = "Import (*.txt)|*.txt|All Files (*.*)|*.*"
            OpenFileDialog.DefaultExt = "txt"
            OpenFileDialog.Title = "Select Variable Import File"
            OpenFileDialog.FileName = ""
            OpenFileDialog.ShowDialog()

            If OpenFileDialog.FileName <> "" Then
                ' Dir returns an empty string when no file matches the path.
                If Dir(OpenFileDialog.FileName) <> "" Then

                    ' Clears staging slots 1 to 500 so nothing from an earlier import is left
                    ' behind.
                    For idxCount = 1 To constMaxNoOfImportVars
                        strImportVarName(idxCount) = ""
                        strImportVarDescription(idxCount) = ""
                        strImportVarType(idxCount) = ""
                        strImportVarArrayLength(idxCount) = ""
                        strImportVarOPCGroupName(idxCount) = ""
                        strImportVarOPCAddress(idxCount) = ""
                        strImportVarIORack(idxCount) = ""
                        strImportVarIOSlot(idxCount) = ""
                        strImportVarIOInput(idxCount) = ""
                    Next

                    intCurrentNumberOfImportVars = 0

                    ' The Finally block closes the reader even if reading throws, and it runs for
                    ' both the header and no-header cases.
                    stmSysFile = New System.IO.StreamReader(OpenFileDialog.FileName)
                    Try
                    strLine = stmSysFile.ReadLine

                    ' The first line must be exactly "ImportFileFormat"; any other first line, or
                    ' an empty file, imports nothing and leads to the "No records" message.
                    Select Case strLine

                        Case "ImportFileFormat"

                            strLine = stmSysFile.ReadLine
                            ' Each pass reads one three-line record, and its last ReadLine fetches
                            ' the next name, so the loop stops at end of file or after 500
                            ' records. For example, a header plus 6 lines gives two records, and
                            ' the seventh read returns Nothing.
                            Do Until strLine Is Nothing OrElse intCurrentNumberOfImportVars >= constMaxNoOfImportVars

                                intCurrentNumberOfImportVars += 1

                                ' If the file ends inside a record, the missing description or
                                ' type is stored as Nothing.
                                strImportVarName(intCurrentNumberOfImportVars) = strLine
                                strLine = stmSysFile.ReadLine
                                strImportVarDescription(intCurrentNumberOfImportVars) = strLine
                                strLine = stmSysFile.ReadLine
                                strImportVarType(intCurrentNumberOfImportVars) = strLine
                                strLine = stmSysFile.ReadLine

                                ImportedCountText.Text = "Imported " & intCurrentNumberOfImportVars & " Variable(s)"

                            Loop

                        Case Else

                            MsgBox("Specified file is not the expected format...Missing file header signature...")
                    End Select


                    Finally
                        stmSysFile.Close()
                    End Try

                    If intCurrentNumberOfImportVars > 0 Then

                        If Append_Option.Checked = True Then

                            intNumberOfVarsAddedDeleted = 0

                            ' Skips names rejected by IsSystemVariable or VariableExists and packs
                            ' the accepted ones after the current last entry. For example, with 10
                            ' existing variables and 3 imported of which one is a duplicate, the
                            ' two accepted go to slots 11 and 12.
                            For idxCount = 1 To intCurrentNumberOfImportVars

                                If Not IsSystemVariable(strImportVarName(idxCount)) Then

                                    If Not VariableExists(strImportVarName(idxCount)) Then
                                        intNumberOfVarsAddedDeleted += 1

                                        strVarName(intCurrentNumberOfVars + intNumberOfVarsAddedDeleted) = strImportVarName(idxCount)
                                        strVarDescription(intCurrentNumberOfVars + intNumberOfVarsAddedDeleted) = strImportVarDescription(idxCount)
                                        strVarType(intCurrentNumberOfVars + intNumberOfVarsAddedDeleted) = strImportVarType(idxCount)

                                        ImportedCountText.Text = "Appended " & intNumberOfVarsAddedDeleted & " Variable(s)"
                                    Else

                                        MsgBox("{" & strImportVarName(idxCount) & "}" & " is a duplicate and will NOT be added.")
                                    End If
                                Else
                                    MsgBox("{" & strImportVarName(idxCount) & "}" & " is a 'System Variable' and will NOT be added.")
                                End If
                            Next
                            ' The shared count is raised only after the loop, because the slot
                            ' index above adds the running added count to the old total.
                            intCurrentNumberOfVars = intCurrentNumberOfVars + intNumberOfVarsAddedDeleted

                        End If

                        ' Both options can be checked at once; the append block runs first, and
                        ' this block then clears everything, including what was just appended.
                        If Insert_Option.Checked = True Then

                            intNumberOfVarsAddedDeleted = 0
                            ' Clears every field of each existing entry, including PLC and IO
                            ' fields that this import never fills, so no old values stay in the
                            ' reused slots.
                            For idxCount = 1 To intCurrentNumberOfVars
                                strVarName(idxCount) = ""
                                strVarDescription(idxCount) = ""
                                strVarType(idxCount) = ""
                                strVarArrayLength(idxCount) = ""
                                strVarOPCGroupName(idxCount) = ""
                                strVarOPCAddress(idxCount) = ""
                                strVarPLCGroupName(idxCount) = ""
                                strVarPLCAddress(idxCount) = ""
                                strVarPLCItemAddress(idxCount) = ""
                                strVarPLCDataType(idxCount) = ""
                                strVarIORack(idxCount) = ""
                                strVarIOSlot(idxCount) = ""
                                strVarIOInput(idxCount) = ""
                            Next

                            ' With the count reset to 0, the slot index below is just the added
                            ' count, so accepted variables fill slots 1, 2, 3 and so on.
                            intCurrentNumberOfVars = 0

                            For idxCount = 1 To intCurrentNumberOfImportVars

                                ' Insert checks only IsSystemVariable; duplicate names within the
                                ' file are not filtered here.
                                If Not IsSystemVariable(strImportVarName(idxCount)) Then
                                    intNumberOfVarsAddedDeleted += 1

                                    strVarName(intCurrentNumberOfVars + intNumberOfVarsAddedDeleted) = strImportVarName(idxCount)
                                    strVarDescription(intCurrentNumberOfVars + intNumberOfVarsAddedDeleted) = strImportVarDescription(idxCount)
                                    strVarType(intCurrentNumberOfVars + intNumberOfVarsAddedDeleted) = strImportVarType(idxCount)

                                    ImportedCountText.Text = "Inserted " & intNumberOfVarsAddedDeleted & " Variable(s)"

                                Else

                                    MsgBox("{" & strImportVarName(idxCount) & "}" & " is a 'System Variable' and will NOT be added.")
                                End If
                            Next
                            intCurrentNumberOfVars = intCurrentNumberOfVars + intNumberOfVarsAddedDeleted
                        End If

                        ' Called after either merge, including when every record was rejected.
                        AddSystemVariables()

                    Else

                        MsgBox("No records were imported...")

                    End If


                    frmMain.UclImportVariable.Visible = False
                    frmMain.editorPanel.Text = "Editor"

                Else
                    MsgBox(OpenFileDialog.FileName + " does not exist?", MsgBoxStyle.OkOnly, "Variable Import Dialog")
                End If
            End If
        Else
            ImportedCountText.Text = "You must select either INSERT or APPEND"
            MsgBox("You must select either INSERT or APPEND")
        End If

        frmMain.UclImportVariable.Visible = False
        frmMain.editorPanel.Text = "Editor"
        frmMain.RefreshTreeData()

    End Sub

    ''' <summary>
    ''' Closes the import panel without reading anything and leaves the shared variable tables as
    ''' they are.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        frmMain.UclImportVariable.Visible = False
        frmMain.editorPanel.Text = "Editor"

    End Sub

End Class
