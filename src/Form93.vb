' Prints or copies whatever image PictureBox1 currently holds. Button1 runs a print dialog and
' then a page setup dialog against one PrintDocument, and pd_PrintPage stretches the image into
' the page margins as a single page.
Imports System.Drawing.Printing
Public Class Form93
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim pd As New PrintDocument()
        AddHandler pd.PrintPage, AddressOf pd_PrintPage
        ' --------
        'PrintDialogﾀﾞｲｱﾛｸﾞを表示
        'PageSetupDialogﾀﾞｲｱﾛｸﾞを表示
        'OKボタンがクリックされた時に印刷する
        '--------
        Dim pdlg As New PrintDialog()
        pdlg.Document = pd
        Dim psdlg As New PageSetupDialog()
        psdlg.Document = pd
        ' Margins are in hundredths of an inch, so 150 sets 1.5 inches per side before the page
        ' setup dialog shows them.
        psdlg.PageSettings.Margins.Top = 150
        psdlg.PageSettings.Margins.Bottom = 150
        psdlg.PageSettings.Margins.Right = 150

        psdlg.PageSettings.Margins.Left = 150
        ' Printing happens only when both dialogs return OK.
        If pdlg.ShowDialog() = DialogResult.OK Then
            If psdlg.ShowDialog() = DialogResult.OK Then

                pd.Print()
            End If
        End If

    End Sub
    Private Sub pd_PrintPage(sender As Object, e As PrintPageEventArgs)
        Dim marginBounds As Rectangle = e.MarginBounds

        e.Graphics.DrawImage(PictureBox1.Image, marginBounds)

        e.HasMorePages = False
    End Sub
    Private Sub PictureBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseClick
        'メッセージボックスを表示する
        Dim result As DialogResult = MessageBox.Show("クリックボードにコピーしますか？", "",
            MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk)

        '戻り値によって処理を分岐

        If (result = System.Windows.Forms.DialogResult.Yes) Then
            With PictureBox1
                If Not (.Image Is Nothing) Then
                    ' Passing True keeps the image on the clipboard after the application exits.
                    Clipboard.SetDataObject(.Image, True)
                End If
            End With
            MessageBox.Show("クリックボードにコピーしました。")
        End If
    End Sub
End Class
