''' <summary>tone.wav is 2 s of a 1055 Hz sine at 0.3 of full scale, 22050 Hz mono: 88200 bytes.
''' tagged.mp3 is 3 s, 16000 Hz mono at 32 kbps, with title, artist and album.</summary>
Public Class PlaybackTests
    Inherits MainTest

    ''' <summary>
    ''' Walks every pixel, column by column, and compares ARGB values exactly, returning at the
    ''' first match. An image that is not a Bitmap makes the cast throw.
    ''' </summary>
    Private Shared Function HasColour(image As Image, colour As Color) As Boolean
        Dim bitmap As Bitmap = CType(image, Bitmap)
        For x As Integer = 0 To bitmap.Width - 1
            For y As Integer = 0 To bitmap.Height - 1
                If bitmap.GetPixel(x, y).ToArgb() = colour.ToArgb() Then Return True
            Next
        Next
        Return False
    End Function

    <Fact>
    Public Sub SelectingAFilePlaysItWithItsTags()
        Dim form As Main = OpenLocal(Tagged)
        PlayItem(form, 0)

        Assert.Equal("tagged.mp3", form.LabelTrackName.Text)
        ' The meta line joins the title with the bitrate, sample rate and channel mode, the
        ' figures given in the summary above.
        Assert.Equal("Test Title  ->> [ 32 kbps, 16000 Hz, mono ]", form.LabelMeta.Text)
        ' Three seconds give the clock time to pass 1 s of the 3 s track.
        Assert.True(WaitFor(Function() form.LabelTimepos.Text = "00:01", 3))
    End Sub

    <Fact>
    Public Sub AFileThatCannotBeOpenedShowsTheErrorAndPlayCanBeTriedAgain()
        ' The first item names a file that does not exist, so selecting it fails to open. The
        ' second, a real tone, shows that play works again afterwards.
        Dim form As Main = OpenLocal(Path.Combine(Audio, "missing.wav"), Tone)
        Dim shown As Boolean = False
        WhenModal(Sub(box)
                      shown = True
                      box.Close()
                  End Sub,
                  Sub()
                      form.ListViewFile.Items(0).Selected = True
                      ' Waiting inside the action keeps it running until the box has been closed,
                      ' so shown is settled before the asserts.
                      WaitFor(Function() shown)
                  End Sub)

        Assert.True(shown)
        Assert.False(form.TimProgress.Enabled)
        ' The play worker must finish before the next item is played.
        Assert.True(WaitFor(Function() Not form.BackgroundWorkerPlay.IsBusy))
        PlayItem(form, 1)
    End Sub

    <Fact>
    Public Sub PlayPauseHoldsAndResumes()
        Dim form As Main = OpenTones(1)
        PlayItem(form, 0)
        form.ButtonPlayPause.PerformClick()
        ' The 0.3 s pause lets the paused state settle before the held value is read. 0.5 s later
        ' the value must be unchanged.
        Pump(0.3)
        Dim held As Integer = form.ProgressBar.Value
        Pump(0.5)

        Assert.Equal(held, form.ProgressBar.Value)
        Assert.True(SameImage(form.ButtonPlayPause.Image, Player.Resources.play))
        form.ButtonPlayPause.PerformClick()
        Assert.True(SameImage(form.ButtonPlayPause.Image, Player.Resources.pause))
        ' Once resumed, the bar must move past the held value within 1 s.
        Assert.True(WaitFor(Function() form.ProgressBar.Value > held, 1))
    End Sub

    <Fact>
    Public Sub StopEndsPlayback()
        Dim form As Main = OpenTones(1)
        PlayItem(form, 0)
        ' Waiting for progress first makes sure Stop hits a track that is really playing.
        Assert.True(WaitFor(Function() form.ProgressBar.Value > 0))
        form.ButtonStop.PerformClick()
        Pump(0.3)

        Assert.False(form.TimProgress.Enabled)
        Assert.Equal("--:--", form.LabelTimepos.Text)
        Assert.Equal("", form.LabelMeta.Text)
        Assert.Equal(0, form.ProgressBar.Value)
        ' With a level of zero, the meter picture stands at its full height of 62, following the
        ' formula checked in the progress test below.
        Assert.Equal(62, form.PictureBoxL2.Height)
        Assert.True(SameImage(form.ButtonPlayPause.Image, Player.Resources.play))
    End Sub

    <Fact>
    Public Sub NextAndPreviousWrapAtBothEnds()
        ' The three tones are named A, B and C. Starting at C, Next wraps to A, Next gives B,
        ' Previous gives A, and Previous again wraps to C.
        Dim form As Main = OpenTones(3)
        PlayItem(form, 2)
        form.ButtonNext.PerformClick()
        Assert.True(WaitFor(Function() Playing(form) AndAlso form.LabelTrackName.Text = "A"))
        form.ButtonNext.PerformClick()
        Assert.True(WaitFor(Function() Playing(form) AndAlso form.LabelTrackName.Text = "B"))
        form.ButtonPrev.PerformClick()
        Assert.True(WaitFor(Function() Playing(form) AndAlso form.LabelTrackName.Text = "A"))
        form.ButtonPrev.PerformClick()
        Assert.True(WaitFor(Function() Playing(form) AndAlso form.LabelTrackName.Text = "C"))
    End Sub

    <Fact>
    Public Sub ProgressShowsTheTimesAndMetersAndAClickSeeks()
        Dim form As Main = OpenTones(1)
        PlayItem(form, 0)
        Assert.True(WaitFor(Function() form.ProgressBar.Maximum > 0))
        ' A left click at three quarters of the bar's width seeks to about 1.5 s of the 2 s tone,
        ' since 88200 bytes times 3/4 is 66150.
        Raise(form.ProgressBar, "MouseDown", New MouseEventArgs(MouseButtons.Left, 1, form.ProgressBar.Width * 3 \ 4, 5, 0))

        ' Played from the start, the time would need 1 s to reach 00:01.
        Assert.True(WaitFor(Function() form.LabelTimepos.Text = "00:01", 0.7))
        ' The maximum counts 1024-byte blocks: 88200 \ 1024 = 86. After the seek, the value lies
        ' between 66150 \ 1024 = 64 and 86.
        Assert.Equal(88200 \ 1024, form.ProgressBar.Maximum)
        Assert.InRange(form.ProgressBar.Value, 66150 \ 1024, 88200 \ 1024)
        Assert.Equal("00:00", form.LabelTimelength.Text)
        Assert.InRange(form.ProgressL.Value, ToneLevel - 20, ToneLevel + 20)
        ' The meter picture loses one pixel of its 62 for each 133 of level. A level of 6650, for
        ' example, gives 62 - 50 = 12.
        Assert.Equal(62 - form.ProgressL.Value \ 133, form.PictureBoxL2.Height)
    End Sub

    <Fact>
    Public Sub TheLeftMeterShowsTheLeftSide()
        ' A balance of -10 leaves the right side silent, so the right meter stays at zero and its
        ' picture at full height.
        Player.Settings.balance = -10
        Dim form As Main = OpenTones(1)
        PlayItem(form, 0)
        Assert.True(WaitFor(Function() form.ProgressL.Value > 0, 2))

        Assert.Equal(0, form.ProgressR.Value)
        Assert.Equal(62, form.PictureBoxR2.Height)
    End Sub

    <Fact>
    Public Sub EndOfTrackGoesOnToTheNextAndWraps()
        Dim form As Main = OpenTones(2)
        ' Item 1, the last of two 2 s tones, ends within 4 s. Play then wraps to the first item
        ' and selects it.
        PlayItem(form, 1)
        Assert.True(WaitFor(Function() Not form.TimProgress.Enabled, 4))

        Assert.True(WaitFor(Function() Playing(form) AndAlso form.LabelTrackName.Text = "A"))
        Assert.True(form.ListViewFile.Items(0).Selected)
    End Sub

    <Fact>
    Public Sub RepeatPlaysTheTrackAgainAndRandomPicksAnItem()
        ' With repeat on, the end of B starts B again rather than going on to C.
        Player.Settings.repeat = True
        Dim form As Main = OpenTones(3)
        PlayItem(form, 1)
        Assert.True(WaitFor(Function() Not form.TimProgress.Enabled, 4))
        Assert.True(WaitFor(Function() Playing(form)))
        Assert.Equal("B", form.LabelTrackName.Text)
        ' A fresh window is opened for the second part, after random has been set.
        form.Close()

        Player.Settings.repeat = False
        Player.Settings.random = True
        ' In a one-item list random picks the item that has just played, and it starts again.
        form = OpenTones(1)
        PlayItem(form, 0)
        Assert.True(WaitFor(Function() Not form.TimProgress.Enabled, 4))
        Assert.True(WaitFor(Function() Playing(form)))
        Assert.True(form.ListViewFile.Items(0).Selected)
    End Sub

    <Fact>
    Public Sub RepeatAndRandomToggleAndAreSaved()
        Dim form As Main = OpenMain()
        ' One click on each button turns its setting on and swaps in the _on icon. A second click
        ' turns both back off.
        form.BtnRepeat.PerformClick()
        form.BtnRandom.PerformClick()

        Assert.True(Player.Settings.repeat)
        Assert.True(Player.Settings.random)
        Assert.True(SameImage(form.BtnRepeat.Image, Player.Resources.repeat_on))
        Assert.True(SameImage(form.BtnRandom.Image, Player.Resources.random_on))
        form.BtnRepeat.PerformClick()
        form.BtnRandom.PerformClick()
        Assert.False(Player.Settings.repeat)
        Assert.False(Player.Settings.random)
        Assert.True(SameImage(form.BtnRepeat.Image, Player.Resources.repeat))
        Assert.True(SameImage(form.BtnRandom.Image, Player.Resources.random))
    End Sub

    <Fact>
    Public Sub VolumeSetsTheStreamVolumeAndIsSaved()
        Dim form As Main = OpenTones(1)
        PlayItem(form, 0)
        Assert.True(WaitFor(Function() form.ProgressL.Value > ToneLevel - 20))
        form.MacTrackVolume.Value = 50
        ' Scroll is raised by hand after the value is set, as a user's drag of the slider does.
        Raise(form.MacTrackVolume, "Scroll", EventArgs.Empty)

        Assert.Equal("50", form.LabelVolumeText.Text)
        ' The volume is saved as text, and the left level falls to about half the full-volume
        ' level.
        Assert.Equal("50", Player.Settings.setvolume)
        Assert.True(WaitFor(Function() Math.Abs(form.ProgressL.Value - ToneLevel \ 2) < 20, 1))
    End Sub

    <Fact>
    Public Sub EachVisualDrawsTheSpectrumAndDoubleClickCyclesThem()
        Dim form As Main = OpenTones(1)
        PlayItem(form, 0)
        ' The saved style 1 draws orange-red bars.
        Assert.True(WaitFor(Function() HasColour(form.PicVisL.Image, Color.OrangeRed), 1))
        ' Each double-click moves visnumber on by one and wraps after 2: 1 becomes 2, then 2
        ' becomes 0. Both pictures step the same setting, and the left picture's colour follows
        ' the chosen style.
        Raise(form.PicVisL, "DoubleClick", EventArgs.Empty)
        Assert.Equal(2, Player.Settings.visnumber)
        Assert.True(WaitFor(Function() HasColour(form.PicVisL.Image, Color.Green), 1))
        Raise(form.PicVisR, "DoubleClick", EventArgs.Empty)
        Assert.Equal(0, Player.Settings.visnumber)
        Assert.True(WaitFor(Function() HasColour(form.PicVisL.Image, Color.Azure), 1))
    End Sub

End Class
