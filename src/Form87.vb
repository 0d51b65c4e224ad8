' Renders a worksheet of ten rounding questions onto a form-level bitmap, with their answers below
' them, using arrays read from Form85. The same bitmap is shown in PictureBox1, stretched onto the
' printed page by pd_PrintPage, and copied to the clipboard on request. It must therefore stay
' alive until FormClosed disposes it together with its Graphics.
Imports System.Drawing.Printing
Public Class Form87
    ''' <summary>
    ''' Every layout coordinate in Form87_Load is multiplied by p = 2 so that it fills this 1560 by
    ''' 2080 canvas.
    ''' </summary>
    Dim monimg As New Bitmap(1560, 2080)
    Dim mong As Graphics = Graphics.FromImage(monimg)
    Dim fnt As New Font("ＭＳ Ｐゴシック", 32)
    Dim fnts As New Font("ＭＳ Ｐゴシック", 16)
    Private Sub Form87_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim tt As String
        Dim i, os, x, y, xm, er, n As Integer
        Dim r(10) As Integer
        Dim z As Integer
        Dim k(10), s(10) As Integer
        Dim m(10), mh1(10), mh2(10), mh(10) As String
        Dim mm As String
        Dim p As Integer
        p = 2
        ' The ten rows use indexes 1 to 10 of each array, and index 0 is never read.
        m = Form85.monmo
        mh1 = Form85.monmo1
        mh2 = Form85.monmo2
        k = Form85.keta
        s = Form85.sisu
        mh = Form85.simo
        mm = "四捨五入して次の値を得たとき，近似値の範囲と誤差の絶対値を答えなさい。"
        mong.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        mong.DrawString(mm, fnt, Brushes.Black, 20 * p, 20 * p)
        mong.DrawString("(真の値をaとする)", fnt, Brushes.Black, 20 * p, 40 * p)
        For i = 1 To 10
            x = 40 * p
            mm = m(i) & "×10"
            y = (i - 1) * 40 * p + 90 * p
            ' xm places the small exponent just after the "×10" text, estimating 10 layout units
            ' per character plus a 16-unit gap.
            xm = mm.Length * 10 * p + (r(i) + 16) * p
            mong.DrawString("(" & i.ToString & ")", fnt, Brushes.Black, x, y)
            mong.DrawString(mm, fnt, Brushes.Black, x + 60 * p, y)
            mong.DrawString(mh(i), fnts, Brushes.Black, x + 60 * p + xm, y)
        Next
        ' os = 1040 moves the answer block below the questions, whose last row starts at
        ' ((10-1)*40+90)*2 = 900.
        os = 520 * p
        mm = "答え 近似値の範囲"
        mong.DrawString(mm, fnt, Brushes.Red, 200 * p, 50 + os)
        mm = "誤差の絶対値"
        mong.DrawString(mm, fnt, Brushes.Red, 580 * p, 50 + os)

        x = 200 * p
        For i = 1 To 10
            tt = mh1(i) & "×10"
            mm = mh2(i) & "×10"
            ' Each answer row is drawn as lower bound, exponent, "≦a＜", upper bound and exponent,
            ' and every piece is offset by the widths estimated before it.
            xm = (tt.Length * 10 + 16) * p
            n = mh(i).Length * 5 * p
            ' er steps past "≦a＜" and the upper bound so that the second exponent follows them,
            ' and the extra 53 units allow for the three prefix characters.
            er = (mm.Length * 10 + 16 + 53) * p
            y = ((i - 1) * 40 + 90) * p
            mong.DrawString("(" & i.ToString & ")", fnt, Brushes.Black, x - 80 * p, y + os)
            mong.DrawString(tt, fnt, Brushes.Black, x, y + os)
            mong.DrawString(mh(i), fnts, Brushes.Black, x + xm, y + os)
            mong.DrawString("≦a＜" & mm, fnt, Brushes.Black, x + xm + n, y + os)
            mong.DrawString(mh(i), fnts, Brushes.Black, x + xm + n + er, y + os)
            ' z is the exponent of the error bound 5×10^z. For example, k(i) = 3 and s(i) = 2 give
            ' z = -3 - 1 + 2 = -2, which is drawn as "5×10" with a small "-2".
            z = -1 * k(i) - 1 + s(i)
            tt = "5×10"
            mm = z.ToString
            ' When z is 0 the bound is a plain 5, and when z is 1 it is "5×10" with no exponent.
            ' An empty mm makes er zero, so "以下" follows the number directly.
            If z = 0 Then
                tt = "5"
                mm = ""
            End If
            If z = 1 Then
                tt = "5×10"
                mm = ""
            End If
            xm = (tt.Length * 10 + 16) * p
            er = mm.Length * 5 * p
            mong.DrawString(tt, fnt, Brushes.Black, 580 * p, y + os)
            mong.DrawString(mm, fnts, Brushes.Black, 580 * p + xm, y + os)
            mong.DrawString("以下", fnt, Brushes.Black, 580 * p + xm + er, y + os)
        Next
        PictureBox1.Image = monimg
    End Sub

    ''' <summary>
    ''' Draws the whole bitmap stretched into the margin rectangle and reports a single page.
    ''' </summary>
    Private Sub pd_PrintPage(sender As Object, e As PrintPageEventArgs)
        Dim marginBounds As Rectangle = e.MarginBounds

        e.Graphics.DrawImage(monimg, marginBounds)
        e.HasMorePages = False
    End Sub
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
        ' Margins are in hundredths of an inch, so 150 gives 1.5-inch margins on each side before
        ' the page setup dialog opens.
        psdlg.PageSettings.Margins.Top = 150
        psdlg.PageSettings.Margins.Bottom = 150
        psdlg.PageSettings.Margins.Right = 150

        psdlg.PageSettings.Margins.Left = 150
        ' Printing happens only when both dialogs return OK, and the form closes afterwards in
        ' every case.
        If pdlg.ShowDialog() = DialogResult.OK Then
            If psdlg.ShowDialog() = DialogResult.OK Then

                pd.Print()
            End If
        End If
        Me.Close()

    End Sub
    Private Sub Form87_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        mong.Dispose()
        monimg.Dispose()
    End Sub
    Private Sub PictureBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseClick
        'メッセージボックスを表示する
        Dim result As DialogResult = MessageBox.Show("クリックボードにコピーしますか？", "",
            MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk)

        '戻り値によって処理を分岐

        If (result = System.Windows.Forms.DialogResult.Yes) Then
            With PictureBox1
                If Not (.Image Is Nothing) Then
                    ' Passing True leaves the image on the clipboard after the application exits.
                    Clipboard.SetDataObject(.Image, True)
                End If
            End With
            MessageBox.Show("クリックボードにコピーしました。")
        End If
    End Sub
End Class
