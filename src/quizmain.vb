''' <summary>
''' Runs the quiz over the shared Team and Questions tables. Load starts at question 0, and
''' askquestion shows whose turn it is, the progress and every score. It then fills the four buttons
''' from four consecutive track rows and plays one of them, picked at random. Answer_Click stops
''' that sound and scores the player whose turn it was. It then asks the next question or, after the
''' last one, shows the final scores and closes the form; question and answer carry the state
''' between these calls.
''' </summary>
Public Class quizmain
    'The question being asked (0 to total_quizquestions - 1) and which of its four tracks plays
    Private question As Integer
    Private answer As Integer

    Private Sub quizmain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        question = 0
        askquestion()
    End Sub

    ''' <summary>
    ''' Team must hold at least one player column, since every turn is question Mod players().
    ''' </summary>
    Private Function players() As Integer
        Return Team.GetLength(1)
    End Function

    Private Function answerbuttons() As Button()
        Return New Button() {Button1, Button2, Button3, Button4}
    End Function

    Private Sub askquestion()
        'Question q is for player q Mod players and uses the tracks 4q to 4q + 3
        Label1.Text = Team(0, question Mod players()) & "'s turn"
        Label2.Text = "Question " & (question + 1) & " of " & total_quizquestions
        Dim scores As String = "Scores:"
        For i As Integer = 0 To players() - 1
            scores &= "  " & Team(0, i) & " " & Team(1, i)
        Next
        Label4.Text = scores
        For i As Integer = 0 To 3
            ' For question 1 the buttons show rows 4 to 7, so Button2 shows row 5.
            answerbuttons()(i).Text = Questions(1, question * 4 + i) & " - " & Questions(2, question * 4 + i)
        Next
        ' Next(0, 4) excludes 4, so answer is 0 to 3, one index per button.
        answer = New Random().Next(0, 4)
        currentlyPlayingSound = engine.Play2D(Questions(0, question * 4 + answer), False, False, IrrKlang.StreamMode.AutoDetect, True)
    End Sub

    Private Sub stopsound()
        If currentlyPlayingSound IsNot Nothing Then
            currentlyPlayingSound.Stop()
            currentlyPlayingSound.Dispose()
            currentlyPlayingSound = Nothing
        End If
    End Sub

    Private Sub Answer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click
        stopsound()
        ' This is taken before question is advanced, so the point goes to the player who answered.
        Dim player As Integer = question Mod players()
        If sender Is answerbuttons()(answer) Then
            My.Computer.Audio.Play(My.Resources.right, AudioPlayMode.Background)
            ' Scores are kept as text, so each point parses the count and writes it back.
            Team(1, player) = CStr(CInt(Team(1, player)) + 1)
            Label3.Text = "Right!"
        Else
            My.Computer.Audio.Play(My.Resources.wrong, AudioPlayMode.Background)
            Label3.Text = "Wrong! It was " & answerbuttons()(answer).Text
        End If
        question += 1
        If question < total_quizquestions Then
            askquestion()
            Exit Sub
        End If
        'Quiz over
        Dim result As String = ""
        For i As Integer = 0 To players() - 1
            result &= Team(0, i) & ": " & Team(1, i) & vbCrLf
        Next
        MsgBox(result, MsgBoxStyle.Information, "Final scores")
        ' Closing runs stopsound again, which does nothing once the sound has been cleared.
        Me.Close()
    End Sub

    Private Sub quizmain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        stopsound()
    End Sub
End Class
