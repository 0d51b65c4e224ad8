''' <summary>
''' Drives 問題 on Form21. Button1 reads the records of data/TEST5.txt, or makes 100 random ones if
''' the file is missing or after a reset. Button2 builds frequency tables for start 6, width 3 and
''' start 7, width 2 and opens Form22 and Form23, Button3 adds the relative and cumulative columns,
''' and Button4 clears everything. Expected counts come from Dosu over the file's own records. Tests
''' that rewrite or move TEST5.txt put it back in Finally, so later tests read the original.
''' </summary>
Public Class Form21Tests
    Private Shared ReadOnly Forms As 資料整理新.My.MyProject.MyForms = 資料整理新.My.MyProject.Forms

    ' Closes and shows Form21 as the menu does, so each test starts from a fresh default instance.
    Private Shared Function Hiraku() As 資料整理新.Form21
        Forms.Form21.Close()
        Forms.Form21.Show()
        Return Forms.Form21
    End Function

    ' The records of data/TEST5.txt (title, count, unit, records...).
    Private Shared Function Kiroku() As Integer()
        Dim f = IO.File.ReadAllText(IO.Path.Combine("data", "TEST5.txt")).Split(","c)
        ' Field 1 gives the count and the records start at field 3; Take(count) ignores an empty
        ' field after a trailing comma, so "t,3,m,4,5,6," yields 4, 5, 6.
        Return f.Skip(3).Take(Integer.Parse(f(1))).Select(Function(x) Integer.Parse(x)).ToArray()
    End Function

    ' Count of class k (1-based) for the given start and width, lower bound included.
    Private Shared Function Dosu(d As Integer(), kaisi As Integer, haba As Integer, k As Integer) As Integer
        ' Class k is kaisi + haba(k − 1) up to kaisi + haba·k, with the upper end excluded: with
        ' start 6 and width 3, class 2 holds 9, 10 and 11.
        Return d.Count(Function(x) x >= kaisi + haba * (k - 1) AndAlso x < kaisi + haba * k)
    End Function

    ' The texts of the table column whose labels stand at x, top to bottom.
    Private Shared Function Retsu(f As Form, x As Integer) As String()
        ' Trim drops padding, so the texts compare equal to plain numbers.
        Return f.Controls.OfType(Of Label).Where(Function(l) l.Left = x).OrderBy(Function(l) l.Top).Select(Function(l) l.Text.Trim()).ToArray()
    End Function

    Private Shared Function Gaso(b As Image) As Byte()
        Dim bm As New Bitmap(b)
        Dim r = bm.LockBits(New Rectangle(0, 0, bm.Width, bm.Height), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
        ' Locking as Format32bppArgb gives 4 bytes per pixel whatever the source format, so two
        ' images are equal only if every byte matches.
        Dim a(r.Stride * bm.Height - 1) As Byte
        Runtime.InteropServices.Marshal.Copy(r.Scan0, a, 0, a.Length)
        bm.UnlockBits(r)
        Return a
    End Function

    <Fact>
    Public Sub MondaiReadsTest5()
        Dim f = Hiraku()
        Dim d = Kiroku()
        f.Button1.PerformClick()
        ' testlabel(0) holds no record, so the records start at index 1.
        Assert.Equal(d.Select(Function(x) x.ToString()), f.testlabel.Skip(1).Select(Function(l) l.Text))
        Assert.Contains("ソフトボール投げ" & d.Length & "人の記録で，最大値は" & d.Max() & "m，最小値は" & d.Min() & "m", f.Label1.Text)
        Assert.True(f.Button2.Visible)
        Assert.True(f.Button5.Visible)
    End Sub

    <Fact>
    Public Sub MondaiReadsAFileEndingWithItsLastRecord()
        Dim p = IO.Path.Combine("data", "TEST5.txt")
        Dim moto = IO.File.ReadAllText(p)
        ' Strips trailing commas and line breaks so that the file ends right after the last digit.
        IO.File.WriteAllText(p, moto.TrimEnd(","c, ControlChars.Lf, ControlChars.Cr))
        Try
            Dim f = Hiraku()
            f.Button1.PerformClick()
            Assert.Equal(Kiroku().Select(Function(x) x.ToString()), f.testlabel.Skip(1).Select(Function(l) l.Text))
        Finally
            IO.File.WriteAllText(p, moto)
        End Try
    End Sub

    <Fact>
    Public Sub KotobaNoKakuninOpensForm3()
        Dim f = Hiraku()
        f.Button1.PerformClick()
        f.Button5.PerformClick()
        Assert.True(Forms.Form3.Visible)
        For Each w In {"階級", "階級の幅", "度数", "度数分布表", "ヒストグラム", "相対度数", "累積度数", "累積相対度数"}
            Assert.Contains(w, Forms.Form3.Label1.Text)
        Next
        Forms.Form3.Close()
    End Sub

    <Fact>
    Public Sub KaitouMakesTablesAndKeepsBothHistograms()
        Dim f = Hiraku()
        Dim d = Kiroku()
        f.Button1.PerformClick()
        f.Button2.PerformClick()
        ' Index 0 is the heading and the last label is the total, so only the middle ones are
        ' class counts.
        For k = 1 To f.d3label.Length - 2
            Assert.Equal(Dosu(d, 6, 3, k).ToString(), f.d3label(k).Text)
        Next
        For k = 1 To f.d2label.Length - 2
            Assert.Equal(Dosu(d, 7, 2, k).ToString(), f.d2label(k).Text)
        Next
        Assert.Equal(d.Length.ToString(), f.d3label.Last().Text)
        Assert.Equal(d.Length.ToString(), f.d2label.Last().Text)
        Assert.True(Forms.Form22.Visible AndAlso Forms.Form23.Visible)
        ' imga now holds the width-2 histogram, drawn after Form22 opened: Form23 shows it and
        ' Form22 keeps the width-3 one it copied.
        Dim ima As New Bitmap(400, 300)
        ' Scaled to 400x350 on a 400x300 bitmap, which cuts off the bottom in the same way as the
        ' windows' copies, so the bytes can be compared.
        Graphics.FromImage(ima).DrawImage(f.imga, 0, 0, 400, 350)
        Assert.Equal(Gaso(ima), Gaso(Forms.Form23.PictureBox1.Image))
        Assert.Equal(ima.Size, Forms.Form22.PictureBox1.Image.Size)
        Assert.NotEqual(Gaso(ima), Gaso(Forms.Form22.PictureBox1.Image))
        ' Form22's copy must be a real drawing, white at its corner, not an empty image.
        Assert.Equal(Color.White.ToArgb(), CType(Forms.Form22.PictureBox1.Image, Bitmap).GetPixel(5, 5).ToArgb())
    End Sub

    <Fact>
    Public Sub SecondKaitouAddsRelativeAndCumulativeColumns()
        Dim f = Hiraku()
        Dim d = Kiroku()
        f.Button1.PerformClick()
        f.Button2.PerformClick()
        f.Button3.PerformClick()
        ' Start, width and the x of the 相対度数 column: 60 px per column after it.
        For Each t In {New Integer() {6, 3, 150}, New Integer() {7, 2, 520}}
            Dim sou = Retsu(f, t(2)), rui = Retsu(f, t(2) + 60), ruiso = Retsu(f, t(2) + 120)
            Assert.Equal({"相対度数", "累積度数", "累積相対度数"}, {sou(0), rui(0), ruiso(0)})
            Dim c = 0
            For k = 1 To sou.Length - 2
                Dim a = Dosu(d, t(0), t(1), k)
                c += a
                ' Compared as strings, so the form must use the default Double formatting: 3 of 20
                ' reads 0.15.
                Assert.Equal((a / d.Length).ToString(), sou(k))
                Assert.Equal(c.ToString(), rui(k))
                Assert.Equal((c / d.Length).ToString(), ruiso(k))
            Next
            ' The last row gives relative 1, the total count and cumulative relative 1.
            Assert.Equal({"1", d.Length.ToString(), "1"}, {sou.Last(), rui.Last(), ruiso.Last()})
        Next
        Assert.True(f.Button4.Visible)
    End Sub

    <Fact>
    Public Sub ResetClearsTheProblem()
        Dim f = Hiraku()
        f.Button1.PerformClick()
        f.Button2.PerformClick()
        f.Button3.PerformClick()
        Dim w22 = Forms.Form22, w23 = Forms.Form23
        f.Button4.PerformClick()
        ' Every label made in code has a border; the designer's have none.
        Assert.Empty(f.Controls.OfType(Of Label).Where(Function(l) l.BorderStyle = BorderStyle.FixedSingle))
        Assert.True(w22.IsDisposed AndAlso w23.IsDisposed)
        Assert.True(f.Button1.Visible)
        ' Buttons 2 to 11 must all be hidden after the reset.
        Assert.DoesNotContain(Enumerable.Range(2, 10), Function(i) f.Controls("Button" & i).Visible)
        Assert.Equal("", f.Label1.Text)
    End Sub

    <Fact>
    Public Sub MondaiAfterResetMakes100RandomRecords()
        Dim f = Hiraku()
        f.Button1.PerformClick()
        f.Button2.PerformClick()
        f.Button3.PerformClick()
        f.Button4.PerformClick()
        f.Button1.PerformClick()
        Dim d = f.testlabel.Skip(1).Select(Function(l) Integer.Parse(l.Text)).ToArray()
        Assert.Equal(100, d.Length)
        ' Random records lie from 10 to 30 inclusive.
        Assert.All(d, Sub(x) Assert.InRange(x, 10, 30))
        Assert.Contains("ソフトボール投げ100人の記録で，最大値は" & d.Max() & "m，最小値は" & d.Min() & "m", f.Label1.Text)
        Assert.True(f.Button5.Visible)
    End Sub

    <Fact>
    Public Sub MissingFileIsReportedAndTheNextMondaiIsRandom()
        Dim p = IO.Path.Combine("data", "TEST5.txt")
        IO.File.Move(p, p & ".bak")
        Try
            Dim f = Hiraku()
            Dialogs.Texts.Clear()
            ' With no arguments, one message box is answered with its first button.
            Dialogs.Answer()
            f.Button1.PerformClick()
            Assert.Single(Dialogs.Texts, Function(t) t.StartsWith("呼込できませんでした。:"))
            Assert.False(f.Button2.Visible)
            f.Button1.PerformClick()
            ' 101 labels means 100 random records plus index 0.
            Assert.Equal(101, f.testlabel.Length)
            Assert.True(f.Button2.Visible)
        Finally
            IO.File.Move(p & ".bak", p)
        End Try
    End Sub

    <Fact>
    Public Sub ThreePrintPatternsOpenQuestionAndAnswerSheets()
        Dim f = Hiraku()
        f.Button1.PerformClick()
        ' Buttons 6/7, 8/9 and 10/11 are the question and answer buttons of the three print
        ' patterns.
        For Each n In {6, 8, 10}
            CType(f.Controls("Button" & n), Button).PerformClick()
            Assert.True(Forms.Form93.Visible)
            Dim mondai = Gaso(Forms.Form93.PictureBox1.Image)
            CType(f.Controls("Button" & (n + 1)), Button).PerformClick()
            Assert.True(Forms.Form94.Visible)
            Assert.Equal(New Size(1300, 1935), Forms.Form94.PictureBox1.Image.Size)
            ' The answer sheet has to differ from the question sheet, not be a copy of it.
            Assert.NotEqual(mondai, Gaso(Forms.Form94.PictureBox1.Image))
            ' The question window, still open, keeps the question.
            Assert.Equal(mondai, Gaso(Forms.Form93.PictureBox1.Image))
        Next
    End Sub

    <Fact>
    Public Sub PrintRefusesAStartNotInTheListOrBlank()
        Dim f = Hiraku()
        f.Button1.PerformClick()
        ' "4" is not in the combo list and "" is blank; both must be refused with the same
        ' message.
        For Each t In {"4", ""}
            Forms.Form93.Close()
            f.ComboBox1.Text = t
            Dialogs.Texts.Clear()
            Dialogs.Answer()
            f.Button6.PerformClick()
            Assert.Equal({":入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい"}, Dialogs.Texts)
            Assert.False(Forms.Form93.Visible)
        Next
    End Sub
End Class
