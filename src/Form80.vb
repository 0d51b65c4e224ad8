''' <summary>
''' Makes a drill of ten random approximate values, each asking for the range of the true value a
''' and the absolute error, and shows it in PictureBox1. Button1 sets mon and keta and draws the
''' problem on monimg. Button2 writes the answers onto that same bitmap, so the answers always
''' belong to the last problem drawn. Printing and the clipboard copy both use this bitmap, and
''' Buttons 2 to 4 stay hidden until Button1 has run once.
''' </summary>
Public Class Form80
    ''' <summary>
    ''' The one 780x520 bitmap that both buttons draw on, the print page scales and PictureBox1
    ''' shows; mong draws into it for the life of the form.
    ''' </summary>
    Dim monimg As New System.Drawing.Bitmap(780, 520)
    Dim mong As Graphics = Graphics.FromImage(monimg)
    Dim fnt As Font = New Font("ＭＳ Ｐゴシック", 16, FontStyle.Bold)
    ''' <summary>
    ''' Items 1 to 10; the value shown is mon / keta, keta being 1, 10, 100 or 1000. Form82 reads both.
    ''' </summary>
    Public mon(10), keta(10) As Integer
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim moji As String
        Dim x As Integer
        Dim y As Integer
        Dim rnd As New Random
        ' Buttons 2 to 4 are found by name: Button2 draws the answers, Button3 prints and Button4
        ' opens Form82.
        For n = 2 To 4
            Me.Controls("Button" & n).Show()
        Next
        For n = 1 To 10
            ' 11 to 9999, never ending in 0, so the value shows the last digit its range rests on.
            mon(n) = rnd.Next(1, 1000) * 10 + rnd.Next(1, 10)
            ' rnd.Next(0, 4) returns 0 to 3, so each of the four keta is equally likely; mon 4567
            ' with keta 100 is shown as 45.67.
            Select Case rnd.Next(0, 4)
                Case 0
                    keta(n) = 1
                Case 1
                    keta(n) = 10
                Case 2
                    keta(n) = 100
                Case 3
                    keta(n) = 1000
            End Select
        Next

        ' Whitens the bitmap only as far as PictureBox1's width and height, then draws the heading
        ' and the ten values over it.
        mong.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        moji = "真の値をaとしたとき，下の近似値の範囲と誤差の絶対値を答えなさい。"
        mong.DrawString(moji, fnt, Brushes.Black, 20, 20)
        x = 40
        For n = 1 To 10
            ' Integer / Integer gives a Double here, so mon 11 with keta 1000 prints as 0.011.
            moji = (mon(n) / keta(n)).ToString
            y = (n - 1) * 40 + 80
            mong.DrawString("(" & n.ToString & ")", fnt, Brushes.Black, x, y)
            mong.DrawString(moji, fnt, Brushes.Black, x + 60, y)
        Next
        PictureBox1.Image = monimg
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim x, y As Integer
        Dim moji As String
        moji = "答え 近似値の範囲"
        ' The answers are drawn over the problem without clearing it, so the questions stay on the
        ' sheet beside them.
        mong.DrawString(moji, fnt, Brushes.Red, 200, 50)
        moji = "誤差の絶対値"
        mong.DrawString(moji, fnt, Brushes.Red, 550, 50)
        x = 250
        For n = 1 To 10
            Dim mojin, mojis As String
            ' The same formulas as Form82: mon 123, keta 10 gives 12.25≦a＜12.35 and 0.05.
            mojin = (((mon(n) - 1) * 10 + 5) / keta(n) / 10).ToString
            mojis = ((mon(n) * 10 + 5) / keta(n) / 10).ToString
            y = (n - 1) * 40 + 80
            mong.DrawString(mojin & "≦a＜" & mojis, fnt, Brushes.Black, x, y)
            ' The error bound is half a unit of the last shown digit: keta 100 gives 5 / 100 / 10
            ' = 0.005.
            moji = (5 / keta(n) / 10).ToString
            mong.DrawString(moji & "以下", fnt, Brushes.Black, x + 300, y)
        Next
        PictureBox1.Image = monimg
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Form82.Close()
        Form82.Show()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Form86.Close()
        Form86.Show()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim ppd As New Drawing.Printing.PrintDocument
        ' pd_PrintPage prints monimg as it is at that moment, with or without the answers.
        AddHandler ppd.PrintPage, AddressOf Me.pd_PrintPage
        Dim ppd_dlg As New PrintDialog
        ppd_dlg.Document = ppd
        If ppd_dlg.ShowDialog() = DialogResult.OK Then
            ppd.Print()
        End If
    End Sub

    Private Sub Form80_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Answers and printing need a problem first.
        For n = 2 To 4
            Me.Controls("Button" & n).Hide()
        Next
    End Sub

    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As Drawing.Printing.PrintPageEventArgs)
        Dim rect As Rectangle = e.MarginBounds
        ' The sheet fills the upper half of the printable area.
        rect.Height = rect.Height / 2
        ' DrawImage stretches the 780x520 bitmap to fit the halved margin rectangle.
        e.Graphics.DrawImage(monimg, rect)
        e.HasMorePages = False
    End Sub

    Private Sub PictureBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseClick
        'メッセージボックスを表示する
        Dim result As DialogResult = _
            MessageBox.Show("クリックボードにコピーしますか？", _
                            "", _
                            MessageBoxButtons.YesNo, _
                            MessageBoxIcon.Asterisk)

        If result = DialogResult.Yes Then
            'PictureBox1のイメージをクリップボードにコピーする
            With PictureBox1
                If .Image IsNot Nothing Then
                    ' Passing True keeps the image on the clipboard after the program exits.
                    Clipboard.SetDataObject(.Image, True)
                End If
            End With
            MessageBox.Show("クリックボードにコピーしました。")
        End If
    End Sub
End Class
