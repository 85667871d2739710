' Runs a four-digit guessing game that marks each digit guessed in place as A and each right digit
' in the wrong place as B. button2 draws an answer of distinct digits into a1, sets the tries
' counter in numbe to 5 and stores the start time in tima. Button1 checks the guess in a2, spends
' one try, appends the marks to ans and ends the round on a full match or when the counter reaches
' 0. The answer and tries left live only in the text boxes.
Imports System
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Partial Public Class Form1

    ''' <summary>
    ''' Start time of the current round, set by button2 and subtracted in Button1 to report the
    ''' elapsed seconds.
    ''' </summary>
    Dim tima As Date
    Dim timb As Date

    Public Sub New()
        MyBase.New()

        '這個呼叫是 Windows Form 設計工具所必需的。
        InitializeComponent()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim secretDigits(3) As String
        Dim guessDigits(3) As String
        Dim n, m, triesLeft As Byte
        Dim secret As String
        secret = a1.Text
        Dim guess As String
        guess = a2.Text
        If guess = "" Then
            ans.Text = ans.Text & "請輸入數字" & vbCrLf
        ElseIf secret = "" Then
            ans.Text = ans.Text & "請按 開始遊戲" & vbCrLf
        ElseIf Len(guess) >= 5 Then
            ans.Text = ans.Text & "輸入數字過多" & vbCrLf
        ElseIf Len(guess) <= 3 Then
            ans.Text = ans.Text & "數入字數過少" & vbCrLf
        ElseIf Not guess Like "####" Then
            ans.Text = ans.Text & "請輸入數字" & vbCrLf
        Else
            triesLeft = CByte(numbe.Text)
            numbe.Text = CStr(triesLeft - 1)
            For m = 0 To 3
                secretDigits(m) = Mid(secret, m + 1, 1)
            Next
            For m = 0 To 3
                guessDigits(m) = Mid(guess, m + 1, 1)
            Next
            For m = 0 To 3
                If secretDigits(m) = guessDigits(m) Then
                    guessDigits(m) = "A"
                End If
            Next
            ' Runs after the exact-match pass, so positions already turned into "A" cannot match
            ' again, and each answer digit left over marks at most one guessed digit "B".
            ' Unmatched digits stay as typed: answer 1234, guess 1325 gives "A B B 5".
            For m = 0 To 3
                For n = 0 To 3
                    If guessDigits(m) <> "A" And secretDigits(m) = guessDigits(n) Then
                        guessDigits(n) = "B"
                        Exit For
                    End If
                Next
            Next
            ans.Text = ans.Text & guessDigits(0) & " " & guessDigits(1) & " " & guessDigits(2) & " " & guessDigits(3) & vbCrLf
            If guessDigits(0) = "A" And guessDigits(1) = "A" And guessDigits(2) = "A" And guessDigits(3) = "A" Then
                ans.Text = ans.Text & "恭喜你猜對了" & vbCrLf & "數字答案是" & secret & vbCrLf & "結束時間：" & CStr(TimeOfDay) & vbCrLf & "花費時間：" & CStr(DateDiff(DateInterval.Second, tima, TimeOfDay)) & "  秒"
                numbe.Text = "5"
                a2.Text = ""
                ' With a1 cleared, further guesses hit the start-game message until button2 draws
                ' a new answer.
                a1.Text = ""
            Else
                ' The counter was already decremented above, so starting from 5 the fifth wrong
                ' guess brings it to 0 and ends the round.
                If CDbl(numbe.Text) = 0 Then
                    ans.Text = ans.Text & "喔喔！！" & vbCrLf & "都沒猜中！輸了喔！" & vbCrLf & "數字答案是" & secret & vbCrLf & "結束時間：" & CStr(TimeOfDay) & vbCrLf & "花費時間：" & CStr(DateDiff(DateInterval.Second, tima, TimeOfDay)) & "  秒"
                    numbe.Text = "5"
                    a2.Text = ""
                    a1.Text = ""
                End If
            End If
        End If
    End Sub

    Private Sub button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles button2.Click
        Dim j As Byte
        Dim redraw As Byte = 1
        Dim digits(3) As String
        While (redraw = 1)
            Randomize()
            ' Rnd is in [0,1), so Fix yields 1000 through 9998, always four digits with no leading
            ' zero.
            a1.Text = CStr(Fix((Rnd() * 8999) + 1000))
            For j = 0 To 3
                digits(j) = Mid(a1.Text, j + 1, 1)
            Next
            ' All six pairs must differ; a draw like 1123 leaves redraw at 1 and the loop draws
            ' again.
            If digits(0) <> digits(1) And digits(0) <> digits(2) And digits(0) <> digits(3) And digits(1) <> digits(2) And digits(1) <> digits(3) And digits(2) <> digits(3) Then
                redraw = 2
            Else
                redraw = 1
            End If
        End While
        a2.Text = ""
        numbe.Text = "5"
        ans.Text = "開始遊戲，現在時間：" & CStr(TimeOfDay) & vbCrLf
        tima = TimeOfDay
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' tima is left as is; button2 overwrites it when the next round starts.
        a1.Text = ""
        a2.Text = ""
        numbe.Text = "5"
        ans.Text = ""
    End Sub

End Class
