
Public Class WindowTests
    Inherits MainTest

    <Fact>
    Public Sub J1_StartShowsTheSavedStateInTheDigitalFont()
        Player.Settings.setvolume = "40"
        Player.Settings.repeat = True
        Player.Settings.random = False
        Dim form As Main = OpenMain()

        Assert.Equal("DSEG7 Classic", form.LabelTimepos.Font.FontFamily.Name)
        Assert.Equal("DSEG7 Classic", form.LabelTimelength.Font.FontFamily.Name)
        Assert.Equal("40", form.LabelVolumeText.Text)
        Assert.Equal(40, form.MacTrackVolume.Value)
        Assert.True(SameImage(form.BtnRepeat.Image, Player.Resources.repeat_on))
        Assert.True(SameImage(form.BtnRandom.Image, Player.Resources.random))
        ' The local list is shown: its button offers the radio list, and files may be dropped.
        Assert.True(SameImage(form.BtnLstChange.Image, Player.Resources.radio))
        Assert.True(form.ListViewFile.AllowDrop)
    End Sub

    <Fact>
    Public Sub J19_CloseStopsAndSavesTheShownList()
        Dim form As Main = OpenLocal(Tone, Tagged)
        PlayItem(form, 0)
        form.BtnClose.PerformClick()

        Assert.True(form.IsDisposed)
        Assert.Equal({"tone.wav#-#" & Tone, "tagged.mp3#-#" & Tagged}, ReadList("tracklist.dat"))
    End Sub

End Class
