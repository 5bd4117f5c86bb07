' Gives plain labels a gradient, glowing look by laying a gLabel over each one, copying its
' position, size, font, alignment and text. Two overloads do this for a form or a panel. The
' originals stay in place underneath. New labels are gathered in a Collection and added only after
' the scan, so that the Controls collection is not changed while it is being enumerated.
Imports gLabel

Module modLabels

    Public Sub ConvertToGLabel(ByVal f As Form)
        Dim ctl As Control
        Dim lg As gLabel.gLabel
        Dim lgc As New Collection
        Dim gl As gLabel.cBlendItems
        Dim lbl As Label
        ' Only direct children of the form are scanned; labels inside a panel need the panel
        ' overload.
        For Each ctl In f.Controls
            If TypeOf ctl Is Label Then
                lbl = ctl
                lg = New gLabel.gLabel
                With lg
                    .Top = ctl.Top
                    .Left = ctl.Left
                    .Width = ctl.Width
                    .Height = ctl.Height
                    .Font = ctl.Font
                    .TextAlign = lbl.TextAlign
                    .GlowColor = Color.White
                    .Glow = 3
                    .BackColor = Color.Transparent
                    .Text = lbl.Text
                    .ForeColor = Color.Black
                    .FillType = gLabel.gLabel.eFillType.Gradient
                    .FeatherState = False
                    .FillTypeLinear = Drawing2D.LinearGradientMode.Vertical
                    .BorderWidth = 1
                    ' Three blend stops run top to bottom: AliceBlue at 0, white from 0.5 to 1, so
                    ' only the upper half shades.
                    gl = New cBlendItems
                    ' ReDim (2) creates three entries, indexes 0 to 2.
                    ReDim gl.iColor(2)
                    ReDim gl.iPoint(2)
                    gl.iColor(0) = Color.AliceBlue : gl.iPoint(0) = 0.0F
                    gl.iColor(1) = Color.White : gl.iPoint(1) = 0.5F
                    gl.iColor(2) = Color.White : gl.iPoint(2) = 1.0F
                    .ForeColorBlend = gl
                End With
                lgc.Add(lg)
            End If
        Next
        For Each lg In lgc
            f.Controls.Add(lg)
            ' BringToFront puts the new label above the original it copies, hiding it.
            lg.BringToFront()
        Next
    End Sub
    Public Sub ConvertToGLabel(ByVal pan As Panel)
        Dim ctl As Control
        Dim lg As gLabel.gLabel
        Dim lgc As New Collection
        Dim gl As gLabel.cBlendItems
        Dim lbl As Label
        For Each ctl In pan.Controls
            ' Unlike the form overload, this check skips controls that are already gLabels, so
            ' running it twice does not stack copies.
            If TypeOf ctl Is Label And Not TypeOf ctl Is gLabel.gLabel Then
                lbl = ctl
                lg = New gLabel.gLabel
                With lg
                    .Top = ctl.Top
                    .Left = ctl.Left
                    .Width = ctl.Width
                    .Height = ctl.Height
                    .Font = ctl.Font
                    .TextAlign = lbl.TextAlign
                    .GlowColor = Color.White
                    .Glow = 3
                    .BackColor = Color.Transparent
                    .Text = lbl.Text
                    .ForeColor = Color.Black
                    .FillType = gLabel.gLabel.eFillType.Gradient
                    .FeatherState = False
                    .FillTypeLinear = Drawing2D.LinearGradientMode.Vertical
                    .BorderWidth = 1
                    ' The blend is the same three-stop AliceBlue-to-white blend used by the form
                    ' overload.
                    gl = New cBlendItems
                    ReDim gl.iColor(2)
                    ReDim gl.iPoint(2)
                    gl.iColor(0) = Color.AliceBlue : gl.iPoint(0) = 0.0F
                    gl.iColor(1) = Color.White : gl.iPoint(1) = 0.5F
                    gl.iColor(2) = Color.White : gl.iPoint(2) = 1.0F
                    .ForeColorBlend = gl
                End With
                lgc.Add(lg)
            End If
        Next
        For Each lg In lgc
            pan.Controls.Add(lg)
            lg.BringToFront()
        Next
    End Sub
End Module
