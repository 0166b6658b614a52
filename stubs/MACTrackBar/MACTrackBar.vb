' Stand-in for the XComponent.SliderBar.MACTrackBar volume slider, which can't be had here: a plain
' TrackBar that takes the slider's look properties and ignores them, so that it can sit on the
' form with a transparent background. Value, Minimum, Maximum, LargeChange, TickStyle and the
' Scroll event are the TrackBar's own.

Namespace XComponent.SliderBar

    Public Class MACTrackBar
        Inherits TrackBar

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        End Sub

        Public Property BorderColor As Color
        Public Property IndentHeight As Integer
        Public Property IndentWidth As Integer
        Public Property TextTickStyle As TickStyle
        Public Property TickColor As Color
        Public Property TickHeight As Integer
        Public Property TrackerColor As Color
        Public Property TrackerSize As Size
        Public Property TrackLineColor As Color
        Public Property TrackLineHeight As Integer
        Public Property TrackLineSelectedColor As Color

    End Class

End Namespace
