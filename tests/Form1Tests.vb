' Drives the real Form1, shown on the screen (Xvfb), by its controls' names and button clicks.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new test class instance for each test, so every test gets its own form, shown
    ''' here and disposed afterwards.
    ''' </summary>
    Private ReadOnly f As New Form1()

    Public Sub New()
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    Private Function Box(name As String) As Control
        ' Only the form's own top-level controls are searched by name, so each control the tests
        ' use must sit directly on the form.
        Return f.Controls(name)
    End Function

    Private Sub Click(name As String)
        CType(Box(name), Button).PerformClick()
    End Sub

    Private Sub Guess(digits As String)
        Box("a2").Text = digits
        Click("Button1")
    End Sub

    <Fact>
    Public Sub ProgramStartsAndStaysOpen()
        ' Runs the built program as its own process under mono; WaitForExit returning False means
        ' it was still running after five seconds, and Kill then ends it.
        Using p = Process.Start("mono", """" & GetType(Form1).Assembly.Location & """")
            Assert.False(p.WaitForExit(5000))
            p.Kill()
        End Using
    End Sub

    <Fact>
    Public Sub NewGameDrawsFourDifferentDigits()
        Click("button2")
        Dim secret = Box("a1").Text
        Assert.Matches("^[1-9][0-9]{3}$", secret)
        Assert.Equal(4, secret.Distinct().Count())
        Assert.StartsWith("開始遊戲，現在時間：", Box("ans").Text)
        ' A reversed secret uses a try, so the second click must bring the counter back to 5.
        Guess(StrReverse(secret))
        Click("button2")
        Assert.Equal("5", Box("numbe").Text)
    End Sub

    <Fact>
    Public Sub GuessJudgesThenWins()
        Click("button2")
        Dim s = Box("a1").Text
        ' Swapping the middle digits of 1234 gives 1324: the two ends hit (A) and the middle two
        ' are misplaced (B), and the counter drops from 5 to 4.
        Guess(s(0) & s(2) & s(1) & s(3))
        Assert.EndsWith("A B B A" & vbCrLf, Box("ans").Text)
        Assert.Equal("4", Box("numbe").Text)
        ' For the secret 1234, the guess 1122 is expected to end the log with "A 1 B 2".
        Guess(s(0) & s(0) & s(1) & s(1))
        Assert.EndsWith("A " & s(0) & " B " & s(1) & vbCrLf, Box("ans").Text)
        Guess(s)
        Assert.Contains("A A A A" & vbCrLf & "恭喜你猜對了" & vbCrLf & "數字答案是" & s, Box("ans").Text)
        Assert.Equal("5", Box("numbe").Text)
        Assert.Equal("", Box("a1").Text)
    End Sub

    <Fact>
    Public Sub FiveMissesLose()
        Click("button2")
        Dim s = Box("a1").Text
        For i = 1 To 5
            ' Reversing four different digits puts none of them in its own place, so every guess
            ' scores B B B B and five of them use up all tries.
            Guess(StrReverse(s))
        Next
        Assert.Contains("B B B B" & vbCrLf & "喔喔！！" & vbCrLf & "都沒猜中！輸了喔！" & vbCrLf & "數字答案是" & s, Box("ans").Text)
        Assert.Equal("5", Box("numbe").Text)
        Assert.Equal("", Box("a1").Text)
    End Sub

    <Fact>
    Public Sub RestartClearsTheBoard()
        Click("button2")
        Guess("1234")
        Click("Button3")
        Assert.Equal("", Box("a1").Text & Box("a2").Text & Box("ans").Text)
        Assert.Equal("5", Box("numbe").Text)
    End Sub

    <Theory>
    <InlineData(False, "1234", "請按 開始遊戲")>
    <InlineData(True, "", "請輸入數字")>
    <InlineData(True, "12345", "輸入數字過多")>
    <InlineData(True, "123", "數入字數過少")>
    Public Sub GuessChecksLeaveTheTriesUntouched(started As Boolean, digits As String, message As String)
        ' The first data row never starts a game, so it reaches the not-started message.
        If started Then Click("button2")
        Dim log = Box("ans").Text
        Guess(digits)
        Assert.Equal(log & message & vbCrLf, Box("ans").Text)
        Assert.Equal("5", Box("numbe").Text)
    End Sub

End Class
