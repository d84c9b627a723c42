' Stand-in for Microsoft.VisualBasic.PowerPacks.Vs (the Visual Basic Power Packs line and shape
' controls, not available under Mono). Only what the program uses: LineShape and OvalShape placed
' in a ShapeContainer by the form designers, and lines moved, recoloured, shown and hidden at run
' time. The container takes no room of its own: it paints its shapes on its parent's surface,
' behind the parent's controls, and repaints them when a shape changes.
Namespace Microsoft.VisualBasic.PowerPacks

    ''' <summary>How an OvalShape's inside is painted: not at all, or with its BackColor.</summary>
    Public Enum BackStyle
        Transparent = 0
        Opaque = 1
    End Enum

    ''' <summary>A shape drawn by the ShapeContainer that holds it.</summary>
    Public MustInherit Class Shape
        Private _visible As Boolean = True
        Private _borderColor As Color = SystemColors.WindowText
        Private _borderWidth As Integer = 1
        Friend Owner As ShapeContainer

        Public Property Name As String = ""

        Public Property Visible() As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                Changed()
            End Set
        End Property

        Public Property BorderColor() As Color
            Get
                Return _borderColor
            End Get
            Set(ByVal value As Color)
                _borderColor = value
                Changed()
            End Set
        End Property

        Public Property BorderWidth() As Integer
            Get
                Return _borderWidth
            End Get
            Set(ByVal value As Integer)
                _borderWidth = value
                Changed()
            End Set
        End Property

        ''' <summary>Has the container paint the shape again.</summary>
        Protected Sub Changed()
            If Owner IsNot Nothing Then Owner.ShapeChanged()
        End Sub

        Friend MustOverride Sub Draw(ByVal g As Graphics)
    End Class

    ''' <summary>A straight line from (X1, Y1) to (X2, Y2) in the container's pixels.</summary>
    Public Class LineShape
        Inherits Shape

        Private _x1, _y1, _x2, _y2 As Integer

        Public Property X1() As Integer
            Get
                Return _x1
            End Get
            Set(ByVal value As Integer)
                _x1 = value
                Changed()
            End Set
        End Property

        Public Property Y1() As Integer
            Get
                Return _y1
            End Get
            Set(ByVal value As Integer)
                _y1 = value
                Changed()
            End Set
        End Property

        Public Property X2() As Integer
            Get
                Return _x2
            End Get
            Set(ByVal value As Integer)
                _x2 = value
                Changed()
            End Set
        End Property

        Public Property Y2() As Integer
            Get
                Return _y2
            End Get
            Set(ByVal value As Integer)
                _y2 = value
                Changed()
            End Set
        End Property

        Friend Overrides Sub Draw(ByVal g As Graphics)
            Using pen As New Pen(BorderColor, BorderWidth)
                g.DrawLine(pen, _x1, _y1, _x2, _y2)
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' An ellipse in the rectangle Location/Size, filled with BackColor when BackStyle is Opaque and
    ''' outlined with BorderColor.
    ''' </summary>
    Public Class OvalShape
        Inherits Shape

        Public Property Location As Point
        Public Property Size As Size = New Size(75, 23)
        Public Property BackColor As Color = SystemColors.Control
        Public Property BackStyle As BackStyle = BackStyle.Transparent
        ''' <summary>Colour of a fill pattern; the program sets no pattern, so it is not drawn.</summary>
        Public Property FillColor As Color = Color.Black

        Friend Overrides Sub Draw(ByVal g As Graphics)
            Dim box As New Rectangle(Location, Size)
            If BackStyle = BackStyle.Opaque Then
                Using brush As New SolidBrush(BackColor)
                    g.FillEllipse(brush, box)
                End Using
            End If
            Using pen As New Pen(BorderColor, BorderWidth)
                g.DrawEllipse(pen, box)
            End Using
        End Sub
    End Class

    ''' <summary>The shapes of a ShapeContainer; the first one is drawn on top.</summary>
    Public Class ShapeCollection
        Private ReadOnly _owner As ShapeContainer
        Private ReadOnly _items As New List(Of Shape)

        Friend Sub New(ByVal owner As ShapeContainer)
            _owner = owner
        End Sub

        Public Sub Add(ByVal value As Shape)
            _items.Add(value)
            value.Owner = _owner
            _owner.ShapeChanged()
        End Sub

        Public Sub AddRange(ByVal shapes As Shape())
            For Each s As Shape In shapes
                Add(s)
            Next
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Shape
            Get
                Return _items(index)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return _items.Count
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Holds shapes and paints them on its parent at its own Location. It never shows a window of
    ''' its own, so it covers none of the parent's controls.
    ''' </summary>
    Public Class ShapeContainer
        Inherits Control

        Private _parent As Control

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.Selectable, False)
            TabStop = False
            Visible = False
        End Sub

        Public ReadOnly Property Shapes As ShapeCollection

        Friend Sub ShapeChanged()
            If _parent IsNot Nothing Then _parent.Invalidate()
        End Sub

        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            If _parent IsNot Nothing Then RemoveHandler _parent.Paint, AddressOf ParentPaint
            _parent = Parent
            If _parent IsNot Nothing Then AddHandler _parent.Paint, AddressOf ParentPaint
            MyBase.OnParentChanged(e)
        End Sub

        Private Sub ParentPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
            Dim state As Drawing2D.GraphicsState = e.Graphics.Save()
            e.Graphics.TranslateTransform(Left, Top)
            ' The last shape first, so that the first one ends up on top.
            For i As Integer = Shapes.Count - 1 To 0 Step -1
                If Shapes(i).Visible Then Shapes(i).Draw(e.Graphics)
            Next
            e.Graphics.Restore(state)
        End Sub
    End Class

End Namespace
