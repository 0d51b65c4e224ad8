''' <summary>
''' Checks Form41 with xUnit facts that click its buttons and compare the labels, public fields and
''' other forms against values recomputed from the same data file. Yobi reopens a fresh default
''' instance and loads a file through its dialog, Readings parses that file independently, and Cells
''' reaches private label arrays by reflection. Tests that need special data write temporary files,
''' and Kaitou adds a click on Button12 after the load. Each test loads first and only then clicks
''' Button2, the column toggles, the sheets or the reset.
''' </summary>
Public Class Form41Tests
    Private Const Aug As String = "data/2021/tokyo202108.txt"
    Private Const Apr As String = "data/2021/tokyo202104.txt"

    ' Close then Show as the program does, then データ呼込 with the file given in its dialog.
    Private Shared Function Yobi(file As String) As 資料整理新.Form41
        資料整理新.My.MyProject.Forms.Form41.Close()
        Dim f = 資料整理新.My.MyProject.Forms.Form41
        f.Show()
        ' The answer is queued before the click because the handler asks for the file while it
        ' runs.
        Dialogs.Answer(file)
        f.Button1.PerformClick()
        Return f
    End Function

    Private Shared Function Readings(file As String) As Single()
        ' Fields are comma separated, index 5 holds the count and the readings start at index 6:
        ' for "東京,平均気温,℃,2021,4,30,12.5,…" it takes 30 values from 12.5 on, and a trailing comma's
        ' empty field is never reached.
        Dim dat = IO.File.ReadAllText(file).Split(","c)
        Return dat.Skip(6).Take(CInt(dat(5))).Select(Function(x) Single.Parse(x)).ToArray()
    End Function

    ' A column of the table (some of them are private to Form41).
    Private Shared Function Cells(f As 資料整理新.Form41, name As String) As Label()
        ' GetField returns Nothing for a misspelled name, so the call then throws and the test
        ' fails rather than checking the wrong column.
        Return CType(f.GetType().GetField(name, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).GetValue(f), Label())
    End Function

    <Fact>
    Public Sub DataYobiShowsTheMonthAndItsTable()
        Dim f = Yobi(Apr)
        Dim v = Readings(Apr)
        Assert.Equal(30, f.num)
        Assert.Equal(v.Max, f.kmax)
        Assert.Contains("最大値は" & v.Max & "℃，最小値は" & v.Min & "℃", f.Label2.Text)
        ' Index 0 of testlabel is skipped, and cells 1 onward must show the readings in file order
        ' with one decimal.
        Assert.Equal(v.Select(Function(x) x.ToString("0.0")), f.testlabel.Skip(1).Select(Function(l) l.Text))
        ' Classes 2 wide from the minimum less 2, rounded.
        Dim start = CInt(v.Min - 2)
        For i = 1 To f.ak1
            ' CInt rounds half to even, so a minimum of 8.3 gives start 6: class 1 is 6 ≤ x < 8,
            ' class 2 is 8 ≤ x < 10, and so on up to class ak1.
            Dim lo = start + 2 * (i - 1)
            Assert.Equal(v.Count(Function(x) x >= lo And x < lo + 2).ToString, f.d3label(i).Text)
        Next
        ' The cell after the last class holds the whole count.
        Assert.Equal("30", f.d3label(f.ak1 + 1).Text)
        Assert.Equal("30", Cells(f, "aulabel")(f.ak1).Text)
        ' A successful load hides Button1 and shows Button2, the reverse of the failed load below.
        Assert.False(f.Button1.Visible)
        Assert.True(f.Button2.Visible)
    End Sub

    <Fact>
    Public Sub DataYobiOfABadFileShowsTheMessage()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "form41bad.txt")
        ' The header declares 30 readings, but only two follow, then an empty field.
        IO.File.WriteAllText(file, "東京,平均気温,℃,2021,4,30,12.5,13.0,")
        ' Cleared so that Single() sees only the messages raised by this load, and it fails if
        ' there is more than one.
        Dialogs.Texts.Clear()
        資料整理新.My.MyProject.Forms.Form41.Close()
        Dim f = 資料整理新.My.MyProject.Forms.Form41
        f.Show()
        Dialogs.Answer(file, Nothing, 2)
        f.Button1.PerformClick()
        Assert.StartsWith("呼込できませんでした。:", Dialogs.Texts.Single())
        ' After the failure the form stays ready for another load.
        Assert.True(f.Button1.Visible)
        Assert.False(f.Button2.Visible)
    End Sub

    ' A cold month whose line ends with its last reading: all are read, the maximum is the highest
    ' reading below 0, and 統計処理 sorts one below -40.
    <Fact>
    Public Sub DataYobiOfAColdMonthEndingWithItsLastReading()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "form41cold.txt")
        ' Each reading maps to -x - 30, so 12.5 becomes -42.5 and 20.0 becomes -50.0, which
        ' reverses the order but keeps the spacing.
        Dim v = Readings(Apr).Select(Function(x) -x - 30).ToArray()
        ' Unlike the other files, the line has no trailing comma, and each value is written with
        ' one decimal.
        IO.File.WriteAllText(file, "旭川,最低気温,℃,2021,4,30," & String.Join(",", v.Select(Function(x) x.ToString("0.0"))))
        Dim f = Yobi(file)
        Assert.Equal(v.Max, f.kmax)
        Assert.Equal(v.Select(Function(x) x.ToString("0.0")), f.testlabel.Skip(1).Select(Function(l) l.Text))
        f.Button2.PerformClick()
        ' Button2 fills Form42, whose sdlabel from index 1 must list the readings in ascending
        ' order.
        Assert.Equal(v.OrderBy(Function(x) x).Select(Function(x) x.ToString("0.0")), 資料整理新.My.MyProject.Forms.Form42.sdlabel.Skip(1).Select(Function(l) l.Text))
    End Sub

    <Fact>
    Public Sub ToukeiShowsSortedDataTableWithTotalAndHistogram()
        Dim f = Yobi(Apr)
        f.Button2.PerformClick()
        Dim forms = 資料整理新.My.MyProject.Forms
        Dim v = Readings(Apr).OrderBy(Function(x) x).ToArray()
        Assert.Equal(v.Select(Function(x) x.ToString("0.0")), forms.Form42.sdlabel.Skip(1).Select(Function(l) l.Text))
        Dim kd = forms.Form43.kd3label
        Assert.Equal("合　　計", forms.Form43.kailabel.Last().Text)
        Assert.Equal("30", kd.Last().Text)
        ' kd3label has a header at index 0 and the total at the end, and the Length - 2 class
        ' cells between them must add up to 30 as well.
        Assert.Equal(30, kd.Skip(1).Take(kd.Length - 2).Sum(Function(l) CInt(l.Text)))
        ' Only the presence of Form44's image is checked, not its content.
        Assert.NotNull(forms.Form44.PictureBox1.Image)
        Assert.True(f.Button8.Visible)
    End Sub

    <Fact>
    Public Sub ColumnTogglesAndZenHyouji()
        Dim f = Yobi(Apr)
        f.Button2.PerformClick()
        ' cols and buttons pair by index: Button3 toggles k3label, Button4 d3label, and so on to
        ' Button7 and aud3label.
        Dim cols = {"k3label", "d3label", "aud2label", "aulabel", "aud3label"}
        Dim buttons = {f.Button3, f.Button4, f.Button5, f.Button6, f.Button7}
        For i = 0 To 4
            buttons(i).PerformClick()
            ' The first click turns cell 1 black and the second turns it white again.
            Assert.Equal(Color.Black, Cells(f, cols(i))(1).ForeColor)
            buttons(i).PerformClick()
            Assert.Equal(Color.White, Cells(f, cols(i))(1).ForeColor)
        Next
        ' Button8 shows every column at once and changes its caption, and a second click hides
        ' them all; the check uses the last class row ak1.
        f.Button8.PerformClick()
        Assert.Equal("全消去", f.Button8.Text)
        Assert.All(cols, Sub(c) Assert.Equal(Color.Black, Cells(f, c)(f.ak1).ForeColor))
        f.Button8.PerformClick()
        Assert.All(cols, Sub(c) Assert.Equal(Color.White, Cells(f, c)(f.ak1).ForeColor))
    End Sub

    <Fact>
    Public Sub MondaiSyoukyoHidesAndShowsTheQuestions()
        Dim f = Yobi(Apr)
        ' Each click toggles both the labels and the caption, so two clicks return to the shown
        ' state.
        f.Button10.PerformClick()
        Assert.False(f.Label4.Visible Or f.Label11.Visible)
        Assert.Equal("問題表示", f.Button10.Text)
        f.Button10.PerformClick()
        Assert.True(f.Label4.Visible And f.Label11.Visible)
    End Sub

    <Fact>
    Public Sub KakkoSyoukyoHidesAndShowsTheHints()
        Dim f = Yobi(Apr)
        f.Button11.PerformClick()
        Assert.False(f.Label12.Visible Or f.Label19.Visible)
        Assert.Equal("括弧表示", f.Button11.Text)
        f.Button11.PerformClick()
        Assert.True(f.Label12.Visible And f.Label19.Visible)
    End Sub

    ' A February of the given readings, loaded with データ呼込, then 解答.
    Private Shared Function Kaitou(readings As Single()) As 資料整理新.Form41
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "form41feb.txt")
        ' Readings are written with String.Join's default Single text and a trailing comma, under
        ' a header that gives month 2 and the count.
        IO.File.WriteAllText(file, "東京,平均気温,℃,2021,2," & readings.Length & "," & String.Join(",", readings) & ",")
        Dim f = Yobi(file)
        f.Button12.PerformClick()
        Return f
    End Function

    ' A February of 28 readings whose mean, 4270 tenths / 28 = 152.5, is an exact half, and whose
    ' first quartile, 13.35, has hundredths: the 四分位範囲 on the screen and the sheet keeps them.
    <Fact>
    Public Sub KaitouShowsTableAndDirectValues()
        ' 27 April readings plus 17.8 make 28.
        Dim v = Readings(Apr).Take(27).Concat({17.8F}).ToArray()
        Dim f = Kaitou(v)
        ' The file is already written, so sorting changes only the expectations: v(k) is now the
        ' (k+1)-th smallest.
        Array.Sort(v)
        Dim counts = f.d3label.Skip(1).Take(f.ak1).Select(Function(l) CInt(l.Text)).ToArray()
        ' counts and kv pair each class's frequency with its class value, both read back from
        ' classes 1 to ak1 of the table.
        Dim kv = f.k3label.Skip(1).Take(f.ak1).Select(Function(l) CInt(l.Text)).ToArray()
        Assert.EndsWith("(資料直接　" & Math.Round(v.Max - v.Min, 1) & ")", f.Label12.Text)
        ' IndexOf returns the first class with the highest count, so on a tie the lowest class
        ' value is expected as the mode.
        Assert.Equal(kv(Array.IndexOf(counts, counts.Max)).ToString, f.Label13.Text)
        ' Class value times count is summed over the classes in tenths, divided by 28 and rounded
        ' half away from zero: a sum of 430 gives 4300 / 28 = 153.57, then 154, then 15.4.
        Dim tableMean = Math.Round(Enumerable.Range(0, f.ak1).Sum(Function(i) kv(i) * counts(i) * 10) / 28, MidpointRounding.AwayFromZero) / 10
        Assert.Equal(tableMean & "    (資料直接　15.3)", f.Label14.Text)
        ' With 28 readings the median is the mean of the 14th and 15th smallest.
        Assert.EndsWith("(資料直接　" & (v(13) + v(14)) / 2 & ")", f.Label15.Text)
        ' Q1 averages the 7th and 8th smallest and Q3 the 21st and 22nd. CDec turns each Single
        ' into a Decimal of about seven significant digits, so 13.3 and 13.4 average to exactly
        ' 13.35 instead of a binary fraction.
        Dim iqr = ((CDec(v(20)) + CDec(v(21))) / 2 - (CDec(v(6)) + CDec(v(7))) / 2).ToString()
        Assert.EndsWith("(資料直接　" & iqr & ")", f.Label18.Text)
        ' The sheet's 四分位範囲, drawn again with the expected value, must not change.
        f.Button15.PerformClick()
        Assert.True(Sheets.Unchanged(CType(資料整理新.My.MyProject.Forms.Form94.PictureBox1.Image, Bitmap), f, New Rectangle(1055, 485, 240, 60), Sub() f.gyou2(1060, 495, iqr, 20)), "sheet")
    End Sub

    ' With 29 readings the median, the 15th, is left out of both halves: Q3 is the mean of the
    ' 22nd and 23rd, on the screen and the sheet.
    <Fact>
    Public Sub KaitouOfAnOddMonthLeavesTheMedianOutOfQ3()
        Dim f = Kaitou(Readings(Apr).Take(29).ToArray())
        ' Sorted as Decimal, the lower half is v(0) to v(13), giving Q1 from v(6) and v(7), and
        ' the upper half is v(15) to v(28).
        Dim v = Readings(Apr).Take(29).Select(Function(x) CDec(x)).OrderBy(Function(x) x).ToArray()
        Dim q3 = (v(21) + v(22)) / 2
        Assert.EndsWith("(資料直接　" & CDbl(q3).ToString() & ")", f.Label17.Text)
        Assert.EndsWith("(資料直接　" & CDbl(q3 - (v(6) + v(7)) / 2).ToString() & ")", f.Label18.Text)
        f.Button15.PerformClick()
        Dim sheet = CType(資料整理新.My.MyProject.Forms.Form94.PictureBox1.Image, Bitmap)
        Assert.True(Sheets.Unchanged(sheet, f, New Rectangle(665, 485, 200, 60), Sub() f.gyou2(670, 495, CDbl(q3).ToString(), 20)), "sheet")
        ' The sorted table's 順 half of the 29th cell holds "29", that of the struck-out 30th none.
        Dim blank = Function(x As Integer) Enumerable.Range(0, 36 * 46).All(Function(i) sheet.GetPixel(x + i Mod 36, 242 + i \ 36).ToArgb() = Color.White.ToArgb())
        Assert.False(blank(1012), "29")
        Assert.True(blank(1132), "30")
    End Sub

    <Fact>
    Public Sub InsatuOpensTheQuestionAndAnswerSheets()
        Dim f = Yobi(Apr)
        Dim forms = 資料整理新.My.MyProject.Forms
        f.Button14.PerformClick()
        Assert.True(forms.Form93.Visible)
        ' Both sheets are 1300 wide and 1935 high.
        Assert.Equal(New Size(1300, 1935), forms.Form93.PictureBox1.Image.Size)
        f.Button15.PerformClick()
        Assert.True(forms.Form94.Visible)
        Assert.Equal(New Size(1300, 1935), forms.Form94.PictureBox1.Image.Size)
    End Sub

    <Fact>
    Public Sub KotobaNoSetumeiOpensForm45()
        Dim f = Yobi(Apr)
        f.Button13.PerformClick()
        Dim t = 資料整理新.My.MyProject.Forms.Form45.Label1.Text
        Assert.True(資料整理新.My.MyProject.Forms.Form45.Visible)
        ' Every term must appear somewhere in Form45's Label1.
        Assert.All({"範囲", "最頻値", "平均値", "中央値", "第1四分位数", "第3四分位数", "四分位範囲", "階級値"}, Sub(w) Assert.Contains(w, t))
    End Sub

    <Fact>
    Public Sub ResetClearsTheLongerMonthBeforeTheNext()
        資料整理新.My.MyProject.Forms.Form41.Close()
        Dim f = 資料整理新.My.MyProject.Forms.Form41
        f.Show()
        ' Counted before any load, so equality after Button16 means every control added by loading
        ' August was removed again.
        Dim before = f.Controls.Count
        Dialogs.Answer(Aug)
        f.Button1.PerformClick()
        f.Button16.PerformClick()
        Assert.Equal(before, f.Controls.Count)
        Assert.Equal("", f.Label1.Text)
        Assert.True(f.Button1.Visible)
        Assert.False(f.Button2.Visible)
        ' After the reset, a shorter month must yield its own maximum, with nothing carried over
        ' from August.
        Dialogs.Answer(Apr)
        f.Button1.PerformClick()
        Assert.Equal(Readings(Apr).Max, f.kmax)
    End Sub
End Class
