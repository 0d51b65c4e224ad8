''' <summary>
''' Lists the readings from Form41 in ascending order as a numbered grid, ten per row. Load copies
''' the first num values into a zero-filled buffer, builds a descending list by repeatedly taking
''' the largest value, then reads that list backwards into strings. Ten header pairs fill the top
''' row at y = 50. Each reading then gets a number label and a value label, placed under the
''' matching header column.
''' </summary>
Public Class Form42
    Public salabel() As System.Windows.Forms.Label
    Public sblabel() As System.Windows.Forms.Label
    Public sclabel() As System.Windows.Forms.Label
    Public sdlabel() As System.Windows.Forms.Label
    Private Sub Form42_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim num As Integer
        Dim aa(105), ba(105) As Single
        Dim caa(105) As String
        num = Form41.num
        aa = Form41.da

        Dim da(105) As Single
        Dim max As Single
        Dim mm As Integer = 1

        For i = 1 To 105
            da(i) = 0
        Next

        For j = 1 To num
            da(j) = aa(j)
        Next
        ' Each pass appends the largest remaining value to ba, so ba(1) to ba(num) end up
        ' descending; with num = 0 the body runs once, finds nothing and stops.
        Do
            max = Single.NegativeInfinity
            For n = 1 To num
                If max < da(n) Then
                    max = da(n)
                End If
            Next
            For p = 1 To num
                If da(p) = max Then
                    ba(mm) = da(p)
                    mm = mm + 1
                    ' No reading is below minus infinity, so a slot already taken is never chosen
                    ' again.
                    da(p) = Single.NegativeInfinity
                    ' Taking only the first match keeps duplicates, so readings 5, 3, 5 become ba
                    ' = 5, 5, 3.
                    Exit For
                End If
            Next
        Loop While mm <= num

        ' Reading ba backwards gives ascending text: ba = 9, 7, 2 yields 2, 7, 9.
        For q = 1 To num
            caa(q) = ba(num + 1 - q).ToString
        Next

        ' Each header column s has a 順 box at x = 75s - 30 and a ℃ box at 75s, the same offsets
        ' the data pairs use below.
        ReDim salabel(10)
        salabel(0) = New System.Windows.Forms.Label()
        For s = 1 To 10
            salabel(s) = New Label
            salabel(s).Name = s.ToString
            salabel(s).Text = "℃"
            salabel(s).Size = New Size(45, 20)
            salabel(s).Font = New Font("ＭＳ　ゴシック", 10)
            salabel(s).TextAlign = ContentAlignment.MiddleRight
            salabel(s).BackColor = Color.White
            salabel(s).BorderStyle = BorderStyle.FixedSingle
            salabel(s).Location = New Point(s * 75, 50)
        Next
        Me.Controls.AddRange(salabel)

        ReDim sblabel(10)
        sblabel(0) = New System.Windows.Forms.Label()
        For s = 1 To 10
            sblabel(s) = New Label
            sblabel(s).Name = s.ToString
            sblabel(s).Text = "順"
            sblabel(s).Size = New Size(30, 20)
            sblabel(s).Font = New Font("ＭＳ　ゴシック", 10)
            sblabel(s).TextAlign = ContentAlignment.MiddleCenter
            sblabel(s).BackColor = Color.BlanchedAlmond
            sblabel(s).BorderStyle = BorderStyle.FixedSingle
            sblabel(s).Location = New Point(s * 75 - 30, 50)
        Next
        Me.Controls.AddRange(sblabel)

        ReDim sclabel(num)
        sclabel(0) = New Label
        ReDim sdlabel(num)
        sdlabel(0) = New Label

        Dim a, b, c, d As Integer
        For i = 1 To num
            sclabel(i) = New Label
            sclabel(i).Name = i.ToString
            sclabel(i).Text = i.ToString
            sclabel(i).Size = New Size(30, 20)
            sclabel(i).Font = New Font("ＭＳ　ゴシック", 10)
            sclabel(i).TextAlign = ContentAlignment.MiddleCenter
            sclabel(i).BackColor = Color.BlanchedAlmond
            sclabel(i).BorderStyle = BorderStyle.FixedSingle
            sclabel(i).Location = New Point(i * 60, 50)

            sdlabel(i) = New Label
            sdlabel(i).Name = i.ToString
            ' Whole numbers print without a decimal point, so 25 becomes 25.0 while 25.5 is kept
            ' as it is.
            If caa(i).IndexOf(".") < 0 Then
                sdlabel(i).Text = caa(i) + ".0"
            Else
                sdlabel(i).Text = caa(i)
            End If

            sdlabel(i).Size = New Size(45, 20)
            sdlabel(i).Font = New Font("ＭＳ　ゴシック", 10)
            sdlabel(i).TextAlign = ContentAlignment.MiddleCenter
            sdlabel(i).BackColor = Color.White
            sdlabel(i).BorderStyle = BorderStyle.FixedSingle

            ' d changes only on multiples of ten, so a is the column within the current row; the
            ' tenth entry of a row has a = 0 and is moved back to column 10 of the row before. For
            ' i = 10: d = 1, b = 10, c = 0. For i = 11: b = 1, c = 1.
            If i Mod 10 = 0 Then
                d = i / 10
            End If
            a = i - (10 * d)
            If i Mod 10 = 0 Then
                b = a + 10
                c = d - 1
            Else
                b = a
                c = d
            End If
            ' Rows are 23 pixels apart below the header row, and each number box sits 30 pixels
            ' left of its value box.
            sclabel(i).Location = New Point((b * 75) - 30, (23 * (c + 1)) + 50)
            sdlabel(i).Location = New Point((b * 75), (23 * (c + 1)) + 50)
        Next
        Me.Controls.AddRange(sclabel)
        Me.Controls.AddRange(sdlabel)
    End Sub
End Class
