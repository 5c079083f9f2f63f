' Draws a vertical level gauge as a WinForms control that fills from the bottom upward in
' proportion to a value within a minimum–maximum range. The fill color is a blend between a start
' color and an end color. The Paint handler calls the drawing helpers in a fixed layer order:
' rounded background, top and bottom shading bands, the fill, optional side highlight strips, the
' inner glow and then the outer border, with each rounded outline built by RoundedRectProg. Value,
' range and colors live in private fields that are assigned only by the Set methods, and each of
' those methods calls Invalidate so the next paint shows the change. The DefaultEvent attribute
' makes ValueChanged the event the designer offers by default.
<System.ComponentModel.DefaultEvent("ValueChanged")> _
Partial Public Class LevelGauge

    ' -------------------------------------------------
    ' Private ProgressBar parts
    ' -------------------------------------------------

#Region "Private ProgressBar parts"

    ' -------------------------------------------------
    ' Private variables
    ' -------------------------------------------------

#Region "Private variables"

    ' Data
    Private cpbProgressBar As Integer = 0
    ''' <summary>
    ''' Bounds of the value range; SetValue rejects values outside them, and equal bounds form an
    ''' empty range in which no fill is drawn.
    ''' </summary>
    Private cpbMaximum As Integer = 100
    Private cpbMinimum As Integer = 0

    ' Appearance
    Private cpbColor1 As Color = Color.FromArgb(210, 0, 0)
    ''' <summary>
    ''' End color of the blend, reached when the value equals the maximum; the start color above it
    ''' is used at the minimum.
    ''' </summary>
    Private cpbColor2 As Color = Color.FromArgb(0, 211, 40)
    ''' <summary>
    ''' Despite its name, this is the highlight color that tints the right-hand strip in
    ''' Draw_Diamond.
    ''' </summary>
    Private cpbBorderColor As Color = Color.White
    ''' <summary>
    ''' Fills the rounded background area behind the fill.
    ''' </summary>
    Private cpbBackColor As Color = Color.FromArgb(201, 201, 201)

    ' Layout
    Private cpbStep As Boolean = True
    ''' <summary>
    ''' Semi-transparent white by default (alpha 150); it is read and written only through
    ''' GetOverlayColor and SetOverlayColor.
    ''' </summary>
    Private cpbTransparency As Color = Color.FromArgb(150, 255, 255, 255)

#End Region

    ' -------------------------------------------------
    ' Private functions
    ' -------------------------------------------------

#Region "Private functions"

    ' [ Color Blending ]

    Private Function ColorMix() As Color

        ' The colors are read through the public getters, so the blend always uses the current
        ' property values.
        Dim colorA As Color = GetStartColor()
        Dim colorB As Color = GetEndColor()

        Dim IntColorA As Integer
        Dim IntColorR As Integer
        Dim IntColorG As Integer
        Dim IntColorB As Integer

        Dim intAR As Integer
        Dim intRR As Integer
        Dim IntGR As Integer
        Dim intBR As Integer


        ' Holds the level fraction, which lies between 0 and 1 whenever the value is inside the
        ' range.
        Dim ReMultipli As Single

        ' The level is taken as a fraction of the range. Example: value 50, maximum 100, minimum 0
        ' gives 0.5. If maximum equals minimum the range is empty and the fraction is taken as 0.
        If cpbMaximum = cpbMinimum Then
            ReMultipli = 0
        Else
            ReMultipli = (cpbProgressBar - cpbMinimum) * 1.0! / (cpbMaximum - cpbMinimum)
        End If

        intAR = colorA.A
        intRR = colorA.R
        IntGR = colorA.G
        intBR = colorA.B

        IntColorA = colorB.A
        IntColorR = colorB.R
        IntColorG = colorB.G
        IntColorB = colorB.B

        ' Each channel is interpolated linearly from start to end. Example with the default colors
        ' at value 50 of 0..100: R = 210 - 210*0.5 = 105, G = 0 + 211*0.5 = 105.5, truncated by
        ' Fix to 105, and B = 20, which gives (255,105,105,20).
        IntColorA = CInt(Fix(Math.Abs(intAR - (intAR - IntColorA) * ReMultipli)))
        IntColorR = CInt(Fix(Math.Abs(intRR - (intRR - IntColorR) * ReMultipli)))
        IntColorG = CInt(Fix(Math.Abs(IntGR - (IntGR - IntColorG) * ReMultipli)))
        IntColorB = CInt(Fix(Math.Abs(intBR - (intBR - IntColorB) * ReMultipli)))

        ' Clamps each channel to 255; Math.Abs above already keeps the channels from going
        ' negative, so Color.FromArgb receives values in 0..255.
        If IntColorA > 255 Then IntColorA = 255
        If IntColorR > 255 Then IntColorR = 255
        If IntColorG > 255 Then IntColorG = 255
        If IntColorB > 255 Then IntColorB = 255

        Dim FinalColor As Color = Color.FromArgb(IntColorA, IntColorR, IntColorG, IntColorB)

        Return FinalColor

    End Function

    ' [ Check Is Control In Design mode? ]

    Private Function IsControlInDesignMode() As Boolean
        ' LicenseManager reports Designtime while a designer is creating the control, and Runtime
        ' otherwise.
        If System.ComponentModel.LicenseManager.UsageMode = System.ComponentModel.LicenseUsageMode.Designtime Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region

    ' -------------------------------------------------
    ' Private graphics functions
    ' -------------------------------------------------

#Region "Private graphics functions"

    ' [ Draw Background ]

    Private Sub Draw_Background(ByVal G As Graphics)

        ' Shrinking the width and height by one pixel keeps the right and bottom edges of the path
        ' inside the client area, so they are not clipped.
        Dim r As Rectangle = ClientRectangle

        r.Width -= 1
        r.Height -= 1

        Dim clip As Drawing2D.GraphicsPath = RoundedRectProg(r, CSng(2), CSng(2), CSng(2), CSng(2))

        Using br As New SolidBrush(cpbBackColor)
            G.FillPath(br, clip)
        End Using
        clip.Dispose()

    End Sub

    ' [ Draw Gradient ]

    Private Sub Draw_Gradient(ByVal G As Graphics)

        ' A 9-pixel band at the top shades from 30-alpha black to transparent, and a 10-pixel band
        ' at the bottom shades the other way, which gives the gauge a slight depth effect.
        Dim rect1 As New Rectangle(2, 2, Width - 5, CInt(9))
        Dim G1 As New Drawing2D.LinearGradientBrush(rect1, Color.FromArgb(CInt(30), CInt(0), CInt(0), CInt(0)), Color.Transparent, Drawing2D.LinearGradientMode.Vertical)
        G.FillRectangle(G1, rect1)
        G1.Dispose()

        Dim rect2 As New Rectangle(2, Height - 12, Width - 5, 10)
        Dim G2 As New Drawing2D.LinearGradientBrush(rect2, Color.Transparent, Color.FromArgb(CInt(20), CInt(0), CInt(0), CInt(0)), Drawing2D.LinearGradientMode.Vertical)
        G.FillRectangle(G2, rect2)
        G2.Dispose()

    End Sub

    ' [ Draw Fill ]

    Private Sub Draw_Fill(ByVal G As Graphics)

        ' The rectangle is inset by one pixel on the left and two on the right; only its Y and
        ' Height are recalculated from the value below.
        Dim r As New Rectangle(1, 2, Width - 3, Height - 3)

        ' An empty range would divide by zero, so the fill is skipped entirely.
        If cpbMaximum = cpbMinimum Then Exit Sub
        ' The fill grows upward from the bottom edge. Example with Height 100 and value 25 of
        ' 0..100: Height = 25 - 1 = 24 and Y = 75 + 1 = 76, so the fill covers the lower quarter.
        r.Height = CInt((Fix((((Me.cpbProgressBar - cpbMinimum) * 1.0F) / (cpbMaximum - cpbMinimum) * Me.Height) - 1)))
        r.Y = CInt((Fix(((cpbMaximum - cpbProgressBar) * 1.0F / (cpbMaximum - cpbMinimum)) * Me.Height) + 1))

        ' The fill color is recomputed on every paint, so it changes with the value.
        Using br As New SolidBrush(ColorMix())
            G.FillRectangle(br, r)
        End Using

    End Sub

    ' [ Draw Diamond ]

    Private Sub Draw_Diamond(ByVal G As Graphics)

        ' The left strip is 6 pixels wide with rounded top corners and fades from half-transparent
        ' white to transparent.
        Dim rect1 As New Rectangle(1, 2, 6, Height - 2)
        Dim path1 As Drawing2D.GraphicsPath = RoundedRectProg(rect1, CSng(2), CSng(2), CSng(0), CSng(0))

        ' The clip limits painting to the strip's path; it is reset afterwards so the later border
        ' layers are not clipped.
        G.SetClip(path1)
        Dim gc1 As New Drawing2D.LinearGradientBrush(rect1, Color.FromArgb(CInt(128), Color.White), Color.Transparent, Drawing2D.LinearGradientMode.Horizontal)
        G.FillPath(gc1, path1)
        G.ResetClip()
        gc1.Dispose()
        path1.Dispose()

        ' The right strip mirrors the left one with rounded bottom corners and fades from
        ' transparent to the highlight color at alpha 100.
        Dim rect2 As New Rectangle(Width - 8, 2, 6, Height - 2)
        Dim path2 As Drawing2D.GraphicsPath = RoundedRectProg(rect2, CSng(0), CSng(0), CSng(2), CSng(2))

        G.SetClip(path2)
        Dim gc2 As New Drawing2D.LinearGradientBrush(rect2, Color.Transparent, Color.FromArgb(CInt(100), cpbBorderColor), Drawing2D.LinearGradientMode.Horizontal)
        G.FillPath(gc2, path2)
        G.ResetClip()
        gc2.Dispose()
        path2.Dispose()

    End Sub

    ' [ Draw Border Glow ]

    Private Sub Draw_BorderGlow(ByVal G As Graphics)

        Dim r As Rectangle = ClientRectangle

        ' Insetting the rectangle by one pixel on each side places the faint white glow just
        ' inside the gray outer border drawn by Draw_Border.
        r.X += 1
        r.Y += 1
        r.Width -= 3
        r.Height -= 3

        Dim clip As Drawing2D.GraphicsPath = RoundedRectProg(r, CSng(2), CSng(2), CSng(2), CSng(2))

        Using pn As New Pen(Color.FromArgb(CInt(100), Color.White))
            G.DrawPath(pn, clip)
        End Using
        clip.Dispose()

    End Sub

    ' [ Draw Border ]

    Private Sub Draw_Border(ByVal G As Graphics)

        ' Uses the same one-pixel-reduced rectangle and radius as Draw_Background, so the border
        ' traces the outline of the background exactly.
        Dim r As Rectangle = ClientRectangle

        r.Width -= 1
        r.Height -= 1

        Dim clip As Drawing2D.GraphicsPath = RoundedRectProg(r, CSng(2), CSng(2), CSng(2), CSng(2))

        Using pn As New Pen(Color.FromArgb(CInt(178), CInt(178), CInt(178)))
            G.DrawPath(pn, clip)
        End Using
        clip.Dispose()

    End Sub

    ' [ Draw Rounded Corners ]
    '
    ' Notes
    '       * Used to draw tranparent(at colors aspect) rounded rectangles

    Private Function RoundedRectProg(ByVal r As RectangleF, ByVal roundTL As Single, ByVal roundTR As Single, ByVal roundBR As Single, ByVal roundBL As Single) As Drawing2D.GraphicsPath

        ' The input is a RectangleF, and callers pass Rectangle values, which widen to it
        ' implicitly.
        Dim x As Single = r.X
        Dim y As Single = r.Y
        Dim w As Single = r.Width
        Dim h As Single = r.Height

        ' The path runs clockwise from the top-left corner and alternates corner Beziers with
        ' straight edges. Each Bezier puts its control points on the true corner, so a radius of 0
        ' collapses that corner to a square point; the caller owns the path and must dispose it.
        Dim p As New Drawing2D.GraphicsPath()

        p.AddBezier(x, y + roundTL, x, y, x + roundTL, y, x + roundTL, y)
        p.AddLine(x + roundTL, y, x + w - roundTR, y)
        p.AddBezier(x + w - roundTR, y, x + w, y, x + w, y + roundTR, x + w, y + roundTR)
        p.AddLine(x + w, y + roundTR, x + w, y + h - roundBR)
        p.AddBezier(x + w, y + h - roundBR, x + w, y + h, x + w - roundBR, y + h, x + w - roundBR, y + h)
        p.AddLine(x + w - roundBR, y + h, x + roundBL, y + h)
        p.AddBezier(x + roundBL, y + h, x, y + h, x, y + h - roundBL, x, y + h - roundBL)
        p.AddLine(x, y + h - roundBL, x, y + roundTL)

        Return p

    End Function

#End Region

#End Region

    ' -------------------------------------------------
    ' Control Constructor (= adds OptimizedDoubleBuffer styles )
    ' -------------------------------------------------

#Region "Control Constructor"

    ' [ New ]

    Public Sub New()
        MyBase.New()
        InitializeComponent()

        ' Double buffering together with painting only in WM_PAINT avoids flicker, ResizeRedraw
        ' repaints the control after every resize, and Selectable is off, so the gauge never takes
        ' focus.
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        SetStyle(ControlStyles.ResizeRedraw, True)
        SetStyle(ControlStyles.Selectable, False)
        SetStyle(ControlStyles.SupportsTransparentBackColor, False)
        SetStyle(ControlStyles.UserPaint, True)

    End Sub

#End Region

    ' -------------------------------------------------
    ' Control Paint
    ' -------------------------------------------------

#Region "Control Paint"

    ' [ OnPaint ]

    Private Sub ProgressBar_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint

        ' Each later call draws over the earlier ones, so this order decides the layering: the
        ' fill covers the shading bands, and the borders come last so that nothing covers them.
        e.Graphics.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
        e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.Low

        Draw_Background(e.Graphics)
        Draw_Gradient(e.Graphics)
        Draw_Fill(e.Graphics)
        If cpbStep Then Draw_Diamond(e.Graphics)
        Draw_BorderGlow(e.Graphics)
        Draw_Border(e.Graphics)

    End Sub

#End Region

#Region "Control Properties"

    ' [ Value ]

    Public Function GetValue() As Integer
        Return cpbProgressBar
    End Function

    Public Sub SetValue(ByVal Val As Integer)

        ' A value outside the range is silently ignored, so no value is stored, no event is raised
        ' and no repaint happens; a valid value raises ValueChanged even when it equals the
        ' current value.
        If Val > GetMaximum() Then Exit Sub
        If Val < GetMinimum() Then Exit Sub

        cpbProgressBar = Val

        RaiseEvent ValueChanged(Me, New EventArgs)
        Invalidate()

    End Sub

    ' [ Maximum ]

    Public Function GetMaximum() As Integer
        Return cpbMaximum
    End Function

    Public Sub SetMaximum(ByVal MaxValue As Integer)

        ' If the current value exceeds the new maximum, it is clamped through SetValue, so
        ' ValueChanged fires before MaximumChanged. If the new maximum is below the minimum,
        ' SetValue rejects the clamp and the value stays unchanged.
        cpbMaximum = MaxValue

        If cpbProgressBar > MaxValue Then
            SetValue(GetMaximum())
        End If

        RaiseEvent MaximumChanged(Me, New EventArgs)
        Invalidate()

    End Sub

    ' [ Minimum ]

    Public Function GetMinimum() As Integer
        Return cpbMinimum
    End Function

    Public Sub SetMinimum(ByVal MinValue As Integer)

        ' Mirrors SetMaximum: a value below the new minimum is raised to it through SetValue,
        ' which raises ValueChanged before MinimumChanged.
        cpbMinimum = MinValue

        If cpbProgressBar < MinValue Then
            SetValue(GetMinimum())
        End If

        RaiseEvent MinimumChanged(Me, New EventArgs)
        Invalidate()

    End Sub

    ' [ Start Color ]

    Public Function GetStartColor() As Color
        Return cpbColor1
    End Function

    Public Sub SetStartColor(ByVal GColor As Color)
        ' Each color setter only stores the color and invalidates; ColorMix and the drawing
        ' helpers read the new color on the next paint.
        cpbColor1 = GColor
        Invalidate()
    End Sub

    ' [ End Color ]

    Public Function GetEndColor() As Color
        Return cpbColor2
    End Function

    Public Sub SetEndColor(ByVal GColor As Color)
        cpbColor2 = GColor
        Invalidate()
    End Sub

    ' [ Highlight Color ]

    Public Function GetHighlightColor() As Color
        Return cpbBorderColor
    End Function

    Public Sub SetHighlightColor(ByVal GColor As Color)
        cpbBorderColor = GColor
        Invalidate()
    End Sub

    ' [ Background Color ]

    Public Function GetBackgroundColor() As Color
        Return cpbBackColor
    End Function

    Public Sub SetBackgroundColor(ByVal GColor As Color)
        cpbBackColor = GColor
        Invalidate()
    End Sub

    ' [ Show Highlight ]

    Public Function GetShowHighlight() As Boolean
        Return cpbStep
    End Function

    Public Sub SetShowHighlight(ByVal value As Boolean)
        ' Controls whether the Paint handler draws the side strips through Draw_Diamond.
        cpbStep = value
        Invalidate()
    End Sub

    ' [ Overlay Color ]

    Public Function GetOverlayColor() As Color
        Return cpbTransparency
    End Function

    Public Sub SetOverlayColor(ByVal value As Color)
        cpbTransparency = value
        Invalidate()
    End Sub

#End Region

    ' -------------------------------------------------
    ' Control Events
    ' -------------------------------------------------

#Region "Control Events"

    ''' <summary>
    ''' All three handlers share the standard sender and EventArgs signature, and their events are
    ''' raised only from the matching Set methods.
    ''' </summary>
    Public Delegate Sub MaximumChangedHandler(ByVal sender As Object, ByVal e As EventArgs)

    Public Delegate Sub ValueChangedHandler(ByVal sender As Object, ByVal e As EventArgs)

    Public Delegate Sub MinimumChangedHandler(ByVal sender As Object, ByVal e As EventArgs)

    ' [ On Value Changed ]

    Public Shadows Event ValueChanged As ValueChangedHandler

    ' [ On Maximum Changed ]

    Public Event MaximumChanged As MaximumChangedHandler

    ' [ On Minimum Changed ]

    Public Event MinimumChanged As MinimumChangedHandler

#End Region

End Class
