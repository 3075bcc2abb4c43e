<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class updater
    Inherits Discord_Cache_View.updatepopupcheck

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        Me.Label1.Text = "Updater"
        Me.Name = "updater"
        Me.Text = "Updater"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
