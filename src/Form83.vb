' Generates ten random integers, each with a required number of significant digits, and draws them
' as an exercise on writing numbers in scientific notation. A second button draws the rounded
' answers beside them on the same 780×520 bitmap. Button1 must run first: Load hides Buttons 2 to
' 4 and only Button1 shows them again. Button2 also reads the mon, keta and yuko arrays that
' Button1 fills. Printing and the clipboard copy both use whatever the bitmap holds at that
' moment.
Imports System.Drawing.Printing

Public Class Form83
    Public monimg As New System.Drawing.Bitmap(780, 520)
    Public mong As Graphics = Graphics.FromImage(monimg)
    Dim fnt As Font = New Font("ＭＳ Ｐゴシック", 16, FontStyle.Bold)
    Dim fnts As Font = New Font("ＭＳ Ｐゴシック", 9, FontStyle.Bold)
    ''' <summary>
    ''' These arrays are indexed 1 to 10. mon holds the number, keta its power-of-ten exponent
    ''' (digit count minus one) and yuko the requested significant digits.
    ''' </summary>
    Public mon(10) As Integer
    Public keta(10) As Integer
    Public yuko(10) As Integer
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim moji As String
        Dim x As Integer
        Dim y As Integer
        Dim rnd As New Random
        For n = 2 To 4
            Me.Controls("Button" & n).Show()
        Next
        For n = 1 To 10
            ' Random.Next excludes its upper bound, so case 0 yields 10000 to 99998, a five-digit
            ' number with keta 4. Each later case adds one digit and adds one to keta.
            Select Case rnd.Next(0, 4)
                Case 0
                    mon(n) = rnd.Next(10000, 99999)
                    keta(n) = 4
                Case 1
                    mon(n) = rnd.Next(100000, 999999)
                    keta(n) = 5
                Case 2
                    mon(n) = rnd.Next(1000000, 9999999)
                    keta(n) = 6
                Case 3
                    mon(n) = rnd.Next(10000000, 99999999)
                    keta(n) = 7
            End Select
        Next
        For n = 1 To 10
            Select Case rnd.Next(0, 3)
                Case 0
                    yuko(n) = 2
                Case 1
                    yuko(n) = 3
                Case 2
                    yuko(n) = 4
            End Select
        Next

        mong.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        moji = "下の値について，(　　)の数字を有効数字の桁として，整数部分が1桁と10の"
        mong.DrawString(moji, fnt, Brushes.Black, 20, 20)
        moji = "累乗の積の形で表しなさい。"
        mong.DrawString(moji, fnt, Brushes.Black, 20, 40)
        x = 40
        For n = 1 To 10
            moji = mon(n).ToString
            y = (n - 1) * 40 + 80
            mong.DrawString("(" & n.ToString & ")", fnt, Brushes.Black, x, y)
            mong.DrawString(moji, fnt, Brushes.Black, x + 60, y)
            mong.DrawString("(" & yuko(n).ToString & "桁)", fnt, Brushes.Black, x + 200, y)
        Next
        PictureBox1.Image = monimg
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim x, y, hani, seikei, s, beki As Integer
        Dim moji As String
        moji = "答え"
        ' Answers are drawn over the existing question image without clearing it, in a column
        ' starting at x 400.
        mong.DrawString(moji, fnt, Brushes.Red, 400, 50)
        x = 400
        For n = 1 To 10
            ' hani is the place value being rounded away. For mon 12345, keta 4 and yuko 3, hani
            ' is 10^2 = 100, seikei becomes 123 and s is 100. The mantissa then prints as 1.23
            ' with exponent 4.
            hani = 10 ^ (keta(n) - yuko(n) + 1)
            ' Exact halves round up (四捨五入): 122.5 becomes 123.
            seikei = Math.Round(mon(n) / hani, MidpointRounding.AwayFromZero)
            s = 10 ^ (yuko(n) - 1)
            beki = keta(n)
            ' 99960 to 3 digits rounds up to 1000, which is written 1.00×10 with exponent 5.
            If seikei = 10 * s Then
                seikei = s
                beki = keta(n) + 1
            End If
            y = (n - 1) * 40 + 80
            ' "F" keeps the significant trailing zeros: 120 to 3 digits is 1.20.
            mong.DrawString((seikei / s).ToString("F" & (yuko(n) - 1)) & "×10", fnt, Brushes.Black, x, y)
            Dim sen As Integer
            ' This pushes the smaller exponent past the mantissa and "×10", using 10 pixels per
            ' mantissa character plus 52. For "1.23", four characters give an offset of 92.
            sen = (seikei / s).ToString("F" & (yuko(n) - 1)).Length * 10 + 52
            mong.DrawString(beki.ToString, fnts, Brushes.Black, x + sen, y)
        Next
        PictureBox1.Image = monimg
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        ' Closing first makes Show open a fresh default instance, so that form's Load handler runs
        ' again.
        Form84.Close()
        Form84.Show()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Form86.Close()
        Form86.Show()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim ppd As PrintDocument = New PrintDocument()
        AddHandler ppd.PrintPage, AddressOf Me.pd_PrintPage
        Dim ppd_dlg As PrintDialog = New PrintDialog()
        ppd_dlg.Document = ppd
        If ppd_dlg.ShowDialog() = DialogResult.OK Then
            ppd.Print()
        End If

    End Sub
    Private Sub Form83_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        For n = 2 To 4
            Me.Controls("Button" & n).Hide()
        Next
    End Sub

    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        Dim rect As Rectangle = e.MarginBounds
        ' Only the top half of the printable area is used, at full margin width, so the bitmap is
        ' not stretched over the whole page height.
        rect.Height = rect.Height / 2
        e.Graphics.DrawImage(monimg, rect) '印刷する位置と大きさを指定
        e.HasMorePages = False

    End Sub

    Private Sub PictureBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseClick
        'メッセージボックスを表示する
        Dim result As DialogResult = _
            MessageBox.Show("クリックボードにコピーしますか？", _
                            "", _
                            MessageBoxButtons.YesNo, _
                            MessageBoxIcon.Asterisk)

        '何が選択されたか調べる
        If result = DialogResult.Yes Then
            'PictureBox1のイメージをクリップボードにコピーする
            With PictureBox1
                If .Image IsNot Nothing Then
                    ' Passing True keeps the image on the clipboard after the application exits.
                    Clipboard.SetDataObject(.Image, True)
                End If
            End With
            MessageBox.Show("クリックボードにコピーしました。")
        End If


    End Sub
End Class
