''' <summary>
''' 箱ひげ図2: Form61's exercise for two classes of the entered size. Button2 shows each class's five
''' values, 範囲 and 四分位範囲 and draws both box plots on one axis; Button3 and Button4 draw the
''' question and answer sheets shown by Form95 and Form78.
''' </summary>
Public Class Form71
    ''' <summary>
    ''' Labels for A組 and B組 use slots 1 to num, and slot 0 stays Nothing; Button1 removes both sets
    ''' by testlabel's length, so the two arrays are always resized together.
    ''' </summary>
    Public testlabel() As Label
    Public testlabel2() As Label
    ''' <summary>
    ''' Slots 1 to num hold the scores and slot 0 is unused; since num is at most 40, slot 41 is
    ''' never reached.
    ''' </summary>
    Dim kdata(41), kdata2(41) As Integer
    ''' <summary>
    ''' Button2 to Button4 stay hidden until Button1 accepts a value, so they only ever run with num
    ''' in 10 to 40.
    ''' </summary>
    Dim num As Integer
    ''' <summary>
    ''' One bitmap is reused by every Button2 click, with gi drawing on it.
    ''' </summary>
    Dim canvas As New Bitmap(880, 300)
    Dim gi As Graphics = Graphics.FromImage(canvas)
    ''' <summary>
    ''' fnt is for sheet text, fnt1 for sheet digits and the sheet axis, and fntmg for the on-screen
    ''' picture.
    ''' </summary>
    Dim fnt As New Font("ＭＳ 明朝", 20)
    Dim fnt1 As New Font("ＭＳ Ｐゴシック", 20)
    Dim fntmg As New Font("ＭＳ Ｐゴシック", 16, FontStyle.Bold)
    Dim pen1b As New Pen(Color.Black, 1)

    Private Sub Form71_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Button2.Hide()
        Button3.Hide()
        Button4.Hide()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' The previous problem goes first, so a rejected entry leaves no problem on screen.
        If testlabel IsNot Nothing Then
            ' testlabel2 has the same length as testlabel, because both are ReDim'd together
            ' below.
            For test As Integer = 1 To testlabel.Length - 1
                Me.Controls.Remove(testlabel(test))
                Me.Controls.Remove(testlabel2(test))
            Next test
        End If
        Label16.Text = ""
        Label17.Text = ""
        Label18.Text = ""
        PictureBox1.Image = Nothing
        Button2.Hide()
        Button3.Hide()
        Button4.Hide()
        ' Empty text, "5" or "41" shows the message and clears the box, while Button2 to Button4
        ' stay hidden from the lines above.
        If Not Int32.TryParse(TextBox1.Text, num) OrElse num < 10 Or 40 < num Then
            MessageBox.Show("入力値は，10以上，40以下にして下さい。")
            TextBox1.Text = ""
            Exit Sub
        End If
        Label16.Text = "下図は，A組とB組それぞれ" & num & "人の得点を表している。" & Chr(13) & "それぞれの箱ひげ図をかき，範囲と四分位範囲を求めなさい。"
        ReDim testlabel(num)
        ReDim testlabel2(num)
        ' With kiiro's 23 px rows, 40 students put A組 at y 83 and 106 and B組 at y 139 and 162, so
        ' the grids never overlap.
        For test As Integer = 1 To num
            kdata(test) = Form61.tokuten()
            testlabel(test) = Form61.kiiro(test, kdata(test), 83)
            kdata2(test) = Form61.tokuten()
            testlabel2(test) = Form61.kiiro(test, kdata2(test), 139)
            Me.Controls.Add(testlabel(test))
            Me.Controls.Add(testlabel2(test))
        Next test
        Button2.Show()
        Button3.Show()
        Button4.Show()
    End Sub

    ''' <summary>The five values of scores kd(1..num).</summary>
    Function kotae(ByVal kd() As Integer) As Double()
        ' Slot 0 stays 0 and is left out of the sort, so gosuu receives the scores sorted in slots
        ' 1 to num.
        Dim jha(num) As Double
        For i As Integer = 1 To num
            jha(i) = kd(i)
        Next i
        Array.Sort(jha, 1, num)
        Return gosuu(jha, num)
    End Function

    ''' <summary>最小値 … 最大値, 範囲 and 四分位範囲 of go, in that order.</summary>
    Function nanatsu(ByVal go() As Double) As Double()
        ' For go {2, 4, 5, 7, 9}, 範囲 is 9 − 2 = 7 and 四分位範囲 is 7 − 4 = 3.
        Return {go(0), go(1), go(2), go(3), go(4), go(4) - go(0), go(3) - go(1)}
    End Function

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Both classes are recomputed from kdata on each click, so the labels always match the
        ' scores now on screen.
        Dim goa() As Double = kotae(kdata)
        Dim gob() As Double = kotae(kdata2)
        Dim a() As Double = nanatsu(goa)
        Dim b() As Double = nanatsu(gob)
        Label17.Text = "A組　最小値 " & a(0) & "　第1四分位数 " & a(1) & "　中央値 " & a(2) & "　第3四分位数 " & a(3) & "　最大値 " & a(4) & "　範囲 " & a(5) & "　四分位範囲 " & a(6)
        Label18.Text = "B組　最小値 " & b(0) & "　第1四分位数 " & b(1) & "　中央値 " & b(2) & "　第3四分位数 " & b(3) & "　最大値 " & b(4) & "　範囲 " & b(5) & "　四分位範囲 " & b(6)
        ' The white fill erases the previous plot, because the canvas is reused.
        gi.FillRectangle(Brushes.White, 0, 0, canvas.Width, canvas.Height)
        gi.DrawString("A組", fntmg, Brushes.Black, 0, 60)
        gi.DrawString("B組", fntmg, Brushes.Black, 0, 150)
        ' Score s sits at x 60 + 74s, so 10 lands at 800 inside the 880 px canvas; the boxes span
        ' y 45–105 and 135–195, above the axis at 240.
        Form61.hakozu(gi, 60, 74, 45, 60, goa)
        Form61.hakozu(gi, 60, 74, 135, 60, gob)
        Form61.jiku(gi, 60, 74, 240, fntmg)
        PictureBox1.Image = canvas
    End Sub

    ''' <summary>The question sheet, with the answers in red when kaitou is True.</summary>
    Function insatsu(ByVal kaitou As Boolean) As Bitmap
        Dim img As New Bitmap(1935, 1300)
        Dim g As Graphics = Graphics.FromImage(img)
        Dim namae() As String = {"最小値", "第1四分位数", "中央値", "第3四分位数", "最大値", "範囲", "四分位範囲"}
        ' Recomputed here so that a sheet drawn before Button2 is ever clicked still has its
        ' answers.
        Dim goa() As Double = kotae(kdata)
        Dim gob() As Double = kotae(kdata2)
        g.FillRectangle(Brushes.White, 0, 0, img.Width, img.Height)
        g.DrawString("問　下の表は，A組とB組それぞれ" & num & "人の得点を表している。次の問いに答えなさい。", fnt, Brushes.Black, 100, 50)
        g.DrawString("A組", fnt, Brushes.Black, 100, 140)
        g.DrawString("B組", fnt, Brushes.Black, 100, 270)
        ' Boxes run from x 170 to 1500, twenty to a row with rows 55 px apart, and B組's grid is
        ' drawn 130 px lower.
        For i As Integer = 1 To num
            Dim x As Integer = 100 + ((i - 1) Mod 20 + 1) * 70
            Dim y As Integer = 130 + ((i - 1) \ 20) * 55
            g.DrawRectangle(pen1b, x, y, 60, 45)
            ' An offset of 17 for one digit or 5 for "10" centres the number in its 60 px box.
            g.DrawString(kdata(i).ToString, fnt1, Brushes.Black, x + If(kdata(i) < 10, 17, 5), y + 6)
            g.DrawRectangle(pen1b, x, y + 130, 60, 45)
            g.DrawString(kdata2(i).ToString, fnt1, Brushes.Black, x + If(kdata2(i) < 10, 17, 5), y + 136)
        Next i
        g.DrawString("(1)　A組とB組それぞれの最小値，第1四分位数，中央値，第3四分位数，最大値，範囲，四分位範囲を求めなさい。", fnt, Brushes.Black, 100, 390)
        ' A table of 3 rows (heading, A組, B組) and 8 columns: 150 px for the class, 210 for each value.
        For r As Integer = 0 To 3
            ' Lines at y 450, 500, 550 and 600 bound the heading row and the A組 and B組 rows.
            g.DrawLine(pen1b, 100, 450 + r * 50, 1720, 450 + r * 50)
        Next r
        g.DrawLine(pen1b, 100, 450, 100, 600)
        For k As Integer = 0 To 6
            ' Column k's value text starts at 255 + 210k, and the last column closes at 1720.
            g.DrawLine(pen1b, 250 + k * 210, 450, 250 + k * 210, 600)
            g.DrawString(namae(k), fnt, Brushes.Black, 255 + k * 210, 460)
        Next k
        g.DrawLine(pen1b, 1720, 450, 1720, 600)
        g.DrawString("A組", fnt, Brushes.Black, 110, 510)
        g.DrawString("B組", fnt, Brushes.Black, 110, 560)
        g.DrawString("(2)　A組とB組の箱ひげ図を下の図にかきなさい。", fnt, Brushes.Black, 100, 660)
        g.DrawString("A組", fnt, Brushes.Black, 100, 815)
        g.DrawString("B組", fnt, Brushes.Black, 100, 965)
        ' Score s sits at x 200 + 150s on the axis at y 1100; the answer boxes span y 780–880 for
        ' A組 and 930–1030 for B組.
        Form61.jiku(g, 200, 150, 1100, fnt1)
        If kaitou Then
            Dim a() As Double = nanatsu(goa)
            Dim b() As Double = nanatsu(gob)
            For k As Integer = 0 To 6
                g.DrawString(a(k).ToString, fnt, Brushes.Red, 255 + k * 210, 510)
                g.DrawString(b(k).ToString, fnt, Brushes.Red, 255 + k * 210, 560)
            Next k
            Form61.hakozu(g, 200, 150, 780, 100, goa)
            Form61.hakozu(g, 200, 150, 930, 100, gob)
        End If
        Return img
    End Function

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ' The window is closed and shown again before the new sheet is set as its image.
        Form95.Close()
        Form95.Show()
        Form95.PictureBox1.Image = insatsu(False)
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Form78.Close()
        Form78.Show()
        Form78.PictureBox1.Image = insatsu(True)
    End Sub

    ''' <summary>
    ''' This filters only typed keys, so pasted non-digit text still reaches TryParse in Button1,
    ''' which rejects it.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        'テキストボックスに入力できる文字を"0"～"9"、バックスペースとする
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso e.KeyChar <> ControlChars.Back Then
            'キー入力を無効にする
            e.Handled = True
        End If
    End Sub
End Class
