Public Class Form51
    ''' <summary>
    ''' The records occupy slots 1 to num. The table has kaisuu classes of width baisuu from kaisi.
    ''' </summary>
    Dim da(30) As Integer
    Dim num As Integer = 30
    Dim kaisi As Integer = 10
    Dim baisuu As Integer = 5
    Dim kaisuu As Integer = 5
    Public testlabel() As Label
    Public kailabel() As Label
    Public d2label() As Label
    Public aud2label() As Label
    Public aulabel() As Label
    Public aud3label() As Label
    ''' <summary>
    ''' The blanked cells, 1 to 5 for ア to オ, and the values they hide.
    ''' </summary>
    Public analabel(5) As Label
    Dim kotae(5) As String
    Dim rnd As New Random()
    Dim ft As Boolean

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim a3(kaisuu) As Integer
        Dim cnh(kaisuu) As Integer
        Dim hata(4, kaisuu) As Boolean
        Dim yama, lab, sum, msum, ko, retu, gyou, k As Integer

        ' From the second click on, the previous problem's labels are taken off first.
        If ft = True Then
            For i = 1 To num
                Me.Controls.Remove(testlabel(i))
            Next
            For i = 0 To kaisuu + 1
                Me.Controls.Remove(kailabel(i))
                Me.Controls.Remove(d2label(i))
                Me.Controls.Remove(aud2label(i))
                Me.Controls.Remove(aulabel(i))
                Me.Controls.Remove(aud3label(i))
            Next
        End If

        ' Random.Next excludes its upper bound, so every record lies in 10 to 34.
        For i = 1 To num
            da(i) = rnd.Next(10, 35)
        Next

        Label1.Text = "　資料はソフトボール投げ" & num.ToString & "人の記録(m)である。"
        Label2.Text = "　下の表のア～オを求めなさい。(相対度数は小数第2位まで)"

        ReDim testlabel(num)
        testlabel(0) = New Label
        For i = 1 To testlabel.Length - 1
            testlabel(i) = New Label

            testlabel(i).Name = i.ToString
            testlabel(i).Text = da(i).ToString
            testlabel(i).Size = New Size(30, 20)
            testlabel(i).Font = New Font("ＭＳ　ゴシック", 10)
            testlabel(i).TextAlign = ContentAlignment.MiddleCenter
            testlabel(i).BackColor = Color.Yellow
            testlabel(i).BorderStyle = BorderStyle.FixedSingle
            ' Twenty records a row, laid out as in Form21.
            If i Mod 20 = 0 Then
                yama = i / 20
            End If
            lab = i - (20 * yama)

            If i Mod 20 = 0 Then
                sum = lab + 20
                msum = yama - 1
            Else
                sum = lab
                msum = yama
            End If
            testlabel(i).Location = New Point(sum * 34 + 30, 23 * (msum + 1) + 70)
        Next
        Me.Controls.AddRange(testlabel)

        For i = 1 To num
            For msum = 1 To kaisuu
                If da(i) >= (baisuu * msum) + kaisi - baisuu And da(i) < (baisuu * msum) + kaisi Then
                    a3(msum) = a3(msum) + 1
                End If
            Next
        Next
        sum = 0
        For msum = 1 To kaisuu
            sum = sum + a3(msum)
            cnh(msum) = sum
        Next

        ' Index 0 is the heading row, 1 to kaisuu the classes and kaisuu + 1 the total.
        ReDim kailabel(kaisuu + 1)
        ReDim d2label(kaisuu + 1)
        ReDim aud2label(kaisuu + 1)
        ReDim aulabel(kaisuu + 1)
        ReDim aud3label(kaisuu + 1)
        kailabel(0) = waku("階　級(m)", 30, 0, 80, 8, ContentAlignment.MiddleCenter)
        d2label(0) = waku("度数(人)", 110, 0, 60, 8, ContentAlignment.MiddleCenter)
        aud2label(0) = waku("相対度数", 170, 0, 60, 8, ContentAlignment.MiddleCenter)
        aulabel(0) = waku("累積度数(人)", 230, 0, 85, 8, ContentAlignment.MiddleCenter)
        aud3label(0) = waku("累積相対度数", 315, 0, 85, 8, ContentAlignment.MiddleCenter)
        For msum = 1 To kaisuu
            kailabel(msum) = waku((baisuu * msum) + kaisi - baisuu & " ～ " & (baisuu * msum) + kaisi, 30, msum, 80, 10, ContentAlignment.MiddleCenter)
            d2label(msum) = waku(a3(msum).ToString, 110, msum, 60, 10, ContentAlignment.MiddleRight)
            ' Hundredths, rounded on assignment: 7 of 30 gives 23.3 → 23, shown as 0.23.
            ko = (a3(msum) * 100) / num
            aud2label(msum) = waku((ko / 100).ToString("0.00"), 170, msum, 60, 10, ContentAlignment.MiddleRight)
            aulabel(msum) = waku(cnh(msum).ToString, 230, msum, 85, 10, ContentAlignment.MiddleRight)
            ko = (cnh(msum) * 100) / num
            aud3label(msum) = waku((ko / 100).ToString("0.00"), 315, msum, 85, 10, ContentAlignment.MiddleRight)
        Next
        msum = kaisuu + 1
        kailabel(msum) = waku("合　　計", 30, msum, 80, 8, ContentAlignment.MiddleCenter)
        d2label(msum) = waku(sum.ToString, 110, msum, 60, 10, ContentAlignment.MiddleRight)
        aud2label(msum) = waku("1.00", 170, msum, 60, 10, ContentAlignment.MiddleRight)
        aulabel(msum) = waku(sum.ToString, 230, msum, 85, 10, ContentAlignment.MiddleRight)
        aud3label(msum) = waku("1.00", 315, msum, 85, 10, ContentAlignment.MiddleRight)

        ' Five different class cells of the four value columns are picked, then named ア to オ
        ' in reading order, row by row from the left.
        For k = 1 To 5
            Do
                retu = rnd.Next(1, 5)
                gyou = rnd.Next(1, kaisuu + 1)
            Loop While hata(retu, gyou)
            hata(retu, gyou) = True
        Next
        k = 0
        For gyou = 1 To kaisuu
            For retu = 1 To 4
                If hata(retu, gyou) Then
                    k = k + 1
                    Select Case retu
                        Case 1
                            analabel(k) = d2label(gyou)
                        Case 2
                            analabel(k) = aud2label(gyou)
                        Case 3
                            analabel(k) = aulabel(gyou)
                        Case 4
                            analabel(k) = aud3label(gyou)
                    End Select
                    kotae(k) = analabel(k).Text
                    analabel(k).Text = "アイウエオ".Substring(k - 1, 1)
                End If
            Next
        Next

        Me.Controls.AddRange(kailabel)
        Me.Controls.AddRange(d2label)
        Me.Controls.AddRange(aud2label)
        Me.Controls.AddRange(aulabel)
        Me.Controls.AddRange(aud3label)

        Button2.Show()
        ft = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        For k = 1 To 5
            analabel(k).Text = kotae(k)
            analabel(k).ForeColor = Color.Red
        Next
    End Sub

    ''' <summary>
    ''' One table cell: a white bordered label haba px wide at x xx in row msum, rows 20 px apart
    ''' with the heading row at y 160.
    ''' </summary>
    Function waku(st As String, xx As Integer, msum As Integer, haba As Integer, fsize As Integer, soroe As ContentAlignment) As Label
        Dim lbl As New Label
        lbl.Name = msum.ToString
        lbl.Text = st
        lbl.Size = New Size(haba, 20)
        lbl.Font = New Font("ＭＳ　ゴシック", fsize)
        lbl.TextAlign = soroe
        lbl.BackColor = Color.White
        lbl.BorderStyle = BorderStyle.FixedSingle
        lbl.Location = New Point(xx, (20 * msum) + 160)
        Return lbl
    End Function

    Private Sub Form51_Load(sender As Object, e As EventArgs) Handles Me.Load
        Label1.Text = ""
        Label2.Text = ""
        Button2.Hide()
        ' ft False: no problem on the form yet, so Button1 has nothing to remove.
        ft = False
    End Sub
End Class
