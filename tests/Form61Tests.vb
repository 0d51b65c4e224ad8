''' <summary>
''' 問題6 箱ひげ図1 (Form61) and 問題7 箱ひげ図2 (Form71), opened from the menu, their sheets in Form95
''' and Form78, and the quartile rule of the shared five-number summary.
''' </summary>
Public Class Form61Tests
    ''' <summary>
    ''' These are My.Forms default instances, which Close disposes and the next access recreates.
    ''' </summary>
    Private Shared ReadOnly f As 資料整理新.My.MyProject.MyForms = 資料整理新.My.MyProject.Forms

    ''' <summary>Opens an exercise with its menu button and makes a problem of n scores.</summary>
    Private Shared Sub Mondai(ByVal menu As Integer, ByVal n As String)
        f.Form1.Close()
        f.Form1.Show()
        ' Controls looks up a direct child by name. Menu 9 selects Form61 and any other number
        ' Form71.
        CType(f.Form1.Controls("Button" & menu), Button).PerformClick()
        Dim frm As Form = If(menu = 9, CType(f.Form61, Form), f.Form71)
        ' The count goes in as text, so an empty or out-of-range string reaches the form's own
        ' check.
        frm.Controls("TextBox1").Text = n
        CType(frm.Controls("Button1"), Button).PerformClick()
    End Sub

    ''' <summary>The scores of the labels, sorted, from index 1.</summary>
    Private Shared Function Narabe(ByVal labels() As Label) As Double()
        ' The leading 0.0 makes s(1) the smallest score, so for 30 scores s(30) is the largest.
        Return {0.0}.Concat(labels.Skip(1).Select(Function(l) CDbl(l.Text)).OrderBy(Function(x) x)).ToArray()
    End Function

    Private Shared Function Yellow(ByVal frm As Form) As Integer
        Return frm.Controls.OfType(Of Label).Count(Function(l) l.BackColor = Color.Yellow)
    End Function

    ''' <summary>Whether any pixel of rows y1 to y2 is red (the answers).</summary>
    Private Shared Function Aka(ByVal img As Image, ByVal y1 As Integer, ByVal y2 As Integer) As Boolean
        ' The image is copied into a Bitmap so that GetPixel can read it.
        Dim bmp As New Bitmap(img)
        ' Every second pixel of every second row is sampled, and red means R above 200 with G and
        ' B below 80.
        For y As Integer = y1 To y2 Step 2
            For x As Integer = 0 To bmp.Width - 1 Step 2
                Dim c = bmp.GetPixel(x, y)
                If c.R > 200 AndAlso c.G < 80 AndAlso c.B < 80 Then Return True
            Next
        Next
        Return False
    End Function

    Private Shared Sub MouseClick(ByVal c As Control)
        ' OnMouseClick is protected, so reflection raises the MouseClick event as a left click at
        ' (5, 5).
        GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

    <Fact>
    Public Sub Problem6ShowsTheScoresAndReplacesThePreviousSet()
        Mondai(9, "30")
        Dim l = f.Form61.testlabel
        ' 30 scores plus the unused index 0.
        Assert.Equal(31, l.Length)
        Assert.All(l.Skip(1), Sub(x) Assert.InRange(CInt(x.Text), 0, 10))
        Assert.True(f.Form61.Button2.Visible And f.Form61.Button3.Visible And f.Form61.Button4.Visible)
        f.Form61.TextBox1.Text = "12"
        f.Form61.Button1.PerformClick()
        ' Exactly 12 yellow labels means the 30 from the first problem were removed.
        Assert.Equal(12, Yellow(f.Form61))
    End Sub

    <Fact>
    Public Sub Problem6RejectsACountOver40AndRemovesTheProblem()
        Mondai(9, "20")
        f.Form61.TextBox1.Text = "41"
        Dialogs.Texts.Clear()
        Dialogs.Answer()
        f.Form61.Button1.PerformClick()
        ' 41 is above 40, so the only message is the range one, and the form clears the box and
        ' the problem.
        Assert.Equal({":入力値は，10以上，40以下にして下さい。"}, Dialogs.Texts)
        Assert.Equal("", f.Form61.TextBox1.Text)
        Assert.Equal(0, Yellow(f.Form61))
        Assert.False(f.Form61.Button2.Visible)
    End Sub

    <Fact>
    Public Sub Answer6ShowsTheFiveValuesAndDrawsTheBox()
        Mondai(9, "30")
        f.Form61.Button2.PerformClick()
        Dim s = Narabe(f.Form61.testlabel)
        ' 30 = 4 × 7 + 2: the quartiles are the 8th and 23rd scores, the median between the 15th and 16th.
        Dim chuou = (s(15) + s(16)) / 2
        Assert.Equal("昇順    " & String.Join(",", s.Skip(1)), f.Form61.Label17.Text)
        ' Label18 joins the five values with full-width spaces, and Double concatenation writes 7
        ' as "7" and 6.5 as "6.5".
        Assert.Equal("最小値 " & s(1) & "　第1四分位数 " & s(8) & "　中央値 " & chuou & "　第3四分位数 " & s(23) & "　最大値 " & s(30), f.Form61.Label18.Text)
        ' The median line crosses the middle of the box (y 110) at 40 + 76 × 中央値.
        Dim bmp As New Bitmap(f.Form61.PictureBox1.Image)
        ' Scores 0 to 10 span x 40 to 800 at 76 pixels each, so a median of 5.5 lands at x 458,
        ' where R below 100 means a dark pixel.
        Assert.True(bmp.GetPixel(CInt(40 + 76 * chuou), 110).R < 100)
    End Sub

    <Fact>
    Public Sub QuestionSheet6GoesToForm95WithoutAnswers()
        Mondai(9, "40")
        f.Form61.Button3.PerformClick()
        Assert.True(f.Form95.Visible)
        Assert.Equal(New Size(1935, 1300), f.Form95.PictureBox1.Image.Size)
        Assert.False(Aka(f.Form95.PictureBox1.Image, 360, 560))
    End Sub

    <Fact>
    Public Sub AnswerSheet6GoesToForm78AndLeavesTheQuestionSheet()
        Mondai(9, "40")
        f.Form61.Button3.PerformClick()
        f.Form61.Button4.PerformClick()
        Assert.True(f.Form78.Visible)
        Assert.True(Aka(f.Form78.PictureBox1.Image, 360, 560))
        ' Drawing the answer sheet must leave Form95's image free of red.
        Assert.False(Aka(f.Form95.PictureBox1.Image, 360, 560))
    End Sub

    <Fact>
    Public Sub Problem7ShowsTwoClassesOfTheEnteredSize()
        Mondai(10, "13")
        Assert.Equal(14, f.Form71.testlabel.Length)
        Assert.Equal(14, f.Form71.testlabel2.Length)
        ' 26 yellow labels are 13 for each class.
        Assert.Equal(26, Yellow(f.Form71))
        Assert.True(f.Form71.Button4.Visible)
    End Sub

    <Fact>
    Public Sub Problem7RejectsAnEmptyCount()
        Mondai(10, "10")
        ' An empty count is rejected with the same message as one above 40.
        f.Form71.TextBox1.Text = ""
        Dialogs.Texts.Clear()
        Dialogs.Answer()
        f.Form71.Button1.PerformClick()
        Assert.Equal({":入力値は，10以上，40以下にして下さい。"}, Dialogs.Texts)
        Assert.Equal(0, Yellow(f.Form71))
        Assert.False(f.Form71.Button2.Visible)
    End Sub

    <Fact>
    Public Sub Answer7ShowsEachClassWithRangeAndInterquartileRange()
        Mondai(10, "13")
        f.Form71.Button2.PerformClick()
        ' 13 = 4 × 3 + 1: the quartiles lie between the 3rd and 4th and the 10th and 11th scores.
        For Each k In {New With {.s = Narabe(f.Form71.testlabel), .t = "A組", .l = f.Form71.Label17},
                       New With {.s = Narabe(f.Form71.testlabel2), .t = "B組", .l = f.Form71.Label18}}
            Dim s = k.s
            Dim q1 = (s(3) + s(4)) / 2
            Dim q3 = (s(10) + s(11)) / 2
            ' The median is s(7), the 7th of 13, and the range and interquartile range come from
            ' the same Doubles: q1 5.5 and q3 8 give 2.5.
            Assert.Equal(k.t & "　最小値 " & s(1) & "　第1四分位数 " & q1 & "　中央値 " & s(7) & "　第3四分位数 " & q3 &
                         "　最大値 " & s(13) & "　範囲 " & (s(13) - s(1)) & "　四分位範囲 " & (q3 - q1), k.l.Text)
        Next
    End Sub

    <Fact>
    Public Sub QuestionSheet7GoesToForm95WithAnEmptyTable()
        Mondai(10, "25")
        f.Form71.Button3.PerformClick()
        Assert.True(f.Form95.Visible)
        Assert.False(Aka(f.Form95.PictureBox1.Image, 500, 600))
    End Sub

    <Fact>
    Public Sub AnswerSheet7GoesToForm78WithTheTableFilled()
        Mondai(10, "25")
        f.Form71.Button4.PerformClick()
        Assert.True(f.Form78.Visible)
        Assert.Equal(New Size(1935, 1300), f.Form78.PictureBox1.Image.Size)
        Assert.True(Aka(f.Form78.PictureBox1.Image, 500, 600))
    End Sub

    <Fact>
    Public Sub Form95ClickCopiesTheSheetWhenAnsweredYes()
        Mondai(9, "10")
        f.Form61.Button3.PerformClick()
        Dialogs.Texts.Clear()
        Dialogs.Answer(Nothing, "Yes", 2)
        MouseClick(f.Form95.PictureBox1)
        ' Two messages are expected, the question and the confirmation after Yes.
        Assert.Equal({":クリックボードにコピーしますか？", ":クリックボードにコピーしました。"}, Dialogs.Texts)
    End Sub

    <Fact>
    Public Sub Form78ClickCopiesOnlyWhenAnsweredYes()
        Mondai(10, "10")
        f.Form71.Button4.PerformClick()
        Dialogs.Texts.Clear()
        Dialogs.Answer(Nothing, "No")
        MouseClick(f.Form78.PictureBox1)
        ' With No only the question appears, and a later Yes adds the confirmation last.
        Assert.Equal({":クリックボードにコピーしますか？"}, Dialogs.Texts)
        Dialogs.Answer(Nothing, "Yes", 2)
        MouseClick(f.Form78.PictureBox1)
        Assert.Equal(":クリックボードにコピーしました。", Dialogs.Texts.Last())
    End Sub

    <Fact>
    Public Sub QuartilesFollowForm11ForEachRemainderBy4()
        ' Scores 1..n, so each value names its place: the quartiles are the medians of the lower
        ' and upper halves, leaving out the median itself when n is odd.
        Dim kotae As New Dictionary(Of Integer, Double()) From {
            {12, {1, 3.5, 6.5, 9.5, 12}},
            {13, {1, 3.5, 7, 10.5, 13}},
            {14, {1, 4, 7.5, 11, 14}},
            {15, {1, 4, 8, 12, 15}}}
        For Each n In kotae.Keys
            ' x(0) is 0 and x(i) = i, so each expected value is a position: for 14 the halves 1–7
            ' and 8–14 give 4 and 11, with median 7.5.
            Dim x = Enumerable.Range(0, n + 1).Select(Function(i) CDbl(i)).ToArray()
            ' The expected arrays list minimum, Q1, median, Q3 and maximum, in that order.
            Assert.Equal(kotae(n), Hakohige.gosuu(x, n))
        Next
    End Sub
End Class
