Public Class Start
    Public nextcheck As Int32

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Quit Button pressed
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'Next button pressed
        badmp3s = ""
        'Check for no team names entered
        If ListBox1.Items.Count = 0 Then
            MsgBox("No Team or Player names entered!", MsgBoxStyle.Critical, "Missing team names")
            Exit Sub
        End If
        'Check for no of Questions entered
        If TextBox6.Text = "" Or IsDBNull(TextBox6.Text) Or TextBox6.Text = "0" Or TextBox6.Text = "00" Then
            MsgBox("Number of Questions not entered!", MsgBoxStyle.Critical, "Number of Questions...")
            Exit Sub
        End If
        'Copy all the team names to an array
        questions_per_team = CInt(TextBox6.Text)
        ' Room for 100 names (index 0 to 99); rows are 0 name, 1 score, 2 temporary score.
        ReDim Team(2, 99) 'Dim array
        For i As Integer = 0 To ListBox1.Items.Count - 1
            Team(0, i) = ListBox1.Items(i) ' Team Name
            Team(1, i) = "0" 'Player Score
            Team(2, i) = "0" 'Player Tempory score (during the midst of the quiz)
        Next
        ' ReDim Preserve can only resize the last dimension, which is why the team index is kept
        ' second.
        ReDim Preserve Team(2, ListBox1.Items.Count - 1) 'Fix the size of the array (to remove blanks from the bottom)
        Me.Text = "Selecting MP3 tracks..."
        ' Lets the new title paint before the long scan starts.
        Application.DoEvents()
        Array.Clear(Questions, 0, Questions.Length)
        ReDim Questions(2, 10000) 'Dim array
        ' Team.Length / 3 is the team count because the first dimension always has 3 rows; 2 teams
        ' at 5 questions gives 10.
        total_quizquestions = CInt((Team.Length / 3) * questions_per_team)
        GetQuestions()
        ReDim Preserve Questions(2, mp3goodcnt - 1) 'Tidy up
        Me.Text = "MP3 Quiz"
        Dim questions_each As String
        'For Not enough solid MP3s
        If (Questions.Length / 3) < questions_and_answers Then
            ' Whole questions per player the good tracks allow: 30 tracks for 2 players is 30 / 4
            ' / 2 = 3.75, shown as 3.
            questions_each = ((Questions.Length / 3) / 4 / (Team.Length / 3)).ToString(Globalization.CultureInfo.InvariantCulture)
            ' Drops everything after the decimal point.
            If questions_each.Contains(".") Then : questions_each = Mid(questions_each, 1, InStr(1, questions_each, ".", CompareMethod.Text) - 1) : End If
            Dim alertmsg As String = ""
            alertmsg = "Not enough MP3's could be found with valid ARTIST & TITLE tags."
            alertmsg += vbCrLf & vbCrLf & "You currently only have enough valid MP3's to play " & questions_each & " questions each for" _
            & " the " & Team.Length / 3 & " players you have added."
            alertmsg += " Reduce the number of players or the number of questions per player."
            alertmsg += vbCrLf & vbCrLf & "Ensure you have SET the correct PATH to where the MP3's are on your hard disk drive within OPTIONS."
            alertmsg += " Check the option 'SEARCH SUB FOLDERS' if your MP3's are not all in one folder."
            alertmsg += vbCrLf & vbCrLf & "For each question we require 4 valid MP3's, so if you choose 2 TEAMS" _
            & " with 5 questions per TEAM then we require 40 MP3's songs that have non blank ARTIST & TITLES."
            alertmsg += " (2 x 5 x 4 = 40)"
            If badmp3s <> "" Then : alertmsg = alertmsg & vbCrLf & "Rejected:" & badmp3s : End If
            ProgressBar1.Value = 0
            ' Only the first 1023 characters are shown; the Rejected list comes last, so it is
            ' what gets cut.
            If alertmsg.Length > 1024 Then : alertmsg = alertmsg.Substring(0, 1023) : End If
            MsgBox(alertmsg, MsgBoxStyle.Exclamation, CStr(Questions.Length / 3) & " good MP3's found, " & CStr(questions_and_answers) & " required")
            ' Forces a fresh folder scan on the next attempt, so changed path or sub-folder
            ' options take effect.
            MP3sSelectedAlready = False
            Exit Sub
        End If
        quizmain.Show()
    End Sub

    Private Sub GetQuestions()
        ' Four tracks per question, so 2 teams x 5 questions x 4 = 40 good tracks wanted.
        questions_and_answers = CInt((Team.Length / 3) * questions_per_team * 4)
        total_questions = ((Team.Length / 3) * questions_per_team)
        ProgressBar1.Maximum = questions_and_answers
        mp3goodcnt = 0
        ' The folder is scanned once and reused until MP3sSelectedAlready is cleared.
        If Not MP3sSelectedAlready Then 'for when we are repopulating or moving on to a new team
            ReDim mp3array(99999)
            foundcnt = 0
            Dim srch As FileIO.SearchOption
            If SubFolder = True Then : srch = FileIO.SearchOption.SearchAllSubDirectories : End If
            If SubFolder = False Then : srch = FileIO.SearchOption.SearchTopLevelOnly : End If
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(MP3Path, srch, "*.mp3")
                mp3array(foundcnt) = foundFile
                foundcnt += 1
            Next
            ' With no files found this leaves an empty array, the loops below do nothing and the
            ' shortage warning follows.
            ReDim Preserve mp3array(foundcnt - 1)
            MP3sSelectedAlready = True
        End If
        'associates the song list with a number
        Dim array_as_item(foundcnt - 1) As Integer
        'sets limit on random number generator
        Dim initialmp3array As New ArrayList
        Dim bb As Integer
        For bb = 0 To foundcnt - 1
            initialmp3array.Add(bb)
        Next
        Dim mp3random As New Random
        Dim thismp3key As Integer
        Dim lt As Integer
        ' Draws each index without replacement, so every file appears exactly once in random
        ' order.
        For lt = 0 To foundcnt - 1
            thismp3key = mp3random.Next(0, initialmp3array.Count)
            array_as_item(lt) = CInt(initialmp3array(thismp3key))
            initialmp3array.RemoveAt(thismp3key)
        Next
        Dim this_file As Integer
        For this_file = 0 To foundcnt - 1
            test(mp3array(array_as_item(this_file)))
            ' mp3goodcnt rises by at most one per file and the loop stops when it reaches the
            ' maximum, so Value never exceeds Maximum.
            If mp3goodcnt >= 0 Then : ProgressBar1.Value = mp3goodcnt : End If
            Application.DoEvents()
            ' Remaining files are never read once enough good tracks are held.
            If mp3goodcnt >= questions_and_answers Then : Exit For : End If
        Next
    End Sub

    Private Sub test(ByVal mymp3 As String)
        Dim ArtistTag As String
        Dim TitleTag As String = ""

        ArtistTag = ""
        Try
            ArtistTag = mfcReadID3v2Tag.ReadID3v2Tag(mymp3).Artist
            TitleTag = mfcReadID3v2Tag.ReadID3v2Tag(mymp3).Track
        Catch ex As Exception
        End Try

        'If no ARTIST or TITLE
        If ArtistTag = "" Or TitleTag = "" Or LCase(ArtistTag) = "other" Or LCase(TitleTag) = "other" _
            Or LCase(ArtistTag) Like "*unknown*" Or LCase(TitleTag) Like "*unknown*" _
            Or LCase(ArtistTag) Like "*artist*" Or LCase(TitleTag) Like "*track*" Then

            'Cycle to next thing
            id3good = False
            ' Rejected when either tag is empty or "other", contains "unknown", or the artist
            ' contains "artist" or the title contains "track", all in lower case.
            badmp3s = badmp3s & vbCrLf & "Bad ID3: " & vbTab & mymp3 & vbCrLf & "Artist = " & ArtistTag & "  Title = " & TitleTag
            Exit Sub
        End If

        'if have ARTIST & TITLE
        id3good = True
        'If THOROUGH mode... put the address and id3 details into memory (we will check later)
        If Thorough = False Then
            'CHECK NEVER STARTED
            Questions(0, mp3goodcnt) = mymp3
            Questions(1, mp3goodcnt) = ArtistTag
            Questions(2, mp3goodcnt) = TitleTag
            mp3goodcnt += 1
        End If
        'If THROUOGH mode... test to make sure we can play MP3's
        If Thorough = True Then
            ' A new selection starts by test-playing its first good track.
            If mp3goodcnt = 0 Then : nextcheck = 0 : End If
            ' Only every fourth accepted track is test-played, at good counts 0, 4, 8...; the ones
            ' between are taken untested.
            If mp3goodcnt = nextcheck Then
                ' Started paused, so nothing is heard; Nothing or an already finished sound means
                ' it cannot be played.
                currentlyPlayingSound = engine.Play2D(mymp3, False, True, IrrKlang.StreamMode.AutoDetect, True)
                If currentlyPlayingSound Is Nothing OrElse currentlyPlayingSound.Finished Then
                    id3good = False
                    badmp3s = badmp3s & vbCrLf & "Effect can't play: " & vbTab & mymp3
                Else
                    ' On failure nextcheck stays put, so the next tagged file is the one tested.
                    nextcheck = mp3goodcnt + 4
                    Questions(0, mp3goodcnt) = mymp3
                    Questions(1, mp3goodcnt) = ArtistTag
                    Questions(2, mp3goodcnt) = TitleTag
                    mp3goodcnt += 1
                End If
                'tidy up
                If currentlyPlayingSound IsNot Nothing Then
                    ' The test sound is stopped and released whether or not the track was
                    ' accepted.
                    currentlyPlayingSound.Stop()
                    currentlyPlayingSound.Dispose()
                End If
            Else
                Questions(0, mp3goodcnt) = mymp3
                Questions(1, mp3goodcnt) = ArtistTag
                Questions(2, mp3goodcnt) = TitleTag
                mp3goodcnt += 1
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same acceptance rules as test, but reads the tags through the Mp3_ library.
    ''' </summary>
    Private Sub checkID3(ByVal mymp3 As String)
        'Check the last track selected has both an Artist & Track field otherwise find another track

        ' open the MP3 and get the ID3 fields
        ret = Mp3_Close(objptr)
        ret = Mp3_OpenFile(objptr, mymp3, 1000, 0, 0)
        Dim m As New MP3_STREAM_INFO
        Mp3_GetMp3Info(objptr, m)
        Dim txt As String
        Dim ArtistTag As String = ""
        Dim TitleTag As String = ""

        'Standard ID3v2 tag
        ArtistTag = ""
        TitleTag = ""
        Try
            ' The buffer is filled with nulls first and the nulls are stripped after the call.
            txt = New String(ChrW(0), 2000) : If Mp3_GetID3Field(objptr, 2, 1, txt, 2000) <> 0 Then : TitleTag = Replace(txt, vbNullChar, "") : End If
            txt = New String(ChrW(0), 2000) : If Mp3_GetID3Field(objptr, 2, 2, txt, 2000) <> 0 Then : ArtistTag = Replace(txt, vbNullChar, "") : End If
        Catch
        End Try

        'If that Standard ID3V2 doesn't work try the alternate header (not always accurate)
        If ArtistTag = "" Or TitleTag = "" Or LCase(ArtistTag) = "other" Or LCase(TitleTag) = "other" _
            Or LCase(ArtistTag) Like "*unknown*" Or LCase(TitleTag) Like "*unknown*" _
            Or LCase(ArtistTag) Like "*artist*" Or LCase(TitleTag) Like "*track*" Then
            ' Only reached when the first read gave unusable tags; these reads use 200-character
            ' buffers.
            Try
                txt = New String(ChrW(0), 200) : If Mp3_GetID3Field(objptr, 1, 1, txt, 200) <> 0 Then : TitleTag = Replace(txt, vbNullChar, "") : End If
                txt = New String(ChrW(0), 200) : If Mp3_GetID3Field(objptr, 1, 2, txt, 200) <> 0 Then : ArtistTag = Replace(txt, vbNullChar, "") : End If
            Catch
            End Try
        End If


        'If no ARTIST or TITLE
        If ArtistTag = "" Or TitleTag = "" Or LCase(ArtistTag) = "other" Or LCase(TitleTag) = "other" _
            Or LCase(ArtistTag) Like "*unknown*" Or LCase(TitleTag) Like "*unknown*" _
            Or LCase(ArtistTag) Like "*artist*" Or LCase(TitleTag) Like "*track*" Then
            'Cycle to next thing
            id3good = False
            badmp3s = badmp3s & vbCrLf & "Bad ID3: " & vbTab & mymp3 & vbCrLf & "Artist = " & ArtistTag & vbCrLf & "Title = " & TitleTag
            Exit Sub
        End If

        'if have ARTIST &TITLE
        id3good = True
        'If THOROUGH mode... put the address and id3 details into memory (we will check later)
        If Thorough = False Then
            'CHECK NEVER STARTED
            Questions(0, mp3goodcnt) = mymp3
            Questions(1, mp3goodcnt) = ArtistTag
            Questions(2, mp3goodcnt) = TitleTag
            mp3goodcnt += 1
        End If

        'If THOROUGH mode... test to make sure we can play MP3's
        If Thorough = True Then
            If mp3goodcnt = 0 Then : nextcheck = 0 : End If
            If mp3goodcnt = nextcheck Then
                currentlyPlayingSound = engine.Play2D(mymp3, False, True, IrrKlang.StreamMode.AutoDetect, True)

                If currentlyPlayingSound Is Nothing OrElse currentlyPlayingSound.Finished Then
                    id3good = False
                    badmp3s = badmp3s & vbCrLf & "Effect can't play: " & vbTab & mymp3
                Else
                    nextcheck = mp3goodcnt + 4
                    Questions(0, mp3goodcnt) = mymp3
                    Questions(1, mp3goodcnt) = ArtistTag
                    Questions(2, mp3goodcnt) = TitleTag
                    mp3goodcnt += 1
                End If

                'tidy up
                If currentlyPlayingSound IsNot Nothing Then
                    currentlyPlayingSound.Stop()
                    currentlyPlayingSound.Dispose()
                End If
            Else
                Questions(0, mp3goodcnt) = mymp3
                Questions(1, mp3goodcnt) = ArtistTag
                Questions(2, mp3goodcnt) = TitleTag
                mp3goodcnt += 1
            End If
        End If
        Exit Sub

    End Sub

    Private Sub Start_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Initialise the MP3Obj Library
        objptr = Mp3_Initialize()

        If objptr = 0 Then
            MsgBox("Mp3 Object Initialize error !", MsgBoxStyle.Critical)
        End If

        ' Before calling Mp3_OpenFile or Mp3_OpenURL, you should specify a callback
        ' function that handles notification events by using Mp3_SetCallbackFunc.
        callback_func = New t_mp3_callback(AddressOf mp3_callback)
        Mp3_SetCallbackFunc(objptr, callback_func, 65536)

        GetPaths()
        dobackgrounds()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        'Options Button Pressed
        options.ShowDialog()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        addplayer()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        'remove highlighted player
        If ListBox1.SelectedItems.Count = 0 Then
            MsgBox("Highlight Player names before pressing Remove.", MsgBoxStyle.Information, "No Players Selected...")
            Exit Sub
        End If
        ' The list allows several selections; they are copied first, as removing an item clears
        ' the selection under Mono.
        For Each selected As Object In ListBox1.SelectedItems.Cast(Of Object)().ToArray()
            ListBox1.Items.Remove(selected)
        Next
    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter Then
            addplayer()
        End If
    End Sub

    Private Sub addplayer()
        'enters team name
        If TextBox5.Text = "" Then
            Exit Sub
        End If
        If ListBox1.Items.Count <> 0 Then
            For ii As Integer = 0 To ListBox1.Items.Count - 1
                ' Names are compared after proper-casing, so "bob" and "BOB" both clash with
                ' "Bob".
                If ListBox1.Items(ii) = StrConv(TextBox5.Text, VbStrConv.ProperCase) Then
                    MsgBox("Player or Team " & StrConv(TextBox5.Text, VbStrConv.ProperCase) & " already in use!", MsgBoxStyle.Exclamation, "Duplicate Player / Team Name")
                    TextBox5.Text = ""
                    TextBox5.Focus()
                    Exit Sub
                End If
            Next
        End If
        ListBox1.Items.Add(StrConv(TextBox5.Text, VbStrConv.ProperCase))
        TextBox5.Text = ""
        TextBox5.Focus()
    End Sub

    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress

        ' Anything other than digits and Backspace is swallowed.
        If Asc(e.KeyChar) = Keys.Back Then Exit Sub  ' Allow the BACKSPACE key
        If Asc(e.KeyChar) = 44 Then e.Handled = True ' Don't allow comma's
        If (Asc(e.KeyChar) < Keys.D0 Or Asc(e.KeyChar) > Keys.D9) Then e.Handled = True

    End Sub
End Class
