' Stand-in for the Visual Basic PowerPacks shapes (not to be had here): a container control that
' paints its oval and rectangle shapes and hands mouse presses to the shape under the pointer.
' Only the members that MPUTest uses.
Namespace Global.Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' Only Transparent and Solid exist here. The PowerPacks enum also has hatch patterns.
    ''' </summary>
    Public Enum FillStyle
        Transparent
        Solid
    End Enum

    Public MustInherit Class Shape
        Friend Container As ShapeContainer
        Private _location As Point
        Private _size As Size = New Size(75, 23)
        Private _fillStyle As FillStyle = FillStyle.Transparent
        Private _fillColor As Color = Color.Transparent
        Public Property Name As String
        Public Event MouseDown As MouseEventHandler
        Public Event MouseUp As MouseEventHandler

        Public Property Location As Point
            Get
                Return _location
            End Get
            Set(value As Point)
                _location = value
                Neuzeichnen()
            End Set
        End Property
        Public Property Size As Size
            Get
                Return _size
            End Get
            Set(value As Size)
                _size = value
                Neuzeichnen()
            End Set
        End Property
        Public Property FillStyle As FillStyle
            Get
                Return _fillStyle
            End Get
            Set(value As FillStyle)
                _fillStyle = value
                Neuzeichnen()
            End Set
        End Property
        Public Property FillColor As Color
            Get
                Return _fillColor
            End Get
            Set(value As Color)
                _fillColor = value
                Neuzeichnen()
            End Set
        End Property

        Friend ReadOnly Property Bounds As Rectangle
            Get
                Return New Rectangle(_location, _size)
            End Get
        End Property

        Private Sub Neuzeichnen()
            If Container IsNot Nothing Then Container.Invalidate()
        End Sub

        Friend MustOverride Sub Zeichnen(g As Graphics)

        Friend Sub Fuellen(g As Graphics, fuellung As Action(Of Brush))
            If _fillStyle = FillStyle.Solid Then
                Using b As New SolidBrush(_fillColor)
                    fuellung(b)
                End Using
            End If
        End Sub

        Friend Sub MausGedrueckt(e As MouseEventArgs)
            RaiseEvent MouseDown(Me, e)
        End Sub
        Friend Sub MausLosgelassen(e As MouseEventArgs)
            RaiseEvent MouseUp(Me, e)
        End Sub
    End Class

    Public Class OvalShape
        Inherits Shape
        Friend Overrides Sub Zeichnen(g As Graphics)
            Fuellen(g, Sub(b) g.FillEllipse(b, Bounds))
            ' The border is always drawn black and one pixel wide. The PowerPacks BorderColor,
            ' BorderWidth and BorderStyle properties do not exist here.
            g.DrawEllipse(Pens.Black, Bounds)
        End Sub
    End Class

    Public Class RectangleShape
        Inherits Shape
        Friend Overrides Sub Zeichnen(g As Graphics)
            Fuellen(g, Sub(b) g.FillRectangle(b, Bounds))
            g.DrawRectangle(Pens.Black, Bounds)
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits List(Of Shape)
        Private ReadOnly _container As ShapeContainer
        Friend Sub New(container As ShapeContainer)
            _container = container
        End Sub
        Public Overloads Sub AddRange(shapes As Shape())
            For Each s In shapes
                s.Container = _container
            Next
            MyBase.AddRange(shapes)
            _container.Invalidate()
        End Sub
    End Class

    Public Class ShapeContainer
        Inherits Control
        Private _gedrueckt As Shape
        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            Dock = DockStyle.Fill
            DoubleBuffered = True
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' The first shape of the list lies on top, so the list is painted from its end.
            For i = Shapes.Count - 1 To 0 Step -1
                Shapes(i).Zeichnen(e.Graphics)
            Next
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            _gedrueckt = Shapes.FirstOrDefault(Function(s) s.Bounds.Contains(e.Location))
            If _gedrueckt IsNot Nothing Then _gedrueckt.MausGedrueckt(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            If _gedrueckt IsNot Nothing Then _gedrueckt.MausLosgelassen(e)
            _gedrueckt = Nothing
        End Sub
    End Class
End Namespace
