' Stand-in for Microsoft.VisualBasic.PowerPacks (Visual Basic Power Packs), which is not to be had
' here. Only the members that the configurator's uclLogicCellEditor uses: line shapes that are drawn
' on the owning control's surface. The container itself stays hidden, so it takes none of the
' control's mouse clicks, and the lines lie beneath the control's child controls.
Imports System.ComponentModel

Namespace Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' Unlike the Power Packs shapes, these raise no mouse or click events and have no Parent
    ''' property; a shape only draws itself and asks its container to repaint the owning control.
    ''' </summary>
    Public MustInherit Class Shape
        Private _visible As Boolean = True
        Private _borderColor As Color = SystemColors.WindowText
        Private _borderWidth As Integer = 1

        Public Property Name As String
        Friend Container As ShapeContainer

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Changed()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(value As Color)
                _borderColor = value
                Changed()
            End Set
        End Property

        Public Property BorderWidth As Integer
            Get
                Return _borderWidth
            End Get
            Set(value As Integer)
                _borderWidth = value
                Changed()
            End Set
        End Property

        Protected Sub Changed()
            If Container IsNot Nothing Then Container.InvalidateOwner()
        End Sub

        Friend MustOverride Sub Draw(g As Graphics)

        Friend MustOverride Sub Scale(factor As SizeF)
    End Class

    Public Class LineShape
        Inherits Shape
        Private _x1, _x2, _y1, _y2 As Integer

        Public Property X1 As Integer
            Get
                Return _x1
            End Get
            Set(value As Integer)
                _x1 = value
                Changed()
            End Set
        End Property

        Public Property X2 As Integer
            Get
                Return _x2
            End Get
            Set(value As Integer)
                _x2 = value
                Changed()
            End Set
        End Property

        Public Property Y1 As Integer
            Get
                Return _y1
            End Get
            Set(value As Integer)
                _y1 = value
                Changed()
            End Set
        End Property

        Public Property Y2 As Integer
            Get
                Return _y2
            End Get
            Set(value As Integer)
                _y2 = value
                Changed()
            End Set
        End Property

        Friend Overrides Sub Scale(factor As SizeF)
            _x1 = CInt(_x1 * factor.Width)
            _x2 = CInt(_x2 * factor.Width)
            _y1 = CInt(_y1 * factor.Height)
            _y2 = CInt(_y2 * factor.Height)
        End Sub

        Friend Overrides Sub Draw(g As Graphics)
            Using p As New Pen(BorderColor, BorderWidth)
                g.DrawLine(p, X1, Y1, X2, Y2)
            End Using
        End Sub
    End Class

    Public Class ShapeCollection
        Private ReadOnly _owner As ShapeContainer
        Private ReadOnly _items As New List(Of Shape)

        Friend Sub New(owner As ShapeContainer)
            _owner = owner
        End Sub

        ''' <summary>
        ''' Shapes are only added here, and only through AddRange; the Power Packs ShapeCollection
        ''' also has Add, Remove and Clear.
        ''' </summary>
        Public Sub AddRange(shapes As Shape())
            For Each s In shapes
                s.Container = _owner
                _items.Add(s)
            Next
            _owner.InvalidateOwner()
        End Sub

        Friend ReadOnly Property Items As List(Of Shape)
            Get
                Return _items
            End Get
        End Property
    End Class

    ''' <summary>Holds the shapes and paints them on its parent control.</summary>
    Public Class ShapeContainer
        Inherits Control
        Private _painted As Control

        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            MyBase.Visible = False
        End Sub

        Protected Overrides Sub OnParentChanged(e As EventArgs)
            MyBase.OnParentChanged(e)
            If _painted IsNot Nothing Then RemoveHandler _painted.Paint, AddressOf PaintShapes
            _painted = Parent
            If _painted IsNot Nothing Then AddHandler _painted.Paint, AddressOf PaintShapes
            InvalidateOwner()
        End Sub

        ''' <summary>The shapes follow the scaling of the control that holds them.</summary>
        Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
            MyBase.ScaleControl(factor, specified)
            For Each s In Shapes.Items
                s.Scale(factor)
            Next
            InvalidateOwner()
        End Sub

        Friend Sub InvalidateOwner()
            If _painted IsNot Nothing Then _painted.Invalidate()
        End Sub

        Private Sub PaintShapes(sender As Object, e As PaintEventArgs)
            For Each s In Shapes.Items
                If s.Visible Then s.Draw(e.Graphics)
            Next
        End Sub
    End Class

End Namespace
