Option Strict Off
Option Explicit On

''' <summary>
''' Part number (bill of materials) editor over the part, subpart and attribute arrays of
''' modDeclaration. Subparts and attributes are flat lists tied to a part by name; the form pages
''' through a part's rows 10 at a time. frmMain hides itself when it opens this form, so leaving
''' shows it again. Saving stays with frmMain.
''' </summary>
Partial Class frmPartNumber

    ''' <summary>
    ''' Page size for both grids. The row label arrays are filled for indexes 1 to this value, and
    ''' every offset moves in steps of it.
    ''' </summary>
    Private Const RowsPerPage As Integer = 10

    Private Sub frmPartNumber_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        ' The designer declares the row labels one by one; the arrays give them a row number.
        For i = 1 To RowsPerPage
            ' Controls.Find with True also searches nested containers, and (0) takes the first
            ' match. Each numbered label from 1 to RowsPerPage must exist, or indexing the empty
            ' result throws.
            lblExistingSubpartName(i) = Me.Controls.Find("_lblExistingSubpartName_" & i, True)(0)
            lblExistingSubpartDescription(i) = Me.Controls.Find("_lblExistingSubpartDescription_" & i, True)(0)
            lblExistingSubpartQuantity(i) = Me.Controls.Find("_lblExistingSubpartQuantity_" & i, True)(0)
            lblExistingAttributeName(i) = Me.Controls.Find("_lblExistingAttributeName_" & i, True)(0)
            lblExistingAttributeDescription(i) = Me.Controls.Find("_lblExistingAttributeDescription_" & i, True)(0)
        Next i

        ' Start with every add frame closed and both grids on their first page.
        frameAddNewPartnumber.Visible = False
        frameAddSubPart.Visible = False
        frameAddAttribute.Visible = False
        intSubpart_DisplayOffset = 0
        intAttribute_DisplayOffset = 0

        ' The combo is filled in array order, so combo position n-1 is part index n. The
        ' SelectedIndex lines below and in cmdAddNewPartAccept_Click depend on this.
        cboPartnumber.Items.Clear()
        For i = 1 To intCurrentNumberOfPartnumbers
            cboPartnumber.Items.Add(strPartnumberName(i))
        Next i
        ' With no parts nothing can be selected, so no SelectedIndexChanged event will fire.
        ' ShowPart is called directly to blank the form.
        If intCurrentNumberOfPartnumbers = 0 Then
            intCurrentPartnumberIndex = 0
            ShowPart()
        Else
            ' An index left over from before is clamped. For example, 0, or 5 when only 3 parts
            ' exist, becomes 1. Setting SelectedIndex on the freshly cleared combo raises
            ' SelectedIndexChanged, which fills the form.
            If intCurrentPartnumberIndex < 1 Or intCurrentPartnumberIndex > intCurrentNumberOfPartnumbers Then intCurrentPartnumberIndex = 1
            cboPartnumber.SelectedIndex = intCurrentPartnumberIndex - 1
        End If
    End Sub

    Private Sub cboPartnumber_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPartnumber.SelectedIndexChanged
        ' The part is found again by its name in the combo, not by position. Both offsets return
        ' to the first page because the new part has different rows.
        intCurrentPartnumberIndex = PartIndex(cboPartnumber.Text)
        intSubpart_DisplayOffset = 0
        intAttribute_DisplayOffset = 0
        ShowPart()
    End Sub

    ''' <summary>
    ''' Returns the index of a part by name, or 0.
    ''' </summary>
    Private Function PartIndex(ByVal PartName As String) As Integer
        ' Linear search over the used slots 1 to count, returning the first match. Slot 0 is never
        ' used by these arrays, so 0 can mean that no part has this name.
        Dim i As Integer
        For i = 1 To intCurrentNumberOfPartnumbers
            If strPartnumberName(i) = PartName Then Return i
        Next i
        Return 0
    End Function

    Private Sub ShowPart()
        ' With p = 0 every field is blanked. The grids are still redrawn and come out empty,
        ' because the row lists return nothing.
        Dim p As Integer = intCurrentPartnumberIndex
        If p > 0 Then
            lblPartDescription.Text = strPartnumberDescription(p)
            txtPartDescriptionDisplay.Text = strPartnumberDescription(p)
            ' Flags are stored as text written by CStr of a Boolean ("True" or "False"). Only the
            ' exact text "True" checks a box.
            chkIsActiveDisplay.Checked = (strPartnumberIsActive(p) = "True")
            chkIsProductionDisplay.Checked = (strPartnumberIsProduction(p) = "True")
            chkIsPrototypeDisplay.Checked = (strPartnumberIsPrototype(p) = "True")
            chkUniqueSerialNumbersDisplay.Checked = (strPartnumberIsSerialized(p) = "True")
        Else
            lblPartDescription.Text = ""
            txtPartDescriptionDisplay.Text = ""
            chkIsActiveDisplay.Checked = False
            chkIsProductionDisplay.Checked = False
            chkIsPrototypeDisplay.Checked = False
            chkUniqueSerialNumbersDisplay.Checked = False
        End If
        ShowSubparts()
        ShowAttributes()
    End Sub

    ''' <summary>
    ''' The indexes of the current part's subpart rows, in stored order.
    ''' </summary>
    Private Function SubpartRows() As List(Of Integer)
        Dim rows As New List(Of Integer)
        Dim i As Integer
        ' With no part selected the list is empty, which leaves every grid row blank.
        If intCurrentPartnumberIndex < 1 Then Return rows
        For i = 1 To intCurrentNumberOfPartnumberSubparts
            ' A subpart belongs to a part only through the parent's name in the association array.
            ' Rows are collected in array order, which is the display order.
            If strPartnumberSubpartPartAssociation(i) = strPartnumberName(intCurrentPartnumberIndex) Then rows.Add(i)
        Next i
        Return rows
    End Function

    ''' <summary>
    ''' Same selection rule as SubpartRows, applied to the attribute arrays.
    ''' </summary>
    Private Function AttributeRows() As List(Of Integer)
        Dim rows As New List(Of Integer)
        Dim i As Integer
        If intCurrentPartnumberIndex < 1 Then Return rows
        For i = 1 To intCurrentNumberOfPartnumberAttributes
            If strPartnumberAttributePartAssociation(i) = strPartnumberName(intCurrentPartnumberIndex) Then rows.Add(i)
        Next i
        Return rows
    End Function

    Private Sub ShowSubparts()
        Dim rows As List(Of Integer) = SubpartRows()
        Dim r, s, child As Integer
        ' The offset counts how many of the part's rows come before this page. Label r shows list
        ' entry offset + r - 1. For example, with 23 rows and offset 10, label 1 shows the 11th
        ' row and label 10 shows the 20th.
        For r = 1 To RowsPerPage
            If intSubpart_DisplayOffset + r <= rows.Count Then
                s = rows(intSubpart_DisplayOffset + r - 1)
                ' The stored subpart is only a part name. Its description is looked up from the
                ' part arrays and stays blank if no part has that name.
                child = PartIndex(strPartnumberSubpart(s))
                lblExistingSubpartName(r).Text = strPartnumberSubpart(s)
                lblExistingSubpartDescription(r).Text = IIf(child > 0, strPartnumberDescription(child), "")
                lblExistingSubpartQuantity(r).Text = strPartnumberSubpartQuantity(s)
            Else
                lblExistingSubpartName(r).Text = ""
                lblExistingSubpartDescription(r).Text = ""
                lblExistingSubpartQuantity(r).Text = ""
            End If
        Next r
        ' Page down is enabled only if rows remain past this page. With 23 rows and offset 20, 30
        ' < 23 is false, so page down is disabled and page up is enabled.
        cmdSubpartPageUp.Enabled = intSubpart_DisplayOffset > 0
        cmdSubpartPageDown.Enabled = intSubpart_DisplayOffset + RowsPerPage < rows.Count
    End Sub

    Private Sub ShowAttributes()
        Dim rows As List(Of Integer) = AttributeRows()
        Dim r, a As Integer
        ' Same paging rule as ShowSubparts, with two columns per row.
        For r = 1 To RowsPerPage
            If intAttribute_DisplayOffset + r <= rows.Count Then
                a = rows(intAttribute_DisplayOffset + r - 1)
                lblExistingAttributeName(r).Text = strPartnumberAttributeName(a)
                lblExistingAttributeDescription(r).Text = strPartnumberAttributeDescription(a)
            Else
                lblExistingAttributeName(r).Text = ""
                lblExistingAttributeDescription(r).Text = ""
            End If
        Next r
        cmdAttributePageUp.Enabled = intAttribute_DisplayOffset > 0
        cmdAttributePageDown.Enabled = intAttribute_DisplayOffset + RowsPerPage < rows.Count
    End Sub

    Private Sub cmdPartTypeAcceptChanges_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPartTypeAcceptChanges.Click
        Dim p As Integer = intCurrentPartnumberIndex
        ' Only the description and flags can be changed here. The name is the key that subparts
        ' and attributes refer to.
        If p < 1 Then
            MsgBox("Select a part number first")
            Exit Sub
        End If
        strPartnumberDescription(p) = txtPartDescriptionDisplay.Text
        ' CStr gives "True" or "False", the exact text ShowPart compares against.
        strPartnumberIsActive(p) = CStr(chkIsActiveDisplay.Checked)
        strPartnumberIsProduction(p) = CStr(chkIsProductionDisplay.Checked)
        strPartnumberIsPrototype(p) = CStr(chkIsPrototypeDisplay.Checked)
        strPartnumberIsSerialized(p) = CStr(chkUniqueSerialNumbersDisplay.Checked)
        lblPartDescription.Text = strPartnumberDescription(p)
    End Sub

    Private Sub cmdAddNewPart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddNewPart.Click
        ' Resets the add-part frame so values from a previous entry do not carry over.
        txtNewPartPartNumber.Text = ""
        txtNewpartDescription.Text = ""
        chkIsActive.Checked = False
        chkIsProduction.Checked = False
        chkIsPrototype.Checked = False
        chkUniqueSerialNumbers.Checked = False
        frameAddNewPartnumber.Visible = True
    End Sub

    Private Sub cmdAddNewPartCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddNewPartCancel.Click
        frameAddNewPartnumber.Visible = False
    End Sub

    Private Sub cmdAddNewPartAccept_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddNewPartAccept.Click
        Dim PartName As String = Trim(txtNewPartPartNumber.Text)
        Dim n As Integer
        ' Checks run in this order: empty name, duplicate name, then array capacity. Any failure
        ' leaves the arrays untouched.
        If PartName = "" Then
            MsgBox("You must enter a Part Number")
            Exit Sub
        End If
        If PartIndex(PartName) > 0 Then
            MsgBox("Part Number " & PartName & " already exists")
            Exit Sub
        End If
        ' Slot 0 is unused, so UBound is the largest usable index and therefore the maximum number
        ' of parts.
        If intCurrentNumberOfPartnumbers >= UBound(strPartnumberName) Then
            MsgBox("No more Part Numbers can be added")
            Exit Sub
        End If
        intCurrentNumberOfPartnumbers = intCurrentNumberOfPartnumbers + 1
        n = intCurrentNumberOfPartnumbers
        strPartnumberName(n) = PartName
        strPartnumberDescription(n) = txtNewpartDescription.Text
        ' The new part takes the company name of the currently selected entity.
        strPartnumberCompany(n) = strEntityName(intCurrentEntityIndex)
        strPartnumberIsActive(n) = CStr(chkIsActive.Checked)
        strPartnumberIsProduction(n) = CStr(chkIsProduction.Checked)
        strPartnumberIsPrototype(n) = CStr(chkIsPrototype.Checked)
        strPartnumberIsSerialized(n) = CStr(chkUniqueSerialNumbers.Checked)
        frameAddNewPartnumber.Visible = False
        ' The new name is appended to the end of the combo, matching its position n in the arrays.
        ' Selecting it raises SelectedIndexChanged, which shows the new, still empty part.
        cboPartnumber.Items.Add(PartName)
        cboPartnumber.SelectedIndex = n - 1
    End Sub

    Private Sub cmdAddSubPartnumber_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddSubPartnumber.Click
        Dim i As Integer
        If intCurrentPartnumberIndex < 1 Then
            MsgBox("Select a part number first")
            Exit Sub
        End If
        cboAddSubpartnumber.Items.Clear()
        ' The current part is left out of the choices, so a part cannot be picked as its own
        ' subpart here.
        For i = 1 To intCurrentNumberOfPartnumbers
            If i <> intCurrentPartnumberIndex Then cboAddSubpartnumber.Items.Add(strPartnumberName(i))
        Next i
        cboAddSubpartnumber.Text = ""
        lblAddSubpartDescription.Text = ""
        txtAddSubpartnumberQuantity.Text = ""
        frameAddSubPart.Visible = True
    End Sub

    Private Sub cboAddSubpartnumber_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboAddSubpartnumber.SelectedIndexChanged
        ' Shows the chosen part's description as a preview. Text that matches no part gives a
        ' blank label.
        Dim child As Integer = PartIndex(cboAddSubpartnumber.Text)
        lblAddSubpartDescription.Text = IIf(child > 0, strPartnumberDescription(child), "")
    End Sub

    Private Sub cmdAddNewSubpartCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddNewSubpartCancel.Click
        frameAddSubPart.Visible = False
    End Sub

    Private Sub cmdAddNewSubpartAccept_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddNewSubpartAccept.Click
        ' The child is resolved from the combo text. Typed text that names no part gives 0 and is
        ' rejected below.
        Dim child As Integer = PartIndex(cboAddSubpartnumber.Text)
        Dim n, s As Integer
        If intCurrentPartnumberIndex < 1 Then Exit Sub
        ' Re-checks the choice, because the combo accepts typed text as well as list picks.
        If child < 1 Or child = intCurrentPartnumberIndex Then
            MsgBox("You must choose an existing Part Number as the Sub Part")
            Exit Sub
        End If
        If Not IsNumeric(txtAddSubpartnumberQuantity.Text) Then
            MsgBox("The Quantity must be numeric")
            Exit Sub
        End If
        ' IsNumeric alone would accept 0 or negative amounts. Only quantities above zero pass.
        If Val(txtAddSubpartnumberQuantity.Text) <= 0 Then
            MsgBox("The Quantity must be greater than zero")
            Exit Sub
        End If
        ' A child may appear only once under the same parent. The same child may still appear
        ' under other parents.
        For Each s In SubpartRows()
            If strPartnumberSubpart(s) = strPartnumberName(child) Then
                MsgBox("Sub Part " & strPartnumberName(child) & " is already part of " & strPartnumberName(intCurrentPartnumberIndex))
                Exit Sub
            End If
        Next
        If intCurrentNumberOfPartnumberSubparts >= UBound(strPartnumberSubpart) Then
            MsgBox("No more Sub Parts can be added")
            Exit Sub
        End If
        intCurrentNumberOfPartnumberSubparts = intCurrentNumberOfPartnumberSubparts + 1
        n = intCurrentNumberOfPartnumberSubparts
        strPartnumberSubpartPartAssociation(n) = strPartnumberName(intCurrentPartnumberIndex)
        strPartnumberSubpart(n) = strPartnumberName(child)
        ' The quantity is kept as the trimmed text the user typed, not as a number.
        strPartnumberSubpartQuantity(n) = Trim(txtAddSubpartnumberQuantity.Text)
        ' The offset line below uses integer division. With 21 rows, (21 - 1) \ 10 * 10 = 20, so
        ' the page holding rows 21 to 30 is shown. With exactly 10 rows, 9 \ 10 gives offset 0.
        frameAddSubPart.Visible = False
        ' The new row is the last one: show the page that holds it.
        intSubpart_DisplayOffset = ((SubpartRows().Count - 1) \ RowsPerPage) * RowsPerPage
        ShowSubparts()
    End Sub

    Private Sub cmdSubpartPageDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSubpartPageDown.Click
        ' The offset moves only when later rows exist. With 20 rows at offset 10, 20 < 20 is false
        ' and the page stays.
        If intSubpart_DisplayOffset + RowsPerPage < SubpartRows().Count Then intSubpart_DisplayOffset = intSubpart_DisplayOffset + RowsPerPage
        ShowSubparts()
    End Sub

    Private Sub cmdSubpartPageUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSubpartPageUp.Click
        ' Clamped at 0, so pressing page up on the first page does nothing.
        intSubpart_DisplayOffset = Math.Max(0, intSubpart_DisplayOffset - RowsPerPage)
        ShowSubparts()
    End Sub

    Private Sub cmdAddAttribute_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddAttribute.Click
        ' Attributes are tied to the selected part by name, so one must be chosen first.
        If intCurrentPartnumberIndex < 1 Then
            MsgBox("Select a part number first")
            Exit Sub
        End If
        txtAddAttributeName.Text = ""
        txtAddAttributeDescription.Text = ""
        frameAddAttribute.Visible = True
    End Sub

    Private Sub cmdAddNewAttributeCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddNewAttributeCancel.Click
        frameAddAttribute.Visible = False
    End Sub

    Private Sub cmdAddNewAttributeAccept_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAddNewAttributeAccept.Click
        Dim AttributeName As String = Trim(txtAddAttributeName.Text)
        Dim n, a As Integer
        If intCurrentPartnumberIndex < 1 Then Exit Sub
        If AttributeName = "" Then
            MsgBox("You must enter an Attribute Name")
            Exit Sub
        End If
        ' Names must be unique only among this part's attributes. Other parts may use the same
        ' attribute name.
        For Each a In AttributeRows()
            If strPartnumberAttributeName(a) = AttributeName Then
                MsgBox("Attribute " & AttributeName & " already exists for this part")
                Exit Sub
            End If
        Next
        ' Same capacity rule as for parts: UBound is the last usable slot.
        If intCurrentNumberOfPartnumberAttributes >= UBound(strPartnumberAttributeName) Then
            MsgBox("No more Attributes can be added")
            Exit Sub
        End If
        intCurrentNumberOfPartnumberAttributes = intCurrentNumberOfPartnumberAttributes + 1
        n = intCurrentNumberOfPartnumberAttributes
        strPartnumberAttributePartAssociation(n) = strPartnumberName(intCurrentPartnumberIndex)
        strPartnumberAttributeName(n) = AttributeName
        strPartnumberAttributeDescription(n) = txtAddAttributeDescription.Text
        frameAddAttribute.Visible = False
        ' Jumps to the last page so the appended attribute is visible. This is the same
        ' computation as for subparts.
        intAttribute_DisplayOffset = ((AttributeRows().Count - 1) \ RowsPerPage) * RowsPerPage
        ShowAttributes()
    End Sub

    Private Sub cmdAttributePageDown_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAttributePageDown.Click
        ' Advances only while rows remain beyond the current page, as for subparts.
        If intAttribute_DisplayOffset + RowsPerPage < AttributeRows().Count Then intAttribute_DisplayOffset = intAttribute_DisplayOffset + RowsPerPage
        ShowAttributes()
    End Sub

    Private Sub cmdAttributePageUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAttributePageUp.Click
        ' Never goes below the first page.
        intAttribute_DisplayOffset = Math.Max(0, intAttribute_DisplayOffset - RowsPerPage)
        ShowAttributes()
    End Sub

    Private Sub mnuExitPartNumber_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuExitPartNumber.Click
        ' Closes any half-filled add frame. All edits stay only in the shared arrays, which
        ' frmMain keeps after this form closes.
        frameAddNewPartnumber.Visible = False
        frameAddSubPart.Visible = False
        frameAddAttribute.Visible = False
        ' frmMain hid itself when it opened this form. It is shown again before this form closes
        ' so the application keeps a visible window.
        frmMain.Show()
        Me.Close()
    End Sub
End Class
