''' <summary>
''' Draws a bar chart of the class counts from Form41 into PictureBox1, and a click on the picture
''' offers to copy it to the clipboard. Load works on a 500 by 500 bitmap, then scales it into the
''' 400 by 300 image that the picture box keeps.
''' </summary>
Public Class Form44
    Private Sub Form44_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim akaisi, ahaba As Integer
        Dim adak(30) As Integer
        Dim tani As String
        Dim hl As Integer  '横の目盛り数

        akaisi = Form41.akaisi
        ahaba = Form41.ahaba
        hl = Form41.ak1
        adak = Form41.adak
        tani = Form41.tani

        '横長の四角形(PictureBox)の座標の設定
        '横長の四角形の左上の座標は'(50,50),横長の四角形のサイズは(400,300)

        Dim hmax As Integer = 400 / (hl + 2)  '横の目盛り幅
        Dim v_aa As Single = 0
        For i = 0 To hl
            If adak(i) > v_aa Then
                v_aa = adak(i)
            End If
        Next
        ' Two spare count steps stay above the tallest bar, so a largest count of 8 gives 300 / 10
        ' = 30 pixels per count.
        Dim dmax As Integer = 300 / (v_aa + 2)  '縦の目盛り幅
        '表示グラフの開始点をセット

        Dim pos1 As Integer = (400 - hl * hmax) / 2 + 5
        '描画領域とPenの定義
        Dim p1A As Pen = New Pen(Color.Cyan, 2)
        Dim p2A As Pen = New Pen(Color.Cyan, 1)
        Dim bm As Bitmap = New Bitmap(500, 500)
        Dim g As Graphics = Graphics.FromImage(bm)
        Dim p3 As Pen = New Pen(Color.Black, 2)
        Dim F As Font = New Font("ＭＳ Ｐゴシック", 10)
        Dim bmp As New Bitmap(400, 300)
        Dim g2 As Graphics = Graphics.FromImage(bmp)

        '目盛りの振り値の印刷
        g.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g.DrawString("度数", F, Brushes.Black, 10, 20)
        g.DrawString("(" + tani + ")", F, Brushes.Black, 460, 370)
        For i = 1 To hl + 1
            g.DrawString((ahaba * i + akaisi - ahaba).ToString, F, Brushes.Black, pos1 + i * hmax, 355)
        Next

        For i = 1 To v_aa + 1
            g.DrawLine(p2A, 50, 350 - i * dmax, 450, 350 - i * dmax)
        Next

        ' Only even counts are labelled, and one-digit numbers move 5 pixels right so they end
        ' where two-digit ones do.
        For i = 2 To v_aa + 1 Step 2
            If i.ToString.Length < 2 Then
                g.DrawString(i.ToString, F, Brushes.Black, 35, 350 - i * dmax - 5)
            Else
                g.DrawString(i.ToString, F, Brushes.Black, 30, 350 - i * dmax - 5)
            End If
        Next

        ' The bars rise from the baseline y = 350. With hl = 4, hmax is 67 and pos1 is (400 - 268)
        ' / 2 + 5 = 71, so bar 0 starts at x = 76.
        For i = 0 To hl
            g.FillRectangle(Brushes.LemonChiffon, pos1 + i * hmax + 5, 350 - adak(i) * dmax, hmax, adak(i) * dmax)
            g.DrawRectangle(p3, pos1 + i * hmax + 5, 350 - adak(i) * dmax, hmax, adak(i) * dmax)
        Next

        g.DrawRectangle(p1A, 50, 50, 400, 300)
        ' The scaling is 0.8 across and 0.7 down, so the top 400 rows, which hold the whole
        ' drawing, map into 280 of the 300 target rows.
        g2.DrawImage(bm, 0, 0, 400, 350)
        PictureBox1.Image = bmp
        ' bmp stays alive because the picture box shows it, while the working bitmap and drawing
        ' tools are released.
        p1A.Dispose()
        p2A.Dispose()
        g.Dispose()
        bm.Dispose()
        p3.Dispose()
        F.Dispose()
        g2.Dispose()
    End Sub


    Private Sub PictureBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseClick
        Dim result As DialogResult

        result = MessageBox.Show("クリックボードにコピーしますか？",
            "", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

        If result = DialogResult.Yes Then
            '画像をクリップボードに格納
            With PictureBox1
                If Not .Image Is Nothing Then
                    ' Passing True keeps the image on the clipboard after the program exits.
                    Clipboard.SetDataObject(.Image, True)
                End If
            End With
            MessageBox.Show("クリックボードにコピーしました。")
        End If
    End Sub
End Class
