''' <summary>
''' Drives 問題1 (Form11) through its buttons and checks the result against figures worked out again
''' from the scores on screen. Each test reopens the default instance and makes a problem, then
''' clicks buttons and reads labels, public fields and the answer bitmap. Red answer text is checked
''' by drawing the expected string again at the same place and comparing thresholded pixel rows, so
''' both the wording and the x position have to match exactly. Dialogs answers the message boxes,
''' and Sheets.Unchanged checks the answer sheet.
''' </summary>
Public Class Form11Tests
    Private Shared ReadOnly F As 資料整理新.My.MyProject.MyForms = 資料整理新.My.MyProject.Forms

    ' Opens 問題1 afresh and makes a problem of the given count with 問題.
    Private Shared Function Problem(ByVal count As String) As 資料整理新.Form11
        ' Close first, so that Show gives a new default instance and no labels carry over from an
        ' earlier test.
        F.Form11.Close()
        F.Form11.Show()
        F.Form11.TextBox1.Text = count
        F.Form11.Button1.PerformClick()
        Return F.Form11
    End Function

    Private Shared Function Scores(ByVal f11 As 資料整理新.Form11) As Integer()
        ' Element 0 is skipped: a count of 33 leaves 33 scores, as the first test checks.
        Return f11.testlabel.Skip(1).Select(Function(l) CInt(l.Text)).ToArray()
    End Function

    Private Shared Function Median(ByVal s As IEnumerable(Of Integer)) As Double
        Dim a = s.OrderBy(Function(x) x).ToArray()
        ' The two indices coincide for an odd length and are the middle pair for an even one:
        ' {1,2,3,4} uses a(1) and a(2), giving 2.5.
        Return (a((a.Length - 1) \ 2) + a(a.Length \ 2)) / 2
    End Function

    ' Red answer text in rows y+4..y+24 of a 453x353 canvas, drawn by 解答 (font fntmg, red) or,
    ' for the expected side, from (x, text) pairs on a blank canvas.
    Private Shared Function RedRows(ByVal b As Bitmap, ByVal y As Integer) As String
        Dim sb As New Text.StringBuilder
        For yy = y + 4 To y + 24
            For x = 0 To b.Width - 1
                Dim c = b.GetPixel(x, yy)
                ' Red means R more than 60 above G, so black text and the white background, where
                ' R and G are close, both read 0.
                sb.Append(If(c.R > c.G + 60, "1", "0"))
            Next
        Next
        Return sb.ToString()
    End Function

    Private Shared Function Expected(ByVal y As Integer, ByVal ParamArray xtext() As Object) As String
        Dim b As New Bitmap(453, 353)
        Dim g = Graphics.FromImage(b)
        g.FillRectangle(Brushes.White, 0, 0, 453, 353)
        For i = 0 To xtext.Length - 1 Step 2
            ' The entries come in pairs, x then text; all of them share y, so one call renders one
            ' answer line.
            g.DrawString(CStr(xtext(i + 1)), New Font("ＭＳ Ｐゴシック", 16, FontStyle.Bold), Brushes.Red, CInt(xtext(i)), y)
        Next
        Return RedRows(b, y)
    End Function

    <Fact>
    Public Sub ProblemShowsCountScoresFrom0To10()
        Dim f11 = Problem("33")
        Dim s = Scores(f11)
        Assert.Equal(33, s.Length)
        Assert.All(s, Sub(x) Assert.InRange(x, 0, 10))
        ' Each score cell is a yellow label, so their count equals the problem size.
        Assert.Equal(33, f11.Controls.OfType(Of Label).Count(Function(l) l.BackColor = Color.Yellow))
        Assert.Equal("33", f11.Label15.Text)
        Assert.True(f11.Button4.Visible)
    End Sub

    <Fact>
    Public Sub CountOutsideRangeIsRefusedAndNothingPrints()
        Dialogs.Texts.Clear()
        ' Two message boxes are expected: one refusing 41 and one from printing with no problem
        ' shown.
        Dialogs.Answer(Nothing, "OK", 2)
        Dim f11 = Problem("41")
        Assert.Equal("", f11.TextBox1.Text)
        Assert.Equal(0, f11.Controls.OfType(Of Label).Count(Function(l) l.BackColor = Color.Yellow))
        F.Form93.Close()
        f11.Button7.PerformClick()
        ' Each entry is caption:text, and these boxes have an empty caption.
        Assert.Equal({":入力値は，10以上，40以下にして下さい。", ":問題が表示されていません。"}, Dialogs.Texts)
        Assert.False(F.Form93.Visible)
    End Sub

    <Fact>
    Public Sub FrequenciesMatchTheScores()
        Dim f11 = Problem("25")
        f11.Button2.PerformClick()
        Dim s = Scores(f11)
        Dim cyan = f11.Controls.OfType(Of Label).Where(Function(l) l.BackColor = Color.LightCyan).ToArray()
        For n = 0 To 10
            ' k copies n so that each lambda uses the score of its own pass through the loop.
            Dim k = n
            Assert.Equal(s.Count(Function(x) x = k).ToString(), f11.Controls("Label" & (n + 20)).Text)
            ' The cyan labels for score k stand at top 200 + 20k, so counting them by Top gives
            ' that score's frequency.
            Assert.Equal(s.Count(Function(x) x = k), cyan.Count(Function(l) l.Top = 200 + 20 * k))
        Next
        Assert.Equal(25, cyan.Length)
    End Sub

    <Fact>
    Public Sub AnswerAgreesWithTheScores()
        Dim f11 = Problem("33")
        f11.Button3.PerformClick()
        Dim s = Scores(f11)
        Dim sorted = s.OrderBy(Function(x) x).ToArray()
        Assert.Equal("昇順    " & String.Join(",", sorted), f11.Label17.Text)
        Dim canvas = CType(f11.PictureBox1.Image, Bitmap)
        ' Mean in tenths with the default rounding: a sum of 200 gives 2000 / 33 = 60.6, which
        ' rounds to 61 and reads 6.1.
        Dim mean = Math.Round(s.Sum() * 10 / 33) / 10
        Assert.True(Expected(110, 240, "平均値は　" & mean.ToString()) = RedRows(canvas, 110), "mean")
        ' With 33 scores the 17th is the median; q1 is the median of the 16 below it and q3 of the
        ' 16 above it.
        Dim q1 = Median(sorted.Take(16)), q3 = Median(sorted.Skip(17))
        Assert.True(Expected(325, 30, "第1四分位数は　" & q1.ToString(), 220, ",第3四分位数は　" & q3.ToString()) = RedRows(canvas, 325), "quartiles")
        Assert.Equal(33, f11.dototal)
        Assert.True(f11.Button5.Visible)
    End Sub

    ' 20 scores totalling 4k + 1 have a mean on an exact half, 2k.5 in tenths: 解答, Form12 and the
    ' answer sheet round it up, not to the even 2k.
    <Fact>
    Public Sub MeanOnAnExactHalfRoundsUp()
        Dim f11 = Problem("20")
        ' Makes new problems until the sum is 4k + 1, so the mean sits on an exact half of a
        ' tenth.
        Do Until Scores(f11).Sum() Mod 4 = 1
            f11.Button1.PerformClick()
        Loop
        ' (sum + 1) \ 2 rounds that half up: a sum of 101 gives 51, shown as 5.1, where rounding
        ' to even would give 5.0.
        Dim mean = (((Scores(f11).Sum() + 1) \ 2) / 10).ToString()
        f11.Button3.PerformClick()
        Assert.True(Expected(110, 240, "平均値は　" & mean) = RedRows(CType(f11.PictureBox1.Image, Bitmap), 110), "解答")
        F.Form12.Close()
        f11.Button5.PerformClick()
        Assert.EndsWith("平均値は　" & mean, F.Form12.Label1.Text)
        ' The sheet's answer line, drawn again with the expected mean, must not change.
        f11.Button8.PerformClick()
        Assert.True(Sheets.Unchanged(CType(F.Form94.PictureBox1.Image, Bitmap), f11, New Rectangle(940, 760, 360, 60), Sub() f11.gyou2(950, 770, "答え　平均値 " & mean, 46)), "sheet")
    End Sub

    ' The count of score 10 is the frequency table's last column, 700 to 750, on both sheets.
    <Fact>
    Public Sub SheetsHeadTheLastColumnWith10()
        Dim f11 = Problem("20")
        f11.Button3.PerformClick()
        For Each b In {f11.Button7, f11.Button8}
            b.PerformClick()
            Dim sheet = CType(If(b Is f11.Button7, F.Form93.PictureBox1.Image, F.Form94.PictureBox1.Image), Bitmap)
            ' The heading counts as present if any pixel with R below 128 lies in x 704 to 745, y
            ' 276 to 297.
            Assert.True(Enumerable.Range(704, 42).Any(Function(x) Enumerable.Range(276, 22).Any(Function(y) sheet.GetPixel(x, y).R < 128)))
        Next
    End Sub

    <Fact>
    Public Sub RangeOfASmallerProblemIgnoresTheLargerOneBefore()
        Dim f11 = Problem("40")
        ' The first answer is made with a 10 among the scores, so a larger maximum is drawn before
        ' the smaller problem is answered.
        Do Until Scores(f11).Contains(10)
            f11.Button1.PerformClick()
        Loop
        f11.Button3.PerformClick()
        f11.TextBox1.Text = "10"
        Do
            f11.Button1.PerformClick()
        Loop While Scores(f11).Contains(10)
        f11.Button3.PerformClick()
        Dim s = Scores(f11)
        Dim r = (s.Max() - s.Min()).ToString()
        ' The expected range line is rebuilt from this problem's own maximum and minimum.
        Assert.True(Expected(30, 80, "範囲=" & s.Max() & "-" & s.Min() & "=" & r, 240, "範囲は　" & r) = RedRows(CType(f11.PictureBox1.Image, Bitmap), 30))
    End Sub

    <Fact>
    Public Sub ResetRemovesTheProblem()
        Dim f11 = Problem("20")
        f11.Button2.PerformClick()
        f11.Button2.PerformClick()
        f11.Button4.PerformClick()
        ' Two Button2 clicks are made before the reset, which must still remove every yellow and
        ' cyan label.
        Assert.Equal(0, f11.Controls.OfType(Of Label).Count(Function(l) l.BackColor = Color.Yellow OrElse l.BackColor = Color.LightCyan))
        Assert.Equal("", f11.Label20.Text)
        Assert.True(f11.TextBox1.Visible)
        Assert.False(f11.Button4.Visible)
    End Sub

    <Fact>
    Public Sub ProblemSheetGoesToForm93()
        Dim f11 = Problem("12")
        F.Form93.Close()
        f11.Button7.PerformClick()
        Assert.True(F.Form93.Visible)
        ' 1300x1935 is the sheet bitmap size.
        Assert.Equal(New Size(1300, 1935), F.Form93.PictureBox1.Image.Size)
    End Sub

    <Fact>
    Public Sub AnswerSheetGoesToForm94()
        Dim f11 = Problem("30")
        f11.Button3.PerformClick()
        F.Form94.Close()
        f11.Button8.PerformClick()
        Assert.True(F.Form94.Visible)
        Assert.Equal(New Size(1300, 1935), F.Form94.PictureBox1.Image.Size)
        ' ha must add up to the 30 scores.
        Assert.Equal(30, f11.ha.Sum())
    End Sub

    <Fact>
    Public Sub Form12SumsScoreTimesCount()
        Dim f11 = Problem("33")
        f11.Button3.PerformClick()
        F.Form12.Close()
        f11.Button5.PerformClick()
        Dim s = Scores(f11)
        Dim text = F.Form12.Label1.Text
        ' Form12 must show the total and then that total divided by 33.
        Assert.Contains("＝" & s.Sum() & vbCrLf & s.Sum() & "÷33＝", text)
        Assert.EndsWith("平均値は　" & (Math.Round(s.Sum() * 10 / 33) / 10).ToString(), text)
        Assert.Contains("10×" & s.Count(Function(x) x = 10), text)
    End Sub

    <Fact>
    Public Sub WordsOpenForm2()
        Dim f11 = Problem("10")
        F.Form2.Close()
        f11.Button6.PerformClick()
        Assert.True(F.Form2.Visible)
        For Each w In {"範囲", "平均値", "中央値", "最頻値", "度数", "第1四分位数", "第3四分位数"}
            ' Each listed term must appear somewhere in Form2's text.
            Assert.Contains(w, F.Form2.Label1.Text)
        Next
    End Sub
End Class
