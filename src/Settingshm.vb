''' <summary>
''' Extends the base settings save so that a checked CheckBox3 resets nohiddenmessage1 to 0.
''' </summary>
Public Class Settingshm

    Protected Overrides Sub storesettings()
        MyBase.storesettings()
        If CheckBox3.Checked Then
            My.Settings.nohiddenmessage1 = 0
        End If
    End Sub
End Class
