' Stand-in for the outside gLabel control library (no registry serves it): a Label that paints its
' Text with a glow, a blended fill and an outline, with only the members this program sets.
Imports System.Drawing.Drawing2D

Namespace Global.gLabel

    Public Class cBlendItems
        Public iColor() As Color
        Public iPoint() As Single
    End Class

    Public Class gLabel
        Inherits Label

        Public Enum eFillType
            Linear
            Gradient
        End Enum

        Public GlowColor As Color = Color.White
        Public Glow As Integer
        Public FillType As eFillType
        Public FeatherState As Boolean
        Public FillTypeLinear As LinearGradientMode
        Public BorderWidth As Single
        Public ForeColorBlend As cBlendItems
        Public MouseOver As Boolean
        Public PulseSpeed As Integer

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim area As Rectangle = ClientRectangle
            If area.Width <= 0 OrElse area.Height <= 0 Then Exit Sub
            g.SmoothingMode = SmoothingMode.AntiAlias
            Dim format As New StringFormat
            Dim column As Integer = CInt(Math.Log(TextAlign, 2)) Mod 4
            Dim row As Integer = CInt(Math.Log(TextAlign, 2)) \ 4
            format.Alignment = CType(column, StringAlignment)
            format.LineAlignment = CType(row, StringAlignment)
            Using textPath As New GraphicsPath
                textPath.AddString(Text, Font.FontFamily, Font.Style, g.DpiY * Font.SizeInPoints / 72, area, format)
                For spread As Integer = Glow To 1 Step -1
                    Using halo As New Pen(Color.FromArgb(255 \ (spread + 1), GlowColor), spread * 2)
                        halo.LineJoin = LineJoin.Round
                        g.DrawPath(halo, textPath)
                    End Using
                Next
                Dim fill As Brush = New SolidBrush(ForeColor)
                If ForeColorBlend IsNot Nothing AndAlso ForeColorBlend.iColor IsNot Nothing AndAlso ForeColorBlend.iColor.Length > 1 Then
                    Dim linear As New LinearGradientBrush(area, ForeColorBlend.iColor(0), ForeColorBlend.iColor(ForeColorBlend.iColor.Length - 1), FillTypeLinear)
                    Dim blend As New ColorBlend(ForeColorBlend.iColor.Length)
                    blend.Colors = ForeColorBlend.iColor
                    blend.Positions = ForeColorBlend.iPoint
                    linear.InterpolationColors = blend
                    fill = linear
                End If
                g.FillPath(fill, textPath)
                fill.Dispose()
                If BorderWidth > 0 Then
                    Using outline As New Pen(ForeColor, BorderWidth)
                        g.DrawPath(outline, textPath)
                    End Using
                End If
            End Using
        End Sub
    End Class
End Namespace
