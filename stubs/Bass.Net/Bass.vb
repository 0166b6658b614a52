' Stand-in for the Un4seen.Bass audio library (Bass.Net), which no registry serves. It holds only the
' members that the program calls. Files and HTTP streams are decoded for real (WAV and AIFF with
' NAudio, MP3 with NLayer), but there is no sound device: a channel's output is a clock that moves
' its position on with real time while it plays. Levels and spectrum are read from the decoded
' samples at that position, after the channel's effects and attributes.
Imports NAudio.Dsp
Imports NAudio.Wave

Namespace Un4seen.Bass

    Public Enum BASSInit
        BASS_DEFAULT = 0
    End Enum

    Public Enum BASSFlag
        BASS_DEFAULT = 0
    End Enum

    Public Enum BASSActive
        BASS_ACTIVE_STOPPED = 0
        BASS_ACTIVE_PLAYING = 1
        BASS_ACTIVE_PAUSED = 3
    End Enum

    Public Enum BASSAttribute
        BASS_ATTRIB_VOL = 2
        BASS_ATTRIB_PAN = 3
        BASS_ATTRIB_VOLDSP = 5
    End Enum

    Public Enum BASSData
        BASS_DATA_FFT1024 = &H80000002
    End Enum

    Public Enum BASSFXType
        BASS_FX_DX8_PARAMEQ = 7
    End Enum

    ''' <summary>Parameters of one peaking equalizer band: centre in Hz, bandwidth in semitones, gain in dB.</summary>
    Public Class BASS_DX8_PARAMEQ
        Public fCenter As Single = 100
        Public fBandwidth As Single = 12
        Public fGain As Single = 0
    End Class

    Public Class BASS_CHANNELINFO
        Public freq As Integer
        Public chans As Integer

        Public Overrides Function ToString() As String
            Return freq & " Hz, " & If(chans = 1, "mono", If(chans = 2, "stereo", chans & " channels"))
        End Function
    End Class

    ''' <summary>The library's licence check. The stand-in takes no key: the library stays unregistered.</summary>
    Public NotInheritable Class BassNet
        Public Shared Sub Registration(email As String, key As String)
        End Sub
    End Class

    Public NotInheritable Class Utils

        ''' <summary>Gives the seconds as mm:ss, the only format the program asks for ("MMSS").</summary>
        Public Shared Function FixTimespan(seconds As Double, format As String) As String
            Dim whole As Long = CLng(Math.Floor(Math.Max(0, seconds)))
            Return (whole \ 60).ToString("00") & ":" & (whole Mod 60).ToString("00")
        End Function

        Public Shared Function HighWord(value As Integer) As Integer
            Return (value >> 16) And &HFFFF
        End Function

        Public Shared Function LowWord(value As Integer) As Integer
            Return value And &HFFFF
        End Function
    End Class

    ''' <summary>One decoded stream: interleaved samples in -1..1 and the state of its output clock.</summary>
    Friend Class Channel
        Public Samples() As Single
        Public Rate As Integer
        Public Chans As Integer
        Public Path As String
        Public IcyName As String
        Public IcyBitrate As Integer
        Public KnownLength As Boolean = True
        Public State As BASSActive = BASSActive.BASS_ACTIVE_STOPPED
        Public StartFrame As Long
        Public ReadOnly Clock As New Stopwatch()
        Public ReadOnly Attributes As New Dictionary(Of BASSAttribute, Single) From {
            {BASSAttribute.BASS_ATTRIB_VOL, 1}, {BASSAttribute.BASS_ATTRIB_PAN, 0}, {BASSAttribute.BASS_ATTRIB_VOLDSP, 1}}
        Public ReadOnly Effects As New List(Of BASS_DX8_PARAMEQ)

        Public ReadOnly Property Frames As Long
            Get
                Return Samples.Length \ Chans
            End Get
        End Property

        Public ReadOnly Property BytesPerSecond As Double
            Get
                Return Rate * Chans * 2.0
            End Get
        End Property

        Public ReadOnly Property Position As Long
            Get
                Return Math.Min(Frames, StartFrame + CLng(Math.Floor(Clock.Elapsed.TotalSeconds * Rate)))
            End Get
        End Property

        Public Sub Seek(frame As Long)
            StartFrame = Math.Max(0, Math.Min(Frames, frame))
            If State = BASSActive.BASS_ACTIVE_PLAYING Then Clock.Restart() Else Clock.Reset()
        End Sub
    End Class

    Public NotInheritable Class Bass

        Private Shared ReadOnly Sync As New Object
        Private Shared ReadOnly Channels As New Dictionary(Of Integer, Channel)
        Private Shared ReadOnly Effects As New Dictionary(Of Integer, BASS_DX8_PARAMEQ)
        Private Shared lastHandle As Integer

        Friend Shared Function GetChannel(handle As Integer) As Channel
            SyncLock Sync
                Dim ch As Channel = Nothing
                Channels.TryGetValue(handle, ch)
                Return ch
            End SyncLock
        End Function

        Private Shared Function NewHandle() As Integer
            lastHandle += 1
            Return lastHandle
        End Function

        Private Shared Function Add(ch As Channel) As Integer
            If ch Is Nothing Then Return 0
            SyncLock Sync
                Dim handle As Integer = NewHandle()
                Channels(handle) = ch
                Return handle
            End SyncLock
        End Function

        ''' <summary>
        ''' The library's BASS_Init opens the given output device and can fail. This one opens no
        ''' device, ignores every argument and always gives True.
        ''' </summary>
        Public Shared Function BASS_Init(device As Integer, freq As Integer, flags As BASSInit, win As IntPtr) As Boolean
            Return True
        End Function

        ''' <summary>Holds every channel, as the output stops.</summary>
        Public Shared Function BASS_Stop() As Boolean
            SyncLock Sync
                For Each ch As Channel In Channels.Values
                    ch.Clock.Stop()
                Next
            End SyncLock
            Return True
        End Function

        Public Shared Function BASS_Free() As Boolean
            SyncLock Sync
                Channels.Clear()
                Effects.Clear()
            End SyncLock
            Return True
        End Function

        ''' <summary>Decodes a WAV, AIFF or MP3 file; 0 when it is missing or can't be decoded.</summary>
        Public Shared Function BASS_StreamCreateFile(file As String, offset As Long, length As Long, flags As BASSFlag) As Integer
            ' Here offset, length and flags are ignored and the whole file is always decoded,
            ' while the library can open just the part from offset. Formats the library plays but
            ' this stub does not decode, such as OGG, give 0 here.
            Try
                Dim ch As Channel = Decode(IO.File.ReadAllBytes(file))
                If ch IsNot Nothing Then ch.Path = file
                Return Add(ch)
            Catch
                Return 0
            End Try
        End Function

        ''' <summary>Fetches the URL and decodes its body. The icy-name and icy-br headers become the
        ''' stream's URL tags, and a body with no Content-Length gives a stream of unknown length.</summary>
        Public Shared Function BASS_StreamCreateURL(url As String, offset As Integer, flags As BASSFlag, proc As Object, user As IntPtr) As Integer
            ' The library starts a URL stream while it is still downloading. This one returns only
            ' after the whole body has been read, and it ignores offset, flags and proc.
            Try
                Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
                Using response As HttpWebResponse = CType(request.GetResponse(), HttpWebResponse)
                    Dim body As New MemoryStream()
                    response.GetResponseStream().CopyTo(body)
                    Dim ch As Channel = Decode(body.ToArray())
                    If ch Is Nothing Then Return 0
                    ch.IcyName = response.Headers("icy-name")
                    Integer.TryParse(response.Headers("icy-br"), ch.IcyBitrate)
                    ch.KnownLength = response.ContentLength >= 0
                    Return Add(ch)
                End Using
            Catch
                Return 0
            End Try
        End Function

        Private Shared Function Decode(data() As Byte) As Channel
            For Each open As Func(Of Stream, WaveStream) In New Func(Of Stream, WaveStream)() {
                    Function(s) New WaveFileReader(s), Function(s) New AiffFileReader(s)}
                Try
                    Using reader As WaveStream = open(New MemoryStream(data))
                        Dim provider As ISampleProvider = reader.ToSampleProvider()
                        Return ReadAll(AddressOf provider.Read, reader.WaveFormat.SampleRate, reader.WaveFormat.Channels)
                    End Using
                Catch
                End Try
            Next
            Try
                Using mp3 As New NLayer.MpegFile(New MemoryStream(data))
                    Return ReadAll(AddressOf mp3.ReadSamples, mp3.SampleRate, mp3.Channels)
                End Using
            Catch
                Return Nothing
            End Try
        End Function

        ''' <summary>All the samples that read gives, as a channel; Nothing when it gives none.</summary>
        Private Shared Function ReadAll(read As Func(Of Single(), Integer, Integer, Integer), rate As Integer, chans As Integer) As Channel
            Dim samples As New List(Of Single)
            Dim block(8191) As Single
            Dim count As Integer = read(block, 0, block.Length)
            While count > 0
                samples.AddRange(block.Take(count))
                count = read(block, 0, block.Length)
            End While
            If samples.Count = 0 Then Return Nothing
            Return New Channel With {.Samples = samples.ToArray(), .Rate = rate, .Chans = chans}
        End Function

        Public Shared Function BASS_StreamFree(handle As Integer) As Boolean
            SyncLock Sync
                Dim ch As Channel = GetChannel(handle)
                If ch Is Nothing Then Return False
                For Each fx As Integer In Effects.Where(Function(e) ch.Effects.Contains(e.Value)).Select(Function(e) e.Key).ToList()
                    Effects.Remove(fx)
                Next
                Return Channels.Remove(handle)
            End SyncLock
        End Function

        Public Shared Function BASS_ChannelGetInfo(handle As Integer, info As BASS_CHANNELINFO) As Boolean
            Dim ch As Channel = GetChannel(handle)
            If ch Is Nothing Then Return False
            info.freq = ch.Rate
            info.chans = ch.Chans
            Return True
        End Function

        ''' <summary>Starts the clock, from the start when restart is True.</summary>
        Public Shared Function BASS_ChannelPlay(handle As Integer, restart As Boolean) As Boolean
            Dim ch As Channel = GetChannel(handle)
            If ch Is Nothing Then Return False
            If restart Then ch.Seek(0)
            ch.State = BASSActive.BASS_ACTIVE_PLAYING
            ch.Clock.Start()
            Return True
        End Function

        Public Shared Function BASS_ChannelStart(handle As Integer) As Boolean
            Return BASS_ChannelPlay(handle, False)
        End Function

        Public Shared Function BASS_ChannelPause(handle As Integer) As Boolean
            Dim ch As Channel = GetChannel(handle)
            If ch Is Nothing OrElse ch.State <> BASSActive.BASS_ACTIVE_PLAYING Then Return False
            ch.Clock.Stop()
            ch.State = BASSActive.BASS_ACTIVE_PAUSED
            Return True
        End Function

        Public Shared Function BASS_ChannelStop(handle As Integer) As Boolean
            Dim ch As Channel = GetChannel(handle)
            If ch Is Nothing Then Return False
            ch.Clock.Stop()
            ch.State = BASSActive.BASS_ACTIVE_STOPPED
            Return True
        End Function

        ''' <summary>STOPPED once a playing channel's position reaches the end of its data, and for a
        ''' freed or unknown handle.</summary>
        Public Shared Function BASS_ChannelIsActive(handle As Integer) As BASSActive
            Dim ch As Channel = GetChannel(handle)
            If ch Is Nothing Then Return BASSActive.BASS_ACTIVE_STOPPED
            If ch.State = BASSActive.BASS_ACTIVE_PLAYING AndAlso ch.Position >= ch.Frames Then Return BASSActive.BASS_ACTIVE_STOPPED
            Return ch.State
        End Function

        ''' <summary>The length in bytes of 16-bit PCM; -1 when the length is not known.</summary>
        Public Shared Function BASS_ChannelGetLength(handle As Integer) As Long
            Dim ch As Channel = GetChannel(handle)
            If ch Is Nothing OrElse Not ch.KnownLength Then Return -1
            Return ch.Frames * ch.Chans * 2
        End Function

        Public Shared Function BASS_ChannelGetPosition(handle As Integer) As Long
            Dim ch As Channel = GetChannel(handle)
            If ch Is Nothing Then Return -1
            Return ch.Position * ch.Chans * 2
        End Function

        Public Shared Function BASS_ChannelSetPosition(handle As Integer, pos As Long) As Boolean
            Dim ch As Channel = GetChannel(handle)
            If ch Is Nothing Then Return False
            ch.Seek(pos \ (ch.Chans * 2))
            Return True
        End Function

        Public Shared Function BASS_ChannelBytes2Seconds(handle As Integer, pos As Long) As Double
            Dim ch As Channel = GetChannel(handle)
            If ch Is Nothing Then Return -1
            Return pos / ch.BytesPerSecond
        End Function

        Public Shared Function BASS_ChannelSetAttribute(handle As Integer, attrib As BASSAttribute, value As Single) As Boolean
            Dim ch As Channel = GetChannel(handle)
            If ch Is Nothing Then Return False
            ch.Attributes(attrib) = value
            Return True
        End Function

        Public Shared Function BASS_ChannelSetFX(handle As Integer, type As BASSFXType, priority As Integer) As Integer
            ' Here type and priority are ignored: every effect is a parametric EQ, and it runs
            ' after the channel's earlier ones. The library makes the effect of the given type and
            ' orders a channel's effects by priority.
            Dim ch As Channel = GetChannel(handle)
            If ch Is Nothing Then Return 0
            SyncLock Sync
                Dim fx As Integer = NewHandle()
                Effects(fx) = New BASS_DX8_PARAMEQ()
                ch.Effects.Add(Effects(fx))
                Return fx
            End SyncLock
        End Function

        Public Shared Function BASS_FXSetParameters(fx As Integer, par As Object) As Boolean
            Dim eq As BASS_DX8_PARAMEQ = Nothing
            If Not Effects.TryGetValue(fx, eq) Then Return False
            Copy(CType(par, BASS_DX8_PARAMEQ), eq)
            Return True
        End Function

        Public Shared Function BASS_FXGetParameters(fx As Integer, par As Object) As Boolean
            Dim eq As BASS_DX8_PARAMEQ = Nothing
            If Not Effects.TryGetValue(fx, eq) Then Return False
            Copy(eq, CType(par, BASS_DX8_PARAMEQ))
            Return True
        End Function

        Private Shared Sub Copy(source As BASS_DX8_PARAMEQ, target As BASS_DX8_PARAMEQ)
            target.fCenter = source.fCenter
            target.fBandwidth = source.fBandwidth
            target.fGain = source.fGain
        End Sub

        ''' <summary>The peak of the 20 ms at the position: left in the low word, right in the high
        ''' word, each 0..32768. 0 when the channel is not playing.</summary>
        Public Shared Function BASS_ChannelGetLevel(handle As Integer) As Integer
            Dim ch As Channel = GetChannel(handle)
            ' The library gives -1, with an error, when the channel is not playing or the handle
            ' is unknown. This stub gives 0 in both cases, so callers can't tell silence from
            ' failure.
            If BASS_ChannelIsActive(handle) <> BASSActive.BASS_ACTIVE_PLAYING Then Return 0
            Dim output()() As Single = Render(ch, ch.Position, Math.Max(1, ch.Rate \ 50))
            Dim left As Integer = Peak(output(0))
            Dim right As Integer = Peak(output(1))
            Return left Or (right << 16)
        End Function

        Private Shared Function Peak(samples() As Single) As Integer
            Return CInt(Math.Min(1.0F, samples.Max(Function(s) Math.Abs(s))) * 32768)
        End Function

        ''' <summary>With BASS_DATA_FFT1024, 512 magnitudes of the 1024 frames at the position, the two
        ''' sides mixed. Gives the number of bytes written, or -1.</summary>
        Public Shared Function BASS_ChannelGetData(handle As Integer, buffer() As Single, length As BASSData) As Integer
            Dim ch As Channel = GetChannel(handle)
            ' Only BASS_DATA_FFT1024 is served. The library also takes other FFT sizes and raw
            ' sample requests, which all give -1 here.
            If ch Is Nothing OrElse length <> BASSData.BASS_DATA_FFT1024 Then Return -1
            Dim output()() As Single = Render(ch, ch.Position, 1024)
            Dim data(1023) As Complex
            For i As Integer = 0 To 1023
                data(i).X = CSng((output(0)(i) + output(1)(i)) / 2 * FastFourierTransform.HannWindow(i, 1024))
            Next
            FastFourierTransform.FFT(True, 10, data)
            For i As Integer = 0 To Math.Min(512, buffer.Length) - 1
                buffer(i) = CSng(Math.Sqrt(data(i).X * data(i).X + data(i).Y * data(i).Y))
            Next
            Return 512 * 4
        End Function

        ''' <summary>The channel's output for count frames from first, left and right: each effect's
        ''' peaking filter (warmed up on the frames before), then the DSP volume, the volume and the pan.</summary>
        Private Shared Function Render(ch As Channel, first As Long, count As Integer) As Single()()
            Dim lead As Long = Math.Min(first, 2048)
            Dim pan As Single = ch.Attributes(BASSAttribute.BASS_ATTRIB_PAN)
            Dim volume As Single = ch.Attributes(BASSAttribute.BASS_ATTRIB_VOL) * ch.Attributes(BASSAttribute.BASS_ATTRIB_VOLDSP)
            Dim gains() As Single = {volume * Math.Min(1, 1 - pan), volume * Math.Min(1, 1 + pan)}
            Dim output()() As Single = {New Single(count - 1) {}, New Single(count - 1) {}}
            For side As Integer = 0 To 1
                Dim source As Integer = Math.Min(side, ch.Chans - 1)
                Dim filters As List(Of BiQuadFilter) = ch.Effects.Where(Function(b) b.fCenter < ch.Rate / 2).Select(
                    Function(b) BiQuadFilter.PeakingEQ(ch.Rate, b.fCenter, BandwidthToQ(b.fBandwidth), b.fGain)).ToList()
                For frame As Long = first - lead To first + count - 1
                    Dim s As Single = If(frame < ch.Frames, ch.Samples(CInt(frame * ch.Chans + source)), 0)
                    For Each filter As BiQuadFilter In filters
                        s = filter.Transform(s)
                    Next
                    If frame >= first Then output(side)(CInt(frame - first)) = s * gains(side)
                Next
            Next
            Return output
        End Function

        Private Shared Function BandwidthToQ(semitones As Single) As Single
            Dim ratio As Double = Math.Pow(2, semitones / 12)
            Return CSng(Math.Sqrt(ratio) / (ratio - 1))
        End Function

    End Class

End Namespace
