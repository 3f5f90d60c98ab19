' Stand-in for Microsoft.VisualBasic.Compatibility.VB6 (the VB6 compatibility library), which is not
' to be had here. Only the members that the configurator uses: the control arrays of
' dlgStoredProcedureCell (members placed by SetIndex, read through the indexer, DrawItem reaching
' every member) and the mouse button constants of uclLogicCellEditor.
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Enum MouseButtonConstants
        LeftButton = 1
        RightButton = 2
        MiddleButton = 4
    End Enum

    ''' <summary>A VB6 control array: controls by index.</summary>
    Public MustInherit Class BaseControlArray(Of T As Control)
        Inherits Component
        Implements ISupportInitialize

        Protected ReadOnly Members As New Dictionary(Of Short, T)

        Public Sub New(container As IContainer)
            If container IsNot Nothing Then container.Add(Me)
        End Sub

        Public Sub SetIndex(ctl As T, index As Short)
            Members(index) = ctl
            MemberAdded(ctl)
        End Sub

        Default Public ReadOnly Property Item(index As Short) As T
            Get
                Return Members(index)
            End Get
        End Property

        Protected Overridable Sub MemberAdded(ctl As T)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ComboBoxArray
        Inherits BaseControlArray(Of ComboBox)
        Private ReadOnly _drawItem As New List(Of DrawItemEventHandler)

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub

        ''' <summary>Joins each handler to every member, also to members placed later.</summary>
        Public Custom Event DrawItem As DrawItemEventHandler
            AddHandler(value As DrawItemEventHandler)
                _drawItem.Add(value)
                For Each c In Members.Values
                    AddHandler c.DrawItem, value
                Next
            End AddHandler
            RemoveHandler(value As DrawItemEventHandler)
                _drawItem.Remove(value)
                For Each c In Members.Values
                    RemoveHandler c.DrawItem, value
                Next
            End RemoveHandler
            RaiseEvent(sender As Object, e As DrawItemEventArgs)
                For Each h In _drawItem
                    h(sender, e)
                Next
            End RaiseEvent
        End Event

        Protected Overrides Sub MemberAdded(ctl As ComboBox)
            For Each h In _drawItem
                AddHandler ctl.DrawItem, h
            Next
        End Sub
    End Class

    Public Class LabelArray
        Inherits BaseControlArray(Of Label)

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

    Public Class TextBoxArray
        Inherits BaseControlArray(Of TextBox)

        Public Sub New(container As IContainer)
            MyBase.New(container)
        End Sub
    End Class

End Namespace
