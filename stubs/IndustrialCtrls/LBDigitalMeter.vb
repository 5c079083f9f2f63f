' Stand-in for the LBSoft industrial controls library (LBSoft.IndustrialCtrls), which no package registry serves here.
' Written from the project's callers: a small owner-drawn digital display that shows Value in Format.
Namespace LBSoft.IndustrialCtrls.Meters

    ''' <summary>Shows Value formatted with Format as digits in ForeColor on BackColor.</summary>
    Public Class LBDigitalMeter
        Inherits Control

        Private _value As Double
        Private _format As String = "0"
        Private _signed As Boolean

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw, True)
            BackColor = Color.Black
            ForeColor = Color.Lime
        End Sub

        Public Property Value As Double
            Get
                Return _value
            End Get
            Set(value As Double)
                _value = value
                Invalidate()
            End Set
        End Property

        ''' <summary>A .NET numeric format string, e.g. "#######0.0".</summary>
        Public Property Format As String
            Get
                Return _format
            End Get
            Set(value As String)
                _format = If(value, String.Empty)
                Invalidate()
            End Set
        End Property

        ''' <summary>When True a sign position is always shown ("+" for values &gt;= 0).</summary>
        Public Property Signed As Boolean
            Get
                Return _signed
            End Get
            Set(value As Boolean)
                _signed = value
                Invalidate()
            End Set
        End Property

        ''' <summary>Kept for the designer code, which sets it to Nothing; drawing is built in.</summary>
        Public Property Renderer As Object

        ''' <summary>The text the meter shows.</summary>
        Public ReadOnly Property DisplayText As String
            Get
                Dim s As String
                Try
                    s = _value.ToString(_format, Globalization.CultureInfo.CurrentCulture)
                Catch ex As FormatException
                    s = _value.ToString(Globalization.CultureInfo.CurrentCulture)
                End Try
                If _signed AndAlso _value >= 0 Then s = "+" & s
                Return s
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim g As Graphics = e.Graphics
            Dim text As String = DisplayText
            Dim size As Single = Math.Max(4.0F, ClientSize.Height * 0.6F)
            Using f As New Font(FontFamily.GenericMonospace, size, FontStyle.Bold, GraphicsUnit.Pixel),
                  b As New SolidBrush(ForeColor),
                  sf As New StringFormat() With {.Alignment = StringAlignment.Far, .LineAlignment = StringAlignment.Center}
                g.DrawString(text, f, b, New RectangleF(0, 0, ClientSize.Width - 2, ClientSize.Height), sf)
            End Using
        End Sub
    End Class

End Namespace
