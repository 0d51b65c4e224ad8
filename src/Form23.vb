Public Class Form23
    ''' <summary>
    ''' Keeps a copy of the width-2 (start 7) histogram that Form21 has just drawn in imga, which
    ''' Form21 redraws for each new problem.
    ''' </summary>
    Private Sub Form23_Load(sender As Object, e As EventArgs) Handles MyBase.Load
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
