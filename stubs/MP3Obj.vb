' Stand-in for the MP3Obj library, a Windows DLL that can't be had here: the Mp3_ members the
' program calls, in managed code. Files are only opened to read their ID3 tags (through
' TagLibSharp); nothing is played, so the callback is never called.
Public Delegate Function t_mp3_callback(ByVal objptr As Integer, ByVal message As Integer, ByVal param1 As Integer, ByVal param2 As Integer) As Integer

Public Class MP3_STREAM_INFO
End Class

Public Module MP3Obj
    Private ReadOnly openfiles As New Dictionary(Of Integer, String)

    Public Function Mp3_Initialize() As Integer
        SyncLock openfiles
            openfiles.Add(openfiles.Count + 1, "")
            Return openfiles.Count
        End SyncLock
    End Function

    Public Function Mp3_SetCallbackFunc(ByVal objptr As Integer, ByVal callback As t_mp3_callback, ByVal messages As Integer) As Integer
        Return If(openfiles.ContainsKey(objptr), 1, 0)
    End Function

    Public Function Mp3_OpenFile(ByVal objptr As Integer, ByVal filename As String, ByVal memsize As Integer, ByVal offset As Integer, ByVal length As Integer) As Integer
        If Not openfiles.ContainsKey(objptr) OrElse Not IO.File.Exists(filename) Then Return 0
        openfiles(objptr) = filename
        Return 1
    End Function

    Public Function Mp3_Close(ByVal objptr As Integer) As Integer
        If Not openfiles.ContainsKey(objptr) Then Return 0
        openfiles(objptr) = ""
        Return 1
    End Function

    Public Function Mp3_GetMp3Info(ByVal objptr As Integer, ByVal info As MP3_STREAM_INFO) As Integer
        Return If(openfiles.ContainsKey(objptr) AndAlso openfiles(objptr) <> "", 1, 0)
    End Function

    ' version 1 = ID3v1, 2 = ID3v2; field 1 = title, 2 = artist. Returns 0 when the field is missing.
    Public Function Mp3_GetID3Field(ByVal objptr As Integer, ByVal version As Integer, ByVal field As Integer, ByRef text As String, ByVal size As Integer) As Integer
        If Mp3_GetMp3Info(objptr, Nothing) = 0 Then Return 0
        Using file As TagLib.File = TagLib.File.Create(openfiles(objptr), TagLib.ReadStyle.None)
            Dim tag As TagLib.Tag = file.GetTag(If(version = 1, TagLib.TagTypes.Id3v1, TagLib.TagTypes.Id3v2))
            If tag Is Nothing Then Return 0
            Dim value As String = If(field = 1, tag.Title, tag.FirstPerformer)
            If String.IsNullOrEmpty(value) Then Return 0
            text = Left(value, size - 1)
            Return 1
        End Using
    End Function
End Module
