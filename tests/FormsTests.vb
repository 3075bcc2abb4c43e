''' <summary>
''' The settings, hidden-message, about and changelog forms, opened from Form1's toolbar.
''' </summary>
Public Class FormsTests
    Inherits FormTest

    ''' <summary>
    ''' A form counts as open only when OpenForms lists it under that Name and it is visible.
    ''' </summary>
    Private Shared Function IsOpen(name As String) As Boolean
        Return Application.OpenForms.Cast(Of Form)().Any(Function(f) f.Name = name AndAlso f.Visible)
    End Function

    Private Shared Sub DoubleClickToolbar()
        ' OnDoubleClick is protected, so it is invoked through reflection to raise ToolStrip1's
        ' DoubleClick as a user's double-click would.
        GetType(Control).GetMethod("OnDoubleClick", Hidden).Invoke(Forms.Form1.ToolStrip1, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub Settings_are_saved_kept_after_a_reload_and_used_by_Reload_Cache()
        ' The first cache, holding b, is remembered and then replaced by a second one holding a,
        ' so the form must switch Letter back.
        NewCache("b")
        Dim other = Settings.Letter
        NewCache("a")
        Forms.Form1.Show()
        ' Set after Show so that no launch update check runs, yet the settings form must still
        ' load it checked.
        Settings.autocheckupdates = True
        Forms.Form1.ToolStripButton1.PerformClick()
        Dim form = Forms.settings
        Assert.True(form.CheckBox1.Checked)
        form.TextBox1.Text = other
        form.CheckBox1.Checked = False
        form.CheckBox2.Checked = True
        form.Button1.PerformClick()
        Assert.True(form.IsDisposed)
        ' Reloading drops the in-memory values, so the assertion only passes if Save wrote them
        ' out.
        Settings.Reload()
        ' The booleans are compared as strings so that one Equal covers all three values.
        Assert.Equal({other, "False", "True"}, {Settings.Letter, Settings.autocheckupdates.ToString(), Settings.SkipParimiter.ToString()})
        Forms.Form1.ToolStripButton2.PerformClick()
        ' Only b is listed, so the reload used the Letter saved from the form.
        Assert.Equal({"b"}, Forms.Form1.ListBox1.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub Hidden_message_turned_off_in_the_popup_comes_back_from_Settingshm()
        NewCache()
        Forms.Form1.Show()
        DoubleClickToolbar()
        Assert.True(IsOpen("davepopup"))
        ' Button1 sets nohiddenmessage1 to 1, so the next double-click must open no popup.
        Forms.davepopup.Button1.PerformClick()
        DoubleClickToolbar()
        Assert.False(IsOpen("davepopup"))
        ' With nohiddenmessage1 at 1, this button opens Settingshm instead of the plain settings
        ' form.
        Forms.Form1.ToolStripButton1.PerformClick()
        Forms.Settingshm.CheckBox3.Checked = True
        Forms.Settingshm.Button1.PerformClick()
        Settings.Reload()
        Assert.Equal(0, Settings.nohiddenmessage1)
        DoubleClickToolbar()
        Assert.True(IsOpen("davepopup"))
        ' Once the value is back at 0, the same button opens the plain settings form again.
        Forms.Form1.ToolStripButton1.PerformClick()
        Assert.True(IsOpen("settings"))
    End Sub

    <Fact>
    Public Sub About_shows_the_version_and_Changelog_its_text()
        NewCache()
        Forms.Form1.Show()
        Forms.Form1.ToolStripButton4.PerformClick()
        ' The assembly version matches Application.ProductVersion, so the label is exactly that
        ' version after "Version ".
        Assert.Equal("Version " & Version, Forms.about.Label2.Text)
        Forms.Form1.ToolStripButton9.PerformClick()
        Assert.StartsWith("1.0.0.0", Forms.changelog.TextBox1.Text)
    End Sub
End Class
