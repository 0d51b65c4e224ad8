''' <summary>
''' Checks Form51, opened by Form1's Button5: Button1 produces 30 records and a five-row class table
''' in which five cells are replaced by the labels ア to オ, and Button2 reveals them. Records reads
''' the records back from testlabel, so each test recomputes the expected table from what the form
''' shows. Tests reopen the default instance before clicking.
''' </summary>
Public Class Form51Tests
    Private Shared Function Records(f As 資料整理新.Form51) As Integer()
        ' Index 0 is skipped, and Integer.Parse throws if a record label is not a whole number.
        Return f.testlabel.Skip(1).Select(Function(l) Integer.Parse(l.Text)).ToArray()
    End Function

    <Fact>
    Public Sub MondaiShows30RecordsAndATableWithFiveBlanks()
        Dim forms = 資料整理新.My.MyProject.Forms
        forms.Form1.Close()
        forms.Form1.Show()
        forms.Form1.Button5.PerformClick()
        Dim f = forms.Form51
        Assert.True(f.Visible)
        Assert.False(f.Button2.Visible)
        f.Button1.PerformClick()

        Dim da = Records(f)
        Assert.Equal(30, da.Length)
        Assert.All(da, Sub(x) Assert.InRange(x, 10, 34))
        Assert.Equal({"ア", "イ", "ウ", "エ", "オ"}, f.analabel.Skip(1).Select(Function(l) l.Text))
        Assert.Equal(5, f.analabel.Skip(1).Distinct().Count())
        ' ア to オ run in reading order: row by row, then left to right.
        Assert.Equal(f.analabel.Skip(1), f.analabel.Skip(1).OrderBy(Function(l) l.Top).ThenBy(Function(l) l.Left))
        For r = 1 To 5
            ' Row r spans 5r + 5 to 5r + 10, so row 1 is 10 ～ 15 and row 5 is 30 ～ 35.
            Assert.Equal((5 * r + 5) & " ～ " & (5 * r + 10), f.kailabel(r).Text)
            ' A cell that is itself one of the blank labels is skipped, and the others must show
            ' their count.
            If Not f.analabel.Contains(f.d2label(r)) Then
                Dim lo = 5 * r + 5
                Assert.Equal(da.Count(Function(x) x >= lo And x < lo + 5).ToString, f.d2label(r).Text)
            End If
        Next
        Assert.True(f.Button2.Visible)
    End Sub

    <Fact>
    Public Sub KotaeRevealsTheBlanksInRedAndTheTableAgreesWithTheRecords()
        Dim forms = 資料整理新.My.MyProject.Forms
        forms.Form51.Close()
        forms.Form51.Show()
        Dim f = forms.Form51
        f.Button1.PerformClick()
        f.Button2.PerformClick()

        Dim da = Records(f)
        Dim rui = 0
        For r = 1 To 5
            Dim lo = 5 * r + 5
            Dim c = da.Count(Function(x) x >= lo And x < lo + 5)
            rui += c
            Assert.Equal(c.ToString, f.d2label(r).Text)
            ' The relative frequency is rounded to two places, so 7 records give 7 / 30 = 0.2333,
            ' shown as 0.23, while rui accumulates until row 5 reaches 30.
            Assert.Equal(Math.Round(c / 30, 2).ToString("0.00"), f.aud2label(r).Text)
            Assert.Equal(rui.ToString, f.aulabel(r).Text)
            Assert.Equal(Math.Round(rui / 30, 2).ToString("0.00"), f.aud3label(r).Text)
        Next
        Assert.Equal("30", f.d2label(6).Text)
        Assert.Equal("1.00", f.aud2label(6).Text)
        Assert.All(f.analabel.Skip(1), Sub(l) Assert.Equal(Color.Red, l.ForeColor))
    End Sub

    <Fact>
    Public Sub SecondMondaiReplacesTheFirst()
        Dim forms = 資料整理新.My.MyProject.Forms
        forms.Form51.Close()
        forms.Form51.Show()
        Dim f = forms.Form51
        f.Button1.PerformClick()
        Dim old = f.testlabel.Skip(1).Concat(f.kailabel).Concat(f.d2label).Concat(f.aud2label).Concat(f.aulabel).Concat(f.aud3label).ToList()
        f.Button1.PerformClick()

        Assert.DoesNotContain(old, Function(l) f.Controls.Contains(l))
        Dim labels = f.Controls.OfType(Of Label)()
        Assert.Equal(30, labels.Count(Function(l) l.BackColor = Color.Yellow))
        ' The length check keeps empty labels out, since Contains("") is true.
        Assert.Equal(5, labels.Count(Function(l) "アイウエオ".Contains(l.Text) And l.Text.Length = 1))
        ' Exact counts catch any label left over from the first problem.
        Assert.Equal(7 * 5, labels.Count(Function(l) l.BackColor = Color.White))
    End Sub
End Class
