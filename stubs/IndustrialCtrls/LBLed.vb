' Stand-in for the LBSoft industrial controls library (LBSoft.IndustrialCtrls), which no package registry serves here.
' Written from the project's callers: a small owner-drawn led that shows its colour, state (on/off/blink) and label.
Namespace LBSoft.IndustrialCtrls.Leds

    ''' <summary>A led drawn as a circle or rectangle, lit in LedColor when on, dimmed when off, toggling when blinking.</summary>
    Public Class LBLed
        Inherits Control

        Public Enum LedState
            Off = 0
            [On] = 1
            Blink = 2
        End Enum

        Public Enum LedStyle
            Circular = 0
            Rectangular = 1
            Circle = 2
        End Enum

        Public Enum LedLabelPosition
            Left = 0
            Top = 1
            Right = 2
            Bottom = 3
        End Enum

        Private _ledColor As Color = Color.Red
        Private _state As LedState = LedState.Off
        Private _style As LedStyle = LedStyle.Circular
        Private _label As String = String.Empty
        Private _labelPosition As LedLabelPosition = LedLabelPosition.Top
        Private _ledSize As SizeF = New SizeF(10.0F, 10.0F)
        Private _blinkOn As Boolean
        Private ReadOnly _blinkTimer As New Timer()

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            _blinkTimer.Interval = 500
            AddHandler _blinkTimer.Tick, AddressOf OnBlinkTick
        End Sub

        Public Property LedColor As Color
            Get
                Return _ledColor
            End Get
            Set(value As Color)
                _ledColor = value
                Invalidate()
            End Set
        End Property

        Public Property State As LedState
            Get
                Return _state
            End Get
            Set(value As LedState)
                _state = value
                If value = LedState.Blink Then
                    _blinkOn = True
                    _blinkTimer.Start()
                Else
                    _blinkTimer.Stop()
                End If
                Invalidate()
            End Set
        End Property

        Public Property Style As LedStyle
            Get
                Return _style
            End Get
            Set(value As LedStyle)
                _style = value
                Invalidate()
            End Set
        End Property

        Public Property Label As String
            Get
                Return _label
            End Get
            Set(value As String)
                _label = If(value, String.Empty)
                Invalidate()
            End Set
        End Property

        Public Property LabelPosition As LedLabelPosition
            Get
                Return _labelPosition
            End Get
            Set(value As LedLabelPosition)
                _labelPosition = value
                Invalidate()
            End Set
        End Property

        Public Property LedSize As SizeF
            Get
                Return _ledSize
            End Get
            Set(value As SizeF)
                _ledSize = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Blink half-period in milliseconds.</summary>
        Public Property BlinkInterval As Integer
            Get
                Return _blinkTimer.Interval
            End Get
            Set(value As Integer)
                _blinkTimer.Interval = Math.Max(1, value)
            End Set
        End Property

        ''' <summary>Kept for the designer code, which sets it to Nothing; drawing is built in.</summary>
        Public Property Renderer As Object

        ''' <summary>True while the led shows lit (On, or the lit half of a blink).</summary>
        Public ReadOnly Property IsLit As Boolean
            Get
                Return _state = LedState.On OrElse (_state = LedState.Blink AndAlso _blinkOn)
            End Get
        End Property

        Private Sub OnBlinkTick(sender As Object, e As EventArgs)
            _blinkOn = Not _blinkOn
            Invalidate()
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

            Dim w As Single = Math.Max(1.0F, Math.Min(_ledSize.Width, ClientSize.Width))
            Dim h As Single = Math.Max(1.0F, Math.Min(_ledSize.Height, ClientSize.Height))
            Dim textSize As SizeF = If(_label.Length > 0, g.MeasureString(_label, Font), SizeF.Empty)

            Dim ledX As Single = (ClientSize.Width - w) / 2.0F
            Dim ledY As Single = (ClientSize.Height - h) / 2.0F
            Dim textX As Single = (ClientSize.Width - textSize.Width) / 2.0F
            Dim textY As Single = (ClientSize.Height - textSize.Height) / 2.0F
            Select Case _labelPosition
                Case LedLabelPosition.Top
                    textY = 0
                    ledY = Math.Min(textSize.Height, ClientSize.Height - h)
                Case LedLabelPosition.Bottom
                    ledY = 0
                    textY = h + 1
                Case LedLabelPosition.Left
                    textX = 0
                    ledX = Math.Min(textSize.Width, ClientSize.Width - w)
                Case LedLabelPosition.Right
                    ledX = 0
                    textX = w + 2
            End Select

            Dim face As Color = If(IsLit, _ledColor, Darken(_ledColor))
            Dim r As New RectangleF(ledX, ledY, w - 1, h - 1)
            Using b As New SolidBrush(face), p As New Pen(Color.FromArgb(96, 0, 0, 0))
                If _style = LedStyle.Rectangular Then
                    g.FillRectangle(b, r)
                    g.DrawRectangle(p, r.X, r.Y, r.Width, r.Height)
                Else
                    g.FillEllipse(b, r)
                    g.DrawEllipse(p, r)
                End If
            End Using

            If _label.Length > 0 Then
                Using tb As New SolidBrush(ForeColor)
                    g.DrawString(_label, Font, tb, textX, textY)
                End Using
            End If
        End Sub

        Private Shared Function Darken(c As Color) As Color
            Return Color.FromArgb(c.A, c.R \ 4, c.G \ 4, c.B \ 4)
        End Function

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then
                _blinkTimer.Stop()
                _blinkTimer.Dispose()
            End If
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
