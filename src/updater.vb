''' <summary>
''' On load, shows the running version beside the text of version.txt downloaded from updateurl; a
''' failed download shows its message in a box.
''' </summary>
Public Class updater

    Private Sub updater_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Label3.Text = Application.ProductVersion
        Try
            Label5.Text = New Net.WebClient().DownloadString(My.Settings.updateurl & "version.txt")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
