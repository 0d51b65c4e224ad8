' Generates ten random exercises: for each value shown in scientific notation, find the range of
' the true value a that rounds to it, and the absolute error bound. Button1 fills the public
' arrays with a mantissa of one to four significant figures, its text forms and a random power of
' ten, then draws the questions. Button2 draws the answers onto the same bitmap from those arrays,
' so it depends on Button1 having run. Button3 prints the bitmap, and Buttons 4 and 5 open Form87
' and Form86.
Imports System.Drawing.Printing
Public Class Form85
    ''' <summary>
    ''' Questions and answers share this bitmap; Button2 draws beside the current questions without
    ''' clearing them.
    ''' </summary>
    Public monimg As New Bitmap(780, 520)
    Public mong As Graphics = Graphics.FromImage(monimg)
    Dim fnt As New Font("ＭＳ Ｐゴシック", 16, FontStyle.Bold)
    Dim fnts As New Font("ＭＳ Ｐゴシック", 8, FontStyle.Bold)
    ''' <summary>
    ''' These arrays are used at indexes 1 to 10. mon holds the digits as an integer, keta the
    ''' digits after the point, sisu the power of ten and simo its drawn text. monmo, monmo1 and
    ''' monmo2 hold the shown value, the lower bound and the upper bound.
    ''' </summary>
    Public mon(10) As Integer
    Public keta(10) As Integer
    Public sisu(10) As Integer
    Public sdis1 As Integer
    Public ho(10) As Integer
    Public simo(10) As String
    Public monmo(10) As String
    Public monmo1(10) As String
    Public monmo2(10) As String
    Private Sub Form85_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Buttons 2 to 4 stay hidden until Button1 has filled the arrays, since answering or
        ' printing reads them.
        For i As Integer = 2 To 4
            Me.Controls("Button" & i).Hide()
        Next
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Close followed by Show discards Form86's default instance, so a fresh one is shown
        ' instead of the old one being brought forward.
        Form86.Close()
        Form86.Show()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim msg As String
        Dim rnd As New Random
        Dim sb As Integer
        Dim sbw As Integer
        For i As Integer = 2 To 4
            Me.Controls("Button" & i).Show()
        Next
        For i As Integer = 1 To 10
            ho(i) = 0
            monmo(i) = ""
            ' Random.Next excludes its upper bound, so this picks one to four significant figures;
            ' for the same reason mon never reaches 99, 999 or 9999 below.
            Select Case rnd.Next(0, 4)
                Case 0
                    ' For example, 7 gives the bounds 6.5 and 7.5.
                    mon(i) = rnd.Next(1, 10)
                    monmo(i) = mon(i).ToString
                    monmo1(i) = ((mon(i) * 10 - 5) / 10).ToString
                    monmo2(i) = monmo(i) + ".5"
                    keta(i) = 0
                    ho(i) = 0
                Case 1
                    mon(i) = rnd.Next(10, 99)
                    ' For example, 37 is shown as 3.7, with bounds 3.65 and 3.75.
                    monmo(i) = (mon(i) / 10).ToString
                    ' 20 / 10 prints as "2", so ".0" keeps the second significant figure.
                    If mon(i) Mod 10 = 0 Then
                        monmo(i) = monmo(i) + ".0"
                    End If
                    monmo2(i) = monmo(i) & "5"
                    monmo1(i) = ((mon(i) * 10 - 5) / 100).ToString
                    keta(i) = 1
                    ho(i) = 0
                Case 2
                    mon(i) = rnd.Next(100, 999)
                    monmo(i) = (mon(i) / 100).ToString
                    ' Restores the trailing significant zeros, so 120 is shown as "1.20" and 200 as
                    ' "2.00".
                    If mon(i) Mod 10 = 0 AndAlso mon(i) Mod 100 <> 0 Then
                        monmo(i) = monmo(i) + "0"
                    End If
                    If mon(i) Mod 100 = 0 Then
                        monmo(i) = monmo(i) + ".00"
                    End If
                    ' The upper bound appends a 5 after the last significant digit, and the lower
                    ' bound subtracts half a unit of that digit: 250 gives 2.50, 2.495 and 2.505.
                    monmo2(i) = monmo(i) + "5"
                    monmo1(i) = ((mon(i) * 10 - 5) / 1000).ToString
                    keta(i) = 2
                    ho(i) = 0
                Case 3
                    mon(i) = rnd.Next(1000, 9999)
                    monmo(i) = (mon(i) / 1000).ToString
                    If mon(i) Mod 10 = 0 AndAlso mon(i) Mod 100 <> 0 Then
                        monmo(i) = monmo(i) + "0"
                    End If
                    ' For example, 3400 gives "3.4" plus "00", which is shown as 3.400.
                    If mon(i) Mod 100 = 0 AndAlso mon(i) Mod 1000 <> 0 Then
                        monmo(i) = monmo(i) + "00"
                    End If
                    If mon(i) Mod 1000 = 0 Then
                        monmo(i) = monmo(i) + ".000"
                    End If
                    monmo2(i) = monmo(i) + "5"
                    monmo1(i) = ((mon(i) * 10 - 5) / 10000).ToString
                    ho(i) = 0
                    keta(i) = 3

            End Select
            ' Exponents 1 to 4 and -1 to -4 are equally likely and zero is never chosen; for an
            ' exponent of 1, simo is empty, so only ×10 is drawn.
            Select Case rnd.Next(0, 8)
                Case 0
                    sisu(i) = 1
                    simo(i) = ""
                Case 1
                    sisu(i) = 2
                    simo(i) = "2"
                Case 2
                    sisu(i) = 3
                    simo(i) = "3"
                Case 3
                    sisu(i) = 4
                    simo(i) = "4"
                Case 4
                    sisu(i) = -1
                    simo(i) = "-1"
                Case 5
                    sisu(i) = -2
                    simo(i) = "-2"
                Case 6
                    sisu(i) = -3
                    simo(i) = "-3"
                Case 7
                    sisu(i) = -4
                    simo(i) = "-4"
            End Select
        Next
        msg = "四捨五入して次の値を得たとき，近似値の範囲と誤差の絶対値を答えなさい。"
        mong.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        mong.DrawString(msg, fnt, Brushes.Black, 20, 20)
        mong.DrawString("(真の値をaとする)", fnt, Brushes.Black, 20, 40)
        For i As Integer = 1 To 10
            sb = 40
            sdis1 = 0
            msg = monmo(i) & "×10"
            sbw = (i - 1) * 40 + 90
            ' The superscript position is estimated at about 10 pixels per character; ho is set to
            ' 0 in every case above.
            sdis1 = msg.Length * 10 + ho(i) + 22
            mong.DrawString("(" + i.ToString + ")", fnt, Brushes.Black, sb, sbw)
            mong.DrawString(msg, fnt, Brushes.Black, sb + 60, sbw)
            mong.DrawString(simo(i), fnts, Brushes.Black, sb + 60 + sdis1, sbw)
        Next
        PictureBox1.Image = monimg
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim msg As String
        Dim msg1 As String
        Dim msg2 As String
        Dim sb As Integer
        Dim sbw As Integer
        Dim sis As Integer
        Dim sis1 As String
        Dim sdis As Integer
        Dim siss As Integer
        Dim sdis2 As Integer

        msg = "答え 近似値の範囲"
        mong.DrawString(msg, fnt, Brushes.Red, 200, 50)
        msg = "誤差の絶対値"
        mong.DrawString(msg, fnt, Brushes.Red, 580, 50)

        sb = 250

        For i As Integer = 1 To 10
            msg1 = monmo1(i) & "×10"
            msg2 = monmo2(i) & "×10"
            sdis = msg1.Length * 10 + 22
            ' siss adds 5 pixels per exponent character after the lower bound, and the extra 53 in
            ' sdis2 leaves room for the "≦a＜" drawn before the upper bound.
            siss = simo(i).Length * 5
            sdis2 = msg2.Length * 10 + 22 + 53
            sbw = (i - 1) * 40 + 90
            mong.DrawString(msg1, fnt, Brushes.Black, sb, sbw)
            mong.DrawString(simo(i), fnts, Brushes.Black, sb + sdis, sbw)
            mong.DrawString("≦a＜" + msg2, fnt, Brushes.Black, sb + sdis + siss, sbw)
            mong.DrawString(simo(i), fnts, Brushes.Black, sb + sdis + siss + sdis2, sbw)
            ' The error bound is half a unit in the last significant place, 5×10^(sisu − keta −
            ' 1): for keta 2 and sisu 3 the exponent is 0, so only 5 is drawn.
            sis = -1 * keta(i) - 1 + sisu(i)
            msg = "5×10"
            sis1 = sis.ToString
            If sis = 0 Then
                msg = "5"
                sis1 = ""
            End If
            ' An exponent of 1 is drawn as 5×10 without a superscript, as simo does for the
            ' question; for example, keta 0 with sisu 2 means 7×10², whose error bound is 50.
            If sis = 1 Then
                msg = "5×10"
                sis1 = ""
            End If
            sdis = msg.Length * 10 + 22
            mong.DrawString(msg, fnt, Brushes.Black, 580, sbw)
            mong.DrawString(sis1, fnts, Brushes.Black, 580 + sdis, sbw)
        Next
        PictureBox1.Image = monimg
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Form87.Close()
        Form87.Show()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim pd As New PrintDocument
        AddHandler pd.PrintPage, AddressOf pd_PrintPage
        Dim dlg As New PrintDialog
        dlg.Document = pd
        If dlg.ShowDialog = DialogResult.OK Then
            pd.Print()
        End If
    End Sub
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Dim rect As New Rectangle
        'ページ全体のサイズを取得する e.MarginBounds。ページ範囲を e.PageBounds
        rect = e.MarginBounds
        ' Only the top half of the margin area is used, so the wide 780×520 image is not stretched
        ' to the full page height.
        rect.Height = rect.Height / 2
        e.Graphics.DrawImage(monimg, rect)
        e.HasMorePages = False
    End Sub
End Class
