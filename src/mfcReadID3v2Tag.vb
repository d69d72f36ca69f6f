''' <summary>
''' A track's ID3v2 ARTIST and TITLE, read through TagLibSharp.
''' </summary>
Public Class mfcReadID3v2Tag
    Public Artist As String = ""
    Public Track As String = ""

    Public Shared Function ReadID3v2Tag(ByVal path As String) As mfcReadID3v2Tag
        Dim tags As New mfcReadID3v2Tag
        'ReadStyle.None reads the tags without looking at the audio
        Using file As TagLib.File = TagLib.File.Create(path, TagLib.ReadStyle.None)
            Dim id3 As TagLib.Tag = file.GetTag(TagLib.TagTypes.Id3v2)
            If id3 IsNot Nothing Then
                tags.Artist = id3.FirstPerformer
                tags.Track = id3.Title
            End If
        End Using
        Return tags
    End Function
End Class
