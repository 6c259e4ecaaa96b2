' Form shown by ArabicConsole, whose constructor builds its controls, txtScreen among them.
Partial Friend Class ArabicConsoleWindow

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
