<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class updatepopupcheck
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Text = "A new version is available"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 35)
        Me.Label2.Text = "Current version:"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(110, 35)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 58)
        Me.Label4.Text = "Latest version:"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(110, 58)
        Me.Button1.Location = New System.Drawing.Point(12, 86)
        Me.Button1.Size = New System.Drawing.Size(90, 23)
        Me.Button1.Text = "Download"
        Me.Button2.Location = New System.Drawing.Point(110, 86)
        Me.Button2.Size = New System.Drawing.Size(90, 23)
        Me.Button2.Text = "Close"
        Me.ClientSize = New System.Drawing.Size(260, 121)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button2)
        Me.Name = "updatepopupcheck"
        Me.Text = "Update Ready"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
End Class
