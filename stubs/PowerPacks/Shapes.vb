' STAND-IN for Microsoft.VisualBasic.PowerPacks (the library can't be had here): only the
' members formDsp uses. A ShapeContainer is a transparent control that paints its shapes in
' order; a LineShape is a line from (X1,Y1) to (X2,Y2).
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' Draws line shapes on a transparent, double-buffered user control that fills its parent.
    ''' Every setter of a shape's properties asks its container to repaint, and a shape that is not
    ''' yet in a container repaints nothing. The container paints its visible shapes in collection
    ''' order, so later shapes cover earlier ones. BringToFront and SendToBack change that order by
    ''' moving the shape to the end or the start of the list.
    ''' </summary>
    Public MustInherit Class Shape
        Public Property Name As String
        Friend Container As ShapeContainer
        Private _visible As Boolean = True

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                Invalidate()
            End Set
        End Property

        Public Sub BringToFront()
            If Container Is Nothing Then Return
            Container.Shapes.Remove(Me)
            Container.Shapes.Add(Me)
        End Sub

        Public Sub SendToBack()
            If Container Is Nothing Then Return
            Container.Shapes.Remove(Me)
            Container.Shapes.Insert(0, Me)
        End Sub

        Protected Sub Invalidate()
            If Container IsNot Nothing Then Container.Invalidate()
        End Sub

        Friend MustOverride Sub Draw(ByVal g As Graphics)
    End Class

    Public Class LineShape
        Inherits Shape

        Private p1, p2 As Point
        Private _color As Color = Color.Black
        Private _width As Integer = 1
        Private _style As DashStyle = DashStyle.Solid

        Public Property X1 As Integer
            Get
                Return p1.X
            End Get
            Set(value As Integer)
                p1.X = value : Invalidate()
            End Set
        End Property
        Public Property Y1 As Integer
            Get
                Return p1.Y
            End Get
            Set(value As Integer)
                p1.Y = value : Invalidate()
            End Set
        End Property
        Public Property X2 As Integer
            Get
                Return p2.X
            End Get
            Set(value As Integer)
                p2.X = value : Invalidate()
            End Set
        End Property
        Public Property Y2 As Integer
            Get
                Return p2.Y
            End Get
            Set(value As Integer)
                p2.Y = value : Invalidate()
            End Set
        End Property
        Public Property StartPoint As Point
            Get
                Return p1
            End Get
            Set(value As Point)
                p1 = value : Invalidate()
            End Set
        End Property
        Public Property EndPoint As Point
            Get
                Return p2
            End Get
            Set(value As Point)
                p2 = value : Invalidate()
            End Set
        End Property
        Public Property BorderColor As Color
            Get
                Return _color
            End Get
            Set(value As Color)
                _color = value : Invalidate()
            End Set
        End Property
        Public Property BorderWidth As Integer
            Get
                Return _width
            End Get
            Set(value As Integer)
                _width = value : Invalidate()
            End Set
        End Property
        Public Property BorderStyle As DashStyle
            Get
                Return _style
            End Get
            Set(value As DashStyle)
                _style = value : Invalidate()
            End Set
        End Property

        Friend Overrides Sub Draw(ByVal g As Graphics)
            Using pen As New Pen(_color, _width)
                pen.DashStyle = _style
                g.DrawLine(pen, p1, p2)
            End Using
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Shape)

        Private ReadOnly owner As ShapeContainer

        Friend Sub New(ByVal container As ShapeContainer)
            owner = container
        End Sub

        Public Sub AddRange(ByVal shapes() As Shape)
            For Each s As Shape In shapes
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Shape)
            item.Container = owner
            MyBase.InsertItem(index, item)
            owner.Invalidate()
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits UserControl

        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint, True)
            BackColor = Color.Transparent
            Dock = DockStyle.Fill
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In Shapes
                If s.Visible Then s.Draw(e.Graphics)
            Next
        End Sub
    End Class
End Namespace
