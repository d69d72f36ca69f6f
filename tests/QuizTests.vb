Imports MP3Quiz

Public Class QuizTests

    <Fact>
    Public Sub TwoPlayers_TakeTurnsAndGetTheirScores()
        Team = {{"Ann", "Bob"}, {"0", "0"}, {"0", "0"}}
        ' Two questions need eight track rows, four per question.
        ReDim Questions(2, 7)
        For n = 0 To 7
            Questions(0, n) = MakeMp3(NewFolder(), "t.mp3", "Singer " & n, "Song " & n)
            Questions(1, n) = "Singer " & n
            Questions(2, n) = "Song " & n
        Next
        total_quizquestions = 2
        Dim q = Global.MP3Quiz.My.MyProject.Forms.quizmain
        q.Show()
        Dim buttons = {q.Button1, q.Button2, q.Button3, q.Button4}
        ' Reads the private answer index to find the right button.
        Dim answer = Function() CInt(GetType(quizmain).GetField("answer", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(q))
        Assert.Equal("Ann's turn", q.Label1.Text)
        ' Question 0 uses rows 0 to 3, so Button2 shows row 1.
        Assert.Equal("Singer 1 - Song 1", q.Button2.Text)
        buttons(answer()).PerformClick()
        Assert.Equal("Right!", q.Label3.Text)
        Assert.Equal("Bob's turn", q.Label1.Text)
        Assert.Equal("Question 2 of 2", q.Label2.Text)
        ' Question 1 is Bob's turn (1 Mod 2) and uses rows 4 to 7.
        Assert.Equal("Singer 5 - Song 5", q.Button2.Text)
        Dim right = answer()
        ' Adding 1 Mod 4 always picks another button, so this answer is wrong and ends the quiz.
        Dim msg = MessageFrom(AddressOf buttons((right + 1) Mod 4).PerformClick)
        Assert.Equal("Wrong! It was Singer " & (4 + right) & " - Song " & (4 + right), q.Label3.Text)
        Assert.Equal("Final scores|Ann: 1" & vbCrLf & "Bob: 0" & vbCrLf, msg)
        ' Closing the form after the scores disposes it.
        Assert.True(q.IsDisposed)
    End Sub
End Class
