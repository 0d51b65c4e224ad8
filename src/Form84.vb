' Builds an answer sheet for writing ten integers in scientific notation to a given number of
' significant figures. The values, figure counts and exponents are read from Form83 when the form
' loads. Load draws the questions and the worked answers onto one off-screen bitmap and shows it
' in PictureBox1. Button1 prints that same bitmap and then closes the form. FormClosed disposes
' the bitmap, its Graphics and both fonts.
Imports System.Drawing.Printing

Public Class Form84
    ''' <summary>
    ''' Every coordinate below is doubled by bai, which gives a high-resolution page image that
    ''' pd_PrintPage scales to the printable area.
    ''' </summary>
    Dim monimg As New Bitmap(1560, 2080)
    Dim mong As Graphics = Graphics.FromImage(monimg)
    Dim fnt As New Font("ＭＳ Ｐゴシック", 32)
    Dim fnts As New Font("ＭＳ Ｐゴシック", 16)
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim pd As New PrintDocument
        AddHandler pd.PrintPage, AddressOf pd_PrintPage
        Dim dlg As New PrintDialog
        dlg.Document = pd
        Dim dlg1 As New PageSetupDialog
        dlg1.Document = pd
        ' PageSettings margins are in hundredths of an inch, so 150 gives 1.5-inch margins; they
        ' are set before either dialog opens, so page setup starts from them.
        dlg1.PageSettings.Margins.Top = 150
        dlg1.PageSettings.Margins.Bottom = 150
        dlg1.PageSettings.Margins.Right = 150
        dlg1.PageSettings.Margins.Left = 150
        ' Printing needs both dialogs confirmed; cancelling either one skips printing, and the
        ' form is closed in every case.
        If dlg.ShowDialog = DialogResult.OK Then
            If dlg1.ShowDialog = DialogResult.OK Then
                pd.Print()
            End If
        End If
        pd.Dispose()
        Me.Close()
    End Sub
    Private Sub Form84_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        mong.Dispose()
        fnt.Dispose()
        fnts.Dispose()
        monimg.Dispose()
    End Sub
    Private Sub Form84_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim msg As String
        Dim mon(10) As Integer
        Dim yuko(10) As Integer
        Dim keta(10) As Integer
        ' Only indexes 1 to 10 are read; keta(i) holds the power of ten of mon(i), and yuko(i)
        ' holds the number of significant figures.
        mon = Form83.mon
        yuko = Form83.yuko
        keta = Form83.keta
        Dim sb As Integer
        Dim mon5 As Integer
        Dim mon6 As Integer
        Dim sisu As Integer
        Dim beki As Integer
        Dim sb2 As Integer
        Dim ketab As Integer
        Dim sbw As Integer
        Dim bai As Integer = 2
        ' This fills only an area the size of PictureBox1, not necessarily the whole bitmap.
        mong.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        msg = "下の値について，(　　)の数字を有効数字の桁として，整数部分が1桁と10の"
        mong.DrawString(msg, fnt, Brushes.Black, 20 * bai, 20 * bai)
        msg = "累乗の積の形で表しなさい。"
        mong.DrawString(msg, fnt, Brushes.Black, 20 * bai, 40 * bai)
        sb = 40 * bai
        For i As Integer = 1 To 10
            msg = mon(i).ToString
            ' Rows are 40 units apart starting at y = 80, then doubled by bai: row 1 is at 160 and
            ' row 10 at 880.
            sbw = ((i - 1) * 40 + 80) * bai
            mong.DrawString("(" + i.ToString + ")", fnt, Brushes.Black, sb, sbw)
            mong.DrawString(msg, fnt, Brushes.Black, sb + 60 * bai, sbw)
            mong.DrawString("(" + yuko(i).ToString + "桁)", fnt, Brushes.Black, sb + 200 * bai, sbw)
        Next
        sb = 200 * bai
        ' Answers reuse the question row spacing, shifted down by 1040 pixels, so row 1 of the
        ' answers sits at 1200.
        ketab = 520 * bai
        msg = "答え"
        mong.DrawString(msg, fnt, Brushes.Red, sb, 50 * bai + ketab)
        For i As Integer = 1 To 10
            ' Example: mon 34567, keta 4, yuko 3 gives mon5 = 100 and mon6 = 346. Exact halves
            ' round up (四捨五入).
            mon5 = 10 ^ (keta(i) - yuko(i) + 1)
            mon6 = Math.Round(mon(i) / mon5, MidpointRounding.AwayFromZero)
            ' sisu is the yuko-digit number starting with 1, so mon6 / sisu leaves one digit
            ' before the point: 346 / 100 = 3.46.
            sisu = 10 ^ (yuko(i) - 1)
            beki = keta(i)
            ' A round-up to 10^yuko, as 99960 to 3 digits, is written 1.00×10 with exponent 5.
            If mon6 = 10 * sisu Then
                mon6 = sisu
                beki = keta(i) + 1
            End If
            sbw = ((i - 1) * 40 + 80) * bai
            mong.DrawString("(" + i.ToString + ")", fnt, Brushes.Black, sb - 50 * bai, sbw + ketab)
            ' "F" keeps the significant trailing zeros: 120 to 3 digits is 1.20.
            mong.DrawString((mon6 / sisu).ToString("F" & (yuko(i) - 1)) + "×10", fnt, Brushes.Black, sb, sbw + ketab)
            ' The superscript position is estimated from the mantissa's character count; "3.46"
            ' has length 4, so (4 × 9 + 52) × 2 = 176 pixels right of sb.
            sb2 = ((mon6 / sisu).ToString("F" & (yuko(i) - 1)).Length * 9 + 52) * bai
            ' The exponent uses the half-size font at the same y, so it reads as a superscript.
            mong.DrawString(beki.ToString, fnts, Brushes.Black, sb + sb2, sbw + ketab)
        Next
        PictureBox1.Image = monimg
    End Sub
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim rect As New Rectangle
        'ページ全体のサイズを取得する e.MarginBounds。ページ範囲を e.PageBounds
        rect = e.MarginBounds
        ' The whole bitmap is stretched to the margin rectangle on a single page, so its shape
        ' follows the paper rather than the image.
        e.Graphics.DrawImage(monimg, rect)
        e.HasMorePages = False
    End Sub
End Class
