''' <summary>
''' Builds a text value one key at a time from digit, dash and dot buttons, keeping it in
''' strNumpad_AccumulatedValue and echoing it in txtResult. Enter hands the text to
''' frmMain.ProcessUserInput with intNumpad_InputIndex, and Cancel hands it over with index 0. Both
''' then empty the text and hide the form, so the form instance stays alive for the next use. This
''' form reads intNumpad_InputIndex but never sets it.
''' </summary>
Public Class frmNumpad

    Private Sub cmdClear_Click(sender As System.Object, e As System.EventArgs) Handles cmdClear.Click

        ' Only Clear resets the displayed text together with the stored value.
        strNumpad_AccumulatedValue = ""
        txtResult.Text = strNumpad_AccumulatedValue

    End Sub

    Private Sub cmdEnter_Click(sender As System.Object, e As System.EventArgs) Handles cmdEnter.Click

        ' The call comes before the reset so ProcessUserInput still sees the typed text.
        My.Forms.frmMain.ProcessUserInput(intNumpad_InputIndex, strNumpad_AccumulatedValue)

        ' Emptying here lets the next session start from nothing, but txtResult keeps showing the
        ' old text until a key or Clear is pressed.
        strNumpad_AccumulatedValue = ""
        ' Hide rather than Close keeps the default instance and its controls for reuse.
        Me.Hide()

    End Sub

    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click

        ' Uses index 0 instead of intNumpad_InputIndex, while still passing whatever text was
        ' typed.
        My.Forms.frmMain.ProcessUserInput(0, strNumpad_AccumulatedValue)

        strNumpad_AccumulatedValue = ""
        Me.Hide()

    End Sub

    Private Sub cmdNumber0_Click(sender As System.Object, e As System.EventArgs) Handles cmdNumber0.Click
        ' Each key appends without checking, so pressing 1, 0, 5 yields "105", and an empty value
        ' stays empty until a key is pressed.
        strNumpad_AccumulatedValue = strNumpad_AccumulatedValue & "0"
        txtResult.Text = strNumpad_AccumulatedValue
    End Sub

    Private Sub cmdNumber1_Click(sender As System.Object, e As System.EventArgs) Handles cmdNumber1.Click
        strNumpad_AccumulatedValue = strNumpad_AccumulatedValue & "1"
        txtResult.Text = strNumpad_AccumulatedValue
    End Sub

    Private Sub cmdNumber2_Click(sender As System.Object, e As System.EventArgs) Handles cmdNumber2.Click
        strNumpad_AccumulatedValue = strNumpad_AccumulatedValue & "2"
        txtResult.Text = strNumpad_AccumulatedValue
    End Sub

    Private Sub cmdNumber3_Click(sender As System.Object, e As System.EventArgs) Handles cmdNumber3.Click
        strNumpad_AccumulatedValue = strNumpad_AccumulatedValue & "3"
        txtResult.Text = strNumpad_AccumulatedValue
    End Sub

    Private Sub cmdNumber4_Click(sender As System.Object, e As System.EventArgs) Handles cmdNumber4.Click
        strNumpad_AccumulatedValue = strNumpad_AccumulatedValue & "4"
        txtResult.Text = strNumpad_AccumulatedValue
    End Sub

    Private Sub cmdNumber5_Click(sender As System.Object, e As System.EventArgs) Handles cmdNumber5.Click
        strNumpad_AccumulatedValue = strNumpad_AccumulatedValue & "5"
        txtResult.Text = strNumpad_AccumulatedValue
    End Sub

    Private Sub cmdNumber6_Click(sender As System.Object, e As System.EventArgs) Handles cmdNumber6.Click
        strNumpad_AccumulatedValue = strNumpad_AccumulatedValue & "6"
        txtResult.Text = strNumpad_AccumulatedValue
    End Sub

    Private Sub cmdNumber7_Click(sender As System.Object, e As System.EventArgs) Handles cmdNumber7.Click
        strNumpad_AccumulatedValue = strNumpad_AccumulatedValue & "7"
        txtResult.Text = strNumpad_AccumulatedValue
    End Sub

    Private Sub cmdNumber8_Click(sender As System.Object, e As System.EventArgs) Handles cmdNumber8.Click
        strNumpad_AccumulatedValue = strNumpad_AccumulatedValue & "8"
        txtResult.Text = strNumpad_AccumulatedValue
    End Sub

    Private Sub cmdNumber9_Click(sender As System.Object, e As System.EventArgs) Handles cmdNumber9.Click
        strNumpad_AccumulatedValue = strNumpad_AccumulatedValue & "9"
        txtResult.Text = strNumpad_AccumulatedValue
    End Sub

    Private Sub cmdDash_Click(sender As System.Object, e As System.EventArgs) Handles cmdDash.Click
        ' A dash may be added anywhere and more than once, for example "5-" or "--".
        strNumpad_AccumulatedValue = strNumpad_AccumulatedValue & "-"
        txtResult.Text = strNumpad_AccumulatedValue
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Button1 appends a dot with no limit on count, so 1, ., ., 2 gives "1..2".
        strNumpad_AccumulatedValue = strNumpad_AccumulatedValue & "."
        txtResult.Text = strNumpad_AccumulatedValue
    End Sub
End Class
