<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class changelog
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Multiline = True
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Text = "1.0.0.0" & vbCrLf &
            "- Lists the cache and previews the selected file." & vbCrLf &
            "- Saves or copies a file as a .png." & vbCrLf &
            "- Clears the cache." & vbCrLf &
            "- Checks for updates on launch."
        Me.ClientSize = New System.Drawing.Size(340, 140)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "changelog"
        Me.Text = "Changelog"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBox1 As TextBox
End Class
