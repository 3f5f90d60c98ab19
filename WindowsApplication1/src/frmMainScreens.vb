''' <summary>
''' The operator screens of frmMain: the objects of the current screen (strGUI_* arrays of
''' modVariables, filled from pwGUI.txt) are built in frameScreen, refreshed after each MainLoop,
''' and what the operator does on them reaches the logic the way the remote-client commands of
''' UDPProcessIncommingData do, after GUI_ScreenSecurityCheck.
''' </summary>
Partial Class frmMain

    ''' <summary>
    ''' The upper bounds cap how many objects one screen can hold: 50 buttons, 160 labels, 30
    ''' inputs, 50 images, 30 listboxes and 30 dropdowns. Slot 0 stays empty because every loop
    ''' counts from 1, and a control's Tag holds its slot number.
    ''' </summary>
    Private ScreenButtons(50) As Button
    Private ScreenLabels(160) As Label
    Private ScreenInputs(30) As TextBox
    Private ScreenImages(50) As PictureBox
    Private ScreenListboxes(30) As ListBox
    Private ScreenDropdowns(30) As ComboBox

    ''' <summary>
    ''' Builds the objects of the current screen (intCurrentGUIIndex) in frameScreen, replacing
    ''' those of the screen shown before.
    ''' </summary>
    Public Sub ShowScreen()
        ' The screen index is read once, so all of the building below uses the same screen.
        Dim s As Integer = intCurrentGUIIndex
        Dim i As Integer

        ' This must run before the arrays are cleared, because ScreenControls finds the old
        ' controls through those arrays. Disposing them frees their window handles, so switching
        ' screens does not leave them behind.
        For Each c As Control In ScreenControls()
            frameScreen.Controls.Remove(c)
            c.Dispose()
        Next
        ' Clearing every slot stops a later build from seeing disposed controls. This matters when
        ' the new screen has fewer objects than the previous one.
        Array.Clear(ScreenButtons, 0, ScreenButtons.Length)
        Array.Clear(ScreenLabels, 0, ScreenLabels.Length)
        Array.Clear(ScreenInputs, 0, ScreenInputs.Length)
        Array.Clear(ScreenImages, 0, ScreenImages.Length)
        Array.Clear(ScreenListboxes, 0, ScreenListboxes.Length)
        Array.Clear(ScreenDropdowns, 0, ScreenDropdowns.Length)
        ' These are recorded before the range check below, so an invalid index is still counted as
        ' built. RefreshScreenObjects then does not rebuild on every tick, and the pending
        ' position requests are used up.
        intLastGUIIndex = s
        RefreshInputPositions = False : RefreshButtonPositions = False : RefreshLabelPositions = False : RefreshImagePositions = False
        RefreshListboxPositions = False : RefreshDropdownPositions = False : RefreshWebBrowserPositions = False
        ' An index outside 1 to the screen count leaves frameScreen empty.
        If s < 1 Or s > intCurrentNumberOfGUIs Then Exit Sub

        strCurrentGUIName = strGUI_Name(s)
        strCurrentGUIDescription = strGUI_Description(s)
        If IsColor(strGUI_BackGroundColor(s)) Then frameScreen.BackColor = Color.FromName(strGUI_BackGroundColor(s))

        ' Buttons, inputs, listboxes and dropdowns store their width in the screen editor's units
        ' (20 to a pixel); labels, images and web pages store pixels.
        For i = 1 To intGUI_NumberOf_Used_Buttons(s)
            ' Widths are divided with integer division. For example, a stored width of "2410"
            ' gives 2410 \ 20 = 120 pixels.
            ScreenButtons(i) = New Button With {.Text = strGUI_Button_Description(s, i)}
            PlaceScreenObject(ScreenButtons(i), i, strGUI_Button_Name(s, i), strGUI_Button_Xposition(s, i), strGUI_Button_Yposition(s, i), CInt(Val(strGUI_Button_Width(s, i))) \ 20, strGUI_Button_Height(s, i), strGUI_Button_FGColor(s, i), strGUI_Button_BGColor(s, i), strGUI_Button_Font(s, i))
            If strGUI_Button_BackgroundImage(s, i) <> "" Then
                ScreenButtons(i).BackgroundImage = LoadScreenImage(strGUI_Button_BackgroundImage(s, i))
                ScreenButtons(i).BackgroundImageLayout = ImageLayout.Stretch
            End If
            ' Resetting the prior value to Nothing makes the next RefreshHidden treat the hide
            ' variable's value as new and apply it.
            strGUI_Button_HideVariable_PriorValue(s, i) = Nothing
            ' All buttons share one handler, which tells them apart by Tag.
            AddHandler ScreenButtons(i).Click, AddressOf ScreenButton_Click
        Next i

        For i = 1 To intGUI_NumberOf_Used_Labels(s)
            ScreenLabels(i) = New Label
            PlaceScreenObject(ScreenLabels(i), i, strGUI_Label_Name(s, i), strGUI_Label_Xposition(s, i), strGUI_Label_Yposition(s, i), strGUI_Label_Width(s, i), strGUI_Label_Height(s, i), strGUI_Label_FGColor(s, i), strGUI_Label_BGColor(s, i), strGUI_Label_Font(s, i))
            Select Case strGUI_Label_TextAlignment(s, i)
                Case "Center" : ScreenLabels(i).TextAlign = ContentAlignment.MiddleCenter
                Case "Right" : ScreenLabels(i).TextAlign = ContentAlignment.MiddleRight
                Case Else : ScreenLabels(i).TextAlign = ContentAlignment.MiddleLeft
            End Select
            ' Constant text is set once here. Text that comes from a variable is written by
            ' RefreshScreenObjects.
            If strGUI_Label_Source_SourceType(s, i) <> "Variable" Then ScreenLabels(i).Text = strGUI_Label_Source(s, i)
            strGUI_Label_FGColorVariable_PriorValue(s, i) = Nothing
            strGUI_Label_BGColorVariable_PriorValue(s, i) = Nothing
            strGUI_Label_HideVariable_PriorValue(s, i) = Nothing
        Next i

        For i = 1 To intGUI_NumberOf_Used_Inputs(s)
            ScreenInputs(i) = New TextBox
            PlaceScreenObject(ScreenInputs(i), i, strGUI_Input_Name(s, i), strGUI_Input_Xposition(s, i), strGUI_Input_Yposition(s, i), CInt(Val(strGUI_Input_Width(s, i))) \ 20, strGUI_Input_Height(s, i), strGUI_Input_FGColor(s, i), strGUI_Input_BGColor(s, i), strGUI_Input_Font(s, i))
            ' A single-line TextBox sizes its height from its font, so Multiline is set to let the
            ' stored height take effect.
            ScreenInputs(i).Multiline = True
            strGUI_Input_HideVariable_PriorValue(s, i) = Nothing
            ' The lock and last-written arrays are indexed by input number only, not by screen, so
            ' an input past their upper bound gets no lock tracking.
            If i <= UBound(bolGUI_Input_LockedByUse) Then
                bolGUI_Input_LockedByUse(i) = False
                strGUI_Input_LastValueToText(i) = Nothing
            End If
            ' The three handlers share the lock state. KeyDown locks the input, while Enter, Leave
            ' and the numpad path through SetScreenInputValue unlock it.
            AddHandler ScreenInputs(i).KeyDown, AddressOf ScreenInput_KeyDown
            AddHandler ScreenInputs(i).Click, AddressOf ScreenInput_Click
            AddHandler ScreenInputs(i).Leave, AddressOf ScreenInput_Leave
        Next i

        For i = 1 To intGUI_NumberOf_Used_Pictures(s)
            ScreenImages(i) = New PictureBox With {.SizeMode = PictureBoxSizeMode.StretchImage}
            ' Images get no font, because the empty font text matches none of the sizes in
            ' PlaceScreenObject.
            PlaceScreenObject(ScreenImages(i), i, strGUI_Image_Name(s, i), strGUI_Image_Xposition(s, i), strGUI_Image_Yposition(s, i), strGUI_Image_Width(s, i), strGUI_Image_Height(s, i), "", "", "")
            ' With the last name cleared, any non-empty file name counts as a change on the first
            ' refresh.
            strGUI_Image_LastName(s, i) = ""
        Next i

        For i = 1 To intGUI_NumberOf_Used_Listboxes(s)
            ' IntegralHeight is turned off so the listbox keeps the exact stored height instead of
            ' shrinking to whole rows.
            ScreenListboxes(i) = New ListBox With {.IntegralHeight = False}
            PlaceScreenObject(ScreenListboxes(i), i, strGUI_Listbox_Name(s, i), strGUI_Listbox_Xposition(s, i), strGUI_Listbox_Yposition(s, i), CInt(Val(strGUI_Listbox_Width(s, i))) \ 20, strGUI_Listbox_Height(s, i), strGUI_Listbox_FGColor(s, i), strGUI_Listbox_BGColor(s, i), strGUI_Listbox_Font(s, i))
            ' The array length sets how many placeholder items are created, and the refresh fills
            ' them by position. For example, "5" gives five empty rows, and non-numeric text gives
            ' none.
            For k As Integer = 1 To CInt(Val(strGUI_Listbox_ArrayLength(s, i)))
                ScreenListboxes(i).Items.Add("")
            Next k
            ' -1 matches the SelectedIndex of a ListBox with nothing selected.
            intGUI_Listbox_PriorSelectionIndex(s, i) = -1
            intGUI_Listbox_CurrentSelectionIndex(s, i) = -1
            strGUI_Listbox_HideVariable_PriorValue(s, i) = Nothing
            AddHandler ScreenListboxes(i).SelectedIndexChanged, AddressOf ScreenListbox_SelectedIndexChanged
        Next i

        For i = 1 To intGUI_NumberOf_Used_Dropdowns(s)
            ' DropDownList blocks typing, so the committed text is always one of the items.
            ScreenDropdowns(i) = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}
            PlaceScreenObject(ScreenDropdowns(i), i, strGUI_Dropdown_Name(s, i), strGUI_Dropdown_Xposition(s, i), strGUI_Dropdown_Yposition(s, i), CInt(Val(strGUI_Dropdown_Width(s, i))) \ 20, strGUI_Dropdown_Height(s, i), strGUI_Dropdown_FGColor(s, i), strGUI_Dropdown_BGColor(s, i), strGUI_Dropdown_Font(s, i))
            For k As Integer = 1 To CInt(Val(strGUI_Dropdown_ArrayLength(s, i)))
                ScreenDropdowns(i).Items.Add("")
            Next k
            ' The prior text is what a denied selection is put back to.
            strGUI_Dropdown_PriorText(s, i) = ""
            strGUI_Dropdown_HideVariable_PriorValue(s, i) = Nothing
            ' SelectionChangeCommitted fires only for the operator's choices. When the refresh
            ' replaces items, it does not write back to the variable.
            AddHandler ScreenDropdowns(i).SelectionChangeCommitted, AddressOf ScreenDropdown_SelectionChangeCommitted
        Next i

        ' One web page object a screen (the screen editor allows no more): it places the browser,
        ' which lies on the form over frameScreen.
        WebView21.Visible = intGUI_NumberOf_Used_WebBrowsers(s) > 0
        If WebView21.Visible Then
            ' The stored position is relative to frameScreen, so the frame's offset is added. For
            ' example, a frame Left of 10 and X "100" puts the browser at 110.
            WebView21.SetBounds(frameScreen.Left + CInt(Val(strGUI_LoadWebPage_Xposition(s, 1))), frameScreen.Top + CInt(Val(strGUI_LoadWebPage_Yposition(s, 1))), CInt(Val(strGUI_LoadWebPage_Width(s, 1))), CInt(Val(strGUI_LoadWebPage_Height(s, 1))))
            WebView21.BringToFront()
            ' Clearing the prior address makes the page load again when the screen is rebuilt.
            strGUI_WebPages_PriorText(s, 1) = Nothing
        End If

        ' Array items are looked up here as ScreenChange does, so that the startup screen has them too.
        Call GUI_Listbox_Update_VariableLists(s)
        Call GUI_Dropdown_Update_VariableLists(s)
        ' Listbox prior values are kept per screen across visits, while the rebuilt items start
        ' empty. Without this flag, any value unchanged since the last visit would never be shown.
        ResetListboxesForScreenChange = True
        RefreshDropdownValues = True
        RefreshWebBroswerValues = True
    End Sub

    ''' <summary>
    ''' Brings the objects of the current screen up to date with their variables; called after each
    ''' MainLoop. A screen change (ScreenChange sets the Refresh* flags) rebuilds the screen first.
    ''' </summary>
    Public Sub RefreshScreenObjects()
        Dim s As Integer
        Dim i, k As Integer
        Dim v As String

        ' A rebuild happens when the screen index changed or when any position refresh was
        ' requested. It runs before the refresh, so the refresh works on the controls of the
        ' current screen.
        If intCurrentGUIIndex <> intLastGUIIndex Or RefreshButtonPositions Or RefreshLabelPositions Or RefreshInputPositions Or RefreshImagePositions Or RefreshListboxPositions Or RefreshDropdownPositions Or RefreshWebBrowserPositions Then ShowScreen()
        s = intCurrentGUIIndex
        ' For an invalid screen there are no controls to update.
        If s < 1 Or s > intCurrentNumberOfGUIs Then Exit Sub

        For i = 1 To intGUI_NumberOf_Used_Buttons(s)
            RefreshHidden(ScreenButtons(i), strGUI_Button_HideVariable(s, i), strGUI_Button_HideVariable_PriorValue(s, i))
        Next i

        For i = 1 To intGUI_NumberOf_Used_Labels(s)
            If strGUI_Label_Source_SourceType(s, i) = "Variable" Then
                v = ScreenVariableValue(strGUI_Label_Source(s, i))
                ' The text is written only when it differs, which avoids a redraw on every tick.
                If v IsNot Nothing AndAlso ScreenLabels(i).Text <> v Then ScreenLabels(i).Text = v
            End If
            v = ScreenVariableValue(strGUI_Label_FGColorVariable(s, i))
            ' The prior value is stored even when the text is not a valid color name. Such a value
            ' is then not checked again until the variable changes.
            If v IsNot Nothing AndAlso v <> strGUI_Label_FGColorVariable_PriorValue(s, i) Then
                strGUI_Label_FGColorVariable_PriorValue(s, i) = v
                If IsColor(v) Then ScreenLabels(i).ForeColor = Color.FromName(v)
            End If
            v = ScreenVariableValue(strGUI_Label_BGColorVariable(s, i))
            If v IsNot Nothing AndAlso v <> strGUI_Label_BGColorVariable_PriorValue(s, i) Then
                strGUI_Label_BGColorVariable_PriorValue(s, i) = v
                If IsColor(v) Then ScreenLabels(i).BackColor = Color.FromName(v)
            End If
            RefreshHidden(ScreenLabels(i), strGUI_Label_HideVariable(s, i), strGUI_Label_HideVariable_PriorValue(s, i))
        Next i

        ' An input shows its variable unless the operator is typing in it.
        For i = 1 To intGUI_NumberOf_Used_Inputs(s)
            v = ScreenVariableValue(strGUI_Input_Variable(s, i))
            ' An input with no variable, or past the lock arrays' bound, is never written.
            If v IsNot Nothing And i <= UBound(bolGUI_Input_LockedByUse) Then
                ' After Leave or an entry, the last-written value is cleared to Nothing. So the
                ' next tick puts the variable's value back even if the operator typed the same
                ' text.
                If Not bolGUI_Input_LockedByUse(i) And v <> strGUI_Input_LastValueToText(i) Then
                    strGUI_Input_LastValueToText(i) = v
                    ScreenInputs(i).Text = v
                End If
            End If
            RefreshHidden(ScreenInputs(i), strGUI_Input_HideVariable(s, i), strGUI_Input_HideVariable_PriorValue(s, i))
        Next i

        ' An image shows the file mapped to its variable's value (Value1..8 to Filepath1..8), or its
        ' constant file; with UpdateOnNameChangeOnly "Yes" the file is read again only when the
        ' name changes.
        For i = 1 To intGUI_NumberOf_Used_Pictures(s)
            v = ScreenImageFile(s, i)
            ' An image is read again when its file name changes. It is also read on every tick
            ' when UpdateOnNameChangeOnly is not "Yes" and an image is loaded. A file that failed
            ' to load leaves Image as Nothing, so it is not retried until the name changes.
            If v <> strGUI_Image_LastName(s, i) Or (strGUI_Image_UpdateOnNameChangeOnly(s, i) <> "Yes" And ScreenImages(i).Image IsNot Nothing) Then
                strGUI_Image_LastName(s, i) = v
                ' The old image is disposed before being replaced, which frees its memory on each
                ' reload.
                If ScreenImages(i).Image IsNot Nothing Then ScreenImages(i).Image.Dispose()
                ScreenImages(i).Image = If(v <> "", LoadScreenImage(v), Nothing)
            End If
        Next i

        ' Listbox and dropdown items are the members Name_1..Name_N of their array variable.
        For i = 1 To intGUI_NumberOf_Used_Listboxes(s)
            For k = 1 To ScreenListboxes(i).Items.Count
                ' Table entries below 1 mean no member, so that row keeps its current text.
                If intGUI_Listbox_CurrentScreen_VariableLists(i, k) < 1 Then Continue For
                v = GetVarRunTimeValue(intGUI_Listbox_CurrentScreen_VariableLists(i, k), 0, 0, "RefreshScreenObjects")
                If ResetListboxesForScreenChange Or v <> strGUI_Listbox_PriorValues(s, i, k) Then
                    strGUI_Listbox_PriorValues(s, i, k) = v
                    ' Items are zero-based, so member k goes into row k-1.
                    ScreenListboxes(i).Items(k - 1) = v
                End If
            Next k
            RefreshHidden(ScreenListboxes(i), strGUI_Listbox_HideVariable(s, i), strGUI_Listbox_HideVariable_PriorValue(s, i))
        Next i
        ' The reset lasts for a single pass over all listboxes.
        ResetListboxesForScreenChange = False

        For i = 1 To intGUI_NumberOf_Used_Dropdowns(s)
            For k = 1 To ScreenDropdowns(i).Items.Count
                If intGUI_Dropdown_CurrentScreen_VariableLists(i, k) < 1 Then Continue For
                v = GetVarRunTimeValue(intGUI_Dropdown_CurrentScreen_VariableLists(i, k), 0, 0, "RefreshScreenObjects")
                ' Dropdown prior values are kept for the current screen only, indexed (dropdown,
                ' row). RefreshDropdownValues forces every row to be written after a rebuild.
                If RefreshDropdownValues Or v <> strGUI_Dropdown_CurrentScreen_PriorValues(i, k) Then
                    strGUI_Dropdown_CurrentScreen_PriorValues(i, k) = v
                    ScreenDropdowns(i).Items(k - 1) = v
                End If
            Next k
            RefreshHidden(ScreenDropdowns(i), strGUI_Dropdown_HideVariable(s, i), strGUI_Dropdown_HideVariable_PriorValue(s, i))
        Next i
        RefreshDropdownValues = False

        ' The web page object loads its argument as the address once the browser is initialized.
        If intGUI_NumberOf_Used_WebBrowsers(s) > 0 And WebViewInitalized Then
            strGUI_WebPages_CurrentText(s, 1) = strGUI_LoadWebPage_Argument(s, 1)
            ' A page loads only when the address is non-empty and differs from the last one tried.
            If strGUI_WebPages_CurrentText(s, 1) <> "" And strGUI_WebPages_CurrentText(s, 1) <> strGUI_WebPages_PriorText(s, 1) Then
                ' The prior address is stored before the load is tried. An invalid address is
                ' therefore logged once, not on every tick.
                strGUI_WebPages_PriorText(s, 1) = strGUI_WebPages_CurrentText(s, 1)
                Try
                    ' New Uri throws for text that is not an absolute address, and the Catch below
                    ' logs that.
                    WebView21.Source = New Uri(strGUI_WebPages_CurrentText(s, 1))
                Catch ex As Exception
                    Call LogRecord("Error", "RefreshScreenObjects", "Web page " & strGUI_LoadWebPage_Name(s, 1) & ": " & ex.Message)
                End Try
            End If
        End If
        RefreshWebBroswerValues = False
    End Sub

    ''' <summary>
    ''' Sets an input's variable to the value entered for it (Enter in the box, or the numpad
    ''' through ProcessUserInput); the box shows the variable again.
    ''' </summary>
    Public Sub SetScreenInputValue(ByVal InputIndex As Integer, ByVal Value As String)
        Dim s As Integer = intCurrentGUIIndex

        ' The index is checked against the current screen's input count. Index 0, which is the
        ' numpad's Cancel, also fails here.
        If InputIndex < 1 Or InputIndex > intGUI_NumberOf_Used_Inputs(s) Then Exit Sub
        If InputIndex <= UBound(bolGUI_Input_LockedByUse) Then
            ' Unlocking and clearing the last-written value lets the next refresh show the
            ' variable again, even when the new value equals the old text.
            bolGUI_Input_LockedByUse(InputIndex) = False
            strGUI_Input_LastValueToText(InputIndex) = Nothing
        End If
        Call SetVarRunTimeValue(CInt(strGUI_Input_Variable(s, InputIndex)), Value, 0, 0, "SetScreenInputValue")
    End Sub

    Friend Sub ScreenButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim s As Integer = intCurrentGUIIndex
        ' PlaceScreenObject stored the slot number in Tag. It is also the object's row in the
        ' strGUI_Button_* arrays for this screen.
        Dim i As Integer = CInt(CType(sender, Control).Tag)
        ' This placeholder is what LogicExecute gets when the device value source type is neither
        ' "Constant" nor "Variable".
        Dim strValue As String = "not Found"

        ' A failed security check leaves the click with no effect.
        If Not GUI_ScreenSecurityCheck(strGUI_Button_SecurityLevel(s, i)) Then Exit Sub
        Select Case strGUI_Button_Type(s, i)
            Case "ScreenChange"
                Call ScreenChange(strGUI_Button_ScreenChange_ScreenIndex(s, i))
            Case "ExecuteLogic"
                If strGUI_Button_ExecuteLogic_DeviceValue_SourceType(s, i) = "Constant" Then strValue = strGUI_Button_ExecuteLogic_DeviceValue(s, i)
                ' A variable source is read when the button is clicked, not when the screen is
                ' built.
                If strGUI_Button_ExecuteLogic_DeviceValue_SourceType(s, i) = "Variable" Then strValue = GetVarRunTimeValue(CInt(strGUI_Button_ExecuteLogic_DeviceValue(s, i)), 0, 0, "ScreenButton_Click")
                Call LogicExecute(CInt(strGUI_Button_ExecuteLogic_LogicIndex(s, i)), 0, strValue)
            Case "SetToValue"
                Call SetVarRunTimeValue(CInt(strGUI_Button_SetToValue_Variable(s, i)), strGUI_Button_SetToValue_Value(s, i), 0, 0, "ScreenButton_Click")
        End Select
    End Sub

    Friend Sub ScreenInput_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        Dim i As Integer = CInt(CType(sender, Control).Tag)

        ' Any key other than Enter, including arrows, locks the input. The refresh then stops
        ' overwriting what the operator is typing.
        If e.KeyCode <> Keys.Enter Then
            If i <= UBound(bolGUI_Input_LockedByUse) Then bolGUI_Input_LockedByUse(i) = True
            Exit Sub
        End If
        ' Suppressing the key keeps Enter from adding a line break to the multiline box.
        e.SuppressKeyPress = True
        If GUI_ScreenSecurityCheck(strGUI_Input_SecurityLevel(intCurrentGUIIndex, i)) Then
            SetScreenInputValue(i, ScreenInputs(i).Text)
        Else
            ' When the entry is refused, the input is unlocked, so the variable's value returns on
            ' the next refresh.
            ScreenInput_Leave(sender, e)
        End If
    End Sub

    ''' <summary>Text typed and not entered gives way to the variable again.</summary>
    Friend Sub ScreenInput_Leave(ByVal sender As Object, ByVal e As EventArgs)
        Dim i As Integer = CInt(CType(sender, Control).Tag)

        ' Inputs past the bound of the lock arrays were never locked, so there is nothing to undo.
        If i > UBound(bolGUI_Input_LockedByUse) Then Exit Sub
        bolGUI_Input_LockedByUse(i) = False
        strGUI_Input_LastValueToText(i) = Nothing
    End Sub

    ''' <summary>
    ''' With the numpad on (cmdEnableNumpad, or the input's keypad variable true) a click on an
    ''' input opens the numpad for it; its value comes back through ProcessUserInput.
    ''' </summary>
    Friend Sub ScreenInput_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim s As Integer = intCurrentGUIIndex
        Dim i As Integer = CInt(CType(sender, Control).Tag)

        ' The numpad opens if either switch is on. For the keypad variable, "1" or "True" count as
        ' true, while "0" or an unset variable do not.
        If Not (bolNumpad_Enabled Or ScreenVariableIsTrue(ScreenVariableValue(strGUI_Input_UseKeypadVariable(s, i)))) Then Exit Sub
        If GUI_ScreenSecurityCheck(strGUI_Input_SecurityLevel(s, i)) Then Call Numpad_Display(i)
    End Sub

    Friend Sub ScreenListbox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim s As Integer = intCurrentGUIIndex
        Dim i As Integer = CInt(CType(sender, Control).Tag)
        Dim lst As ListBox = ScreenListboxes(i)

        ' Putting back a denied selection raises this event again. That second call matches the
        ' stored index and returns here.
        If lst.SelectedIndex = intGUI_Listbox_CurrentSelectionIndex(s, i) Then Exit Sub
        If Not GUI_ScreenSecurityCheck(strGUI_Listbox_SecurityLevel(s, i)) Then
            ' Setting -1 clears the selection when nothing had been chosen before.
            lst.SelectedIndex = intGUI_Listbox_CurrentSelectionIndex(s, i)
            Exit Sub
        End If
        intGUI_Listbox_PriorSelectionIndex(s, i) = intGUI_Listbox_CurrentSelectionIndex(s, i)
        intGUI_Listbox_CurrentSelectionIndex(s, i) = lst.SelectedIndex
        ' A cleared selection (-1) writes nothing to the output variable.
        If lst.SelectedIndex >= 0 Then Call SetVarRunTimeValue(intGUI_Listbox_OutputVariable(s, i), CStr(lst.SelectedItem), 0, 0, "ScreenListbox_SelectedIndexChanged")
    End Sub

    Friend Sub ScreenDropdown_SelectionChangeCommitted(ByVal sender As Object, ByVal e As EventArgs)
        Dim s As Integer = intCurrentGUIIndex
        Dim i As Integer = CInt(CType(sender, Control).Tag)
        Dim cbo As ComboBox = ScreenDropdowns(i)

        If Not GUI_ScreenSecurityCheck(strGUI_Dropdown_SecurityLevel(s, i)) Then
            ' IndexOf returns the first item equal to the prior text, or -1, which clears the
            ' selection.
            cbo.SelectedIndex = cbo.Items.IndexOf(strGUI_Dropdown_PriorText(s, i))
            Exit Sub
        End If
        strGUI_Dropdown_PriorText(s, i) = CStr(cbo.SelectedItem)
        Call SetVarRunTimeValue(intGUI_Dropdown_OutputVariable(s, i), strGUI_Dropdown_PriorText(s, i), 0, 0, "ScreenDropdown_SelectionChangeCommitted")
    End Sub

    Private Function ScreenControls() As List(Of Control)
        Dim all As New List(Of Control)
        ' Empty slots, including slot 0, are skipped, so only controls that exist are returned.
        For Each a As Control() In New Control()() {ScreenButtons, ScreenLabels, ScreenInputs, ScreenImages, ScreenListboxes, ScreenDropdowns}
            all.AddRange(a.Where(Function(c) c IsNot Nothing))
        Next
        Return all
    End Function

    Private Sub PlaceScreenObject(ByVal c As Control, ByVal Index As Integer, ByVal Name As String, ByVal X As String, ByVal Y As String, ByVal W As String, ByVal H As String, ByVal FGColor As String, ByVal BGColor As String, ByVal FontSize As String)
        c.Name = Name
        ' Tag is how the shared handlers find the object's slot and its row in the configuration
        ' arrays.
        c.Tag = Index
        ' Val reads the leading number and CInt rounds it, so "12.7" gives 13. Text that does not
        ' start with a number gives 0.
        c.SetBounds(CInt(Val(X)), CInt(Val(Y)), CInt(Val(W)), CInt(Val(H)))
        If IsColor(FGColor) Then c.ForeColor = Color.FromName(FGColor)
        If IsColor(BGColor) Then c.BackColor = Color.FromName(BGColor)
        ' Any other font text leaves the font the control inherits from frameScreen.
        Select Case FontSize
            Case "Small" : c.Font = FontSmall
            Case "Medium" : c.Font = FontMedium
            Case "Large" : c.Font = FontLarge
        End Select
        frameScreen.Controls.Add(c)
        ' Each object is raised as it is added. Where objects overlap, later ones lie on top, so
        ' dropdowns sit above listboxes and images, which sit above labels and buttons.
        c.BringToFront()
    End Sub

    ''' <summary>The value of the variable whose index the text holds (as ReadInConfig stores it), or Nothing for none.</summary>
    Private Function ScreenVariableValue(ByVal VariableIndexText As String) As String
        ' Text that is not a number of at least 1 gives Nothing, which callers take to mean no
        ' variable is set.
        If Val(VariableIndexText) < 1 Then Return Nothing
        Return GetVarRunTimeValue(CInt(VariableIndexText), 0, 0, "RefreshScreenObjects")
    End Function

    Private Function ScreenVariableIsTrue(ByVal Value As String) As Boolean
        If Value Is Nothing Then Return False
        ' Numeric text is true when it is non-zero, so "2" and "-1" are true and "0" is false.
        If IsNumeric(Value) Then Return Val(Value) <> 0
        ' Other text is true only if it is "true" in any letter case, ignoring surrounding spaces.
        Return LCase(Trim(Value)) = "true"
    End Function

    ''' <summary>A hide variable that is true (non-zero or "True") hides the object.</summary>
    Private Sub RefreshHidden(ByVal c As Control, ByVal HideVariable As String, ByRef PriorValue As String)
        Dim v As String = ScreenVariableValue(HideVariable)
        ' With no hide variable, or an unchanged value, visibility is left as it is. The hide
        ' state is only applied when the value changes.
        If v Is Nothing Or v = PriorValue Then Exit Sub
        ' PriorValue is passed ByRef, so this writes straight into the configuration array element
        ' the caller passed.
        PriorValue = v
        c.Visible = Not ScreenVariableIsTrue(v)
    End Sub

    Private Function ScreenImageFile(ByVal s As Integer, ByVal i As Integer) As String
        Dim v As String
        ' A constant source is the file name itself.
        If strGUI_Image_Source_SourceType(s, i) <> "Variable" Then Return strGUI_Image_Source(s, i)
        v = ScreenVariableValue(strGUI_Image_Source(s, i))
        If v Is Nothing Then Return ""
        ' The value slots are checked in order and the first match wins. If a value equals both
        ' Value1 and Value3, Filepath1 is used, and no match gives no image.
        If v = strGUI_Image_Source_Value1(s, i) Then Return strGUI_Image_Source_Filepath1(s, i)
        If v = strGUI_Image_Source_Value2(s, i) Then Return strGUI_Image_Source_Filepath2(s, i)
        If v = strGUI_Image_Source_Value3(s, i) Then Return strGUI_Image_Source_Filepath3(s, i)
        If v = strGUI_Image_Source_Value4(s, i) Then Return strGUI_Image_Source_Filepath4(s, i)
        If v = strGUI_Image_Source_Value5(s, i) Then Return strGUI_Image_Source_Filepath5(s, i)
        If v = strGUI_Image_Source_Value6(s, i) Then Return strGUI_Image_Source_Filepath6(s, i)
        If v = strGUI_Image_Source_Value7(s, i) Then Return strGUI_Image_Source_Filepath7(s, i)
        If v = strGUI_Image_Source_Value8(s, i) Then Return strGUI_Image_Source_Filepath8(s, i)
        Return ""
    End Function

    ''' <summary>Reads an image file into memory, so that the file stays free; a file that cannot be read is logged.</summary>
    Private Function LoadScreenImage(ByVal FileSpec As String) As Image
        Try
            ' Using closes the file and the decoded image once this returns. New Bitmap copies the
            ' pixels, so the returned image does not depend on the closed stream.
            Using fs As New IO.FileStream(FileSpec, IO.FileMode.Open, IO.FileAccess.Read), img As Image = Image.FromStream(fs)
                Return New Bitmap(img)
            End Using
        Catch ex As Exception
            Call LogRecord("Error", "LoadScreenImage", FileSpec & ": " & ex.Message)
            ' Returning Nothing leaves the picture box or button background empty.
            Return Nothing
        End Try
    End Function

End Class
