Imports System.Net.Sockets

''' <summary>The stations stand-in serves Radyo Deneme (Gümülcine, Pop), Trakya FM (İskeçe, Türkü) and
''' Rodop Sesi (Dedeağaç, Haber), each a 10 s WAV tone at 22050 Hz mono announced as 352 kbps.</summary>
Public Class RadioTests
    Inherits MainTest

    ''' <summary>
    ''' Every test here starts with the radio list shown rather than the local list.
    ''' </summary>
    Public Sub New()
        Player.Settings.radiolist = True
    End Sub

    Private Shared Function Served(url As String) As String()
        ' Expected rows are built from the list address: its /android.php part becomes /stream/,
        ' and the three stations are numbered 1 to 3 after it.
        Dim root As String = url.Replace("/android.php", "/stream/")
        Return {"Radyo Deneme|Gümülcine-Pop|" & root & "1", "Trakya FM|İskeçe-Türkü|" & root & "2", "Rodop Sesi|Dedeağaç-Haber|" & root & "3"}
    End Function

    <Fact>
    Public Sub TheListIsFetchedInTheBackgroundAndKept()
        Dim url As String = StartStations()
        ' A start time far in the past makes Main fetch the list instead of reading the kept file.
        Player.Settings.startTime = "10.10.2021 10:10:10"
        Dim form As New Main()
        form.Show()

        ' While the fetch runs, the loading picture is shown in place of the list.
        Assert.True(form.PictureBoxLoad.Visible)
        Assert.False(form.ListViewFile.Visible)
        Assert.True(WaitFor(Function() form.ListViewFile.Items.Count = 3))
        Assert.False(form.PictureBoxLoad.Visible)
        Assert.True(form.ListViewFile.Visible)
        Assert.Equal(Served(url), Rows(form))
        form.Close()
        ' Closing writes the fetched list to radiolist.dat, with # in place of the | between
        ' fields.
        Assert.Equal(Served(url).Select(Function(r) r.Replace("|", "#")), ReadList("radiolist.dat"))
    End Sub

    <Fact>
    Public Sub TheKeptListServesForSixDaysThenIsFetchedAgain()
        Dim url As String = StartStations()
        WriteList("radiolist.dat", "Kept#Şehir-Tür#http://127.0.0.1:9/kept")
        ' A start time six days less an hour ago keeps the saved list in use. At six days, below,
        ' the list is fetched again and startTime is reset to the present.
        Player.Settings.startTime = Date.Now.AddDays(-6).AddHours(1).ToString()
        Dim form As Main = OpenMain()
        Assert.Equal({"Kept|Şehir-Tür|http://127.0.0.1:9/kept"}, Rows(form))
        form.Close()

        Player.Settings.startTime = Date.Now.AddDays(-6).ToString()
        form = OpenMain()
        Assert.True(WaitFor(Function() form.ListViewFile.Items.Count = 3))
        Assert.Equal(Served(url), Rows(form))
        Assert.InRange(CDate(Player.Settings.startTime), Date.Now.AddMinutes(-1), Date.Now)
    End Sub

    <Fact>
    Public Sub AnAddressThatDoesNotAnswerShowsTheErrorAndTheNextStartFetches()
        ' A held port, closed again, refuses the request.
        HoldStations().Stop()
        ' An old start time sends Main to the closed port for the list.
        Player.Settings.startTime = "10.10.2021 10:10:10"
        Dim form As Main = OpenMain()

        Assert.True(WaitFor(Function() form.LabelError.Visible))
        Assert.Empty(Rows(form))
        ' On failure the start time is set to a fixed past value older than six days, so the next
        ' start fetches again.
        Assert.Equal("01.01.2023 00:00:00", Player.Settings.startTime)
    End Sub

    <Fact>
    Public Sub TheXButtonFetchesTheRadioListAgain()
        Dim url As String = StartStations()
        WriteList("radiolist.dat", "Kept#Şehir-Tür#http://127.0.0.1:9/kept")
        Dim form As Main = OpenMain()
        Assert.Single(Rows(form))
        ' On the radio list, X drops the single kept entry and fetches the stations afresh.
        form.BtnRemove.PerformClick()

        Assert.True(WaitFor(Function() form.ListViewFile.Items.Count = 3))
        Assert.Equal(Served(url), Rows(form))
    End Sub

    <Fact>
    Public Sub TheXButtonPressedTwiceWaitsForTheFetchAndTheNewListPlays()
        ' The stations are local tone files, so they play without a stream server.
        WriteList("radiolist.dat", "A#-#" & Tone, "B#-#" & Tone, "C#-#" & Tone)
        Dim form As Main = OpenMain()
        PlayItem(form, 2)
        form.ButtonStop.PerformClick()
        ' The held listener answers only when Answer is called, so both X presses happen while the
        ' fetch is pending.
        Dim held As TcpListener = HoldStations()
        form.BtnRemove.PerformClick()
        form.BtnRemove.PerformClick()
        Answer(held, "Tek", Tone)
        held.Stop()

        ' One answer gives exactly one station, so the second press added neither a second fetch's
        ' rows nor duplicates.
        Assert.True(WaitFor(Function() form.ListViewFile.Items.Count = 1))
        PlayItem(form, 0)
        Assert.Equal("Tek", form.LabelTrackName.Text)
    End Sub

    ''' <summary>Fills the Add link dialog as a user does and presses the given button.</summary>
    Private Shared Sub AddLink(form As Main, url As String, name As String, Optional ok As Boolean = True)
        WhenModal(Sub(modal)
                      ' The modal is cast to InputDialog, so any other dialog would make the cast
                      ' throw.
                      Dim dialog As InputDialog = CType(modal, InputDialog)
                      dialog.TextURL.Text = url
                      dialog.TextName.Text = name
                      ' Cancel must leave the list unchanged, as the test below checks.
                      If ok Then dialog.BtndylgOK.PerformClick() Else dialog.BtndylgCansel.PerformClick()
                  End Sub,
                  Sub() form.BtnBrowse.PerformClick())
    End Sub

    <Fact>
    Public Sub AddLinkAddsAStationWithItsName()
        WriteList("radiolist.dat")
        Dim form As Main = OpenMain()
        AddLink(form, "http://127.0.0.1:9/yeni", "Yeni Radyo")

        ' The name fills the first column and, followed by a dash, the second.
        Assert.Equal({"Yeni Radyo|Yeni Radyo-|http://127.0.0.1:9/yeni"}, Rows(form))
    End Sub

    <Fact>
    Public Sub AnEmptyNameUsesTheUrlAndAnEmptyUrlOrCancelAddsNothing()
        WriteList("radiolist.dat")
        Dim form As Main = OpenMain()
        AddLink(form, "http://127.0.0.1:9/adsiz", "")
        AddLink(form, "", "Adresiz")
        AddLink(form, "http://127.0.0.1:9/iptal", "İptal", ok:=False)

        ' Only the first call adds a row. With no name, the URL takes its place and the second
        ' column is a bare dash. An empty URL and Cancel both add nothing.
        Assert.Equal({"http://127.0.0.1:9/adsiz|-|http://127.0.0.1:9/adsiz"}, Rows(form))
    End Sub

    <Fact>
    Public Sub StationsThatArriveAfterASwitchStayOutOfTheLocalList()
        WriteList("tracklist.dat", "A#-#" & Tone)
        Dim held As TcpListener = HoldStations()
        Player.Settings.startTime = "10.10.2021 10:10:10"
        Dim form As Main = OpenMain()
        ' Switches to the local list while the fetch is still waiting for its answer.
        form.BtnLstChange.PerformClick()
        Answer(held, "Geç", Tone)
        Assert.True(WaitFor(Function() Not form.BackgroundWorker.IsBusy))

        ' Stations answered after the switch must not appear among the local rows.
        Assert.Equal({"A|-|" & Tone}, Rows(form))
        ' Back on the radio list the stations are fetched again, not read from the empty list the
        ' switch saved.
        form.BtnLstChange.PerformClick()
        ' The fetch starts at once on the switch back, before any answer arrives.
        Assert.True(form.BackgroundWorker.IsBusy)
        Answer(held, "Geç", Tone)
        held.Stop()
        Assert.True(WaitFor(Function() form.ListViewFile.Items.Count = 1))
        Assert.Equal("Geç", form.ListViewFile.Items(0).Text)
    End Sub

    <Fact>
    Public Sub SelectingAStationPlaysItsStream()
        StartStations()
        Player.Settings.startTime = "10.10.2021 10:10:10"
        Dim form As Main = OpenMain()
        Assert.True(WaitFor(Function() form.ListViewFile.Items.Count = 3))
        PlayItem(form, 1)

        Assert.Equal("Trakya FM", form.LabelTrackName.Text)
        ' The announced 352 kbps, 22050 Hz mono appear in the meta line. The clock counts up, but
        ' a stream has no length to show.
        Assert.Equal("Trakya FM  ->> [ 352 kbps, 22050 Hz, mono ]", form.LabelMeta.Text)
        Assert.True(WaitFor(Function() form.LabelTimepos.Text = "00:01", 3))
        Assert.Equal("--:--", form.LabelTimelength.Text)
    End Sub

End Class
