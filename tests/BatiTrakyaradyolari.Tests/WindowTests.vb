
''' <summary>
''' Checks Main as a whole window: how it starts from saved settings, what closing saves, how
''' dragging the top panel moves it, and which settings carry over from one run to the next. The
''' last test simulates separate runs with NextRun, which closes the form, saves the settings and
''' then reloads them. Each later OpenMain therefore sees only what was saved, and a change carries
''' over only if these steps run in that order. Closing is checked through tracklist.dat, whose
''' fields are joined by #.
''' </summary>
Public Class WindowTests
    Inherits MainTest

    <Fact>
    Public Sub StartShowsTheSavedStateInTheDigitalFont()
        Player.Settings.setvolume = "40"
        Player.Settings.repeat = True
        Player.Settings.random = False
        Dim form As Main = OpenMain()

        ' Both time labels use the seven-segment DSEG7 Classic family.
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
    Public Sub CloseStopsAndSavesTheShownList()
        Dim form As Main = OpenLocal(Tone, Tagged)
        PlayItem(form, 0)
        form.BtnClose.PerformClick()

        Assert.True(form.IsDisposed)
        Assert.Equal({"tone.wav#-#" & Tone, "tagged.mp3#-#" & Tagged}, ReadList("tracklist.dat"))
    End Sub

    <Fact>
    Public Sub DragMovesTheWindow()
        Dim form As Main = OpenMain()
        Dim start As Point = form.Location
        ' Between the two moves, both the cursor and the event point shift by 30, 20, so the
        ' window must move by the same amount.
        Cursor.Position = New Point(200, 200)
        Raise(form.PanelMove, "MouseMove", New MouseEventArgs(MouseButtons.None, 0, 10, 10, 0))
        Cursor.Position = New Point(230, 220)
        Raise(form.PanelMove, "MouseMove", New MouseEventArgs(MouseButtons.Left, 0, 40, 30, 0))

        Assert.Equal(New Point(start.X + 30, start.Y + 20), form.Location)
    End Sub

    <Fact>
    Public Sub SettingsLastFromOneRunToTheNext()
        ' A first run, with no saved settings: the user moves to the local list and turns repeat on.
        If Directory.Exists(Path.Combine(Home, "data")) Then Directory.Delete(Path.Combine(Home, "data"), True)
        Player.Settings.Reload()
        WriteList("radiolist.dat", "Radyo#-#http://127.0.0.1:9/stream")
        Player.Settings.startTime = Date.Now.ToString()
        Dim form As Main = OpenMain()
        form.BtnLstChange.PerformClick()
        form.BtnRepeat.PerformClick()
        NextRun(form)

        form = OpenMain()
        Assert.True(form.ListViewFile.AllowDrop)
        Assert.True(SameImage(form.BtnRepeat.Image, Player.Resources.repeat_on))
        ' With no volume saved on the first run, the slider starts at 100.
        Assert.Equal(100, form.MacTrackVolume.Value)
        form.MacTrackVolume.Value = 30
        Raise(form.MacTrackVolume, "Scroll", EventArgs.Empty)
        NextRun(form)

        form = OpenMain()
        Assert.Equal("30", form.LabelVolumeText.Text)
        Assert.True(SameImage(form.BtnRepeat.Image, Player.Resources.repeat_on))
    End Sub

    ''' <summary>Closes Main, saves the settings as the program does on exit and reads them back as
    ''' the next run does.</summary>
    Private Shared Sub NextRun(form As Main)
        form.Close()
        Player.Settings.Save()
        Player.Settings.Reload()
    End Sub

End Class
