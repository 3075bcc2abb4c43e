Public Class updatepopupcheck

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The download page is the folder that version.txt is read from. Mono opens no web address
        ' itself, so there it is handed to xdg-open, the desktop's opener.
        Try
            If Environment.OSVersion.Platform = PlatformID.Unix Then
                Process.Start("xdg-open", My.Settings.updateurl)
            Else
                Process.Start(My.Settings.updateurl)
            End If
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
End Class
