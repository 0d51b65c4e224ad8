''' <summary>
''' Loads integer records, either from the first comma-separated line of a data file or as 100
''' random values, shows them as a grid of labels and turns them into frequency distributions.
''' Button1_Click fills data, da and kmax. Button2_Click then runs dosubun2 through dosubun6; each
''' one bins da with its own class start and width, adds its table as label arrays, redraws the
''' shared img0–img3 graphs and shows a form. Button3_Click removes those labels by the kk counts,
''' so it must follow Button2_Click. The print buttons clear img, call Dosuall to draw a worksheet
''' and give a copy of it to a viewer form.
''' </summary>
Public Class Form31
    ''' <summary>
    ''' data holds the records as text in indices 1 to num, and index 0 is never written. Both yobi
    ''' and the random branch of Button1_Click fill it, and Button1_Click then parses it into da.
    ''' The bound of 105 caps how many file records fit.
    ''' </summary>
    Dim data(105) As String
    ''' <summary>
    ''' taitol, nums and tani are the title, the record count as text and the unit. They come from
    ''' the first three fields of the file line, or are fixed in the random branch, and appear in
    ''' Label1, the axis captions and the worksheet text.
    ''' </summary>
    Dim taitol As String
    Dim nums As String
    Dim tani As String
    ''' <summary>
    ''' num is how many entries of data and da are in use, counted from index 1. Every binning loop
    ''' in the table and worksheet methods runs 1 To num.
    ''' </summary>
    Dim num As Integer
    ''' <summary>
    ''' da holds the parsed records at indices 1 to num. da(0) stays 0, and entries past num keep
    ''' whatever an earlier load put there. This matters because kmax is taken with da.Max over the
    ''' whole array.
    ''' </summary>
    Dim da(105) As Integer
    ''' <summary>
    ''' kmax sets how many classes each table gets, through kai. kmin is only reported in Label1.
    ''' </summary>
    Dim kmax, kmin As Integer
    ''' <summary>
    ''' kai2label to kai6label hold the class-range column of the five tables built by dosubun2 to
    ''' dosubun6. Index 0 is the header and index kai + 1 the total row. They stay Nothing until
    ''' Button2_Click runs.
    ''' </summary>
    Public kai2label() As Label
    Public kai3label() As Label
    Public kai4label() As Label
    Public kai5label() As Label
    Public kai6label() As Label
    ''' <summary>
    ''' d2label to d6label are the matching count columns, indexed the same way, with gokei in the
    ''' last entry.
    ''' </summary>
    Public d2label() As Label
    Public d3label() As Label
    Public d4label() As Label
    Public d5label() As Label
    Public d6label() As Label
    ''' <summary>
    ''' testlabel is the record grid from Button1_Click, indices 0 to num. Index 0 is an empty
    ''' default label that is still added to the form and later removed with the rest.
    ''' </summary>
    Public testlabel() As Label
    ''' <summary>
    ''' img0 to img3 are the canvases for the histogram, frequency polygon, relative-frequency graph
    ''' and cumulative graph. Each dosubunN call clears and redraws all four, so after Button2_Click
    ''' they hold the graphs of the last table drawn. Each redraw clears only the top 400 rows.
    ''' </summary>
    Public img0 As New Bitmap(500, 500)
    Public g0 As Graphics = Graphics.FromImage(img0)
    Public img1 As New Bitmap(500, 500)
    Public g1 As Graphics = Graphics.FromImage(img1)
    Public img2 As New Bitmap(500, 500)
    Public g2 As Graphics = Graphics.FromImage(img2)
    Public img3 As New Bitmap(500, 500)
    Public g3 As Graphics = Graphics.FromImage(img3)
    Dim formnum As Integer
    ''' <summary>
    ''' The fonts and pens below are shared by gyou2, Dosuall and the table methods. fntcc is the
    ''' italic face gyou2 uses for lowercase letters, fntt the small face for raised digits, and fnt
    ''' the bold face for most worksheet text.
    ''' </summary>
    Dim fntcm As New Font("Times New Roman", 23)
    Dim fnts As New Font("ＭＳ Ｐ明朝", 16)
    Dim fntn As New Font("ＭＳ 明朝", 20)
    Dim fnt As New Font("ＭＳ 明朝", 20, FontStyle.Bold)
    Dim fnti As New Font("ＭＳ 明朝", 20, FontStyle.Italic)
    Dim fntc As New Font("Times New Roman", 26)
    Dim fntcc As New Font("Times New Roman", 22, FontStyle.Italic)
    Dim fntg As New Font("ＭＳ 明朝", 16, FontStyle.Bold)
    Dim fntgi As New Font("ＭＳ 明朝", 16, FontStyle.Italic)
    Dim fntge As New Font("Times New Roman", 16, FontStyle.Italic)
    Dim fnt16 As New Font("ＭＳ Ｐゴシック", 16)
    Dim fnt1 As New Font("ＭＳ Ｐゴシック", 20)
    Dim fntt As New Font("ＭＳ Ｐゴシック", 12)
    Dim fnte As New Font("Times New Roman", 32, FontStyle.Italic)
    ''' <summary>
    ''' pen1b draws gyou2's overlines and fraction bars and the table's diagonal strokes. pen2b
    ''' draws the thick table rules and the worksheet polylines.
    ''' </summary>
    Dim pen1b As New Pen(Color.Black, 1)
    Dim pen2b As New Pen(Color.Black, 2)
    Dim pen3b As New Pen(Color.Black, 3)
    Dim pen4b As New Pen(Color.Black, 4)
    ''' <summary>
    ''' Each name in this declaration gets its own light-gray Pen. npen draws the row separators and
    ''' the rules of the provisional-mean area.
    ''' </summary>
    Dim hpen, npen As New Pen(Drawing.Color.LightGray, 1)
    Dim pen1r As New Pen(Color.Red, 1)
    ''' <summary>
    ''' img is the printable sheet, 1300 by 1935 pixels, that gyou2 and Dosuall draw into through g.
    ''' Nothing inside Dosuall erases it, so every print button fills it white first and copies it
    ''' afterwards.
    ''' </summary>
    Dim img As New Bitmap(1300, 1935)
    Dim g As Graphics = Graphics.FromImage(img)
    ''' <summary>
    ''' pen1 (cyan, 2 px) frames each plot area, pen2 (cyan, 1 px) draws gridlines and
    ''' class-boundary marks, and pen3 (black, 2 px) draws bars and polylines on the small graphs.
    ''' </summary>
    Dim pen1 As New Pen(Color.Cyan, 2)
    Dim pen2 As New Pen(Color.Cyan, 1)
    Dim pen3 As New Pen(Color.Black, 2)
    Dim fnt10 As New Font("ＭＳ Ｐゴシック", 10)
    Dim rnd As New Random()
    ''' <summary>
    ''' ft is False only before the first Button1_Click. Once it is True, set either by a completed
    ''' load or by a failed read in yobi, every later Button1_Click generates random data instead of
    ''' reading the file.
    ''' </summary>
    Dim ft As Boolean
    ''' <summary>
    ''' yobiok reports whether the last yobi call read the file, and Button1_Click stops when it is
    ''' False.
    ''' </summary>
    Dim yobiok As Boolean
    ''' <summary>
    ''' kk2 to kk6 keep each table's class count kai so Button3_Click can remove exactly kai + 2
    ''' labels from each pair of arrays.
    ''' </summary>
    Dim kk2, kk3, kk4, kk5, kk6 As Integer
    ''' <summary>
    ''' Counts the bytes the string needs in Shift_JIS, where a half-width character takes 1 and a
    ''' full-width one 2. gyou2 compares this with Length to tell the two apart; for example, one
    ''' full-width and one half-width character give 3 against a Length of 2.
    ''' </summary>
    Public Shared Function LenB(ByVal stTarget As String) As Integer
        Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget)
    End Function
    ''' <summary>
    ''' Returns the last iLength characters, or the whole string when iLength exceeds its length.
    ''' For example, ("abcde", 2) gives "de" and ("ab", 5) gives "ab".
    ''' </summary>
    Public Shared Function sRight(stTarget As String, iLength As Integer) As String
        If iLength <= stTarget.Length Then
            sRight = stTarget.Substring(stTarget.Length - iLength)
        Else
            sRight = stTarget
        End If
    End Function
    ''' <summary>
    ''' Returns the first iLength characters, or the whole string when it is shorter. For example,
    ''' ("abcde", 2) gives "ab".
    ''' </summary>
    Public Shared Function sLeft(stTarget As String, iLength As Integer) As String
        If iLength <= stTarget.Length Then
            sLeft = stTarget.Substring(0, iLength)
        Else
            sLeft = stTarget
        End If
    End Function
    ''' <summary>
    ''' Draws a brace stretched to height bai onto g3. It renders "{" into a 30 by 60 scratch
    ''' bitmap, then scales that to 30 by bai at (xx - 10, yy - 13), so a bai of 120 draws the brace
    ''' twice the scratch height. The local img0 and g0 hide the fields of the same names, so the
    ''' histogram canvas itself is not used as the scratch area.
    ''' </summary>
    Public Sub kakko(xx As Integer, yy As Integer, bai As Integer)
        Dim img0 As New Bitmap(30, 60)
        Dim g0 As Graphics = Graphics.FromImage(img0)
        g0.FillRectangle(Brushes.White, 0, 0, 30, 60)
        g0.DrawString("{", fntc, Brushes.Black, 0, 0)
        g3.DrawImage(img0, xx - 10, yy - 13, 30, bai)
    End Sub
    ''' <summary>
    ''' Does the same as kakko, but draws the stretched brace onto the worksheet canvas g instead of
    ''' g3.
    ''' </summary>
    Public Sub gkakko(xx As Integer, yy As Integer, bai As Integer)
        Dim img0 As New Bitmap(30, 60)
        Dim g0 As Graphics = Graphics.FromImage(img0)
        g0.FillRectangle(Brushes.White, 0, 0, 30, 60)
        g0.DrawString("{", fntc, Brushes.Black, 0, 0)
        g.DrawImage(img0, xx - 10, yy - 13, 30, bai)
    End Sub
    'いくつかの行にわけて文字を書く
    Public Sub gyou2(xx As Integer, yy As Integer, st As String, su As Integer)
        ' x and rx together track the current line, x in pixels from xx and rx in half-width
        ' units. Both return to 0 at each wrap while yy moves down by gy. ima, once set, lowers
        ' later denominators until a Ý marker clears it.
        Dim x, rx, nagasa, i, xxx, gy, sight, sl As Integer
        Dim ima As Boolean
        Dim joug, jous, sr, bl As String
        ' These are locals that hide the fields img0 and g0. They serve as a 50 by 100 scratch
        ' area for tall brackets, which are stretched to double height when copied onto g.
        Dim img0 As New Bitmap(50, 100)
        Dim g0 As Graphics = Graphics.FromImage(img0)
        Dim x0, l0, st0, l1, st1 As Integer
        Dim rootx, rootn As Integer
        ima = False
        gy = 40
        ' The start moves down 12 pixels so that a fraction's numerator, drawn 12 pixels above the
        ' running yy, lands at the caller's y.
        yy = 12 + yy
        x = 0 '横文字数
        rx = 0 '横境目文字数
        ' The bound is fixed at the starting length. Each pass removes one character at the
        ' bottom, while a multi-character token consumes its whole body in one pass but appends at
        ' least as many spaces. This keeps st from running out before the loop ends, and the spare
        ' spaces are drawn as trailing blanks.
        For cnt = 1 To st.Length
            ' Þ and Ý only switch ima on and off. They draw nothing and advance neither x nor rx.
            If Strings.Left(st, 1) = "Þ" Then
                ima = True
            ElseIf Strings.Left(st, 1) = "Ý" Then
                ima = False
            ElseIf Strings.Left(st, 1) >= "a" And Strings.Left(st, cnt) < "{" Then
                g.DrawString(Strings.Left(st, 1), fntcc, Brushes.Black, xx + x, yy - 6 + 2)
                If Strings.Left(st, 1) = "m" Or Strings.Left(st, 1) = "w" Then
                    x += 22
                Else
                    x += 15
                End If
                rx += 1
            ElseIf Strings.Left(st, 1) = "~" Then
                g.DrawString("3", fntt, Brushes.Black, xx + x + 3, yy)
                x += 12
                rx += 1
            ElseIf Strings.Left(st, 1) = "¡" Then
                g.DrawString("4", fntt, Brushes.Black, xx + x + 3, yy)
                x += 12
                rx += 1
            ElseIf Strings.Left(st, 1) = "Í" Then
                g0.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g0.DrawString("(", fnt, Brushes.Black, -7, 0)
                g.DrawImage(img0, xx + x + 5, yy - 12, 50, 200)
                x += 11
                rx += 1
            ElseIf Strings.Left(st, 1) = "Ì" Then
                g0.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g0.DrawString(")", fnt, Brushes.Black, -4, 0)
                g.DrawImage(img0, xx + x + 3, yy - 12, 50, 200)
                x += 14 - 5 + 3
                rx += 1
            ElseIf Strings.Left(st, 1) = "Ú" Then
                g0.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g0.DrawString("{", fnt, Brushes.Black, -7, 0)
                g.DrawImage(img0, xx + x + 5, yy - 12, 50, 200)
                x += 11
                rx += 1
            ElseIf Strings.Left(st, 1) = "Ù" Then
                g0.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g0.DrawString("}", fnt, Brushes.Black, -4, 0)
                g.DrawImage(img0, xx + x + 3, yy - 12, 50, 200)
                x += 14 - 5 + 3
                rx += 1
            ElseIf Strings.Left(st, 1) = "&" Then
                st = st.Remove(0, 1) & "   "
                i = st.IndexOf("&")
                joug = Strings.Left(st, i)
                bl = ""
                For sl = 1 To joug.Length + 2
                    bl = bl & " "
                Next
                st = st.Remove(0, i) + bl
                g.DrawString("√", fnt, Brushes.Black, xx + x + 3, yy)
                g.DrawString(joug, fnt, Brushes.Black, xx + x + 3 + 19, yy)
                x += joug.Length * 16 + 24
                rx += joug.Length + 1
                g.DrawLine(pen1b, xx + x - joug.Length * 16, yy + 1, xx + x, yy + 1)
            ElseIf Strings.Left(st, 1) = "@" Then
                st = st.Remove(0, 1) & "   "
                i = st.IndexOf("@")
                joug = Strings.Left(st, i)
                bl = ""
                For sl = 1 To joug.Length + 2
                    bl = bl & " "
                Next
                st = st.Remove(0, i) + bl
                g.DrawString(joug, fnt, Brushes.Black, xx + x + 3, yy)
                x += joug.Length * 16
                rx += joug.Length
            ElseIf Strings.Left(st, 1) = "¢" Then
                st = st.Remove(0, 1) & "   "
                i = st.IndexOf("¢")
                joug = Strings.Left(st, i)
                bl = ""
                For sl = 1 To joug.Length + 2
                    bl = bl & " "
                Next
                st = st.Remove(0, i) + bl
                g.DrawString(joug, fnt, Brushes.Black, xx + x + 3, yy)
                x += joug.Length * 16
                rx += joug.Length
                g.DrawArc(pen1b, xx + x - joug.Length * 8 - 8, yy - 2, 24, 10, 185, 170)
            ElseIf Strings.Left(st, 1) = "£" Then
                st = st.Remove(0, 1) & "   "
                i = st.IndexOf("£")
                joug = Strings.Left(st, i)
                bl = ""
                For sl = 1 To joug.Length + 2
                    bl = bl & " "
                Next
                st = st.Remove(0, i) + bl
                g.DrawString(joug, fnti, Brushes.Black, xx + x + 3, yy)
                If joug.Length = LenB(joug) Then
                    x += joug.Length * 14
                    rx += joug.Length / 2
                Else
                    x += (LenB(joug) - joug.Length) * 32 + (joug.Length - (LenB(joug) - joug.Length)) * 14
                    rx += (LenB(joug) - joug.Length) + (joug.Length - (LenB(joug) - joug.Length)) / 2
                End If
            ElseIf Strings.Left(st, 1) = "Æ" Then
                g.DrawString("+", fnt, Brushes.Black, xx + x + 3, yy - 2)
                g.DrawString("-", fnt, Brushes.Black, xx + x + 3, yy + 8)
                x += 17
                rx += 1
            ElseIf Strings.Left(st, 1) = "^" Then
                g.DrawString("2", fntt, Brushes.Black, xx + x + 3, yy)
                x += 12
                rx += 1
            ElseIf Strings.Left(st, 1) = "Ò" Then
                g.DrawString("2", fntt, Brushes.Black, xx + x + 3, yy - 12)
                x += 12
                rx += 1
            ElseIf Strings.Left(st, 1) = "Ó" Then
                g.DrawString("3", fntt, Brushes.Black, xx + x + 3, yy - 12)
                x += 12
                rx += 1
            ElseIf Strings.Left(st, 1) = "#" Then
                st = st.Remove(0, 1) + "  "
                i = st.IndexOf("/")
                jous = Strings.Left(st, i)
                st = st.Remove(0, i + 1) & "                   　  "
                i = st.IndexOf("#")
                sr = Strings.Left(st, i)
                st = st.Remove(0, i) & "                    　 "
                x += 2
                If jous = "0" Then
                    g.DrawString("0", fnt, Brushes.Black, xx + x, yy)
                    x += 15
                    rx += 1
                ElseIf sr = "1" Then
                    g.DrawString(jous, fnt, Brushes.Black, xx + x, yy)
                    x += jous.Length * 15
                    rx += jous.Length
                Else
                    ' Both branches centre the shorter part by nagasa, 7 pixels per character of
                    ' difference, which is half the 14-pixel pitch; for 1 over 12, nagasa is 7.
                    ' The numerator sits 12 pixels above the line's yy, the denominator 11 below
                    ' it and the bar 13 below it.
                    If jous.Length < sr.Length Then
                        '分子が短い場合
                        nagasa = (sr.Length - jous.Length) * 7
                        xxx = xx + x + 5
                        x0 = 0
                        l0 = 0
                        st0 = 0
                        l1 = 0
                        st1 = 0
                        For sl = 0 To jous.Length - 1
                            ' A √ in the numerator records rootx, where its overline starts, and
                            ' rootn, the number of characters from the √ to the end. After the
                            ' loop, one overline of 15 * rootn - 7 pixels covers all of them.
                            If jous.Substring(sl, 1) = "√" Then
                                g.DrawString("√", fnt, Brushes.Black, xxx + nagasa, yy - 12)
                                l0 = xxx + 15 + 5
                                xxx = xxx + 15 + 2
                                x0 = 6
                                l1 = 2
                                rootx = xxx
                                rootn = jous.Length - jous.IndexOf("√")
                            Else
                                If jous.Substring(sl, 1) = "Æ" Then
                                    g.DrawString("+", fnt, Brushes.Black, xxx + nagasa, yy - 14)
                                    g.DrawString("-", fnt, Brushes.Black, xxx + nagasa, yy - 4)
                                    xxx = xxx + 14
                                Else
                                    If jous.Substring(sl, 1) = "^" Then
                                        g.DrawString("2", fntt, Brushes.Black, xxx + nagasa + 4, yy - 12)
                                        xxx = xxx + 10
                                    Else
                                        If jous.Substring(sl, 1) >= "a" And jous.Substring(sl, 1) <= "z" Then
                                            g.DrawString(jous.Substring(sl, 1), fntcc, Brushes.Black, xxx + nagasa, yy - 12 - 5 + 2)
                                        Else
                                            g.DrawString(jous.Substring(sl, 1), fnt, Brushes.Black, xxx + nagasa, yy - 12)
                                        End If
                                        xxx = xxx + 14
                                    End If
                                End If
                                If x0 = 6 Then
                                    If jous.Substring(sl, 1) = "+" Or jous.Substring(sl, 1) = "-" Then
                                        st1 = xxx + 5 - 14
                                    End If
                                End If
                            End If
                        Next
                        If jous.IndexOf("√") >= 0 Then
                            g.DrawLine(pen1b, rootx + nagasa, yy - 11, rootx + nagasa + 15 * rootn - 7, yy - 11)
                        End If
                        ' Denominator characters sit on a fixed 15-pixel pitch from xx + x + 5,
                        ' while the numerator above is shifted right by nagasa to centre it.
                        For i = 0 To sr.Length - 1
                            If sr.Substring(i, 1) >= "a" And sr.Substring(i, 1) <= "z" Then
                                g.DrawString(sr.Substring(i, 1), fntcc, Brushes.Black, xx + x + 5 + 15 * i, 23 + yy - 12 - 5 + 2)
                            Else
                                If sr.Substring(i, 1) = "^" Then
                                    g.DrawString("2", fntt, Brushes.Black, xx + x + 5 + 15 * i, 23 + yy - 12 + 2)
                                Else
                                    ' ß and á draw a radical whose overline starts one position
                                    ' later and is 10 or 25 pixels long. They also set ima, so the
                                    ' following denominator characters drop 4 pixels. ima is not
                                    ' cleared at the end of the fraction.
                                    If sr.Substring(i, 1) = "ß" Then
                                        g.DrawString("√", fnt, Brushes.Black, xx + x + 5 + 15 * i, 23 + yy - 8)
                                        ima = True
                                        g.DrawLine(pen1b, xx + x + 15 + 15 * (i + 1), 25 + yy - 9, xx + x + 15 + 15 * (i + 1) + 10, 25 + yy - 9)
                                    Else
                                        If sr.Substring(i, 1) = "á" Then
                                            g.DrawString("√", fnt, Brushes.Black, xx + x + 5 + 15 * i, 23 + yy - 8)
                                            ima = True
                                            g.DrawLine(pen1b, xx + x + 15 + 15 * (i + 1), 25 + yy - 9, xx + x + 15 + 15 * (i + 1) + 25, 25 + yy - 9)
                                        Else
                                            If ima = False Then
                                                g.DrawString(sr.Substring(i, 1), fnt, Brushes.Black, xx + x + 5 + 15 * i, 23 + yy - 12)
                                                g.DrawString(sr.Substring(i, 1), fnt, Brushes.Black, xx + x + 5 + 15 * i, 23 + yy - 12)
                                            Else
                                                g.DrawString(sr.Substring(i, 1), fnt, Brushes.Black, xx + x + 5 + 15 * i, 23 + yy - 8)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Next
                        ' The bar length is sight + 8 pixels, with sight set by the denominator at
                        ' 13 per character plus 5. For a two-character denominator, sight is 31,
                        ' the bar is 39 pixels and x advances 43.
                        sight = sr.Length * 13 + 5
                        g.DrawLine(pen1b, xx + x + 5, 25 + yy - 12, xx + x + sight + 13, 25 + yy - 12)
                        x += sight + 7 + 5
                        rx += sr.Length + 1
                    Else
                        '分母が短い場合
                        nagasa = (jous.Length - sr.Length) * 7
                        xxx = xx + x + 5
                        x0 = 0
                        l0 = 0
                        st0 = 0
                        l1 = 0
                        st1 = 0
                        For sl = 0 To jous.Length - 1
                            ' After a √, l0 marks where its overline starts, x0 adds 6 pixels to
                            ' both the bar and the advance, and l1 moves the denominator 2 pixels
                            ' right.
                            If jous.Substring(sl, 1) = "√" Then
                                g.DrawString("√", fnt, Brushes.Black, xxx, yy - 12)
                                l0 = xxx + 15 + 5
                                xxx = xxx + 15 + 2
                                x0 = 6
                                l1 = 2
                            Else
                                If jous.Substring(sl, 1) = "Æ" Then
                                    g.DrawString("+", fnt, Brushes.Black, xxx, yy - 14)
                                    g.DrawString("-", fnt, Brushes.Black, xxx, yy - 4)
                                    xxx = xxx + 14
                                Else
                                    If jous.Substring(sl, 1) = "^" Then
                                        g.DrawString("2", fntt, Brushes.Black, xxx + 4, yy - 12)
                                        xxx = xxx + 10
                                    Else
                                        If jous.Substring(sl, 1) >= "a" And jous.Substring(sl, 1) <= "z" Then
                                            g.DrawString(jous.Substring(sl, 1), fntcc, Brushes.Black, xxx, yy - 12 - 5)
                                        Else
                                            g.DrawString(jous.Substring(sl, 1), fnt, Brushes.Black, xxx, yy - 12)
                                        End If
                                        xxx = xxx + 14
                                    End If
                                End If
                                ' st1 keeps the position just before the last + or - that follows
                                ' the √, so the overline can stop there.
                                If x0 = 6 Then
                                    If jous.Substring(sl, 1) = "+" Or jous.Substring(sl, 1) = "-" Then
                                        st1 = xxx + 5 - 14
                                    End If
                                End If
                            End If
                        Next
                        ' The overline ends at that sign when one followed the root, and otherwise
                        ' at the numerator's end. For √3+1 starting at X, l0 is X + 20, the + sets
                        ' st1 to X + 36 and the end st0 is X + 64, so the line covers only the 3.
                        If x0 = 6 Then
                            st0 = xxx + 5
                            If st0 > st1 And st1 > 0 Then
                                g.DrawLine(pen1b, l0, yy - 11, st1, yy - 11)
                            Else
                                g.DrawLine(pen1b, l0, yy - 11, st0, yy - 11)
                            End If
                        End If
                        For i = 0 To sr.Length - 1
                            If sr.Substring(i, 1) >= "a" And sr.Substring(i, 1) <= "z" Then
                                g.DrawString(sr.Substring(i, 1), fntcc, Brushes.Black, xx + x + 5 + nagasa + l1 + 15 * i, 23 + yy - 12 - 5 + 2)
                            Else
                                If sr.Substring(i, 1) = "^" Then
                                    g.DrawString("2", fntt, Brushes.Black, xx + x + 5 + nagasa + l1 + 15 * i, 23 + yy - 12 + 2)
                                Else
                                    If sr.Substring(i, 1) = "ß" Then
                                        g.DrawString("√", fnt, Brushes.Black, xx + x + 5 + nagasa + l1 + 15 * i, 23 + yy - 8)
                                        ima = True
                                        g.DrawLine(pen1b, xx + x + 15 + nagasa + l1 + 15 * (i + 1), 25 + yy - 9, xx + x + 15 + nagasa + l1 + 15 * (i + 1) + 10, 25 + yy - 9)
                                    Else
                                        If sr.Substring(i, 1) = "á" Then
                                            g.DrawString("√", fnt, Brushes.Black, xx + x + 5 + nagasa + l1 + 15 * i, 23 + yy - 8)
                                            ima = True
                                            g.DrawLine(pen1b, xx + x + 15 + nagasa + l1 + 15 * (i + 1), 25 + yy - 9, xx + x + 15 + nagasa + l1 + 15 * (i + 1) + 25, 25 + yy - 9)
                                        Else
                                            If ima = False Then
                                                g.DrawString(sr.Substring(i, 1), fnt, Brushes.Black, xx + x + 5 + nagasa + l1 + 15 * i, 23 + yy - 12)
                                            Else
                                                g.DrawString(sr.Substring(i, 1), fnt, Brushes.Black, xx + x + 5 + nagasa + l1 + 15 * i, 23 + yy - 8)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Next
                        ' sight is 14 per numerator character plus 5, and x0 adds to both the bar
                        ' and the advance. For √3+1, sight is 61, the bar runs from x + 5 to x +
                        ' 74 and x advances 74.
                        sight = jous.Length * 14 + 5
                        g.DrawLine(pen1b, xx + x + 5, 25 + yy - 12, xx + x + sight + 7 + x0, 25 + yy - 12)
                        x += sight + 7 + 5 + x0 - 5
                        rx += jous.Length + 1
                    End If
                End If
            Else
                ' Any other character is drawn plainly, and its Shift_JIS byte count decides its
                ' width. A single-byte character takes 14 pixels and 1 unit; a double-byte one
                ' takes 28 pixels and 2 units.
                g.DrawString(Strings.Left(st, 1), fnt, Brushes.Black, xx + x, yy)
                If Strings.Left(st, 1).Length = LenB(Strings.Left(st, 1)) Then
                    x += 14
                    rx += 1
                Else
                    ' A ° that reaches this branch advances only 12 pixels, but it still counts as
                    ' 2 units.
                    If Strings.Left(st, 1) = "°" Then
                        x += 12
                    Else
                        x += 28
                    End If
                    rx += 2
                End If
            End If
            ' This wrap check runs after every token. If the next character is one of the listed
            ' full stops or commas, it is drawn at the end of this line and skipped, so it never
            ' starts the next line. The appended space keeps the length of st in step with the
            ' loop.
            If rx >= su * 2 Or x > (27 * su) Then
                If Mid(st, 2, 1) = "。" Or Mid(st, 2, 1) = "，" Or Mid(st, 2, 1) = "," Or Mid(st, 2, 1) = "｡" Then
                    g.DrawString(Mid(st, 2, 1), fnt, Brushes.Black, xx + x, yy)
                    st = st & " "
                    st = st.Remove(0, 1)
                End If
                rx = 0
                yy += gy
                x = 0
            End If
            st = st.Remove(0, 1)
        Next
        g0.Dispose()
        img0.Dispose()
    End Sub
    ''' <summary>
    ''' Reads the first line of TEST4.txt as UTF-8. Field 0 is the title, field 1 the count and
    ''' field 2 the unit, followed by the values. Any failure, such as a missing file, an empty file
    ''' or too few fields, shows a message, clears yobiok and sets ft, so the next Button1 click
    ''' uses random data.
    ''' </summary>
    Public Sub yobi()
        Dim reader As System.IO.StreamReader = Nothing
        ' GetFullPath resolves the relative data folder against the current working directory,
        ' which need not be the program's own folder.
        Dim filename As String = System.IO.Path.GetFullPath(".\data\")
        Dim i As Integer
        filename += "TEST4.txt"
        '読み込み
        Try
            reader = New System.IO.StreamReader(filename, System.Text.Encoding.GetEncoding("utf-8"))
            Dim line As String
            ' Only the first line is read, so every record must be on it. On an empty file
            ' ReadLine gives Nothing, and the Split below then throws into the Catch.
            line = reader.ReadLine
            Dim h = line.Split(","c)
            taitol = h(0)
            nums = h(1)
            ' A count that is not an integer becomes 105. nums keeps the raw text either way, so
            ' Label1 still shows that text.
            If Integer.TryParse(nums, i) Then
                num = i
            Else
                num = 105
            End If
            tani = h(2)
            ' Reads h(3)..h(num+2) into data(1)..data(num). The line needs at least num + 3
            ' fields, and num must be at most 105; otherwise an exception lands in the Catch.
            For i = 3 To num + 2
                data(i - 2) = h(i)
            Next
            yobiok = True
        Catch exp As Exception
            MessageBox.Show(exp.Message, "TEST4.txtを呼び込みできませんでした。")
            yobiok = False
            ft = True
        Finally
            ' The reader is closed in Finally, whether reading succeeded or not.
            If reader IsNot Nothing Then
                reader.Close()
                reader.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Fills data, from the file on the first click and randomly afterwards, then parses it into da
    ''' and sets kmax and kmin. It writes the summary into Label1 to Label3, lays the records out as
    ''' a grid of yellow labels and swaps Button1 for Button2. The group boxes are shown first,
    ''' before any early exit.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim t As Integer
        Dim dtx, dty, x, y As Integer
        For i = 1 To 5
            Me.Controls("GroupBox" & i).Show()
        Next
        ' When the read fails, yobi has already set ft, so only this click ends early and the next
        ' one generates data.
        If ft = False Then
            yobi()
            If yobiok = False Then Exit Sub
        Else
            ' Random.Next excludes its upper bound, so rnd.Next(0, 3) picks one of three patterns
            ' and rnd.Next(10, 31) gives 10 to 30. Each pattern fills 100 records in five blocks
            ' of 20 with different ranges. The Integer results are stored in data as text.
            Select Case rnd.Next(0, 3)
                Case 0
                    For t = 1 To 20
                        data(t) = rnd.Next(10, 31)
                    Next
                    For t = 21 To 40
                        data(t) = rnd.Next(15, 26)
                    Next
                    For t = 41 To 60
                        data(t) = rnd.Next(15, 26)
                    Next
                    For t = 61 To 80
                        data(t) = rnd.Next(17, 25)
                    Next
                    For t = 81 To 100
                        data(t) = rnd.Next(17, 25)
                    Next
                Case 1
                    For t = 1 To 20
                        data(t) = rnd.Next(10, 31)
                    Next
                    For t = 21 To 40
                        data(t) = rnd.Next(10, 25)
                    Next
                    For t = 41 To 60
                        data(t) = rnd.Next(15, 31)
                    Next
                    For t = 61 To 80
                        data(t) = rnd.Next(15, 20)
                    Next
                    For t = 81 To 100
                        data(t) = rnd.Next(20, 25)
                    Next
                Case 2
                    For t = 1 To 20
                        data(t) = rnd.Next(10, 31)
                    Next
                    For t = 21 To 40
                        data(t) = rnd.Next(10, 25)
                    Next
                    For t = 41 To 60
                        data(t) = rnd.Next(15, 31)
                    Next
                    For t = 61 To 80
                        data(t) = rnd.Next(12, 17)
                    Next
                    For t = 81 To 100
                        data(t) = rnd.Next(23, 29)
                    Next
            End Select
            ' The random set takes a fixed softball-throw title, a count of 100 and the unit m.
            taitol = "ソフトボール投げ"
            num = 100
            nums = "100"
            tani = "m"
        End If
        ' Every entry from 1 to num must be integer text, because Integer.Parse throws otherwise.
        ' This step is not inside yobi's Try.
        For t = 1 To num
            da(t) = Integer.Parse(data(t))
        Next
        ' da.Max covers the whole array, including index 0 and entries past num. Those hold 0
        ' unless an earlier load filled them, so with non-negative records kmax is the largest
        ' record.
        kmax = da.Max
        ' kmin starts at 100, so it reports the smaller of 100 and the smallest record.
        kmin = 100
        For t = 1 To num
            If da(t) < kmin Then kmin = da(t)
        Next
        ' Label1 gives the title, count, maximum and minimum. Label2 and Label3 tell the user that
        ' the statistics button shows frequency tables and histograms for different class starts
        ' and widths.
        Label1.Text = "　資料は" & taitol & nums & "人の記録で，" &
            "最大値は" & kmax.ToString() & "m，最小値は" & kmin.ToString() & "mである。"
        Label2.Text = "統計処理クリックで"
        Label3.Text = "　階級の出だし，階級の幅を変えて度数分布表とヒストグラムを表示"
        ' testlabel is resized to num + 1 entries. Index 0 is an empty default label, which is
        ' added to the form with the rest and removed by Button3_Click.
        ReDim testlabel(num)
        testlabel(0) = New Label()
        For t = 1 To testlabel.Length - 1
            testlabel(t) = New Label()
            testlabel(t).Name = t.ToString
            testlabel(t).Text = data(t)
            testlabel(t).Size = New Size(30, 20)
            testlabel(t).Font = New Font("ＭＳ　ゴシック", 10)
            testlabel(t).TextAlign = ContentAlignment.MiddleCenter
            testlabel(t).BackColor = Color.Yellow
            testlabel(t).BorderStyle = BorderStyle.FixedSingle
            ' Labels go 20 to a row. y holds the row count so far and changes only at multiples of
            ' 20, and a multiple of 20 goes in column 20 of the row before. t 20 lands at column
            ' 20 of row 0; t 45 gets y 2, column 5 and row 2, placed at (230, 139).
            If t Mod 20 = 0 Then
                y = t / 20
            End If
            x = t - 20 * y
            If t Mod 20 = 0 Then
                dtx = x + 20
                dty = y - 1
            Else
                dtx = x
                dty = y
            End If
            testlabel(t).Location = New Point((dtx * 34) + 60, 23 * (dty + 1) + 70)
        Next
        Me.Controls.AddRange(testlabel)
        Button1.Hide()
        Button3.Hide()
        Button2.Show()
        ' Setting ft here makes every later Button1 click generate random data instead of reading
        ' the file.
        ft = True
    End Sub
    ''' <summary>
    ''' Bins da into classes of width haba starting at kaisi and adds the table as kai2label and
    ''' d2label at (syokix, syokiy). It redraws img0 to img3 with the four graphs, shows Form32 and
    ''' puts the class-mark mean in Label5. Button2_Click calls it with kaisi 7 and haba 2, and
    ''' dosubun3 to dosubun6 repeat the same steps with their own arrays, forms and labels.
    ''' </summary>
    Public Sub dosubun2(kaisi As Integer, haba As Integer, syokix As Integer, syokiy As Integer)
        Dim ix As Integer
        Dim p0 As Integer
        Dim gxmax, rxmax As Integer
        Dim sx, yy As Integer
        Dim kai, t1 As Integer
        Dim kage As Single
        Dim sx1, sx2, sy1, sy2 As Integer
        ' kai is (kmax - kaisi) / haba + 2, using floating division, and the Integer store rounds
        ' to the nearest value with ties to even. With kmax 30, kaisi 7 and haba 2, 23 / 2 = 11.5
        ' plus 2 gives 13.5, stored as 14. The classes then run from 7–9 to 33–35.
        kai = kmax - kaisi
        kai = kai / haba + 2
        yy = 40
        ' kk2 keeps kai so Button3_Click knows how many labels to remove.
        kk2 = kai
        ' kaisu(0) and kaisu(kai + 1) are never counted into, so they stay 0 as empty classes
        ' before and after the table; this makes the bars and polygons start and end at zero.
        ' ruisekikaisu(0) stays 0, and its last entry is set to gokei below.
        Dim kaisu(kai + 1) As Integer
        Dim ruisekikaisu(kai + 1) As Integer
        Dim gokei As Integer
        For ix = 1 To kai + 1
            kaisu(ix) = 0 : ruisekikaisu(ix) = 0
        Next
        ' Class j holds values v with kaisi + haba * (j - 1) <= v < kaisi + haba * j, so a value
        ' on a boundary goes to the upper class. Values below kaisi, or at or past kaisi + haba *
        ' kai, fall in no class, which can leave gokei below num.
        For ix = 1 To num
            For j = 1 To kai
                '点数計算 j 回目
                If da(ix) >= (haba * j + kaisi - haba) And da(ix) < (haba * j + kaisi) Then
                    kaisu(j) = kaisu(j) + 1
                End If
            Next
        Next
        '据えおき
        p0 = 0
        ' ruisekikaisu(ix) is the running total of the counts through class ix.
        For ix = 1 To kai
            p0 += kaisu(ix)
            ruisekikaisu(ix) = p0
        Next
        gokei = 0
        For ix = 1 To kai
            gokei += kaisu(ix)
        Next
        ' Setting the last entry to gokei makes the cumulative polyline finish level at the top
        ' instead of dropping back to zero.
        ruisekikaisu(kai + 1) = gokei

        ' The labels are spaced 20 pixels apart at y = syokiy - 20 + 20 * index. The header sits
        ' at syokiy - 20, the class rows start at syokiy and the total is at syokiy + 20 * kai.
        ' The class column is at syokix + 30, and the count column is 80 pixels to its right.
        ReDim kai2label(kai + 1)
        ix = 0
        kai2label(ix) = New Label()
        kai2label(ix).Name = ix.ToString()
        kai2label(ix).Text = "階　級(" & tani & ")"
        kai2label(ix).Size = New Size(80, 20)
        kai2label(ix).Font = New Font("ＭＳ　ゴシック", 8)
        kai2label(ix).TextAlign = ContentAlignment.MiddleCenter
        kai2label(ix).BackColor = Color.White
        kai2label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        kai2label(ix).Location = New Point(syokix + 30, syokiy + 20 * t1 + 20 - yy)
        For ix = 1 To kai
            kai2label(ix) = New Label()
            kai2label(ix).Name = ix.ToString()
            ' Each class label shows its lower and upper bounds, for example 7 ～ 9 for class 1
            ' when kaisi is 7 and haba is 2.
            Dim kasa = (haba * ix + kaisi - haba).ToString() + " ～ " + (haba * ix + kaisi).ToString()
            kai2label(ix).Text = kasa
            kai2label(ix).Size = New Size(80, 20)
            kai2label(ix).Font = New Font("ＭＳ　ゴシック", 10)
            kai2label(ix).TextAlign = ContentAlignment.MiddleCenter
            kai2label(ix).BackColor = Color.White
            kai2label(ix).BorderStyle = BorderStyle.FixedSingle
            t1 = ix
            kai2label(ix).Location = New Point(syokix + 30, syokiy + 20 * t1 + 20 - yy)
        Next
        ix = kai + 1
        kai2label(ix) = New Label()
        kai2label(ix).Name = ix.ToString()
        kai2label(ix).Text = "合　　計"
        kai2label(ix).Size = New Size(80, 20)
        kai2label(ix).Font = New Font("ＭＳ　ゴシック", 8)
        kai2label(ix).TextAlign = ContentAlignment.MiddleCenter
        kai2label(ix).BackColor = Color.White
        kai2label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        kai2label(ix).Location = New Point(syokix + 30, syokiy + 20 * t1 + 20 - yy)
        Me.Controls.AddRange(kai2label)

        ReDim d2label(kai + 1)
        ix = 0
        d2label(ix) = New Label()
        d2label(ix).Name = ix.ToString()
        d2label(ix).Text = "度 数"
        d2label(ix).Size = New Size(40, 20)
        d2label(ix).Font = New Font("ＭＳ　ゴシック", 8)
        d2label(ix).TextAlign = ContentAlignment.MiddleRight
        d2label(ix).BackColor = Color.White
        d2label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        d2label(ix).Location = New Point(syokix + 110, syokiy + 20 * t1 + 20 - yy)
        For ix = 1 To kai
            d2label(ix) = New Label()
            d2label(ix).Name = ix.ToString()
            d2label(ix).Text = kaisu(ix).ToString()
            d2label(ix).Size = New Size(40, 20)
            d2label(ix).Font = New Font("ＭＳ　ゴシック", 10)
            d2label(ix).TextAlign = ContentAlignment.BottomRight
            d2label(ix).BackColor = Color.White
            d2label(ix).BorderStyle = BorderStyle.FixedSingle
            t1 = ix
            d2label(ix).Location = New Point(syokix + 110, syokiy + 20 * t1 + 20 - yy)
        Next
        ix = kai + 1
        d2label(ix) = New Label()
        d2label(ix).Name = ix.ToString()
        d2label(ix).Text = gokei.ToString()
        d2label(ix).Size = New Size(40, 20)
        d2label(ix).Font = New Font("ＭＳ　ゴシック", 10)
        d2label(ix).TextAlign = ContentAlignment.MiddleRight
        d2label(ix).BackColor = Color.White
        d2label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        d2label(ix).Location = New Point(syokix + 110, syokiy + 20 * t1 + 20 - yy)
        Me.Controls.AddRange(d2label)
        ' gxmax is the bar width that fits kai + 2 bars into 400 pixels, sx the pixels per count
        ' with two counts of headroom, and ix the x offset that centres kai bars. kai 14 gives
        ' gxmax 25 and ix 30, and a largest count of 18 gives sx 15.
        gxmax = 400 / (kai + 2)
        rxmax = 0
        For ix = 0 To kai
            If kaisu(ix) > rxmax Then rxmax = kaisu(ix)
        Next
        sx = 300 / (rxmax + 2)
        ix = (400 - kai * gxmax) / 2 + 5
        g0.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g0.DrawString("度数", fnt10, Brushes.Black, 10, 20)
        g0.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            ' Each boundary value is drawn 5 pixels left of the edge of the bar it starts, since
            ' bar i2 begins at ix + i2 * gxmax + 5.
            g0.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To rxmax + 1
            g0.DrawLine(pen2, 50, 350 - i2 * sx, 450, 350 - i2 * sx)
        Next
        ' Count labels appear at every second gridline, and two-digit numbers start 5 pixels
        ' further left.
        For i2 = 2 To rxmax + 1 Step 2
            If i2.ToString().Length >= 2 Then
                g0.DrawString(i2.ToString(), fnt10, Brushes.Black, 30, 350 - i2 * sx - 5)
            Else
                g0.DrawString(i2.ToString(), fnt10, Brushes.Black, 35, 350 - i2 * sx - 5)
            End If
        Next

        ' Bar 0 is the empty class before the first, so it has zero height; bars 1 to kai follow
        ' the table.
        For i2 = 0 To kai
            g0.FillRectangle(Brushes.LemonChiffon, ix + i2 * gxmax + 5, 350 - kaisu(i2) * sx, gxmax, kaisu(i2) * sx)
            g0.DrawRectangle(pen3, ix + i2 * gxmax + 5, 350 - kaisu(i2) * sx, gxmax, kaisu(i2) * sx)
        Next
        g0.DrawRectangle(pen1, 50, 50, 400, 300)

        g1.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g1.DrawString("度数折れ線", fnt10, Brushes.Black, 10, 20)
        g1.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g1.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To rxmax + 1
            g1.DrawLine(pen2, 50, 350 - i2 * sx, 450, 350 - i2 * sx)
        Next
        For i2 = 2 To rxmax + 1 Step 2
            If i2.ToString().Length >= 2 Then
                g1.DrawString(i2.ToString(), fnt10, Brushes.Black, 30, 350 - i2 * sx - 5)
            Else
                g1.DrawString(i2.ToString(), fnt10, Brushes.Black, 35, 350 - i2 * sx - 5)
            End If
        Next
        ' The polygon joins the midpoints of neighbouring bars from bar 0 to bar kai + 1, both of
        ' them empty, so it starts and ends on the baseline.
        For i2 = 0 To kai
            sx1 = ix + i2 * gxmax + 5 + gxmax / 2
            sx2 = ix + (i2 + 1) * gxmax + 5 + gxmax / 2
            sy1 = 350 - kaisu(i2) * sx
            sy2 = 350 - kaisu(i2 + 1) * sx
            g1.DrawLine(pen3, sx1, sy1, sx2, sy2)
        Next
        g1.DrawRectangle(pen1, 50, 50, 400, 300)

        g2.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g2.DrawString("相対度数", fnt10, Brushes.Black, 10, 20)
        g2.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g2.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To rxmax + 1
            ' Gridline i2 and its label are drawn at the pixel height of relative frequency i2/100,
            ' that is, of count i2*gokei/100.
            sy1 = 350 - i2 * sx * gokei / 100
            g2.DrawLine(pen2, 50, sy1, 450, sy1)
        Next
        g2.DrawString("0", fnt10, Brushes.Black, 37, 345)
        ' Labels show i2 / 100, and a three-character result gets an extra 0, so 0.1 reads 0.10.
        ' The polygon below reuses the count heights, so its shape matches the frequency polygon.
        For i2 = 2 To rxmax + 1 Step 2
            If (i2 / 100).ToString().Length = 3 Then
                g2.DrawString((i2 / 100).ToString() & "0", fnt10, Brushes.Black, 20, 350 - i2 * sx * gokei / 100 - 5)
            Else
                g2.DrawString((i2 / 100).ToString(), fnt10, Brushes.Black, 20, 350 - i2 * sx * gokei / 100 - 5)
            End If
        Next
        For i2 = 0 To kai
            sx1 = ix + i2 * gxmax + 5 + gxmax / 2
            sx2 = ix + (i2 + 1) * gxmax + 5 + gxmax / 2
            sy1 = 350 - kaisu(i2) * sx
            sy2 = 350 - kaisu(i2 + 1) * sx
            g2.DrawLine(pen3, sx1, sy1, sx2, sy2)
        Next
        g2.DrawRectangle(pen1, 50, 50, 400, 300)

        g3.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g3.DrawString("累積相対度数", fnt10, Brushes.Black, 10, 20)
        g3.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g3.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        ' The cumulative scale is fixed: nine gridlines 30 pixels apart stand for 0.1 to 0.9, with
        ' 1.0 at the top edge.
        For i2 = 1 To 9
            sy1 = 350 - i2 * 30
            g3.DrawLine(pen2, 50, sy1, 450, sy1)
        Next
        g3.DrawString("0", fnt10, Brushes.Black, 37, 345)
        g3.DrawString("1.0", fnt10, Brushes.Black, 27, 45)
        For i2 = 1 To 9
            g3.DrawString((i2 / 10).ToString(), fnt10, Brushes.Black, 27, 350 - i2 * 30 - 5)
        Next
        For i2 = 0 To kai
            sx1 = ix + i2 * gxmax + 5 + gxmax / 2
            sx2 = ix + (i2 + 1) * gxmax + 5 + gxmax / 2
            ' 300 px per whole, so the total reaches the top line labelled 1.0.
            sy1 = 350 - ruisekikaisu(i2) * 300 / gokei
            sy2 = 350 - ruisekikaisu(i2 + 1) * 300 / gokei
            g3.DrawLine(pen3, sx1, sy1, sx2, sy2)
        Next
        g3.DrawRectangle(pen1, 50, 50, 400, 300)
        ' Form32 is shown right after img0 to img3 are drawn, before dosubun3 redraws them.
        Form32.Show()
        ' kage sums count times class mark, where class ix has mark kaisi + haba * (ix - 1) + haba
        ' / 2, for example 8 for class 7–9. Dividing by gokei gives the mean from the table, which
        ' can differ from the raw mean in Label4. A gokei of 0 gives no finite value.
        kage = 0
        For ix = 0 To kai
            kage += kaisu(ix) * ((kaisi + haba * (ix - 1)) + haba / 2)
        Next
        Label5.Text = kage / gokei
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Form37.Show()
    End Sub

    ''' <summary>
    ''' Draws a full worksheet onto img through g: the problem text, a frequency table and frames
    ''' for four graphs. kotahyou fills the relative, cumulative and cumulative relative columns.
    ''' kotapri adds class marks, the provisional-mean columns and the mean, and draws the bars and
    ''' polylines. The kotapri table columns appear only when kotahyou is also True.
    ''' </summary>
    Public Sub Dosuall(kaisi As Integer, haba As Integer, kotapri As Boolean, kotahyou As Boolean)
        Dim dtx, dty As Integer
        dtx = 0 : dty = 0
        Dim setumei As String
        ' setumei asks for the four graphs and for the mean to two decimals from the table. gyou2
        ' wraps it at 46 full-width characters beside the 問 tag.
        setumei = "　下の度数分布表は" & taitol & num.ToString & "人の記録である。この記録のヒストグラム，度数折れ線，相対度数と累積相対度数のグラフを作りなさい。また，表から平均値(小数第2位まで)を求めなさい。"
        gyou2(0, dty, "問", 4)
        gyou2(30, dty, setumei, 46)
        Dim st0, st1 As String

        '初期配列定数
        Dim dosu() As Integer
        ' The graphs read dosu(kai + 1), so dosu is sized to kai + 1 once kai is known.
        Dim kai, gxmax, sx As Integer
        kai = kmax - kaisi
        kai = kai / haba + 2
        ReDim dosu(kai + 1)

        Dim ruiseki, ruisekitugi As Integer
        Dim kage2, bunsi As Single
        Dim ix, ruisekimax, rxmax, kage As Integer
        Dim gj, banngoh, banngoh1 As Integer
        Dim sx1, sy1, sx2, sy2 As Integer
        '配列のための初期設定

        For i2 = 1 To kai
            dosu(i2) = 0
        Next
        For i2 = 1 To num
            For i1 = 1 To kai
                '点数計算 j 回目
                If da(i2) >= (haba * i1 + kaisi - haba) And da(i2) < (haba * i1 + kaisi) Then
                    dosu(i1) = dosu(i1) + 1
                End If
            Next
        Next

        ' ruisekimax is the number of records that fell into a class. It is both the table total
        ' and the divisor for every relative value.
        ruisekimax = 0
        For i2 = 1 To kai
            ruisekimax += dosu(i2)
        Next
        ' The plots here are 500 by 400, so gxmax is 500 / (kai + 2) and sx is 400 / (rxmax + 2).
        ' With kai 14, gxmax is 31 and ix is (500 - 434) / 2 + 5 = 38.
        gxmax = 500 / (kai + 2)
        rxmax = 0

        For i2 = 0 To kai
            If dosu(i2) > rxmax Then rxmax = dosu(i2)
        Next
        sx = 400 / (rxmax + 2)
        ix = (500 - kai * gxmax) / 2 + 5
        ' The table's top-left corner is at (50, 120). Row i2 has its text 60 + 40 * i2 below that
        ' and its separator at 90 + 40 * i2.
        dtx = 50 : dty = 120
        g.DrawString("階級(m)", fnt1, Brushes.Black, 15 + dtx, 8 + dty)
        g.DrawString("度数(人)", fnt1, Brushes.Black, 120 + dtx, 8 + dty)
        ' The 計 (total) label goes just below the last listed class, between the two thick rules
        ' drawn further down.
        g.DrawString("計", fnt1, Brushes.Black, 40 + dtx, 95 + dty + 40 * (kai - 2))
        g.DrawString("相対度数", fnt1, Brushes.Black, 230 + dtx, 8 + dty)
        g.DrawString("累積度数(人)", fnt1, Brushes.Black, 355 + dtx, 8 + dty)
        g.DrawString("累積相対度数", fnt1, Brushes.Black, 520 + dtx, 8 + dty)
        g.DrawString("階級値(m)", fnt1, Brushes.Black, 700 + dtx, 8 + dty)
        g.DrawString("以上　　　　未満", fnt10, Brushes.Black, 10 + dtx, 50 + dty)
        ' kage2 is the provisional mean kaisi + haba * (kai - 2) / 2 + haba / 2, kept as Single.
        ' With kaisi 7, haba 2 and kai 14 it is 7 + 12 + 1 = 20, the mark of class 19–21.
        kage2 = kaisi + (haba * (kai - 2) / 2) + haba / 2
        If kotapri = True Then
            g.DrawString("仮平均差", fnt16, Brushes.Black, 835 + dtx, 8 + dty)
            g.DrawString("仮平均差×度数", fnt16, Brushes.Black, 935 + dtx, 8 + dty)
            g.DrawString("仮平均 " & kage2.ToString(), fnt16, Brushes.Black, 850 + dtx, 95 + dty + 40 * (kai - 1))
        End If
        bunsi = 0 : ruiseki = 0
        ' Rows run over i2 = 0 to kai - 2, that is, classes 1 to kai - 1, and class kai is not
        ' listed. Single-digit bounds get leading spaces so the ranges line up.
        For i2 = 0 To kai - 2
            st0 = (kaisi + haba * i2).ToString()
            If st0.Length = 1 Then
                st0 = "  " & st0
            End If
            st1 = (kaisi + haba * (i2 + 1)).ToString()
            If st1.Length = 1 Then
                st1 = " " & st1
            End If
            g.DrawString(st0 & "～" & st1, fnt1, Brushes.Black, dtx + 10, 60 + dty + 40 * i2)
            g.DrawLine(npen, 0 + dtx, 90 + dty + 40 * i2, 1150 + dtx, 90 + dty + 40 * i2)
            If dosu(i2 + 1).ToString().Length = 1 Then
                g.DrawString(dosu(i2 + 1).ToString(), fnt, Brushes.Black, dtx + 162, 60 + dty + 40 * i2)
            Else
                g.DrawString(dosu(i2 + 1).ToString(), fnt, Brushes.Black, dtx + 155, 60 + dty + 40 * i2)
            End If

            If kotahyou = True Then
                ' Relative frequency is rounded to thousandths in the Integer kage and shown as
                ' kage / 1000, padded to two decimals. 0 or 1 becomes 0.00 or 1.00, and a
                ' one-decimal value such as 0.1 becomes 0.10. For example, 7 of 100 records gives
                ' kage 70, shown as 0.07.
                kage = dosu(i2 + 1) * 1000 / ruisekimax
                If (kage / 1000).ToString().Length = 1 Then
                    g.DrawString((kage / 1000).ToString() & ".00", fnt, Brushes.Black, dtx + 255, 60 + dty + 40 * i2)
                Else
                    If (kage / 1000).ToString().Length = 3 Then
                        g.DrawString((kage / 1000).ToString() & "0", fnt, Brushes.Black, dtx + 255, 60 + dty + 40 * i2)
                    Else
                        g.DrawString((kage / 1000).ToString(), fnt, Brushes.Black, dtx + 255, 60 + dty + 40 * i2)
                    End If
                End If

                ruiseki = ruiseki + dosu(i2 + 1)
                ' Cumulative counts shift left by 5 pixels for two digits and by 15 for three, so
                ' they stay right-aligned.
                If ruiseki.ToString().Length = 1 Then
                    g.DrawString(ruiseki.ToString(), fnt, Brushes.Black, dtx + 425, 60 + dty + 40 * i2)
                ElseIf ruiseki.ToString().Length = 2 Then
                    g.DrawString(ruiseki.ToString(), fnt, Brushes.Black, dtx + 420, 60 + dty + 40 * i2)
                Else
                    g.DrawString(ruiseki.ToString(), fnt, Brushes.Black, dtx + 410, 60 + dty + 40 * i2)
                End If

                ' Cumulative relative frequency is rounded the same way, but only the whole-number
                ' case is padded, so 1 becomes 1.00.
                kage = ruiseki * 1000 / ruisekimax
                If (kage / 1000).ToString().Length = 1 Then
                    g.DrawString((kage / 1000).ToString() & ".00", fnt, Brushes.Black, dtx + 575, 60 + dty + 40 * i2)
                Else
                    g.DrawString((kage / 1000).ToString(), fnt, Brushes.Black, dtx + 575, 60 + dty + 40 * i2)
                End If

                If kotapri = True Then
                    ' The class mark is (lower bound * 10 + haba * 5) / 10, a floating division
                    ' stored as text. kaisi 4, haba 3 and i2 0 give (40 + 15) / 10 = 5.5, while
                    ' kaisi 7 and haba 2 give 8. A one-character mark is drawn 14 pixels further
                    ' right.
                    st0 = ((kaisi + haba * i2) * 10 + haba * 5) / 10
                    If st0.Length = 1 Then
                        g.DrawString(st0, fnt, Brushes.Black, dtx + 744, 60 + dty + 40 * i2)
                    Else
                        g.DrawString(st0, fnt, Brushes.Black, dtx + 730, 60 + dty + 40 * i2)
                    End If
                    ' Each row shows the mark minus kage2 and that difference times the count.
                    ' bunsi sums the products, so bunsi / ruisekimax + kage2 is the table mean.
                    ' With kage2 20, class 7–9 has a difference of -12.
                    g.DrawString(((kaisi + haba * i2 + haba / 2) - kage2).ToString(), fnt16, Brushes.Black, dtx + 850, 60 + dty + 40 * i2)
                    g.DrawString((((kaisi + haba * i2 + haba / 2) - kage2) * dosu(i2 + 1)).ToString(), fnt16, Brushes.Black, dtx + 950, 60 + dty + 40 * i2)
                    bunsi = bunsi + (((kaisi + haba * i2 + haba / 2) - kage2) * dosu(i2 + 1))
                End If
            End If
        Next
        ' The total row gets 1 in the relative column and the sum of the products. The mean and
        ' its unit go two rows lower, beside the 平均 label.
        If kotapri = True Then
            g.DrawString("1", fnt, Brushes.Black, 255 + dtx, 95 + dty + 40 * (kai - 2))
            g.DrawString("計 " & bunsi.ToString(), fnt16, Brushes.Black, 950 + dtx, 95 + dty + 40 * (kai - 2))
            g.DrawString((bunsi / ruisekimax + kage2).ToString() & tani, fnt1, Brushes.Black, 1100 + dtx, 95 + dty + 40 * (kai))
        End If
        g.DrawString(ruisekimax.ToString(), fnt, Brushes.Black, 145 + dtx, 95 + dty + 40 * (kai - 2))
        g.DrawString("平均 ", fnt1, Brushes.Black, 1030 + dtx, 95 + dty + 40 * (kai))
        ' Thick rules frame columns 0 to 830, and light rules frame the provisional-mean area from
        ' 830 to 1150. The three thin diagonals cross out the total row's cumulative count,
        ' cumulative relative and class-mark cells.
        g.DrawLine(pen2b, 0 + dtx, 0 + dty, 830 + dtx, 0 + dty)
        g.DrawLine(pen2b, 0 + dtx, 45 + dty, 830 + dtx, 45 + dty)
        g.DrawLine(npen, 830 + dtx, 0 + dty, 1150 + dtx, 0 + dty)
        g.DrawLine(npen, 830 + dtx, 45 + dty, 1150 + dtx, 45 + dty)
        g.DrawLine(pen2b, 0 + dtx, 90 + dty + 40 * (kai - 2), 830 + dtx, 90 + dty + 40 * (kai - 2))
        g.DrawLine(pen2b, 0 + dtx, 90 + dty + 40 * (kai - 1), 830 + dtx, 90 + dty + 40 * (kai - 1))
        g.DrawLine(pen1b, 515 + dtx, 90 + dty + 40 * (kai - 1), 695 + dtx, 90 + dty + 40 * (kai - 2))
        g.DrawLine(pen1b, 350 + dtx, 90 + dty + 40 * (kai - 1), 515 + dtx, 90 + dty + 40 * (kai - 2))
        g.DrawLine(pen1b, 695 + dtx, 90 + dty + 40 * (kai - 1), 830 + dtx, 90 + dty + 40 * (kai - 2))
        g.DrawLine(pen2b, 0 + dtx, 0 + dty, 0 + dtx, 90 + dty + 40 * (kai - 1))
        g.DrawLine(pen2b, 115 + dtx, 0 + dty, 115 + dtx, 90 + dty + 40 * (kai - 1))
        g.DrawLine(pen2b, 225 + dtx, 0 + dty, 225 + dtx, 90 + dty + 40 * (kai - 1))
        g.DrawLine(pen2b, 350 + dtx, 0 + dty, 350 + dtx, 90 + dty + 40 * (kai - 1))
        g.DrawLine(pen2b, 515 + dtx, 0 + dty, 515 + dtx, 90 + dty + 40 * (kai - 1))
        g.DrawLine(pen2b, 695 + dtx, 0 + dty, 695 + dtx, 90 + dty + 40 * (kai - 1))
        g.DrawLine(pen2b, 830 + dtx, 0 + dty, 830 + dtx, 90 + dty + 40 * (kai - 1))

        'ヒストグラムの描画
        dtx = 50 : dty = 800
        g.DrawString("ヒストグラム", fnt1, Brushes.Black, 20 + dtx, 5 + dty)
        g.DrawString("(人)", fnt10, Brushes.Black, 23 + dtx, 40 + dty)
        g.DrawString("(" & tani & ")", fnt10, Brushes.Black, 530 + dtx, 455 + dty)
        '横目盛り
        For i2 = 1 To kai + 1
            g.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax + dtx, 455 + dty)
        Next
        For i2 = 1 To rxmax + 1
            g.DrawLine(pen2, 50 + dtx, 450 - i2 * sx + dty, 550 + dtx, 450 - i2 * sx + dty)
        Next
        For i2 = 2 To rxmax + 1 Step 2
            If i2.ToString().Length >= 2 Then
                g.DrawString(i2.ToString(), fnt10, Brushes.Black, 30 + dtx, 450 - i2 * sx - 5 + dty)
            Else
                g.DrawString(i2.ToString(), fnt10, Brushes.Black, 35 + dtx, 450 - i2 * sx - 5 + dty)
            End If
        Next
        ' Short ticks mark each class boundary on the baseline. The bars themselves appear only on
        ' the answer sheet, when kotapri is True.
        For i2 = 0 To kai
            g.DrawLine(pen2, ix + (i2 + 1) * gxmax + 5 + dtx, 450 + dty - 2, ix + (i2 + 1) * gxmax + 5 + dtx, 450 + dty + 2)
            If kotapri = True Then
                g.FillRectangle(Brushes.LemonChiffon, ix + i2 * gxmax + 5 + dtx, 450 - dosu(i2) * sx + dty, gxmax, dosu(i2) * sx)
                g.DrawRectangle(pen3, ix + i2 * gxmax + 5 + dtx, 450 - dosu(i2) * sx + dty, gxmax, dosu(i2) * sx)
            End If
        Next
        g.DrawRectangle(pen1, 50 + dtx, 50 + dty, 500, 400)
        g.DrawString("0", fnt10, Brushes.Black, 36 + dtx, 445 + dty)

        '度数折れ線のグラフ
        dtx = 50 : dty = 1350
        g.DrawString("度数折れ線", fnt1, Brushes.Black, 20 + dtx, 5 + dty)
        g.DrawString("(人)", fnt10, Brushes.Black, 23 + dtx, 40 + dty)
        g.DrawString("(" & tani & ")", fnt10, Brushes.Black, 530 + dtx, 455 + dty)
        '横目盛り
        For i2 = 1 To kai + 1
            g.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax + dtx, 455 + dty)
        Next
        For i2 = 1 To rxmax + 1
            g.DrawLine(pen2, 50 + dtx, 450 - i2 * sx + dty, 550 + dtx, 450 - i2 * sx + dty)
        Next
        For i2 = 2 To rxmax + 1 Step 2
            If i2.ToString().Length >= 2 Then
                g.DrawString(i2.ToString(), fnt10, Brushes.Black, 30 + dtx, 450 - i2 * sx - 5 + dty)
            Else
                g.DrawString(i2.ToString(), fnt10, Brushes.Black, 35 + dtx, 450 - i2 * sx - 5 + dty)
            End If
        Next
        g.DrawString("0", fnt10, Brushes.Black, 36 + dtx, 445 + dty)
        g.DrawRectangle(pen1, 50 + dtx, 50 + dty, 500, 400)
        For i2 = 0 To kai
            g.DrawLine(pen2, ix + (i2 + 1) * gxmax + 5 + dtx, 450 + dty - 400, ix + (i2 + 1) * gxmax + 5 + dtx, 450 + dty + 2)
            If kotapri = True Then
                sx1 = ix + i2 * gxmax + 5 + dtx + gxmax / 2
                sy1 = 450 - dosu(i2) * sx + dty
                g.FillEllipse(Brushes.Black, sx1 - 3, sy1 - 3, 6, 6)
                sx2 = ix + (i2 + 1) * gxmax + 5 + dtx + gxmax / 2
                sy2 = 450 - dosu(i2 + 1) * sx + dty
                g.DrawLine(pen2b, sx1, sy1, sx2, sy2)
            End If
        Next

        '相対度数のグラフ
        dtx = 670 : dty = 800
        g.DrawString("相対度数のグラフ", fnt1, Brushes.Black, 20 + dtx, 5 + dty)
        g.DrawString("(相対度数)", fnt10, Brushes.Black, 5 + dtx, 35 + dty)
        g.DrawString("(" & tani & ")", fnt10, Brushes.Black, 530 + dtx, 455 + dty)
        '横目盛り
        For i2 = 1 To kai + 1
            g.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax + dtx, 455 + dty)
        Next
        For i2 = 1 To rxmax + 1
            g.DrawLine(pen2, 50 + dtx, 450 - i2 * sx * ruisekimax \ 100 + dty, 550 + dtx, 450 - i2 * sx * ruisekimax \ 100 + dty)
        Next
        For i2 = 2 To rxmax + 1 Step 2
            If (i2 / 100).ToString().Length = 3 Then
                g.DrawString((i2 / 100).ToString() & "0", fnt10, Brushes.Black, 19 + dtx, 450 - i2 * sx * ruisekimax / 100 - 5 + dty)
            Else
                g.DrawString((i2 / 100).ToString(), fnt10, Brushes.Black, 19 + dtx, 450 - i2 * sx * ruisekimax / 100 - 5 + dty)
            End If
        Next
        g.DrawString("0", fnt10, Brushes.Black, 36 + dtx, 445 + dty)
        g.DrawRectangle(pen1, 50 + dtx, 50 + dty, 500, 400)
        For i2 = 0 To kai
            g.DrawLine(pen2, ix + (i2 + 1) * gxmax + 5 + dtx, 450 + dty - 400, ix + (i2 + 1) * gxmax + 5 + dtx, 450 + dty + 2)
            If kotapri = True Then
                sx1 = ix + i2 * gxmax + 5 + dtx + gxmax / 2
                sy1 = 450 - dosu(i2) * sx + dty
                g.FillEllipse(Brushes.Black, sx1 - 3, sy1 - 3, 6, 6)
                sx2 = ix + (i2 + 1) * gxmax + 5 + dtx + gxmax / 2
                sy2 = 450 - dosu(i2 + 1) * sx + dty
                g.DrawLine(pen2b, sx1, sy1, sx2, sy2)
            End If
        Next

        '累積相対度数のグラフ
        dtx = 670 : dty = 1350
        ' 38 px per 0.1 with half-step lines at 19 px. A point sits 380 px up per whole, so the
        ' total reaches the line labelled 1.0.
        gj = 10 : banngoh = 38 : banngoh1 = banngoh / 2

        g.DrawString("累積相対度数のグラフ", fnt1, Brushes.Black, 20 + dtx, 5 + dty)
        g.DrawString("(相対度数)", fnt10, Brushes.Black, 5 + dtx, 35 + dty)
        g.DrawString("(" & tani & ")", fnt10, Brushes.Black, 530 + dtx, 455 + dty)
        '横目盛り
        For i2 = 1 To kai + 1
            g.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax + dtx, 455 + dty)
        Next
        For i2 = 1 To gj
            g.DrawLine(pen2, 50 + dtx, 450 - i2 * banngoh + dty, 550 + dtx, 450 - i2 * banngoh + dty)
        Next
        For i2 = 1 To gj
            g.DrawLine(pen2, 50 + dtx, 450 - i2 * banngoh + dty + banngoh1, 550 + dtx, 450 - i2 * banngoh + dty + banngoh1)
        Next
        ' Labels show i2 / 10, with .0 added to the whole number so that 1 reads 1.0.
        For i2 = 1 To gj
            If (i2 / 10).ToString().Length = 1 Then
                g.DrawString((i2 / 10).ToString() & ".0", fnt10, Brushes.Black, 23 + dtx, 450 - i2 * banngoh - 5 + dty)
            Else
                g.DrawString((i2 / 10).ToString(), fnt10, Brushes.Black, 23 + dtx, 450 - i2 * banngoh - 5 + dty)
            End If
        Next
        g.DrawString("0", fnt10, Brushes.Black, 36 + dtx, 445 + dty)
        g.DrawRectangle(pen1, 50 + dtx, 50 + dty, 500, 400)
        ruiseki = 0
        ' ruiseki is the running total through class i2, and ruisekitugi adds the next class
        ' for the segment's end point.
        For i2 = 0 To kai
            ruiseki = ruiseki + dosu(i2)
            ruisekitugi = ruiseki + dosu(i2 + 1)
            g.DrawLine(pen2, ix + (i2 + 1) * gxmax + 5 + dtx, 450 + dty - 400, ix + (i2 + 1) * gxmax + 5 + dtx, 450 + dty + 2)
            If kotapri = True Then
                sx1 = ix + i2 * gxmax + 5 + dtx + gxmax / 2
                ' The point sits 450 - ruiseki * 380 / ruisekimax from the top of the plot block.
                ' With 50 of 100 records, it is 190 pixels above the baseline, halfway to the 1.0
                ' line.
                sy1 = 450 - ruiseki * banngoh * 10 / ruisekimax + dty
                g.FillEllipse(Brushes.Black, sx1 - 3, sy1 - 3, 6, 6)
                sx2 = ix + (i2 + 1) * gxmax + 5 + dtx + gxmax / 2
                sy2 = 450 - ruisekitugi * banngoh * 10 / ruisekimax + dty
                g.DrawLine(pen2b, sx1, sy1, sx2, sy2)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Draws the question sheet for classes starting at 7 with width 2, the same classes as the
    ''' first table. RadioButton1 decides whether the table's relative and cumulative columns are
    ''' filled. Closing Form93 before Show makes the default instance come back as a new form.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' The sheet is cleared first because Dosuall draws over whatever img already holds.
        g.FillRectangle(Brushes.White, 0, 0, 1300, 1935)
        If RadioButton1.Checked = True Then
            Dosuall(7, 2, False, True)
        Else
            Dosuall(7, 2, False, False)
        End If
        Form93.Close()
        Form93.Show()
        ' The PictureBox gets its own copy of img, so the next print button's redraw leaves it as
        ' it is.
        Form93.PictureBox1.Image = New Bitmap(img)
    End Sub

    ''' <summary>
    ''' Draws the question sheet for classes starting at 8 with width 2, matching dosubun3.
    ''' RadioButton3 decides whether the table columns are filled.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        g.FillRectangle(Brushes.White, 0, 0, 1300, 1935)
        If RadioButton3.Checked = True Then
            Dosuall(8, 2, False, True)
        Else
            Dosuall(8, 2, False, False)
        End If
        Form93.Close()
        Form93.Show()
        Form93.PictureBox1.Image = New Bitmap(img)
    End Sub
    ''' <summary>
    ''' Draws the answer sheet for classes from 8 with width 2, with both flags True, and shows it
    ''' in Form94.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        g.FillRectangle(Brushes.White, 0, 0, 1300, 1935)
        Dosuall(8, 2, True, True)
        Form94.Close()
        Form94.Show()
        Form94.PictureBox1.Image = New Bitmap(img)
    End Sub
    ''' <summary>
    ''' Draws the answer sheet for classes from 7 with width 2, the counterpart of Button5's
    ''' question sheet, and shows it in Form94.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        g.FillRectangle(Brushes.White, 0, 0, 1300, 1935)
        Dosuall(7, 2, True, True)
        Form94.Close()
        Form94.Show()
        Form94.PictureBox1.Image = New Bitmap(img)
    End Sub
    ''' <summary>
    ''' Draws the question sheet for classes from 4 with width 3, matching dosubun4. RadioButton5
    ''' decides whether the table columns are filled.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        g.FillRectangle(Brushes.White, 0, 0, 1300, 1935)
        If RadioButton5.Checked = True Then
            Dosuall(4, 3, False, True)
        Else
            Dosuall(4, 3, False, False)
        End If
        Form93.Close()
        Form93.Show()
        Form93.PictureBox1.Image = New Bitmap(img)
    End Sub
    ''' <summary>
    ''' Draws the answer sheet for classes from 4 with width 3, with class marks, provisional mean,
    ''' bars and polylines.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        g.FillRectangle(Brushes.White, 0, 0, 1300, 1935)
        Dosuall(4, 3, True, True)
        Form94.Close()
        Form94.Show()
        Form94.PictureBox1.Image = New Bitmap(img)
    End Sub
    ''' <summary>
    ''' Draws the question sheet for classes from 5 with width 3, matching dosubun5. RadioButton7
    ''' decides whether the table columns are filled.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        g.FillRectangle(Brushes.White, 0, 0, 1300, 1935)
        If RadioButton7.Checked = True Then
            Dosuall(5, 3, False, True)
        Else
            Dosuall(5, 3, False, False)
        End If
        Form93.Close()
        Form93.Show()
        Form93.PictureBox1.Image = New Bitmap(img)
    End Sub
    ''' <summary>
    ''' Draws the answer sheet for classes from 5 with width 3 and shows it in Form94.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        g.FillRectangle(Brushes.White, 0, 0, 1300, 1935)
        Dosuall(5, 3, True, True)
        Form94.Close()
        Form94.Show()
        Form94.PictureBox1.Image = New Bitmap(img)
    End Sub
    ''' <summary>
    ''' Draws the question sheet for classes from 6 with width 3, matching dosubun6. RadioButton9
    ''' decides whether the table columns are filled.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        g.FillRectangle(Brushes.White, 0, 0, 1300, 1935)
        If RadioButton9.Checked = True Then
            Dosuall(6, 3, False, True)
        Else
            Dosuall(6, 3, False, False)
        End If
        Form93.Close()
        Form93.Show()
        Form93.PictureBox1.Image = New Bitmap(img)
    End Sub
    ''' <summary>
    ''' Draws the answer sheet for classes from 6 with width 3 and shows it in Form94.
    ''' </summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        g.FillRectangle(Brushes.White, 0, 0, 1300, 1935)
        Dosuall(6, 3, True, True)
        Form94.Close()
        Form94.Show()
        Form94.PictureBox1.Image = New Bitmap(img)
    End Sub

    ''' <summary>
    ''' Follows the same steps as dosubun2, using kai3label, d3label, kk3, Form33 and Label6.
    ''' Button2_Click gives it classes from 8 with width 2, placed 140 pixels right of the first
    ''' table. With kmax 30, (30 - 8) / 2 + 2 makes 13 classes, from 8–10 to 32–34.
    ''' </summary>
    Public Sub dosubun3(kaisi As Integer, haba As Integer, syokix As Integer, syokiy As Integer)
        Dim ix As Integer
        Dim p0 As Integer
        Dim gxmax, rxmax As Integer
        Dim sx, yy As Integer
        Dim kai, t1 As Integer
        Dim kage As Single
        Dim sx1, sx2, sy1, sy2 As Integer
        kai = kmax - kaisi
        kai = kai / haba + 2
        kk3 = kai
        yy = 40
        ' kaisu(0) and kaisu(kai + 1) are never written, so they stay 0 and give the empty classes
        ' at both ends of the graphs.
        Dim kaisu(kai + 1) As Integer
        Dim ruisekikaisu(kai + 1) As Integer
        Dim gokei As Integer
        For ix = 1 To kai
            kaisu(ix) = 0 : ruisekikaisu(ix) = 0
        Next
        For ix = 1 To num
            For j = 1 To kai
                '点数計算 j 回目
                If da(ix) >= (haba * j + kaisi - haba) And da(ix) < (haba * j + kaisi) Then
                    kaisu(j) = kaisu(j) + 1
                End If
            Next
        Next
        '据えおき
        p0 = 0
        For ix = 1 To kai
            p0 += kaisu(ix)
            ruisekikaisu(ix) = p0
        Next
        gokei = 0
        For ix = 1 To kai
            gokei += kaisu(ix)
        Next
        ' The copy of gokei at kai + 1 keeps the last segment of the cumulative polyline level.
        ruisekikaisu(kai + 1) = gokei

        ReDim kai3label(kai + 1)
        ix = 0
        kai3label(ix) = New Label()
        kai3label(ix).Name = ix.ToString()
        kai3label(ix).Text = "階　級(" & tani & ")"
        kai3label(ix).Size = New Size(80, 20)
        kai3label(ix).Font = New Font("ＭＳ　ゴシック", 8)
        kai3label(ix).TextAlign = ContentAlignment.MiddleCenter
        kai3label(ix).BackColor = Color.White
        kai3label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        kai3label(ix).Location = New Point(syokix + 30, syokiy + 20 * t1 + 20 - yy)
        For ix = 1 To kai
            kai3label(ix) = New Label()
            kai3label(ix).Name = ix.ToString()
            Dim kasa = (haba * ix + kaisi - haba).ToString() + " ～ " + (haba * ix + kaisi).ToString()
            kai3label(ix).Text = kasa
            kai3label(ix).Size = New Size(80, 20)
            kai3label(ix).Font = New Font("ＭＳ　ゴシック", 10)
            kai3label(ix).TextAlign = ContentAlignment.MiddleCenter
            kai3label(ix).BackColor = Color.White
            kai3label(ix).BorderStyle = BorderStyle.FixedSingle
            t1 = ix
            kai3label(ix).Location = New Point(syokix + 30, syokiy + 20 * t1 + 20 - yy)
        Next
        ix = kai + 1
        kai3label(ix) = New Label()
        kai3label(ix).Name = ix.ToString()
        kai3label(ix).Text = "合　　計"
        kai3label(ix).Size = New Size(80, 20)
        kai3label(ix).Font = New Font("ＭＳ　ゴシック", 8)
        kai3label(ix).TextAlign = ContentAlignment.MiddleCenter
        kai3label(ix).BackColor = Color.White
        kai3label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        kai3label(ix).Location = New Point(syokix + 30, syokiy + 20 * t1 + 20 - yy)
        Me.Controls.AddRange(kai3label)

        ReDim d3label(kai + 1)
        ix = 0
        d3label(ix) = New Label()
        d3label(ix).Name = ix.ToString()
        d3label(ix).Text = "度 数"
        d3label(ix).Size = New Size(40, 20)
        d3label(ix).Font = New Font("ＭＳ　ゴシック", 8)
        d3label(ix).TextAlign = ContentAlignment.MiddleRight
        d3label(ix).BackColor = Color.White
        d3label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        d3label(ix).Location = New Point(syokix + 110, syokiy + 20 * t1 + 20 - yy)
        For ix = 1 To kai
            d3label(ix) = New Label()
            d3label(ix).Name = ix.ToString()
            d3label(ix).Text = kaisu(ix).ToString()
            d3label(ix).Size = New Size(40, 20)
            d3label(ix).Font = New Font("ＭＳ　ゴシック", 10)
            d3label(ix).TextAlign = ContentAlignment.BottomRight
            d3label(ix).BackColor = Color.White
            d3label(ix).BorderStyle = BorderStyle.FixedSingle
            t1 = ix
            d3label(ix).Location = New Point(syokix + 110, syokiy + 20 * t1 + 20 - yy)
        Next
        ix = kai + 1
        d3label(ix) = New Label()
        d3label(ix).Name = ix.ToString()
        d3label(ix).Text = gokei.ToString()
        d3label(ix).Size = New Size(40, 20)
        d3label(ix).Font = New Font("ＭＳ　ゴシック", 10)
        d3label(ix).TextAlign = ContentAlignment.MiddleRight
        d3label(ix).BackColor = Color.White
        d3label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        d3label(ix).Location = New Point(syokix + 110, syokiy + 20 * t1 + 20 - yy)
        Me.Controls.AddRange(d3label)
        ' With 13 classes, gxmax is 400 / 15 = 26.67, stored as 27. ix is (400 - 351) / 2 + 5 =
        ' 29.5, stored as 30, because these are Integer stores of floating results.
        gxmax = 400 / (kai + 2)
        rxmax = 0
        For ix = 0 To kai
            If kaisu(ix) > rxmax Then rxmax = kaisu(ix)
        Next
        sx = 300 / (rxmax + 2)
        ix = (400 - kai * gxmax) / 2 + 5
        g0.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g0.DrawString("度数", fnt10, Brushes.Black, 10, 20)
        g0.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g0.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To rxmax + 1
            g0.DrawLine(pen2, 50, 350 - i2 * sx, 450, 350 - i2 * sx)
        Next
        For i2 = 2 To rxmax + 1 Step 2
            If i2.ToString().Length >= 2 Then
                g0.DrawString(i2.ToString(), fnt10, Brushes.Black, 30, 350 - i2 * sx - 5)
            Else
                g0.DrawString(i2.ToString(), fnt10, Brushes.Black, 35, 350 - i2 * sx - 5)
            End If
        Next

        For i2 = 0 To kai
            g0.FillRectangle(Brushes.LemonChiffon, ix + i2 * gxmax + 5, 350 - kaisu(i2) * sx, gxmax, kaisu(i2) * sx)
            g0.DrawRectangle(pen3, ix + i2 * gxmax + 5, 350 - kaisu(i2) * sx, gxmax, kaisu(i2) * sx)
        Next
        g0.DrawRectangle(pen1, 50, 50, 400, 300)

        g1.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g1.DrawString("度数折れ線", fnt10, Brushes.Black, 10, 20)
        g1.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g1.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To rxmax + 1
            g1.DrawLine(pen2, 50, 350 - i2 * sx, 450, 350 - i2 * sx)
        Next
        For i2 = 2 To rxmax + 1 Step 2
            If i2.ToString().Length >= 2 Then
                g1.DrawString(i2.ToString(), fnt10, Brushes.Black, 30, 350 - i2 * sx - 5)
            Else
                g1.DrawString(i2.ToString(), fnt10, Brushes.Black, 35, 350 - i2 * sx - 5)
            End If
        Next
        For i2 = 0 To kai
            sx1 = ix + i2 * gxmax + 5 + gxmax / 2
            sx2 = ix + (i2 + 1) * gxmax + 5 + gxmax / 2
            sy1 = 350 - kaisu(i2) * sx
            sy2 = 350 - kaisu(i2 + 1) * sx
            g1.DrawLine(pen3, sx1, sy1, sx2, sy2)
        Next
        g1.DrawRectangle(pen1, 50, 50, 400, 300)

        g2.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g2.DrawString("相対度数", fnt10, Brushes.Black, 10, 20)
        g2.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g2.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To rxmax + 1
            ' Gridline i2 stands for a relative frequency of i2 / 100. With gokei 100 it sits at
            ' the same height as count i2, and with gokei 50 at half that height.
            sy1 = 350 - i2 * sx * gokei / 100
            g2.DrawLine(pen2, 50, sy1, 450, sy1)
        Next
        g2.DrawString("0", fnt10, Brushes.Black, 37, 345)
        For i2 = 2 To rxmax + 1 Step 2
            If (i2 / 100).ToString().Length = 3 Then
                g2.DrawString((i2 / 100).ToString() & "0", fnt10, Brushes.Black, 20, 350 - i2 * sx * gokei / 100 - 5)
            Else
                g2.DrawString((i2 / 100).ToString(), fnt10, Brushes.Black, 20, 350 - i2 * sx * gokei / 100 - 5)
            End If
        Next
        For i2 = 0 To kai
            sx1 = ix + i2 * gxmax + 5 + gxmax / 2
            sx2 = ix + (i2 + 1) * gxmax + 5 + gxmax / 2
            sy1 = 350 - kaisu(i2) * sx
            sy2 = 350 - kaisu(i2 + 1) * sx
            g2.DrawLine(pen3, sx1, sy1, sx2, sy2)
        Next
        g2.DrawRectangle(pen1, 50, 50, 400, 300)

        g3.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g3.DrawString("累積相対度数", fnt10, Brushes.Black, 10, 20)
        g3.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g3.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To 9
            sy1 = 350 - i2 * 30
            g3.DrawLine(pen2, 50, sy1, 450, sy1)
        Next
        g3.DrawString("0", fnt10, Brushes.Black, 37, 345)
        g3.DrawString("1.0", fnt10, Brushes.Black, 27, 45)
        For i2 = 1 To 9
            g3.DrawString((i2 / 10).ToString(), fnt10, Brushes.Black, 27, 350 - i2 * 30 - 5)
        Next
        For i2 = 0 To kai
            sx1 = ix + i2 * gxmax + 5 + gxmax / 2
            sx2 = ix + (i2 + 1) * gxmax + 5 + gxmax / 2
            ' With gokei 100, a running total of 30 puts the point 90 pixels up, on the 0.3 line.
            sy1 = 350 - ruisekikaisu(i2) * 300 / gokei
            sy2 = 350 - ruisekikaisu(i2 + 1) * 300 / gokei
            g3.DrawLine(pen3, sx1, sy1, sx2, sy2)
        Next
        g3.DrawRectangle(pen1, 50, 50, 400, 300)
        ' Form33 is shown once img0 to img3 hold this table's graphs.
        Form33.Show()
        kage = 0
        For ix = 0 To kai
            ' Class ix's mark is kaisi + haba * (ix - 1) + haba / 2, which is 9 for class 8–10.
            ' Label6 gets the table mean as Single text.
            kage += kaisu(ix) * ((kaisi + haba * (ix - 1)) + haba / 2)
        Next
        Label6.Text = kage / gokei
    End Sub

    ''' <summary>
    ''' Follows the same steps as dosubun2, using kai4label, d4label, kk4, Form34 and Label7, for
    ''' classes from 4 with width 3. With kmax 30, (30 - 4) / 3 = 8.67, plus 2 gives 10.67, stored
    ''' as 11 classes from 4–7 to 34–37.
    ''' </summary>
    Public Sub dosubun4(kaisi As Integer, haba As Integer, syokix As Integer, syokiy As Integer)
        Dim ix As Integer
        Dim p0 As Integer
        Dim gxmax, rxmax As Integer
        Dim sx, yy As Integer
        Dim kai, t1 As Integer
        Dim kage As Single
        Dim sx1, sx2, sy1, sy2 As Integer
        kai = kmax - kaisi
        kai = kai / haba + 2
        yy = 40
        kk4 = kai
        Dim kaisu(kai + 1) As Integer
        Dim ruisekikaisu(kai + 1) As Integer
        Dim gokei As Integer
        For ix = 1 To kai
            kaisu(ix) = 0 : ruisekikaisu(ix) = 0
        Next
        For ix = 1 To num
            For j = 1 To kai
                '点数計算 j 回目
                If da(ix) >= (haba * j + kaisi - haba) And da(ix) < (haba * j + kaisi) Then
                    kaisu(j) = kaisu(j) + 1
                End If
            Next
        Next
        '据えおき
        p0 = 0
        For ix = 1 To kai
            p0 += kaisu(ix)
            ruisekikaisu(ix) = p0
        Next
        gokei = 0
        For ix = 1 To kai
            gokei += kaisu(ix)
        Next
        ruisekikaisu(kai + 1) = gokei

        ' Index 0 is the header, 1 to kai are the classes and kai + 1 is the total. Button3_Click
        ' removes indices 0 to kk4 + 1, the same range.
        ReDim kai4label(kai + 1)
        ix = 0
        kai4label(ix) = New Label()
        kai4label(ix).Name = ix.ToString()
        kai4label(ix).Text = "階　級(" & tani & ")"
        kai4label(ix).Size = New Size(80, 20)
        kai4label(ix).Font = New Font("ＭＳ　ゴシック", 8)
        kai4label(ix).TextAlign = ContentAlignment.MiddleCenter
        kai4label(ix).BackColor = Color.White
        kai4label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        kai4label(ix).Location = New Point(syokix + 30, syokiy + 20 * t1 + 20 - yy)
        For ix = 1 To kai
            kai4label(ix) = New Label()
            kai4label(ix).Name = ix.ToString()
            Dim kasa = (haba * ix + kaisi - haba).ToString() + " ～ " + (haba * ix + kaisi).ToString()
            kai4label(ix).Text = kasa
            kai4label(ix).Size = New Size(80, 20)
            kai4label(ix).Font = New Font("ＭＳ　ゴシック", 10)
            kai4label(ix).TextAlign = ContentAlignment.MiddleCenter
            kai4label(ix).BackColor = Color.White
            kai4label(ix).BorderStyle = BorderStyle.FixedSingle
            t1 = ix
            kai4label(ix).Location = New Point(syokix + 30, syokiy + 20 * t1 + 20 - yy)
        Next
        ix = kai + 1
        kai4label(ix) = New Label()
        kai4label(ix).Name = ix.ToString()
        kai4label(ix).Text = "合　　計"
        kai4label(ix).Size = New Size(80, 20)
        kai4label(ix).Font = New Font("ＭＳ　ゴシック", 8)
        kai4label(ix).TextAlign = ContentAlignment.MiddleCenter
        kai4label(ix).BackColor = Color.White
        kai4label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        kai4label(ix).Location = New Point(syokix + 30, syokiy + 20 * t1 + 20 - yy)
        Me.Controls.AddRange(kai4label)

        ReDim d4label(kai + 1)
        ix = 0
        d4label(ix) = New Label()
        d4label(ix).Name = ix.ToString()
        d4label(ix).Text = "度 数"
        d4label(ix).Size = New Size(40, 20)
        d4label(ix).Font = New Font("ＭＳ　ゴシック", 8)
        d4label(ix).TextAlign = ContentAlignment.MiddleRight
        d4label(ix).BackColor = Color.White
        d4label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        d4label(ix).Location = New Point(syokix + 110, syokiy + 20 * t1 + 20 - yy)
        For ix = 1 To kai
            d4label(ix) = New Label()
            d4label(ix).Name = ix.ToString()
            d4label(ix).Text = kaisu(ix).ToString()
            d4label(ix).Size = New Size(40, 20)
            d4label(ix).Font = New Font("ＭＳ　ゴシック", 10)
            d4label(ix).TextAlign = ContentAlignment.BottomRight
            d4label(ix).BackColor = Color.White
            d4label(ix).BorderStyle = BorderStyle.FixedSingle
            t1 = ix
            d4label(ix).Location = New Point(syokix + 110, syokiy + 20 * t1 + 20 - yy)
        Next
        ix = kai + 1
        d4label(ix) = New Label()
        d4label(ix).Name = ix.ToString()
        d4label(ix).Text = gokei.ToString()
        d4label(ix).Size = New Size(40, 20)
        d4label(ix).Font = New Font("ＭＳ　ゴシック", 10)
        d4label(ix).TextAlign = ContentAlignment.MiddleRight
        d4label(ix).BackColor = Color.White
        d4label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        d4label(ix).Location = New Point(syokix + 110, syokiy + 20 * t1 + 20 - yy)
        Me.Controls.AddRange(d4label)
        ' With 11 classes, gxmax is 400 / 13 = 30.77, stored as 31, so the 11 bars take 341 of the
        ' 400 pixels. ix is 29.5 + 5 = 34.5, stored as 34 by rounding to even.
        gxmax = 400 / (kai + 2)
        rxmax = 0
        For ix = 0 To kai
            If kaisu(ix) > rxmax Then rxmax = kaisu(ix)
        Next
        sx = 300 / (rxmax + 2)
        ix = (400 - kai * gxmax) / 2 + 5
        g0.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g0.DrawString("度数", fnt10, Brushes.Black, 10, 20)
        g0.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g0.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To rxmax + 1
            g0.DrawLine(pen2, 50, 350 - i2 * sx, 450, 350 - i2 * sx)
        Next
        For i2 = 2 To rxmax + 1 Step 2
            If i2.ToString().Length >= 2 Then
                g0.DrawString(i2.ToString(), fnt10, Brushes.Black, 30, 350 - i2 * sx - 5)
            Else
                g0.DrawString(i2.ToString(), fnt10, Brushes.Black, 35, 350 - i2 * sx - 5)
            End If
        Next

        For i2 = 0 To kai
            g0.FillRectangle(Brushes.LemonChiffon, ix + i2 * gxmax + 5, 350 - kaisu(i2) * sx, gxmax, kaisu(i2) * sx)
            g0.DrawRectangle(pen3, ix + i2 * gxmax + 5, 350 - kaisu(i2) * sx, gxmax, kaisu(i2) * sx)
        Next
        g0.DrawRectangle(pen1, 50, 50, 400, 300)

        g1.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g1.DrawString("度数折れ線", fnt10, Brushes.Black, 10, 20)
        g1.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g1.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To rxmax + 1
            g1.DrawLine(pen2, 50, 350 - i2 * sx, 450, 350 - i2 * sx)
        Next
        For i2 = 2 To rxmax + 1 Step 2
            If i2.ToString().Length >= 2 Then
                g1.DrawString(i2.ToString(), fnt10, Brushes.Black, 30, 350 - i2 * sx - 5)
            Else
                g1.DrawString(i2.ToString(), fnt10, Brushes.Black, 35, 350 - i2 * sx - 5)
            End If
        Next
        For i2 = 0 To kai
            sx1 = ix + i2 * gxmax + 5 + gxmax / 2
            sx2 = ix + (i2 + 1) * gxmax + 5 + gxmax / 2
            sy1 = 350 - kaisu(i2) * sx
            sy2 = 350 - kaisu(i2 + 1) * sx
            g1.DrawLine(pen3, sx1, sy1, sx2, sy2)
        Next
        g1.DrawRectangle(pen1, 50, 50, 400, 300)

        g2.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g2.DrawString("相対度数", fnt10, Brushes.Black, 10, 20)
        g2.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g2.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To rxmax + 1
            sy1 = 350 - i2 * sx * gokei / 100
            g2.DrawLine(pen2, 50, sy1, 450, sy1)
        Next
        g2.DrawString("0", fnt10, Brushes.Black, 37, 345)
        For i2 = 2 To rxmax + 1 Step 2
            If (i2 / 100).ToString().Length = 3 Then
                g2.DrawString((i2 / 100).ToString() & "0", fnt10, Brushes.Black, 20, 350 - i2 * sx * gokei / 100 - 5)
            Else
                g2.DrawString((i2 / 100).ToString(), fnt10, Brushes.Black, 20, 350 - i2 * sx * gokei / 100 - 5)
            End If
        Next
        For i2 = 0 To kai
            sx1 = ix + i2 * gxmax + 5 + gxmax / 2
            sx2 = ix + (i2 + 1) * gxmax + 5 + gxmax / 2
            sy1 = 350 - kaisu(i2) * sx
            sy2 = 350 - kaisu(i2 + 1) * sx
            g2.DrawLine(pen3, sx1, sy1, sx2, sy2)
        Next
        g2.DrawRectangle(pen1, 50, 50, 400, 300)

        g3.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g3.DrawString("累積相対度数", fnt10, Brushes.Black, 10, 20)
        g3.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g3.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To 9
            sy1 = 350 - i2 * 30
            g3.DrawLine(pen2, 50, sy1, 450, sy1)
        Next
        g3.DrawString("0", fnt10, Brushes.Black, 37, 345)
        g3.DrawString("1.0", fnt10, Brushes.Black, 27, 45)
        For i2 = 1 To 9
            g3.DrawString((i2 / 10).ToString(), fnt10, Brushes.Black, 27, 350 - i2 * 30 - 5)
        Next
        For i2 = 0 To kai
            sx1 = ix + i2 * gxmax + 5 + gxmax / 2
            sx2 = ix + (i2 + 1) * gxmax + 5 + gxmax / 2
            sy1 = 350 - ruisekikaisu(i2) * 300 / gokei
            sy2 = 350 - ruisekikaisu(i2 + 1) * 300 / gokei
            g3.DrawLine(pen3, sx1, sy1, sx2, sy2)
        Next
        g3.DrawRectangle(pen1, 50, 50, 400, 300)
        ' Form34 is shown right after this table's graphs are drawn.
        Form34.Show()
        kage = 0
        For ix = 0 To kai
            ' Class 4–7 has mark 4 + 1.5 = 5.5. kage is Single, so the halves are kept through the
            ' sum.
            kage += kaisu(ix) * ((kaisi + haba * (ix - 1)) + haba / 2)
        Next
        Label7.Text = kage / gokei
    End Sub
    ''' <summary>
    ''' Builds the five tables side by side, 140 pixels apart, with the same class settings the
    ''' print buttons reuse. It then shows the mean of the raw records in Label4 and reveals Label4
    ''' to Label16. It needs Button1_Click to have filled da and kmax, and it hides itself and shows
    ''' Button3.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        dosubun2(7, 2, 10, 240)
        dosubun3(8, 2, 150, 240)
        dosubun4(4, 3, 290, 240)
        dosubun5(5, 3, 430, 240)
        dosubun6(6, 3, 570, 240)
        Button2.Hide()
        Button3.Show()
        ' Each table method shows another form, so this form brings itself back to the front.
        Me.BringToFront()
        Dim t As Integer
        Dim heikin, bunsi As Single
        ' The raw mean divides by num rather than by a table total, so it uses every record,
        ' including any that fell outside the classes.
        For t = 1 To num
            bunsi = bunsi + da(t)
        Next
        heikin = bunsi / num
        Label4.Text = heikin
        For i = 4 To 16
            Me.Controls("Label" & i).Show()
        Next
    End Sub

    ''' <summary>
    ''' Removes every label added by Button1_Click and Button2_Click, using num and the kk counts as
    ''' array bounds, closes Form32 to Form36 and restores the start state. It reads all five label
    ''' arrays, so it relies on Button2_Click having run. ft stays True, so the next Button1 click
    ''' generates random data.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim t As Integer
        ' testlabel has num + 1 entries, including the empty label at index 0.
        For t = 0 To num
            Me.Controls.Remove(testlabel(t))
        Next
        ' Each table array has kk + 2 entries, indices 0 to kk + 1, as sized by its ReDim.
        For t = 0 To kk2 + 1
            Me.Controls.Remove(kai2label(t))
            Me.Controls.Remove(d2label(t))
        Next
        For t = 0 To kk3 + 1
            Me.Controls.Remove(kai3label(t))
            Me.Controls.Remove(d3label(t))
        Next
        For t = 0 To kk4 + 1
            Me.Controls.Remove(kai4label(t))
            Me.Controls.Remove(d4label(t))
        Next
        For t = 0 To kk5 + 1
            Me.Controls.Remove(kai5label(t))
            Me.Controls.Remove(d5label(t))
        Next
        For t = 0 To kk6 + 1
            Me.Controls.Remove(kai6label(t))
            Me.Controls.Remove(d6label(t))
        Next
        Label1.Text = ""
        Label2.Text = ""
        Label3.Text = ""
        Form32.Close()
        Form33.Close()
        Form34.Close()
        Form35.Close()
        Form36.Close()
        Button1.Show()
        For i = 4 To 16
            Me.Controls("Label" & i).Hide()
        Next
        Button3.Hide()
        For i = 1 To 5
            Me.Controls("GroupBox" & i).Hide()
        Next
    End Sub

    ''' <summary>
    ''' Follows the same steps as dosubun2, using kai5label, d5label, kk5, Form35 and Label8, for
    ''' classes from 5 with width 3. With kmax 30, 25 / 3 + 2 = 10.33 is stored as 10, giving
    ''' classes 5–8 to 32–35.
    ''' </summary>
    Public Sub dosubun5(kaisi As Integer, haba As Integer, syokix As Integer, syokiy As Integer)
        Dim ix As Integer
        Dim p0 As Integer
        Dim gxmax, rxmax As Integer
        Dim sx, yy As Integer
        Dim kai, t1 As Integer
        Dim kage As Single
        Dim sx1, sx2, sy1, sy2 As Integer
        kai = kmax - kaisi
        kai = kai / haba + 2
        yy = 40
        kk5 = kai
        Dim kaisu(kai + 1) As Integer
        Dim ruisekikaisu(kai + 1) As Integer
        Dim gokei As Integer
        For ix = 1 To kai
            kaisu(ix) = 0 : ruisekikaisu(ix) = 0
        Next
        For ix = 1 To num
            For j = 1 To kai
                '点数計算 j 回目
                If da(ix) >= (haba * j + kaisi - haba) And da(ix) < (haba * j + kaisi) Then
                    kaisu(j) = kaisu(j) + 1
                End If
            Next
        Next
        '据えおき
        p0 = 0
        For ix = 1 To kai
            p0 += kaisu(ix)
            ruisekikaisu(ix) = p0
        Next
        gokei = 0
        For ix = 1 To kai
            gokei += kaisu(ix)
        Next
        ruisekikaisu(kai + 1) = gokei

        ReDim kai5label(kai + 1)
        ix = 0
        kai5label(ix) = New Label()
        kai5label(ix).Name = ix.ToString()
        kai5label(ix).Text = "階　級(" & tani & ")"
        kai5label(ix).Size = New Size(80, 20)
        kai5label(ix).Font = New Font("ＭＳ　ゴシック", 8)
        kai5label(ix).TextAlign = ContentAlignment.MiddleCenter
        kai5label(ix).BackColor = Color.White
        kai5label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        kai5label(ix).Location = New Point(syokix + 30, syokiy + 20 * t1 + 20 - yy)
        For ix = 1 To kai
            kai5label(ix) = New Label()
            kai5label(ix).Name = ix.ToString()
            Dim kasa = (haba * ix + kaisi - haba).ToString() + " ～ " + (haba * ix + kaisi).ToString()
            kai5label(ix).Text = kasa
            kai5label(ix).Size = New Size(80, 20)
            kai5label(ix).Font = New Font("ＭＳ　ゴシック", 10)
            kai5label(ix).TextAlign = ContentAlignment.MiddleCenter
            kai5label(ix).BackColor = Color.White
            kai5label(ix).BorderStyle = BorderStyle.FixedSingle
            t1 = ix
            kai5label(ix).Location = New Point(syokix + 30, syokiy + 20 * t1 + 20 - yy)
        Next
        ix = kai + 1
        kai5label(ix) = New Label()
        kai5label(ix).Name = ix.ToString()
        kai5label(ix).Text = "合　　計"
        kai5label(ix).Size = New Size(80, 20)
        kai5label(ix).Font = New Font("ＭＳ　ゴシック", 8)
        kai5label(ix).TextAlign = ContentAlignment.MiddleCenter
        kai5label(ix).BackColor = Color.White
        kai5label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        kai5label(ix).Location = New Point(syokix + 30, syokiy + 20 * t1 + 20 - yy)
        Me.Controls.AddRange(kai5label)

        ReDim d5label(kai + 1)
        ix = 0
        d5label(ix) = New Label()
        d5label(ix).Name = ix.ToString()
        d5label(ix).Text = "度 数"
        d5label(ix).Size = New Size(40, 20)
        d5label(ix).Font = New Font("ＭＳ　ゴシック", 8)
        d5label(ix).TextAlign = ContentAlignment.MiddleRight
        d5label(ix).BackColor = Color.White
        d5label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        d5label(ix).Location = New Point(syokix + 110, syokiy + 20 * t1 + 20 - yy)
        For ix = 1 To kai
            d5label(ix) = New Label()
            d5label(ix).Name = ix.ToString()
            d5label(ix).Text = kaisu(ix).ToString()
            d5label(ix).Size = New Size(40, 20)
            d5label(ix).Font = New Font("ＭＳ　ゴシック", 10)
            d5label(ix).TextAlign = ContentAlignment.BottomRight
            d5label(ix).BackColor = Color.White
            d5label(ix).BorderStyle = BorderStyle.FixedSingle
            t1 = ix
            d5label(ix).Location = New Point(syokix + 110, syokiy + 20 * t1 + 20 - yy)
        Next
        ix = kai + 1
        d5label(ix) = New Label()
        d5label(ix).Name = ix.ToString()
        d5label(ix).Text = gokei.ToString()
        d5label(ix).Size = New Size(40, 20)
        d5label(ix).Font = New Font("ＭＳ　ゴシック", 10)
        d5label(ix).TextAlign = ContentAlignment.MiddleRight
        d5label(ix).BackColor = Color.White
        d5label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        d5label(ix).Location = New Point(syokix + 110, syokiy + 20 * t1 + 20 - yy)
        Me.Controls.AddRange(d5label)
        ' With 10 classes, gxmax is 400 / 12 = 33.33, stored as 33, and ix is (400 - 330) / 2 + 5
        ' = 40.
        gxmax = 400 / (kai + 2)
        rxmax = 0
        For ix = 0 To kai
            If kaisu(ix) > rxmax Then rxmax = kaisu(ix)
        Next
        sx = 300 / (rxmax + 2)
        ix = (400 - kai * gxmax) / 2 + 5
        g0.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g0.DrawString("度数", fnt10, Brushes.Black, 10, 20)
        g0.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g0.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To rxmax + 1
            g0.DrawLine(pen2, 50, 350 - i2 * sx, 450, 350 - i2 * sx)
        Next
        For i2 = 2 To rxmax + 1 Step 2
            If i2.ToString().Length >= 2 Then
                g0.DrawString(i2.ToString(), fnt10, Brushes.Black, 30, 350 - i2 * sx - 5)
            Else
                g0.DrawString(i2.ToString(), fnt10, Brushes.Black, 35, 350 - i2 * sx - 5)
            End If
        Next

        For i2 = 0 To kai
            g0.FillRectangle(Brushes.LemonChiffon, ix + i2 * gxmax + 5, 350 - kaisu(i2) * sx, gxmax, kaisu(i2) * sx)
            g0.DrawRectangle(pen3, ix + i2 * gxmax + 5, 350 - kaisu(i2) * sx, gxmax, kaisu(i2) * sx)
        Next
        g0.DrawRectangle(pen1, 50, 50, 400, 300)

        g1.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g1.DrawString("度数折れ線", fnt10, Brushes.Black, 10, 20)
        g1.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g1.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To rxmax + 1
            g1.DrawLine(pen2, 50, 350 - i2 * sx, 450, 350 - i2 * sx)
        Next
        For i2 = 2 To rxmax + 1 Step 2
            If i2.ToString().Length >= 2 Then
                g1.DrawString(i2.ToString(), fnt10, Brushes.Black, 30, 350 - i2 * sx - 5)
            Else
                g1.DrawString(i2.ToString(), fnt10, Brushes.Black, 35, 350 - i2 * sx - 5)
            End If
        Next
        For i2 = 0 To kai
            sx1 = ix + i2 * gxmax + 5 + gxmax / 2
            sx2 = ix + (i2 + 1) * gxmax + 5 + gxmax / 2
            sy1 = 350 - kaisu(i2) * sx
            sy2 = 350 - kaisu(i2 + 1) * sx
            g1.DrawLine(pen3, sx1, sy1, sx2, sy2)
        Next
        g1.DrawRectangle(pen1, 50, 50, 400, 300)

        g2.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g2.DrawString("相対度数", fnt10, Brushes.Black, 10, 20)
        g2.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g2.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To rxmax + 1
            ' Relative-frequency gridlines scale with gokei, while the polygon points below use
            ' plain counts, so the ratio axis is read against the count polygon.
            sy1 = 350 - i2 * sx * gokei / 100
            g2.DrawLine(pen2, 50, sy1, 450, sy1)
        Next
        g2.DrawString("0", fnt10, Brushes.Black, 37, 345)
        For i2 = 2 To rxmax + 1 Step 2
            If (i2 / 100).ToString().Length = 3 Then
                g2.DrawString((i2 / 100).ToString() & "0", fnt10, Brushes.Black, 20, 350 - i2 * sx * gokei / 100 - 5)
            Else
                g2.DrawString((i2 / 100).ToString(), fnt10, Brushes.Black, 20, 350 - i2 * sx * gokei / 100 - 5)
            End If
        Next
        For i2 = 0 To kai
            sx1 = ix + i2 * gxmax + 5 + gxmax / 2
            sx2 = ix + (i2 + 1) * gxmax + 5 + gxmax / 2
            sy1 = 350 - kaisu(i2) * sx
            sy2 = 350 - kaisu(i2 + 1) * sx
            g2.DrawLine(pen3, sx1, sy1, sx2, sy2)
        Next
        g2.DrawRectangle(pen1, 50, 50, 400, 300)

        g3.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g3.DrawString("累積相対度数", fnt10, Brushes.Black, 10, 20)
        g3.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g3.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To 9
            sy1 = 350 - i2 * 30
            g3.DrawLine(pen2, 50, sy1, 450, sy1)
        Next
        g3.DrawString("0", fnt10, Brushes.Black, 37, 345)
        g3.DrawString("1.0", fnt10, Brushes.Black, 27, 45)
        For i2 = 1 To 9
            g3.DrawString((i2 / 10).ToString(), fnt10, Brushes.Black, 27, 350 - i2 * 30 - 5)
        Next
        For i2 = 0 To kai
            sx1 = ix + i2 * gxmax + 5 + gxmax / 2
            sx2 = ix + (i2 + 1) * gxmax + 5 + gxmax / 2
            sy1 = 350 - ruisekikaisu(i2) * 300 / gokei
            sy2 = 350 - ruisekikaisu(i2 + 1) * 300 / gokei
            g3.DrawLine(pen3, sx1, sy1, sx2, sy2)
        Next
        g3.DrawRectangle(pen1, 50, 50, 400, 300)
        ' Form35 is shown right after this table's graphs are drawn.
        Form35.Show()
        kage = 0
        For ix = 0 To kai
            ' Class 5–8 has mark 6.5 and class 8–11 has mark 9.5. Label8 gets the sum divided by
            ' gokei.
            kage += kaisu(ix) * ((kaisi + haba * (ix - 1)) + haba / 2)
        Next
        Label8.Text = kage / gokei
    End Sub

    ''' <summary>
    ''' Follows the same steps as dosubun2, using kai6label, d6label, kk6, Form36 and Label9, for
    ''' classes from 6 with width 3. With kmax 30, 24 / 3 + 2 gives exactly 10 classes, from 6–9 to
    ''' 33–36.
    ''' </summary>
    Public Sub dosubun6(kaisi As Integer, haba As Integer, syokix As Integer, syokiy As Integer)
        Dim ix As Integer
        Dim p0 As Integer
        Dim gxmax, rxmax As Integer
        Dim sx, yy As Integer
        Dim kai, t1 As Integer
        Dim kage As Single
        Dim sx1, sx2, sy1, sy2 As Integer
        kai = kmax - kaisi
        kai = kai / haba + 2
        yy = 40
        kk6 = kai
        Dim kaisu(kai + 1) As Integer
        Dim ruisekikaisu(kai + 1) As Integer
        Dim gokei As Integer
        For ix = 1 To kai
            kaisu(ix) = 0 : ruisekikaisu(ix) = 0
        Next
        For ix = 1 To num
            For j = 1 To kai
                '点数計算 j 回目
                If da(ix) >= (haba * j + kaisi - haba) And da(ix) < (haba * j + kaisi) Then
                    kaisu(j) = kaisu(j) + 1
                End If
            Next
        Next
        '据えおき
        p0 = 0
        For ix = 1 To kai
            p0 += kaisu(ix)
            ruisekikaisu(ix) = p0
        Next
        gokei = 0
        For ix = 1 To kai
            gokei += kaisu(ix)
        Next
        ruisekikaisu(kai + 1) = gokei

        ReDim kai6label(kai + 1)
        ix = 0
        kai6label(ix) = New Label()
        kai6label(ix).Name = ix.ToString()
        kai6label(ix).Text = "階　級(" & tani & ")"
        kai6label(ix).Size = New Size(80, 20)
        kai6label(ix).Font = New Font("ＭＳ　ゴシック", 8)
        kai6label(ix).TextAlign = ContentAlignment.MiddleCenter
        kai6label(ix).BackColor = Color.White
        kai6label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        kai6label(ix).Location = New Point(syokix + 30, syokiy + 20 * t1 + 20 - yy)
        For ix = 1 To kai
            kai6label(ix) = New Label()
            kai6label(ix).Name = ix.ToString()
            Dim kasa = (haba * ix + kaisi - haba).ToString() + " ～ " + (haba * ix + kaisi).ToString()
            kai6label(ix).Text = kasa
            kai6label(ix).Size = New Size(80, 20)
            kai6label(ix).Font = New Font("ＭＳ　ゴシック", 10)
            kai6label(ix).TextAlign = ContentAlignment.MiddleCenter
            kai6label(ix).BackColor = Color.White
            kai6label(ix).BorderStyle = BorderStyle.FixedSingle
            t1 = ix
            kai6label(ix).Location = New Point(syokix + 30, syokiy + 20 * t1 + 20 - yy)
        Next
        ix = kai + 1
        kai6label(ix) = New Label()
        kai6label(ix).Name = ix.ToString()
        kai6label(ix).Text = "合　　計"
        kai6label(ix).Size = New Size(80, 20)
        kai6label(ix).Font = New Font("ＭＳ　ゴシック", 8)
        kai6label(ix).TextAlign = ContentAlignment.MiddleCenter
        kai6label(ix).BackColor = Color.White
        kai6label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        kai6label(ix).Location = New Point(syokix + 30, syokiy + 20 * t1 + 20 - yy)
        Me.Controls.AddRange(kai6label)

        ReDim d6label(kai + 1)
        ix = 0
        d6label(ix) = New Label()
        d6label(ix).Name = ix.ToString()
        d6label(ix).Text = "度 数"
        d6label(ix).Size = New Size(40, 20)
        d6label(ix).Font = New Font("ＭＳ　ゴシック", 8)
        d6label(ix).TextAlign = ContentAlignment.MiddleRight
        d6label(ix).BackColor = Color.White
        d6label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        d6label(ix).Location = New Point(syokix + 110, syokiy + 20 * t1 + 20 - yy)
        For ix = 1 To kai
            d6label(ix) = New Label()
            d6label(ix).Name = ix.ToString()
            d6label(ix).Text = kaisu(ix).ToString()
            d6label(ix).Size = New Size(40, 20)
            d6label(ix).Font = New Font("ＭＳ　ゴシック", 10)
            d6label(ix).TextAlign = ContentAlignment.BottomRight
            d6label(ix).BackColor = Color.White
            d6label(ix).BorderStyle = BorderStyle.FixedSingle
            t1 = ix
            d6label(ix).Location = New Point(syokix + 110, syokiy + 20 * t1 + 20 - yy)
        Next
        ix = kai + 1
        d6label(ix) = New Label()
        d6label(ix).Name = ix.ToString()
        d6label(ix).Text = gokei.ToString()
        d6label(ix).Size = New Size(40, 20)
        d6label(ix).Font = New Font("ＭＳ　ゴシック", 10)
        d6label(ix).TextAlign = ContentAlignment.MiddleRight
        d6label(ix).BackColor = Color.White
        d6label(ix).BorderStyle = BorderStyle.FixedSingle
        t1 = ix
        d6label(ix).Location = New Point(syokix + 110, syokiy + 20 * t1 + 20 - yy)
        Me.Controls.AddRange(d6label)
        ' With 10 classes, gxmax is again 33 and ix 40. Any kmax that yields another kai changes
        ' both.
        gxmax = 400 / (kai + 2)
        rxmax = 0
        For ix = 0 To kai
            If kaisu(ix) > rxmax Then rxmax = kaisu(ix)
        Next
        sx = 300 / (rxmax + 2)
        ix = (400 - kai * gxmax) / 2 + 5

        g0.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g0.DrawString("度数", fnt10, Brushes.Black, 10, 20)
        g0.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g0.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To rxmax + 1
            g0.DrawLine(pen2, 50, 350 - i2 * sx, 450, 350 - i2 * sx)
        Next
        For i2 = 2 To rxmax + 1 Step 2
            If i2.ToString().Length >= 2 Then
                g0.DrawString(i2.ToString(), fnt10, Brushes.Black, 30, 350 - i2 * sx - 5)
            Else
                g0.DrawString(i2.ToString(), fnt10, Brushes.Black, 35, 350 - i2 * sx - 5)
            End If
        Next

        For i2 = 0 To kai
            g0.FillRectangle(Brushes.LemonChiffon, ix + i2 * gxmax + 5, 350 - kaisu(i2) * sx, gxmax, kaisu(i2) * sx)
            g0.DrawRectangle(pen3, ix + i2 * gxmax + 5, 350 - kaisu(i2) * sx, gxmax, kaisu(i2) * sx)
        Next
        g0.DrawRectangle(pen1, 50, 50, 400, 300)

        g1.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g1.DrawString("度数折れ線", fnt10, Brushes.Black, 10, 20)
        g1.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g1.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To rxmax + 1
            g1.DrawLine(pen2, 50, 350 - i2 * sx, 450, 350 - i2 * sx)
        Next
        For i2 = 2 To rxmax + 1 Step 2
            If i2.ToString().Length >= 2 Then
                g1.DrawString(i2.ToString(), fnt10, Brushes.Black, 30, 350 - i2 * sx - 5)
            Else
                g1.DrawString(i2.ToString(), fnt10, Brushes.Black, 35, 350 - i2 * sx - 5)
            End If
        Next
        For i2 = 0 To kai
            sx1 = ix + i2 * gxmax + 5 + gxmax / 2
            sx2 = ix + (i2 + 1) * gxmax + 5 + gxmax / 2
            sy1 = 350 - kaisu(i2) * sx
            sy2 = 350 - kaisu(i2 + 1) * sx
            g1.DrawLine(pen3, sx1, sy1, sx2, sy2)
        Next
        g1.DrawRectangle(pen1, 50, 50, 400, 300)

        g2.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g2.DrawString("相対度数", fnt10, Brushes.Black, 10, 20)
        g2.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g2.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To rxmax + 1
            sy1 = 350 - i2 * sx * gokei / 100
            g2.DrawLine(pen2, 50, sy1, 450, sy1)
        Next
        g2.DrawString("0", fnt10, Brushes.Black, 37, 345)
        For i2 = 2 To rxmax + 1 Step 2
            If (i2 / 100).ToString().Length = 3 Then
                g2.DrawString((i2 / 100).ToString() & "0", fnt10, Brushes.Black, 20, 350 - i2 * sx * gokei / 100 - 5)
            Else
                g2.DrawString((i2 / 100).ToString(), fnt10, Brushes.Black, 20, 350 - i2 * sx * gokei / 100 - 5)
            End If
        Next
        For i2 = 0 To kai
            sx1 = ix + i2 * gxmax + 5 + gxmax / 2
            sx2 = ix + (i2 + 1) * gxmax + 5 + gxmax / 2
            sy1 = 350 - kaisu(i2) * sx
            sy2 = 350 - kaisu(i2 + 1) * sx
            g2.DrawLine(pen3, sx1, sy1, sx2, sy2)
        Next
        g2.DrawRectangle(pen1, 50, 50, 400, 300)

        g3.FillRectangle(Brushes.White, 0, 0, 500, 400)
        g3.DrawString("累積相対度数", fnt10, Brushes.Black, 10, 20)
        g3.DrawString("(" & tani & ")", fnt10, Brushes.Black, 430, 360)
        For i2 = 1 To kai + 1
            g3.DrawString((haba * i2 + kaisi - haba).ToString(), fnt10, Brushes.Black, ix + i2 * gxmax, 355)
        Next
        For i2 = 1 To 9
            sy1 = 350 - i2 * 30
            g3.DrawLine(pen2, 50, sy1, 450, sy1)
        Next
        g3.DrawString("0", fnt10, Brushes.Black, 37, 345)
        g3.DrawString("1.0", fnt10, Brushes.Black, 27, 45)
        For i2 = 1 To 9
            g3.DrawString((i2 / 10).ToString(), fnt10, Brushes.Black, 27, 350 - i2 * 30 - 5)
        Next
        For i2 = 0 To kai
            sx1 = ix + i2 * gxmax + 5 + gxmax / 2
            sx2 = ix + (i2 + 1) * gxmax + 5 + gxmax / 2
            ' Each point is ruisekikaisu * 300 / gokei pixels above the baseline, so the final
            ' total reaches the 1.0 edge.
            sy1 = 350 - ruisekikaisu(i2) * 300 / gokei
            sy2 = 350 - ruisekikaisu(i2 + 1) * 300 / gokei
            g3.DrawLine(pen3, sx1, sy1, sx2, sy2)
        Next
        g3.DrawRectangle(pen1, 50, 50, 400, 300)
        ' Form36 is shown last, after the final redraw of img0 to img3.
        Form36.Show()
        kage = 0
        For ix = 0 To kai
            ' Class 6–9 has mark 7.5. Label9 gets this table's mean as Single text.
            kage += kaisu(ix) * ((kaisi + haba * (ix - 1)) + haba / 2)
        Next
        Label9.Text = kage / gokei
    End Sub

    ''' <summary>
    ''' Sets the start state. Button2 and Button3 are hidden, the summary labels are empty, and
    ''' Label4 to Label16 and the five group boxes are hidden. ft False makes the first Button1
    ''' click read the file.
    ''' </summary>
    Private Sub Form31_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Button2.Hide()
        Label1.Text = ""
        Label2.Text = ""
        Label3.Text = ""
        Button3.Hide()
        ft = False
        yobiok = True
        For i = 4 To 16
            Me.Controls("Label" & i).Hide()
        Next
        For i = 1 To 5
            Me.Controls("GroupBox" & i).Hide()
        Next
    End Sub

    ''' <summary>
    ''' Closing this form also closes Form32 to Form36 and Form37.
    ''' </summary>
    Private Sub Form31_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Form32.Close()
        Form33.Close()
        Form34.Close()
        Form35.Close()
        Form36.Close()
        Form37.Close()
    End Sub
End Class
