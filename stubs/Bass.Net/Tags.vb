' Stand-in for the tags add-on of the Un4seen.Bass library (Bass.Net): a file's tags are read with
' TagLibSharp, a URL stream's from the icy-name and icy-br headers that the stream was opened with.
Namespace Un4seen.Bass.AddOn.Tags

    Public Class TAG_INFO
        Public title As String = ""
        Public artist As String = ""
        Public album As String = ""
        Public bitrate As Integer
    End Class

    Public NotInheritable Class BassTags

        ''' <summary>The file's title, artist, album and bitrate, or Nothing when it can't be read.</summary>
        Public Shared Function BASS_TAG_GetFromFile(file As String) As TAG_INFO
            Try
                Using media As TagLib.File = TagLib.File.Create(file)
                    Return New TAG_INFO With {
                        .title = If(media.Tag.Title, ""),
                        .artist = If(media.Tag.FirstPerformer, ""),
                        .album = If(media.Tag.Album, ""),
                        .bitrate = media.Properties.AudioBitrate}
                End Using
            Catch
                Return Nothing
            End Try
        End Function

        ''' <summary>Fills tags from a file stream's file; False for a URL stream.</summary>
        Public Shared Function BASS_TAG_GetFromFile(handle As Integer, tags As TAG_INFO) As Boolean
            Dim ch As Channel = Bass.GetChannel(handle)
            If ch Is Nothing OrElse ch.Path Is Nothing Then Return False
            Dim read As TAG_INFO = BASS_TAG_GetFromFile(ch.Path)
            If read Is Nothing Then Return False
            tags.title = read.title
            tags.artist = read.artist
            tags.album = read.album
            tags.bitrate = read.bitrate
            Return True
        End Function

        ''' <summary>Fills album from icy-name and bitrate from icy-br; False for a file stream.</summary>
        Public Shared Function BASS_TAG_GetFromURL(handle As Integer, tags As TAG_INFO) As Boolean
            Dim ch As Channel = Bass.GetChannel(handle)
            If ch Is Nothing OrElse ch.Path IsNot Nothing Then Return False
            tags.album = If(ch.IcyName, "")
            tags.bitrate = ch.IcyBitrate
            Return True
        End Function

    End Class

End Namespace
