''' <summary>
''' Shows a live view of one logic chart: the user picks a device, then a chart, then one of 30
''' cells, and a timer repaints the cells' state from tracking arrays that are not declared in this
''' class. The selection passes along a chain of TextChanged events. The device combo rebuilds the
''' chart list, the chart combo maps the chosen name to an index in debugLiveMonitor_SelectedChart,
''' and the cell textbox or the 30 name labels set debugLiveMonitor_SelectedCell. Every path that
''' changes the chart also resets the cell to 1 and writes "1" into the textbox, so the two stay in
''' step. RefreshDisplay reads only those two indexes, so the view follows the selection on the next
''' tick.
''' </summary>
Public Class frmLiveMonitor
    ''' <summary>
    ''' Declared with upper bound MaxCount_LogicCharts, so it holds indexes 0 through that bound,
    ''' one slot per 1-based chart number with slot 0 spare.
    ''' </summary>
    Public tmpBolLogicChartLogDetail(MaxCount_LogicCharts) As Boolean

    Private Sub frmLiveMonitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Starts the whole selection chain: devices, then charts, then the chosen chart and cell
        ' 1.
        DeviceList_Populate()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub pboxLiveMonitor_Paint(sender As Object, e As PaintEventArgs)

    End Sub


    ''' <summary>
    ''' Fills the device combo and then the chart list, so the chart list always matches the device
    ''' shown.
    ''' </summary>
    Private Sub DeviceList_Populate()
        Dim tmpCounter As Integer

        cboLiveMonitor_Device.Items.Clear()

        If intCurrentNumberOfDevices > 0 Then
            cboLiveMonitor_Device.Items.Add("All")

            ' Device names are read from index 1 up to the count, so slot 0 of strDeviceName is
            ' never read here.
            For tmpCounter = 1 To intCurrentNumberOfDevices
                cboLiveMonitor_Device.Items.Add(strDeviceName(tmpCounter))
            Next
        End If

        ' Setting Text raises TextChanged only when the text actually differs, so this may or may
        ' not reach ChartList_Refresh through the handler.
        cboLiveMonitor_Device.Text = "All"


        ' The explicit call makes sure the chart list is rebuilt even when the text was already
        ' "All". When the text did change, the list is built twice, once by the handler and once
        ' here, which gives the same result.
        ChartList_Refresh()

    End Sub

    ''' <summary>
    ''' Any change to the device text, typed or set in code, rebuilds the chart list and so
    ''' reselects the first matching chart.
    ''' </summary>
    Private Sub cboLiveMonitor_Device_TextChanged(sender As Object, e As EventArgs) Handles cboLiveMonitor_Device.TextChanged

        ChartList_Refresh()


    End Sub
    ''' <summary>
    ''' Rebuilds the chart combo for the device shown and selects the first chart that was added.
    ''' For example, with device text "D" and charts 1 to 3 where only 2 and 3 have associated
    ''' device "D", the list gets the names of charts 2 and 3, and chart 2's name becomes the text.
    ''' </summary>
    Private Sub ChartList_Refresh()


        Dim tmpCounter As Integer
        Dim tmpBolEverythingFine As Boolean

        ' Clearing first ensures that no chart from the previously shown device stays in the list.
        cboLiveMonitor_Chart.Items.Clear()


        tmpCounter = 0
        tmpBolEverythingFine = False

        ' With no charts the list stays empty and this method leaves the chart text alone, so the
        ' previous chart index stays selected.
        If intCurrentNumberOfLogics > 0 Then
            For tmpCounter = 1 To intCurrentNumberOfLogics

                ' "All" is matched as a literal string, so it lists every chart whatever device it
                ' is associated with.
                If cboLiveMonitor_Device.Text = "All" Then
                    cboLiveMonitor_Chart.Items.Add(strLogicName(tmpCounter))

                    ' The flag lets only the first added chart set the combo text. Setting the
                    ' text fires cboLiveMonitor_Chart_TextChanged, which turns the name into
                    ' debugLiveMonitor_SelectedChart.
                    If tmpBolEverythingFine = False Then
                        cboLiveMonitor_Chart.Text = strLogicName(tmpCounter)
                        tmpBolEverythingFine = True
                    End If
                Else
                    ' A chart is listed only when its associated device name equals the combo text
                    ' exactly as compared by "=", so charts of other devices are left out.
                    If strLogicAssociatedDeviceName(tmpCounter) = cboLiveMonitor_Device.Text Then
                        cboLiveMonitor_Chart.Items.Add(strLogicName(tmpCounter))

                        If tmpBolEverythingFine = False Then
                            cboLiveMonitor_Chart.Text = strLogicName(tmpCounter)
                            tmpBolEverythingFine = True
                        End If

                    End If
                End If

            Next

        End If

        ' Resets the watched cell for the new list. Writing "1" into the textbox fires its
        ' handler, which accepts 1 as in range.
        debugLiveMonitor_SelectedCell = 1
        txtCellNumberToWatch.Text = "1"


    End Sub
    ''' <summary>
    ''' Toggles alphabetical sorting of the chart combo while keeping the chart on display the same.
    ''' </summary>
    Private Sub cmdSortLogicChart_Click(sender As Object, e As EventArgs) Handles cmdSortLogicChart.Click
        'save ondisplay chart name
        Dim tempOnDisplayChartName As String = cboLiveMonitor_Chart.Text

        If cmdSortLogicChart.Text = "Sort Alphabetically" Then
            ' Sorted = True sorts the items already in the combo and keeps later additions in
            ' order.
            cboLiveMonitor_Chart.Sorted = True
            cmdSortLogicChart.Text = "Do not Sort"
        Else
            cboLiveMonitor_Chart.Sorted = False
            ' Rebuild the list so the charts return to their index order.
            ChartList_Refresh()
            cmdSortLogicChart.Text = "Sort Alphabetically"
        End If

        ' ChartList_Refresh moves the text to the first chart, so the saved name is written back
        ' to reselect the chart that was shown. That fires the name lookup again, which resets the
        ' cell to 1. An empty saved name is ignored by the lookup.
        cboLiveMonitor_Chart.Text = tempOnDisplayChartName
    End Sub
    ''' <summary>
    ''' Turns the chart name in the combo into debugLiveMonitor_SelectedChart by a linear search
    ''' over chart indexes 1 to intCurrentNumberOfLogics, and resets the watched cell.
    ''' </summary>
    Private Sub cboLiveMonitor_Chart_TextChanged(sender As Object, e As EventArgs) Handles cboLiveMonitor_Chart.TextChanged
        Dim tmpCOunter As Integer
        Dim tmpBolEverythingFine As Boolean = False

        ' Empty text leaves both the chart and the cell selection untouched.
        If cboLiveMonitor_Chart.Text <> "" Then

            If intCurrentNumberOfLogics > 0 Then
                ' Example: with three charts named A, B and C, choosing "B" matches at index 2, so
                ' debugLiveMonitor_SelectedChart becomes 2.
                For tmpCOunter = 1 To intCurrentNumberOfLogics
                    If strLogicName(tmpCOunter) = cboLiveMonitor_Chart.Text Then
                        tmpBolEverythingFine = True
                        debugLiveMonitor_SelectedChart = tmpCOunter
                        debugLiveMonitor_SelectedCell = 1


                        ' Setting the counter to the bound ends the loop after this pass, because
                        ' Next then steps past it. If two charts share a name, the lower index
                        ' always wins.
                        tmpCOunter = intCurrentNumberOfLogics
                    End If
                Next
            End If

            If tmpBolEverythingFine = True Then


            Else
                ' For any text that matches no chart name, the previous chart index stays selected
                ' and only this message appears.
                MsgBox("Chart not found")

            End If

            ' The cell is reset to 1 whether or not a chart was found.
            debugLiveMonitor_SelectedCell = 1
            txtCellNumberToWatch.Text = "1"

        End If

    End Sub

    ''' <summary>
    ''' Each tick redraws the whole view, so changes in the tracking arrays appear at the timer's
    ''' interval.
    ''' </summary>
    Private Sub tmrRefreshDisplay_Tick(sender As Object, e As EventArgs) Handles tmrRefreshDisplay.Tick


        RefreshDisplay()

    End Sub
    ''' <summary>
    ''' Paints the 30 cell panels and the detail labels from the tracking arrays, using the selected
    ''' chart and cell as indexes.
    ''' </summary>
    Private Sub RefreshDisplay()
        ' Covers a chart index of 0 or below, for example before any name has matched. It forces
        ' chart 1 and writes its name into the combo, which fires the name lookup and resets the
        ' cell to 1.
        If debugLiveMonitor_SelectedChart < 1 Then
            debugLiveMonitor_SelectedChart = 1
            cboLiveMonitor_Chart.Text = strLogicName(debugLiveMonitor_SelectedChart)
        End If

        ' Only the lower bound is checked here. The upper bound of 30 is kept by the textbox
        ' handler and the label click handlers, which never set anything above 30.
        If debugLiveMonitor_SelectedCell < 1 Then
            debugLiveMonitor_SelectedCell = 1
        End If

        'get the chart execution count
        lblChartExecutionCount.Text = debugLogicChartTracking_ChartExecutionCount(debugLiveMonitor_SelectedChart).ToString

        ' Every panel follows the same pattern: the cell type as its text, the cell name in the
        ' label beside it, then a colour. Green comes first, so an executed cell is green whatever
        ' its type.
        pnlCell1.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 1)
        lblLive_Name_1.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 1)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 1) = True Then
            pnlCell1.BackColor = Color.Green

        Else
            ' For cells 1 to 3, a cell that has not executed turns gray only when its type is
            ' exactly "Unused". Any other type, including an empty one, shows red.
            If strLogicCellType(debugLiveMonitor_SelectedChart, 1) = "Unused" Then
                pnlCell1.BackColor = Color.Gray
            Else
                pnlCell1.BackColor = Color.Red
            End If

        End If

        pnlCell2.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 2)
        lblLive_Name_2.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 2)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 2) = True Then
            pnlCell2.BackColor = Color.Green

        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 2) = "Unused" Then
                pnlCell2.BackColor = Color.Gray
            Else
                pnlCell2.BackColor = Color.Red
            End If
        End If

        pnlCell3.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 3)
        lblLive_Name_3.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 3)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 3) = True Then
            pnlCell3.BackColor = Color.Green

        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 3) = "Unused" Then
                pnlCell3.BackColor = Color.Gray
            Else
                pnlCell3.BackColor = Color.Red
            End If
        End If

        pnlCell4.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 4)
        lblLive_Name_4.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 4)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 4) = True Then
            pnlCell4.BackColor = Color.Green

        Else
            ' From cell 4 onward, a cell that has not executed turns gray only when its type is
            ' the empty string. Any non-empty type, "Unused" included, shows red.
            If strLogicCellType(debugLiveMonitor_SelectedChart, 4) <> "" Then
                pnlCell4.BackColor = Color.Red
            Else
                pnlCell4.BackColor = Color.Gray
            End If
        End If


        pnlCell5.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 5)
        lblLive_Name_5.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 5)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 5) = True Then
            pnlCell5.BackColor = Color.Green

        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 5) <> "" Then
                pnlCell5.BackColor = Color.Red
            Else
                pnlCell5.BackColor = Color.Gray
            End If
        End If

        pnlCell6.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 6)
        lblLive_Name_6.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 6)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 6) = True Then
            pnlCell6.BackColor = Color.Green

        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 6) <> "" Then
                pnlCell6.BackColor = Color.Red
            Else
                pnlCell6.BackColor = Color.Gray
            End If
        End If

        pnlCell7.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 7)
        lblLive_Name_7.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 7)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 7) = True Then
            pnlCell7.BackColor = Color.Green

        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 7) <> "" Then
                pnlCell7.BackColor = Color.Red
            Else
                pnlCell7.BackColor = Color.Gray
            End If
        End If

        pnlCell8.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 8)
        lblLive_Name_8.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 8)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 8) = True Then
            pnlCell8.BackColor = Color.Green
        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 8) <> "" Then
                pnlCell8.BackColor = Color.Red
            Else
                pnlCell8.BackColor = Color.Gray
            End If
        End If

        pnlCell9.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 9)
        lblLive_Name_9.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 9)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 9) = True Then
            pnlCell9.BackColor = Color.Green

        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 9) <> "" Then
                pnlCell9.BackColor = Color.Red

            Else
                pnlCell9.BackColor = Color.Gray


            End If
        End If

        pnlCell10.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 10)
        lblLive_Name_10.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 10)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 10) = True Then
            pnlCell10.BackColor = Color.Green
        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 10) <> "" Then
                pnlCell10.BackColor = Color.Red
            Else
                pnlCell10.BackColor = Color.Gray
            End If
        End If

        pnlCell11.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 11)
        lblLive_Name_11.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 11)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 11) = True Then
            pnlCell11.BackColor = Color.Green

        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 11) <> "" Then
                pnlCell11.BackColor = Color.Red

            Else
                pnlCell11.BackColor = Color.Gray

            End If
        End If

        pnlCell12.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 12)
        lblLive_Name_12.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 12)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 12) = True Then
            pnlCell12.BackColor = Color.Green
        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 12) <> "" Then
                pnlCell12.BackColor = Color.Red
            Else
                pnlCell12.BackColor = Color.Gray

            End If
        End If

        pnlCell13.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 13)
        lblLive_Name_13.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 13)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 13) = True Then
            pnlCell13.BackColor = Color.Green

        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 13) <> "" Then
                pnlCell13.BackColor = Color.Red
            Else
                pnlCell13.BackColor = Color.Gray

            End If
        End If

        pnlCell14.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 14)
        lblLive_Name_14.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 14)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 14) = True Then
            pnlCell14.BackColor = Color.Green

        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 14) <> "" Then
                pnlCell14.BackColor = Color.Red

            Else
                pnlCell14.BackColor = Color.Gray


            End If
        End If

        pnlCell15.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 15)
        lblLive_Name_15.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 15)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 15) = True Then
            pnlCell15.BackColor = Color.Green
        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 15) <> "" Then
                pnlCell15.BackColor = Color.Red

            Else
                pnlCell15.BackColor = Color.Gray


            End If
        End If

        pnlCell16.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 16)
        lblLive_Name_16.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 16)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 16) = True Then
            pnlCell16.BackColor = Color.Green
        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 16) <> "" Then
                pnlCell16.BackColor = Color.Red

            Else
                pnlCell16.BackColor = Color.Gray


            End If
        End If

        pnlCell17.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 17)
        lblLive_Name_17.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 17)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 17) = True Then
            pnlCell17.BackColor = Color.Green
        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 17) <> "" Then
                pnlCell17.BackColor = Color.Red

            Else
                pnlCell17.BackColor = Color.Gray


            End If
        End If

        pnlCell18.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 18)
        lblLive_Name_18.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 18)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 18) = True Then
            pnlCell18.BackColor = Color.Green

        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 18) <> "" Then
                pnlCell18.BackColor = Color.Red

            Else
                pnlCell18.BackColor = Color.Gray


            End If
        End If

        pnlCell19.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 19)
        lblLive_Name_19.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 19)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 19) = True Then
            pnlCell19.BackColor = Color.Green

        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 19) <> "" Then
                pnlCell19.BackColor = Color.Red

            Else
                pnlCell19.BackColor = Color.Gray


            End If
        End If

        pnlCell20.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 20)
        lblLive_Name_20.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 20)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 20) = True Then
            pnlCell20.BackColor = Color.Green

        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 20) <> "" Then
                pnlCell20.BackColor = Color.Red

            Else
                pnlCell20.BackColor = Color.Gray


            End If
        End If

        pnlCell21.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 21)
        lblLive_Name_21.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 21)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 21) = True Then
            pnlCell21.BackColor = Color.Green

        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 21) <> "" Then
                pnlCell21.BackColor = Color.Red

            Else
                pnlCell21.BackColor = Color.Gray


            End If
        End If

        pnlCell22.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 22)
        lblLive_Name_22.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 22)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 22) = True Then
            pnlCell22.BackColor = Color.Green

        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 22) <> "" Then
                pnlCell22.BackColor = Color.Red

            Else
                pnlCell22.BackColor = Color.Gray


            End If
        End If

        pnlCell23.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 23)
        lblLive_Name_23.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 23)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 23) = True Then
            pnlCell23.BackColor = Color.Green

        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 23) <> "" Then
                pnlCell23.BackColor = Color.Red

            Else
                pnlCell23.BackColor = Color.Gray


            End If
        End If

        pnlCell24.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 24)
        lblLive_Name_24.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 24)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 24) = True Then
            pnlCell24.BackColor = Color.Green
        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 24) <> "" Then
                pnlCell24.BackColor = Color.Red

            Else
                pnlCell24.BackColor = Color.Gray


            End If
        End If

        pnlCell25.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 25)
        lblLive_Name_25.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 25)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 25) = True Then
            pnlCell25.BackColor = Color.Green

        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 25) <> "" Then
                pnlCell25.BackColor = Color.Red

            Else
                pnlCell25.BackColor = Color.Gray


            End If
        End If

        pnlCell26.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 26)
        lblLive_Name_26.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 26)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 26) = True Then
            pnlCell26.BackColor = Color.Green
        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 26) <> "" Then
                pnlCell26.BackColor = Color.Red

            Else
                pnlCell26.BackColor = Color.Gray


            End If
        End If

        pnlCell27.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 27)
        lblLive_Name_27.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 27)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 27) = True Then
            pnlCell27.BackColor = Color.Green
        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 27) <> "" Then
                pnlCell27.BackColor = Color.Red

            Else
                pnlCell27.BackColor = Color.Gray


            End If
        End If

        pnlCell28.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 28)
        lblLive_Name_28.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 28)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 28) = True Then
            pnlCell28.BackColor = Color.Green
        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 28) <> "" Then
                pnlCell28.BackColor = Color.Red

            Else
                pnlCell28.BackColor = Color.Gray


            End If
        End If

        pnlCell29.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 29)
        lblLive_Name_29.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 29)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 29) = True Then
            pnlCell29.BackColor = Color.Green
        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 29) <> "" Then
                pnlCell29.BackColor = Color.Red

            Else
                pnlCell29.BackColor = Color.Gray


            End If
        End If

        ' Cell 30 is the last panel, which is why the textbox handler accepts only values below
        ' 31.
        pnlCell30.Text = strLogicCellType(debugLiveMonitor_SelectedChart, 30)
        lblLive_Name_30.Text = strLogicCellName(debugLiveMonitor_SelectedChart, 30)
        If debugLogicChartTracking_CellExecuted(debugLiveMonitor_SelectedChart, 30) = True Then
            pnlCell30.BackColor = Color.Green
        Else
            If strLogicCellType(debugLiveMonitor_SelectedChart, 30) <> "" Then
                pnlCell30.BackColor = Color.Red

            Else
                pnlCell30.BackColor = Color.Gray


            End If
        End If

        ' The detail pane always shows the cell held in debugLiveMonitor_SelectedCell, so a click
        ' on a name label or a new number in the box is shown within one tick.
        lblCellName.Text = strLogicCellName(debugLiveMonitor_SelectedChart, debugLiveMonitor_SelectedCell)
        lblCellDescription.Text = strLogicCellDescription(debugLiveMonitor_SelectedChart, debugLiveMonitor_SelectedCell)
        lblCellType.Text = strLogicCellType(debugLiveMonitor_SelectedChart, debugLiveMonitor_SelectedCell)
        lblCellLastExecutionStartTime.Text = debugLogicChartTracking_LastCellExecutionStartTime(debugLiveMonitor_SelectedChart, debugLiveMonitor_SelectedCell)
        lblCellLastExecutionEndTime.Text = debugLogicChartTracking_LastCellExecutionEndTime(debugLiveMonitor_SelectedChart, debugLiveMonitor_SelectedCell)
        lblCellExecutionCount.Text = debugLogicChartTracking_CellExecutionCount(debugLiveMonitor_SelectedChart, debugLiveMonitor_SelectedCell)
        ' The last reported result is the detailed logging entry for the selected chart and cell.
        lblCellLastReportedResult.Text = debugLogicChartTracking_DetailedLoggingData(debugLiveMonitor_SelectedChart, debugLiveMonitor_SelectedCell)
    End Sub

    ''' <summary>
    ''' Turns the typed cell number into debugLiveMonitor_SelectedCell. Text that is out of range is
    ''' replaced by 1.
    ''' </summary>
    Private Sub txtCellNumberToWatch_TextChanged(sender As Object, e As EventArgs) Handles txtCellNumberToWatch.TextChanged

        ' Empty text is ignored, so clearing the box to type a new number keeps the current cell
        ' selected.
        If txtCellNumberToWatch.Text <> "" Then

            ' Text that is not numeric, such as "abc", stays in the box and leaves the selection
            ' unchanged.
            If IsNumeric(txtCellNumberToWatch.Text) = True Then

                ' Only cells 1 to 30 are accepted, matching the 30 panels. IsNumeric also accepts
                ' decimals, and CInt rounds them to even, so "2.5" selects 2 and "3.5" selects 4.
                ' A value outside the Integer range passes IsNumeric too; compared as a rounded
                ' Double it is out of range, so it never reaches CInt.
                If Math.Round(CDbl(txtCellNumberToWatch.Text)) > 0 And Math.Round(CDbl(txtCellNumberToWatch.Text)) < 31 Then

                    ' Example: "12" selects cell 12, and the panel and detail labels for cell 12
                    ' update on the next tick.
                    debugLiveMonitor_SelectedCell = CInt(txtCellNumberToWatch.Text)

                Else
                    ' Example: "45" fails the range check, so the cell becomes 1 and the box is
                    ' rewritten to "1". That rewrite fires this handler again, and "1" then passes
                    ' the range check.
                    debugLiveMonitor_SelectedCell = 1
                    txtCellNumberToWatch.Text = debugLiveMonitor_SelectedCell.ToString
                End If

            End If

        End If

    End Sub

    Private Sub lblCellLastReportedResult_Click(sender As Object, e As EventArgs) Handles lblCellLastReportedResult.Click

    End Sub
    Private Sub cmdResetChartExecutionCount_Click(sender As Object, e As EventArgs) Handles cmdResetChartExecutionCount.Click

        ' The chart execution count label picks up the zero on the next tick.
        ResetChartExecutionCount()


    End Sub
    Private Sub ResetChartExecutionCount()
        ' Zeroes the shared counter of the chart being viewed only. Other charts' counters are
        ' untouched, and counting continues from 0.
        debugLogicChartTracking_ChartExecutionCount(debugLiveMonitor_SelectedChart) = 0

    End Sub
    Private Sub ResetCellExecutionCount()
        ' Zeroes only the counter of the selected cell in the selected chart, which is the same
        ' value the detail pane shows as lblCellExecutionCount.
        debugLogicChartTracking_CellExecutionCount(debugLiveMonitor_SelectedChart, debugLiveMonitor_SelectedCell) = 0
    End Sub
    Private Sub cmdResetCellExecutionCount_Click(sender As Object, e As EventArgs) Handles cmdResetCellExecutionCount.Click
        ResetCellExecutionCount()

    End Sub

    Private Sub frmLiveMonitor_Paint(sender As Object, e As PaintEventArgs) Handles MyBase.Paint

    End Sub

    ''' <summary>
    ''' Each of the 30 name labels selects its own cell number in the same way. Writing the number
    ''' into the textbox fires its handler, which sets the same in-range value again, so the two
    ''' stay in step.
    ''' </summary>
    Private Sub lblLive_Name_1_Click(sender As Object, e As EventArgs) Handles lblLive_Name_1.Click

        debugLiveMonitor_SelectedCell = 1
        txtCellNumberToWatch.Text = "1"
    End Sub

    Private Sub lblLive_Name_2_Click(sender As Object, e As EventArgs) Handles lblLive_Name_2.Click
        debugLiveMonitor_SelectedCell = 2
        txtCellNumberToWatch.Text = "2"
    End Sub

    Private Sub lblLive_Name_3_Click(sender As Object, e As EventArgs) Handles lblLive_Name_3.Click
        debugLiveMonitor_SelectedCell = 3
        txtCellNumberToWatch.Text = "3"
    End Sub

    Private Sub lblLive_Name_4_Click(sender As Object, e As EventArgs) Handles lblLive_Name_4.Click
        debugLiveMonitor_SelectedCell = 4
        txtCellNumberToWatch.Text = "4"
    End Sub

    Private Sub lblLive_Name_5_Click(sender As Object, e As EventArgs) Handles lblLive_Name_5.Click
        debugLiveMonitor_SelectedCell = 5
        txtCellNumberToWatch.Text = "5"
    End Sub

    Private Sub lblLive_Name_6_Click(sender As Object, e As EventArgs) Handles lblLive_Name_6.Click
        debugLiveMonitor_SelectedCell = 6
        txtCellNumberToWatch.Text = "6"
    End Sub

    Private Sub lblLive_Name_7_Click(sender As Object, e As EventArgs) Handles lblLive_Name_7.Click
        debugLiveMonitor_SelectedCell = 7
        txtCellNumberToWatch.Text = "7"
    End Sub

    Private Sub lblLive_Name_8_Click(sender As Object, e As EventArgs) Handles lblLive_Name_8.Click
        debugLiveMonitor_SelectedCell = 8
        txtCellNumberToWatch.Text = "8"
    End Sub

    Private Sub lblLive_Name_9_Click(sender As Object, e As EventArgs) Handles lblLive_Name_9.Click
        debugLiveMonitor_SelectedCell = 9
        txtCellNumberToWatch.Text = "9"
    End Sub

    Private Sub lblLive_Name_10_Click(sender As Object, e As EventArgs) Handles lblLive_Name_10.Click
        debugLiveMonitor_SelectedCell = 10
        txtCellNumberToWatch.Text = "10"
    End Sub

    Private Sub lblLive_Name_11_Click(sender As Object, e As EventArgs) Handles lblLive_Name_11.Click
        debugLiveMonitor_SelectedCell = 11
        txtCellNumberToWatch.Text = "11"
    End Sub

    Private Sub lblLive_Name_12_Click(sender As Object, e As EventArgs) Handles lblLive_Name_12.Click
        debugLiveMonitor_SelectedCell = 12
        txtCellNumberToWatch.Text = "12"
    End Sub

    Private Sub lblLive_Name_13_Click(sender As Object, e As EventArgs) Handles lblLive_Name_13.Click
        debugLiveMonitor_SelectedCell = 13
        txtCellNumberToWatch.Text = "13"
    End Sub

    Private Sub lblLive_Name_14_Click(sender As Object, e As EventArgs) Handles lblLive_Name_14.Click
        debugLiveMonitor_SelectedCell = 14
        txtCellNumberToWatch.Text = "14"
    End Sub

    Private Sub lblLive_Name_15_Click(sender As Object, e As EventArgs) Handles lblLive_Name_15.Click
        debugLiveMonitor_SelectedCell = 15
        txtCellNumberToWatch.Text = "15"
    End Sub

    Private Sub lblLive_Name_16_Click(sender As Object, e As EventArgs) Handles lblLive_Name_16.Click
        debugLiveMonitor_SelectedCell = 16
        txtCellNumberToWatch.Text = "16"
    End Sub

    Private Sub lblLive_Name_17_Click(sender As Object, e As EventArgs) Handles lblLive_Name_17.Click
        debugLiveMonitor_SelectedCell = 17
        txtCellNumberToWatch.Text = "17"
    End Sub

    Private Sub lblLive_Name_18_Click(sender As Object, e As EventArgs) Handles lblLive_Name_18.Click
        debugLiveMonitor_SelectedCell = 18
        txtCellNumberToWatch.Text = "18"
    End Sub

    Private Sub lblLive_Name_19_Click(sender As Object, e As EventArgs) Handles lblLive_Name_19.Click
        debugLiveMonitor_SelectedCell = 19
        txtCellNumberToWatch.Text = "19"
    End Sub

    Private Sub lblLive_Name_20_Click(sender As Object, e As EventArgs) Handles lblLive_Name_20.Click
        debugLiveMonitor_SelectedCell = 20
        txtCellNumberToWatch.Text = "20"
    End Sub

    Private Sub lblLive_Name_21_Click(sender As Object, e As EventArgs) Handles lblLive_Name_21.Click
        debugLiveMonitor_SelectedCell = 21
        txtCellNumberToWatch.Text = "21"
    End Sub

    Private Sub lblLive_Name_22_Click(sender As Object, e As EventArgs) Handles lblLive_Name_22.Click
        debugLiveMonitor_SelectedCell = 22
        txtCellNumberToWatch.Text = "22"
    End Sub

    Private Sub lblLive_Name_23_Click(sender As Object, e As EventArgs) Handles lblLive_Name_23.Click
        debugLiveMonitor_SelectedCell = 23
        txtCellNumberToWatch.Text = "23"
    End Sub

    Private Sub lblLive_Name_24_Click(sender As Object, e As EventArgs) Handles lblLive_Name_24.Click
        debugLiveMonitor_SelectedCell = 24
        txtCellNumberToWatch.Text = "24"
    End Sub

    Private Sub lblLive_Name_25_Click(sender As Object, e As EventArgs) Handles lblLive_Name_25.Click
        debugLiveMonitor_SelectedCell = 25
        txtCellNumberToWatch.Text = "25"
    End Sub

    Private Sub lblLive_Name_26_Click(sender As Object, e As EventArgs) Handles lblLive_Name_26.Click
        debugLiveMonitor_SelectedCell = 26
        txtCellNumberToWatch.Text = "26"
    End Sub

    Private Sub lblLive_Name_27_Click(sender As Object, e As EventArgs) Handles lblLive_Name_27.Click
        debugLiveMonitor_SelectedCell = 27
        txtCellNumberToWatch.Text = "27"
    End Sub

    Private Sub lblLive_Name_28_Click(sender As Object, e As EventArgs) Handles lblLive_Name_28.Click
        debugLiveMonitor_SelectedCell = 28
        txtCellNumberToWatch.Text = "28"
    End Sub

    Private Sub lblLive_Name_29_Click(sender As Object, e As EventArgs) Handles lblLive_Name_29.Click
        debugLiveMonitor_SelectedCell = 29
        txtCellNumberToWatch.Text = "29"
    End Sub

    ''' <summary>
    ''' Cell 30 is the highest cell a label can select, matching the 30 panels painted by
    ''' RefreshDisplay.
    ''' </summary>
    Private Sub lblLive_Name_30_Click(sender As Object, e As EventArgs) Handles lblLive_Name_30.Click
        debugLiveMonitor_SelectedCell = 30
        txtCellNumberToWatch.Text = "30"
    End Sub
End Class
