''' <summary>
''' Builds a frequency table and a tally chart from the class settings and counts held by Form41.
''' Load derives the number of class rows from the range and the class width. It then fills three
''' label columns at x = 30, 110 and 170 with class bounds, class marks and counts, each with a
''' header in slot 0 and a closing total row. Every row k sits at y = 20k + 10, so the columns line
''' up. Last, num numbered tiles are laid out to the right, one row of tiles per class, as many
''' tiles as that class's count.
''' </summary>
Public Class Form43
    Public kailabel() As System.Windows.Forms.Label
    Public kk3label() As System.Windows.Forms.Label
    Public kd3label() As System.Windows.Forms.Label
    Public ktlabel() As System.Windows.Forms.Label
    Private Sub Form43_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim akaisi, ahaba As Integer
        Dim adak(30) As Integer
        Dim d As Integer
        Dim kmax As Single
        Dim tani As String
        Dim aa(30) As Single
        akaisi = Form41.akaisi
        ahaba = Form41.ahaba
        kmax = Form41.kmax
        tani = Form41.tani
        adak = Form41.adak
        d = Form41.num

        Dim mx As Integer = 0
        Dim ky, ky3 As Integer
        Dim k2 As Integer
        ' The class count is the range divided by the width, plus two rows. With kmax = 38, akaisi
        ' = 20 and ahaba = 5, ky = 18, and 18 / 5 + 2 = 5.6, which the assignment to an Integer
        ' rounds to 6.
        ky = (kmax - akaisi)
        ky3 = ky / ahaba + 2
        Dim kh(ky3) As Integer
        Dim k As Integer
        Dim i As Integer
        ' Slot 0 holds the header and slot ky3 + 1 the total row, so the array is one longer than
        ' ky3.
        ReDim kailabel(ky3 + 1)
        'データセットの配列
        kailabel(0) = New System.Windows.Forms.Label()
        kailabel(0).Name = 0.ToString
        kailabel(0).Text = "階　級(" + tani + ")"
        kailabel(0).Size = New Size(80, 20)
        kailabel(0).Font = New Font("ＭＳ　ゴシック", 8)
        kailabel(0).TextAlign = ContentAlignment.MiddleCenter
        kailabel(0).BackColor = Color.White
        kailabel(0).BorderStyle = BorderStyle.FixedSingle
        k = 0
        kailabel(0).Location = New Point(mx + 30, 20 * k + 10)

        For i = 1 To ky3
            kailabel(i) = New System.Windows.Forms.Label()
            kailabel(i).Name = i.ToString
            ' Row i spans akaisi + ahaba(i - 1) to akaisi + ahaba·i, so with akaisi = 20 and ahaba
            ' = 5, row 1 reads 20 ～ 25 and row 2 reads 25 ～ 30.
            kailabel(i).Text = (ahaba * i + akaisi - ahaba).ToString + " ～ " + (ahaba * i + akaisi).ToString()
            kailabel(i).Size = New Size(80, 20)
            kailabel(i).Font = New Font("ＭＳ　ゴシック", 10)
            kailabel(i).TextAlign = ContentAlignment.MiddleCenter
            kailabel(i).BackColor = Color.White
            kailabel(i).BorderStyle = BorderStyle.FixedSingle
            k = i
            kailabel(i).Location = New Point(mx + 30, 20 * k + 10)
        Next

        ' After the loop, i is reused to address the extra slot that follows the last class row.
        i = ky3 + 1
        kailabel(i) = New System.Windows.Forms.Label()
        kailabel(i).Name = i.ToString
        kailabel(i).Text = "合　　計"
        kailabel(i).Size = New Size(80, 20)
        kailabel(i).Font = New Font("ＭＳ　ゴシック", 8)
        kailabel(i).TextAlign = ContentAlignment.MiddleCenter
        kailabel(i).BackColor = Color.White
        kailabel(i).BorderStyle = BorderStyle.FixedSingle
        k = i
        kailabel(i).Location = New Point(mx + 30, 20 * k + 10)
        Me.Controls.AddRange(kailabel)

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '階級値計算
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''

        For i = 1 To 30
            aa(i) = 0
        Next


        ReDim kk3label(ky3 + 1)
        kk3label(0) = New System.Windows.Forms.Label()
        kk3label(0).Name = 0.ToString
        kk3label(0).Text = "階級値"
        kk3label(0).Size = New Size(60, 20)
        kk3label(0).Font = New Font("ＭＳ　ゴシック", 8)
        kk3label(0).TextAlign = ContentAlignment.MiddleCenter
        kk3label(0).BackColor = Color.White
        kk3label(0).BorderStyle = BorderStyle.FixedSingle
        k = 0
        kk3label(0).Location = New Point(mx + 110, 20 * k + 10)

        For i = 1 To ky3
            kk3label(i) = New System.Windows.Forms.Label()
            kk3label(i).Name = i.ToString
            ' The class mark is the midpoint akaisi + ahaba(i - 0.5). The division yields a
            ' Double, so with 20 and 5, row 1 shows 22.5 rather than a rounded integer.
            kk3label(i).Text = ((ahaba * 2 * i + akaisi * 2 - ahaba) / 2).ToString
            aa(i) = (ahaba * 2 * i + akaisi * 2 - ahaba) / 2
            kk3label(i).Size = New Size(60, 20)
            kk3label(i).Font = New Font("ＭＳ　ゴシック", 10)
            kk3label(i).TextAlign = ContentAlignment.MiddleCenter
            kk3label(i).BackColor = Color.White
            kk3label(i).BorderStyle = BorderStyle.FixedSingle
            k = i
            kk3label(i).Location = New Point(mx + 110, 20 * k + 10)
        Next

        i = ky3 + 1
        kk3label(i) = New System.Windows.Forms.Label()
        kk3label(i).Name = i.ToString
        kk3label(i).Text = ""
        kk3label(i).Size = New Size(60, 20)
        kk3label(i).Font = New Font("ＭＳ　ゴシック", 8)
        kk3label(i).TextAlign = ContentAlignment.MiddleCenter
        kk3label(i).BackColor = Color.White
        kk3label(i).BorderStyle = BorderStyle.FixedSingle
        k = i
        kk3label(i).Location = New Point(mx + 110, 20 * k + 10)
        Me.Controls.AddRange(kk3label)


        'データセットの配列
        ReDim kd3label(ky3 + 1)
        kd3label(0) = New System.Windows.Forms.Label()
        kd3label(0).Name = 0.ToString
        kd3label(0).Text = "度 数"
        kd3label(0).Size = New Size(40, 20)
        kd3label(0).Font = New Font("ＭＳ　ゴシック", 8)
        kd3label(0).TextAlign = ContentAlignment.MiddleRight
        kd3label(0).BackColor = Color.White
        kd3label(0).BorderStyle = BorderStyle.FixedSingle
        k = 0
        kd3label(0).Location = New Point(mx + 170, 20 * k + 10)

        For i = 1 To ky3
            kd3label(i) = New System.Windows.Forms.Label()
            kd3label(i).Name = i.ToString
            ' adak is read from index 1 for class row i. k2 starts at zero, so the total row shows
            ' the sum of the counts over rows 1 to ky3.
            kd3label(i).Text = adak(i).ToString
            k2 = k2 + adak(i)
            kd3label(i).Size = New Size(40, 20)
            kd3label(i).Font = New Font("ＭＳ　ゴシック", 10)
            kd3label(i).TextAlign = ContentAlignment.BottomRight
            kd3label(i).BackColor = Color.White
            kd3label(i).BorderStyle = BorderStyle.FixedSingle
            k = i
            kd3label(i).Location = New Point(mx + 170, 20 * k + 10)
        Next

        i = ky3 + 1
        kd3label(i) = New System.Windows.Forms.Label()
        kd3label(i).Name = i.ToString
        kd3label(i).Text = k2.ToString
        kd3label(i).Size = New Size(40, 20)
        kd3label(i).Font = New Font("ＭＳ　ゴシック", 10)
        kd3label(i).TextAlign = ContentAlignment.MiddleRight
        kd3label(i).BackColor = Color.White
        kd3label(i).BorderStyle = BorderStyle.FixedSingle
        k = i
        kd3label(i).Location = New Point(mx + 170, 20 * k + 10)
        Me.Controls.AddRange(kd3label)


        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        '10の位から20の位までの配列生成
        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim X As Integer
        Dim Y As Integer
        Dim t1 As Integer = 1
        Dim t2 As Integer = 0

        Y = 50
        'label配列を定義
        ReDim ktlabel(d)
        ktlabel(0) = New System.Windows.Forms.Label()
        For i = 1 To ktlabel.Length - 1
            'labelを１個生成
            ktlabel(i) = New Label
            '名前設定
            ktlabel(i).Name = i.ToString
            'Text設定（見た目）
            ktlabel(i).Text = i.ToString
            ktlabel(i).Size = New Size(30, 20)
            ktlabel(i).Font = New Font("ＭＳ　ゴシック", 10)
            ktlabel(i).TextAlign = ContentAlignment.MiddleCenter
            ktlabel(i).BackColor = Color.LightCyan
            ktlabel(i).BorderStyle = BorderStyle.FixedSingle

        Next
        'Formにlabel配列を実装
        Me.Controls.AddRange(ktlabel)

        ' Rows 0 to 20 each take adak(t2) consecutive tiles from x = 210, 30 pixels apart, at the
        ' same height as table row t2. With adak(1) = 3 and adak(2) = 2, tiles 1 to 3 go on row 1
        ' and tiles 4 and 5 on row 2. The counts in slots 0 to 20 together must not exceed num,
        ' because t1 indexes ktlabel.
        While t2 <= 20
            X = 0
            Y = (20 * t2) + 10
            ' The counter itself is unused; the loop runs adak(t2) times, and a count of zero
            ' places no tile.
            For t = adak(t2) To 1 Step -1
                ktlabel(t1).Location = New Point((X * 30) + 210, Y)
                t1 = t1 + 1
                X = X + 1
            Next
            t2 = t2 + 1
        End While
    End Sub
End Class
