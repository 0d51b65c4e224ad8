Public Class Form32
    ''' <summary>
    ''' Copies Form31's four graphs into bitmaps of this window. It must copy here: Form31 draws
    ''' its other tables' graphs into the same img0..img3.
    ''' </summary>
    Private Sub Form32_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PictureBox1.Image = utusi(Form31.img0)
        PictureBox2.Image = utusi(Form31.img1)
        PictureBox3.Image = utusi(Form31.img2)
        PictureBox4.Image = utusi(Form31.img3)
    End Sub

    ' Scales the 500×500 drawing to 400×350 as Form44 does, so the 400×300 bitmap holds the graph.
    ' Form22, Form23 and Form33 to Form36 copy their graphs with it too.
    Public Shared Function utusi(moto As Bitmap) As Bitmap
        Dim bmp As New Bitmap(400, 300)
        Dim g2 As Graphics = Graphics.FromImage(bmp)
        g2.DrawImage(moto, 0, 0, 400, 350)
        Return bmp
    End Function

    Private Sub PictureBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseClick, PictureBox2.MouseClick, PictureBox3.MouseClick, PictureBox4.MouseClick
        Dim result As DialogResult

        result = MessageBox.Show("クリックボードにコピーしますか？",
            "", MessageBoxButtons.YesNo, MessageBoxIcon.Information)

        If result = DialogResult.Yes Then
            '画像をクリップボードに格納
            With CType(sender, PictureBox)
                If Not .Image Is Nothing Then
                    Clipboard.SetDataObject(.Image, True)
                End If
            End With
            MessageBox.Show("クリックボードにコピーしました。")
        End If
    End Sub
End Class
