''' <summary>
''' Drives the Equalizer window as a user does and checks three things: its controls and labels, the
''' values saved in Player.Settings, and, through the ProgressL level meter, whether a band's gain
''' reaches the tone that plays. Each test starts from MainTest's default settings and sets any
''' saved values it needs before Main opens. It opens the window with BtnEqualizer and moves sliders
''' by raising their Scroll event.
''' </summary>
Public Class EqualizerTests
    Inherits MainTest

    Private Function OpenEqualizer(form As Main) As Equalizer
        form.BtnEqualizer.PerformClick()
        ' Looks the window up by its form name among the open forms. After a second click on
        ' BtnEqualizer closes it, this lookup gives Nothing.
        Return CType(Application.OpenForms("Equalizer"), Equalizer)
    End Function

    Private Function PlayTones() As Main
        Dim form As Main = OpenTones(2)
        PlayItem(form, 0)
        Return form
    End Function

    <Fact>
    Public Sub TheWindowOpensClosesAndABandChangesThePlayingStream()
        Dim form As Main = PlayTones()
        ' The meter must first settle within 20 of the flat tone level, so that any later rise can
        ' only come from the band.
        Assert.True(WaitFor(Function() Math.Abs(form.ProgressL.Value - ToneLevel) < 20))
        Dim equalizer As Equalizer = OpenEqualizer(form)
        equalizer.TrackBar5.Value = 10
        ' Setting Value in code does not raise Scroll, so the handler that shows and saves the
        ' band is reached through OnScroll.
        Raise(equalizer.TrackBar5, "Scroll", EventArgs.Empty)

        Assert.Equal("10", equalizer.Lab5.Text)
        Assert.Equal(10, Player.Settings.eq5)
        ' +10 dB at 1 kHz lifts the 1055 Hz tone about three times.
        Assert.True(WaitFor(Function() form.ProgressL.Value > ToneLevel * 2.5, 1))
        form.BtnEqualizer.PerformClick()
        Assert.Null(Application.OpenForms("Equalizer"))
    End Sub

    <Fact>
    Public Sub TheWindowShowsTheSavedValuesAndTheyApplyToTheNextStream()
        Player.Settings.eq5 = 10
        Player.Settings.balance = -3
        Player.Settings.preamp = 5
        Player.Settings.effects = "Latin"
        Dim form As Main = PlayTones()
        Dim equalizer As Equalizer = OpenEqualizer(form)

        Assert.Equal(10, equalizer.TrackBar5.Value)
        Assert.Equal("-3", equalizer.LabelLR.Text)
        ' The preamp label is the value less 10, in dB: 5 shows -5dB, 10 shows 0dB and 15 shows
        ' 5dB.
        Assert.Equal("-5dB", equalizer.LabelPreamp.Text)
        Assert.Equal("Latin", equalizer.Effects.Text)
        equalizer.Preamp.Value = 10
        Raise(equalizer.Preamp, "Scroll", EventArgs.Empty)
        Assert.Equal(10, Player.Settings.preamp)
        form.ButtonNext.PerformClick()
        Assert.True(WaitFor(Function() Playing(form) AndAlso form.LabelTrackName.Text = "B"))
        ' The next stream gets the band's +10 dB at the saved preamp's 0 dB.
        Assert.True(WaitFor(Function() form.ProgressL.Value > ToneLevel * 2.5, 1))
    End Sub

    <Fact>
    Public Sub ThePresetButtonCyclesThePresetsWithTheirPreamp()
        Dim equalizer As Equalizer = OpenEqualizer(OpenMain())
        Dim seen As New List(Of String)
        ' Seven clicks visit six presets in order and end on No Effects, and each is saved as soon
        ' as it is shown.
        For i As Integer = 1 To 7
            equalizer.Effects.PerformClick()
            seen.Add(String.Join(" ", equalizer.Effects.Text, equalizer.LabelPreamp.Text, equalizer.Preamp.Value, equalizer.TrackBar1.Value, equalizer.Lab10.Text))
            Assert.Equal(equalizer.Effects.Text, Player.Settings.effects)
            Assert.Equal(equalizer.Preamp.Value, Player.Settings.preamp)
            Assert.Equal(equalizer.TrackBar10.Value, Player.Settings.eq10)
        Next

        Assert.Equal({"POP 5dB 15 -4 -5", "ROCK -4dB 6 4 5", "Piano -4dB 6 2 3", "Latin -4dB 6 4 5",
                      "Electronic -3dB 7 4 5", "Acoustic -5dB 5 4 1", "No Effects 0dB 10 0 0"}, seen)
    End Sub

    <Fact>
    Public Sub ResetAllSetsEverythingFlat()
        Player.Settings.eq3 = 5
        Player.Settings.balance = -4
        Player.Settings.preamp = 15
        Player.Settings.effects = "POP"
        Dim equalizer As Equalizer = OpenEqualizer(OpenMain())
        equalizer.Reset.PerformClick()

        Assert.Equal(0, equalizer.TrackBar3.Value)
        Assert.Equal("0", equalizer.Lab3.Text)
        Assert.Equal(0, equalizer.Balance.Value)
        Assert.Equal("0", equalizer.LabelLR.Text)
        Assert.Equal(10, equalizer.Preamp.Value)
        Assert.Equal("0dB", equalizer.LabelPreamp.Text)
        Assert.Equal("No Effects", equalizer.Effects.Text)
        Assert.Equal({0, 0, 10, 0}, {Player.Settings.eq3, Player.Settings.balance, Player.Settings.preamp, Player.Settings.eq10})
        Assert.Equal("No Effects", Player.Settings.effects)
    End Sub

End Class
