Public Class options

    Private Sub options_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        'Show the current options each time the dialog opens
        If Not Me.Visible Then Exit Sub
        TextBox1.Text = MP3Path
        CheckBox1.Checked = SubFolder
        CheckBox2.Checked = Thorough
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Browse for the MP3 folder
        FolderBrowserDialog1.SelectedPath = TextBox1.Text
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            TextBox1.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'OK: keep the options for this run and the next
        MP3Path = TextBox1.Text
        SubFolder = CheckBox1.Checked
        Thorough = CheckBox2.Checked
        My.Settings.MP3Path = MP3Path
        My.Settings.SubFolder = SubFolder
        My.Settings.Thorough = Thorough
        My.Settings.Save()
        'Scan the folder again on the next Next
        MP3sSelectedAlready = False
        Me.DialogResult = DialogResult.OK
    End Sub
End Class
