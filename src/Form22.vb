Public Class Form22
    ''' <summary>
    ''' Keeps a copy of the width-3 (start 6) histogram that Form21 has just drawn in imga. It must
    ''' copy here: right after Show, Form21 draws the width-2 one into the same imga.
    ''' </summary>
    Private Sub Form22_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        PictureBox1.Image = Form32.utusi(Form21.imga)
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
