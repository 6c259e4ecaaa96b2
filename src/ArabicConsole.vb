''' <summary>
''' Gives shared, console-style text output in a window that runs its own message loop on a separate
''' thread. The first call to WriteLine or RightToLeft creates the form, starts that thread, and
''' blocks until the form's Shown event fires. Changes to the text box are marshalled to the
''' window's thread with Invoke, and they are dropped once the window has been disposed.
''' </summary>
Public NotInheritable Class ArabicConsole

    ''' <summary>
    ''' Created once, on first use, and kept after the user closes it.
    ''' </summary>
    Private Shared Screen As ArabicConsoleWindow

    ''' <summary>
    ''' Private so the class cannot be instantiated.
    ''' </summary>
    Private Sub New()
    End Sub

    Public Shared Sub WriteLine(ByVal value As Object)
        OnScreen(Sub()
                     With Screen.txtScreen
                         .Text &= value & vbNewLine
                         ' A zero-length selection at the text's length puts the caret after the
                         ' appended line.
                         .Select(Screen.txtScreen.Text.Length, 0)
                     End With
                 End Sub)
    End Sub

    Public Shared Property RightToLeft() As System.Windows.Forms.RightToLeft
        Get
            OpenWindow()
            Return Screen.txtScreen.RightToLeft
        End Get
        Set(ByVal value As System.Windows.Forms.RightToLeft)
            OnScreen(Sub() Screen.txtScreen.RightToLeft = value)
        End Set
    End Property

    ' Makes a change on the window's thread; once the user has closed the window, does nothing.
    Private Shared Sub OnScreen(ByVal Change As System.Windows.Forms.MethodInvoker)
        OpenWindow()
        If Not Screen.IsDisposed Then Screen.Invoke(Change)
    End Sub

    Private Shared Sub OpenWindow()
        If Screen Is Nothing Then
            Screen = New ArabicConsoleWindow
            Dim Opened As New Threading.ManualResetEvent(False)
            AddHandler Screen.Shown, Sub() Opened.Set()
            Dim T As New Threading.Thread(AddressOf CreateWindow)
            T.Start()
            ' Waits for Shown so that Invoke has a window handle to target.
            Opened.WaitOne()
        End If
    End Sub

    Private Shared Sub CreateWindow()
        System.Windows.Forms.Application.Run(Screen)
    End Sub

End Class
