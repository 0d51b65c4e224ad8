' Draws a box plot of the data held on Form75 into a bitmap and shows it in PictureBox1, with one
' box per item and the means marked in red and joined by a red line. Load reads da, title, qnum
' and two label captions from Form75, so that form must have filled them before this one opens.
' Clicking the picture offers to copy the drawn image to the clipboard. Button1 and the closing of
' this form open and close Form79.
Option Strict On
Public Class Form76
    Private Sub Form76_Load(sender As Object, e As EventArgs) Handles Me.Load
        Const skip As Integer = 90
        Const sxmin As Integer = 50
        Dim bmp As New Bitmap(1400, 590)
        Dim g As Graphics = Graphics.FromImage(bmp)
        Dim pen1 As New Pen(Color.Black, 1)
        Dim pen2 As New Pen(Color.PaleTurquoise, 1)
        Dim pen3 As New Pen(Color.PaleTurquoise, 2)
        Dim pen4 As New Pen(Color.Red, 1)
        Dim pen5 As New Pen(Color.Black, 2)
        Dim fnt As New Font("MS UI Gothic ", 8)

        Dim da(14, 7) As Integer 'データ
        Dim title(14) As String  '項目
        Dim qnum As Integer      'データ数

        Label1.Text = "赤い線は" + Form75.Label70.Text + "を表している。"
        Label2.Text = Form75.Label9.Text + "のデータ"

        ' The arrays declared above are replaced by Form75's. Only rows 1 to qnum and columns 1 to
        ' 6 of da, and items 1 to qnum of title, are read.
        da = Form75.da
        title = Form75.title
        qnum = Form75.qnum

        ' Twelve items are labelled as months and any other count as years. With the 90-pixel step
        ' the last box centre sits at x = 1100 for 12 items and at x = 1370 for 15.
        If qnum = 12 Then
            'データ数12
            'pictureBox1サイズ変更
            PictureBox1.Width = 1180
        Else
            'データ数15
            'pictureBox1サイズ変更
            PictureBox1.Width = 1379
        End If

        Dim sx As Integer = sxmin
        Dim x1, y1, x2, y2 As Integer

        ' Only the PictureBox's current size is painted white, which is why the width is set
        ' before this line.
        g.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)

        'y軸
        g.DrawLine(pen1, sx, 10, sx, 560)
        ' Gridline i lies at y = 10i + 10 and is labelled 40 − i, while a data value v is plotted
        ' at y = 410 − v. The labels therefore read in tenths of the data: v = 250 gives y = 160,
        ' which is gridline 15, labelled 25.
        For i As Integer = 0 To 55
            g.DrawLine(pen1, sx - 5, i * 10 + 10, sx, i * 10 + 10)
            If i Mod 5 = 0 Then
                g.DrawLine(pen3, sx, i * 10 + 10, sx + 1400, i * 10 + 10)
            Else
                g.DrawLine(pen2, sx, i * 10 + 10, sx + 1400, i * 10 + 10)
            End If
        Next

        For i = 0 To 55 Step 5
            g.DrawString((40 - i).ToString, fnt, Brushes.Black, sx - 25, 10 * i + 5)
        Next

        'データの表示
        For i = 1 To qnum
            sx = 110 + skip * (i - 1)
            ' Columns 1 and 2 are the whisker ends with 20-pixel caps, columns 5 and 6 the box
            ' bottom and top, column 4 the median and column 3 the mean.
            y1 = 410 - da(i, 1)
            y2 = 410 - da(i, 2)
            g.DrawLine(pen5, sx, y1, sx, y2)
            g.DrawLine(pen5, sx - 10, y1, sx + 10, y1)
            g.DrawLine(pen5, sx - 10, y2, sx + 10, y2)
            y1 = 410 - da(i, 6)
            ' The height is column 6 minus column 5, so the box has positive height only when
            ' column 6 is the larger value.
            y2 = da(i, 6) - da(i, 5)
            g.FillRectangle(Brushes.LightCyan, sx - 30, y1, 60, y2)
            g.DrawRectangle(pen5, sx - 30, y1, 60, y2)
            'メジアン
            y1 = 410 - da(i, 4)
            g.DrawLine(pen5, sx - 30, y1, sx + 30, y1)
            If qnum = 12 Then
                g.DrawString(title(i) + "月", fnt, Brushes.Black, sx - 25, 567)
            Else
                g.DrawString(title(i) + "年", fnt, Brushes.Black, sx - 25, 567)
            End If

        Next

        '平均値（赤丸点）の表示
        For i = 1 To qnum
            sx = 110 + skip * (i - 1)
            y1 = 410 - da(i, 3)
            g.FillEllipse(Brushes.Red, sx - 3, y1 - 3, 6, 6)
        Next

        '平均値（赤い直線）の表示
        For i = 1 To qnum - 1
            ' Each mean is joined to the next, giving qnum − 1 segments. With fewer than two items
            ' no line is drawn.
            x1 = 110 + skip * (i - 1)
            x2 = 110 + skip * i
            y1 = 410 - da(i, 3)
            y2 = 410 - da(i + 1, 3)
            g.DrawLine(pen4, x1, y1, x2, y2)
        Next
        ' The bitmap stays with the PictureBox and is not disposed here, while the Graphics, pens
        ' and font are released once drawing ends.
        PictureBox1.Image = bmp
        g.Dispose()
        pen1.Dispose()
        pen2.Dispose()
        pen3.Dispose()
        pen4.Dispose()
        pen5.Dispose()
        fnt.Dispose()


    End Sub
    Private Sub PictureBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseClick
        Dim r As DialogResult

        r = MessageBox.Show("クリックボードに箱ひげ図をコピーしますか？", "",
        MessageBoxButtons.YesNo, MessageBoxIcon.Information)

        If r = System.Windows.Forms.DialogResult.Yes Then
            With Me.PictureBox1
                If Not (.Image Is Nothing) Then
                    ' Passing True keeps the image on the clipboard after the program exits. The
                    ' confirmation below is shown even when there is no image.
                    Clipboard.SetDataObject(.Image, True)
                End If
            End With
            MessageBox.Show("クリックボードに箱ひげ図をコピーしました。")
        End If

    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Closing Form79 before showing it reopens it whether or not it was already open.
        Form79.Close()
        Form79.Show()
    End Sub

    Private Sub Form76_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        ' Form79 is closed together with this form.
        Form79.Close()
    End Sub
End Class
