''' <summary>
''' Writes two Arabic lines and a number, then sets the window right-to-left.
''' </summary>
Module Program

    Sub Main()
        ArabicConsole.WriteLine("مرحبا بالعالم")
        ArabicConsole.WriteLine("هذه نافذة للكتابة بالعربية")
        ArabicConsole.WriteLine(2026)
        ArabicConsole.RightToLeft = RightToLeft.Yes
    End Sub

End Module
