' Stand-in for Microsoft.VisualBasic.PowerPacks (Visual Basic Power Packs shapes): a ShapeContainer
' control that paints the line and oval shapes the designers place on it.
Imports System.Collections.ObjectModel
Imports System.Drawing.Drawing2D

Namespace Microsoft.VisualBasic.PowerPacks

    Public Enum FillStyle
        Transparent
        Solid
    End Enum

    ''' <summary>Base of the shapes. Every change repaints the container that holds the shape.</summary>
    Public MustInherit Class Shape
        Private _borderColor As Color = SystemColors.WindowText
        Private _borderWidth As Integer = 1
        Private _visible As Boolean = True
        Friend Container As ShapeContainer

        Public Property Name As String
        Public Property Enabled As Boolean = True
        Public Property Anchor As AnchorStyles = AnchorStyles.Top Or AnchorStyles.Left

        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(value As Color)
                _borderColor = value : Changed()
            End Set
        End Property

        Public Property BorderWidth As Integer
            Get
                Return _borderWidth
            End Get
            Set(value As Integer)
                _borderWidth = value : Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Changed()
            End Set
        End Property

        Protected Sub Changed()
            If Container IsNot Nothing AndAlso Container.IsHandleCreated Then Container.Invalidate()
        End Sub

        Friend MustOverride Sub Paint(g As Graphics)

        ''' <summary>Multiplies the coordinates by the container's scaling factor.</summary>
        Friend MustOverride Sub Scale(f As SizeF)

        ''' <summary>Moves the shape as its Anchor says when the container's size goes from o to n.</summary>
        Friend MustOverride Sub Follow(o As Size, n As Size)

        ''' <summary>How far an edge moves when its axis grows from o to n: not at all when anchored to the
        ''' near side only, by the growth when anchored to the far side (or to both, for the far edge), and
        ''' by half of it when anchored to neither, so the shape stays centred.</summary>
        Friend Shared Function Offset(o As Integer, n As Integer, nearSide As Boolean, farSide As Boolean, farEdge As Boolean) As Integer
            If nearSide AndAlso farSide Then Return If(farEdge, n - o, 0)
            If nearSide Then Return 0
            If farSide Then Return n - o
            Return n \ 2 - o \ 2
        End Function

        Protected Function OffsetX(o As Size, n As Size, farEdge As Boolean) As Integer
            Return Offset(o.Width, n.Width, (Anchor And AnchorStyles.Left) <> 0, (Anchor And AnchorStyles.Right) <> 0, farEdge)
        End Function

        Protected Function OffsetY(o As Size, n As Size, farEdge As Boolean) As Integer
            Return Offset(o.Height, n.Height, (Anchor And AnchorStyles.Top) <> 0, (Anchor And AnchorStyles.Bottom) <> 0, farEdge)
        End Function
    End Class

    Public Class LineShape
        Inherits Shape
        Private _x1, _y1, _x2, _y2 As Integer

        Public Property X1 As Integer
            Get
                Return _x1
            End Get
            Set(value As Integer)
                _x1 = value : Changed()
            End Set
        End Property

        Public Property Y1 As Integer
            Get
                Return _y1
            End Get
            Set(value As Integer)
                _y1 = value : Changed()
            End Set
        End Property

        Public Property X2 As Integer
            Get
                Return _x2
            End Get
            Set(value As Integer)
                _x2 = value : Changed()
            End Set
        End Property

        Public Property Y2 As Integer
            Get
                Return _y2
            End Get
            Set(value As Integer)
                _y2 = value : Changed()
            End Set
        End Property

        Friend Overrides Sub Paint(g As Graphics)
            g.SmoothingMode = SmoothingMode.None
            Using p As New Pen(BorderColor, BorderWidth)
                g.DrawLine(p, _x1, _y1, _x2, _y2)
            End Using
        End Sub

        Friend Overrides Sub Scale(f As SizeF)
            _x1 = CInt(_x1 * f.Width) : _x2 = CInt(_x2 * f.Width) : _y1 = CInt(_y1 * f.Height) : _y2 = CInt(_y2 * f.Height)
        End Sub

        Friend Overrides Sub Follow(o As Size, n As Size)
            ' The end nearer the far side counts as the far edge, so a line anchored to both sides stretches.
            Dim dx1 = OffsetX(o, n, _x1 > _x2), dx2 = OffsetX(o, n, _x2 > _x1)
            Dim dy1 = OffsetY(o, n, _y1 > _y2), dy2 = OffsetY(o, n, _y2 > _y1)
            _x1 += dx1 : _x2 += dx2 : _y1 += dy1 : _y2 += dy2
        End Sub
    End Class

    Public Class OvalShape
        Inherits Shape
        Private _bounds As Rectangle
        Private _fillStyle As FillStyle = FillStyle.Transparent
        Private _fillColor As Color = Color.Black

        Public Property Location As Point
            Get
                Return _bounds.Location
            End Get
            Set(value As Point)
                _bounds.Location = value : Changed()
            End Set
        End Property

        Public Property Size As Size
            Get
                Return _bounds.Size
            End Get
            Set(value As Size)
                _bounds.Size = value : Changed()
            End Set
        End Property

        Public Property FillStyle As FillStyle
            Get
                Return _fillStyle
            End Get
            Set(value As FillStyle)
                _fillStyle = value : Changed()
            End Set
        End Property

        Public Property FillColor As Color
            Get
                Return _fillColor
            End Get
            Set(value As Color)
                _fillColor = value : Changed()
            End Set
        End Property

        Friend Overrides Sub Paint(g As Graphics)
            g.SmoothingMode = SmoothingMode.AntiAlias
            If _fillStyle = FillStyle.Solid Then
                Using b As New SolidBrush(_fillColor)
                    g.FillEllipse(b, _bounds)
                End Using
            End If
            Using p As New Pen(BorderColor, BorderWidth)
                g.DrawEllipse(p, _bounds)
            End Using
        End Sub

        Friend Overrides Sub Scale(f As SizeF)
            _bounds = New Rectangle(CInt(_bounds.X * f.Width), CInt(_bounds.Y * f.Height), CInt(_bounds.Width * f.Width), CInt(_bounds.Height * f.Height))
        End Sub

        Friend Overrides Sub Follow(o As Size, n As Size)
            Dim l = OffsetX(o, n, False), r = OffsetX(o, n, True), t = OffsetY(o, n, False), b = OffsetY(o, n, True)
            _bounds = New Rectangle(_bounds.X + l, _bounds.Y + t, _bounds.Width + r - l, _bounds.Height + b - t)
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits Collection(Of Shape)
        Private ReadOnly _owner As ShapeContainer

        Friend Sub New(owner As ShapeContainer)
            _owner = owner
        End Sub

        Public Sub AddRange(shapes As Shape())
            For Each s In shapes
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Shape)
            MyBase.InsertItem(index, item)
            item.Container = _owner
            _owner.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Container = Nothing
            MyBase.RemoveItem(index)
            _owner.Invalidate()
        End Sub
    End Class

    ''' <summary>
    ''' Fills its parent behind the other controls (the designers add it last) and paints the parent's
    ''' background and then the shapes, the first of Shapes on top.
    ''' </summary>
    Public Class ShapeContainer
        Inherits Control
        Private _last As Size

        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            _Shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint, True)
            SetStyle(ControlStyles.Selectable, False)
            BackColor = Color.Transparent
            Dock = DockStyle.Fill
        End Sub

        Protected Overrides Sub OnSizeChanged(e As EventArgs)
            ' The first size set (the designer's) is the one the shapes were placed for.
            If Not _last.IsEmpty Then
                For Each s In Shapes
                    s.Follow(_last, Size)
                Next
            End If
            _last = Size
            Invalidate()
            MyBase.OnSizeChanged(e)
        End Sub

        ''' <summary>The form's font scaling scales the shapes too, so they stay under the labels placed on them.</summary>
        Protected Overrides Sub ScaleControl(factor As SizeF, specified As BoundsSpecified)
            For Each s In Shapes
                s.Scale(factor)
            Next
            _last = New Size(CInt(_last.Width * factor.Width), CInt(_last.Height * factor.Height))
            MyBase.ScaleControl(factor, specified)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            For i = Shapes.Count - 1 To 0 Step -1
                If Shapes(i).Visible Then Shapes(i).Paint(e.Graphics)
            Next
            MyBase.OnPaint(e)
        End Sub
    End Class

End Namespace
