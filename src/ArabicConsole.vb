Public NotInheritable Class ArabicConsole

    Private Shared Screen As ArabicConsoleWindow

    Private Sub New()
    End Sub

    Public Shared Sub WriteLine(ByVal value As Object)
        If Screen Is Nothing Then
            Screen = New ArabicConsoleWindow
            ' The window's message loop runs on its own thread, so WriteLine returns without
            ' blocking the caller.
            Dim T As New Threading.Thread(AddressOf CreatWindow)
            T.Start()
            Screen.txtScreen.Text = value & vbNewLine
            Screen.txtScreen.Select(Screen.txtScreen.Text.Length, 0)
        Else
            With Screen.txtScreen
                .Text &= value & vbNewLine
                .Select(Screen.txtScreen.Text.Length, 0)
            End With
        End If
    End Sub

    Public Shared Property RightToLeft() As System.Windows.Forms.RightToLeft
        Get
            ' Screen exists only after the first WriteLine, so call WriteLine before using this
            ' property.
            Return Screen.txtScreen.RightToLeft
        End Get
        Set(ByVal value As System.Windows.Forms.RightToLeft)
            Screen.txtScreen.RightToLeft = value
        End Set
    End Property

    Private Shared Sub CreatWindow()
        System.Windows.Forms.Application.Run(Screen)
    End Sub

End Class
