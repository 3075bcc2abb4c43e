' Windows Forms under Mono crashes when two test classes drive forms at once.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>What the tests share: the program's settings and forms, a cache made for the run, and the answers to its boxes.</summary>
Public MustInherit Class FormTest
    Implements IDisposable

    Friend Const Hidden = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
    Friend Shared ReadOnly Settings As Discord_Cache_View.My.MySettings = Discord_Cache_View.My.MySettings.Default
    Friend Shared ReadOnly Forms As Discord_Cache_View.My.MyProject.MyForms = Discord_Cache_View.My.MyProject.Forms
    Protected Shared ReadOnly Version As String = GetType(Discord_Cache_View.Form1).Assembly.GetName().Version.ToString()

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        For Each open In Application.OpenForms.Cast(Of Form)().ToList()
            open.Dispose()
        Next
    End Sub

    ''' <summary>Points Letter at a new Users/&lt;user&gt;/AppData/Roaming/Discord/Cache (and `users` link) holding the
    ''' named files, each holding its name; no update check. Returns the Cache folder.</summary>
    Protected Shared Function NewCache(ParamArray files As String()) As String
        Dim root = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim cache = Path.Combine(root, "Users", SystemInformation.UserName, "AppData", "Roaming", "Discord", "Cache")
        Directory.CreateDirectory(cache)
        Process.Start("ln", "-s Users " & root & "/users").WaitForExit()
        For Each name In files
            File.WriteAllText(Path.Combine(cache, name), name)
        Next
        Settings.Letter = root
        Settings.autocheckupdates = False
        Settings.SkipParimiter = False
        Settings.nohiddenmessage1 = 0
        Return cache
    End Function

    ''' <summary>Runs a step while a timer answers each message box it opens with the button named next in answers
    ''' ("OK" once none is left), and a file dialog with the path named next. Returns the boxes' texts.</summary>
    Protected Shared Function Answer(stepToRun As Action, ParamArray answers As String()) As List(Of String)
        Dim texts As New List(Of String)
        Dim queue As New Queue(Of String)(answers)
        Dim handled As New HashSet(Of Form)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box In Application.OpenForms.Cast(Of Form)().Except(handled).ToList()
                    Dim reply = If(queue.Count > 0, queue.Peek(), "OK")
                    If box.GetType().Name = "MessageBoxForm" Then
                        texts.Add(CStr(Field(box, "msgbox_text")))
                        box.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = reply).PerformClick()
                    ElseIf box.GetType().Name = "DialogForm" Then
                        Dim dialog = Field(box, "owner")
                        CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = reply
                        ' Clicked from a timer of its own, so that a box which the dialog's handler opens meets
                        ' the next tick, and an error that the handler lets escape reaches the test.
                        Dim click As New Timer With {.Enabled = True}
                        AddHandler click.Tick, Sub()
                                                   click.Dispose()
                                                   CType(Field(dialog, "openSaveButton"), Button).PerformClick()
                                               End Sub
                    Else
                        Continue For
                    End If
                    handled.Add(box)
                    If queue.Count > 0 Then queue.Dequeue()
                Next
            End Sub
        timer.Start()
        Try
            stepToRun()
        Finally
            timer.Dispose()
        End Try
        Return texts
    End Function

    ''' <summary>A private field of Mono's dialogs, declared by the object's class or one of its bases.</summary>
    Private Shared Function Field(owner As Object, name As String) As Object
        Dim type = owner.GetType()
        Do While type.GetField(name, Hidden) Is Nothing
            type = type.BaseType
        Loop
        Return type.GetField(name, Hidden).GetValue(owner)
    End Function
End Class
