Imports System.Reflection
Imports System.Windows.Forms
Imports Xunit

Public Class TimeBoxTests
    Private Shared Function Box(timeBox As TimeBox.TimeBox, name As String) As Control
        Return timeBox.Controls.Find(name, True)(0)
    End Function

    ' Raises the text box's own KeyDown, as a key press does.
    Private Shared Sub PressKey(target As Control, key As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {New KeyEventArgs(key)})
    End Sub

    <Theory>
    <InlineData(False, "30", 450, "07:30", 451, "07:31")>
    <InlineData(True, "3", 440, "07.3", 445, "07.4")>
    Public Sub TypingAndUpArrowGiveMinsAndTimeText(decHM As Boolean, minuteText As String, typedMins As Long, typedText As String, upMins As Long, upText As String)
        Dim timeBox As New TimeBox.TimeBox With {.DecHM = decHM}
        Box(timeBox, "MinTextBox").Text = "07"
        Box(timeBox, "SecTextBox").Text = minuteText
        Assert.Equal(typedMins, timeBox.Mins)
        Assert.Equal(typedText, timeBox.TimeText)
        ' Backspace is left to the box, so a typed digit can be corrected.
        Dim backspace As New KeyPressEventArgs(ChrW(Keys.Back))
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Box(timeBox, "SecTextBox"), {backspace})
        Assert.False(backspace.Handled)

        PressKey(Box(timeBox, "SecTextBox"), Keys.Up)
        Assert.Equal(upMins, timeBox.Mins)
        Assert.Equal(upText, timeBox.TimeText)
    End Sub

    <Theory>
    <InlineData(False, "75", "59")>
    <InlineData(True, "12", "9")>
    Public Sub MinutesOverTheMaximumAreClamped(decHM As Boolean, typed As String, shown As String)
        Dim timeBox As New TimeBox.TimeBox With {.DecHM = decHM}
        Box(timeBox, "SecTextBox").Text = typed
        Assert.Equal(shown, Box(timeBox, "SecTextBox").Text)
    End Sub
End Class
