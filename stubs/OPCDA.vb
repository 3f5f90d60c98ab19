' Stand-in for the OPC DA client library (namespaces OPCDA.NET, OPCDA and OPC), which no package
' serves, and for the OPC DA server it reaches over COM/DCOM, which is another program. This is a
' plain simulated server inside the process: servers are named by their ProgID, items hold what is
' written to them, and a refresh group reports the items whose value changed. Only the members the
' runtime calls are here.
Imports System.Threading

Namespace OPC
    Public Class HRESULTS
        Public Const S_OK As Integer = 0
        Public Const E_FAIL As Integer = &H80004005
        Public Const OPC_E_INVALIDITEMID As Integer = &HC0040007
        Public Const OPC_E_UNKNOWNITEMID As Integer = &HC0040008

        Public Shared Function Failed(hresult As Integer) As Boolean
            Return hresult < 0
        End Function
    End Class
End Namespace

Namespace OPCDA
    Public Enum SERVERSTATE
        OPC_STATUS_RUNNING = 1
        OPC_STATUS_FAILED = 2
        OPC_STATUS_NOCONFIG = 3
        OPC_STATUS_SUSPENDED = 4
        OPC_STATUS_TEST = 5
    End Enum

    Public Class SERVERSTATUS
        Public eServerState As SERVERSTATE
    End Class

    Public Enum OPCACCESSRIGHTS
        OPC_READABLE = 1
        OPC_WRITEABLE = 2
    End Enum
End Namespace

Namespace OPCDA.NET

    ''' <summary>A connection to a simulated server; servers with the same ProgID share their items.</summary>
    Public Class OpcServer
        Private Shared ReadOnly _servers As New Dictionary(Of String, Dictionary(Of String, Object))(StringComparer.OrdinalIgnoreCase)
        Friend Items As Dictionary(Of String, Object)

        Public Function Connect(progId As String) As Integer
            If String.IsNullOrWhiteSpace(progId) Then Return OPC.HRESULTS.E_FAIL
            SyncLock _servers
                If Not _servers.TryGetValue(progId, Items) Then
                    Items = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                    _servers.Add(progId, Items)
                End If
            End SyncLock
            Return OPC.HRESULTS.S_OK
        End Function

        Public Function GetStatus(ByRef status As OPCDA.SERVERSTATUS) As Integer
            If Items Is Nothing Then Return OPC.HRESULTS.E_FAIL
            status = New OPCDA.SERVERSTATUS With {.eServerState = OPCDA.SERVERSTATE.OPC_STATUS_RUNNING}
            Return OPC.HRESULTS.S_OK
        End Function

        Public Sub Disconnect()
            Items = Nothing
        End Sub

        Friend Function ReadItem(itemId As String) As Object
            Dim value As Object = Nothing
            SyncLock Items
                Items.TryGetValue(itemId, value)
            End SyncLock
            Return value
        End Function

        Friend Sub WriteItem(itemId As String, value As Object)
            SyncLock Items
                Items(itemId) = value
            End SyncLock
        End Sub

        ''' <summary>
        ''' Fixed texts stand in for the messages that an OPC DA server gives for its error codes.
        ''' Any other code gets a generic text with its hexadecimal value.
        ''' </summary>
        Friend Shared Function ErrorString(hresult As Integer) As String
            Select Case hresult
                Case OPC.HRESULTS.S_OK : Return "The operation succeeded."
                Case OPC.HRESULTS.OPC_E_INVALIDITEMID : Return "The item ID is not valid."
                Case OPC.HRESULTS.OPC_E_UNKNOWNITEMID : Return "The item ID is not in the server."
                Case Else : Return "Unspecified error (0x" & hresult.ToString("X8") & ")."
            End Select
        End Function
    End Class

    Public Class OPCITEMDEF
        Public ItemID As String
        Public Active As Boolean = True
        Public HandleClient As Integer
    End Class

    Public Class OPCITEMRESULT
        Public HandleServer As Integer
        Public CanonicalDataType As Short
        Public AccessRights As OPCDA.OPCACCESSRIGHTS
    End Class

    Public Class ItemDef
        Public OpcIDef As OPCITEMDEF
        Public OpcIInfo As OPCITEMRESULT
    End Class

    ''' <summary>One item's value as reported in a data change.</summary>
    Public Class OPCItemState
        Public HandleClient As Integer
        Public DataValue As Object
        Public Quality As Short
        Public TimeStamp As Long
        Public [Error] As Integer
    End Class

    Public Class DataChangeEventArgs
        Inherits EventArgs
        Public sts As OPCItemState()
    End Class

    Public Delegate Sub DataChangeEventHandler(sender As Object, e As DataChangeEventArgs)

    Public Class SyncIOGroup
        Implements IDisposable
        Private ReadOnly _srv As OpcServer
        Private ReadOnly _items As New Dictionary(Of String, ItemDef)(StringComparer.OrdinalIgnoreCase)

        Public Sub New(srv As OpcServer)
            _srv = srv
        End Sub

        ''' <summary>The item added under this ID, or Nothing.</summary>
        Public Function Item(itemId As String) As ItemDef
            Dim def As ItemDef = Nothing
            _items.TryGetValue(itemId, def)
            Return def
        End Function

        ''' <summary>
        ''' Any item ID that is not blank is accepted and reported as a readable and writable string
        ''' item. An OPC DA server rejects IDs outside its address space with OPC_E_UNKNOWNITEMID,
        ''' and it reports each item's own canonical type and access rights.
        ''' </summary>
        Public Function Add(itemId As String) As Integer
            If String.IsNullOrWhiteSpace(itemId) Then Return OPC.HRESULTS.OPC_E_INVALIDITEMID
            If Not _items.ContainsKey(itemId) Then
                _items.Add(itemId, New ItemDef With {.OpcIDef = New OPCITEMDEF With {.ItemID = itemId, .HandleClient = _items.Count + 1},
                                                      .OpcIInfo = New OPCITEMRESULT With {.HandleServer = _items.Count + 1, .CanonicalDataType = CShort(VariantType.String),
                                                                                          .AccessRights = OPCDA.OPCACCESSRIGHTS.OPC_READABLE Or OPCDA.OPCACCESSRIGHTS.OPC_WRITEABLE}})
            End If
            Return OPC.HRESULTS.S_OK
        End Function

        Public Function Write(item As ItemDef, value As Object) As Integer
            If item Is Nothing Then Return OPC.HRESULTS.OPC_E_UNKNOWNITEMID
            _srv.WriteItem(item.OpcIDef.ItemID, value)
            Return OPC.HRESULTS.S_OK
        End Function

        Public Function GetErrorString(hresult As Integer) As String
            Return OpcServer.ErrorString(hresult)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            _items.Clear()
        End Sub
    End Class

    ''' <summary>
    ''' Reads its items every 500 ms and hands the changed ones to the handler on that thread-pool
    ''' thread. Items that hold no value yet are not reported.
    ''' </summary>
    Public Class RefreshGroup
        Implements IDisposable
        ''' <summary>
        ''' The rate is fixed here. In OPC DA, the client requests a group's update rate and the
        ''' server may revise it.
        ''' </summary>
        Private Const UpdateRate As Integer = 500
        Private ReadOnly _srv As OpcServer
        Private ReadOnly _handler As DataChangeEventHandler
        Private ReadOnly _items As New List(Of ItemDef)
        Private ReadOnly _last As New Dictionary(Of Integer, Object)
        Private _timer As Timer

        Public Sub New(srv As OpcServer, handler As DataChangeEventHandler)
            _srv = srv
            _handler = handler
            _timer = New Timer(AddressOf Update, Nothing, UpdateRate, UpdateRate)
        End Sub

        Public Function Add(itemId As String) As Integer
            If String.IsNullOrWhiteSpace(itemId) Then Return OPC.HRESULTS.OPC_E_INVALIDITEMID
            SyncLock _items
                _items.Add(New ItemDef With {.OpcIDef = New OPCITEMDEF With {.ItemID = itemId, .HandleClient = _items.Count + 1},
                                             .OpcIInfo = New OPCITEMRESULT With {.HandleServer = _items.Count + 1, .CanonicalDataType = CShort(VariantType.String),
                                                                                 .AccessRights = OPCDA.OPCACCESSRIGHTS.OPC_READABLE}})
            End SyncLock
            Return OPC.HRESULTS.S_OK
        End Function

        Public Function FindClientHandle(handleClient As Integer) As ItemDef
            SyncLock _items
                Return _items.Find(Function(d) d.OpcIDef.HandleClient = handleClient)
            End SyncLock
        End Function

        Public Function GetQualityString(quality As Short) As String
            Select Case quality And &HC0
                Case &HC0 : Return "Good"
                Case &H40 : Return "Uncertain"
                Case Else : Return "Bad"
            End Select
        End Function

        Private Sub Update(state As Object)
            If _srv.Items Is Nothing Then Return
            Dim changed As New List(Of OPCItemState)
            SyncLock _items
                For Each def In _items
                    Dim value As Object = _srv.ReadItem(def.OpcIDef.ItemID)
                    Dim last As Object = Nothing
                    If value Is Nothing OrElse (_last.TryGetValue(def.OpcIDef.HandleClient, last) AndAlso Equals(last, value)) Then Continue For
                    _last(def.OpcIDef.HandleClient) = value
                    ' Quality is always Good, and the timestamp is this process's clock at the
                    ' poll. An OPC DA server supplies each item's own quality and timestamp.
                    changed.Add(New OPCItemState With {.HandleClient = def.OpcIDef.HandleClient, .DataValue = value, .Quality = &HC0, .TimeStamp = Date.Now.ToFileTime()})
                Next
            End SyncLock
            If changed.Count = 0 Then Return
            Dim e As New DataChangeEventArgs With {.sts = changed.ToArray()}
            _handler(Me, e)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            If _timer IsNot Nothing Then _timer.Dispose() : _timer = Nothing
        End Sub
    End Class

End Namespace
