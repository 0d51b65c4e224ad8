Public Class Form33
    ''' <summary>
    ''' Copies Form31's four graphs into bitmaps of this window. It must copy here: Form31 draws
    ''' its other tables' graphs into the same img0..img3.
    ''' </summary>
    Private Sub Form33_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PictureBox1.Image = Form32.utusi(Form31.img0)
        PictureBox2.Image = Form32.utusi(Form31.img1)
        PictureBox3.Image = Form32.utusi(Form31.img2)
        PictureBox4.Image = Form32.utusi(Form31.img3)
    End Sub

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
