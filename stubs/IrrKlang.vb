' Stand-in for the IrrKlang sound engine, a Windows device library that can't be had here.
' It outputs no sound: Play2D only decides, by decoding the start of the file through NLayer,
' whether the file is MPEG audio it could play, and returns Nothing when it isn't.
Namespace Global.IrrKlang

    Public Enum StreamMode
        AutoDetect
    End Enum

    Public Class ISoundEngine
        Public Function Play2D(ByVal soundFileName As String, ByVal playLooped As Boolean, ByVal startPaused As Boolean, ByVal mode As StreamMode, ByVal enableSoundEffects As Boolean) As ISound
            Dim decoder As NLayer.MpegFile = Nothing
            Try
                decoder = New NLayer.MpegFile(soundFileName)
                Dim samples(1151) As Single
                Return New ISound(decoder) With {.Finished = decoder.ReadSamples(samples, 0, samples.Length) = 0}
            Catch ex As Exception
                If decoder IsNot Nothing Then decoder.Dispose()
                Return Nothing
            End Try
        End Function
    End Class

    Public Class ISound
        Friend ReadOnly decoder As NLayer.MpegFile
        Public Finished As Boolean

        Friend Sub New(ByVal decoder As NLayer.MpegFile)
            Me.decoder = decoder
        End Sub

        Public Sub [Stop]()
            Finished = True
        End Sub

        Public Sub Dispose()
            decoder.Dispose()
        End Sub
    End Class
End Namespace
