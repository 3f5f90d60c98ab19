' Stand-in for the AutomatedSolutions ASComm library (AutomatedSolutions.ASCommStd, AB.Logix), which
' no package serves. The PLC is a device, so this is a plain simulated Logix controller: its tags
' hold what is written to them, and each active group reads its items every UpdateRate ms and raises
' DataChanged for the items whose value changed. Only the members the runtime calls are here.
Imports System.Threading
Imports System.Threading.Tasks

Namespace AutomatedSolutions.ASCommStd

    Public Enum Quality
        Bad = 0
        Uncertain = 1
        Good = 2
    End Enum

    Public Class ChannelEventArgs
        Inherits EventArgs
        Public Property Message As String
        Public Sub New(message As String)
            Me.Message = message
        End Sub
    End Class

    Public Class DeviceEventArgs
        Inherits EventArgs
        Public Property Message As String
        Public Sub New(message As String)
            Me.Message = message
        End Sub
    End Class

    Public Class ItemEventArgs
        Inherits EventArgs
        Public Property Message As String
        Public Sub New(message As String)
            Me.Message = message
        End Sub
    End Class

    Public Class ItemDataChangedEventArgs
        Inherits EventArgs
        ''' <summary>Indexes of the elements that changed; Nothing for a scalar item.</summary>
        Public Property DataChangedIndexList As List(Of Integer)
    End Class

    Namespace AB.Logix

        Public Enum TagType
            Automatic
            AB_BOOL
            AB_SINT
            AB_INT
            AB_DINT
            AB_LINT
            AB_USINT
            AB_UINT
            AB_UDINT
            AB_ULINT
            AB_REAL
            AB_LREAL
            AB_DWORD
            AB_STRING
        End Enum

        Namespace Net
            ''' <summary>An Ethernet channel; it holds the devices (controllers) reached through it.</summary>
            Public Class Channel
                Implements IDisposable
                Public Event [Error] As EventHandler(Of ChannelEventArgs)
                Public ReadOnly Property Devices As New DeviceCollection

                Public Sub Dispose() Implements IDisposable.Dispose
                    For Each d As Device In Devices
                        For Each g As Group In d.Groups
                            g.Active = False
                        Next
                    Next
                End Sub
            End Class
        End Namespace

        Public Class DeviceCollection
            Inherits List(Of Device)
        End Class

        Public Class GroupCollection
            Inherits List(Of Group)
            Private ReadOnly _device As Device
            Friend Sub New(device As Device)
                _device = device
            End Sub
            Public Overloads Sub Add(group As Group)
                group.Device = _device
                MyBase.Add(group)
            End Sub
        End Class

        Public Class ItemCollection
            Inherits List(Of Item)
            Private ReadOnly _group As Group
            Friend Sub New(group As Group)
                _group = group
            End Sub
            Public Overloads Sub Add(item As Item)
                item.Group = _group
                MyBase.Add(item)
            End Sub
        End Class

        ''' <summary>
        ''' One simulated controller, named by its path ("address,backplane,slot"). Devices made with
        ''' the same path share the controller's tag table.
        ''' </summary>
        Public Class Device
            Private Shared ReadOnly _controllers As New Dictionary(Of String, Dictionary(Of String, Object))(StringComparer.OrdinalIgnoreCase)
            Public Event [Error] As EventHandler(Of DeviceEventArgs)
            Public ReadOnly Property Groups As GroupCollection
            Friend ReadOnly Tags As Dictionary(Of String, Object)

            Public Sub New(path As String)
                Groups = New GroupCollection(Me)
                SyncLock _controllers
                    If Not _controllers.TryGetValue(path, Tags) Then
                        Tags = New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
                        _controllers.Add(path, Tags)
                    End If
                End SyncLock
            End Sub
        End Class

        ''' <summary>
        ''' Reads its items from the controller every UpdateRate ms while Active and raises the
        ''' items' DataChanged on that thread-pool thread.
        ''' </summary>
        Public Class Group
            Private _active As Boolean
            Private _timer As Timer
            Public Property UpdateRate As Integer
            Public ReadOnly Property Items As ItemCollection
            Friend Property Device As Device

            Public Sub New(active As Boolean, updateRate As Integer)
                Items = New ItemCollection(Me)
                Me.UpdateRate = updateRate
                Me.Active = active
            End Sub

            Public Property Active As Boolean
                Get
                    Return _active
                End Get
                Set(value As Boolean)
                    _active = value
                    If _timer IsNot Nothing Then _timer.Dispose() : _timer = Nothing
                    If value Then _timer = New Timer(AddressOf Update, Nothing, Math.Max(UpdateRate, 10), Math.Max(UpdateRate, 10))
                End Set
            End Property

            Private Sub Update(state As Object)
                If Device Is Nothing Then Return
                For Each it As Item In Items.ToArray()
                    Dim value As Object = Nothing
                    SyncLock Device.Tags
                        ' A tag that has never been written reads here as a default for the item's
                        ' type, with Good quality. A real Logix controller instead fails a read of
                        ' a tag it does not hold, so ASComm reports an error rather than a value.
                        If Not Device.Tags.TryGetValue(it.HWTagName, value) Then value = it.DefaultValue()
                    End SyncLock
                    If it.Values Is Nothing OrElse Not Equals(it.Values(0), value) Then
                        it.Quality = Quality.Good
                        ' Only one value is stored here, whatever Elements says. ASComm reads
                        ' Elements values of an array tag into Values.
                        it.Values = New Object() {value}
                        it.RaiseDataChanged()
                    End If
                Next
            End Sub
        End Class

        ''' <summary>A controller tag read and written through a group.</summary>
        Public Class Item
            Public Event [Error] As EventHandler(Of ItemEventArgs)
            Public Event DataChanged As EventHandler(Of ItemDataChangedEventArgs)
            Public Property Name As String
            Public Property HWTagName As String
            Public Property HWTagType As TagType = TagType.Automatic
            Public Property Quality As Quality = Quality.Bad
            Public Property Values As Object()
            Public Property Elements As Integer = 1
            Friend Property Group As Group

            Public Sub New(name As String, hwTagName As String)
                Me.Name = name
                Me.HWTagName = hwTagName
            End Sub

            Friend Function DefaultValue() As Object
                Select Case HWTagType
                    Case TagType.AB_STRING : Return ""
                    Case TagType.AB_BOOL : Return False
                    Case TagType.AB_REAL, TagType.AB_LREAL : Return 0.0
                    Case Else : Return 0
                End Select
            End Function

            Friend Sub RaiseDataChanged()
                RaiseEvent DataChanged(Me, New ItemDataChangedEventArgs())
            End Sub

            ''' <summary>Writes the value into the controller's tag, converted to the item's tag type.</summary>
            Public Function WriteAsync(value As Object) As Task
                Return Task.Run(Sub()
                                    If Group Is Nothing OrElse Group.Device Is Nothing Then
                                        Throw New InvalidOperationException("Item " & HWTagName & " is not in a group of a device.")
                                    End If
                                    Dim converted As Object
                                    Select Case HWTagType
                                        Case TagType.AB_STRING : converted = CStr(value)
                                        Case TagType.AB_BOOL : converted = CBool(value)
                                        Case TagType.AB_REAL, TagType.AB_LREAL : converted = CDbl(value)
                                        Case TagType.AB_SINT, TagType.AB_INT, TagType.AB_DINT, TagType.AB_USINT, TagType.AB_UINT : converted = CInt(value)
                                        Case TagType.AB_LINT, TagType.AB_UDINT, TagType.AB_ULINT, TagType.AB_DWORD : converted = CLng(value)
                                        Case Else : converted = value
                                    End Select
                                    SyncLock Group.Device.Tags
                                        Group.Device.Tags(HWTagName) = converted
                                    End SyncLock
                                End Sub)
            End Function
        End Class

    End Namespace
End Namespace
