Public Class Form23
    ''' <summary>
    ''' Keeps a copy of the width-2 (start 7) histogram that Form21 has just drawn in imga, which
    ''' Form21 redraws for each new problem.
    ''' </summary>
    Private Sub Form23_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim bmp As New Bitmap(400, 300)
        Dim g2 As Graphics = Graphics.FromImage(bmp)

        ' Scales the 500×500 drawing to 400×350 as Form44 does.
        g2.DrawImage(Form21.imga, 0, 0, 400, 350)
        PictureBox1.Image = bmp
    End Sub

    Private Sub PictureBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseClick
        Dim result As DialogResult

        result = MessageBox.Show("クリックボードにコピーしますか？",
            "", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

        If result = DialogResult.Yes Then
            '画像をクリップボードに格納
            With PictureBox1
                If Not .Image Is Nothing Then
                    Clipboard.SetDataObject(.Image, True)
                End If
            End With
            MessageBox.Show("クリックボードにコピーしました。")
        End If
    End Sub
End Class
