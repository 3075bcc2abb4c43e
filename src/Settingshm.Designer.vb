<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Settingshm
    Inherits Discord_Cache_View.settings

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(12, 90)
        Me.CheckBox3.Text = "Show the hidden message again"
        Me.Controls.Add(Me.CheckBox3)
        Me.Name = "Settingshm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CheckBox3 As CheckBox
End Class
