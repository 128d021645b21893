' Stand-in for the BlueActivity control library, which no package registry serves:
' a Panel that paints a gradient of colours with their alpha, with rounded corners and a border.
Imports System.Drawing
Imports System.Drawing.Drawing2D

Namespace Global.BlueActivity.Controls

    <Flags()> _
    Public Enum Corner
        None = 0
        TopLeft = 1
        TopRight = 2
        BottomLeft = 4
        BottomRight = 8
    End Enum

    Public Enum ImagePosition
        MiddleCenter
    End Enum

    Public Class ColorWithAlpha
        Public Property Alpha As Integer = 255
        Public Property Color As Color = Color.White
        Public Property Parent As Control
    End Class

    Public Class AlphaGradientPanel
        Inherits Panel

        Public ReadOnly Property Colors As New List(Of ColorWithAlpha)
        Public Property Border As Boolean
        Public Property BorderColor As Color = SystemColors.ActiveBorder
        Public Property ContentPadding As Padding
        Public Property CornerRadius As Integer = 10
        Public Property Corners As Corner = CType(15, Corner)
        Public Property Gradient As Boolean = True
        Public Property GradientMode As LinearGradientMode = LinearGradientMode.Vertical
        Public Property GradientOffset As Single = 1.0!
        Public Property GradientSize As Size
        Public Property GradientWrapMode As WrapMode = WrapMode.Tile
        Public Property Grayscale As Boolean
        ''' <summary>
        ''' Image, ImageAlpha, ImagePadding, ImagePosition and ImageSize are only stored here, since
        ''' OnPaint in this stub never draws an image, while the library's panel does draw its
        ''' Image.
        ''' </summary>
        Public Property Image As Image
        Public Property ImageAlpha As Integer = 75
        Public Property ImagePadding As Padding
        Public Property ImagePosition As ImagePosition = ImagePosition.MiddleCenter
        Public Property ImageSize As Size
        Public Property Rounded As Boolean

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            If Width < 2 OrElse Height < 2 OrElse Colors.Count = 0 Then Return
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim bounds As New Rectangle(0, 0, Width - 1, Height - 1)
            Using outline As GraphicsPath = RoundedOutline(bounds)
                Dim first As Color = Color.FromArgb(Colors(0).Alpha, Colors(0).Color)
                If Gradient AndAlso Colors.Count > 1 Then
                    Using fill As New LinearGradientBrush(bounds, first, first, GradientMode)
                        Dim blend As New ColorBlend(Colors.Count)
                        For i As Integer = 0 To Colors.Count - 1
                            blend.Colors(i) = Color.FromArgb(Colors(i).Alpha, Colors(i).Color)
                            blend.Positions(i) = CSng(i) / (Colors.Count - 1)
                        Next
                        fill.InterpolationColors = blend
                        g.FillPath(fill, outline)
                    End Using
                Else
                    Using fill As New SolidBrush(first)
                        g.FillPath(fill, outline)
                    End Using
                End If
                If Border Then
                    Using pen As New Pen(BorderColor)
                        g.DrawPath(pen, outline)
                    End Using
                End If
            End Using
        End Sub

        Private Function RoundedOutline(ByVal bounds As Rectangle) As GraphicsPath
            Dim path As New GraphicsPath()
            Dim diameter As Integer = Math.Min(CornerRadius * 2, Math.Min(bounds.Width, bounds.Height))
            If Not Rounded OrElse diameter < 1 Then
                path.AddRectangle(bounds)
                Return path
            End If
            If (Corners And Corner.TopLeft) <> 0 Then path.AddArc(bounds.X, bounds.Y, diameter, diameter, 180, 90) Else path.AddLine(bounds.X, bounds.Y, bounds.X, bounds.Y)
            If (Corners And Corner.TopRight) <> 0 Then path.AddArc(bounds.Right - diameter, bounds.Y, diameter, diameter, 270, 90) Else path.AddLine(bounds.Right, bounds.Y, bounds.Right, bounds.Y)
            If (Corners And Corner.BottomRight) <> 0 Then path.AddArc(bounds.Right - diameter, bounds.Bottom - diameter, diameter, diameter, 0, 90) Else path.AddLine(bounds.Right, bounds.Bottom, bounds.Right, bounds.Bottom)
            If (Corners And Corner.BottomLeft) <> 0 Then path.AddArc(bounds.X, bounds.Bottom - diameter, diameter, diameter, 90, 90) Else path.AddLine(bounds.X, bounds.Bottom, bounds.X, bounds.Bottom)
            path.CloseFigure()
            Return path
        End Function

    End Class

End Namespace
