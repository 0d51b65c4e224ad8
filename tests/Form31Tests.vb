''' <summary>
''' Drives 問題3 (Form31) after opening it from Form1's Button3. The tests read data/TEST4.txt, build
''' the five frequency tables with their class-mark means, compare the Form32 to Form36 windows with
''' Form31's bitmaps, and cover reset, the missing-file fallback, the print buttons and the notice.
''' Tests that replace TEST4.txt keep the original as TEST4.bak and move it back in Finally. Each
''' test closes Form31 at its end.
''' </summary>
Public Class Form31Tests
    Private ReadOnly f As 資料整理新.My.MyProject.MyForms = 資料整理新.My.MyProject.Forms

    ' The 100 values of data/TEST4.txt (title, count, unit, values..., one empty field).
    Private Function Kiroku() As Integer()
        ' Trim removes the final line break; exactly 100 values are taken, whatever field 1 says.
        Dim h = IO.File.ReadAllText("data/TEST4.txt").Trim().Split(","c)
        Return h.Skip(3).Take(100).Select(Function(s) Integer.Parse(s)).ToArray()
    End Function

    Private Sub Hiraku()
        ' 問題3 on the menu closes and shows Form31.
        f.Form1.Show()
        f.Form1.Button3.PerformClick()
    End Sub

    ' The window's copy as Form32-36 make it from a 500x500 drawing.
    Private Function Utusi(moto As Bitmap) As Bitmap
        Dim bmp As New Bitmap(400, 300)
        ' A 500x500 drawing lands at 0.8 scale across and 0.7 down, and the canvas drops the
        ' bottom 50 rows.
        Graphics.FromImage(bmp).DrawImage(moto, 0, 0, 400, 350)
        Return bmp
    End Function

    Private Function Onaji(a As Image, b As Image) As Boolean
        Dim ba = CType(a, Bitmap), bb = CType(b, Bitmap)
        ' Samples every second pixel both ways, 200 × 150 points, to keep the comparison quick.
        For x = 0 To 399 Step 2
            For y = 0 To 299 Step 2
                If ba.GetPixel(x, y).ToArgb() <> bb.GetPixel(x, y).ToArgb() Then Return False
            Next
        Next
        Return True
    End Function

    <Fact>
    Public Sub ProblemReadsTest4()
        Hiraku()
        f.Form31.Button1.PerformClick()
        Dim v = Kiroku()
        Assert.Equal(v.Select(Function(n) n.ToString()), f.Form31.testlabel.Skip(1).Select(Function(l) l.Text))
        Assert.Equal("　資料はソフトボール投げ100人の記録で，最大値は" & v.Max() & "m，最小値は" & v.Min() & "mである。", f.Form31.Label1.Text)
        Assert.True(f.Form31.Button2.Visible)
        f.Form31.Close()
    End Sub

    <Fact>
    Public Sub StatisticsGivesFiveTablesWindowsAndMeans()
        Hiraku()
        f.Form31.Button1.PerformClick()
        f.Form31.Button2.PerformClick()
        Dim v = Kiroku()
        ' Start and width of each of the five tables, in the order of d2label to d6label.
        Dim hyou = {({7, 2}), ({8, 2}), ({4, 3}), ({5, 3}), ({6, 3})}
        Dim dlabel = {f.Form31.d2label, f.Form31.d3label, f.Form31.d4label, f.Form31.d5label, f.Form31.d6label}
        Dim heikin = {f.Form31.Label5, f.Form31.Label6, f.Form31.Label7, f.Form31.Label8, f.Form31.Label9}
        For k = 0 To 4
            Dim kaisi = hyou(k)(0), haba = hyou(k)(1)
            Dim d = dlabel(k)
            ' Every value lies in a class: the total row holds all 100.
            Assert.Equal("100", d(d.Length - 1).Text)
            For j = 1 To d.Length - 2
                Dim sita = kaisi + haba * (j - 1)
                Assert.Equal(v.Count(Function(n) n >= sita And n < sita + haba).ToString(), d(j).Text)
            Next
            ' Class mark = lower bound + haba / 2: with start 7 and width 2, a value of 12 falls
            ' in 11 to 13 and counts as 12.
            Dim kage = v.Sum(Function(n) ((n - kaisi) \ haba) * haba + kaisi + haba / 2)
            Assert.Equal(kage / 100, CDbl(heikin(k).Text), 3)
        Next
        Assert.Equal(v.Average(), CDbl(f.Form31.Label4.Text), 3)
        Dim mado As Form() = {f.Form32, f.Form33, f.Form34, f.Form35, f.Form36}
        Assert.All(mado, Sub(m) Assert.True(m.Visible))
        ' Form36 was loaded last, so it holds what Form31's bitmaps show now; Form32 kept table 1.
        Assert.True(Onaji(f.Form36.PictureBox4.Image, Utusi(f.Form31.img3)))
        Assert.False(Onaji(f.Form32.PictureBox1.Image, f.Form36.PictureBox1.Image))
        ' After this call, img0 to img3 are expected to hold table 1 again, start 7 and width 2,
        ' which Form32 copied.
        f.Form31.dosubun2(7, 2, 10, 240)
        Assert.True(Onaji(f.Form32.PictureBox1.Image, Utusi(f.Form31.img0)))
        Assert.True(Onaji(f.Form32.PictureBox2.Image, Utusi(f.Form31.img1)))
        Assert.True(Onaji(f.Form32.PictureBox3.Image, Utusi(f.Form31.img2)))
        Assert.True(Onaji(f.Form32.PictureBox4.Image, Utusi(f.Form31.img3)))
        f.Form31.Close()
    End Sub

    ' 40 values up to 50, the line ending with the last one: all are read, the relative frequency
    ' labels stand by their gridlines, the cumulative line climbs to 1.0, and the sheets print.
    <Fact>
    Public Sub FortyValuesUpTo50AreGraphedAndPrinted()
        ' 10 + 6 + 6 + 6 + 6 + 5 + 1 = 40 values, with 50 the only one at the top.
        Dim v = Enumerable.Repeat(20, 10).Concat(Enumerable.Repeat(15, 6)).Concat(Enumerable.Repeat(25, 6)).Concat(Enumerable.Repeat(30, 6)).Concat(Enumerable.Repeat(12, 6)).Concat(Enumerable.Repeat(35, 5)).Concat({50})
        IO.File.Move("data/TEST4.txt", "data/TEST4.bak")
        Try
            IO.File.WriteAllText("data/TEST4.txt", "ソフトボール投げ,40,m," & String.Join(",", v))
            Hiraku()
            f.Form31.Button1.PerformClick()
            Assert.Equal(v.Select(Function(n) n.ToString()), f.Form31.testlabel.Skip(1).Select(Function(l) l.Text))
            f.Form31.Button2.PerformClick()
            ' kuro returns the first y from 52 to 349 with a dark pixel (R and B below 100)
            ' between x1 and x2 − 1; finding none returns 0, which fails both ranges.
            Dim kuro = Function(b As Bitmap, x1 As Integer, x2 As Integer) Enumerable.Range(52, 298).FirstOrDefault(Function(y) Enumerable.Range(x1, x2 - x1).Any(Function(x) b.GetPixel(x, y).R < 100 AndAlso b.GetPixel(x, y).B < 100))
            ' With 10 of 40 in the top class, 0.10 is a quarter of the way up, not near the top.
            Assert.InRange(kuro(f.Form31.img2, 15, 49), 201, 349)
            ' The cumulative line must reach near the top, at y 52 to 60.
            Assert.InRange(kuro(f.Form31.img3, 51, 449), 52, 60)
            f.Form31.Button5.PerformClick()
            f.Form31.Button6.PerformClick()
            Assert.True(f.Form94.Visible)
        Finally
            IO.File.Delete("data/TEST4.txt")
            IO.File.Move("data/TEST4.bak", "data/TEST4.txt")
            f.Form31.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ResetThenProblemGivesRandomRecords()
        Hiraku()
        f.Form31.Button1.PerformClick()
        f.Form31.Button2.PerformClick()
        Dim hyou = f.Form31.d2label
        f.Form31.Button3.PerformClick()
        ' The reset must take both the table labels and the record labels off the form.
        Assert.False(f.Form31.Controls.Contains(hyou(1)))
        Assert.False(f.Form31.Controls.Contains(f.Form31.testlabel(1)))
        Assert.False(f.Form32.Visible Or f.Form36.Visible)
        Assert.True(f.Form31.Button1.Visible)
        f.Form31.Button1.PerformClick()
        Dim v = f.Form31.testlabel.Skip(1).Select(Function(l) Integer.Parse(l.Text)).ToArray()
        Assert.Equal(100, v.Length)
        Assert.All(v, Sub(n) Assert.InRange(n, 10, 30))
        Assert.Equal("　資料はソフトボール投げ100人の記録で，最大値は" & v.Max() & "m，最小値は" & v.Min() & "mである。", f.Form31.Label1.Text)
        f.Form31.Close()
    End Sub

    <Fact>
    Public Sub MissingFileShowsMessageThenRandomRecordsCountHundred()
        IO.File.Move("data/TEST4.txt", "data/TEST4.bak")
        Try
            Hiraku()
            Dialogs.Texts.Clear()
            Dialogs.Answer()
            f.Form31.Button1.PerformClick()
            ' Assert.Single also returns the one text, which must begin with the file's own
            ' message.
            Assert.StartsWith("TEST4.txtを呼び込みできませんでした。:", Assert.Single(Dialogs.Texts))
            Assert.False(f.Form31.Button2.Visible)
            f.Form31.Button1.PerformClick()
            Assert.Equal(101, f.Form31.testlabel.Length)
            Assert.StartsWith("　資料はソフトボール投げ100人の記録で，", f.Form31.Label1.Text)
        Finally
            IO.File.Move("data/TEST4.bak", "data/TEST4.txt")
            f.Form31.Close()
        End Try
    End Sub

    <Fact>
    Public Sub PrintButtonsSendProblemsToForm93AndAnswersToForm94()
        Hiraku()
        f.Form31.Button1.PerformClick()
        f.Form31.Button2.PerformClick()
        For n = 5 To 14
            f.Form93.Close()
            f.Form94.Close()
            ' Find searches child containers too, so buttons inside panels are found.
            CType(f.Form31.Controls.Find("Button" & n, True)(0), Button).PerformClick()
            ' 問題1-5 each have 問題印刷 (odd) and 解答印刷 (even).
            Dim kotae = (n Mod 2 = 0)
            Dim mado As Form = If(kotae, CType(f.Form94, Form), f.Form93)
            Dim hoka As Form = If(kotae, CType(f.Form93, Form), f.Form94)
            Assert.True(mado.Visible, "Button" & n)
            ' Both windows are closed before each click, so only the expected one may be open.
            Assert.False(hoka.Visible, "Button" & n)
            Assert.NotNull(mado.Controls.OfType(Of PictureBox)().First().Image)
        Next
        f.Form93.Close()
        f.Form94.Close()
        f.Form31.Close()
    End Sub

    <Fact>
    Public Sub NoticeButtonOpensForm37()
        Hiraku()
        f.Form31.Button4.PerformClick()
        Assert.True(f.Form37.Visible)
        ' Form37's notice must mention 以上～未満, the class boundary rule.
        Assert.Contains("以上～未満", f.Form37.Label1.Text)
        f.Form31.Close()
    End Sub
End Class
