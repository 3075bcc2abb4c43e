''' <summary>
''' Declares no members of its own; tests read the changelog text from its TextBox1.
''' </summary>
Public Class changelog
End Class
