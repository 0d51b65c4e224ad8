''' <summary>
''' Draws a box-and-whisker chart on a local bitmap from the data, titles and column count held by
''' Form75, with a red dot per column joined by red segments. The chart is shown in PictureBox1,
''' where a click can copy it to the clipboard. Button1 and closing this form both act on Form79.
''' </summary>
Public Class Form89
    Private Sub Form89_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim monimg As New Bitmap(1400, 590)
        Dim mong As Graphics = Graphics.FromImage(monimg)
        Dim p1 As New Pen(Color.Black, 1)
        Dim p2 As New Pen(Color.PaleTurquoise, 1)
        Dim p3 As New Pen(Color.PaleTurquoise, 2)
        Dim p4 As New Pen(Color.Red, 1)
        Dim p5 As New Pen(Color.Black, 2)
        Dim fnt As Font = New Font("MS UI Gothic ", 8)
        Dim t As Integer
        Dim data(14, 7), x1, x2, x3, x4, i, sx As Integer
        Dim aj(14) As String

        Label1.Text = "赤い線は" & Form75.Label70.Text & "を表している。"
        Label2.Text = Form75.Label9.Text & "のデータ"

        data = Form75.da
        aj = Form75.title
        t = Form75.qnum
        ' A count of twelve columns is labelled in months and gets a narrower picture, and any
        ' other count is labelled in years.
        If t = 12 Then
            PictureBox1.Width = 1180
        Else
            PictureBox1.Width = 1379
        End If
        sx = 50
        mong.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        mong.DrawLine(p1, sx, 10, sx, 560)


        ' Draws 56 gridlines 10 pixels apart from y 10 to y 560, with every fifth line thicker to
        ' match the numeric labels.
        For i = 0 To 55
            mong.DrawLine(p1, sx - 5, i * 10 + 10, sx, i * 10 + 10) '目盛り

            If i Mod 5 = 0 Then
                mong.DrawLine(p3, sx, i * 10 + 10, sx + 1400, i * 10 + 10)
            Else
                mong.DrawLine(p2, sx, i * 10 + 10, sx + 1400, i * 10 + 10)
            End If
        Next

        ' Line i*10+10 is labelled 40-i, so the labels run 40, 35 and so on down to -15.
        For i = 0 To 55 Step 5
            mong.DrawString((40 - i).ToString, fnt, Brushes.Black, sx - 25, i * 10 + 5)
        Next


        ' A value v is plotted at y = 410 - v, so data counts tenths of a label unit. For example,
        ' 253 lands at y 157, just above the 25 gridline at 160. Column i is centred at x = 110 +
        ' 90*(i-1), and index 0 is skipped.
        For i = 1 To t
            sx = 110 + 90 * (i - 1)
            ' Columns 1 and 2 of the data give the whisker ends, and each end is capped with a
            ' 20-pixel bar.
            x1 = 410 - data(i, 1)
            x2 = 410 - data(i, 2)
            mong.DrawLine(p5, sx, x1, sx, x2)
            mong.DrawLine(p5, sx - 10, x1, sx + 10, x1)
            mong.DrawLine(p5, sx - 10, x2, sx + 10, x2)

            x1 = 410 - data(i, 6)
            ' The box runs from column 6 at its top down to column 5, so its height is data(i,6) -
            ' data(i,5).
            x2 = data(i, 6) - data(i, 5)
            mong.FillRectangle(Brushes.LightCyan, sx - 30, x1, 60, x2)
            mong.DrawRectangle(p5, sx - 30, x1, 60, x2)

            ' Column 4 is drawn as a line across the full 60-pixel box width.
            x1 = 410 - data(i, 4)
            mong.DrawLine(p5, sx - 30, x1, sx + 30, x1)

            If t = 12 Then
                mong.DrawString(aj(i) & "月", fnt, Brushes.Black, sx - 25, 567)
            Else
                mong.DrawString(aj(i) & "年", fnt, Brushes.Black, sx - 25, 567)
            End If

        Next

        For i = 1 To t
            sx = 110 + 90 * (i - 1)
            x3 = 410 - data(i, 3)
            mong.FillEllipse(Brushes.Red, sx - 3, x3 - 3, 6, 6)
        Next


        ' Joins the column-3 dots of neighbouring columns, giving t-1 segments.
        For i = 1 To t - 1
            x1 = 110 + 90 * (i - 1)
            x2 = 110 + 90 * (i)
            x3 = 410 - data(i, 3)
            x4 = 410 - data(i + 1, 3)
            mong.DrawLine(p4, x1, x3, x2, x4)

        Next

        PictureBox1.Image = monimg
        ' The bitmap itself is kept because PictureBox1 still displays it, while the drawing tools
        ' are released.
        mong.Dispose()
        p1.Dispose()
        p2.Dispose()
        p3.Dispose()
        p4.Dispose()
        p5.Dispose()
        fnt.Dispose()
    End Sub
    Private Sub PictureBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseClick
        'メッセージボックスを表示する
        Dim result As DialogResult = MessageBox.Show("クリックボードに箱ひげ図をコピーしますか？", "",
            MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk)

        '戻り値によって処理を分岐

        If (result = System.Windows.Forms.DialogResult.Yes) Then
            With PictureBox1
                If Not (.Image Is Nothing) Then
                    Clipboard.SetDataObject(.Image, True)
                End If
            End With
            MessageBox.Show("クリックボードに箱ひげ図をコピーしました。")
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Closing and then showing reopens Form79 in a fresh state.
        Form79.Close()
        Form79.Show()
    End Sub
    Private Sub Form89_Closed(sender As Object, e As EventArgs) Handles MyBase.Closed
        Form79.Close()
    End Sub
End Class
