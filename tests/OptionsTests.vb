Imports MP3Quiz

Public Class OptionsTests

    <Fact>
    Public Sub Ok_ChangesWhatNextScansAndIsReadBackAtTheNextStart()
        Dim folder = NewFolder()
        MakeGoodMp3s(IO.Path.Combine(folder, "sub"), 4)
        Dim s = StartForm()
        UseFolder(NewFolder())
        ' A new empty folder gives 0 good tracks.
        Assert.StartsWith("0 good MP3's found", PressNext(s, "1", "Ann"))
        ' Button3 opens the options dialog; pressing OK there stores the folder and both options
        ' and forces a rescan.
        WhenOpen("options", Sub(f)
                                Dim o = CType(f, options)
                                o.TextBox1.Text = folder
                                o.CheckBox1.Checked = True
                                o.CheckBox2.Checked = True
                                o.Button2.PerformClick()
                            End Sub, AddressOf s.Button3.PerformClick)
        ' No message means the quiz opened, because the four tracks in sub are found only through
        ' the new options.
        Assert.Null(PressNext(s, "1"))
        QuizOpen().Close()
        s.Button1.PerformClick() 'Quit
        Assert.True(s.IsDisposed)
        ' Blanking the globals makes the final check pass only if the new Start reads the saved
        ' settings back.
        UseFolder("")
        StartForm()
        Assert.Equal({folder, "True", "True"}, {MP3Path, SubFolder.ToString(), Thorough.ToString()})
    End Sub

    <Fact>
    Public Sub Cancel_ChangesNothing()
        Dim folder = NewFolder()
        Dim s = StartForm()
        UseFolder(folder)
        Dim shown As String = Nothing
        WhenOpen("options", Sub(f)
                                Dim o = CType(f, options)
                                shown = o.TextBox1.Text
                                o.TextBox1.Text = "elsewhere"
                                o.CheckBox1.Checked = True
                                ' Button3 here leaves the dialog without OK, so nothing is stored.
                                o.Button3.PerformClick()
                            End Sub, AddressOf s.Button3.PerformClick)
        ' shown equal to folder proves the dialog loaded MP3Path when it opened.
        Assert.Equal({folder, folder, "False"}, {shown, MP3Path, SubFolder.ToString()})
    End Sub
End Class
