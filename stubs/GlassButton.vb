' Stand-in for the EnhancedGlassButton control library, which no package registry serves:
' a Button that paints itself as a rounded glass button in its own colours.
Imports System.Drawing
Imports System.Drawing.Drawing2D

Namespace Global.EnhancedGlassButton

    Public Class GlassButton
        Inherits Button

        ''' <summary>
        ''' Only hovering is tracked and the glow shows at once, so this stub has no pressed look
        ''' and no fade, unlike the library's button, which animates its glow.
        ''' </summary>
        Private hovered As Boolean

        Public Property CornerRadius As Integer = 8
        Public Property GlowColor As Color = Color.White
        Public Property InnerBorderColor As Color = Color.Black
        Public Property ShineColor As Color = Color.White

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
            hovered = True
            Invalidate()
            MyBase.OnMouseEnter(e)
        End Sub

        Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
            hovered = False
            Invalidate()
            MyBase.OnMouseLeave(e)
        End Sub

        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            Region = New Region(RoundedRectangle(New Rectangle(0, 0, Width, Height), CornerRadius))
            MyBase.OnSizeChanged(e)
        End Sub

        ''' <summary>
        ''' MyBase.OnPaint is not called, so handlers of the Paint event never run for this button,
        ''' unlike a standard Button.
        ''' </summary>
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim bounds As New Rectangle(0, 0, Width - 1, Height - 1)
            If bounds.Width < 2 OrElse bounds.Height < 2 Then Return
            Using body As GraphicsPath = RoundedRectangle(bounds, CornerRadius)
                Using fill As New SolidBrush(If(Enabled, BackColor, Color.FromArgb(160, BackColor)))
                    g.FillPath(fill, body)
                End Using
                If hovered AndAlso Enabled Then
                    Using glow As New PathGradientBrush(body)
                        glow.CenterColor = Color.FromArgb(160, GlowColor)
                        glow.SurroundColors = New Color() {Color.FromArgb(0, GlowColor)}
                        g.FillPath(glow, body)
                    End Using
                End If
                Dim upper As New Rectangle(1, 1, Width - 3, Math.Max(1, Height \ 2 - 1))
                Using shinePath As GraphicsPath = RoundedRectangle(upper, Math.Max(1, CornerRadius - 1))
                    Using shine As New LinearGradientBrush(upper, Color.FromArgb(180, ShineColor), Color.FromArgb(40, ShineColor), LinearGradientMode.Vertical)
                        g.FillPath(shine, shinePath)
                    End Using
                End Using
                Using inner As New Pen(InnerBorderColor)
                    g.DrawPath(inner, body)
                End Using
            End Using
            Dim textArea As Rectangle = ClientRectangle
            If Image IsNot Nothing Then
                ' The image always sits six pixels from the left edge and ImageAlign is ignored,
                ' unlike a standard Button, which places its image by ImageAlign.
                g.DrawImage(Image, 6, (Height - Image.Height) \ 2, Image.Width, Image.Height)
                textArea = New Rectangle(Image.Width + 6, 0, Width - Image.Width - 6, Height)
            End If
            TextRenderer.DrawText(g, Text, Font, textArea, If(Enabled, ForeColor, SystemColors.GrayText), TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.WordBreak)
        End Sub

        Friend Shared Function RoundedRectangle(ByVal bounds As Rectangle, ByVal radius As Integer) As GraphicsPath
            Dim path As New GraphicsPath()
            Dim diameter As Integer = Math.Max(1, Math.Min(radius * 2, Math.Min(bounds.Width, bounds.Height)))
            path.AddArc(bounds.X, bounds.Y, diameter, diameter, 180, 90)
            path.AddArc(bounds.Right - diameter, bounds.Y, diameter, diameter, 270, 90)
            path.AddArc(bounds.Right - diameter, bounds.Bottom - diameter, diameter, diameter, 0, 90)
            path.AddArc(bounds.X, bounds.Bottom - diameter, diameter, diameter, 90, 90)
            path.CloseFigure()
            Return path
        End Function

    End Class

End Namespace
