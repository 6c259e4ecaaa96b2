''' <summary>
''' Reaches the console's private shared Screen form by reflection and treats its first control as
''' the text box, reading it through Invoke so each read runs on the form's thread. The first test
''' writes 300 lines, alternating text and numbers, and checks that the box holds them in order,
''' each ended by vbNewLine, with the caret at the end. The second sets RightToLeft before any write
''' and checks both the property and the box. Dispose runs after each test and clears the field, so
''' the next test opens a fresh window.
''' </summary>
Public Class ArabicConsoleTests
    Implements IDisposable

    Private Shared ReadOnly ScreenField As FieldInfo = GetType(ArabicConsole).GetField("Screen", BindingFlags.NonPublic Or BindingFlags.Static)

    Private Shared Function Box() As TextBox
        Return CType(ScreenField.GetValue(Nothing), Form).Controls(0)
    End Function

    ' Reads the window's text box on the window's thread.
    Private Shared Function ReadBox(Of T)(ByVal Read As Func(Of TextBox, T)) As T
        Dim TheBox = Box()
        Return TheBox.Invoke(Read, TheBox)
    End Function

    <Fact>
    Public Sub WriteLineAddsEachValueAsALineInOrderWithTheCaretAtTheEnd()
        Dim Expected As New Text.StringBuilder
        For i = 1 To 150
            ArabicConsole.WriteLine("سطر " & i)
            ArabicConsole.WriteLine(i)
            Expected.Append("سطر " & i & vbNewLine & i & vbNewLine)
        Next
        Assert.Equal(Expected.ToString(), ReadBox(Function(TheBox) TheBox.Text))
        Assert.Equal(Expected.Length, ReadBox(Function(TheBox) TheBox.SelectionStart))
    End Sub

    <Fact>
    Public Sub RightToLeftSetBeforeAnyWriteLineOpensTheWindowAndHolds()
        ArabicConsole.RightToLeft = RightToLeft.Yes
        Assert.Equal(RightToLeft.Yes, ArabicConsole.RightToLeft)
        Assert.Equal(RightToLeft.Yes, ReadBox(Function(TheBox) TheBox.RightToLeft))
    End Sub

    ' Closes the window and forgets it, so that each test starts as a new program does and the test process can end.
    Public Sub Dispose() Implements IDisposable.Dispose
        Dim Screen As Form = ScreenField.GetValue(Nothing)
        Screen.Invoke(New MethodInvoker(AddressOf Screen.Close))
        ScreenField.SetValue(Nothing, Nothing)
    End Sub

End Class
