''' <summary>
''' 箱ひげ図1: Button1 makes the scores as Form11 does, Button2 shows the five values and the box
''' plot, and Button3 and Button4 draw the question and answer sheets (1935x1300, landscape) shown
''' by Form95 and Form78. The drawing subs are Shared because Form71 draws with them too.
''' </summary>
Public Class Form61
    Public testlabel() As Label
    Shared rnd As New Random
    Dim kdata(41) As Integer
    Dim num As Integer
    Dim jha() As Double
    Dim go() As Double
    Dim canvas As New Bitmap(880, 300)
    Dim gi As Graphics = Graphics.FromImage(canvas)
    Dim fnt As New Font("ＭＳ 明朝", 20)
    Dim fnt1 As New Font("ＭＳ Ｐゴシック", 20)
    Dim fntmg As New Font("ＭＳ Ｐゴシック", 16, FontStyle.Bold)
    Dim pen1b As New Pen(Color.Black, 1)

    ''' <summary>One score 0..10 by Form11's generator: middle values come up more often.</summary>
    Public Shared Function tokuten() As Integer
        Select Case rnd.Next(0, 5)
            Case 0
                Return rnd.Next(0, 11)
            Case 1
                Return rnd.Next(1, 10)
            Case 2
                Return rnd.Next(2, 10)
            Case 3
                Return rnd.Next(2, 9)
            Case Else
                Return rnd.Next(3, 8)
        End Select
    End Function

    ''' <summary>
    ''' A yellow label for student test, 20 per row as in Form11: test 1 at (39, top), test 21 at
    ''' (39, top + 23).
    ''' </summary>
    Public Shared Function kiiro(ByVal test As Integer, ByVal su As Integer, ByVal top As Integer) As Label
        kiiro = New Label
        kiiro.Name = test.ToString
        kiiro.Text = su.ToString
        kiiro.Size = New System.Drawing.Size(30, 20)
        kiiro.Font = New System.Drawing.Font("ＭＳ　ゴシック", 10)
        kiiro.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        kiiro.BackColor = System.Drawing.Color.Yellow
        kiiro.BorderStyle = BorderStyle.FixedSingle
        kiiro.Location = New Point(((test - 1) Mod 20 + 1) * 34 + 5, top + 23 * ((test - 1) \ 20))
    End Function

    ''' <summary>The 0-10 axis on line y: score 0 at x0, haba pixels per point.</summary>
    Public Shared Sub jiku(ByVal gg As Graphics, ByVal x0 As Integer, ByVal haba As Integer, ByVal y As Integer, ByVal fnt As Font)
        gg.DrawLine(Pens.Black, x0, y, x0 + 10 * haba, y)
        For i As Integer = 0 To 10
            gg.DrawLine(Pens.Black, x0 + i * haba, y - 5, x0 + i * haba, y + 5)
            gg.DrawString(i.ToString, fnt, Brushes.Black, x0 + i * haba - fnt.Size * i.ToString.Length / 2, y + 8)
        Next i
        gg.DrawString("(点)", fnt, Brushes.Black, x0 + 10 * haba + fnt.Size * 2, y + 8)
    End Sub

    ''' <summary>The box plot of go (最小値, 第1四分位数, 中央値, 第3四分位数, 最大値) from y to y + takasa.</summary>
    Public Shared Sub hakozu(ByVal gg As Graphics, ByVal x0 As Integer, ByVal haba As Integer, ByVal y As Integer, ByVal takasa As Integer, ByVal go() As Double)
        Dim pen As New Pen(Color.Black, 2)
        Dim p(4) As Single
        For i As Integer = 0 To 4
            p(i) = x0 + go(i) * haba
        Next i
        gg.DrawLine(pen, p(0), y + takasa \ 2, p(1), y + takasa \ 2)
        gg.DrawLine(pen, p(3), y + takasa \ 2, p(4), y + takasa \ 2)
        gg.DrawRectangle(pen, p(1), y, p(3) - p(1), takasa)
        gg.DrawLine(pen, p(2), y, p(2), y + takasa)
    End Sub

    Private Sub Form61_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Button2.Hide()
        Button3.Hide()
        Button4.Hide()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The previous problem goes first, so a rejected entry leaves no problem on screen.
        If testlabel IsNot Nothing Then
            For test As Integer = 1 To testlabel.Length - 1
                Me.Controls.Remove(testlabel(test))
            Next test
        End If
        Label16.Text = ""
        Label17.Text = ""
        Label18.Text = ""
        PictureBox1.Image = Nothing
        Button2.Hide()
        Button3.Hide()
        Button4.Hide()
        If Not Int32.TryParse(TextBox1.Text, num) OrElse num < 10 Or 40 < num Then
            MessageBox.Show("入力値は，10以上，40以下にして下さい。")
            TextBox1.Text = ""
            Exit Sub
        End If
        Label16.Text = "下図は，" & num & "人の得点を表している。" & Chr(13) & "最小値，第1四分位数，中央値，第3四分位数，最大値を求め，箱ひげ図をかきなさい。"
        ReDim testlabel(num)
        For test As Integer = 1 To num
            kdata(test) = tokuten()
            testlabel(test) = kiiro(test, kdata(test), 83)
            Me.Controls.Add(testlabel(test))
        Next test
        Button2.Show()
        Button3.Show()
        Button4.Show()
    End Sub

    ''' <summary>jha(1..num) is the sorted scores and go their five values.</summary>
    Sub kotae()
        ReDim jha(num)
        For i As Integer = 1 To num
            jha(i) = kdata(i)
        Next i
        Array.Sort(jha, 1, num)
        go = gosuu(jha, num)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        kotae()
        Label17.Text = "昇順    " & String.Join(",", jha.Skip(1))
        Label18.Text = "最小値 " & go(0) & "　第1四分位数 " & go(1) & "　中央値 " & go(2) & "　第3四分位数 " & go(3) & "　最大値 " & go(4)
        gi.FillRectangle(Brushes.White, 0, 0, canvas.Width, canvas.Height)
        hakozu(gi, 40, 76, 70, 80, go)
        jiku(gi, 40, 76, 210, fntmg)
        PictureBox1.Image = canvas
    End Sub

    ''' <summary>The question sheet, with the answers in red when kaitou is True.</summary>
    Function insatsu(ByVal kaitou As Boolean) As Bitmap
        Dim img As New Bitmap(1935, 1300)
        Dim g As Graphics = Graphics.FromImage(img)
        Dim namae() As String = {"最小値", "第1四分位数", "中央値", "第3四分位数", "最大値"}
        kotae()
        g.FillRectangle(Brushes.White, 0, 0, img.Width, img.Height)
        g.DrawString("問　下の表は，" & num & "人の得点を表している。次の問いに答えなさい。", fnt, Brushes.Black, 100, 50)
        For i As Integer = 1 To num
            Dim x As Integer = 100 + ((i - 1) Mod 20 + 1) * 70
            Dim y As Integer = 130 + ((i - 1) \ 20) * 60
            g.DrawRectangle(pen1b, x, y, 60, 45)
            g.DrawString(kdata(i).ToString, fnt1, Brushes.Black, x + If(kdata(i) < 10, 17, 5), y + 6)
        Next i
        g.DrawString("(1)　得点を小さい順に並べなさい。", fnt, Brushes.Black, 100, 300)
        g.DrawString("(2)　最小値，第1四分位数，中央値，第3四分位数，最大値を求めなさい。", fnt, Brushes.Black, 100, 460)
        For k As Integer = 0 To 4
            g.DrawString(namae(k), fnt, Brushes.Black, 150 + 340 * k, 530)
        Next k
        g.DrawString("(3)　箱ひげ図をかきなさい。", fnt, Brushes.Black, 100, 650)
        jiku(g, 200, 150, 1100, fnt1)
        If kaitou Then
            g.DrawString(String.Join(",", jha.Skip(1)), fnt, Brushes.Red, 150, 370)
            For k As Integer = 0 To 4
                g.DrawString(go(k).ToString, fnt, Brushes.Red, 150 + 340 * k + 180, 530)
            Next k
            hakozu(g, 200, 150, 880, 120, go)
        End If
        Return img
    End Function

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Form95.Close()
        Form95.Show()
        Form95.PictureBox1.Image = insatsu(False)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Form78.Close()
        Form78.Show()
        Form78.PictureBox1.Image = insatsu(True)
    End Sub

    Private Sub TextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        'テキストボックスに入力できる文字を"0"～"9"、バックスペースとする
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso e.KeyChar <> ControlChars.Back Then
            'キー入力を無効にする
            e.Handled = True
        End If
    End Sub
End Class
