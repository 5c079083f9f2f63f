' Stand-in for the AC extended renderer library (AC.ExtendedRenderer), which no package registry serves here.
' Written from the project's callers: a progress bar, a data grid and the palette loaders.
Namespace AC.ExtendedRenderer.Toolkit

    ''' <summary>The progress bar the forms place; callers also treat it as AC.StdControls.Toolkit.Common.ProgressBar.</summary>
    Public Class KryptonProgressBar
        Inherits AC.StdControls.Toolkit.Common.ProgressBar
    End Class

    ''' <summary>A plain DataGridView.</summary>
    Public Class KryptonGrid
        Inherits DataGridView
    End Class

    ''' <summary>
    ''' Palette loaders. The stand-in has no themes of its own: each loader hands back the palette it was given
    ''' unchanged, so the caller's assignment of the result keeps working with whatever palette type it passes.
    ''' </summary>
    Public NotInheritable Class Palette
        Private Sub New()
        End Sub

        Public Shared Function LoadKryptonPaletteWindows7(Of T)(palette As T) As T
            Return palette
        End Function

        Public Shared Function LoadKryptonPaletteAsphalt(Of T)(palette As T) As T
            Return palette
        End Function

        Public Shared Function LoadKryptonPaletteChrome(Of T)(palette As T) As T
            Return palette
        End Function

        Public Shared Function LoadKryptonPaletteCream(Of T)(palette As T) As T
            Return palette
        End Function

        Public Shared Function LoadKryptonPaletteGreen(Of T)(palette As T) As T
            Return palette
        End Function

        Public Shared Function LoadKryptonPaletteHazel(Of T)(palette As T) As T
            Return palette
        End Function

        Public Shared Function LoadKryptonPaletteMcLane(Of T)(palette As T) As T
            Return palette
        End Function

        Public Shared Function LoadKryptonPalettePlastic(Of T)(palette As T) As T
            Return palette
        End Function
    End Class

End Namespace
