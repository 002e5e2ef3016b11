' Stand-in for Microsoft.VisualBasic.PowerPacks (not to be had here): the shape container and the
' oval, rectangle and line shapes that the forms' designers place as decoration, with only the
' members they set. The container paints its shapes behind the form's other controls.
Imports System.Drawing.Drawing2D

Namespace Microsoft.VisualBasic.PowerPacks

    ''' <summary>
    ''' PowerPacks' FillStyle also has many hatch and percent patterns, but this stub keeps only
    ''' these three.
    ''' </summary>
    Public Enum FillStyle
        Transparent
        Solid
        DiagonalCross
    End Enum

    ''' <summary>
    ''' PowerPacks' FillGradientStyle also has Horizontal, Vertical and ForwardDiagonal, but this
    ''' stub keeps only these three.
    ''' </summary>
    Public Enum FillGradientStyle
        None
        Central
        BackwardDiagonal
    End Enum

    Public MustInherit Class Shape
        Public Property Name As String
        Public Property BorderColor As Color = Color.Black
        Public Property BorderStyle As DashStyle = DashStyle.Solid

        Friend MustOverride Sub Paint(ByVal g As Graphics)

        Protected Sub DrawBorder(ByVal g As Graphics, ByVal draw As Action(Of Pen))
            ' A custom dash style has no pattern set here, so no border is drawn.
            If BorderStyle = DashStyle.Custom Then Return
            Using p As New Pen(BorderColor)
                p.DashStyle = BorderStyle
                draw(p)
            End Using
        End Sub
    End Class

    Public MustInherit Class SimpleShape
        Inherits Shape
        Public Property Location As Point
        Public Property Size As Size
        Public Property FillColor As Color = Color.Transparent
        Public Property FillGradientColor As Color = Color.Transparent
        Public Property FillStyle As FillStyle = FillStyle.Transparent
        Public Property FillGradientStyle As FillGradientStyle = FillGradientStyle.None

        Protected ReadOnly Property Bounds As Rectangle
            Get
                Return New Rectangle(Location, Size)
            End Get
        End Property

        Protected MustOverride Function Outline() As GraphicsPath

        Friend Overrides Sub Paint(ByVal g As Graphics)
            If Size.Width <= 0 OrElse Size.Height <= 0 Then Return
            Using path As GraphicsPath = Outline(), brush As Brush = MakeBrush(path)
                If brush IsNot Nothing Then g.FillPath(brush, path)
                DrawBorder(g, Sub(p) g.DrawPath(p, path))
            End Using
        End Sub

        Private Function MakeBrush(ByVal path As GraphicsPath) As Brush
            Select Case FillGradientStyle
                Case FillGradientStyle.Central
                    Dim b As New PathGradientBrush(path)
                    b.CenterColor = FillGradientColor
                    b.SurroundColors = New Color() {FillColor}
                    Return b
                Case FillGradientStyle.BackwardDiagonal
                    Return New LinearGradientBrush(Bounds, FillColor, FillGradientColor, LinearGradientMode.BackwardDiagonal)
            End Select
            Select Case FillStyle
                Case FillStyle.Solid
                    Return New SolidBrush(FillColor)
                Case FillStyle.DiagonalCross
                    Return New HatchBrush(HatchStyle.DiagonalCross, FillColor, Color.Transparent)
            End Select
            Return Nothing
        End Function
    End Class

    Public Class OvalShape
        Inherits SimpleShape
        Protected Overrides Function Outline() As GraphicsPath
            Dim p As New GraphicsPath
            p.AddEllipse(Bounds)
            Return p
        End Function
    End Class

    Public Class RectangleShape
        Inherits SimpleShape
        Protected Overrides Function Outline() As GraphicsPath
            Dim p As New GraphicsPath
            p.AddRectangle(Bounds)
            Return p
        End Function
    End Class

    Public Class LineShape
        Inherits Shape
        Public Property X1 As Integer
        Public Property Y1 As Integer
        Public Property X2 As Integer
        Public Property Y2 As Integer

        Friend Overrides Sub Paint(ByVal g As Graphics)
            DrawBorder(g, Sub(p) g.DrawLine(p, X1, Y1, X2, Y2))
        End Sub
    End Class

    Public Class ShapeCollection
        Private ReadOnly owner As Control
        Private ReadOnly items As New List(Of Shape)

        Friend Sub New(ByVal owner As Control)
            Me.owner = owner
        End Sub

        Public Sub AddRange(ByVal shapes() As Shape)
            items.AddRange(shapes)
            owner.Invalidate()
        End Sub

        Friend ReadOnly Property All As IEnumerable(Of Shape)
            Get
                Return items
            End Get
        End Property
    End Class

    Public Class ShapeContainer
        Inherits UserControl

        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.OptimizedDoubleBuffer, True)
            BackColor = Color.Transparent
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
            For Each s As Shape In Shapes.All
                s.Paint(e.Graphics)
            Next
        End Sub
    End Class

End Namespace
