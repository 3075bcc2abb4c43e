<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class davepopup
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Text = "Hi there! You found the hidden message."
        Me.Button1.Location = New System.Drawing.Point(12, 45)
        Me.Button1.Size = New System.Drawing.Size(150, 23)
        Me.Button1.Text = "Don't show this again"
        Me.ClientSize = New System.Drawing.Size(260, 80)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Name = "davepopup"
        Me.Text = "Hidden message"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
End Class
