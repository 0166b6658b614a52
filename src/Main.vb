' Plays local audio files and internet radio streams through the BASS library in a borderless form
' with a playlist, level meters, a scrolling title and three spectrum views. Selecting a playlist
' row drives playback: the handler stops the current stream, takes the row's third column as the
' link and calls the play handler. That handler starts BackgroundWorkerPlay to create the stream
' off the UI thread, which then invokes PlayBackground on the UI thread. TimProgress then drives
' position, meters and auto-advance, while TimVisual redraws the spectrum from m_ActiveStream. The
' form keeps two lists, stations and tracks, saved to separate files in the application data
' folder. The station list is downloaded as JSON when its cache file is missing or older than five
' whole days.
Imports System.ComponentModel
Imports System.Net
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Threading
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Tags
Imports System.Drawing.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq


Public Class Main
#Region "Variables"

    ''' <summary>
    ''' True when streamLink was opened as a path (it does not start with "http") and False for
    ''' URLs. Only when True are the seek bar and click-to-seek updated.
    ''' </summary>
    Dim urlFile As Boolean
    ''' <summary>
    ''' Path or URL of the row last selected. While it is empty, Next, Prev and Play do nothing.
    ''' </summary>
    Dim streamLink As String

    ''' <summary>
    ''' True while the channel plays and the pause icon shows. ButtonPlayPause_Click pauses when it
    ''' is True and resumes when it is False.
    ''' </summary>
    Dim paused As Boolean = True

    ''' <summary>
    ''' BASS handle of the current stream. It is 0 after a failed create, which PlayBackground
    ''' reports.
    ''' </summary>
    Dim strm As Integer = 0
    ''' <summary>
    ''' Last value from BASS_ChannelGetLevel, split into left and right halves for the meters.
    ''' </summary>
    Dim RetVal As Integer = 0
    ''' <summary>
    ''' Gates the time refresh in TimProgress_Tick. It reaches 1 and is reset to 0 on the same tick,
    ''' so the refresh runs on every tick.
    ''' </summary>
    Dim TimeLapse As Integer = 0

    ''' <summary>
    ''' True while stations are shown and False for local tracks. It picks the save file in ListSave
    ''' and the behaviour of BtnBrowse and BtnRemove.
    ''' </summary>
    Dim radiolist As Boolean = My.Settings.radiolist


    ''' <summary>
    ''' Index of the row playing or last played. Next, Prev, BtnMinus and auto-advance all count
    ''' from it.
    ''' </summary>
    Dim selecteditem As Integer = 0

    ''' <summary>
    ''' False while BackgroundWorkerPlay is creating a stream, so Next, Prev and Play don't start a
    ''' second one. PlayBackground sets it back to True.
    ''' </summary>
    Dim bgplay As Boolean = True

    ''' <summary>
    ''' Loaded from settings and written back by its button. When a track ends, repeat is checked
    ''' before random.
    ''' </summary>
    Dim repeat As Boolean = My.Settings.repeat
    Dim random As Boolean = My.Settings.random


    ''' <summary>
    ''' Bar height shared by the three visual routines, recomputed for each FFT bin drawn.
    ''' </summary>
    Dim Y As Integer

    ''' <summary>
    ''' Which visual TimVisual_Tick draws, 0 to 2. BumpVisual cycles it.
    ''' </summary>
    Dim VisNumber As Integer
    ''' <summary>
    ''' Together with PlaybackCount, limits TimVisual frames: ticks that see the same Now value are
    ''' counted, and once more than FPS of them pile up, drawing is skipped.
    ''' </summary>
    Dim StartTimeDate As Date

    Dim PlaybackCount As Integer = 0

    'FPS may flicker on a multi-core CPU or if the Form's OnPaint is coded improperly. If that happens set 25 or 33.
    Private ReadOnly FPS As Integer = 15


    ''' <summary>
    ''' Stream handle read by the visuals. -1 means none, which stops TimVisual_Tick from drawing.
    ''' </summary>
    Private m_ActiveStream As Integer = -1


    ''' <summary>
    ''' Holds the display font loaded in Main_Load. Both time labels take their font from its first
    ''' family.
    ''' </summary>
    Private ReadOnly customfont As PrivateFontCollection = New PrivateFontCollection

#End Region
    ''' <summary>
    ''' Set in Main_Load to the roaming application data path. Both list files live in its
    ''' BT-Radyolari subfolder.
    ''' </summary>
    Dim appDataFolder As String = ""

    ''' <summary>
    ''' Screen position of the mouse at the last move over PanelMove. The window is dragged by the
    ''' difference from it.
    ''' </summary>
    Dim Pos As Point

    ''' <summary>
    ''' Used with Me.Invoke so the workers run BackgroundUpdate and PlayBackground on the UI thread.
    ''' </summary>
    Public Delegate Sub BackgroundUpdateSafe(radyolar As JToken)
    Public Delegate Sub PlayBackgroundSafe()



    ''' <summary>
    ''' Win32 SendMessage, used once in Main_Load on the progress bar's window handle.
    ''' </summary>
    Declare Auto Function SendMessage Lib "user32.dll" (ByVal hWnd As IntPtr,
    ByVal msg As Integer, ByVal wParam As Integer,
    ByVal lParam As Integer) As Integer

    Private Declare Function GetTickCount Lib "kernel32" () As Integer

    ''' <summary>
    ''' Builds on the base class's window style: two bits are added with Or and one is cleared with
    ''' And Not before the form is created.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            cp.Style = cp.Style Or &H80000 Or &H20000
            cp.Style = cp.Style And Not &H10000
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Sets up the folder, fonts, BASS and the saved settings, then loads the list for the saved
    ''' mode. BASS_Init must run before any stream is created; on failure only a message is shown
    ''' and loading goes on.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' ListSave and ListChange append the BT-Radyolari file names to this folder.
        appDataFolder = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        ' CreateDirectory does nothing when the folder already exists, so it can run on every
        ' start.
        Directory.CreateDirectory(appDataFolder + "\BT-Radyolari")

        BassNet.Registration("registered.user@example.com",
                           "YOUR-BASS-REGISTRATION-KEY")

        SendMessage(ProgressBar.Handle,
  &H410,
  2, 0)

        customfont.AddFontFile("Resources/Digital Display.ttf")
        ' Families(0) requires the AddFontFile call above to have loaded the font.
        LabelTimepos.Font = New Font(customfont.Families(0), 18)
        LabelTimelength.Font = New Font(customfont.Families(0), 18)

        If (Bass.BASS_Init(-1, 44100, BASSInit.BASS_DEFAULT, Me.Handle) = False) Then
            MsgBox("BASS Init Error!")
        End If
        ' The volume is stored as text and shown as-is. The same trackbar value is divided by 100
        ' when passed to BASS.
        LabelVolumeText.Text = My.Settings.setvolume
        MacTrackVolume.TrackerColor = ColorTranslator.FromHtml("#FE5527")
        MacTrackVolume.Value = My.Settings.setvolume

        If random = True Then
            BtnRandom.Image = My.Resources.random_on
        Else
            BtnRandom.Image = My.Resources.random
        End If
        If repeat = True Then
            BtnRepeat.Image = My.Resources.repeat_on
        Else
            BtnRepeat.Image = My.Resources.repeat
        End If

        ' Fills the list for the saved mode, which may start the station download.
        ListChange(My.Settings.radiolist)

    End Sub

    ''' <summary>
    ''' Stops and frees the stream and shuts BASS down, then writes the shown list to the file of
    ''' the current mode.
    ''' </summary>
    Private Sub Main_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing

        Bass.BASS_ChannelStop(strm)
        Bass.BASS_StreamFree(strm)
        Bass.BASS_Stop()
        Bass.BASS_Free()
        ListSave()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        Me.Close()
    End Sub

    Private Sub BtnMinimize_Click(sender As Object, e As EventArgs) Handles BtnMinimize.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Drags the borderless window: while the left button is down, each move shifts the window by
    ''' the mouse's travel since the last event. Pos is updated on every move, so a drag starts from
    ''' the true previous point.
    ''' </summary>
    Private Sub PanelMove_MouseMove(sender As Object, e As MouseEventArgs) Handles PanelMove.MouseMove
        If e.Button = MouseButtons.Left Then
            Me.Location += MousePosition - Pos
        End If
        Pos = MousePosition
    End Sub

    ''' <summary>
    ''' Flips the flag, its setting and its icon together. BtnRandom_Click does the same for random.
    ''' </summary>
    Private Sub BtnRepeat_Click(sender As Object, e As EventArgs) Handles BtnRepeat.Click
        If repeat = True Then
            repeat = False
            My.Settings.repeat = False
            BtnRepeat.Image = My.Resources.repeat
        Else
            repeat = True
            My.Settings.repeat = True
            BtnRepeat.Image = My.Resources.repeat_on
        End If
    End Sub

    Private Sub BtnRandom_Click(sender As Object, e As EventArgs) Handles BtnRandom.Click
        If random = True Then
            random = False
            My.Settings.random = False
            BtnRandom.Image = My.Resources.random
        Else
            random = True
            My.Settings.random = True
            BtnRandom.Image = My.Resources.random_on
        End If
    End Sub

    ''' <summary>
    ''' Selecting a row is what plays it, through ListViewFile_SelectedIndexChanged. The index
    ''' wraps: with 5 rows and selecteditem 4, newselect 5 is not below 5, so row 0 is chosen.
    ''' </summary>
    Private Sub ButtonNext_Click(sender As Object, e As EventArgs) Handles ButtonNext.Click
        If streamLink <> "" And bgplay = True And ListViewFile.Items.Count > 0 Then
            Dim count As Integer = ListViewFile.Items.Count
            Dim newselect As Integer = selecteditem + 1
            If newselect < count Then
                ListViewFile.Items(newselect).Selected = True
            Else
                ListViewFile.Items(0).Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirror of Next. From row 0, newselect -1 wraps to the last row, count - 1.
    ''' </summary>
    Private Sub ButtonPrev_Click(sender As Object, e As EventArgs) Handles ButtonPrev.Click
        If streamLink <> "" And bgplay = True And ListViewFile.Items.Count > 0 Then
            Dim count As Integer = ListViewFile.Items.Count
            Dim newselect As Integer = selecteditem - 1
            If newselect > -1 Then
                ListViewFile.Items(newselect).Selected = True
            Else
                ListViewFile.Items(count - 1).Selected = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Removes the row at selecteditem, not the highlighted selection, and steps the index back one
    ''' unless it is already 0. Example: with 3 rows and selecteditem 2, row 2 goes and the index
    ''' moves to 1. With selecteditem 0 the index stays 0 and now points at the former row 1. The
    ''' row it lands on gets the playing colour.
    ''' </summary>
    Private Sub BtnMinus_Click(sender As Object, e As EventArgs) Handles BtnMinus.Click
        If ListViewFile.Items.Count > 0 Then
            ListViewFile.Items(selecteditem).Remove()
            If selecteditem > 0 Then
                selecteditem -= 1
            End If
            If ListViewFile.Items.Count > 0 Then
                ListViewFile.Items(selecteditem).BackColor = Color.Transparent
                ListViewFile.EnsureVisible(selecteditem)
            End If
        End If
    End Sub

    ''' <summary>
    ''' For tracks, empties the list and rebuilds its two columns, since Clear removes the columns
    ''' too. For stations, it sets the fetch time to a fixed past time so ListChange's five-day
    ''' check downloads the list again.
    ''' </summary>
    Private Sub BtnRemove_Click(sender As Object, e As EventArgs) Handles BtnRemove.Click

        If radiolist = False Then
            ListViewFile.Clear()
            selecteditem = 0
            ListViewFile.Columns.Add("Title", 100, HorizontalAlignment.Left)
            ListViewFile.Columns.Add("Artist", 100, HorizontalAlignment.Left)
        Else
            My.Settings.startTime = "01.01.2023 00:00:00"
            ListChange(True)
        End If


    End Sub

    ''' <summary>
    ''' Toggles the Equalizer form through its default instance. OpenForms finds it by name while it
    ''' is open.
    ''' </summary>
    Private Sub BtnEqualizer_Click(sender As Object, e As EventArgs) Handles BtnEqualizer.Click
        If Application.OpenForms("Equalizer") IsNot Nothing Then
            Equalizer.Close()
        Else
            Equalizer.Show()
        End If
    End Sub

    ''' <summary>
    ''' ListSave runs before the flag flips, so the shown list is written to the file of the mode
    ''' being left. ListChange then loads the other mode.
    ''' </summary>
    Private Sub BtnLstChange_Click(sender As Object, e As EventArgs) Handles BtnLstChange.Click

        selecteditem = 0
        ListSave()
        If radiolist = True Then
            radiolist = False
            My.Settings.radiolist = False
            ListChange(False)
        Else
            radiolist = True
            My.Settings.radiolist = True
            ListChange(True)
        End If
    End Sub

    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click

        ' In station mode a dialog gives a URL and an optional name. An empty URL adds nothing,
        ' and an empty name falls back to the URL as title. The URL goes in the third column
        ' because playback reads SubItems(2).
        If radiolist = True Then
            Dim MyDialogbox As New InputDialog
            If MyDialogbox.ShowDialog(Me) = DialogResult.OK Then
                Dim url As String = MyDialogbox.TextURL.Text
                Dim radioName As String = MyDialogbox.TextName.Text
                Dim dname As String

                If url <> "" Then
                    If radioName = "" Then
                        dname = url
                    Else
                        dname = radioName
                    End If
                    Dim lvi As New ListViewItem(dname)
                    lvi.SubItems.Add(radioName + "-")
                    lvi.SubItems.Add(url)
                    lvi.BackColor = ColorTranslator.FromHtml("#CACACA")
                    ListViewFile.Items.Add(lvi)
                    ListViewFile.EnsureVisible(ListViewFile.Items.Count - 1)
                End If
            End If
            MyDialogbox.Dispose()
        Else
            ' In track mode each chosen file becomes a row of title, "artist-album" and path, with
            ' tags read through BassTags.
            OpenFileDialog.Filter = "All Supported Files|*.mp3;*.mp2;*.mp1;*.mpga;*.m4a;*.m4b;*.mp4;*.m4r;*.aac;*.wav;*.wma;*.aiff;*.aif;*.ac3;*.oga;*.ogg;*.flac;*.fla;*.ts;|All Files|*|AIFF|*.aiff;*.aif;|Advanced Audio Coding MPEG-3|*.mp3;*.mp2;*.mp1;*.mpga;|Advanced Audio Coding MPEG-4|*.m4a;*.m4b;*.mp4;*.m4r;|Advanced Audio Coding|*.aac;|Dolby Digital AC-3|*.ac3;|Microsoft Wave|*.wav;|Windows Media Audio|*.wma;|Free Lossless Audio Codec|*.flac;*.fla;|Free Lossless Audio Codec (Ogg)|*.oga;*.ogg;"
            OpenFileDialog.Title = "Select Audio Files"
            If OpenFileDialog.ShowDialog() = DialogResult.OK Then

                For Each Item As String In OpenFileDialog.FileNames
                    ' When tags can't be read, TI is Nothing and the row gets the file name and
                    ' "-". A tag without a title also falls back to the file name.
                    Dim TI As TAG_INFO = BassTags.BASS_TAG_GetFromFile(Item)
                    If TI IsNot Nothing Then
                        Dim dname As String
                        If TI.title = "" Then
                            dname = My.Computer.FileSystem.GetFileInfo(Item).Name
                        Else
                            dname = TI.title
                        End If
                        Dim lvi As New ListViewItem(dname)
                        lvi.SubItems.Add(TI.artist + "-" + TI.album)
                        lvi.SubItems.Add(Item)
                        lvi.BackColor = ColorTranslator.FromHtml("#CACACA")
                        ListViewFile.Items.Add(lvi)

                    Else
                        Dim lvi As New ListViewItem(My.Computer.FileSystem.GetFileInfo(Item).Name)
                        lvi.SubItems.Add("-")
                        lvi.SubItems.Add(Item)
                        lvi.BackColor = ColorTranslator.FromHtml("#CACACA")
                        ListViewFile.Items.Add(lvi)
                    End If

                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' An enabled TimProgress marks a loaded stream; the button then toggles pause and resume, and
    ''' the spectrum is blanked with an empty bitmap while paused. Otherwise it starts loading
    ''' streamLink on the worker, unless a load is already running.
    ''' </summary>
    Private Sub ButtonPlayPause_Click(sender As Object, e As EventArgs) Handles ButtonPlayPause.Click

        If TimProgress.Enabled = True Then
            If paused = True Then
                Bass.BASS_ChannelPause(strm)
                TimVisual.Enabled = False
                Dim bmp As New Bitmap(PicVisL.Width, PicVisL.Height)
                PicVisL.Image = bmp
                PicVisR.Image = bmp

                paused = False
                ButtonPlayPause.Image = My.Resources.play
            Else
                ' BASS_ChannelStart resumes the paused channel from where it stopped.
                Bass.BASS_ChannelStart(strm)

                TimVisual.Enabled = True
                paused = True
                ButtonPlayPause.Image = My.Resources.pause
            End If
        Else
            If streamLink <> "" Then
                If bgplay = True And BackgroundWorkerPlay.IsBusy = False Then
                    ' Cleared before RunWorkerAsync, so Next, Prev and this button ignore clicks
                    ' until PlayBackground sets it again.
                    bgplay = False
                    BackgroundWorkerPlay.RunWorkerAsync()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs on the UI thread through Invoke after BackgroundWorkerPlay created strm. It starts
    ''' playback at the trackbar volume and shows tag text in the scrolling label. It then enables
    ''' both timers and hands the stream to ModuleEqualizer and the visuals.
    ''' </summary>
    Public Sub PlayBackground()

        Dim c_info As New BASS_CHANNELINFO
        Dim tag As New TAG_INFO

        ' 0 means BASS could not open the file or URL. bgplay is reset so the user can try again.
        If strm = 0 Then
            MsgBox("Error!")
            bgplay = True
            Exit Sub

        End If
        Bass.BASS_ChannelGetInfo(strm, c_info)
        ' A trackbar value of 75 gives a volume of 0.75.
        Bass.BASS_ChannelSetAttribute(strm, BASSAttribute.BASS_ATTRIB_VOL, MacTrackVolume.Value / 100.0F)
        Bass.BASS_ChannelPlay(strm, False)

        ' File tags are tried first and stream tags second, so when both succeed the URL tag text
        ' wins. The label starts at the panel's right edge and TimProgress_Tick scrolls it left.
        If BassTags.BASS_TAG_GetFromFile(strm, tag) Then
            'example of tag usage, for instance when you play a MP3, MP1, MP2 file
            ' file tags like in mp3, mp2, mp * 

            LabelMeta.Text = tag.title + "  ->> [ " & tag.bitrate & " kbps, " & c_info.ToString & " ]"
            LabelMeta.Parent = PanelMeta
            LabelMeta.Location = New Point(PanelMeta.ClientSize.Width, PanelMeta.ClientSize.Height / 2 - LabelMeta.Height / 2)
        End If


        If BassTags.BASS_TAG_GetFromURL(strm, tag) Then
            'example of tag usage, for instance when you play a Radio Stream with SHOUTcast or Icecast
            LabelMeta.Text = tag.album + "  ->> [ " & tag.bitrate & " kbps, " & c_info.ToString & " ]"
            LabelMeta.Parent = PanelMeta
            LabelMeta.Location = New Point(PanelMeta.ClientSize.Width, PanelMeta.ClientSize.Height / 2 - LabelMeta.Height / 2)
        End If

        ' Enabling TimProgress turns the play button into pause/resume, and paused True marks the
        ' channel as playing.
        TimProgress.Enabled = True
        paused = True
        ButtonPlayPause.Image = My.Resources.pause

        ' Picks up the visual last chosen, as saved by BumpVisual.
        VisNumber = My.Settings.visnumber

        m_ActiveStream = strm
        ModuleEqualizer.SetStrm(strm)
        bgplay = True
        TimVisual.Enabled = True
    End Sub

    ''' <summary>
    ''' Creates the stream on a worker thread, since opening a file or connecting to a URL may take
    ''' time. Links not starting with "http", checked in lower case, are opened as files.
    ''' </summary>
    Private Sub BackgroundWorkerPlay_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerPlay.DoWork

        ' background thread -> trigger update the UI in the main thread
        Dim playSafe As New PlayBackgroundSafe(AddressOf PlayBackground)
        ' Need to call Invoke here to access/modify the UI since 
        ' we're on a background thread otherwise it would cross thread.
        ' ie - the main thread and the background thread when assigning values
        ' to items on the main thread.

        If streamLink.ToLower.StartsWith("http") = False Then
            strm = Bass.BASS_StreamCreateFile(streamLink, 0, 0, BASSFlag.BASS_DEFAULT)

            urlFile = True
        Else

            strm = Bass.BASS_StreamCreateURL(streamLink, 0, BASSFlag.BASS_DEFAULT, Nothing, IntPtr.Zero)

            urlFile = False
        End If

        BackgroundWorkerPlay.Dispose()


        ' Invoke waits until PlayBackground has run on the UI thread.
        Me.Invoke(playSafe)

    End Sub

    ''' <summary>
    ''' Frees the stream and returns timers, labels, meters and progress bar to their idle look.
    ''' Selecting a row calls this first, so the previous stream is freed before the next one
    ''' starts.
    ''' </summary>
    Private Sub ButtonStop_Click(sender As Object, e As EventArgs) Handles ButtonStop.Click

        Bass.BASS_ChannelStop(strm)
        Bass.BASS_StreamFree(strm)
        TimProgress.Enabled = False
        TimVisual.Enabled = False

        m_ActiveStream = -1

        ' 62 is the height for zero level in the formula in TimProgress_Tick.
        PictureBoxL2.Height = 62
        PictureBoxR2.Height = 62

        ' Lowering Maximum first also pulls Value into range before it is set.
        ProgressBar.Maximum = 0
        ProgressBar.Value = 0
        LabelMeta.Text = ""
        LabelTimepos.Text = "--:--"
        LabelTimelength.Text = "--:--"
        Dim bmp As New Bitmap(PicVisL.Width, PicVisL.Height)
        PicVisL.Image = bmp
        PicVisR.Image = bmp
        ButtonPlayPause.Image = My.Resources.play
    End Sub


    ''' <summary>
    ''' Runs while a stream is loaded. It handles the end of a track, then updates the time labels,
    ''' seek bar, level meters and scrolling title.
    ''' </summary>
    Private Sub TimProgress_Tick(sender As Object, e As EventArgs) Handles TimProgress.Tick


        Dim time_length As Single
        Dim time_total As Single
        Dim time_diff As Single
        Dim bytepos As Long
        Dim bytetotal As Long

        'Yayın durdu ise
        If Bass.BASS_ChannelIsActive(strm) = BASSActive.BASS_ACTIVE_STOPPED Then
            ' At the end of a stream the timer stops. With repeat on, the stream is freed and the
            ' play handler is called; with TimProgress off, that handler creates a new stream from
            ' the same streamLink. Otherwise the next or a random row is selected, which plays it
            ' through SelectedIndexChanged.
            TimProgress.Enabled = False
            ProgressL.Value = 0
            ProgressR.Value = 0

            LabelMeta.Text = ""

            If repeat = True Then
                Bass.BASS_StreamFree(strm)
                ButtonPlayPause_Click(sender, e)
            ElseIf ListViewFile.Items.Count > 0 Then
                Dim count As Integer = ListViewFile.Items.Count
                ' With no selection left, selecting the item that played starts it again.
                ListViewFile.SelectedItems.Clear()
                If random = True Then
                    ' Static keeps one Random across all ticks. Next(0, count) returns 0 to count
                    ' - 1.
                    Static r As New System.Random
                    ListViewFile.Items(r.Next(0, count)).Selected = True
                Else
                    Dim newselect As Integer = selecteditem + 1
                    If newselect < count Then
                        ListViewFile.Items(newselect).Selected = True
                    Else
                        ListViewFile.Items(0).Selected = True
                    End If
                End If
            End If

            Exit Sub
        End If

        TimeLapse += 1
        If TimeLapse = 1 Then

            TimeLapse = 0

            ' Lengths come in bytes and are converted to seconds. The right label shows the time
            ' left, total minus position.
            bytetotal = Bass.BASS_ChannelGetLength(strm)
            bytepos = Bass.BASS_ChannelGetPosition(strm)

            'bytetotal bit gibi
            time_total = Bass.BASS_ChannelBytes2Seconds(strm, bytetotal)
            'get the seconds
            time_length = Bass.BASS_ChannelBytes2Seconds(strm, bytepos)
            time_diff = time_total - time_length

            If urlFile = True Then
                ' The bar counts KiB, so a file of more than 2 GiB of samples stays in its Integer
                ' range. ProgressBar_MouseDown seeks on the same scale.
                ProgressBar.Maximum = bytetotal \ 1024
                Try
                    ' A Value above Maximum throws, and the catch skips that update.
                    ProgressBar.Value = bytepos \ 1024
                Catch
                End Try
            End If

            LabelTimepos.Text = Utils.FixTimespan(time_length, "MMSS")


            ' A length of 0 or less, as for a live stream, shows dashes instead of a remaining
            ' time.
            If bytetotal > 0 Then
                LabelTimelength.Text = Utils.FixTimespan(time_diff, "MMSS")
            Else
                LabelTimelength.Text = "--:--"

            End If

        End If

        ' The level packs both channels into one Integer. The low and high words are split out for
        ' left and right.
        RetVal = Bass.BASS_ChannelGetLevel(strm)

        ' Each half is divided by 4, so a half of 8000 gives a meter value of 2000.
        ProgressL.Value = Math.Abs(Utils.LowWord(RetVal) / 4)
        ProgressR.Value = Math.Abs(Utils.HighWord(RetVal) / 4)

        ' The overlay shrinks as the level grows. A meter value of 2000 gives 2000 / 133 ≈ 15.04,
        ' so the height becomes about 47 of 62.
        PictureBoxL2.Height = 62 - ProgressL.Value / 133
        PictureBoxR2.Height = 62 - ProgressR.Value / 133

        ' Scrolls the title 10 px left per tick and restarts it at the panel's right edge once it
        ' has fully left on the left.
        If LabelMeta.Right < 0 Then
            LabelMeta.Left = PanelMeta.ClientSize.Width
        Else
            LabelMeta.Left -= 10
        End If

    End Sub

    ''' <summary>
    ''' Writes each row as title#column2#path, one line per row, to the file of the current mode.
    ''' ListChange reads them back by splitting on "#", so a "#" inside a field shifts the columns
    ''' on reload.
    ''' </summary>
    Private Sub ListSave()
        Dim Writer As System.IO.StreamWriter

        If radiolist = True Then
            ' Both lists live in the BT-Radyolari subfolder. The file is overwritten on each save.
            Writer = New System.IO.StreamWriter(appDataFolder + "\BT-Radyolari\radiolist.dat")
        Else
            Writer = New System.IO.StreamWriter(appDataFolder + "\BT-Radyolari\tracklist.dat")
        End If


        Dim item As ListViewItem
        For Each item In ListViewFile.Items
            Writer.WriteLine(item.Text & "#" & item.SubItems(1).Text & "#" & item.SubItems(2).Text)
        Next
        Writer.Close()
    End Sub

    ''' <summary>
    ''' A drag is accepted only when it carries a file list, and the Move cursor is shown.
    ''' </summary>
    Private Sub ListViewFile_DragEnter(sender As Object, e As DragEventArgs) Handles ListViewFile.DragEnter

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Move   ' Display the Move cursor.
        End If
    End Sub

    ''' <summary>
    ''' Each dropped file with a supported extension becomes a row like those from BtnBrowse_Click,
    ''' and other files are skipped. Drops are allowed only in track mode.
    ''' </summary>
    Private Sub ListViewFile_DragDrop(sender As Object, e As DragEventArgs) Handles ListViewFile.DragDrop

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim files() As String = e.Data.GetData(DataFormats.FileDrop)
            For i As Integer = 0 To files.Length - 1
                ' The extension, in lower case, must match an entry, leading dot included. The list
                ' mirrors the filter in BtnBrowse_Click.
                If (Array.IndexOf(New String() {".mp3", ".mp2", ".mp1", ".mpga", ".m4a", ".m4b", ".mp4", ".m4r", ".aac", ".wav", ".wma", ".aiff", ".aif", ".ac3", ".oga", ".ogg", ".flac", ".fla", ".ts"}, My.Computer.FileSystem.GetFileInfo(files(i)).Extension.ToLower) >= 0) Then
                    Dim TI As TAG_INFO = BassTags.BASS_TAG_GetFromFile(files(i))
                    If TI IsNot Nothing Then
                        Dim dname As String
                        If TI.title = "" Then
                            dname = My.Computer.FileSystem.GetFileInfo(files(i)).Name
                        Else
                            dname = TI.title
                        End If
                        Dim lvi As New ListViewItem(dname)
                        lvi.SubItems.Add(TI.artist + "-" + TI.album)
                        lvi.SubItems.Add(files(i))
                        lvi.BackColor = ColorTranslator.FromHtml("#CACACA")
                        ListViewFile.Items.Add(lvi)
                    Else
                        Dim lvi As New ListViewItem(My.Computer.FileSystem.GetFileInfo(files(i)).Name)
                        lvi.SubItems.Add("-")
                        lvi.SubItems.Add(files(i))
                        lvi.BackColor = ColorTranslator.FromHtml("#CACACA")
                        ListViewFile.Items.Add(lvi)
                    End If
                End If

            Next
            If ListViewFile.Items.Count > 0 Then
                ListViewFile.EnsureVisible(ListViewFile.Items.Count - 1)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clears the list, resets selecteditem to 0 and rebuilds the list for the chosen mode.
    ''' Stations load from the cache file, or are downloaded through BackgroundWorker when the file
    ''' is missing or the last fetch is more than five whole days old. Tracks load from
    ''' tracklist.dat when it exists.
    ''' </summary>
    Sub ListChange(ByVal onradio As Boolean)

        LabelError.Visible = False
        ListViewFile.Clear()
        selecteditem = 0
        ListViewFile.Columns.Add("Title", 100, HorizontalAlignment.Left)
        ListViewFile.Columns.Add("Artist", 100, HorizontalAlignment.Left)

        If onradio = True Then

            BtnLstChange.Image = My.Resources.list

            Dim APIstartTime As Date = My.Settings.startTime
            Dim nowTime As Date = Date.Now

            ' Days counts whole days: a fetch 6 days ago gives 6 and reloads, while 5 days and 23
            ' hours gives 5 and uses the cache.
            If nowTime.Subtract(APIstartTime).Days > 5 Or (File.Exists(appDataFolder + "\BT-Radyolari\radiolist.dat") = False) Then
                ' The loading image replaces the list until BackgroundUpdate shows it again.
                PictureBoxLoad.Visible = True
                ListViewFile.Visible = False
                ' A fetch that is still running fills the list when it ends. BackgroundUpdate
                ' stamps the time only when the stations arrive and are shown.
                If BackgroundWorker.IsBusy = False Then BackgroundWorker.RunWorkerAsync()
            Else

                If File.Exists(appDataFolder + "\BT-Radyolari\radiolist.dat") Then

                    Dim satirlar() As String

                    satirlar = File.ReadAllLines(appDataFolder + "\BT-Radyolari\radiolist.dat")
                    For Each satir As String In satirlar
                        ' Each line needs at least three "#"-separated fields, as ListSave writes
                        ' them, since kelime(2) is read without a check.
                        Dim kelime() As String = satir.Split("#")
                        Dim lvi As New ListViewItem(kelime(0))
                        lvi.SubItems.Add(kelime(1))
                        lvi.SubItems.Add(kelime(2))
                        lvi.BackColor = ColorTranslator.FromHtml("#CACACA")
                        ListViewFile.Items.Add(lvi)
                    Next

                End If
            End If
            ' Drops are refused in station mode, where rows hold URLs.
            ListViewFile.AllowDrop = False
        Else
            ListViewFile.AllowDrop = True

            BtnLstChange.Image = My.Resources.radio

            If File.Exists(appDataFolder + "\BT-Radyolari\tracklist.dat") Then


                Dim satirlar() As String

                satirlar = File.ReadAllLines(appDataFolder + "\BT-Radyolari\tracklist.dat")
                For Each satir As String In satirlar
                    Dim kelime() As String = satir.Split("#")
                    Dim lvi As New ListViewItem(kelime(0))
                    lvi.SubItems.Add(kelime(1))
                    lvi.SubItems.Add(kelime(2))
                    lvi.BackColor = ColorTranslator.FromHtml("#CACACA")
                    ListViewFile.Items.Add(lvi)
                Next

            End If
        End If


    End Sub

    ''' <summary>
    ''' Applies the volume to the current stream at once and stores the new value as text.
    ''' </summary>
    Private Sub MacTrackVolume_Scroll(sender As Object, e As EventArgs) Handles MacTrackVolume.Scroll
        Bass.BASS_ChannelSetAttribute(strm, BASSAttribute.BASS_ATTRIB_VOL, MacTrackVolume.Value / 100.0F)
        LabelVolumeText.Text = MacTrackVolume.Value.ToString
        My.Settings.setvolume = MacTrackVolume.Value.ToString
    End Sub

    Private Sub ProgressBar_MouseEnter(sender As Object, e As EventArgs) Handles ProgressBar.MouseEnter
        Me.Cursor = Cursors.Hand
    End Sub

    Private Sub ProgressBar_MouseLeave(sender As Object, e As EventArgs) Handles ProgressBar.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ProgressBar_MouseDown(sender As Object, e As MouseEventArgs) Handles ProgressBar.MouseDown
        If urlFile = True Then
            ' The click's share of the width picks the KiB: 173 of 346 px on a 1,000-KiB track seeks
            ' to KiB 500, byte 512,000.
            Dim pos As Double = (e.X / ProgressBar.Width) * (ProgressBar.Maximum - ProgressBar.Minimum)
            ProgressBar.Value = Convert.ToInt32(pos)
            Bass.BASS_ChannelSetPosition(strm, Convert.ToInt64(pos) * 1024)
        End If
    End Sub

    ''' <summary>
    ''' Selecting a row plays it: the old row gets the list colour back and the current stream is
    ''' stopped. The new row's link is taken from its third column and the play handler starts it.
    ''' The playing row is marked by a transparent background.
    ''' </summary>
    Private Sub ListViewFile_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListViewFile.SelectedIndexChanged
        For Each lvi As ListViewItem In ListViewFile.SelectedItems
            If lvi.Selected = True Then
                ListViewFile.Items(selecteditem).BackColor = ColorTranslator.FromHtml("#CACACA")

                ButtonStop_Click(sender, e)
                selecteditem = lvi.Index
                ListViewFile.EnsureVisible(selecteditem)
                lvi.Focused = False

                LabelTrackName.Text = lvi.SubItems(0).Text
                streamLink = lvi.SubItems(2).Text
                lvi.BackColor = Color.Transparent
                ButtonPlayPause_Click(sender, e)
            End If

        Next
    End Sub

    ''' <summary>
    ''' Invoked on the UI thread with the "radyolar" token, or with Nothing after a download or
    ''' parse failure. Each station object supplies name as title, "sehir-tur" as the second column
    ''' and adres as the link. Success stamps the fetch time; failure shows the error label and sets
    ''' an old time, so the next ListChange fetches again.
    ''' </summary>
    Public Sub BackgroundUpdate(radyolar As JToken)
        PictureBoxLoad.Visible = False
        ListViewFile.Visible = True

        ' The list was switched to local files while the stations loaded: they are not shown, and
        ' the unstamped time makes the radio list fetch them again.
        If radiolist = False Then Exit Sub
        If radyolar IsNot Nothing Then
            Dim radyo As JObject
            For Each radyo In radyolar
                Dim sehir As String = CStr(radyo.Item("sehir"))
                Dim tur As String = CStr(radyo.Item("tur"))
                Dim lvi As New ListViewItem(CStr(radyo.Item("name")))
                lvi.SubItems.Add(sehir + "-" + tur)
                lvi.SubItems.Add(CStr(radyo.Item("adres")))
                lvi.BackColor = ColorTranslator.FromHtml("#CACACA")
                ListViewFile.Items.Add(lvi)

            Next
            My.Settings.startTime = Date.Now
        Else
            LabelError.Visible = True
            My.Settings.startTime = "01.01.2023 00:00:00"
        End If
    End Sub

    ''' <summary>
    ''' Downloads the station JSON from the URL in settings and passes its "radyolar" token to
    ''' BackgroundUpdate. A missing token gives Nothing, which takes the same error path as an
    ''' exception.
    ''' </summary>
    Private Sub BackgroundWorker_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker.DoWork

        ' background thread -> trigger update the UI in the main thread
        Dim updateSafe As New BackgroundUpdateSafe(AddressOf BackgroundUpdate)
        ' Need to call Invoke here to access/modify the UI since 
        ' we're on a background thread otherwise it would cross thread.
        ' ie - the main thread and the background thread when assigning values
        ' to items on the main thread.
        Try
            Dim radyolar As JToken

            Dim data As String = New WebClient().DownloadString(My.Settings.stationsUrl)
            Dim oData As JObject = JObject.Parse(data)

            radyolar = oData.SelectToken("radyolar")

            Me.Invoke(updateSafe, radyolar)

        Catch
            ' Wrapping in an array makes Invoke pass one Nothing argument instead of treating it
            ' as no argument list.
            Me.Invoke(updateSafe, New Object() {Nothing})
        End Try
        BackgroundWorker.Dispose()

    End Sub

    ''' <summary>
    ''' Double-clicking either spectrum box moves on to the next visual.
    ''' </summary>
    Private Sub PicVis_DoubleClick(sender As Object, e As EventArgs) Handles PicVisL.DoubleClick, PicVisR.DoubleClick

        BumpVisual()

    End Sub

    ''' <summary>
    ''' Square root taken as a power of 0.5. The visuals use it to lift small FFT values so quiet
    ''' bins still show.
    ''' </summary>
    Public Function Sqrt(ByVal num As Double) As Double
        Return num ^ 0.5
    End Function

    ''' <summary>
    ''' Cycles 0, 1, 2, 0 and saves the choice so it is kept between runs.
    ''' </summary>
    Public Sub BumpVisual()

        VisNumber += 1
        If VisNumber = 3 Then
            VisNumber = 0
        End If
        My.Settings.visnumber = VisNumber

    End Sub

    ''' <summary>
    ''' Draws mirrored bars: at every 4 px, one bin draws Y up from the middle in one colour and Y
    ''' down in another. Y is sqrt(bin) * 3 * height, clamped to 0..height. With a height of 60, a
    ''' bin of 0.01 gives 0.1 * 3 * 60 = 18 px.
    ''' </summary>
    Public Sub Visual1()

        Dim bmp As New Bitmap(PicVisL.Width, PicVisL.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim p As New Pen(Color.Azure, 2)
        Dim pr As New Pen(Color.BlueViolet, 2)

        Dim sngRaw(1023) As Single
        g.SmoothingMode = SmoothingMode.AntiAlias

        If Bass.BASS_ChannelIsActive(m_ActiveStream) <> BASSActive.BASS_ACTIVE_STOPPED Then
            ' x + 1 skips the first bin. The index stays within the 1,024 elements only while the
            ' box is at most 1,022 px wide.
            Bass.BASS_ChannelGetData(m_ActiveStream, sngRaw, BASSData.BASS_DATA_FFT1024)

            For x As Integer = 0 To PicVisL.Width Step 4
                Y = Me.Sqrt(sngRaw(x + 1)) * 3 * PicVisL.Height
                If Y > PicVisL.Height Then
                    Y = PicVisL.Height
                End If
                If Y < 0 Then
                    Y = 0
                End If
                g.DrawLine(p, x + 2, PicVisL.Height \ 2, x + 2, PicVisL.Height \ 2 - Y)
                g.DrawLine(pr, x + 2, PicVisL.Height \ 2 + Y, x + 2, PicVisL.Height \ 2)
            Next

            ' The same bitmap is shown in both boxes.
            PicVisL.Image = bmp
            PicVisR.Image = bmp
            Try
                sngRaw = Nothing
                p.Dispose()
                pr.Dispose()

                g.Dispose()
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Draws bars rising from the bottom, one every 8 px, each with a 2-px cap at its top in a
    ''' second colour. Y is clamped above only.
    ''' </summary>
    Public Sub Visual2()

        Dim bmp As New Bitmap(PicVisL.Width, PicVisL.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim p As New Pen(Color.OrangeRed, 5)
        Dim pr As New Pen(Color.Yellow, 5)

        Dim sngRaw(1023) As Single
        g.SmoothingMode = SmoothingMode.AntiAlias

        If Bass.BASS_ChannelIsActive(m_ActiveStream) <> BASSActive.BASS_ACTIVE_STOPPED Then
            Bass.BASS_ChannelGetData(m_ActiveStream, sngRaw, BASSData.BASS_DATA_FFT1024)

            For x As Integer = 0 To PicVisL.Width Step 8
                Y = Me.Sqrt(sngRaw(x + 1)) * 3 * PicVisL.Height
                If Y > PicVisL.Height Then
                    Y = PicVisL.Height
                End If

                g.DrawLine(p, x + 2, PicVisL.Height, x + 2, PicVisL.Height - Y)
                g.DrawLine(pr, x + 2, PicVisL.Height - Y, x + 2, PicVisL.Height - Y - 2)
            Next

            PicVisL.Image = bmp
            PicVisR.Image = bmp
            Try
                sngRaw = Nothing

                pr.Dispose()
                p.Dispose()

                g.Dispose()
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Draws 5-by-10 px ellipses placed at every fourth bin's height. Subtracting 4 from Y puts a
    ''' silent bin just below the visible bottom edge.
    ''' </summary>
    Public Sub Visual3()
        Dim bmp As New Bitmap(PicVisL.Width, PicVisL.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim p As New Pen(Color.Green, 2)


        Dim sngRaw(1023) As Single
        g.SmoothingMode = SmoothingMode.AntiAlias

        If Bass.BASS_ChannelIsActive(m_ActiveStream) <> BASSActive.BASS_ACTIVE_STOPPED Then
            Bass.BASS_ChannelGetData(m_ActiveStream, sngRaw, BASSData.BASS_DATA_FFT1024)

            For x As Integer = 0 To PicVisL.Width Step 4
                Y = Me.Sqrt(sngRaw(x + 1)) * 3 * PicVisL.Height - 4
                If Y > PicVisL.Height Then
                    Y = PicVisL.Height
                End If
                g.DrawEllipse(p, x, PicVisL.Height - Y, 5, 10)
            Next

            PicVisL.Image = bmp
            PicVisR.Image = bmp
            Try
                sngRaw = Nothing
                p.Dispose()

                g.Dispose()
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Draws the chosen visual only while a stream is active. The single-line If resets the count
    ''' when Now changes; otherwise it counts the tick and skips drawing once more than FPS ticks
    ''' share one Now value.
    ''' </summary>
    Private Sub TimVisual_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimVisual.Tick
        If m_ActiveStream <> -1 Then
            If Now <> StartTimeDate Then PlaybackCount = 0 : StartTimeDate = Now Else PlaybackCount += 1 : If PlaybackCount > FPS Then Exit Sub

            If VisNumber = 0 Then
                Visual1()

            ElseIf VisNumber = 1 Then
                Visual2()

            ElseIf VisNumber = 2 Then
                Visual3()

            End If

        End If

    End Sub

End Class
