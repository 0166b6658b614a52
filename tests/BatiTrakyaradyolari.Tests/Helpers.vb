Imports System.Net.Sockets
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets Main as the program shows it, with the program's folders under a folder of the
''' test run's own, settings at their defaults and empty lists. Whatever a test leaves open is closed.
''' </summary>
Public MustInherit Class MainTest
    Implements IDisposable

    Protected Shared ReadOnly Home As String = Path.Combine(Path.GetTempPath(), "bt-radyolari-tests-" & Process.GetCurrentProcess().Id)
    Protected Shared ReadOnly DataFolder As String = Path.Combine(Home, "config", "BT-Radyolari")
    Protected Shared ReadOnly Audio As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")
    Protected ReadOnly Tagged As String = Path.Combine(Audio, "tagged.mp3")
    Protected ReadOnly Tone As String = Path.Combine(Audio, "tone.wav")
    ''' <summary>The level of tone.wav, a 1055 Hz sine at 0.3 of full scale, as the meters show
    ''' it: 0.3 of 32768, by 4.</summary>
    Protected Const ToneLevel As Integer = 2457
    Private stations As Process

    Shared Sub New()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Path.Combine(Home, "config"))
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", Path.Combine(Home, "data"))
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
    End Sub

    Protected Sub New()
        If Directory.Exists(DataFolder) Then Directory.Delete(DataFolder, True)
        For Each setting As Configuration.SettingsProperty In Player.Settings.Properties
            If setting.Name <> "stationsUrl" Then
                Player.Settings(setting.Name) = ComponentModel.TypeDescriptor.GetConverter(setting.PropertyType).ConvertFromInvariantString(CStr(setting.DefaultValue))
            End If
        Next
        Player.Settings.radiolist = False
        Player.Settings.startTime = Date.Now.ToString()
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            form.Close()
        Next
        If stations IsNot Nothing Then stations.Kill()
    End Sub

    ''' <summary>Shows Main as the program does at start.</summary>
    Protected Function OpenMain() As Main
        Dim form As New Main()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>Pumps the window messages until the condition holds; False after the time is up.</summary>
    Protected Shared Function WaitFor(condition As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim stopwatch As Stopwatch = Stopwatch.StartNew()
        While Not condition()
            If stopwatch.Elapsed.TotalSeconds > seconds Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return True
    End Function

    ''' <summary>Lets the window work for the given time.</summary>
    Protected Shared Sub Pump(seconds As Double)
        WaitFor(Function() False, seconds)
    End Sub

    ''' <summary>Runs action; when a modal window opens meanwhile, hands it to answer.</summary>
    Protected Shared Sub WhenModal(answer As Action(Of Form), action As Action)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim modal As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal)
                If modal IsNot Nothing Then
                    timer.Stop()
                    answer(modal)
                End If
            End Sub
        timer.Start()
        action()
        timer.Dispose()
    End Sub

    ''' <summary>Raises a control's event as Windows Forms does, through its protected On method.</summary>
    Protected Shared Sub Raise(control As Control, name As String, e As EventArgs)
        control.GetType().GetMethod("On" & name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {e})
    End Sub

    Protected Shared Function SameImage(image As Image, expected As Bitmap) As Boolean
        Return CType(image, Bitmap).GetPixel(0, 0) = expected.GetPixel(0, 0)
    End Function

    ''' <summary>The list's rows as "name|info|path".</summary>
    Protected Shared Function Rows(form As Main) As String()
        Return form.ListViewFile.Items.Cast(Of ListViewItem).Select(
            Function(i) i.Text & "|" & i.SubItems(1).Text & "|" & i.SubItems(2).Text).ToArray()
    End Function

    ''' <summary>Writes a list file as ListSave does, one "name#info#path" line an item.</summary>
    Protected Shared Sub WriteList(file As String, ParamArray lines() As String)
        Directory.CreateDirectory(DataFolder)
        IO.File.WriteAllLines(Path.Combine(DataFolder, file), lines)
    End Sub

    Protected Shared Function ReadList(file As String) As String()
        Return IO.File.ReadAllLines(Path.Combine(DataFolder, file))
    End Function

    ''' <summary>Main with the local list holding the given files, as tracklist.dat gives it.</summary>
    Protected Function OpenLocal(ParamArray files() As String) As Main
        WriteList("tracklist.dat", files.Select(Function(f) Path.GetFileName(f) & "#-#" & f).ToArray())
        Return OpenMain()
    End Function

    ''' <summary>Main with a local list of tone.wav items named A, B, C...</summary>
    Protected Function OpenTones(count As Integer) As Main
        WriteList("tracklist.dat", Enumerable.Range(0, count).Select(Function(i) ChrW(65 + i) & "#-#" & Tone).ToArray())
        Return OpenMain()
    End Function

    ''' <summary>True once a stream plays and the worker that opened it has finished, so that the
    ''' next item can be opened.</summary>
    Protected Shared Function Playing(form As Main) As Boolean
        Return form.TimProgress.Enabled AndAlso Not form.BackgroundWorkerPlay.IsBusy
    End Function

    ''' <summary>Selects an item as a click does, and waits until its stream plays.</summary>
    Protected Shared Sub PlayItem(form As Main, index As Integer)
        form.ListViewFile.Items(index).Selected = True
        Assert.True(WaitFor(Function() Playing(form)), "the item did not start")
    End Sub

    ''' <summary>Starts the stations stand-in on a free loopback port and points the setting at it.</summary>
    Protected Function StartStations() As String
        Dim probe As New TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port As Integer = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        stations = Process.Start(New ProcessStartInfo("mono", "Stations.exe 127.0.0.1 " & port) With {
            .UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory})
        Dim url As String = "http://127.0.0.1:" & port & "/android.php"
        Assert.True(WaitFor(Function() Answers(url)), "the stations stand-in did not start")
        Player.Settings("stationsUrl") = url
        Return url
    End Function

    ''' <summary>Points the stations setting at a loopback port that takes requests and leaves them
    ''' waiting until Answer is called, as a slow service does.</summary>
    Protected Shared Function HoldStations() As TcpListener
        Dim held As New TcpListener(Net.IPAddress.Loopback, 0)
        held.Start()
        Player.Settings("stationsUrl") = "http://127.0.0.1:" & CType(held.LocalEndpoint, Net.IPEndPoint).Port & "/android.php"
        Return held
    End Function

    ''' <summary>Answers the next request that waits at a held port with a list of one station.</summary>
    Protected Shared Sub Answer(held As TcpListener, name As String, address As String)
        Using client As TcpClient = held.AcceptTcpClient()
            Dim stream As NetworkStream = client.GetStream()
            Dim reader As New StreamReader(stream)
            While reader.ReadLine() <> ""
            End While
            Dim station As New JObject From {{"name", name}, {"sehir", "Şehir"}, {"tur", "Tür"}, {"adres", address}}
            Dim reply() As Byte = Text.Encoding.UTF8.GetBytes("HTTP/1.0 200 OK" & vbCrLf & vbCrLf & New JObject From {{"radyolar", New JArray(station)}}.ToString())
            stream.Write(reply, 0, reply.Length)
        End Using
    End Sub

    Private Shared Function Answers(url As String) As Boolean
        Try
            Call New Net.WebClient().DownloadString(url)
            Return True
        Catch
            Return False
        End Try
    End Function

End Class
