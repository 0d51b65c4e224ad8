''' <summary>
''' Prints the picture box image on one page and, when the picture is clicked, offers to copy that
''' image to the clipboard. The print button wires a PrintDocument to the PrintPage handler, then
''' shows the print dialog and the page setup dialog on that same document before printing.
''' </summary>
Public Class Form94
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim pd As New Printing.PrintDocument
        AddHandler pd.PrintPage, AddressOf pd_PrintPage

        Dim pdi As New PrintDialog
        pdi.Document = pd
        Dim pds As New PageSetupDialog
        pds.Document = pd
        ' Margins are in hundredths of an inch, so 150 is 1.5 inches per side; the setup dialog
        ' edits the document's own page settings and so opens showing these values.
        pds.PageSettings.Margins.Top = 150
        pds.PageSettings.Margins.Bottom = 150
        pds.PageSettings.Margins.Right = 150
        pds.PageSettings.Margins.Left = 150

        If pdi.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If pds.ShowDialog() = Windows.Forms.DialogResult.OK Then
                pd.Print()
            End If
        End If

    End Sub

    Private Sub pd_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim m As Rectangle = e.MarginBounds
        '余白を考慮した描画範囲
        e.Graphics.DrawImage(PictureBox1.Image, m)
        ' False ends the print job after this single page.
        e.HasMorePages = False


    End Sub

    Private Sub PictureBox1_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseClick
        '「はい」が選択されたとき

        Dim result As DialogResult = MessageBox.Show(
                "クリックボードにコピーしますか？", "",
                 MessageBoxButtons.YesNo,
                 MessageBoxIcon.Information)

        If result = System.Windows.Forms.DialogResult.Yes Then
            With PictureBox1
                If PictureBox1.Image IsNot Nothing Then
                    'ディスプレイの関係上、サイズがかわることがある
                    Clipboard.SetDataObject(PictureBox1.Image, True)
                End If
            End With
            MessageBox.Show("クリックボードにコピーしました。")
        End If
    End Sub
End Class
