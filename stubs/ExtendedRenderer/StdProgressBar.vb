' Stand-in for the AC extended renderer library (AC.ExtendedRenderer), which no package registry serves here.
' Written from the project's callers: the base progress bar that callers cast KryptonProgressBar to.
Namespace AC.StdControls.Toolkit.Common

    ''' <summary>A plain Windows Forms progress bar; StartColor/EndColor are kept as plain properties.</summary>
    Public Class ProgressBar
        Inherits System.Windows.Forms.ProgressBar

        Public Property StartColor As Color = Color.White
        Public Property EndColor As Color = Color.White

        ''' <summary>
        ''' The forms set Color.Transparent, which a Windows Forms progress bar refuses; a colour that is not
        ''' opaque leaves the default background instead.
        ''' </summary>
        Public Overrides Property BackColor As Color
            Get
                Return MyBase.BackColor
            End Get
            Set(value As Color)
                If value.A < 255 Then value = Color.Empty
                MyBase.BackColor = value
            End Set
        End Property
    End Class

End Namespace
