Imports System.Reflection

Public Class LocalListTests
    Inherits MainTest

    ''' <summary>Answers Mono's file dialog as a user does: types the quoted names and presses Open.</summary>
    Private Shared Sub ChooseFiles(dialog As FileDialog, ParamArray files() As String)
        ' Reads a non-public instance field of the dialog by name through reflection, so the test
        ' can reach the dialog's own text box and button.
        Dim field = Function(name As String) GetType(FileDialog).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog)
        ' Each name is wrapped in double quotes and the names are joined by spaces, the way a user
        ' types several files. For example, two files give "a" "b".
        CType(field("fileNameComboBox"), ComboBox).Text = String.Join(" ", files.Select(Function(f) """" & f & """"))
        CType(field("openSaveButton"), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub FilesFromTheDialogShowTheirTagsOrName()
        Dim form As Main = OpenMain()
        ' The first action answers the dialog that the Browse click opens. The files are chosen in
        ' this order, and the rows must come out in the same order.
        WhenModal(Sub(dialog) ChooseFiles(form.OpenFileDialog, Tagged, Tone), Sub() form.BtnBrowse.PerformClick())

        ' A tagged file shows its title, then artist-album. An untagged one shows its file name
        ' and a lone dash. The full path ends each row.
        Assert.Equal({"Test Title|Test Artist-Test Album|" & Tagged, "tone.wav|-|" & Tone}, Rows(form))
    End Sub

    <Fact>
    Public Sub DroppedAudioFilesAreAddedAndOthersLeftOut()
        Dim text As String = Path.Combine(Audio, "notes.txt")
        IO.File.WriteAllText(text, "not audio")
        Dim form As Main = OpenMain()
        ' The text file sits between the two audio files, so the expected rows also show that the
        ' drop keeps the order of the files it accepts.
        Dim data As New DataObject(DataFormats.FileDrop, New String() {Tone, text, Tagged})
        Dim enter As New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        Raise(form.ListViewFile, "DragEnter", enter)
        Raise(form.ListViewFile, "DragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.Move))

        ' The effect set during DragEnter is what allows the drop that follows.
        Assert.Equal(DragDropEffects.Move, enter.Effect)
        Assert.Equal({"tone.wav|-|" & Tone, "Test Title|Test Artist-Test Album|" & Tagged}, Rows(form))
    End Sub

    <Fact>
    Public Sub MinusRemovesTheSelectedItemAndStaysInTheList()
        ' Tone appears twice so that removal by position can be seen. Item 2 goes first, then the
        ' selection stays on the new last item, Tagged, and the second click removes that, leaving
        ' the first Tone.
        Dim form As Main = OpenLocal(Tone, Tagged, Tone)
        PlayItem(form, 2)
        form.BtnMinus.PerformClick()
        form.BtnMinus.PerformClick()

        Assert.Equal({"tone.wav|-|" & Tone}, Rows(form))
        ' The third click empties the list, and the fourth, on an empty list, must not fail.
        form.BtnMinus.PerformClick()
        form.BtnMinus.PerformClick()
        Assert.Empty(Rows(form))
    End Sub

    <Fact>
    Public Sub ClearKeepsTheColumnsAndANewListPlays()
        Dim form As Main = OpenLocal(Tone, Tone, Tagged)
        PlayItem(form, 2)
        ' X clears the list while item 2, the 3 s tagged file, is playing.
        form.BtnRemove.PerformClick()
        ' The track plays on; next, previous and its end find an empty list.
        form.ButtonNext.PerformClick()
        form.ButtonPrev.PerformClick()
        ' Four seconds outlast the 3 s track, so the progress timer must stop at its end even with
        ' nothing left to go on to.
        Assert.True(WaitFor(Function() Not form.TimProgress.Enabled, 4))

        Assert.Empty(Rows(form))
        ' Both columns survive the clear, so a dropped file fills the list again as before.
        Assert.Equal(2, form.ListViewFile.Columns.Count)
        Raise(form.ListViewFile, "DragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {Tagged}), 0, 0, 0, DragDropEffects.All, DragDropEffects.Move))
        PlayItem(form, 0)
        ' The dropped item takes the tag title as its name, and playing it shows that name.
        Assert.Equal("Test Title", form.LabelTrackName.Text)
    End Sub

    <Fact>
    Public Sub SwitchingSavesTheShownListAndBringsItBack()
        WriteList("radiolist.dat", "Radyo#Şehir-Tür#http://127.0.0.1:9/stream")
        Dim form As Main = OpenLocal(Tone, Tagged)
        form.BtnMinus.PerformClick()
        form.BtnLstChange.PerformClick()

        Assert.Equal({"tagged.mp3#-#" & Tagged}, ReadList("tracklist.dat"))
        Assert.Equal({"Radyo|Şehir-Tür|http://127.0.0.1:9/stream"}, Rows(form))
        Assert.True(Player.Settings.radiolist)
        form.BtnLstChange.PerformClick()
        Assert.Equal({"tagged.mp3|-|" & Tagged}, Rows(form))
        Assert.Equal({"Radyo#Şehir-Tür#http://127.0.0.1:9/stream"}, ReadList("radiolist.dat"))
        Assert.False(Player.Settings.radiolist)
    End Sub

End Class
