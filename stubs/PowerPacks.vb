' Stand-in for Microsoft.VisualBasic.PowerPacks (line and shape controls), which can't be had here.
' Only the members the program calls. The container sits on a PictureBox and draws its shapes
' over the picture box's own painting, so the picture shows through and every mouse event goes
' to the PictureBox, which does all hit-testing itself.
Imports System.Drawing.Drawing2D

Namespace Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' Only Transparent and Solid exist in this stub, and SimpleShape.Paint fills only for Solid;
    ''' the PowerPacks FillStyle also offers hatch patterns, which this stub cannot draw.
    ''' </summary>
    Public Enum FillStyle
        Transparent = 0
        Solid = 1
    End Enum

    Public Class ShapeCollection
        Private ReadOnly listShapes As New List(Of Shape)
        Private ReadOnly containerOwner As ShapeContainer

        Friend Sub New(ByVal containerParent As ShapeContainer)
            containerOwner = containerParent
        End Sub

        Friend ReadOnly Property Items As List(Of Shape)
            Get
                Return listShapes
            End Get
        End Property

        Public Sub Add(ByVal shapeNew As Shape)
            shapeNew.Parent = containerOwner
        End Sub

        Public Sub Remove(ByVal shapeOld As Shape)
            If listShapes.Contains(shapeOld) Then shapeOld.Parent = Nothing
        End Sub
    End Class

    ''' <summary>Holds shapes and paints them on the parent PictureBox, after its image.</summary>
    Public Class ShapeContainer
        Inherits Control
        Private ReadOnly colShapes As ShapeCollection
        Private ctlHost As Control

        Public Sub New()
            colShapes = New ShapeCollection(Me)
            Size = New Size(0, 0)
        End Sub

        Public ReadOnly Property Shapes As ShapeCollection
            Get
                Return colShapes
            End Get
        End Property

        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            MyBase.OnParentChanged(e)
            If ctlHost IsNot Nothing Then RemoveHandler ctlHost.Paint, AddressOf HostPaint
            ctlHost = Parent
            If ctlHost IsNot Nothing Then
                AddHandler ctlHost.Paint, AddressOf HostPaint
                ctlHost.Invalidate()
            End If
        End Sub

        Private Sub HostPaint(ByVal sender As Object, ByVal e As PaintEventArgs)
            For Each shapeItem As Shape In colShapes.Items.ToArray()
                If shapeItem.Visible Then shapeItem.Paint(e.Graphics)
            Next
        End Sub

        Friend Sub Redraw()
            If ctlHost IsNot Nothing Then ctlHost.Invalidate()
        End Sub
    End Class

    ''' <summary>What the three shapes share: border style, visibility and z-order in the container.</summary>
    Public MustInherit Class Shape
        Private containerParent As ShapeContainer
        Private colorBorder As Color = Color.Black
        Private styleBorder As DashStyle = DashStyle.Solid
        Private iBorderWidth As Integer = 1
        Private bVisible As Boolean = True

        ''' <summary>
        ''' Enabled is stored but nothing in this stub reads it, so a disabled shape behaves like an
        ''' enabled one; in PowerPacks, Enabled decides whether the shape responds to user
        ''' interaction.
        ''' </summary>
        Public Property Enabled As Boolean = True

        Public Property Parent As ShapeContainer
            Get
                Return containerParent
            End Get
            Set(ByVal value As ShapeContainer)
                If containerParent IsNot Nothing Then
                    containerParent.Shapes.Items.Remove(Me)
                    containerParent.Redraw()
                End If
                containerParent = value
                If value IsNot Nothing Then
                    value.Shapes.Items.Add(Me)
                    value.Redraw()
                End If
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return colorBorder
            End Get
            Set(ByVal value As Color)
                colorBorder = value
                Changed()
            End Set
        End Property

        Public Property BorderStyle As DashStyle
            Get
                Return styleBorder
            End Get
            Set(ByVal value As DashStyle)
                styleBorder = value
                Changed()
            End Set
        End Property

        Public Property BorderWidth As Integer
            Get
                Return iBorderWidth
            End Get
            Set(ByVal value As Integer)
                iBorderWidth = value
                Changed()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return bVisible
            End Get
            Set(ByVal value As Boolean)
                bVisible = value
                Changed()
            End Set
        End Property

        Public Sub BringToFront()
            MoveInList(True)
        End Sub

        Public Sub SendToBack()
            MoveInList(False)
        End Sub

        Private Sub MoveInList(ByVal bToFront As Boolean)
            If containerParent Is Nothing Then Exit Sub
            Dim listShapes As List(Of Shape) = containerParent.Shapes.Items
            listShapes.Remove(Me)
            If bToFront Then listShapes.Add(Me) Else listShapes.Insert(0, Me)
            Changed()
        End Sub

        Protected Sub Changed()
            If containerParent IsNot Nothing Then containerParent.Redraw()
        End Sub

        Protected Function MakePen() As Pen
            Dim penBorder As New Pen(colorBorder, iBorderWidth)
            penBorder.DashStyle = styleBorder
            Return penBorder
        End Function

        ''' <summary>
        ''' Shapes in this stub raise no events of their own, whereas PowerPacks shapes have their
        ''' own Click and mouse events.
        ''' </summary>
        Friend MustOverride Sub Paint(ByVal g As Graphics)
    End Class

    ''' <summary>A rectangle given by Left, Top, Width and Height, outlined and optionally filled.</summary>
    Public MustInherit Class SimpleShape
        Inherits Shape
        Private rectBounds As New Rectangle(0, 0, 75, 23)
        Private colorFill As Color = Color.Transparent
        Private styleFill As FillStyle = FillStyle.Transparent

        Public Property Left As Integer
            Get
                Return rectBounds.X
            End Get
            Set(ByVal value As Integer)
                rectBounds.X = value
                Changed()
            End Set
        End Property

        Public Property Top As Integer
            Get
                Return rectBounds.Y
            End Get
            Set(ByVal value As Integer)
                rectBounds.Y = value
                Changed()
            End Set
        End Property

        Public Property Width As Integer
            Get
                Return rectBounds.Width
            End Get
            Set(ByVal value As Integer)
                rectBounds.Width = value
                Changed()
            End Set
        End Property

        Public Property Height As Integer
            Get
                Return rectBounds.Height
            End Get
            Set(ByVal value As Integer)
                rectBounds.Height = value
                Changed()
            End Set
        End Property

        Public Property Location As Point
            Get
                Return rectBounds.Location
            End Get
            Set(ByVal value As Point)
                rectBounds.Location = value
                Changed()
            End Set
        End Property

        Public Property Size As Size
            Get
                Return rectBounds.Size
            End Get
            Set(ByVal value As Size)
                rectBounds.Size = value
                Changed()
            End Set
        End Property

        Public Property FillColor As Color
            Get
                Return colorFill
            End Get
            Set(ByVal value As Color)
                colorFill = value
                Changed()
            End Set
        End Property

        Public Property FillStyle As FillStyle
            Get
                Return styleFill
            End Get
            Set(ByVal value As FillStyle)
                styleFill = value
                Changed()
            End Set
        End Property

        Friend Overrides Sub Paint(ByVal g As Graphics)
            Dim rectDraw As New Rectangle(rectBounds.X, rectBounds.Y, Math.Max(rectBounds.Width - 1, 0), Math.Max(rectBounds.Height - 1, 0))
            If styleFill = FillStyle.Solid Then
                Using brushFill As New SolidBrush(colorFill)
                    PaintFill(g, brushFill, rectDraw)
                End Using
            End If
            Using penBorder As Pen = MakePen()
                PaintBorder(g, penBorder, rectDraw)
            End Using
        End Sub

        Protected MustOverride Sub PaintFill(ByVal g As Graphics, ByVal brushFill As Brush, ByVal rectDraw As Rectangle)
        Protected MustOverride Sub PaintBorder(ByVal g As Graphics, ByVal penBorder As Pen, ByVal rectDraw As Rectangle)
    End Class

    Public Class RectangleShape
        Inherits SimpleShape

        Protected Overrides Sub PaintFill(ByVal g As Graphics, ByVal brushFill As Brush, ByVal rectDraw As Rectangle)
            g.FillRectangle(brushFill, rectDraw.X, rectDraw.Y, rectDraw.Width + 1, rectDraw.Height + 1)
        End Sub

        Protected Overrides Sub PaintBorder(ByVal g As Graphics, ByVal penBorder As Pen, ByVal rectDraw As Rectangle)
            g.DrawRectangle(penBorder, rectDraw)
        End Sub
    End Class

    Public Class OvalShape
        Inherits SimpleShape

        Protected Overrides Sub PaintFill(ByVal g As Graphics, ByVal brushFill As Brush, ByVal rectDraw As Rectangle)
            g.FillEllipse(brushFill, rectDraw)
        End Sub

        Protected Overrides Sub PaintBorder(ByVal g As Graphics, ByVal penBorder As Pen, ByVal rectDraw As Rectangle)
            g.DrawEllipse(penBorder, rectDraw)
        End Sub
    End Class

    ''' <summary>A line from (X1, Y1) to (X2, Y2) in the container's coordinates.</summary>
    Public Class LineShape
        Inherits Shape
        Private iX1, iY1, iX2, iY2 As Integer

        Public Property X1 As Integer
            Get
                Return iX1
            End Get
            Set(ByVal value As Integer)
                iX1 = value
                Changed()
            End Set
        End Property

        Public Property Y1 As Integer
            Get
                Return iY1
            End Get
            Set(ByVal value As Integer)
                iY1 = value
                Changed()
            End Set
        End Property

        Public Property X2 As Integer
            Get
                Return iX2
            End Get
            Set(ByVal value As Integer)
                iX2 = value
                Changed()
            End Set
        End Property

        Public Property Y2 As Integer
            Get
                Return iY2
            End Get
            Set(ByVal value As Integer)
                iY2 = value
                Changed()
            End Set
        End Property

        Friend Overrides Sub Paint(ByVal g As Graphics)
            Using penBorder As Pen = MakePen()
                g.DrawLine(penBorder, iX1, iY1, iX2, iY2)
            End Using
        End Sub
    End Class

End Namespace
