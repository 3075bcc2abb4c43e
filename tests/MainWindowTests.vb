''' <summary>The main window's own jobs, through Form1 as the program creates it (its default instance).</summary>
Public Class MainWindowTests
    Inherits FormTest

    Private Shared Function Listed() As String()
        ' Sorted, so the assertions do not depend on the order in which the folder is listed.
        Return Forms.Form1.ListBox1.Items.Cast(Of String)().OrderBy(Function(name) name).ToArray()
    End Function

    ''' <summary>Shows Form1 on the cache, previews an image put there, then selects the named file with SkipParimiter on.</summary>
    Private Shared Sub ShowAndSelect(cache As String, name As String)
        ' The image's 4 by 3 size lets the preview check tell it apart from any other picture.
        Using picture As New Drawing.Bitmap(4, 3)
            picture.Save(Path.Combine(cache, "picture"))
        End Using
        Forms.Form1.Show()
        Forms.Form1.ListBox1.SelectedItem = "picture"
        ' This confirms that an image preview really loaded before SkipParimiter changes the
        ' outcome for the next selection.
        Assert.Equal(New Drawing.Size(4, 3), Forms.Form1.image.Image.Size)
        Settings.SkipParimiter = True
        Forms.Form1.ListBox1.SelectedItem = name
    End Sub

    <Fact>
    Public Sub Start_lists_the_cache_on_load()
        NewCache("a", "b")
        ' An empty result means Show opened no message box at all.
        Assert.Empty(Answer(Sub() Forms.Form1.Show()))
        Assert.Equal({"a", "b"}, Listed())
    End Sub

    <Fact>
    Public Sub Reload_shows_the_error_for_a_missing_folder_and_lists_it_once_there()
        Dim cache = NewCache()
        ' With the folder gone, the listing on load fails, and its exception message is the only
        ' box shown.
        Directory.Delete(cache)
        Assert.Contains("Could not find a part of the path", Assert.Single(Answer(Sub() Forms.Form1.Show())))
        Directory.CreateDirectory(cache)
        File.WriteAllText(Path.Combine(cache, "c"), "c")
        ' ToolStripButton2 lists the folder again, now that it exists again.
        Forms.Form1.ToolStripButton2.PerformClick()
        Assert.Equal({"c"}, Listed())
    End Sub

    <Fact>
    Public Sub Preview_shows_an_image_and_the_message_for_a_file_that_is_no_image()
        ShowAndSelect(NewCache("text", "other"), "other")
        Settings.SkipParimiter = False
        ' SkipParimiter is off again, so selecting a file that is no image shows exactly one
        ' message box.
        Assert.Single(Answer(Sub() Forms.Form1.ListBox1.SelectedItem = "text"))
    End Sub

    <Fact>
    Public Sub Preview_with_SkipParimiter_blanks_a_file_that_is_no_image()
        ShowAndSelect(NewCache("text"), "text")
        ' No Answer wraps this selection, so any box would block the test; passing means the
        ' preview was blanked silently.
        Assert.Null(Forms.Form1.image.Image)
    End Sub

    <Fact>
    Public Sub Save_copies_the_file_to_the_chosen_name_with_png_added()
        ShowAndSelect(NewCache("a"), "a")
        ' A random name without an extension, so the test can see Save append ".png".
        Dim target = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        ' Answer types the target into the save dialog, and the only box that follows reads
        ' "Saved!".
        Assert.Equal({"Saved!"}, Answer(Sub() Forms.Form1.ToolStripButton7.PerformClick(), target))
        ' The copy holds "a", the cache file's own content, so the bytes were copied unchanged.
        Assert.Equal("a", File.ReadAllText(target & ".png"))
        ' A second save to the same name finds the file there and reports it in a single box.
        Assert.EndsWith("already exists.", Assert.Single(Answer(Sub() Forms.Form1.ToolStripButton7.PerformClick(), target)))
        ' With nothing selected, Save must show no message box, whatever name the dialog is given.
        Forms.Form1.ListBox1.SelectedItem = Nothing
        Assert.Empty(Answer(Sub() Forms.Form1.ToolStripButton7.PerformClick(), target & "b"))
    End Sub

    <Fact>
    Public Sub Copy_puts_the_file_in_temp_and_on_the_clipboard_and_replaces_it_the_second_time()
        ' A random name keeps this run's temp copy apart from files left by other runs.
        Dim name = Path.GetRandomFileName()
        Dim cache = NewCache(name)
        Dim copy = Path.Combine(Path.GetTempPath(), name & ".png")
        ShowAndSelect(cache, name)
        Assert.Equal({"Copied!"}, Answer(Sub() Forms.Form1.ToolStripButton8.PerformClick()))
        Assert.Equal(name, File.ReadAllText(copy))
        ' The clipboard's FileDrop holds exactly one path, the copy in temp.
        Assert.EndsWith(name & ".png", CType(Clipboard.GetData(DataFormats.FileDrop), String()).Single())
        ' The source changes, so the second copy must overwrite the first rather than keep it.
        File.WriteAllText(Path.Combine(cache, name), "second")
        Assert.Equal({"Copied!"}, Answer(Sub() Forms.Form1.ToolStripButton8.PerformClick()))
        Assert.Equal("second", File.ReadAllText(copy))
        Forms.Form1.ToolStripButton2.PerformClick()
        ' After the re-list, Copy opens no message box.
        Assert.Empty(Answer(Sub() Forms.Form1.ToolStripButton8.PerformClick()))
    End Sub

    <Fact>
    Public Sub Clear_cache_refuses_while_Discord_runs_and_else_empties_the_folder()
        Dim cache = NewCache("a")
        Forms.Form1.Show()
        Dim discord = Path.Combine(Settings.Letter, "Discord")
        ' A copy of sleep named Discord, started for 60 seconds, gives a running process called
        ' Discord, so Clear cache must refuse.
        Process.Start("cp", "/bin/sleep " & discord).WaitForExit()
        Using running = Process.Start(discord, "60")
            Assert.Equal({"Please close Discord to clear the cache."}, Answer(Sub() Forms.Form1.ToolStripButton3.PerformClick()))
            Assert.True(File.Exists(Path.Combine(cache, "a")))
            ' Killing and waiting ensure the process is gone before the second attempt.
            running.Kill()
            running.WaitForExit()
        End Using
        Assert.Equal({"Done"}, Answer(Sub() Forms.Form1.ToolStripButton3.PerformClick()))
        Assert.Empty(Directory.GetFiles(cache))
        ' After clearing, both the folder and the list are empty.
        Assert.Empty(Listed())
    End Sub

    <Fact>
    Public Sub Exit_closes_the_window()
        NewCache()
        Dim main = Forms.Form1
        main.Show()
        main.ToolStripButton5.PerformClick()
        ' Exit disposes the window rather than only hiding it.
        Assert.True(main.IsDisposed)
    End Sub
End Class
