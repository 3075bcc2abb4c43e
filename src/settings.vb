''' <summary>
''' Edits Letter, autocheckupdates and SkipParimiter. Load copies My.Settings into the controls.
''' Button1 calls the overridable storesettings and only then saves and closes, so values a subclass
''' such as Settingshm adds are saved too.
''' </summary>
Public Class settings

    Private Sub settings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBox1.Text = My.Settings.Letter
        CheckBox1.Checked = My.Settings.autocheckupdates
        CheckBox2.Checked = My.Settings.SkipParimiter
    End Sub

    ''' <summary>
    ''' Stores the form's values in My.Settings; Settingshm adds its own.
    ''' </summary>
    Protected Overridable Sub storesettings()
        My.Settings.Letter = TextBox1.Text
        My.Settings.autocheckupdates = CheckBox1.Checked
        My.Settings.SkipParimiter = CheckBox2.Checked
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        storesettings()
        My.Settings.Save()
        Me.Close()
    End Sub
End Class
