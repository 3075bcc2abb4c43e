Public Class davepopup

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Form1 stops opening this popup, and opens Settingshm for settings, once this is 1.
        My.Settings.nohiddenmessage1 = 1
        My.Settings.Save()
        Me.Close()
    End Sub
End Class
