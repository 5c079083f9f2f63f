''' <summary>
''' The vertical speed bar of a loco tile: the LevelGauge under the property names that the tile's
''' designer sets.
''' </summary>
Public Class SegmentBar
    Inherits LevelGauge

    Public Property Maximum As Integer
        Get
            Return GetMaximum()
        End Get
        Set(ByVal value As Integer)
            SetMaximum(value)
        End Set
    End Property

    ''' <summary>The level shown, from 0 to Maximum.</summary>
    Public Property Value As Integer
        Get
            Return GetValue()
        End Get
        Set(ByVal value As Integer)
            SetValue(value)
        End Set
    End Property

    ''' <summary>The fill colour at the low end of the bar.</summary>
    Public Property BatteryLevel As Color
        Get
            Return GetStartColor()
        End Get
        Set(ByVal value As Color)
            SetStartColor(value)
        End Set
    End Property

    ''' <summary>The fill colour at the high end of the bar.</summary>
    Public Property SliderColor As Color
        Get
            Return GetEndColor()
        End Get
        Set(ByVal value As Color)
            SetEndColor(value)
        End Set
    End Property

End Class
