' Lets the user choose which logic charts get detailed logging, ten at a time, on a panel of ten
' name labels and ten checkboxes. On load the shared bolLogicChartLogDetail flags are copied into
' the form's working array tmpBolLogicChartLogDetail, and the panel reads and writes only that
' copy. Row k of the panel maps to chart k + PageUpDownCount. Before paging or saving,
' SaveTemporaryChanges writes the visible checkboxes into the copy. Only the save button copies
' the working flags back to the shared array, so closing the form without saving leaves the live
' settings as they were.
Option Explicit On

Public Class frmLogicDebug

    ''' <summary>
    ''' Holds the ten name labels in slots 1 to 10, so the display loop can address them by row
    ''' number; slot 0 and slots above 10 stay Nothing.
    ''' </summary>
    Dim LogChartName(12) As Label

    ''' <summary>
    ''' Offset of the first visible row, in steps of ten. With offset 10, row 3 shows chart 13.
    ''' </summary>
    Dim PageUpDownCount As Integer

    ''' <summary>
    ''' Working copy of the detailed-logging flags, indexed by chart number in the same way as
    ''' bolLogicChartLogDetail.
    ''' </summary>
    Public tmpBolLogicChartLogDetail(MaxCount_LogicCharts) As Boolean
    ''' <summary>
    ''' Shared click handler for the ten name labels. It shows the row number that the load handler
    ''' stored in Tag, not the chart number, so row 1 on the second page still reports 1.
    ''' </summary>
    Private Sub HitMe(ByVal Sender As Object, ByVal e As EventArgs)

        ' The Sender parameter tells you which control called this sub
        ' You can investigate properties of that control from the sender
        ' object.

        Dim intTag As Integer
        intTag = Sender.tag

        MsgBox(intTag)


    End Sub

    Private Sub frmLogicdebug_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim intCntr As Integer

        ' The handlers are attached at run time here rather than through Handles clauses, so one
        ' routine serves every label.
        AddHandler lblChartName1.Click, AddressOf HitMe
        AddHandler lblChartName2.Click, AddressOf HitMe
        AddHandler lblChartName3.Click, AddressOf HitMe
        AddHandler lblChartName4.Click, AddressOf HitMe
        AddHandler lblChartName5.Click, AddressOf HitMe
        AddHandler lblChartName6.Click, AddressOf HitMe
        AddHandler lblChartName7.Click, AddressOf HitMe
        AddHandler lblChartName8.Click, AddressOf HitMe
        AddHandler lblChartName9.Click, AddressOf HitMe
        AddHandler lblChartName10.Click, AddressOf HitMe

        LogChartName(1) = lblChartName1
        LogChartName(2) = lblChartName2
        LogChartName(3) = lblChartName3
        LogChartName(4) = lblChartName4
        LogChartName(5) = lblChartName5
        LogChartName(6) = lblChartName6
        LogChartName(7) = lblChartName7
        LogChartName(8) = lblChartName8
        LogChartName(9) = lblChartName9
        LogChartName(10) = lblChartName10

        ' These tags are the only link between a clicked label and its row, and HitMe reads them.
        LogChartName(1).Tag = 1
        LogChartName(2).Tag = 2
        LogChartName(3).Tag = 3
        LogChartName(4).Tag = 4
        LogChartName(5).Tag = 5
        LogChartName(6).Tag = 6
        LogChartName(7).Tag = 7
        LogChartName(8).Tag = 8
        LogChartName(9).Tag = 9
        LogChartName(10).Tag = 10


        ' Starts the edit session from the live settings for charts 0 through
        ' intCurrentNumberOfLogics.
        For intCntr = 0 To intCurrentNumberOfLogics
            tmpBolLogicChartLogDetail(intCntr) = bolLogicChartLogDetail(intCntr)

        Next

    End Sub

    Private Sub cmdExitClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExitClose.Click
        Me.Close()
    End Sub

    Private Sub cmdSaveSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveSettings.Click
        Dim intCntr As Integer
        'saves settings to my temporary array and then to production array.

        SaveTemporaryChanges()

        ' Publishes the working copy to the shared array; this is the only place that does so.
        For intCntr = 0 To intCurrentNumberOfLogics
            bolLogicChartLogDetail(intCntr) = tmpBolLogicChartLogDetail(intCntr)
        Next


        ' The offset is not reset here; the open button resets it the next time the panel is
        ' shown.
        pnlSelectChartsForLoggingDetail.Visible = False


    End Sub

    Private Sub cmdSelectChartsForDetailedLogging_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectChartsForDetailedLogging.Click

        ' Each opening of the panel starts at the first page, with charts 1 to 10.
        PageUpDownCount = 0
        'displays current selection of charts to be logged in detail to the user

        'all settings are saved in the bolLogicChartLogDetail array. 

        DisplayChartsForDetailedLogging()

        pnlSelectChartsForLoggingDetail.Visible = True

    End Sub


    ''' <summary>
    ''' Redraws the current page from strLogicName and the working copy. Because only the copy is
    ''' read, unsaved ticks from other pages reappear when the user returns to them.
    ''' </summary>
    Private Sub DisplayChartsForDetailedLogging()
        Dim intCntr As Integer
        Dim intTmpCntr As Integer

        intTmpCntr = 1


        'this display the chart name. The labels are saved in the array "LogChartName"

        For intCntr = 1 To 10
            ' Row intCntr shows chart intCntr + PageUpDownCount, since intTmpCntr rises in step
            ' with intCntr from 1.
            LogChartName(intCntr).Text = strLogicName(intTmpCntr + PageUpDownCount)

            intTmpCntr += 1

        Next

        'Populates the checkboxes with any checks

        If tmpBolLogicChartLogDetail(1 + PageUpDownCount) Then
            chkLogChartData1.Checked = True
        Else
            chkLogChartData1.Checked = False
        End If


        If tmpBolLogicChartLogDetail(2 + PageUpDownCount) Then
            chkLogChartData2.Checked = True
        Else
            chkLogChartData2.Checked = False
        End If


        If tmpBolLogicChartLogDetail(3 + PageUpDownCount) Then
            chkLogChartData3.Checked = True
        Else
            chkLogChartData3.Checked = False
        End If


        If tmpBolLogicChartLogDetail(4 + PageUpDownCount) Then
            chkLogChartData4.Checked = True
        Else
            chkLogChartData4.Checked = False
        End If

        If tmpBolLogicChartLogDetail(5 + PageUpDownCount) Then
            chkLogChartData5.Checked = True
        Else
            chkLogChartData5.Checked = False
        End If


        If tmpBolLogicChartLogDetail(6 + PageUpDownCount) Then
            chkLogChartData6.Checked = True
        Else
            chkLogChartData6.Checked = False
        End If


        If tmpBolLogicChartLogDetail(7 + PageUpDownCount) Then
            chkLogChartData7.Checked = True
        Else
            chkLogChartData7.Checked = False
        End If


        If tmpBolLogicChartLogDetail(8 + PageUpDownCount) Then
            chkLogChartData8.Checked = True
        Else
            chkLogChartData8.Checked = False
        End If


        If tmpBolLogicChartLogDetail(9 + PageUpDownCount) Then
            chkLogChartData9.Checked = True
        Else
            chkLogChartData9.Checked = False
        End If


        If tmpBolLogicChartLogDetail(10 + PageUpDownCount) Then
            chkLogChartData10.Checked = True
        Else
            chkLogChartData10.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Mirror of the display routine. Checkbox k writes to index k + PageUpDownCount, so it must
    ''' run before the offset changes, while the checkboxes still belong to the old page.
    ''' </summary>
    Private Sub SaveTemporaryChanges()
        'Saves the checkbox states of the current page to the tmpBolLogicChartLogDetail array

        If chkLogChartData1.Checked Then
            tmpBolLogicChartLogDetail(1 + PageUpDownCount) = True
        Else
            tmpBolLogicChartLogDetail(1 + PageUpDownCount) = False
        End If


        If chkLogChartData2.Checked Then
            tmpBolLogicChartLogDetail(2 + PageUpDownCount) = True
        Else
            tmpBolLogicChartLogDetail(2 + PageUpDownCount) = False
        End If


        If chkLogChartData3.Checked Then
            tmpBolLogicChartLogDetail(3 + PageUpDownCount) = True
        Else
            tmpBolLogicChartLogDetail(3 + PageUpDownCount) = False
        End If


        If chkLogChartData4.Checked Then
            tmpBolLogicChartLogDetail(4 + PageUpDownCount) = True
        Else
            tmpBolLogicChartLogDetail(4 + PageUpDownCount) = False
        End If


        If chkLogChartData5.Checked Then
            tmpBolLogicChartLogDetail(5 + PageUpDownCount) = True
        Else
            tmpBolLogicChartLogDetail(5 + PageUpDownCount) = False
        End If


        If chkLogChartData6.Checked Then
            tmpBolLogicChartLogDetail(6 + PageUpDownCount) = True
        Else
            tmpBolLogicChartLogDetail(6 + PageUpDownCount) = False
        End If


        If chkLogChartData7.Checked Then
            tmpBolLogicChartLogDetail(7 + PageUpDownCount) = True
        Else
            tmpBolLogicChartLogDetail(7 + PageUpDownCount) = False
        End If


        If chkLogChartData8.Checked Then
            tmpBolLogicChartLogDetail(8 + PageUpDownCount) = True
        Else
            tmpBolLogicChartLogDetail(8 + PageUpDownCount) = False
        End If


        If chkLogChartData9.Checked Then
            tmpBolLogicChartLogDetail(9 + PageUpDownCount) = True
        Else
            tmpBolLogicChartLogDetail(9 + PageUpDownCount) = False
        End If


        If chkLogChartData10.Checked Then
            tmpBolLogicChartLogDetail(10 + PageUpDownCount) = True
        Else
            tmpBolLogicChartLogDetail(10 + PageUpDownCount) = False
        End If

    End Sub

    ''' <summary>
    ''' Checkbox states are saved even when no move happens.
    ''' </summary>
    Private Sub cmdPageUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPageUp.Click

        'saves temporary changes and page up
        SaveTemporaryChanges()

        ' An offset above 9 means a previous page exists. Offset 20 becomes 10, while offset 0
        ' stays put and nothing is redrawn.
        If PageUpDownCount > 9 Then
            PageUpDownCount -= 10
            DisplayChartsForDetailedLogging()

        End If


    End Sub

    Private Sub cmdPageDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPageDown.Click
        'save the temporary changes and page down 

        SaveTemporaryChanges()

        ' Moves forward while charts remain beyond the current page. With 25 charts the offset goes
        ' 0, 10, 20 and then stops.
        If PageUpDownCount + 10 < intCurrentNumberOfLogics Then
            ' The redraw happens only when the offset actually moved, so the checkboxes never show
            ' a stale page.
            PageUpDownCount += 10
            DisplayChartsForDetailedLogging()
        End If

    End Sub

End Class
