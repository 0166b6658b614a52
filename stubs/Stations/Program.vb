' Stand-in for the stations web service that the program fetches its radio list from, which can't
' be reached here. Started as "Stations.exe <loopback address> <port>", it serves the stations of
' stations.json, beside it, at /android.php, each "adres" made into a full address of its own. Each
' station's stream path answers as a live radio does: icy-name and icy-br headers, no
' Content-Length, and a WAV tone of its own pitch that ends after some seconds.
Imports Newtonsoft.Json.Linq

Module Program

    Private Const Rate As Integer = 22050
    Private Const Seconds As Integer = 10

    Private stations As JArray
    Private list As Byte()

    Sub Main(args() As String)
        Dim root As String = "http://" & args(0) & ":" & args(1)
        Dim data As JObject = JObject.Parse(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "stations.json")))
        stations = CType(data("radyolar"), JArray)
        For Each station As JObject In stations
            station("adres") = root & CStr(station("adres"))
        Next
        list = Text.Encoding.UTF8.GetBytes(data.ToString())
        Dim listener As New HttpListener()
        listener.Prefixes.Add(root & "/")
        listener.Start()
        Console.WriteLine("Stations service on " & root & "/android.php")
        While True
            Dim context As HttpListenerContext = listener.GetContext()
            ThreadPool.QueueUserWorkItem(Sub() Answer(context))
        End While
    End Sub

    Private Sub Answer(context As HttpListenerContext)
        Dim path As String = context.Request.Url.AbsolutePath
        Dim response As HttpListenerResponse = context.Response
        Try
            Dim index As Integer = stations.ToList().FindIndex(Function(s) New Uri(CStr(s("adres"))).AbsolutePath = path)
            If path = "/android.php" Then
                response.ContentType = "application/json; charset=utf-8"
                response.OutputStream.Write(list, 0, list.Length)
            ElseIf index >= 0 Then
                response.SendChunked = True
                response.ContentType = "audio/wav"
                response.Headers("icy-name") = CStr(stations(index)("name"))
                response.Headers("icy-br") = (Rate * 16 \ 1000).ToString()
                Dim tone() As Byte = Wave(220.0 * (index + 2))
                response.OutputStream.Write(tone, 0, tone.Length)
            Else
                response.StatusCode = 404
            End If
            response.Close()
        Catch ex As Exception
            Console.WriteLine(path & ": " & ex.Message)
        End Try
    End Sub

    ''' <summary>A 16-bit mono WAV file holding a sine tone of the given pitch.</summary>
    Private Function Wave(pitch As Double) As Byte()
        Dim frames As Integer = Rate * Seconds
        Dim stream As New MemoryStream()
        Dim writer As New BinaryWriter(stream)
        writer.Write(Text.Encoding.ASCII.GetBytes("RIFF"))
        writer.Write(36 + frames * 2)
        writer.Write(Text.Encoding.ASCII.GetBytes("WAVEfmt "))
        writer.Write(16)
        writer.Write(CShort(1))
        writer.Write(CShort(1))
        writer.Write(Rate)
        writer.Write(Rate * 2)
        writer.Write(CShort(2))
        writer.Write(CShort(16))
        writer.Write(Text.Encoding.ASCII.GetBytes("data"))
        writer.Write(frames * 2)
        For i As Integer = 0 To frames - 1
            writer.Write(CShort(Math.Sin(2 * Math.PI * pitch * i / Rate) * 12000))
        Next
        Return stream.ToArray()
    End Function

End Module
