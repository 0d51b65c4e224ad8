''' <summary>
''' Checks Form75 together with the charts and summary it opens. Yobu reopens the form and loads a
''' file through its dialog, Yomi and Med recompute the expected values from the same file in tenths
''' of a degree, and Hashira samples a drawn chart at pixels derived from the loaded values. Charts
''' come from Form75's buttons after a load and the summary from a chart's Button1, and the tests
''' close the charts they open.
''' </summary>
Public Class Form75Tests
    Private Shared ReadOnly Forms As 資料整理新.My.MyProject.MyForms = 資料整理新.My.MyProject.Forms

    ''' <summary>Opens Form75 as the menu does and loads a file through its dialog.</summary>
    Private Shared Sub Yobu(ByVal file As String, Optional ByVal times As Integer = 1)
        Forms.Form75.Close()
        Forms.Form75.Show()
        Dialogs.Answer(file, Nothing, times)
        Forms.Form75.Button1.PerformClick()
    End Sub

    ''' <summary>Readings of data line i of a file, in ℃ ×10, sorted.</summary>
    Private Shared Function Yomi(ByVal file As String, ByVal i As Integer) As List(Of Integer)
        Return IO.File.ReadAllLines(file)(i).Split(","c).Skip(1).Select(Function(s) CInt(Double.Parse(s) * 10)).OrderBy(Function(v) v).ToList()
    End Function

    Private Shared Function Med(ByVal s As List(Of Integer)) As Double
        ' Averages the two middle elements, which coincide for an odd count: 31 uses s(15) twice,
        ' while 28 uses s(13) and s(14).
        Return (s((s.Count - 1) \ 2) + s(s.Count \ 2)) / 2
    End Function

    <Fact>
    Public Sub DataYobikomiFillsDaPerMonth()
        Yobu("data/hako/tokyo2021.txt")
        Dim f = Forms.Form75
        Assert.Equal(12, f.qnum)
        Assert.Equal("東京の2021年の日平均気温", f.Label9.Text)
        Assert.Equal("各月の平均値", f.Label70.Text)
        ' January has 31 readings (the median is left out of the halves), February 28.
        For Each i In {1, 2}
            Dim s = Yomi("data/hako/tokyo2021.txt", i)
            ' h = Count \ 2: 31 gives 15, with halves s(0..14) and s(16..30) around s(15), and 28
            ' gives 14, with halves s(0..13) and s(14..27).
            Dim h = s.Count \ 2
            Assert.Equal(i.ToString, f.title(i))
            Assert.Equal(s.Max, f.da(i, 1))
            Assert.Equal(s.Min, f.da(i, 2))
            ' The mean rounds half away from zero, so 123.5 tenths is expected as 124.
            Assert.Equal(CInt(Math.Round(s.Sum / s.Count, MidpointRounding.AwayFromZero)), f.da(i, 3))
            Assert.Equal(CInt(Math.Round(Med(s), MidpointRounding.AwayFromZero)), f.da(i, 4))
            Assert.Equal(CInt(Math.Round(Med(s.Take(h).ToList), MidpointRounding.AwayFromZero)), f.da(i, 5))
            Assert.Equal(CInt(Math.Round(Med(s.Skip(s.Count - h).ToList), MidpointRounding.AwayFromZero)), f.da(i, 6))
        Next
    End Sub

    <Fact>
    Public Sub UnreadableFileShowsMessageAndKeepsTheData()
        Yobu("data/hako/tokyo8gatu.txt")
        ' A non-numeric reading, written to the working directory.
        IO.File.WriteAllText("hako_bad.txt", "名前,赤い線" & vbLf & "1,12.5,abc" & vbLf)
        ' n marks where this load's first message will land in Texts.
        Dim n = Dialogs.Texts.Count
        Dialogs.Answer("hako_bad.txt", Nothing, 2)
        Forms.Form75.Button1.PerformClick()
        Assert.StartsWith("呼込できませんでした。:", Dialogs.Texts(n))
        Assert.Equal(14, Forms.Form75.qnum)
        Assert.Equal("2008", Forms.Form75.title(1))
        Assert.Equal("東京の8月の日平均気温", Forms.Form75.Label9.Text)
    End Sub

    <Fact>
    Public Sub CancelledDialogLoadsNothing()
        Yobu("data/hako/tokyo2021.txt")
        Dim n = Dialogs.Texts.Count
        ' With Answer given no arguments, the click must add no message and keep the 12 months.
        Dialogs.Answer()
        Forms.Form75.Button1.PerformClick()
        Assert.Equal(n, Dialogs.Texts.Count)
        Assert.Equal(12, Forms.Form75.qnum)
    End Sub

    ''' <summary>Checks column i of a chart: the red point at the mean and the black median line.</summary>
    Private Shared Sub Hashira(ByVal pb As PictureBox, ByVal i As Integer)
        Dim b = CType(pb.Image, Bitmap)
        ' Columns sit 90 pixels apart from x 110, and values in tenths rise one pixel each above y
        ' 410: column 8 is x 740, a mean of 265 sits at y 145, and the median is tested 20 pixels
        ' to the left.
        Dim sx = 110 + 90 * (i - 1)
        Assert.Equal(Color.Red.ToArgb, b.GetPixel(sx, 410 - Forms.Form75.da(i, 3)).ToArgb)
        Assert.Equal(Color.Black.ToArgb, b.GetPixel(sx - 20, 410 - Forms.Form75.da(i, 4)).ToArgb)
    End Sub

    <Fact>
    Public Sub Hakohigezu1DrawsTheMonths()
        Yobu("data/hako/tokyo2021.txt")
        Forms.Form75.Button2.PerformClick()
        Dim f = Forms.Form76
        Assert.True(f.Visible)
        Assert.Equal(1180, f.PictureBox1.Width)
        Assert.Equal("東京の2021年の日平均気温のデータ", f.Label2.Text)
        Assert.Equal("赤い線は各月の平均値を表している。", f.Label1.Text)
        Hashira(f.PictureBox1, 8)
        f.Close()
    End Sub

    <Fact>
    Public Sub Hakohigezu2And3DrawTheYearsBesideTheMonths()
        Yobu("data/hako/tokyo2021.txt")
        Forms.Form75.Button2.PerformClick()
        ' The August file is loaded while Form76 is open; Form76 keeps its 2021 heading, and
        ' Form77 and Form89 reach column 14.
        Dialogs.Answer("data/hako/tokyo8gatu.txt")
        Forms.Form75.Button1.PerformClick()
        Forms.Form75.Button3.PerformClick()
        Forms.Form75.Button4.PerformClick()
        Assert.True(Forms.Form76.Visible)
        Assert.Equal("東京の2021年の日平均気温のデータ", Forms.Form76.Label2.Text)
        For Each pb In {Forms.Form77.PictureBox1, Forms.Form89.PictureBox1}
            Assert.Equal(1379, pb.Width)
            Hashira(pb, 14)
        Next
        Assert.Equal("東京の8月の日平均気温のデータ", Forms.Form89.Label2.Text)
        Forms.Form76.Close()
        Forms.Form77.Close()
        Forms.Form89.Close()
    End Sub

    <Fact>
    Public Sub MatomeTabulatesTheLoadedValues()
        Yobu("data/hako/tokyo2021.txt")
        Forms.Form75.Button2.PerformClick()
        Forms.Form76.Button1.PerformClick()
        Dim f = Forms.Form79
        Assert.True(f.Visible)
        Assert.Equal("東京の2021年の日平均気温", f.Label1.Text)
        Assert.Equal("8月", f.tilabel(8).Text)
        Assert.Equal("中央値", f.kolabel(3).Text)
        ' Row 中央値 (k = 4), column August.
        Assert.Equal((Forms.Form75.da(8, 4) / 10).ToString("0.0"), f.atlabel(3 * 12 + 7).Text)
        ' The summary closes with its chart.
        Forms.Form76.Close()
        Assert.False(f.Visible)
    End Sub

    <Fact>
    Public Sub MatomeHeadsYearsWithNen()
        Yobu("data/hako/tokyo8gatu.txt")
        Forms.Form75.Button4.PerformClick()
        Forms.Form89.Button1.PerformClick()
        Assert.Equal("2008年", Forms.Form79.tilabel(1).Text)
        ' Column 14's maximum is compared with atlabel(13), since cells count from 0.
        Assert.Equal((Forms.Form75.da(14, 1) / 10).ToString("0.0"), Forms.Form79.atlabel(13).Text)
        Forms.Form89.Close()
    End Sub

    <Fact>
    Public Sub ClickingTheChartCopiesIt()
        Yobu("data/hako/tokyo2021.txt")
        Forms.Form75.Button2.PerformClick()
        Dim pb = Forms.Form76.PictureBox1
        ' Text is placed first so that its absence afterwards shows the clipboard content was
        ' replaced.
        Clipboard.SetText("前")
        Dim n = Dialogs.Texts.Count
        Dialogs.Answer(Nothing, "Yes", 2)
        ' OnMouseClick is protected, so it is invoked by reflection as a left click at (100, 100).
        GetType(Control).GetMethod("OnMouseClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(pb, {New MouseEventArgs(MouseButtons.Left, 1, 100, 100, 0)})
        Assert.Equal(":クリックボードに箱ひげ図をコピーしますか？", Dialogs.Texts(n))
        Assert.Equal(":クリックボードに箱ひげ図をコピーしました。", Dialogs.Texts(n + 1))
        ' The chart replaced the text. (Mono's X11 clipboard takes no image back, so the image
        ' itself cannot be read here.)
        Assert.False(Clipboard.ContainsText())
        Forms.Form76.Close()
    End Sub
End Class
