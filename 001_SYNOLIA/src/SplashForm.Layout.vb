Partial Friend NotInheritable Class SplashForm

    ''' <summary>
    ''' The splash sizes itself (AutoSize, GrowAndShrink) from its docked panels, never below
    ''' MinimumSize. Mono's layout leaves docked panels out of the size it sets, so the bounds are
    ''' held at MinimumSize here as Windows does.
    ''' </summary>
    Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As System.Windows.Forms.BoundsSpecified)
        MyBase.SetBoundsCore(x, y, Math.Max(width, MinimumSize.Width), Math.Max(height, MinimumSize.Height), specified)
    End Sub

End Class
