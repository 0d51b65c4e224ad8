' Builds a ten-question worksheet on approximate values when the form loads and shows it in
' PictureBox1. The numbers come from the mon and keta arrays of Form80, and the worksheet is drawn
' into a 1560×2080 bitmap. The print handler stretches that same bitmap onto the page, and
' clicking the picture copies it to the clipboard. Every coordinate is multiplied by ren = 2 to
' suit the large bitmap.
Imports System.Drawing.Printing

Public Class Form82
    Dim monimg As New System.Drawing.Bitmap(1560, 2080)
    Dim mong As Graphics = Graphics.FromImage(monimg)
    Dim fnt As Font = New Font("ＭＳ Ｐゴシック", 32)

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim ppd As PrintDocument = New PrintDocument()
        AddHandler ppd.PrintPage, AddressOf Me.pd_PrintPage
        Dim ppd_dlg As PrintDialog = New PrintDialog()
        ppd_dlg.Document = ppd
        Dim pgdlg As PageSetupDialog = New PageSetupDialog
        pgdlg.Document = ppd

        ' Margins are in hundredths of an inch, so 150 is 1.5 inches. They are set before the page
        ' setup dialog opens so that it shows them as its defaults.
        pgdlg.PageSettings.Margins.Top = 150
        pgdlg.PageSettings.Margins.Bottom = 150
        pgdlg.PageSettings.Margins.Right = 150
        pgdlg.PageSettings.Margins.Left = 150
        If ppd_dlg.ShowDialog() = DialogResult.OK Then
            If (pgdlg.ShowDialog() = DialogResult.OK) Then
                ppd.Print()
            End If
        End If
        ' The form closes whether or not printing happened, including when either dialog is
        ' cancelled.
        Me.Close()
    End Sub

    Private Sub Form82_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim mon(10) As Integer
        Dim keta(10) As Integer
        Dim nanad(10) As Integer
        Dim hani(10) As Integer
        Dim mojij, moji As String
        Dim mojix As Integer
        Dim y As Integer
        Dim ren As Integer = 2
        ' These assignments take Form80's arrays themselves. Index 0 is ignored and questions use
        ' indexes 1 to 10.
        mon = Form80.mon
        keta = Form80.keta
        mojij = "真の値をaとしたとき，下の近似値の範囲と誤差の絶対値を答えなさい。"
        mong.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        mong.DrawString(mojij, fnt, Brushes.Black, 20 * ren, 20 * ren)
        mojix = 40 * ren
        For n = 1 To 10
            moji = (mon(n) / keta(n)).ToString
            y = (n - 1) * 40 + 80
            y = y * ren
            mong.DrawString("(" & n.ToString & ")", fnt, Brushes.Black, mojix, y)
            mong.DrawString(moji, fnt, Brushes.Black, mojix + 60 * ren, y)
        Next
        mojij = "答え 近似値の範囲　　　　　　　　　　　 誤差の絶対値"
        mong.DrawString(mojij, fnt, Brushes.Red, 200 * ren, 580 * ren)

        mojix = 250 * ren
        For n = 1 To 10
            Dim mojin, mojis As String
            ' The lower bound equals (mon − 0.5) / keta and the upper bound (mon + 0.5) / keta.
            ' With mon 123 and keta 10, the question shows 12.3 and the answer reads
            ' 12.25≦a＜12.35.
            mojin = (((mon(n) - 1) * 10 + 5) / keta(n) / 10).ToString
            mojis = ((mon(n) * 10 + 5) / keta(n) / 10).ToString
            ' Answer rows reuse the question spacing shifted down by 540 and then doubled. Answer
            ' 1 lands at y 1240 and answer 10 at 1960, below the red heading at 1160 and inside
            ' the bitmap.
            y = (n - 1) * 40 + 80 + 540
            y = y * ren
            mong.DrawString("(" & n.ToString & ")", fnt, Brushes.Black, mojix - 50 * ren, y)
            mong.DrawString(mojin & "≦a＜" & mojis, fnt, Brushes.Black, mojix, y)
            ' The error bound is half a unit of the last digit, 0.5 / keta; keta 10 gives 0.05.
            moji = (5 / keta(n) / 10).ToString
            mong.DrawString(moji & "以下", fnt, Brushes.Black, mojix + 300 * ren, y)
        Next

        PictureBox1.Image = monimg
    End Sub
    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)

        Dim rect As Rectangle = e.MarginBounds

        ' The whole bitmap is scaled into the margin rectangle, so the printed size follows the
        ' page and its margins.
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
