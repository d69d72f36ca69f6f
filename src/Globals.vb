Module Globals
    'Rejected tracks and why, for the shortage warning
    Public badmp3s As String = ""
    'Players: (0, n) name, (1, n) score, (2, n) temporary score
    Public Team(,) As String
    Public questions_per_team As Integer
    'Good tracks: (0, n) path, (1, n) artist, (2, n) title
    Public Questions(2, 0) As String
    Public total_quizquestions As Integer
    Public total_questions As Integer
    Public mp3goodcnt As Integer
    Public questions_and_answers As Integer
    'The folder is scanned again only when this is False
    Public MP3sSelectedAlready As Boolean
    Public mp3array() As String
    Public foundcnt As Integer
    'Options
    Public SubFolder As Boolean
    Public MP3Path As String = ""
    Public Thorough As Boolean
    Public id3good As Boolean
    'Sound
    Public engine As New IrrKlang.ISoundEngine
    Public currentlyPlayingSound As IrrKlang.ISound
    'MP3Obj library
    Public objptr As Integer
    Public ret As Integer
    Public callback_func As t_mp3_callback

    Public Sub GetPaths()
        'Read the options saved by the last run
        MP3Path = My.Settings.MP3Path
        SubFolder = My.Settings.SubFolder
        Thorough = My.Settings.Thorough
    End Sub

    Public Sub dobackgrounds()
        options.BackgroundImage = My.Resources.skin
    End Sub

    Public Function mp3_callback(ByVal objptr As Integer, ByVal message As Integer, ByVal param1 As Integer, ByVal param2 As Integer) As Integer
        'No notification is used by the quiz
        Return 0
    End Function
End Module
