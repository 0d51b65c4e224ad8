''' <summary>
''' The tests drive the application's forms through their default instances: they press buttons with
''' PerformClick and read public arrays such as mon, keta and yuko to work out what each picture
''' should show. Shows draws the expected text on a blank bitmap at the same spot and compares it
''' pixel by pixel with the form's image, so the coordinates and fonts here must match the ones the
''' forms use. Reopened and NewProblem80 close a form before showing it, so a test starts from a
''' newly created instance and not from state left by another test. Printing is checked by calling
''' the private pd_PrintPage handler through reflection, with a PrintPageEventArgs that wraps an
''' in-memory page.
''' </summary>
Public Class Form80Tests
    ''' <summary>
    ''' After a default instance is closed, the next read of its property here creates a new form.
    ''' </summary>
    Private ReadOnly forms As 資料整理新.My.MyProject.MyForms = 資料整理新.My.MyProject.Forms
    ''' <summary>
    ''' Screen text uses fnt; sheets use big, which is twice the size, and their coordinates are
    ''' doubled to match.
    ''' </summary>
    Private Shared ReadOnly fnt As New Font("ＭＳ Ｐゴシック", 16, FontStyle.Bold)
    Private Shared ReadOnly big As New Font("ＭＳ Ｐゴシック", 32)

    ' True when img shows text at (x, y), and the exponent sup at (supx, y) if one is given: both are
    ' drawn the same way on white and the columns from the first to the last inked one are compared
    ' pixel by pixel.
    Private Shared Function Shows(img As Image, text As String, f As Font, x As Integer, y As Integer, Optional sup As String = "", Optional supx As Integer = 0, Optional supf As Font = Nothing) As Boolean
        Dim a = CType(img, Bitmap)
        Using b As New Bitmap(a.Width, a.Height), g = Graphics.FromImage(b)
            g.FillRectangle(Brushes.White, 0, 0, b.Width, b.Height)
            g.DrawString(text, f, Brushes.Black, x, y)
            Dim size = g.MeasureString(text, f)
            If sup <> "" Then
                g.DrawString(sup, supf, Brushes.Black, supx, y)
                ' The compared width is widened to reach the end of the exponent, for example text
                ' at 400 with the exponent at 492 needs at least 92 plus the exponent's width.
                size.Width = Math.Max(size.Width, supx - x + g.MeasureString(sup, supf).Width)
            End If
            ' Rows are clipped at the bottom of the image, so a measured height that runs past the
            ' edge never reaches GetPixel.
            Dim ys = Enumerable.Range(y, Math.Min(a.Height - y, CInt(size.Height))).ToList()
            ' Columns with no ink in the reference drawing are left out, so the empty padding
            ' MeasureString adds does not take part in the bounds.
            Dim ink = Enumerable.Range(x, Math.Min(a.Width - x, CInt(size.Width))).Where(Function(i) ys.Any(Function(j) b.GetPixel(i, j).ToArgb() <> Color.White.ToArgb())).ToList()
            ' If the text draws nothing, ink is empty and Min throws, so text must always leave
            ' some ink.
            Return Enumerable.Range(ink.Min(), ink.Max() - ink.Min() + 1).All(Function(i) ys.All(Function(j) a.GetPixel(i, j).ToArgb() = b.GetPixel(i, j).ToArgb()))
        End Using
    End Function

    ''' <summary>
    ''' The delegate is called again after Close because the default instance is replaced, so the
    ''' form returned is the newly shown one.
    ''' </summary>
    Private Function Reopened(form As Func(Of Form)) As Form
        form().Close()
        form().Show()
        Return form()
    End Function

    ' The value mon / keta, its range and its absolute error (half a unit of its last digit).
    Private Function Expected(n As Integer) As String()
        ' For example, mon 1234 with keta 100 gives 12.34, the range "12.335≦a＜12.345" and the
        ' error "0.005以下".
        Dim v As Decimal = CDec(forms.Form80.mon(n)) / forms.Form80.keta(n)
        Dim h As Decimal = 0.5D / forms.Form80.keta(n)
        Return {v.ToString, (v - h).ToString & "≦a＜" & (v + h).ToString, h.ToString & "以下"}
    End Function

    ''' <summary>
    ''' Button1 makes a new set of ten values on the newly opened form.
    ''' </summary>
    Private Sub NewProblem80()
        forms.Form80.Close()
        forms.Form80.Show()
        forms.Form80.Button1.PerformClick()
    End Sub

    <Fact>
    Public Sub MenuOpensForm80AndProblemShowsTenValues()
        ' The menu form is reopened so that Button6 is the thing that opens Form80.
        forms.Form1.Close()
        forms.Form1.Show()
        forms.Form1.Button6.PerformClick()
        Dim f = forms.Form80
        Assert.True(f.Visible)
        Assert.False(f.Button2.Visible)
        f.Button1.PerformClick()
        Assert.True(f.Button2.Visible AndAlso f.Button3.Visible AndAlso f.Button4.Visible)
        For n = 1 To 10
            ' keta is a power of ten up to 1000 and mon never ends in 0, so the value keeps every
            ' digit it is drawn with.
            Assert.Contains(f.keta(n), {1, 10, 100, 1000})
            Assert.NotEqual(0, f.mon(n) Mod 10)
            ' Rows are 40 pixels apart from y 80, so value 3 sits at y 160, x 100.
            Assert.True(Shows(f.PictureBox1.Image, Expected(n)(0), fnt, 100, (n - 1) * 40 + 80), "value " & n)
        Next
        forms.Form1.Close()
    End Sub

    <Fact>
    Public Sub AnswerShowsRangeAndAbsoluteError()
        NewProblem80()
        Dim f = forms.Form80
        f.Button2.PerformClick()
        For n = 1 To 10
            Dim y = (n - 1) * 40 + 80
            ' In the same row as its value, the range is drawn at x 250 and the error at x 550.
            Assert.True(Shows(f.PictureBox1.Image, Expected(n)(1), fnt, 250, y), "range " & Expected(n)(1))
            Assert.True(Shows(f.PictureBox1.Image, Expected(n)(2), fnt, 550, y), "error " & Expected(n)(2))
        Next
    End Sub

    <Fact>
    Public Sub PrintSheetForm82ShowsTheProblemAndTheAnswersOfForm80()
        NewProblem80()
        forms.Form80.Button4.PerformClick()
        Dim img = forms.Form82.PictureBox1.Image
        Assert.True(forms.Form82.Visible)
        For n = 1 To 10
            ' Answers start at 620 on the sheet rather than 80, and everything is doubled, so
            ' answer row 1 lies at y 1240 and value row 1 at y 160.
            Dim y = ((n - 1) * 40 + 620) * 2
            Assert.True(Shows(img, Expected(n)(0), big, 200, ((n - 1) * 40 + 80) * 2), "value " & n)
            Assert.True(Shows(img, Expected(n)(1), big, 500, y), "range " & Expected(n)(1))
            Assert.True(Shows(img, Expected(n)(2), big, 1100, y), "error " & Expected(n)(2))
        Next
        forms.Form82.Close()
    End Sub

    <Fact>
    Public Sub WordButtonsOfForm80Form83Form85OpenForm86()
        ' The three forms have no common type with these buttons, so the buttons are found by
        ' control name.
        For Each form In New Func(Of Form)() {Function() forms.Form80, Function() forms.Form83, Function() forms.Form85}
            Dim f = Reopened(form)
            ' Form86 is closed first, so its Visible state shows that this click opened it.
            forms.Form86.Close()
            CType(f.Controls("Button5"), Button).PerformClick()
            Assert.True(forms.Form86.Visible)
            For Each word In {"真の値", "近似値", "誤差の絶対値", "有効数字", "10の累乗"}
                Assert.Contains(word, forms.Form86.Label1.Text)
            Next
        Next
        forms.Form86.Close()
    End Sub

    <Fact>
    Public Sub ScreenPrintPutsTheSheetOnTheUpperHalfOfThePage()
        For Each form In New Func(Of Form)() {Function() forms.Form80, Function() forms.Form83, Function() forms.Form85}
            Dim f = Reopened(form)
            ' Button1 makes a problem, so the page has something to print.
            CType(f.Controls("Button1"), Button).PerformClick()
            Using page As New Bitmap(400, 600), g = Graphics.FromImage(page)
                g.FillRectangle(Brushes.White, 0, 0, 400, 600)
                ' The margins run from 20 to 580 on a 400 by 600 page, so their middle is y 300.
                Dim e As New Drawing.Printing.PrintPageEventArgs(g, New Rectangle(20, 20, 360, 560), New Rectangle(0, 0, 400, 600), Nothing)
                ' The form itself is passed as sender, as the print event would pass it.
                f.GetType().GetMethod("pd_PrintPage", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(f, {f, e})
                Dim used = Enumerable.Range(0, 600).Where(Function(y) Enumerable.Range(0, 400).Any(Function(x) page.GetPixel(x, y).ToArgb() <> Color.White.ToArgb())).ToList()
                Assert.False(e.HasMorePages)
                ' The ten rows reach below a third of the page; nothing lies below the middle of the margins.
                Assert.InRange(used.Min(), 20, 299)
                Assert.InRange(used.Max(), 200, 299)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub SheetsForm82Form84Form87PrintPageAfterPageAndKeepTheirImage()
        For Each form In New Func(Of Form)() {Function() forms.Form80, Function() forms.Form83, Function() forms.Form85}
            Dim f = Reopened(form)
            ' Button1 fills each form and Button4 copies its problem to that form's sheet.
            CType(f.Controls("Button1"), Button).PerformClick()
            CType(f.Controls("Button4"), Button).PerformClick()
        Next
        For Each sheet As Form In {forms.Form82, forms.Form84, forms.Form87}
            Using page As New Bitmap(400, 600), g = Graphics.FromImage(page)
                ' Calling the handler twice on one page acts like printing two pages in a row.
                For i = 1 To 2
                    Dim e As New Drawing.Printing.PrintPageEventArgs(g, New Rectangle(20, 20, 360, 560), New Rectangle(0, 0, 400, 600), Nothing)
                    sheet.GetType().GetMethod("pd_PrintPage", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(sheet, {sheet, e})
                Next
            End Using
            ' Find with True also searches nested containers; the picture must still be 1560 wide
            ' after printing.
            Assert.Equal(1560, CType(sheet.Controls.Find("PictureBox1", True).Single(), PictureBox).Image.Width)
        Next
    End Sub

    <Fact>
    Public Sub SignificantFiguresRoundHalfUpKeepZerosAndCarryOnScreenAndSheet()
        forms.Form83.Close()
        forms.Form83.Show()
        Dim f = forms.Form83
        ' Button1 fills every row, then rows 1 to 3 are overwritten with known values.
        f.Button1.PerformClick()
        ' 12250, 12000 and 99960 to 3 digits are 1.23×10⁴, 1.20×10⁴ and 1.00×10⁵.
        Dim mon = {12250, 12000, 99960}
        Dim text = {"1.23×10", "1.20×10", "1.00×10"}
        Dim beki = {"4", "4", "5"}
        For i = 0 To 2
            f.mon(i + 1) = mon(i)
            f.keta(i + 1) = 4
            f.yuko(i + 1) = 3
        Next
        ' Button2 redraws the answers from the overwritten arrays, and Button4 passes them to
        ' Form84.
        f.Button2.PerformClick()
        f.Button4.PerformClick()
        Dim sheet = forms.Form84.PictureBox1.Image
        For i = 0 To 2
            Dim y = i * 40 + 80
            ' The exponent sits at 492 on the screen and at 576 on the sheet, whose rows start at
            ' y 1200.
            Assert.True(Shows(f.PictureBox1.Image, text(i), fnt, 400, y, beki(i), 400 + 4 * 10 + 52, New Font("ＭＳ Ｐゴシック", 9, FontStyle.Bold)), text(i))
            Assert.True(Shows(sheet, text(i), big, 400, y * 2 + 1040, beki(i), 400 + (4 * 9 + 52) * 2, New Font("ＭＳ Ｐゴシック", 16)), text(i))
        Next
        forms.Form84.Close()
    End Sub

    <Fact>
    Public Sub ApproximateValues2ShowEverySignificantZeroAndTheirRange()
        forms.Form85.Close()
        forms.Form85.Show()
        Dim f = forms.Form85
        ' Three hundred rounds cover many random cases.
        For k = 1 To 300
            ' Each click makes a new Random seeded from the clock.
            Threading.Thread.Sleep(2)
            f.Button1.PerformClick()
            For i = 1 To 10
                ' For example, mon 300 with keta 2 gives 3.00 with format F2, and the range runs
                ' from 2.995 to 3.005.
                Dim v As Decimal = CDec(f.mon(i)) / CDec(10 ^ f.keta(i))
                Dim h As Decimal = 0.5D / CDec(10 ^ f.keta(i))
                Assert.Equal(v.ToString("F" & f.keta(i)), f.monmo(i))
                Assert.Equal((v - h).ToString, f.monmo1(i))
                Assert.Equal((v + h).ToString, f.monmo2(i))
            Next
        Next
    End Sub

    <Fact>
    Public Sub ApproximateValues2AnswerAndSheetForm87()
        forms.Form85.Close()
        forms.Form85.Show()
        Dim f = forms.Form85
        ' Button1 gives values to every row; rows 1 and 2 are then set by hand.
        f.Button1.PerformClick()
        ' 2.00×10² has the error 5×10⁻¹ and 3.4×10² the error 5.
        f.monmo(1) = "2.00" : f.keta(1) = 2 : f.sisu(1) = 2 : f.simo(1) = "2"
        f.monmo(2) = "3.4" : f.keta(2) = 1 : f.sisu(2) = 2 : f.simo(2) = "2"
        f.Button2.PerformClick()
        Dim img = f.PictureBox1.Image
        ' Row 1, at y 90, shows 5×10 with the exponent -1 at x 642, in an 8-point bold font.
        Assert.True(Shows(img, "5×10", fnt, 580, 90, "-1", 580 + 4 * 10 + 22, New Font("ＭＳ Ｐゴシック", 8, FontStyle.Bold)))
        Assert.True(Shows(img, "5", fnt, 580, 130))
        ' Row 2 shows a bare 5, with no power of ten after it.
        Assert.False(Shows(img, "5×10", fnt, 580, 130))
        f.Button4.PerformClick()
        Dim sheet = forms.Form87.PictureBox1.Image
        For i = 1 To 10
            Dim mm = f.monmo(i) & "×10"
            ' The exponent's x depends on the text length: "2.00×10" has 7 characters, which gives
            ' 200 + (70 + 16) × 2 = 372.
            Assert.True(Shows(sheet, mm, big, 200, ((i - 1) * 40 + 90) * 2, f.simo(i), 200 + (mm.Length * 10 + 16) * 2, New Font("ＭＳ Ｐゴシック", 16)), mm)
        Next
        forms.Form87.Close()
    End Sub
End Class
