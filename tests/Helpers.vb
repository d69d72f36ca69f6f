<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Helpers
    ' The forms as the program creates them (My.Forms default instances)
    Function StartForm() As Global.MP3Quiz.Start
        Dim f = Global.MP3Quiz.My.MyProject.Forms.Start
        f.Show()
        f.ListBox1.Items.Clear()
        Return f
    End Function

    ' Runs act; a timer hands the first open form of the named type to handle
    Sub WhenOpen(ByVal typeName As String, ByVal handle As Action(Of Form), ByVal act As Action)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.GetType().Name = typeName AndAlso f.Visible Then
                                       t.Stop()
                                       handle(f)
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
        act()
        t.Stop()
    End Sub

    ' Runs act and closes the message box that it opens. Returns "caption|text", or Nothing.
    Function MessageFrom(ByVal act As Action) As String
        Dim seen As String = Nothing
        WhenOpen("MessageBoxForm", Sub(f)
                                       seen = f.Text & "|" & CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                       f.Close()
                                   End Sub, act)
        Return seen
    End Function

    Function NewFolder() As String
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), "mp3quiz-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Return folder
    End Function

    ' Copies the tiny MP3 (or, with audio False, a file that isn't MPEG audio) and tags it
    Function MakeMp3(ByVal folder As String, ByVal name As String, ByVal artist As String, ByVal title As String, Optional ByVal audio As Boolean = True) As String
        Dim path = IO.Path.Combine(folder, name)
        IO.Directory.CreateDirectory(folder)
        If audio Then IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "tiny.mp3"), path) Else IO.File.WriteAllBytes(path, New Byte(999) {})
        If artist IsNot Nothing Then
            Using f = TagLib.File.Create(path, "taglib/mp3", TagLib.ReadStyle.None)
                f.Tag.Performers = {artist}
                f.Tag.Title = title
                f.Save()
            End Using
        End If
        Return path
    End Function

    Sub MakeGoodMp3s(ByVal folder As String, ByVal count As Integer)
        For i = 1 To count
            MakeMp3(folder, "good" & i & ".mp3", "Singer " & i, "Song " & i)
        Next
    End Sub

    Sub UseFolder(ByVal folder As String, Optional ByVal subfolder As Boolean = False, Optional ByVal thorough As Boolean = False)
        Global.MP3Quiz.MP3Path = folder
        Global.MP3Quiz.SubFolder = subfolder
        Global.MP3Quiz.Thorough = thorough
        Global.MP3Quiz.MP3sSelectedAlready = False
    End Sub

    ' Adds the players, sets the questions per player and presses Next
    Function PressNext(ByVal start As Global.MP3Quiz.Start, ByVal questions As String, ByVal ParamArray players() As String) As String
        For Each p In players
            start.TextBox5.Text = p
            start.Button4.PerformClick()
        Next
        start.TextBox6.Text = questions
        Return MessageFrom(AddressOf start.Button2.PerformClick)
    End Function

    ' Raises a control's event as a key press would (OnKeyDown, OnKeyPress)
    Sub Raise(ByVal c As Control, ByVal onEvent As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(onEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Function QuizOpen() As Form
        For Each f As Form In Application.OpenForms
            If TypeOf f Is Global.MP3Quiz.quizmain Then Return f
        Next
        Return Nothing
    End Function
End Module
