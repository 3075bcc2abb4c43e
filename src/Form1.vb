' Browses the current user's Discord cache folder on the drive held in the Letter setting, lists
' its files, previews the selected one and lets it be saved, copied to the clipboard or the whole
' cache cleared. Every action rebuilds the cache path from that setting, the Windows user name and
' the file name picked in ListBox1, so the list and the disk must stay in step. refreshlist fills
' the list on load and after a clear. On load, if the autocheckupdates setting is on, the version
' published at the update URL is compared with the running one.
Imports System.Net
Imports System.IO
Public Class Form1

    ''' <summary>
    ''' Read once when the form is built. Only ToolStripButton8_Click uses this field; the other
    ''' methods read the user name again into their own local variables.
    ''' </summary>
    Dim user As String = SystemInformation.UserName
    Dim selectedop As New DirectoryInfo(My.Settings.Letter & "\Users\" & user & "\AppData\Roaming\Discord\Cache\")
    ''' <summary>
    ''' Called when the user turns down an offered update. Saving the setting makes Form1_Load skip
    ''' checkupdates on later launches.
    ''' </summary>
    Sub updateturnoff()
        Dim dialogresult As Integer = MessageBox.Show("Want to disable this program from checking for updates on launch?", "Disable Automatic Update Check?", MessageBoxButtons.YesNo)

        ' The MessageBox result, taken as an Integer, matches vbYes (6) and vbNo (7) because
        ' DialogResult uses the same values.
        Select Case dialogresult
            Case vbNo
            Case vbYes
                My.Settings.autocheckupdates = False
                My.Settings.Save()
                MsgBox("Disabled! It can be re-enabled in settings.")
        End Select
    End Sub
    Sub clearcache()
        Try
            ' The cache is only touched when no process named "Discord" is running.
            Dim discord = System.Diagnostics.Process.GetProcessesByName("Discord")
            If discord.Count > 0 Then
                MsgBox("Please close Discord to clear the cache.")
            Else
                Dim user As String = SystemInformation.UserName
                Dim Directory As String = My.Settings.Letter & "/Users/" & user & "/AppData/Roaming/Discord/"
                ' The Cache folder is deleted with its contents and then created again empty, so
                ' refreshlist shows an empty list. If the delete throws, the message is shown and
                ' the folder is not recreated.
                System.IO.Directory.Delete(Directory & "Cache", True)
                My.Computer.FileSystem.CreateDirectory(Directory & "Cache")
                refreshlist()
                MsgBox("Done")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Sub checkupdates()
        Try
            Dim httpReq As HttpWebRequest
            Dim httpResp As HttpWebResponse
            ' The file name is appended directly, so updateurl must end with a path separator.
            httpReq = DirectCast(WebRequest.Create(My.Settings.updateurl & "version.txt"), HttpWebRequest)
            httpResp = DirectCast(httpReq.GetResponse(), HttpWebResponse)
            Dim StRd As New StreamReader(httpResp.GetResponseStream())
            Dim version As String = StRd.ReadToEnd()
            httpResp.Close()
            Dim currentver As String = Application.ProductVersion

            If New System.Version(version) = New System.Version(currentver) Then
            Else
                If New System.Version(version) < New System.Version(currentver) Then
                    MsgBox("Update check failure. The current version number Is higher than the latest version.")
                Else
                    Dim dialogresult As Integer = MessageBox.Show("A New version Is ready to be downloaded, ready to download?", "Update Ready", MessageBoxButtons.YesNo)
                    Select Case dialogresult
                        Case vbNo
                            updateturnoff()
                        Case vbYes
                            ' The popup is shown first and its labels are filled in afterwards
                            ' with the current and the new version.
                            updatepopupcheck.Show()
                            updatepopupcheck.Label3.Text = currentver
                            updatepopupcheck.Label5.Text = version
                    End Select

                End If
            End If
        Catch ex As Exception

        End Try

    End Sub
    Sub refreshlist()
        ' The list is cleared before the read, so a failed read leaves it empty. Clearing can
        ' raise SelectedIndexChanged with nothing selected, and the handler checks for that.
        ListBox1.Items.Clear()
        Try
            Dim user As String = SystemInformation.UserName
            ' Read all files in the directory into a list.
            Dim directory As DirectoryInfo = New DirectoryInfo(My.Settings.Letter & "\users\" & user & "\AppData\Roaming\Discord\Cache")
            ' GetFiles returns only files at the top level of Cache, not subfolders. Only names go
            ' into the list, and every handler builds the full path from them again.
            Dim images As FileInfo() = directory.GetFiles()
            Dim image As FileInfo

            ' Display each item in the list.
            For Each image In images
                ListBox1.Items.Add(Path.GetFileName(image.FullName))
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The list is filled before the update check, which can open dialogs of its own.
        refreshlist()


        If My.Settings.autocheckupdates = True Then
            checkupdates()
        End If
    End Sub
    Private Sub OpenCahceFolderToolStripMenuItem_Click(sender As Object, e As EventArgs)
        refreshlist()
    End Sub


    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        Dim user As String = SystemInformation.UserName
        ' This guard covers a list that was just cleared as well as a click with no selection.
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        Dim itemname As String = ListBox1.SelectedItem.ToString
        Try
            ' The cached file is loaded straight into the preview control by its path, with no
            ' check of its type first.
            image.Load(My.Settings.Letter & "/Users/" & user & "/AppData/Roaming/Discord/Cache/" & itemname)
        Catch ex As Exception
            ' Files that are not images fail with this message (Mono reports them as an
            ' OutOfMemoryException); the SkipParimiter setting blanks the preview instead of showing it.
            If ex.Message = "Parameter is not valid." OrElse TypeOf ex Is OutOfMemoryException Then
                If My.Settings.SkipParimiter = True Then
                    image.Image = Nothing
                Else : MsgBox(ex.Message)

                End If
            Else : MsgBox(ex.Message)

            End If
        End Try
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        ' When nohiddenmessage1 is 1, the Settingshm form opens instead of settings.
        If My.Settings.nohiddenmessage1 = 1 Then
            Settingshm.Show()
        Else
            settings.Show()
        End If
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        updater.Show()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        refreshlist()
    End Sub

    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        clearcache()
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        about.Show()
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        SaveFileDialog1.Filter = "PNG Files UwU|"
        SaveFileDialog1.ShowDialog()
    End Sub

    Private Sub SaveFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        Dim Location As String = SaveFileDialog1.FileName
        Dim user As String = SystemInformation.UserName
        ' Closing the dialog with no list selection saves nothing.
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        Dim itemname As String = ListBox1.SelectedItem.ToString
        Dim itemloc As String = My.Settings.Letter & "\users\" & user & "\AppData\Roaming\Discord\Cache\" & itemname
        ' The file is copied as is, with ".png" added to the chosen name; a failure is shown.
        Try
            ' CopyFile is called without overwrite, so an existing target file raises an
            ' exception, and its message is shown.
            My.Computer.FileSystem.CopyFile(itemloc, Location & ".png")
            SaveFileDialog1.Dispose()
            MsgBox("Saved!")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        ' For example, a cached item "f_00a1" is copied to the temp folder as "f_00a1.png" and
        ' then put on the clipboard as a file drop.
        Dim temploc As String = My.Computer.FileSystem.SpecialDirectories.Temp
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        Dim itemname As String = ListBox1.SelectedItem.ToString
        Dim itemloc As String = My.Settings.Letter & "\users\" & user & "\AppData\Roaming\Discord\Cache\" & itemname
        Dim copyloc As String = temploc & "\" & itemname & ".png"

        Try

            My.Computer.FileSystem.CopyFile(itemloc, copyloc)
            Dim files As String() = New String() {copyloc}
            Dim fileobj As DataObject = New DataObject(DataFormats.FileDrop, files)
            ' Passing True keeps the clipboard data available after the program exits.
            Clipboard.SetDataObject(fileobj, True)
            MsgBox("Copied!")

        Catch ex As Exception
            ' Only the "already exists" message (.NET's or Mono's wording) starts the delete-and-retry;
            ' any other failure is just shown.
            If ex.Message = "The file '" & copyloc & "' already exists." OrElse ex.Message.EndsWith(". File already exists.") Then
                My.Computer.FileSystem.DeleteFile(copyloc)
                My.Computer.FileSystem.CopyFile(itemloc, copyloc)
                Dim files As String() = New String() {copyloc}
                Dim fileobj As DataObject = New DataObject(DataFormats.FileDrop, files)
                Clipboard.SetDataObject(fileobj, True)
                MsgBox("Copied!")
            Else : MsgBox(ex.Message)

            End If
        End Try
    End Sub

    Private Sub ToolStrip1_DoubleClick(sender As Object, e As EventArgs) Handles ToolStrip1.DoubleClick
        ' The same setting that chooses the settings form also turns off the popup shown on a
        ' double-click.
        If My.Settings.nohiddenmessage1 = 1 Then
            Exit Sub
        Else
            davepopup.Show()
        End If
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        changelog.Show()
    End Sub

    Private Sub Image_Click(sender As Object, e As EventArgs) Handles image.Click

    End Sub
End Class
