''' <summary>
''' Edits the screen-wide settings kept in the strGUI* globals: the resolution, the full screen
''' flag, four form and button colours, and three fonts, each with a size and a bold flag. LoadData
''' fills the colour and font lists, then copies the globals into the boxes. cmdOK_Click validates
''' the entries, writes them back as text and derives the integer resolution. It then has frmMain
''' rebuild the tree.
''' </summary>
Public Class uclScreenDefaultsEditor

    ''' <summary>
    ''' Shows the 16 settings of pwScreenDefaults.txt. The runtime takes colours by name, shows the
    ''' screens full screen only for "FullScreen" and sets a font bold only for "yes", so the boxes
    ''' show and write those values.
    ''' </summary>
    Public Sub LoadData()

        ' The lists are rebuilt first. Each list is cleared inside LoadCBOs, so repeated loads do
        ' not add the entries twice.
        LoadCBOs()
        TreeEditOrNewMode = "Edit"
        txtWidth.Text = strGUIResolutionWidth
        txtHeight.Text = strGUIResolutionHeight
        ' Any stored value other than exactly "FullScreen", including a different case, leaves the
        ' box clear, and OK then writes "No".
        chkFullScreen.Checked = (strGUIFullScreenResolution = "FullScreen")

        cboMainFormFGColor.Text = strGUIMainFormFGColor
        cboMainFormBGColor.Text = strGUIMainFormBGColor
        cboButtonFGColor.Text = strGUIMainFormButtonFGColor
        cboButtonBGColor.Text = strGUIMainFormButtonBGColor

        cboSmallFontName.Text = strGUISmallFontName
        txtSmallFontSize.Text = strGUISmallFontSize
        chkSmallFontBold.Checked = (strGUISmallFontBold = "yes")
        cboMediumFontName.Text = strGUIMediumFontName
        txtMediumFontSize.Text = strGUIMediumFontSize
        chkMediumFontBold.Checked = (strGUIMediumFontBold = "yes")
        cboLargeFontName.Text = strGUILargeFontName
        txtLargeFontSize.Text = strGUILargeFontSize
        chkLargeFontBold.Checked = (strGUILargeFontBold = "yes")

    End Sub

    Private Sub LoadCBOs()

        Dim colour As KnownColor
        Dim family As FontFamily

        ' Only non-system known colours are offered, so entries such as Control or WindowText are
        ' skipped while names like Red remain.
        For Each cbo As ComboBox In New ComboBox() {cboMainFormFGColor, cboMainFormBGColor, cboButtonFGColor, cboButtonBGColor}
            cbo.Items.Clear()
            For Each colour In [Enum].GetValues(GetType(KnownColor))
                If Not Color.FromKnownColor(colour).IsSystemColor Then
                    cbo.Items.Add(colour.ToString)
                End If
            Next
        Next

        For Each cbo As ComboBox In New ComboBox() {cboSmallFontName, cboMediumFontName, cboLargeFontName}
            cbo.Items.Clear()
            ' Offers every installed font family, listed by its name.
            For Each family In FontFamily.Families
                cbo.Items.Add(family.Name)
            Next
        Next

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        frmMain.UclScreenDefaultsEditor.Visible = False
        frmMain.editorPanel.Text = "Editor"
    End Sub

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        Dim strMsg As String
        strMsg = CheckForValidData()
        If strMsg <> "" Then
            MsgBox(strMsg)
            Exit Sub
        End If

        strGUIResolutionWidth = Trim(txtWidth.Text)
        ' The text has passed IsNumeric, so CInt succeeds for values within Integer range.
        ' "1024.6" is kept as that text but gives 1025 here.
        intGUIResolutionWidth = CInt(strGUIResolutionWidth)
        strGUIResolutionHeight = Trim(txtHeight.Text)
        intGUIResolutionHeight = CInt(strGUIResolutionHeight)
        If chkFullScreen.Checked Then
            strGUIFullScreenResolution = "FullScreen"
        Else
            strGUIFullScreenResolution = "No"
        End If

        strGUIMainFormFGColor = cboMainFormFGColor.Text
        strGUIMainFormBGColor = cboMainFormBGColor.Text
        strGUIMainFormButtonFGColor = cboButtonFGColor.Text
        strGUIMainFormButtonBGColor = cboButtonBGColor.Text

        strGUISmallFontName = cboSmallFontName.Text
        strGUISmallFontSize = Trim(txtSmallFontSize.Text)
        ' YesNo writes a lower-case "yes" or "no", which matches the exact comparison in LoadData.
        strGUISmallFontBold = YesNo(chkSmallFontBold)
        strGUIMediumFontName = cboMediumFontName.Text
        strGUIMediumFontSize = Trim(txtMediumFontSize.Text)
        strGUIMediumFontBold = YesNo(chkMediumFontBold)
        strGUILargeFontName = cboLargeFontName.Text
        strGUILargeFontSize = Trim(txtLargeFontSize.Text)
        strGUILargeFontBold = YesNo(chkLargeFontBold)

        'Close the editor and refresh the tree control
        frmMain.UclScreenDefaultsEditor.Visible = False
        frmMain.ResetEditorPanel()
        frmMain.RefreshTreeData()

    End Sub

    Private Function YesNo(ByVal chk As CheckBox) As String
        If chk.Checked Then
            Return "yes"
        End If
        Return "no"
    End Function

    Friend Function CheckForValidData() As String

        ' An empty result means the data is valid.
        Dim strMessage As String = ""

        ' When both checks fail, the font size message is returned, because it is set last.
        If Not IsNumeric(txtWidth.Text) Or Not IsNumeric(txtHeight.Text) Then
            strMessage = "The screen resolution must be numbers"
        End If

        If Not IsNumeric(txtSmallFontSize.Text) Or Not IsNumeric(txtMediumFontSize.Text) Or Not IsNumeric(txtLargeFontSize.Text) Then
            strMessage = "The font sizes must be numbers"
        End If

        Return strMessage

    End Function
End Class
