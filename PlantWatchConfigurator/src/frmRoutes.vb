Option Strict Off
Option Explicit On

''' <summary>
''' Routing editor over the strRtEf_* arrays: routes, operations, route operations and source
''' operations, one grid each, one row a record. Leaving stores the grids back into the arrays
''' (empty rows are dropped) and shows frmMain again, which hid itself; saving stays with frmMain.
''' Route operations name their route, operation and station, and source operations their route
''' operation, by name.
''' </summary>
Public Class frmRoutes

    Private Sub frmRoutes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        grdRoutes.Rows.Clear()
        For i = 1 To intCurrentNumberOfRtEf_Routes
            grdRoutes.Rows.Add(strRtEf_Route_Name(i), strRtEf_Route_Desc(i), strRtEf_Route_Version(i))
        Next i
        grdOperations.Rows.Clear()
        For i = 1 To intCurrentNumberOfRtEf_Operations
            grdOperations.Rows.Add(strRtEf_Operation_Name(i), strRtEf_Operation_Desc(i))
        Next i
        grdRouteOps.Rows.Clear()
        For i = 1 To intCurrentNumberOfRtEf_RouteOps
            grdRouteOps.Rows.Add(strRtEf_RouteOp_Name(i), strRtEf_RouteOp_Desc(i), strRtEf_RouteOp_RouteName(i),
                strRtEf_RouteOp_OperationName(i), strRtEf_RouteOp_StationName(i), strRtEf_RouteOp_CycleTime(i),
                strRtEf_RouteOp_XToScrap(i), strRtEf_RouteOp_XToNewRoute(i), strRtEf_RouteOp_XFromOtherRoute(i),
                strRtEf_RouteOp_XFromOutOfRoute(i), strRtEf_RouteOp_XOutOfRoute(i))
        Next i
        grdSourceOps.Rows.Clear()
        For i = 1 To intCurrentNumberOfRtEf_SourceOps
            grdSourceOps.Rows.Add(strRtEf_SourceOp_AssociatedRouteOp(i), strRtEf_SourceOp(i))
        Next i
    End Sub

    ''' <summary>
    ''' The filled rows of a grid as text, one array of cell values a row.
    ''' </summary>
    Private Function FilledRows(ByVal grid As DataGridView) As List(Of String())
        Dim rows As New List(Of String())
        For Each row As DataGridViewRow In grid.Rows
            If Not row.IsNewRow Then
                Dim values(grid.Columns.Count - 1) As String
                Dim filled As Boolean = False
                For c As Integer = 0 To grid.Columns.Count - 1
                    values(c) = Trim(CStr(row.Cells(c).Value & ""))
                    If values(c) <> "" Then filled = True
                Next c
                If filled Then rows.Add(values)
            End If
        Next
        Return rows
    End Function

    ''' <summary>
    ''' Each record needs a name (the first column), unique within its grid, except source
    ''' operations, which are pairs. Returns the first fault, or "".
    ''' </summary>
    Private Function CheckGrid(ByVal grid As DataGridView, ByVal kind As String, ByVal unique As Boolean) As String
        Dim names As New List(Of String)
        For Each values As String() In FilledRows(grid)
            If values(0) = "" Then Return "Every " & kind & " needs a name"
            If unique And names.Contains(values(0)) Then Return kind & " " & values(0) & " exists twice"
            names.Add(values(0))
        Next
        If FilledRows(grid).Count > 1000 Then Return "Too many entries in " & kind
        Return ""
    End Function

    ''' <summary>
    ''' Checks every grid, then stores them; False (and a message) when a record is refused.
    ''' </summary>
    Private Function StoreRoutes() As Boolean
        Dim i As Integer
        Dim StrError As String = CheckGrid(grdRoutes, "Route", True)
        If StrError = "" Then StrError = CheckGrid(grdOperations, "Operation", True)
        If StrError = "" Then StrError = CheckGrid(grdRouteOps, "Route Operation", True)
        If StrError = "" Then StrError = CheckGrid(grdSourceOps, "Source Operation", False)
        If StrError <> "" Then
            MsgBox(StrError)
            Return False
        End If

        i = 0
        For Each v As String() In FilledRows(grdRoutes)
            i = i + 1
            strRtEf_Route_Name(i) = v(0) : strRtEf_Route_Desc(i) = v(1) : strRtEf_Route_Version(i) = v(2)
        Next
        intCurrentNumberOfRtEf_Routes = i
        i = 0
        For Each v As String() In FilledRows(grdOperations)
            i = i + 1
            strRtEf_Operation_Name(i) = v(0) : strRtEf_Operation_Desc(i) = v(1)
        Next
        intCurrentNumberOfRtEf_Operations = i
        i = 0
        For Each v As String() In FilledRows(grdRouteOps)
            i = i + 1
            strRtEf_RouteOp_Name(i) = v(0) : strRtEf_RouteOp_Desc(i) = v(1) : strRtEf_RouteOp_RouteName(i) = v(2)
            strRtEf_RouteOp_OperationName(i) = v(3) : strRtEf_RouteOp_StationName(i) = v(4) : strRtEf_RouteOp_CycleTime(i) = v(5)
            strRtEf_RouteOp_XToScrap(i) = v(6) : strRtEf_RouteOp_XToNewRoute(i) = v(7) : strRtEf_RouteOp_XFromOtherRoute(i) = v(8)
            strRtEf_RouteOp_XFromOutOfRoute(i) = v(9) : strRtEf_RouteOp_XOutOfRoute(i) = v(10)
        Next
        intCurrentNumberOfRtEf_RouteOps = i
        i = 0
        For Each v As String() In FilledRows(grdSourceOps)
            i = i + 1
            strRtEf_SourceOp_AssociatedRouteOp(i) = v(0) : strRtEf_SourceOp(i) = v(1)
        Next
        intCurrentNumberOfRtEf_SourceOps = i
        Return True
    End Function

    Private Sub mnuExitRoutes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExitRoutes.Click
        If StoreRoutes() Then
            frmMain.Show()
            Me.Close()
        End If
    End Sub
End Class
