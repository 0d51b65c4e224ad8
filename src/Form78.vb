' Prints or copies the image in PictureBox1. Button1 runs a printer dialog and then a page setup
' dialog, after which pd_PrintPage draws the picture over the page's margin area. Clicking the
' picture offers a clipboard copy.
Option Strict On
Imports System.Drawing.Printing
Public Class Form78

    ''' <summary>
    ''' The page is printed landscape. Printing runs only if both the printer dialog and the page
    ''' setup dialog return OK.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' PrintDocumentオブジェクトの作成
        Dim pd As New PrintDocument()

        'PrintPageイベントハンドラの追加
        AddHandler pd.PrintPage, AddressOf pd_PrintPage

        '印刷ページを横向きにする
        pd.DefaultPageSettings.Landscape = True

        'PrintDialogの作成
        '印刷するプリンタを選択するダイアログボックスを作成する
        Dim pdlg As New PrintDialog()
        pdlg.Document = pd

        'PageSetupDialogの作成
        'ページ設定ダイアログボックス
        Dim psdlg As New PageSetupDialog()
        psdlg.Document = pd
        'ページの余白を指定
        psdlg.PageSettings.Margins.Top = 150
        psdlg.PageSettings.Margins.Bottom = 150
        psdlg.PageSettings.Margins.Right = 150
        psdlg.PageSettings.Margins.Left = 150

        If pdlg.ShowDialog() = DialogResult.OK Then
            If psdlg.ShowDialog() = DialogResult.OK Then
                '印刷の実行
                pd.Print()
            End If
        End If
    End Sub

    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
        '印刷領域を取得
        Dim bounds As Rectangle = e.MarginBounds
        '画像を描く
        e.Graphics.DrawImage(PictureBox1.Image, bounds)

        '印刷するページがまだある場合はTrue
        '印刷されるとイベントが再発生する
        e.HasMorePages = False
    End Sub

    Private Sub PictureBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseClick
        Dim r As DialogResult

        r = MessageBox.Show("クリックボードにコピーしますか？", "",
        MessageBoxButtons.YesNo, MessageBoxIcon.Information)

        If r = System.Windows.Forms.DialogResult.Yes Then
            With Me.PictureBox1
                If Not (.Image Is Nothing) Then
                    ' True keeps the copy on the clipboard after the program exits. The
                    ' confirmation follows even when no image is set.
                    Clipboard.SetDataObject(.Image, True)
                End If
            End With
            MessageBox.Show("クリックボードにコピーしました。")
        End If
    End Sub
End Class
