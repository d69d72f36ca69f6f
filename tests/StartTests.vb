Imports MP3Quiz

Public Class StartTests

    <Fact>
    Public Sub AddPlayer_ProperCasesAndRefusesDuplicates()
        Dim s = StartForm()
        s.TextBox5.Text = "bob smith"
        s.Button4.PerformClick()
        s.TextBox5.Text = "ann"
        ' Enter in the name box adds the player as Button4 does.
        Raise(s.TextBox5, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        s.Button4.PerformClick() 'empty box
        ' Names are proper-cased when added, so bob smith becomes Bob Smith.
        Assert.Equal({"Bob Smith", "Ann"}, s.ListBox1.Items.Cast(Of String)())
        s.TextBox5.Text = "BOB SMITH"
        ' BOB SMITH proper-cases to a name already listed, so it is refused.
        Assert.Equal("Duplicate Player / Team Name|Player or Team Bob Smith already in use!", MessageFrom(AddressOf s.Button4.PerformClick))
        Assert.Equal(2, s.ListBox1.Items.Count)
    End Sub

    <Fact>
    Public Sub RemovePlayer_RemovesHighlightedOrSaysNoneAre()
        Dim s = StartForm()
        s.ListBox1.Items.AddRange({"Ann", "Bob", "Cy"})
        ' With nothing highlighted, Remove only warns.
        Assert.StartsWith("No Players Selected...|", MessageFrom(AddressOf s.Button5.PerformClick))
        s.ListBox1.SetSelected(0, True)
        s.ListBox1.SetSelected(2, True)
        ' Every highlighted name goes at once, leaving Bob.
        s.Button5.PerformClick()
        Assert.Equal({"Bob"}, s.ListBox1.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub QuestionsBox_TakesDigitsAndBackspaceOnly()
        Dim s = StartForm()
        ' Only the digit and backspace (ChrW(8)) get through; a and the comma are marked handled.
        For Each c In "7" & ChrW(8) & "a,"
            Dim e As New KeyPressEventArgs(c)
            Raise(s.TextBox6, "OnKeyPress", e)
            Assert.Equal(Not Char.IsDigit(c) AndAlso c <> ChrW(8), e.Handled)
        Next
    End Sub

    <Fact>
    Public Sub Next_RefusedWithoutPlayersOrQuestionCount()
        Dim s = StartForm()
        Assert.StartsWith("Missing team names|", PressNext(s, "2"))
        ' Players now exist, but an empty question count is refused.
        Assert.StartsWith("Number of Questions...|", PressNext(s, "", "Ann"))
    End Sub

    <Fact>
    Public Sub Next_PicksGoodTracksAndOpensTheQuiz()
        Dim folder = NewFolder()
        ' One player with two questions of four tracks each needs exactly eight good tracks.
        MakeGoodMp3s(folder, 8)
        Dim s = StartForm()
        UseFolder(folder)
        Assert.Null(PressNext(s, "2", "Ann"))
        Assert.Equal(8, Questions.GetLength(1))
        ' Each row keeps a track's artist with its own title, Singer n with Song n.
        Assert.All(Enumerable.Range(0, 8), Sub(n) Assert.Equal(Questions(1, n).Replace("Singer", "Song"), Questions(2, n)))
        QuizOpen().Close()
    End Sub

    <Fact>
    Public Sub Next_WarnsOfTooFewGoodTracksNamingTheRejected()
        Dim folder = NewFolder()
        MakeGoodMp3s(folder, 2)
        Dim untagged = MakeMp3(folder, "untagged.mp3", Nothing, Nothing)
        ' A track tagged Unknown Artist is rejected like an untagged one.
        Dim unknown = MakeMp3(folder, "unknown.mp3", "Unknown Artist", "Song")
        Dim s = StartForm()
        UseFolder(folder)
        Dim msg = PressNext(s, "1", "Ann")
        ' One question needs four tracks and only two pass, so the quiz doesn't open and each
        ' rejected path is listed.
        Assert.StartsWith("2 good MP3's found, 4 required|Not enough MP3's", msg)
        Assert.Contains("Bad ID3: " & vbTab & untagged, msg)
        Assert.Contains("Bad ID3: " & vbTab & unknown, msg)
        Assert.Null(QuizOpen())
    End Sub

    <Fact>
    Public Sub Next_SearchesSubFoldersOnlyWhenSet()
        Dim folder = NewFolder()
        MakeGoodMp3s(IO.Path.Combine(folder, "sub"), 4)
        Dim s = StartForm()
        UseFolder(folder)
        ' The tracks sit only in sub, so a top-level scan finds none.
        Assert.StartsWith("0 good MP3's found", PressNext(s, "1", "Ann"))
        UseFolder(folder, subfolder:=True)
        ' Ann is already listed, so no player is added this time.
        Assert.Null(PressNext(s, "1"))
        QuizOpen().Close()
    End Sub

    <Fact>
    Public Sub ThoroughMode_RefusesTagsWithoutMp3Audio()
        Dim folder = NewFolder()
        ' The file has good tags but 1000 zero bytes instead of audio.
        Dim noaudio = MakeMp3(folder, "noaudio.mp3", "Singer", "Song", audio:=False)
        Dim s = StartForm()
        UseFolder(folder, thorough:=True)
        Dim msg = PressNext(s, "1", "Ann")
        Assert.Contains("Effect can't play: " & vbTab & noaudio, msg)
        ' Its tags are fine, so it is refused only because it can't be played.
        Assert.DoesNotContain("Bad ID3", msg)
    End Sub
End Class
