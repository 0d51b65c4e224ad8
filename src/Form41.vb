' Loads one comma-separated line of daily readings, shows them as a grid of labels, groups them
' into classes of width 2 and builds frequency, relative and cumulative columns, then draws a
' statistics worksheet with its answers onto a bitmap. Button1_Click drives the load in a fixed
' order: yobi reads the file, dosubun3 and sourui3 fill the shared class arrays adak, akaikyu and
' akr and set akt, and sort then builds the ascending copy asort2, whose length depends on akt.
' Insatu and Button12_Click read those shared arrays to get range, mean, median, mode and
' quartiles both straight from the readings and from the classes. gyou2 lays text onto the
' worksheet bitmap and expands its marker characters into fractions, roots, superscripts and tall
' brackets.
Imports System.IO
Imports System.Text
Imports System.Drawing.Printing
Public Class Form41
    ''' <summary>
    ''' Readings as numbers, used from index 1 to num; index 0 is left unused. yobi fills data to
    ''' the same bound of 105, so a file cannot supply more readings than that.
    ''' </summary>
    Public da(105) As Single
    ''' <summary>
    ''' Header fields from the file's first line, used in the label and worksheet sentences: city,
    ''' taitol and tani are fields 0 to 2 (tani is the unit appended to values), tosi and tuki are
    ''' fields 3 and 4, and nums is field 5 kept as text.
    ''' </summary>
    Public city As String
    Public taitol As String
    Public tani As String
    Public nums As String
    Public tosi As String
    Public tuki As String
    ''' <summary>
    ''' Number of readings, parsed from nums, or 100 when that field is not an integer.
    ''' </summary>
    Public num As Integer
    ''' <summary>
    ''' Largest and smallest readings. dosubun3 and sourui3 size their class lists from kmax, so
    ''' both must be set before those run.
    ''' </summary>
    Public kmax As Single
    Public kmin As Single
    Public adakmax As Single
    ''' <summary>
    ''' Class layout shared with Insatu and Button12_Click: akaisi is the lower bound of class 1,
    ''' ahaba the class width, akt the number of readings counted into classes, and ak1 the number
    ''' of classes, which equals the k used in dosubun3 because both come from the same formula.
    ''' </summary>
    Public akaisi As Integer
    Public ahaba As Integer
    Public akt As Integer
    Public ak1 As Integer
    ''' <summary>
    ''' Per-class arrays indexed from 1: adak holds counts, akr running totals (akr(k + 1) and akr(k
    ''' + 2) hold the grand total) and akaikyu class marks. Index 0 keeps 0 in each, which the rank
    ''' searches rely on for akr(0).
    ''' </summary>
    Public adak(51) As Integer
    Public akr(51) As Integer
    Public akaikyu(51) As Integer
    ''' <summary>
    ''' Readings as the text read from the file, indexes 1 to num; testlabel shows these strings, so
    ''' the digits appear as typed.
    ''' </summary>
    Dim data(105) As String
    ''' <summary>
    ''' Filled by sort: asort holds the readings largest first and asort2 the same readings smallest
    ''' first, both from index 1; the quartile formulas index asort2 by rank.
    ''' </summary>
    Dim asort(105) As Single
    Dim asort2(105) As Single
    ''' <summary>
    ''' Label columns built by dosubun3 and sourui3. Index 0 is the header, 1 to ak1 the classes and
    ''' ak1 + 1 the total row, which is the range the show and hide buttons walk.
    ''' </summary>
    Public kai3label() As Label
    Public d3label() As Label
    Public k3label() As Label
    ''' <summary>
    ''' alabel and blabel are the grid headers and clabel the day numbers made in Button1_Click;
    ''' aulabel, aud2label and aud3label are the cumulative, relative and cumulative relative
    ''' columns made by sourui3.
    ''' </summary>
    Dim alabel() As Label
    Dim blabel() As Label
    Dim clabel() As Label
    Dim aulabel() As Label
    Dim aud2label() As Label
    Dim aud3label() As Label
    ''' <summary>
    ''' Value cells of the data grid, one per reading, made in Button1_Click.
    ''' </summary>
    Public testlabel() As Label
    ''' <summary>
    ''' Canvas drawn on only by kakko; the worksheet itself goes to img.
    ''' </summary>
    Public img3 As New Bitmap(500, 500)
    Public g3 As Graphics = Graphics.FromImage(img3)
    Dim pen1 As New Pen(Color.Cyan, 2)
    Dim pen2 As New Pen(Color.Cyan, 1)
    Dim pen3 As New Pen(Color.Black, 2)
    Dim fnt10 As New System.Drawing.Font("ＭＳ Ｐゴシック", 10)
    Dim rnd As New Random
    ''' <summary>
    ''' Result of the last yobi call; Button1_Click stops when it is False.
    ''' </summary>
    Dim yobiok As Boolean
    Dim fntcm As New System.Drawing.Font("Times New Roman", 23)
    Dim fnts As New System.Drawing.Font("ＭＳ Ｐ明朝", 16)
    Dim fntn As New System.Drawing.Font("ＭＳ 明朝", 20)
    Dim fnt As New System.Drawing.Font("ＭＳ 明朝", 20, FontStyle.Bold)
    Dim fnti As New System.Drawing.Font("ＭＳ 明朝", 20, FontStyle.Italic)
    Dim fntc As New System.Drawing.Font("Times New Roman", 26)
    Dim fntcc As New System.Drawing.Font("Times New Roman", 22, FontStyle.Italic)
    Dim fntg As New System.Drawing.Font("ＭＳ 明朝", 16, FontStyle.Bold)
    Dim fntgi As New System.Drawing.Font("ＭＳ 明朝", 16, FontStyle.Italic)
    Dim fntge As New System.Drawing.Font("Times New Roman", 16, FontStyle.Italic)
    Dim fnt16 As New System.Drawing.Font("ＭＳ Ｐゴシック", 16)
    Dim fnt1 As New System.Drawing.Font("ＭＳ Ｐゴシック", 20)
    Dim fntt As New System.Drawing.Font("ＭＳ Ｐゴシック", 12)
    Dim fnte As New System.Drawing.Font("Times New Roman", 32, FontStyle.Italic)
    Dim pen1b As New Pen(Color.Black, 1)
    Dim pen2b As New Pen(Color.Black, 2)
    Dim pen3b As New Pen(Color.Black, 3)
    Dim pen4b As New Pen(Color.Black, 4)
    Dim hpen As New Pen(Color.LightGray, 1)
    Dim npen As New Pen(Color.LightGray, 1)
    Dim pen2r As New Pen(Color.Red, 2)
    ''' <summary>
    ''' Worksheet canvas that Insatu repaints in full and gyou2 and gkakko draw on; Button14_Click
    ''' and Button15_Click hand a copy of it to the preview forms.
    ''' </summary>
    Dim img As New Bitmap(1300, 1935)
    Dim g As Graphics = Graphics.FromImage(img)
    ''' <summary>
    ''' In Shift_JIS full-width characters take two bytes and half-width ones one, so comparing this
    ''' count with Length tells whether a text holds full-width characters.
    ''' </summary>
    Public Shared Function LenB(ByVal stTarget As String) As Integer
        Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget)
    End Function
    ''' <summary>
    ''' Returns the last iLength characters, or the whole string when it is shorter; a negative
    ''' iLength makes Substring throw.
    ''' </summary>
    Public Shared Function sRight(ByVal stTarget As String, ByVal iLength As Integer) As String
        If iLength <= stTarget.Length Then
            Return stTarget.Substring(stTarget.Length - iLength)
        Else
            Return stTarget
        End If
    End Function
    ''' <summary>
    ''' Returns the first iLength characters, or the whole string when it is shorter; a negative
    ''' iLength makes Substring throw.
    ''' </summary>
    Public Shared Function sLeft(ByVal stTarget As String, ByVal iLength As Integer) As String
        If iLength <= stTarget.Length Then
            Return stTarget.Substring(0, iLength)
        Else
            Return stTarget
        End If
    End Function
    ''' <summary>
    ''' Renders '{' into a 30 by 60 white tile and stretches the tile onto img3 at height bai, so
    ''' bai sets how many pixels tall the brace is; the tile's white background also covers what
    ''' lies under it.
    ''' </summary>
    Public Sub kakko(xx As Integer, yy As Integer, bai As Integer)
        ' 括弧'{'を書く。'}'は利用する
        Dim img1 As New Bitmap(30, 60)
        Dim g1 As Graphics = Graphics.FromImage(img1)
        g1.FillRectangle(Brushes.White, 0, 0, 30, 60)
        g1.DrawString("{", fntc, Brushes.Black, 0, 0)
        g3.DrawImage(img1, xx - 10, yy - 13, 30, bai)
    End Sub
    ''' <summary>
    ''' Same brace as kakko but drawn onto the worksheet canvas img; the tile is placed 10 pixels
    ''' left of and 13 pixels above (xx, yy).
    ''' </summary>
    Public Sub gkakko(xx As Integer, yy As Integer, bai As Integer)
        ' 括弧'{'を書く。'}'は利用する
        Dim img1 As New Bitmap(30, 60)
        Dim g1 As Graphics = Graphics.FromImage(img1)
        g1.FillRectangle(Brushes.White, 0, 0, 30, 60)
        g1.DrawString("{", fntc, Brushes.Black, 0, 0)
        g.DrawImage(img1, xx - 10, yy - 13, 30, bai)
    End Sub
    Public Sub gyou2(xx As Integer, yy As Integer, st As String, su As Integer)
        ' 記号を含む文字列を一文字ずつ描画する
        Dim dx As Integer
        Dim tyou As Integer
        Dim syou As Integer
        Dim lin As Integer
        Dim k, sx1, sh1, sd1, sd4, sd5, sd6, yyy1, yyy2 As Integer

        Dim yy1 As String
        Dim yy2 As String

        Dim img4 As New Bitmap(50, 100)
        Dim g4 As Graphics = Graphics.FromImage(img4)
        Dim atumi As Boolean = False
        ' Line height in pixels; yy moves down by this much at each wrap, and the 12 added to yy
        ' shifts all text below the given point.
        tyou = 40
        yy = 12 + yy
        dx = 0
        syou = 0
        Dim lins1 As Integer
        Dim lins2 As Integer

        ' The For bound is read once from the starting length, which is why the marker branches
        ' append spaces rather than change the pass count.
        For a = 1 To st.Length
            '-----------------------------
            If Strings.Left(st, 1) = "Þ" Then
                ' Þ and Ý switch atumi, which lowers later denominator characters of a fraction by
                ' 4 pixels; the fraction branch also sets it after its root markers.
                atumi = True
                '---------------------------------
            ElseIf Strings.Left(st, 1) = "Ý" Then
                atumi = False

            ElseIf Strings.Left(st, 1) >= "a" And Strings.Left(st, a) < "{" Then
                ' Letters from a to z are drawn in the italic serif font, 4 pixels higher; m and w
                ' advance 22 pixels and the rest 15, each counting one half-width unit.
                g.DrawString(Strings.Left(st, 1), fntcc, Brushes.Black, xx + dx, yy - 6 + 2)

                If Strings.Left(st, 1) = "m" Or Strings.Left(st, 1) = "w" Then
                    dx = dx + 22
                Else
                    dx = dx + 15
                End If
                syou = syou + 1
                '-----------------------------
            ElseIf Strings.Left(st, 1) = "~" Then
                ' ~, ¡ and ^ draw a small 3, 4 or 2 in the 12-point font and advance 12 pixels; Ò
                ' and Ó draw a small 2 or 3 a further 12 pixels higher.
                g.DrawString("3", fntt, Brushes.Black, xx + dx + 3, yy)
                dx = dx + 12

                syou = syou + 1
                '---------------------------------
            ElseIf Strings.Left(st, 1) = "¡" Then
                g.DrawString("4", fntt, Brushes.Black, xx + dx + 3, yy)
                dx = dx + 12

                syou = syou + 1
                '---------------------------------
            ElseIf Strings.Left(st, 1) = "Í" Then
                ' "("
                g4.FillRectangle(Brushes.White, 0, 0, 50, 100)
                ' Each bracket marker clears the 50 by 100 tile img4 to white, renders the bracket
                ' into it and stretches it to 50 by 200, so the bracket comes out twice as tall as
                ' the text beside it.
                g4.DrawString("(", fnt, Brushes.Black, -7, 0)
                g.DrawImage(img4, xx + dx + 5, yy - 12, 50, 200)

                dx = dx + 11
                syou = syou + 1
                '---------------------------------
            ElseIf Strings.Left(st, 1) = "Ì" Then
                ' ")"
                g4.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g4.DrawString(")", fnt, Brushes.Black, -4, 0)
                g.DrawImage(img4, xx + dx + 3, yy - 12, 50, 200)
                dx = dx + 14 - 5 + 3
                syou = syou + 1
                '---------------------------------
            ElseIf Strings.Left(st, 1) = "Ú" Then
                ' "{"
                g4.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g4.DrawString("{", fnt, Brushes.Black, -7, 0)
                g.DrawImage(img4, xx + dx + 5, yy - 12, 50, 200)
                dx = dx + 11
                syou = syou + 1
                '---------------------------------
            ElseIf Strings.Left(st, 1) = "Ù" Then
                ' "}"
                g4.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g4.DrawString("}", fnt, Brushes.Black, -4, 0)
                g.DrawImage(img4, xx + dx + 3, yy - 12, 50, 200)
                dx = dx + 14 - 5 + 3
                syou = syou + 1
                '---------------------------------
            ElseIf Strings.Left(st, 1) = "&" Then
                ' "√"
                st = st.Remove(0, 1) + "   "
                ' With the opening & dropped, lin is the position of the closing & and rad the
                ' text between. Removing lin characters leaves the closing & at the front for the
                ' pass-end Remove, and the spaces added keep the length up. dx grows by 16 per
                ' character plus 24, and the overline spans the last 16 per character of that
                ' advance: for rad "15", dx grows by 56 and the bar covers its final 32 pixels.
                ' Without a closing &, lin is -1 and Strings.Left throws.
                lin = st.IndexOf("&")
                ' 文字列に含まれる文字列の位置を返す(RightTO)
                Dim rad As String
                rad = Strings.Left(st, lin)

                Dim rad2 As String = ""
                For rr = 1 To rad.Length + 2
                    rad2 = rad2 + " "
                Next
                st = st.Remove(0, lin) + rad2

                g.DrawString("√", fnt, Brushes.Black, xx + dx + 3, yy)
                g.DrawString(rad, fnt, Brushes.Black, xx + dx + 3 + 19, yy)
                dx = dx + rad.Length * 16 + 24 'ルートの幅

                syou = syou + rad.Length + 1
                g.DrawLine(pen1b, xx + dx - rad.Length * 16, yy + 1, xx + dx, yy + 1)
                '-----------------------------
            ElseIf Strings.Left(st, 1) = "@" Then
                ' "1"
                st = st.Remove(0, 1) + "   "
                ' Same span handling as the root marker: the text between two @ is drawn plain at
                ' 16 pixels per character, each character counting one unit whatever its width.
                lin = st.IndexOf("@")
                ' 文字列に含まれる文字列の位置を返す(RightTO)
                Dim rad As String
                rad = Strings.Left(st, lin)
                Dim rad2 As String = ""
                For rr = 1 To rad.Length + 2
                    rad2 = rad2 + " "
                Next
                st = st.Remove(0, lin) + rad2
                g.DrawString(rad, fnt, Brushes.Black, xx + dx + 3, yy)

                dx = dx + rad.Length * 16
                syou = syou + rad.Length
                '-----------------------------
            ElseIf Strings.Left(st, 1) = "¢" Then
                ' "1"
                st = st.Remove(0, 1) + "   "
                ' The span between two ¢ is drawn like @, then an arc 24 by 10 is added near the
                ' middle of the span; the sweep from 185 to 355 degrees passes through the top of
                ' the ellipse, so it bows upward over the text.
                lin = st.IndexOf("¢")
                ' 文字列に含まれる文字列の位置を返す(RightTO)
                Dim rad As String
                rad = Strings.Left(st, lin)

                Dim rad2 As String = ""
                For rr = 1 To rad.Length + 2
                    rad2 = rad2 + " "
                Next
                st = st.Remove(0, lin) + rad2
                g.DrawString(rad, fnt, Brushes.Black, xx + dx + 3, yy)


                dx = dx + rad.Length * 16
                syou = syou + rad.Length
                g.DrawArc(pen1b, xx + dx - rad.Length * 8 - 8, yy - 2, 24, 10, 180 + 5, 180 - 10)
                '-----------------------------
            ElseIf Strings.Left(st, 1) = "£" Then
                ' "1"
                st = st.Remove(0, 1) + "   "
                ' The span between two £ is drawn in italics. When every character is half-width,
                ' each advances 14 pixels and counts half a unit; otherwise LenB - Length gives
                ' the number of full-width characters, which take 32 pixels and one unit each. For
                ' "A" followed by one full-width character, LenB is 3 and Length 2, so dx grows by
                ' 32 + 14 = 46.
                lin = st.IndexOf("£")
                ' 文字列に含まれる文字列の位置を返す(RightTO)
                Dim rad As String
                rad = Strings.Left(st, lin)

                Dim rad2 As String = ""
                For rr = 1 To rad.Length + 2
                    rad2 = rad2 + " "
                Next
                st = st.Remove(0, lin) + rad2
                g.DrawString(rad, fnti, Brushes.Black, xx + dx + 3, yy)

                If rad.Length = LenB(rad) Then
                    dx = dx + rad.Length * 14
                    syou = syou + rad.Length / 2
                Else
                    dx = dx + (LenB(rad) - rad.Length) * 32 + (rad.Length - (LenB(rad) - rad.Length)) * 14
                    syou = syou + (LenB(rad) - rad.Length) + (rad.Length - (LenB(rad) - rad.Length)) / 2
                End If
                '-----------------------------
            ElseIf Strings.Left(st, 1) = "Æ" Then
                ' "(+,-)"
                g.DrawString("+", fnt, Brushes.Black, xx + dx + 3, yy - 2)
                ' The + is drawn 10 pixels above the - to form a plus-minus sign 17 pixels wide.
                g.DrawString("-", fnt, Brushes.Black, xx + dx + 3, yy + 8)

                dx = dx + 17

                syou = syou + 1
                '-----------------------------
            ElseIf Strings.Left(st, 1) = "^" Then
                ' "2"
                g.DrawString("2", fntt, Brushes.Black, xx + dx + 3, yy)

                dx = dx + 12

                syou = syou + 1
                '-----------------------------
            ElseIf Strings.Left(st, 1) = "Ò" Then
                ' ")2"
                g.DrawString("2", fntt, Brushes.Black, xx + dx + 3, yy - 12)

                dx = dx + 12

                syou = syou + 1

                '-----------------------------
            ElseIf Strings.Left(st, 1) = "Ó" Then
                ' ")3"
                g.DrawString("3", fntt, Brushes.Black, xx + dx + 3, yy - 12)

                dx = dx + 12

                syou = syou + 1
                '-----------------------------
            ElseIf Strings.Left(st, 1) = "#" Then
                ' "1/2"!

                st = st.Remove(0, 1) + "  "
                ' A fraction is written #numerator/denominator#. After the # is dropped, lin finds
                ' the slash and yy1 takes the numerator; once that and the slash are removed, lin
                ' finds the closing # and yy2 takes the denominator, leaving that # at the front
                ' for the pass-end Remove. Without a slash or a closing #, lin is -1 and
                ' Strings.Left throws.
                lin = st.IndexOf("/")
                yy1 = Strings.Left(st, lin)
                st = st.Remove(0, lin + 1) + "                   　  "
                lin = st.IndexOf("#")
                yy2 = Strings.Left(st, lin)
                st = st.Remove(0, lin) + "                    　 "
                dx = dx + 2

                ' A numerator of 0 prints just 0, and a denominator of 1 prints the numerator
                ' alone, so n/1 comes out as n.
                If yy1 = "0" Then
                    ' ".3"
                    g.DrawString("0", fnt, Brushes.Black, xx + dx, yy)
                    dx = dx + 15
                    syou = syou + 1
                Else
                    If yy2 = "1" Then
                        ' "2.
                        g.DrawString(yy1, fnt, Brushes.Black, xx + dx, yy)

                        dx = dx + yy1.Length * 15
                        syou = syou + yy1.Length

                    ElseIf yy1.Length < yy2.Length Then


                        ' Numerator shorter than the denominator: k, 7 pixels or half a character
                        ' per character of difference, shifts the numerator right so it sits
                        ' centred over the denominator. For yy1 "1" over yy2 "12", k is 7.
                        k = (yy2.Length - yy1.Length) * 7

                        sx1 = xx + dx + 5
                        sh1 = 0
                        sd1 = 0
                        sd4 = 0
                        sd5 = 0
                        sd6 = 0
                        ' Numerator glyphs sit 12 pixels above the line. A √ records in lins1
                        ' where its overline starts and in lins2 how many characters, counting the
                        ' √, lie from it to the end; ± advances 14 pixels, a small 2 10 pixels and
                        ' any other character 14.
                        For si1 = 0 To yy1.Length - 1

                            If yy1.Substring(si1, 1) = "√" Then
                                ' "√"
                                g.DrawString("√", fnt, Brushes.Black, sx1 + k, yy - 12)


                                sd1 = sx1 + 15 + 5
                                sx1 = sx1 + 15 + 2 'ルート
                                sh1 = 6
                                sd5 = 2
                                lins1 = sx1
                                lins2 = yy1.Length - yy1.IndexOf("√")
                            ElseIf yy1.Substring(si1, 1) = "Æ" Then
                                g.DrawString("+", fnt, Brushes.Black, sx1 + k, yy - 14)
                                g.DrawString("-", fnt, Brushes.Black, sx1 + k, yy - 4)

                                sx1 = sx1 + 14
                            ElseIf yy1.Substring(si1, 1) = "^" Then
                                ' "^"
                                g.DrawString("2", fntt, Brushes.Black, sx1 + k + 4, yy - 12)


                                sx1 = sx1 + 10
                            Else
                                If yy1.Substring(si1, 1) >= "a" And yy1.Substring(si1, 1) <= "z" Then
                                    g.DrawString(yy1.Substring(si1, 1), fntcc, Brushes.Black, sx1 + k, yy - 12 - 5 + 2)

                                Else
                                    g.DrawString(yy1.Substring(si1, 1), fnt, Brushes.Black, sx1 + k, yy - 12)

                                End If
                                sx1 = sx1 + 14
                            End If
                            If sh1 = 6 Then
                                If yy1.Substring(si1, 1) = "+" Or yy1.Substring(si1, 1) = "-" Then
                                    sd6 = sx1 + 5 - 14
                                End If
                            End If
                        Next

                        If yy1.IndexOf("√") >= 0 Then
                            ' The root overline runs 15 pixels per covered character less 7,
                            ' starting just after the √; for "√3", lins2 is 2 and the bar is 23
                            ' pixels long.
                            g.DrawLine(pen1b, lins1 + k, yy - 11, lins1 + k + 15 * lins2 - 7, yy - 11)
                        End If

                        ' Denominator characters sit 23 pixels below the numerator, 15 pixels
                        ' apart. ß and á draw a √ with a 10 or 25 pixel overline and set atumi,
                        ' which moves every later denominator character 4 pixels down.
                        For si1 = 0 To yy2.Length - 1
                            If yy2.Substring(si1, 1) >= "a" And yy2.Substring(si1, 1) <= "z" Then
                                g.DrawString(yy2.Substring(si1, 1), fntcc, Brushes.Black, xx + dx + 5 + 15 * si1, 23 + yy - 12 - 5 + 2)

                            ElseIf yy2.Substring(si1, 1) = "^" Then
                                ' "2"
                                g.DrawString("2", fntt, Brushes.Black, xx + dx + 5 + 15 * si1, 23 + yy - 12 + 2)

                            Else
                                If yy2.Substring(si1, 1) = "ß" Then
                                    ' "1/ "2"
                                    g.DrawString("√", fnt, Brushes.Black, xx + dx + 5 + 15 * si1, 23 + yy - 8)
                                    atumi = True
                                    g.DrawLine(pen1b, xx + dx + 15 + 15 * (si1 + 1), 25 + yy - 9, xx + dx + 15 + 15 * (si1 + 1) + 10, 25 + yy - 9)
                                ElseIf yy2.Substring(si1, 1) = "á" Then
                                    ' "1/ "2"
                                    g.DrawString("√", fnt, Brushes.Black, xx + dx + 5 + 15 * si1, 23 + yy - 8)
                                    atumi = True
                                    g.DrawLine(pen1b, xx + dx + 15 + 15 * (si1 + 1), 25 + yy - 9, xx + dx + 15 + 15 * (si1 + 1) + 25, 25 + yy - 9)

                                Else
                                    ' "1/ *
                                    If atumi = False Then
                                        g.DrawString(yy2.Substring(si1, 1), fnt, Brushes.Black, xx + dx + 5 + 15 * si1, 23 + yy - 12)
                                        g.DrawString(yy2.Substring(si1, 1), fnt, Brushes.Black, xx + dx + 5 + 15 * si1, 23 + yy - 12)

                                    Else
                                        g.DrawString(yy2.Substring(si1, 1), fnt, Brushes.Black, xx + dx + 5 + 15 * si1, 23 + yy - 8)

                                    End If

                                End If
                            End If

                        Next
                        ' The fraction bar takes 13 pixels per denominator character plus 13, dx
                        ' moves past it, and syou counts the denominator plus one unit.
                        yyy2 = yy2.Length * 13 + 5
                        g.DrawLine(pen1b, xx + dx + 5, 25 + yy - 12, xx + dx + 5 + yyy2 + 8, 25 + yy - 12)

                        dx = dx + yyy2 + 7 + 5
                        syou = syou + yy2.Length + 1


                    Else
                        ' Numerator at least as long as the denominator: k now shifts the
                        ' denominator right to centre it, and a root in the numerator moves it 2
                        ' pixels more through sd5.
                        k = (yy1.Length - yy2.Length) * 7

                        sx1 = xx + dx + 5
                        sh1 = 0
                        sd1 = 0
                        sd4 = 0
                        sd5 = 0
                        sd6 = 0
                        For si1 = 0 To yy1.Length - 1

                            ' sd1 is where the numerator's root overline starts, sh1 = 6 marks
                            ' that a root was seen and widens the bar by 6, and sd6 records the
                            ' last + or - after the root so the overline can stop before that
                            ' sign.
                            If yy1.Substring(si1, 1) = "√" Then
                                ' "√"
                                g.DrawString("√", fnt, Brushes.Black, sx1, yy - 12)


                                sd1 = sx1 + 15 + 5
                                sx1 = sx1 + 15 + 2 'ルート
                                sh1 = 6
                                sd5 = 2
                            ElseIf yy1.Substring(si1, 1) = "Æ" Then
                                g.DrawString("+", fnt, Brushes.Black, sx1, yy - 14)
                                g.DrawString("-", fnt, Brushes.Black, sx1, yy - 4)

                                sx1 = sx1 + 14
                            ElseIf yy1.Substring(si1, 1) = "^" Then
                                ' "^"
                                g.DrawString("2", fntt, Brushes.Black, sx1 + 4, yy - 12)

                                sx1 = sx1 + 10
                            Else
                                If yy1.Substring(si1, 1) >= "a" And yy1.Substring(si1, 1) <= "z" Then
                                    g.DrawString(yy1.Substring(si1, 1), fntcc, Brushes.Black, sx1, yy - 12 - 5)

                                Else
                                    g.DrawString(yy1.Substring(si1, 1), fnt, Brushes.Black, sx1, yy - 12)

                                End If
                                sx1 = sx1 + 14
                            End If
                            If sh1 = 6 Then
                                If yy1.Substring(si1, 1) = "+" Or yy1.Substring(si1, 1) = "-" Then
                                    sd6 = sx1 + 5 - 14
                                End If
                            End If
                        Next
                        ' For the numerator "√2+1" starting at S, the √ sets sd1 = S + 20, the +
                        ' sets sd6 = S + 36 and the end gives sd4 = S + 64, so the overline covers
                        ' S + 20 to S + 36, only the 2. With no sign after the root, sd6 stays 0
                        ' and the bar runs on to sd4.
                        If sh1 = 6 Then
                            sd4 = sx1 + 5
                            If sd4 > sd6 And sd6 > 0 Then
                                g.DrawLine(pen1b, sd1, yy - 11, sd6, yy - 11)
                            Else
                                g.DrawLine(pen1b, sd1, yy - 11, sd4, yy - 11)
                            End If
                        End If
                        For si1 = 0 To yy2.Length - 1
                            If yy2.Substring(si1, 1) >= "a" And yy2.Substring(si1, 1) <= "z" Then
                                g.DrawString(yy2.Substring(si1, 1), fntcc, Brushes.Black, xx + dx + 5 + k + sd5 + 15 * si1, 23 + yy - 12 - 5 + 2)

                            ElseIf yy2.Substring(si1, 1) = "^" Then
                                ' "2"
                                g.DrawString("2", fntt, Brushes.Black, xx + dx + 5 + k + sd5 + 15 * si1, 23 + yy - 12 + 2)

                            Else

                                If yy2.Substring(si1, 1) = "ß" Then
                                    ' "1/ "2"
                                    g.DrawString("√", fnt, Brushes.Black, xx + dx + 5 + k + sd5 + 15 * si1, 23 + yy - 8)
                                    atumi = True
                                    g.DrawLine(pen1b, xx + dx + 15 + k + sd5 + 15 * (si1 + 1), 25 + yy - 9, xx + dx + 15 + k + sd5 + 15 * (si1 + 1) + 10, 25 + yy - 9)
                                ElseIf yy2.Substring(si1, 1) = "á" Then
                                    ' "1/ "2"
                                    g.DrawString("√", fnt, Brushes.Black, xx + dx + 5 + k + sd5 + 15 * si1, 23 + yy - 8)
                                    atumi = True
                                    g.DrawLine(pen1b, xx + dx + 15 + k + sd5 + 15 * (si1 + 1), 25 + yy - 9, xx + dx + 15 + k + sd5 + 15 * (si1 + 1) + 25, 25 + yy - 9)

                                Else
                                    ' "1/ *

                                    If atumi = False Then
                                        g.DrawString(yy2.Substring(si1, 1), fnt, Brushes.Black, xx + dx + 5 + k + sd5 + 15 * si1, 23 + yy - 12)

                                    Else
                                        g.DrawString(yy2.Substring(si1, 1), fnt, Brushes.Black, xx + dx + 5 + k + sd5 + 15 * si1, 23 + yy - 8)

                                    End If

                                End If
                            End If

                        Next
                        ' The bar is 14 pixels per numerator character plus 5, plus sh1 when a
                        ' root widened it; dx advances by that plus 7, and syou by the numerator
                        ' length plus one.
                        yyy1 = yy1.Length * 14 + 5
                        g.DrawLine(pen1b, xx + dx + 5, 25 + yy - 12, xx + dx + yyy1 + 7 + sh1, 25 + yy - 12)

                        dx = dx + yyy1 + 7 + 5 + sh1 - 5
                        syou = syou + yy1.Length + 1
                    End If


                End If

            Else ' 通常の文字、文字列
                ' Ordinary characters: a half-width one advances 14 pixels and one unit, a
                ' full-width one 28 pixels and two units. The degree sign is two bytes in
                ' Shift_JIS, so it counts two units but advances only 12 pixels.
                g.DrawString(Strings.Left(st, 1), fnt, Brushes.Black, xx + dx, yy)
                If Strings.Left(st, 1).Length = LenB(Strings.Left(st, 1)) Then
                    dx = dx + 14
                    syou = syou + 1
                Else
                    If Strings.Left(st, 1) = "°" Then
                        dx = dx + 12
                    Else
                        dx = dx + 28
                    End If
                    syou = syou + 2
                End If
            End If

            '-----------------------------
            If syou >= su * 2 Or dx > 27 * su Then '一行に打てる文字数の設定 ***重要***
                ' Mid(st, 2, 1) is the character after the one just drawn, since that one is
                ' removed only at the pass end. A full stop or comma there is drawn at the end of
                ' this line and removed, with a space appended to keep the length, so the new line
                ' does not begin with it.
                If Mid(st, 2, 1) = "。" Or Mid(st, 2, 1) = "，" Or Mid(st, 2, 1) = "," Or Mid(st, 2, 1) = "｡" Then
                    g.DrawString(Mid(st, 2, 1), fnt, Brushes.Black, xx + dx, yy)

                    st = st + " "
                    st = st.Remove(0, 1)
                End If
                syou = 0
                yy = yy + tyou
                dx = 0
            End If
            st = st.Remove(0, 1)

        Next

        ' img4 is the bracket tile, disposed only after the last pass.
        g4.Dispose()
        img4.Dispose()
    End Sub
    ''' <summary>
    ''' Hidden values are white text on a white background, so the toggle only changes ForeColor,
    ''' and the caption holds the current state. The loop covers classes 1 to ak1 and the total row
    ''' at ak1 + 1; the header at index 0 is left as it is.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        '階級値の表示・消去
        Dim akg As Integer
        If Button3.Text = "階級値表示" Then
            For akg = 1 To ak1 + 1
                k3label(akg).ForeColor = Color.Black
            Next
            Button3.Text = "階級値消去"
        Else
            For akg = 1 To ak1 + 1
                k3label(akg).ForeColor = Color.White
            Next
            Button3.Text = "階級値表示"
        End If
    End Sub
    ''' <summary>
    ''' Same toggle for the frequency column d3label, including its total at ak1 + 1.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        '度数の表示・消去
        Dim adg As Integer
        If Button4.Text = "度数表示" Then
            For adg = 1 To ak1 + 1
                d3label(adg).ForeColor = Color.Black
            Next
            Button4.Text = "度数消去"
        Else
            For adg = 1 To ak1 + 1
                d3label(adg).ForeColor = Color.White
            Next
            Button4.Text = "度数表示"
        End If
    End Sub
    ''' <summary>
    ''' Same toggle for the relative frequency column aud2label, whose total row shows 1.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        '相対度数の表示・消去
        Dim akg As Integer
        If Button5.Text = "相対度数表示" Then
            For akg = 1 To ak1 + 1
                aud2label(akg).ForeColor = Color.Black
            Next
            Button5.Text = "相対度数消去"
        Else
            For akg = 1 To ak1 + 1
                aud2label(akg).ForeColor = Color.White
            Next
            Button5.Text = "相対度数表示"
        End If
    End Sub
    ''' <summary>
    ''' Buttons 1–15 and Label3 are hidden during the capture so the printout leaves them out, then
    ''' the buttons that were shown are shown again.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        '画面印刷
        Dim i As Integer
        ' mieta(i) records whether Button i was visible, so the loop after printing can restore
        ' it; index 0 is unused.
        Dim mieta(15) As Boolean
        Label3.Hide()
        Button9.BackColor = Color.White

        For i = 1 To 15
            mieta(i) = Me.Controls("Button" & i).Visible
            Me.Controls("Button" & i).Hide()
        Next
        Call PrintForm(Me)
        For i = 1 To 15
            Me.Controls("Button" & i).Visible = mieta(i)
        Next
        ' Button13 is then shown even if mieta recorded it hidden, and Label3 is shown again
        ' whatever its state was.
        Button13.Show()
        Label3.Show()
    End Sub
    ''' <summary>
    ''' Same toggle for the cumulative frequency column aulabel, whose total row is blank.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        '累積度数の表示・消去
        Dim aug As Integer
        If Button6.Text = "累積度数表示" Then
            For aug = 1 To ak1 + 1
                aulabel(aug).ForeColor = Color.Black
            Next
            Button6.Text = "累積度数消去"
        Else
            For aug = 1 To ak1 + 1
                aulabel(aug).ForeColor = Color.White
            Next
            Button6.Text = "累積度数表示"
        End If
    End Sub
    ''' <summary>
    ''' Same toggle for the cumulative relative frequency column aud3label.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        '累積相対度数の表示・消去
        Dim aud As Integer
        If Button7.Text = "累積相対度数表示" Then
            For aud = 1 To ak1 + 1
                aud3label(aud).ForeColor = Color.Black
            Next
            Button7.Text = "累積相対度数消去"
        Else
            For aud = 1 To ak1 + 1
                aud3label(aud).ForeColor = Color.White
            Next
            Button7.Text = "累積相対度数表示"
        End If
    End Sub
    ''' <summary>
    ''' Sets all five columns together; its caption is kept apart from those of Buttons 3 to 7,
    ''' which keep their own captions.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        '全項目の表示・消去
        Dim ag As Integer
        If Button8.Text = "全表示" Then
            For ag = 1 To ak1 + 1
                k3label(ag).ForeColor = Color.Black
                d3label(ag).ForeColor = Color.Black
                aud2label(ag).ForeColor = Color.Black
                aulabel(ag).ForeColor = Color.Black
                aud3label(ag).ForeColor = Color.Black
            Next
            Button8.Text = "全消去"
        Else
            For ag = 1 To ak1 + 1
                k3label(ag).ForeColor = Color.White
                d3label(ag).ForeColor = Color.White
                aud2label(ag).ForeColor = Color.White
                aulabel(ag).ForeColor = Color.White
                aud3label(ag).ForeColor = Color.White
            Next
            Button8.Text = "全表示"
        End If
    End Sub
    ''' <summary>
    ''' Asks for a file and reads only its first line, split on commas: fields 0 to 5 are the header
    ''' and fields from 6 on the readings. yobiok tells Button1_Click whether data(1) to data(num)
    ''' were filled; a cancelled dialog or any exception while reading leaves it False.
    ''' </summary>
    Public Sub yobi()
        'データ呼込み
        Dim sr As StreamReader = Nothing
        Dim filename = System.IO.Path.GetFullPath(".\data\2021\")
        Dim ofd As New OpenFileDialog()
        'ファイル名を初期表示
        ofd.FileName = filename
        '初期表示するディレクトリ
        ofd.InitialDirectory = filename
        'ダイアログのタイトル
        ofd.Title = "開くファイルを選択してください"
        If ofd.ShowDialog() <> DialogResult.OK Then
            yobiok = False
            Exit Sub
        End If
        Try
            '読み込むファイルをセット
            sr = New StreamReader(ofd.FileName, System.Text.Encoding.GetEncoding("utf-8"))
            Dim cnt As Integer
            Dim dat As String()

            '一行読み込む
            Dim nums2 As Integer
            dat = sr.ReadLine().Split(New Char() {","c})
            'カンマをデリミタとして分割、戻り値は配列となる
            '文字列に、を含まないようにすべき
            city = dat(0)
            taitol = dat(1)
            tani = dat(2)
            tosi = dat(3)
            tuki = dat(4)
            nums = dat(5)
            ' With the fallback of 100, the line must hold 100 readings, or the copy below throws
            ' and the catch reports it.
            If Integer.TryParse(nums, nums2) Then
                num = nums2
            Else
                num = 100
            End If
            ' Field cnt goes to data(cnt - 5), so field 6 becomes data(1). A line ending in the
            ' fields 3, 1.5, -2, 4 gives num = 3 and data(1) to data(3) = "1.5", "-2", "4". Too
            ' few fields, or num above 100, throws, and the catch shows the message.
            For cnt = 6 To num + 5
                data(cnt - 5) = dat(cnt)
            Next
            yobiok = True
        Catch ex As Exception
            MessageBox.Show(ex.Message, "呼込できませんでした。")
            yobiok = False
        Finally
            ' The reader is still Nothing when its constructor throws, hence the check before
            ' closing.
            If Not sr Is Nothing Then
                sr.Close()
                sr.Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Shows the six column toggles, Buttons 3 to 8, then closes and shows Form42, Form43 and
    ''' Form44; closing a default form instance first makes Show open a new instance rather than
    ''' bring an old one forward.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        '統計処理
        Dim i As Integer
        For i = 3 To 8
            Me.Controls("Button" & i).Show()
        Next
        Form42.Close()
        Form42.Show()
        Form43.Close()
        Form43.Show()
        Form44.Close()
        Form44.Show()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'データ呼込
        Dim i, line, kaisi, gyou, hen3, me1, kak1, p2 As Integer
        Call yobi()
        If yobiok = False Then Exit Sub
        ' Single.Parse reads with the current culture and throws on text that is not a number;
        ' nothing here catches that.
        For i = 1 To num
            da(i) = Single.Parse(data(i))
        Next
        ' Max scans only the readings da(1) to da(num).
        kmax = da.Skip(1).Take(num).Max
        ' kmin starts at 100 rather than at the first reading, so it holds the true minimum only
        ' when some reading is below 100.
        kmin = 100
        For i = 1 To num
            If da(i) < kmin Then kmin = da(i)
        Next


        '数値Ⅰ
        Label1.Text = "　資料は" + tosi + "年" + tuki + "月の" + city + "の" + taitol + nums + "日間の記録である。"
        '数値Ⅱ
        Label2.Text = "　　　最大値は" + kmax.ToString + tani + "，最小値は" + kmin.ToString + tani + "であった。"
        '数値Ⅲ
        Label3.Text = "　　　なお，統計処理をするとヒストグラムなどの情報が得られる。"
        '_______________________________________________________________________________________

        '表の表示
        ReDim alabel(10)
        ' Header row at y 100: ten value cells marked ℃ and ten day cells marked 日, 75 pixels per
        ' column, each day cell 30 pixels left of its value cell. Element 0 of each array is a
        ' bare label added with the rest.
        alabel(0) = New Label
        For i = 1 To 10
            alabel(i) = New Label
            alabel(i).Name = CStr(i)
            alabel(i).Text = "℃"
            alabel(i).Size = New Size(45, 20)
            alabel(i).Font = New Font("ＭＳ　ゴシック", 10)
            alabel(i).TextAlign = ContentAlignment.MiddleRight
            alabel(i).BackColor = Color.White
            alabel(i).BorderStyle = BorderStyle.FixedSingle
            alabel(i).Location = New Point(i * 75, 100)

        Next

        Controls.AddRange(alabel)
        ReDim blabel(10)
        blabel(0) = New Label
        For i = 1 To 10
            blabel(i) = New Label
            blabel(i).Name = CStr(i)
            blabel(i).Text = "日"
            blabel(i).Size = New Size(30, 20)
            blabel(i).Font = New Font("ＭＳ　ゴシック", 10)
            blabel(i).TextAlign = ContentAlignment.MiddleCenter
            blabel(i).BackColor = Color.LightCyan
            blabel(i).BorderStyle = BorderStyle.FixedSingle
            blabel(i).Location = New Point(i * 75 - 30, 100)
        Next
        Controls.AddRange(blabel)


        ' clabel and testlabel get num + 1 elements; index 0 is a blank label, and indexes 1 to
        ' num hold the day numbers and values.
        ReDim clabel(num)
        clabel(0) = New Label
        ReDim testlabel(num)
        testlabel(0) = New Label
        For i = 1 To testlabel.Length - 1
            clabel(i) = New Label
            clabel(i).Name = CStr(i)
            clabel(i).Text = CStr(i)
            clabel(i).Size = New Size(30, 20)
            clabel(i).Font = New Font("ＭＳ　ゴシック", 10)
            clabel(i).TextAlign = ContentAlignment.MiddleCenter
            clabel(i).BackColor = Color.LightCyan
            clabel(i).BorderStyle = BorderStyle.FixedSingle
            clabel(i).Location = New Point(i * 60, 100)
            'testlabel
            testlabel(i) = New Label
            testlabel(i).Name = CStr(i)

            ' A reading typed without a decimal point gets .0 appended, so 3 shows as 3.0 while
            ' 2.5 stays as read.
            If data(i).IndexOf(".") < 0 Then ' 「.」がない場合は表示するため
                testlabel(i).Text = data(i) + ".0"
            Else
                testlabel(i).Text = data(i)
            End If
            testlabel(i).Size = New Size(45, 20)
            testlabel(i).Font = New Font("ＭＳ　ゴシック", 10)
            testlabel(i).TextAlign = ContentAlignment.MiddleCenter
            testlabel(i).BackColor = Color.White
            testlabel(i).BorderStyle = BorderStyle.FixedSingle
            ' gyou changes only at multiples of ten. Days 1 to 9 sit in row 1 with gyou 0; day 10
            ' sets gyou = 1 and line = 0, and hen3 = line + 10 with me1 = gyou - 1 keep it at
            ' column 10 of row 1; day 11 starts row 2 at column 1. Each row is 23 pixels below the
            ' one before.
            If i Mod 10 = 0 Then
                gyou = i / 10
            End If
            line = i - 10 * gyou
            If i Mod 10 = 0 Then

                hen3 = line + 10
                me1 = gyou - 1
            Else
                hen3 = line
                me1 = gyou
            End If
            clabel(i).Location = New Point(hen3 * 75 - 30, 23 * (me1 + 1) + 100)

            testlabel(i).Location = New Point(hen3 * 75, 23 * (me1 + 1) + 100)
        Next

        Controls.AddRange(clabel)
        Controls.AddRange(testlabel)

        ' Classes have width kaisi = 2 and start at kmin - 2; assigning to Integer rounds, halves
        ' to even. With kmin 3.4 and kmax 12.6, kak1 = 1, p2 = 12 and then 12 / 2 + 2 = 8, so ak1
        ' = 8 classes run from [1, 3) to [15, 17). The start lies at least 1.5 below kmin and the
        ' last class starts above kmax, so every reading falls in a class and akt equals num.
        kaisi = 2
        kak1 = kmin - kaisi
        p2 = kmax - kak1
        p2 = p2 / kaisi + 2
        ak1 = p2
        akaisi = kak1
        ahaba = kaisi


        ' dosubun3 must run before sort, because sort takes the length of asort2 from akt, which
        ' dosubun3 sets. dosubun3 puts its frequency column at x 200, 40 wide, and the 130 passed
        ' to sourui3 starts its columns at x 240, right after it.
        Call dosubun3(akaisi, ahaba, 30)
        Call sourui3(akaisi, ahaba, 130)

        Call sort()

        Button2.Show()
        Button12.Show()

        For i = 9 To 16
            Me.Controls("Button" & i).Show()
        Next
        ' Button1 stays hidden until Button16_Click resets the form, so each load starts from the
        ' labels removed.
        Button1.Hide()
        For i = 1 To 5
            Me.Controls("GroupBox" & i).Show()
        Next
    End Sub
    ''' <summary>
    ''' Toggles Labels 4 to 11 together, the caption holding the state; Button11_Click does the same
    ''' for Labels 12 to 19, where Button12_Click writes its answers.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim i As Integer
        If Button10.Text = "問題消去" Then
            For i = 4 To 11
                Me.Controls("Label" & i).Hide()
            Next
            Button10.Text = "問題表示"
        Else
            For i = 4 To 11
                Me.Controls("Label" & i).Show()
            Next
            Button10.Text = "問題消去"
        End If
    End Sub
    ''' <summary>
    ''' Repaints the worksheet on img: the question, a table of the sorted readings, part (1) on
    ''' statistics taken straight from the readings, part (2) on a frequency table, part (3) a
    ''' histogram and part (4) two box plots. kpri0 turns on every answer, including the statistics,
    ''' the provisional-mean columns, the bars and the boxes; kpri1 to kpri5 reveal, in order, the
    ''' frequency, relative frequency, cumulative frequency, cumulative relative frequency and class
    ''' mark columns. It reads the shared class arrays, so Button1_Click must have run first.
    ''' </summary>
    Sub Insatu(kpri0 As Boolean, kpri1 As Boolean, kpri2 As Boolean, kpri3 As Boolean, kpri4 As Boolean, kpri5 As Boolean)
        Dim adx, ady, nx1, n1 As Integer
        adx = 0
        ady = 0
        Dim t1 As String = "　下の表は，" + city + "の" + tosi + "年" + tuki + "月の" + taitol + "について，低い順に並べかえたものである。この表をもとに，次の問いに答えなさい。"


        ' img is reused for the question and answer sheets, so each run starts by painting it
        ' white.
        g.FillRectangle(Brushes.White, 0, 0, 1300, 1935)

        gyou2(0, ady, "問", 4)
        gyou2(30, ady, t1, 46)
        adx = 0
        ady = 100
        ' With 28 or 29 days, light diagonal strokes mark the unused cells of the third row, days
        ' 29 and 30 or just day 30; day 31 gets an extra cell below the third row.
        If num = 28 Then
            g.DrawLine(npen, adx + 1250 - 120 + 40, ady + 190, adx + 1250, ady + 140)
            g.DrawLine(npen, adx + 1250 - 120 - 120 + 40, ady + 190, adx + 1250 - 120, ady + 140)
        End If
        If num = 29 Then

            g.DrawLine(npen, adx + 1250 - 120 + 40, ady + 190, adx + 1250, ady + 140)

        End If


        Dim sou, sei As Single
        Dim asai As Single
        Dim t2 As String
        Dim t3 As String
        Dim t5 As Integer
        Dim t6 As String
        Dim t7 As String
        Dim ii2 As Integer
        Dim ii3 As Integer
        Dim as2 As Single
        Dim as3 As Single
        Dim as4 As Single
        Dim as5 As Single
        Dim as6 As Single
        Dim as7 As Single
        Dim as8 As Single
        Dim as9 As Single
        Dim as10 As Single
        Dim as11 As Single
        Dim as12 As Single
        Dim as13 As Single
        For aa = 0 To 9
            g.DrawLine(npen, adx + 90 + 120 * aa, ady + 2, adx + 90 + 120 * aa, ady + 190)

            g.DrawString("順", fntn, Brushes.Black, adx + 50 + 3 + aa * 120, ady + 0 + 8)
            g.DrawString("℃", fntn, Brushes.Black, adx + 110 + 3 + aa * 120, ady + 0 + 8)

        Next
        If num = 31 Then
            g.DrawLine(npen, adx + 90, ady + 2, adx + 90, ady + 240)
        End If
        g.DrawLine(pen2b, adx + 50, ady + 2, adx + 1250, ady + 2)

        g.DrawLine(pen2b, adx + 50, ady + 40, adx + 1250, ady + 40)
        g.DrawLine(pen2b, adx + 50, ady + 90, adx + 1250, ady + 90)
        g.DrawLine(pen2b, adx + 50, ady + 140, adx + 1250, ady + 140)


        g.DrawLine(pen2b, adx + 50, ady + 190, adx + 1250, ady + 190)
        For bb = 0 To 10
            g.DrawLine(pen2b, adx + 50 + 120 * bb, ady + 2, adx + 50 + 120 * bb, ady + 190)
        Next
        For bb = 0 To 8
            g.DrawString((bb + 1).ToString, fntn, Brushes.Black, adx + 50 + 10 + 120 * bb, ady + 0 + 53)
        Next
        g.DrawString("10", fntn, Brushes.Black, adx + 50 + 3 + 1080, ady + 0 + 53)

        For bb = 0 To 9
            g.DrawString((bb + 11).ToString, fntn, Brushes.Black, adx + 50 + 3 + 120 * bb, ady + 0 + 103)
        Next


        For bb = 0 To 7
            g.DrawString((bb + 21).ToString, fntn, Brushes.Black, adx + 50 + 3 + 120 * bb, ady + 0 + 153)
        Next
        If num >= 29 Then
            g.DrawString("29", fntn, Brushes.Black, adx + 50 + 3 + 960, ady + 0 + 153)
            If num >= 30 Then g.DrawString("30", fntn, Brushes.Black, adx + 50 + 3 + 1080, ady + 0 + 153)
        End If
        If num = 31 Then
            g.DrawLine(pen2b, adx + 50, ady + 240, adx + 50 + 120, ady + 240)

            g.DrawLine(pen2b, adx + 50, ady + 190, adx + 50, ady + 240)

            g.DrawLine(pen2b, adx + 50 + 120, ady + 2, adx + 50 + 120, ady + 240)

            g.DrawString("31", fntn, Brushes.Black, adx + 50 + 3 + 0, ady + 0 + 203)
        End If


        ' Each sorted reading goes to row nx1 (days 1 to 10, 11 to 20, 21 to 30, then 31) and
        ' column n1, 120 pixels wide. The string length picks an x offset that right-aligns the
        ' text, and whole numbers get .0 added: 5 becomes 5.0 shifted 14 pixels, 12 becomes 12.0
        ' shifted 7, and -3 becomes -3.0 shifted 7.
        For bb = 1 To num
            Select Case bb
                Case 1 To 10
                    nx1 = 53
                    n1 = bb
                Case 11 To 20
                    nx1 = 103
                    n1 = bb - 10
                Case 21 To 30
                    nx1 = 153
                    n1 = bb - 20
                Case 31 To 32
                    nx1 = 203
                    n1 = bb - 30
            End Select
            If asort2(bb) < 0 Then
                Select Case asort2(bb).ToString.Length
                    Case 2
                        g.DrawString(asort2(bb).ToString + ".0", fnt1, Brushes.Black, adx + 120 * n1 - 24 + 7, ady + nx1)
                    Case 3
                        g.DrawString(asort2(bb).ToString, fnt1, Brushes.Black, adx + 120 * n1 - 24, ady + nx1)
                    Case 4
                        g.DrawString(asort2(bb).ToString, fnt1, Brushes.Black, adx + 120 * n1 - 24 + 7, ady + nx1)
                    Case 5
                        g.DrawString(asort2(bb).ToString, fnt1, Brushes.Black, adx + 120 * n1 - 24, ady + nx1)
                End Select
            Else
                Select Case asort2(bb).ToString.Length
                    Case 1
                        g.DrawString(asort2(bb).ToString + ".0", fnt1, Brushes.Black, adx + 120 * n1 - 24 + 14, ady + nx1)
                    Case 2
                        g.DrawString(asort2(bb).ToString + ".0", fnt1, Brushes.Black, adx + 120 * n1 - 24 + 7, ady + nx1)
                    Case 3
                        g.DrawString(asort2(bb).ToString, fnt1, Brushes.Black, adx + 120 * n1 - 24 + 14, ady + nx1)
                    Case 4
                        g.DrawString(asort2(bb).ToString, fnt1, Brushes.Black, adx + 120 * n1 - 24 + 7, ady + nx1)
                End Select
            End If


        Next

        ' Grouped range: sei and sou take the class marks of the first and last classes with a
        ' nonzero count, and t6 is their difference. t5 keeps the direct range in tenths as an
        ' Integer, so kmax 12.6 and kmin 3.4 give 126 - 34 = 92, shown as 9.2 without Single
        ' noise.
        For j0 = 0 To ak1
            If adak(j0) > 0 Then
                sei = akaikyu(j0)
                Exit For
            End If
        Next
        For j0 = 0 To ak1
            If adak(ak1 - j0) > 0 Then
                sou = akaikyu(ak1 - j0)
                Exit For
            End If
        Next
        t6 = (sou - sei).ToString
        t5 = ((kmax * 10 - kmin * 10))

        ' Mode: asai is the largest count and t3 lists, comma separated, the class marks of every
        ' class that has it, the leading comma dropped by Substring(1). Counts 3, 7, 7 with marks
        ' 2, 4, 6 give "4,6". Class 0 keeps a zero count, so it joins the list only when every
        ' class is empty.
        asai = 0
        For j0 = 0 To ak1
            If adak(j0) > asai Then
                asai = adak(j0)
            End If
        Next
        t3 = ""
        For j0 = 0 To ak1
            If adak(j0) = asai Then
                t3 = t3 + "," + akaikyu(j0).ToString

            End If
        Next
        t3 = t3.Substring(1)
        ii2 = 0
        For j0 = 0 To ak1
            ii2 = ii2 + akaikyu(j0) * adak(j0) * 10
        Next
        ' Grouped mean, scaled by 10. The quotient is rounded half up to one decimal place. A
        ' product sum of 245 over 30 readings gives 2450 / 30 = 81.67, stored as 82 and shown as
        ' 8.2.
        ii2 = Math.Round(ii2 / akt, MidpointRounding.AwayFromZero)


        ii2 = 0

        ' ii2 is an Integer, so each addition of a reading times 10 is rounded to a whole number.
        ' t7 is the total quoted in question (1); the division then gives the direct mean in
        ' tenths, rounded half away from zero.
        For i = 1 To num
            ii2 = ii2 + da(i) * 10
        Next
        t7 = (ii2 / 10).ToString
        ii2 = Math.Round(ii2 / num, MidpointRounding.AwayFromZero)
        ' Direct quartiles from asort2 by rank, split by num Mod 4. For 30 readings (remainder 2),
        ' as5 = asort2(8), the median is the mean of ranks 15 and 16, and as7 = asort2(23), the
        ' middles of ranks 1 to 15 and 16 to 30. For 31 (remainder 3) the median is rank 16, the
        ' halves leave it out and the quartiles are ranks 8 and 24. For 28 each value is the mean
        ' of a pair: ranks 7 and 8, 14 and 15, 21 and 22.
        Select Case num Mod 4
            Case 0
                as5 = (asort2((num) / 4) + asort2((num) / 4 + 1)) / 2
                as6 = (asort2((num) / 2) + asort2((num) / 2 + 1)) / 2
                as7 = (asort2((num) * 3 / 4) + asort2((num) * 3 / 4 + 1)) / 2
            Case 1

                as5 = (asort2((num - 1) / 4) + asort2((num - 1) / 4 + 1)) / 2
                as6 = (asort2((num - 1) / 2 + 1))
                as7 = (asort2((num - 1) * 3 / 4 + 1) + asort2((num - 1) * 3 / 4 + 2)) / 2
            Case 2
                as5 = asort2((num - 2) / 4 + 1)
                as6 = (asort2((num) / 2) + asort2((num) / 2 + 1)) / 2
                as7 = asort2((num - 2) * 3 / 4 + 2)
            Case 3
                as5 = asort2((num - 3) / 4 + 1)
                as6 = asort2((num - 3) * 2 / 4 + 2)
                as7 = asort2((num - 3) * 3 / 4 + 3)

        End Select

        ' Grouped quartiles use the class mark of the class holding rank r: the search stops at
        ' the first ab with akr(ab) + 1 <= r <= akr(ab + 1), which is class ab + 1, whose mark is
        ' ab * ahaba + akaisi + ahaba / 2. With akr(1) = 2 and akr(2) = 7, rank 5 gives ab = 1,
        ' and with akaisi 1 and width 2 the mark is 4, that of [3, 5). Pairs are averaged by the
        ' same rank rules as the direct quartiles.
        Select Case num Mod 4
            Case 0
                For ab = 0 To ak1
                    If akr(ab) + 1 <= num / 4 And akr(ab + 1) >= num / 4 Then
                        as10 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= num / 4 + 1 And akr(ab + 1) >= num / 4 + 1 Then
                        as11 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                as8 = (as10 + as11) / 2
                For ab = 0 To ak1
                    If akr(ab) + 1 <= num / 2 And akr(ab + 1) >= num / 2 Then
                        as12 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= num / 2 + 1 And akr(ab + 1) >= num / 2 + 1 Then
                        as13 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                as9 = (as12 + as13) / 2
                For ab = 0 To ak1
                    If akr(ab) + 1 <= num * 3 / 4 And akr(ab + 1) >= num * 3 / 4 Then
                        as2 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= num * 3 / 4 + 1 And akr(ab + 1) >= num * 3 / 4 + 1 Then
                        as3 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                as4 = (as2 + as3) / 2
            Case 1
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 1) / 4 And akr(ab + 1) >= (num - 1) / 4 Then
                        as10 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 1) / 4 + 1 And akr(ab + 1) >= (num - 1) / 4 + 1 Then
                        as11 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                as8 = (as10 + as11) / 2
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 1) / 2 + 1 And akr(ab + 1) >= (num - 1) / 2 + 1 Then
                        as9 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 1) * 3 / 4 + 1 And akr(ab + 1) >= (num - 1) * 3 / 4 + 1 Then
                        as2 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 1) * 3 / 4 + 2 And akr(ab + 1) >= (num - 1) * 3 / 4 + 2 Then
                        as3 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                as4 = (as2 + as3) / 2
            Case 2
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 2) / 4 + 1 And akr(ab + 1) >= (num - 2) / 4 + 1 Then
                        as8 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= num / 2 And akr(ab + 1) >= num / 2 Then
                        as12 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= num / 2 + 1 And akr(ab + 1) >= num / 2 + 1 Then
                        as13 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                as9 = (as12 + as13) / 2
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 2) * 3 / 4 + 2 And akr(ab + 1) >= (num - 2) * 3 / 4 + 2 Then
                        as4 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
            Case 3
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 3) / 4 + 1 And akr(ab + 1) >= (num - 3) / 4 + 1 Then
                        as8 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 3) * 2 / 4 + 2 And akr(ab + 1) >= (num - 3) * 2 / 4 + 2 Then
                        as9 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 3) * 3 / 4 + 3 And akr(ab + 1) >= (num - 3) * 3 / 4 + 3 Then
                        as4 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
        End Select
        ' The interquartile range, kept in hundredths (a quartile may be the mean of two readings)
        ' and rounded to an Integer so Single noise does not print.
        ii3 = ((as7 - as5) * 100)
        ' Answers to (1) print only when kpri0 is set, while the headings always print, leaving
        ' blanks on the question sheet.
        ady = 440
        gyou2(100, ady, "範囲", 8)
        If kpri0 = True Then gyou2(180, ady, (t5 / 10).ToString, 20)
        gyou2(500, ady, "平均値", 8)
        If kpri0 = True Then gyou2(600, ady, (ii2 / 10).ToString, 20)
        gyou2(900, ady, "中央値", 8)
        If kpri0 = True Then gyou2(1000, ady, (as6).ToString, 20)

        ady = ady + 55
        gyou2(100, ady, "第1四分位数", 8)
        If kpri0 = True Then gyou2(270, ady, (as5).ToString, 20)
        gyou2(500, ady, "第3四分位数", 8)
        If kpri0 = True Then gyou2(670, ady, (as7).ToString, 20)
        gyou2(900, ady, "四分位範囲", 8)
        If kpri0 = True Then gyou2(1060, ady, ((ii3 / 100).ToString), 20)

        t2 = "　資料の平均気温" + num.ToString + "日の合計は，" + t7 + "℃であった。この資料から直接，範囲，平均値(小数第1位まで)，中央値，第1四分位数，第3四分位数，四分位範囲を求めなさい。"

        ' Part (1)'s text starts at y 340, above its answer row at 440; wrapped at 44, text
        ' running past two 40-pixel lines reaches that row.
        ady = 340
        gyou2(40, ady, "(1)", 4)
        gyou2(70, ady, t2, 44)


        Dim hanni2(20) As Integer
        Dim ak2, ska2, sbu2, nt0, sx1, sb, sy1, sx2 As Integer
        Dim ii1 As Single
        Dim k, m As String
        adx = 50
        ady = 660

        ' The table section recomputes the classes with the same formula as Button1_Click, so ska2
        ' equals akaisi and sbu2 equals ak1, and counts into hanni2 with the same half-open test;
        ' hanni2 has room for classes up to 20.
        ak2 = 2
        ska2 = kmin - ak2
        sbu2 = kmax - ska2
        sbu2 = sbu2 / ak2 + 2

        For i0 = 1 To sbu2
            hanni2(i0) = 0
        Next

        For i0 = 1 To num
            For j0 = 1 To sbu2
                If da(i0) >= ak2 * j0 + ska2 - ak2 And da(i0) < ak2 * j0 + ska2 Then
                    hanni2(j0) = hanni2(j0) + 1
                End If
            Next
        Next
        nt0 = 0
        For i0 = 1 To sbu2
            nt0 = nt0 + hanni2(i0)
        Next
        ' Histogram scale: sx1 is the bar width, leaving room for two spare bars; sy1 the pixels
        ' per count, leaving two spare counts above the tallest bar; sx2 the margin that centres
        ' the bars. With sbu2 = 8 and a top count of 9, sx1 = 50, sy1 = 36 after Integer rounding
        ' and sx2 = 55.
        sx1 = 500 / (sbu2 + 2)
        sb = 0
        For sa = 0 To sbu2
            If hanni2(sa) > sb Then sb = hanni2(sa)
        Next

        sy1 = 400 / (sb + 2)
        sx2 = (500 - sbu2 * sx1) / 2 + 5
        g.DrawString("階級(m)", fnt1, Brushes.Black, adx + 15, ady + 8)
        g.DrawString("度数(人)", fnt1, Brushes.Black, adx + 120, ady + 8)
        g.DrawString("計", fnt1, Brushes.Black, adx + 40, ady + 95 + 40 * (sbu2 - 2))
        g.DrawString("相対度数", fnt1, Brushes.Black, adx + 230, ady + 8)
        g.DrawString("累積度数(人)", fnt1, Brushes.Black, adx + 355, ady + 8)
        g.DrawString("累積相対度数", fnt1, Brushes.Black, adx + 520, ady + 8)
        g.DrawString("階級値(m)", fnt1, Brushes.Black, adx + 700, ady + 8)

        g.DrawString("以上　　　　未満", fnt10, Brushes.Black, adx + 10, ady + 50)

        '仮平均
        ii1 = ska2 + ak2 * (sbu2 - 2) / 2 + ak2 / 2
        ' ii1 is the class mark of the middle printed row: with ska2 1 and sbu2 8 it is 1 + 6 + 1
        ' = 8, the mark of [7, 9). The provisional-mean columns and their headings print only on
        ' the answer sheet.
        If kpri0 = True Then


            g.DrawString("仮平均差", fnt16, Brushes.Black, adx + 835, ady + 8)
            g.DrawString("仮平均差×度数", fnt16, Brushes.Black, adx + 935, ady + 8)
            g.DrawString("仮平均 " + ii1.ToString, fnt16, Brushes.Black, adx + 850, ady + 95 + 40 * (sbu2 - 1)) '仮平均

        End If
        ' gusum totals the rounded relative frequencies in hundredths, gokei the
        ' deviation-times-count products, and guihaba the running count of readings.
        Dim gusum As Integer
        Dim gokei As Single
        Dim guihaba As Integer
        gusum = 0
        gokei = 0
        guihaba = 0
        ' Rows cover classes 1 to sbu2 - 1; class sbu2 starts above kmax, so it holds no reading
        ' and gets no row. k and m are the bounds as text, padded with spaces so one-digit bounds
        ' line up.
        For i0 = 0 To sbu2 - 2
            k = (ska2 + ak2 * i0).ToString
            If k.Length = 1 Then
                k = "  " + k
            End If
            m = (ska2 + ak2 * (i0 + 1)).ToString
            If m.Length = 1 Then
                m = " " + m
            End If
            If ((ska2 + ak2 * (i0)).ToString + (ska2 + ak2 * (i0 + 1)).ToString).Length = 2 Then
                g.DrawString(k + "～" + m, fnt1, Brushes.Black, adx + 17, ady + 60 + 40 * i0)
            Else
                If (k + "～" + m).Length = 7 Or (k + "～" + m).Length = 6 Then
                    g.DrawString(k + "～" + m, fnt1, Brushes.Black, adx + 0, ady + 60 + 40 * i0)

                Else
                    g.DrawString(k + "～" + m, fnt1, Brushes.Black, adx + 17, ady + 60 + 40 * i0)

                End If
            End If

            g.DrawLine(npen, adx + 0, ady + 90 + 40 * i0, adx + 1150, ady + 90 + 40 * i0)
            If kpri1 = True Then
                If hanni2(i0 + 1).ToString.Length = 1 Then
                    g.DrawString(hanni2(i0 + 1).ToString, fnt, Brushes.Black, adx + 162, ady + 60 + 40 * i0)
                Else
                    g.DrawString(hanni2(i0 + 1).ToString, fnt, Brushes.Black, adx + 155, ady + 60 + 40 * i0)
                End If
            End If
            ' Relative frequency in hundredths, rounded to an Integer: 7 of 30 gives 23.33, stored
            ' as 23 and printed as 0.23. Text of length 1 or 3 is padded to two decimals, so 1
            ' prints as 1.00 and 0.1 as 0.10. gusum adds these rounded values, which is why it can
            ' differ from 100.
            t5 = (hanni2(i0 + 1) * 100 / nt0)
            gusum = gusum + t5
            If kpri2 = True Then
                If (t5 / 100).ToString.Length = 1 Then
                    g.DrawString((t5 / 100).ToString + ".00", fnt, Brushes.Black, adx + 255, ady + 60 + 40 * i0)
                ElseIf (t5 / 100).ToString.Length = 3 Then
                    g.DrawString((t5 / 100).ToString + "0", fnt, Brushes.Black, adx + 255, ady + 60 + 40 * i0)
                Else
                    g.DrawString((t5 / 100).ToString, fnt, Brushes.Black, adx + 255, ady + 60 + 40 * i0)
                End If
            End If
            guihaba = guihaba + hanni2(i0 + 1)
            If kpri3 = True Then

                If guihaba.ToString.Length = 1 Then
                    g.DrawString((guihaba).ToString, fnt, Brushes.Black, adx + 425, ady + 60 + 40 * i0)
                Else
                    If guihaba.ToString.Length = 2 Then
                        g.DrawString((guihaba).ToString, fnt, Brushes.Black, adx + 420, ady + 60 + 40 * i0)
                    Else
                        g.DrawString((guihaba).ToString, fnt, Brushes.Black, adx + 410, ady + 60 + 40 * i0)
                    End If
                End If

            End If
            ' Cumulative relative frequency is rounded from the running count rather than summed
            ' from the rounded relatives, so it can differ from their running sum by a few
            ' hundredths.
            t5 = (guihaba * 100 / nt0)
            If kpri4 = True Then
                If (t5 / 100).ToString.Length = 1 Then
                    g.DrawString((t5 / 100).ToString + ".00", fnt, Brushes.Black, adx + 575, ady + 60 + 40 * i0)
                ElseIf (t5 / 100).ToString.Length = 3 Then
                    g.DrawString((t5 / 100).ToString + "0", fnt, Brushes.Black, adx + 575, ady + 60 + 40 * i0)
                Else
                    g.DrawString((t5 / 100).ToString, fnt, Brushes.Black, adx + 575, ady + 60 + 40 * i0)
                End If
            End If
            ' Class mark as text: (lower * 10 + 5 * width) / 10, so a lower bound of 3 gives 4.
            k = ((ska2 + ak2 * i0) * 10 + ak2 * 5) / 10
            If kpri5 = True Then

                If k.Length = 1 Then
                    g.DrawString(k, fnt, Brushes.Black, adx + 744, ady + 60 + 40 * i0)
                Else
                    g.DrawString(k, fnt, Brushes.Black, adx + 730, ady + 60 + 40 * i0)
                End If

            End If
            If kpri0 = True Then

                g.DrawString(((ska2 + ak2 * i0 + ak2 / 2) - ii1).ToString, fnt16, Brushes.Black, adx + 850, ady + 60 + 40 * i0)
                g.DrawString((((ska2 + ak2 * i0 + ak2 / 2) - ii1) * hanni2(i0 + 1)).ToString, fnt16, Brushes.Black, adx + 950, ady + 60 + 40 * i0)

            End If
            ' gokei adds deviation times count over the printed rows; the mean below is built from
            ' it.
            gokei = gokei + ((ska2 + ak2 * i0 + ak2 / 2) - ii1) * hanni2(i0 + 1)
        Next

        If kpri2 = True Then
            g.DrawString("1", fnt, Brushes.Black, adx + 255, ady + 95 + 40 * (sbu2 - 2))
        End If

        If kpri0 = True Then
            g.DrawString("計 " + (gokei).ToString, fnt16, Brushes.Black, adx + 950, ady + 95 + 40 * (sbu2 - 2))

        End If
        ' Mean from the provisional mean, kept in tenths, the whole value rounded half up. gokei
        ' -12 over 30 readings with ii1 = 8 gives -4 + 80 = 76, shown as 7.6.
        t5 = Math.Round(gokei * 10 / num + ii1 * 10, MidpointRounding.AwayFromZero)

        If kpri0 = True Then g.DrawString((t5 / 10).ToString + "点", fnt1, Brushes.Black, adx + 1100, ady + 95 + 40 * (sbu2 - 1))
        If kpri0 = True Then g.DrawString("平均 ", fnt1, Brushes.Black, adx + 1030, ady + 95 + 40 * (sbu2 - 1))

        If kpri1 = True Then
            g.DrawString(nt0.ToString, fnt, Brushes.Black, adx + 145, ady + 95 + 40 * (sbu2 - 2))
        End If
        If gusum <> 100 Then
            g.DrawString("※相対度数の合計が四捨五入の関係で1になっていません。(計" + (gusum / 100).ToString + ")", fnts, Brushes.Black, adx, ady + 95 + 40 * (sbu2 - 1))

        End If

        ' Heavy lines frame the main table out to x 830 and light lines the provisional-mean part
        ' out to 1150; the diagonals cross the total-row cells of the cumulative and class mark
        ' columns, which have no total.
        g.DrawLine(pen2b, adx + 0, ady + 0, adx + 830, ady + 0)
        g.DrawLine(pen2b, adx + 0, ady + 45, adx + 830, ady + 45)
        g.DrawLine(npen, adx + 830, ady + 0, adx + 1150, ady + 0)
        g.DrawLine(npen, adx + 830, ady + 45, adx + 1150, ady + 45)
        g.DrawLine(pen2b, adx + 0, ady + 90 + 40 * (sbu2 - 2), adx + 830, ady + 90 + 40 * (sbu2 - 2))
        g.DrawLine(pen2b, adx + 0, ady + 90 + 40 * (sbu2 - 1), adx + 830, ady + 90 + 40 * (sbu2 - 1))
        g.DrawLine(pen1b, adx + 515, ady + 90 + 40 * (sbu2 - 1), adx + 695, ady + 90 + 40 * (sbu2 - 2)) 'ナナメ
        g.DrawLine(pen1b, adx + 350, ady + 90 + 40 * (sbu2 - 1), adx + 515, ady + 90 + 40 * (sbu2 - 2)) 'ナナメ
        g.DrawLine(pen1b, adx + 695, ady + 90 + 40 * (sbu2 - 1), adx + 830, ady + 90 + 40 * (sbu2 - 2)) 'ナナメ
        g.DrawLine(pen2b, adx + 0, ady + 0, adx + 0, ady + 90 + 40 * (sbu2 - 1))
        g.DrawLine(pen2b, adx + 115, ady + 0, adx + 115, ady + 90 + 40 * (sbu2 - 1))
        g.DrawLine(pen2b, adx + 225, ady + 0, adx + 225, ady + 90 + 40 * (sbu2 - 1))
        g.DrawLine(pen2b, adx + 350, ady + 0, adx + 350, ady + 90 + 40 * (sbu2 - 1))
        g.DrawLine(pen2b, adx + 515, ady + 0, adx + 515, ady + 90 + 40 * (sbu2 - 1))
        g.DrawLine(pen2b, adx + 695, ady + 0, adx + 695, ady + 90 + 40 * (sbu2 - 1))
        g.DrawLine(pen2b, adx + 830, ady + 0, adx + 830, ady + 90 + 40 * (sbu2 - 1))
        ' Radio buttons 2, 3, 5, 7 and 9 select the wording that asks for the table to be
        ' completed; otherwise the text says the table is given.
        If RadioButton2.Checked = True Or RadioButton3.Checked = True Or RadioButton5.Checked = True Or RadioButton7.Checked = True Or RadioButton9.Checked = True Then
            t2 = "　この資料をもとに下の表を完成させ，表の階級値を使って，範囲，平均値(小数第1位まで)，中央値，最頻値，第1四分位数，第3四分位数，四分位範囲を求めなさい。"
        Else
            t2 = "　下の表は資料からつくられている。表の階級値を使って，範囲，平均値(小数第1位まで)，中央値，最頻値，第1四分位数，第3四分位数，四分位範囲を求めなさい。"
        End If
        ady = 340 + 220
        gyou2(40, ady, "(2)", 4)
        gyou2(70, ady, t2, 44)
        ' The answer rows for (2) go below the table, whose height grows by 40 pixels per class.
        ady = ady + 40 * sbu2 + 200

        gyou2(100, ady, "範囲", 8)
        If kpri0 = True Then gyou2(180, ady, t6, 20)
        gyou2(300, ady, "平均値", 8)
        If kpri0 = True Then gyou2(400, ady, (t5 / 10).ToString, 20)
        gyou2(600, ady, "中央値", 8)
        If kpri0 = True Then gyou2(700, ady, (as9).ToString, 20)
        gyou2(900, ady, "最頻値", 8)
        If kpri0 = True Then gyou2(1000, ady, (t3), 20)

        ady = ady + 55
        gyou2(100, ady, "第1四分位数", 8)
        If kpri0 = True Then gyou2(270, ady, (as8).ToString, 20)
        gyou2(500, ady, "第3四分位数", 8)
        If kpri0 = True Then gyou2(670, ady, (as4).ToString, 20)
        gyou2(900, ady, "四分位範囲", 8)
        If kpri0 = True Then gyou2(1060, ady, ((as4 - as8).ToString), 20)

        t2 = "　上の表のヒストグラムをつくりなさい。"

        ady = 1320
        gyou2(40, ady, "(3)", 4)
        gyou2(70, ady, t2, 44)
        adx = 50
        ady = ady + 60
        g.DrawString("ヒストグラム", fnt1, Brushes.Black, adx + 20, ady + 5)
        g.DrawString("(人)", fnt10, Brushes.Black, adx + 23, ady + 40)
        g.DrawString("(" + tani + ")", fnt10, Brushes.Black, adx + 530, ady + 455)
        ' Axis labels are the class boundaries ak2 * j + ska2 - ak2, so label j marks the left
        ' edge of bar j, both placed at sx2 + j * sx1. Bars j from 0 to sbu2 take hanni2(j) for
        ' height; hanni2(0) and hanni2(sbu2) are 0. Grid lines fall at every count and are
        ' numbered at every second one.
        For j = 1 To sbu2 + 1
            g.DrawString((ak2 * j + ska2 - ak2).ToString, fnt10, Brushes.Black, sx2 + j * sx1 + adx, ady + 455)
        Next
        For j = 1 To sb + 1
            g.DrawLine(pen2, adx + 50, ady + 450 - j * sy1, adx + 550, ady + 450 - j * sy1)
        Next
        For j = 2 To sb + 1 Step 2
            If j.ToString.Length >= 2 Then
                g.DrawString((j).ToString, fnt10, Brushes.Black, adx + 30, ady + 450 - j * sy1 - 5)
            Else
                g.DrawString((j).ToString, fnt10, Brushes.Black, adx + 35, ady + 450 - j * sy1 - 5)
            End If
        Next
        For j = 0 To sbu2
            g.DrawLine(pen2, sx2 + (j + 1) * sx1 + 5 + adx, ady + 450 - 2, sx2 + (j + 1) * sx1 + 5 + adx, ady + 450 + 2)
            If kpri0 = True Then
                g.FillRectangle(Brushes.LemonChiffon, sx2 + j * sx1 + 5 + adx, ady + 450 - hanni2(j) * sy1, sx1, hanni2(j) * sy1)
                g.DrawRectangle(pen3, sx2 + j * sx1 + 5 + adx, ady + 450 - hanni2(j) * sy1, sx1, hanni2(j) * sy1)

            End If
        Next
        g.DrawRectangle(pen1, 50 + adx, 50 + ady, 500, 400)
        g.DrawString("0", fnt10, Brushes.Black, 36 + adx, 445 + ady)
        '-----------------------------
        t2 = "　(1)と(2)の箱ひげ図をつくりなさい。"

        ady = 1320
        gyou2(690, ady, "(4)", 4)
        gyou2(720, ady, t2, 44)
        adx = 600
        ady = ady + 80

        ' kmax and kmin are recomputed the same way as in Button1_Click before the box plots use
        ' them.
        kmax = da.Skip(1).Take(num).Max

        kmin = 100
        For i = 1 To num
            If da(i) < kmin Then kmin = da(i)
        Next

        Dim tco As Integer
        ' The scale is 9 pixels per unit down from tco at the top, 30, or 40 when kmax reaches 25,
        ' over 50 units, with a heavy line and a label every 5 units. A value v sits at ady + (tco
        ' - v) * 9, so with tco 30 a reading of 12.6 lands 156.6 pixels down. Labels shift left by
        ' digit count, so -10 sits 7 pixels further left than -5.
        If kmax >= 25 Then
            tco = 40
        Else
            tco = 30
        End If
        For j = 0 To 50
            g.DrawLine(pen2, adx + 200, ady + j * 9, adx + 600, ady + j * 9)
        Next
        For j = 0 To 10
            g.DrawLine(pen1, adx + 200, ady + j * 45, adx + 600, ady + j * 45)
            If tco - j * 5 >= 0 Then
                If (tco - j * 5).ToString.Length = 1 Then
                    g.DrawString((tco - j * 5).ToString, fnt10, Brushes.Black, adx + 180 + 7, ady + j * 45 - 6)
                Else
                    g.DrawString((tco - j * 5).ToString, fnt10, Brushes.Black, adx + 180, ady + j * 45 - 6)
                End If
            Else
                If (tco - j * 5).ToString.Length = 3 Then
                    g.DrawString((tco - j * 5).ToString, fnt10, Brushes.Black, adx + 180 - 7, ady + j * 45 - 6)
                Else
                    g.DrawString((tco - j * 5).ToString, fnt10, Brushes.Black, adx + 180, ady + j * 45 - 6)
                End If
            End If

        Next
        g.DrawString("(℃)", fnt10, Brushes.Black, adx + 180 - 7, ady - 20)

        ' Grouped whisker ends are class marks: sei is the mark of whichever of classes 1 and 2
        ' holds kmin, else that of class 3, and sou is found by testing the last four classes from
        ' the top for kmax. With ska2 1, sbu2 8, kmin 3.4 and kmax 12.6, sei = 4 and the third
        ' test matches [11, 13), so sou = 12.
        If ska2 <= kmin And ska2 + 2 > kmin Then
            sei = ska2 + 1
        Else
            If ska2 + 2 <= kmin And ska2 + 4 > kmin Then
                sei = ska2 + 3
            Else
                sei = ska2 + 5
            End If
        End If
        If ska2 + (sbu2 - 1) * 2 <= kmax And ska2 + (sbu2 - 1) * 2 + 2 > kmax Then
            sou = ska2 + (sbu2 - 1) * 2 + 1
        ElseIf ska2 + (sbu2 - 2) * 2 <= kmax And ska2 + (sbu2 - 2) * 2 + 2 > kmax Then
            sou = ska2 + (sbu2 - 2) * 2 + 1
        ElseIf ska2 + (sbu2 - 3) * 2 <= kmax And ska2 + (sbu2 - 3) * 2 + 2 > kmax Then
            sou = ska2 + (sbu2 - 3) * 2 + 1
        Else
            sou = ska2 + (sbu2 - 4) * 2 + 1
        End If
        ' Box plot (1) at x 300 uses the direct values: caps at kmax and kmin, a box from as5 to
        ' as7 with its top at as7, and the median as6 in red. Plot (2) at x 500 repeats this with
        ' the grouped values sei, sou, as8, as4 and as9.
        If kpri0 = True Then
            g.DrawLine(pen2b, adx + 300 - 10, ady + (tco - kmax) * 9, adx + 300 + 10, ady + (tco - kmax) * 9)
            g.DrawLine(pen2b, adx + 300 - 10, ady + (tco - kmin) * 9, adx + 300 + 10, ady + (tco - kmin) * 9)
            g.DrawLine(pen2b, adx + 300, ady + (tco - kmax) * 9, adx + 300, ady + (tco - kmin) * 9)
            g.FillRectangle(Brushes.LemonChiffon, adx + 300 - 40, ady + (tco - as7) * 9, 80, (as7 - as5) * 9)
            g.DrawRectangle(pen2b, adx + 300 - 40, ady + (tco - as7) * 9, 80, (as7 - as5) * 9)
            g.DrawLine(pen2r, adx + 300 - 40, ady + (tco - as6) * 9, adx + 300 + 40, ady + (tco - as6) * 9)
        End If


        g.DrawString("(1)資料から直接", fnts, Brushes.Black, adx + 300 - 90, ady + 455)
        If kpri0 = True Then
            g.DrawLine(pen2b, adx + 500 - 10, ady + (tco - sou) * 9, adx + 500 + 10, ady + (tco - sou) * 9)
            g.DrawLine(pen2b, adx + 500 - 10, ady + (tco - sei) * 9, adx + 500 + 10, ady + (tco - sei) * 9)
            g.DrawLine(pen2b, adx + 500, ady + (tco - sou) * 9, adx + 500, ady + (tco - sei) * 9)
            g.FillRectangle(Brushes.LemonChiffon, adx + 500 - 40, ady + (tco - as4) * 9, 80, (as4 - as8) * 9)
            g.DrawRectangle(pen2b, adx + 500 - 40, ady + (tco - as4) * 9, 80, (as4 - as8) * 9)
            g.DrawLine(pen2r, adx + 500 - 40, ady + (tco - as9) * 9, adx + 500 + 40, ady + (tco - as9) * 9)

        End If
        g.DrawString("(2)表から", fnts, Brushes.Black, adx + 500 - 60, ady + 455)

    End Sub
    ''' <summary>
    ''' Question sheet: kpri0 is False, and each table column shows only when its radio button is
    ''' checked, the others keeping the default False. The preview gets a new Bitmap made from img,
    ''' so a later Insatu run does not change what it shows.
    ''' </summary>
    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        '問題の印刷
        Dim ka0, ka1, ka2, ka3, ka4 As Boolean
        If RadioButton1.Checked = True Then
            ka0 = True
        End If
        If RadioButton4.Checked = True Then
            ka1 = True
        End If
        If RadioButton6.Checked = True Then
            ka2 = True
        End If
        If RadioButton8.Checked = True Then
            ka3 = True
        End If

        If RadioButton10.Checked = True Then
            ka4 = True
        End If
        Insatu(False, ka0, ka1, ka2, ka3, ka4)
        Form93.Close()
        Form93.Show()
        Form93.PictureBox1.Image = New Bitmap(img)
    End Sub
    ''' <summary>
    ''' Answer sheet with every flag on; img is redrawn, so this preview also takes its own copy.
    ''' </summary>
    Private Sub Button15_Click(sender As Object, e As EventArgs) Handles Button15.Click
        '解答の印刷
        Insatu(True, True, True, True, True, True)
        Form94.Close()
        Form94.Show()
        Form94.PictureBox1.Image = New Bitmap(img)
    End Sub
    ''' <summary>
    ''' Removes every label made by Button1_Click, dosubun3 and sourui3 from Controls, over the
    ''' index ranges they were built with, then clears the text, zeroes da and returns the buttons
    ''' to the state before loading. Button16 stays visible, unlike after Form41_Load. The class and
    ''' sorted arrays keep their values until the next load overwrites them.
    ''' </summary>
    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        ' リセット
        Dim tj As Integer
        For tj = 0 To 10
            Me.Controls.Remove(alabel(tj))
            Me.Controls.Remove(blabel(tj))
        Next
        For tj = 0 To num
            Me.Controls.Remove(clabel(tj))
            Me.Controls.Remove(testlabel(tj))
        Next
        For tj = 0 To ak1 + 1
            Me.Controls.Remove(kai3label(tj))
            Me.Controls.Remove(k3label(tj))
            Me.Controls.Remove(d3label(tj))
            Me.Controls.Remove(aud2label(tj))
            Me.Controls.Remove(aulabel(tj))
            Me.Controls.Remove(aud3label(tj))
        Next
        For tj = 1 To 3
            Controls("Label" & tj).Text = ""
        Next
        ReDim da(105)
        Button1.Show()
        For tj = 2 To 15
            Me.Controls("Button" & tj).Hide()
        Next
        For tj = 1 To 5
            Me.Controls("GroupBox" & tj).Hide()
        Next

    End Sub
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        '括弧の消去
        Dim i As Integer
        If Button11.Text = "括弧消去" Then
            For i = 12 To 19
                Me.Controls("Label" & i).Hide()
            Next
            Button11.Text = "括弧表示"
        Else
            For i = 12 To 19
                Me.Controls("Label" & i).Show()
            Next
            Button11.Text = "括弧消去"
        End If
    End Sub
    ''' <summary>
    ''' Writes the grouped answers into Labels 12 to 18, each followed in brackets by the value
    ''' taken straight from the readings, with the same calculations as Insatu: range, mode, mean,
    ''' median, first and third quartiles, and interquartile range.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        '解答の表示
        Dim i, j As Integer
        Dim sei, sou As Single
        Dim asai As Single
        Dim t3 As String
        Dim as2, as3, as4, as5, as6, as7, as8, as9, as10, as11, as12, as13 As Single

        For j0 = 0 To ak1
            If adak(j0) > 0 Then
                sei = akaikyu(j0)
                Exit For
            End If
        Next
        For j0 = 0 To ak1
            If adak(ak1 - j0) > 0 Then
                sou = akaikyu(ak1 - j0)
                Exit For
            End If

        Next
        Label12.Text = (sou - sei)
        ' The direct range is taken in tenths as an Integer, so 12.6 - 3.4 prints as 9.2 without
        ' Single noise.
        j = ((kmax * 10 - kmin * 10))
        Label12.Text = Label12.Text + ("      (資料直接　" + (j / 10).ToString + ")")

        asai = 0
        For j0 = 0 To ak1
            If adak(j0) > asai Then
                asai = adak(j0)
            End If
        Next
        t3 = ""
        For j0 = 0 To ak1
            If adak(j0) = asai Then
                t3 = t3 + "," + akaikyu(j0).ToString

            End If
        Next
        t3 = t3.Substring(1)
        Label13.Text = t3
        j = 0
        For j0 = 0 To ak1
            j = j + akaikyu(j0) * adak(j0) * 10
        Next
        ' Grouped mean rounded half up to one decimal, as in Insatu.
        j = Math.Round(j / akt, MidpointRounding.AwayFromZero)
        Label14.Text = (j / 10)
        j = 0

        For i = 1 To num
            j = j + da(i) * 10
        Next
        ' j is rounded at every step and the quotient half up, so the mean shows one decimal.
        j = Math.Round(j / num, MidpointRounding.AwayFromZero)
        Label14.Text = Label14.Text + "    (資料直接　" + (j / 10).ToString + ")"

        Select Case num Mod 4
            Case 0
                as5 = (asort2(num / 4) + asort2(num / 4 + 1)) / 2
                as6 = (asort2(num / 2) + asort2(num / 2 + 1)) / 2
                as7 = (asort2(num * 3 / 4) + asort2(num * 3 / 4 + 1)) / 2
            Case 1

                as5 = (asort2((num - 1) / 4) + asort2((num - 1) / 4 + 1)) / 2
                as6 = (asort2((num - 1) / 2 + 1))
                as7 = (asort2((num - 1) * 3 / 4 + 1) + asort2((num - 1) * 3 / 4 + 2)) / 2
            Case 2
                as5 = asort2((num - 2) / 4 + 1)
                as6 = (asort2(num / 2) + asort2(num / 2 + 1)) / 2
                as7 = asort2((num - 2) * 3 / 4 + 2)
            Case 3
                as5 = asort2((num - 3) / 4 + 1)
                as6 = asort2((num - 3) * 2 / 4 + 2)
                as7 = asort2((num - 3) * 3 / 4 + 3)
        End Select
        Select Case num Mod 4
            Case 0
                For ab = 0 To ak1
                    If akr(ab) + 1 <= num / 4 And akr(ab + 1) >= num / 4 Then
                        as10 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= num / 4 + 1 And akr(ab + 1) >= num / 4 + 1 Then
                        as11 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                as8 = (as10 + as11) / 2
                For ab = 0 To ak1
                    If akr(ab) + 1 <= num / 2 And akr(ab + 1) >= num / 2 Then
                        as12 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= num / 2 + 1 And akr(ab + 1) >= num / 2 + 1 Then
                        as13 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                as9 = (as12 + as13) / 2
                For ab = 0 To ak1
                    If akr(ab) + 1 <= num * 3 / 4 And akr(ab + 1) >= num * 3 / 4 Then
                        as2 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= num * 3 / 4 + 1 And akr(ab + 1) >= num * 3 / 4 + 1 Then
                        as3 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                as4 = (as2 + as3) / 2
            Case 1
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 1) / 4 And akr(ab + 1) >= (num - 1) / 4 Then
                        as10 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 1) / 4 + 1 And akr(ab + 1) >= (num - 1) / 4 + 1 Then
                        as11 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                as8 = (as10 + as11) / 2
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 1) / 2 + 1 And akr(ab + 1) >= (num - 1) / 2 + 1 Then
                        as9 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 1) * 3 / 4 + 1 And akr(ab + 1) >= (num - 1) * 3 / 4 + 1 Then
                        as2 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 1) * 3 / 4 + 2 And akr(ab + 1) >= (num - 1) * 3 / 4 + 2 Then
                        as3 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                as4 = (as2 + as3) / 2
            Case 2
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 2) / 4 + 1 And akr(ab + 1) >= (num - 2) / 4 + 1 Then
                        as8 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= num / 2 And akr(ab + 1) >= num / 2 Then
                        as12 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= num / 2 + 1 And akr(ab + 1) >= num / 2 + 1 Then
                        as13 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                as9 = (as12 + as13) / 2
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 2) * 3 / 4 + 2 And akr(ab + 1) >= (num - 2) * 3 / 4 + 2 Then
                        as4 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
            Case 3
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 3) / 4 + 1 And akr(ab + 1) >= (num - 3) / 4 + 1 Then
                        as8 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 3) * 2 / 4 + 2 And akr(ab + 1) >= (num - 3) * 2 / 4 + 2 Then
                        as9 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
                For ab = 0 To ak1
                    If akr(ab) + 1 <= (num - 3) * 3 / 4 + 3 And akr(ab + 1) >= (num - 3) * 3 / 4 + 3 Then
                        as4 = ab * ahaba + akaisi + ahaba / 2
                        Exit For
                    End If
                Next
        End Select

        j = ((as7 - as5) * 100)


        Label15.Text = as9.ToString + "      (資料直接　" + as6.ToString + ")"
        Label16.Text = as8.ToString + "      (資料直接　" + as5.ToString + ")"
        Label17.Text = as4.ToString + "      (資料直接　" + as7.ToString + ")"
        Label18.Text = ((as4 - as8).ToString) + "        (資料直接　" + ((j / 100).ToString) + ")"
    End Sub
    ''' <summary>
    ''' Builds the class, class mark and frequency columns as labels from y 240, 20 pixels per row,
    ''' with the header at row 0 and the total at row k + 1, and fills the shared akaikyu, adak and
    ''' akt. Classes are half-open: class m is [kaisi + haba * (m - 1), kaisi + haba * m).
    ''' </summary>
    Public Sub dosubun3(kaisi As Integer, haba As Integer, syokix As Integer)
        '階級・階級値・度数の表示
        Dim k, m, cntm As Integer
        Dim ssokei As Integer
        ' k = round(kmax - kaisi), then round(k / haba) + 2, the same as ak1 in Button1_Click;
        ' with width 2 the last class starts above kmax.
        k = ((kmax - kaisi))
        k = k / haba + 2
        ReDim kai3label(k + 2)
        Dim hanni(k) As Integer
        cntm = 0
        kai3label(cntm) = New Label
        kai3label(cntm).Name = CStr(cntm)
        kai3label(cntm).Text = "階　級(" + tani + ")"
        kai3label(cntm).Size = New Size(80, 20)
        kai3label(cntm).Font = New Font("ＭＳ　ゴシック", 8)
        kai3label(cntm).TextAlign = ContentAlignment.MiddleCenter


        kai3label(cntm).BackColor = Color.White
        kai3label(cntm).BorderStyle = BorderStyle.FixedSingle
        cntm = 0
        kai3label(cntm).Location = New Point(syokix + 30, 20 * cntm + 240)
        For cntm = 1 To k
            kai3label(cntm) = New Label
            kai3label(cntm).Name = CStr(cntm)
            kai3label(cntm).Text = (haba * cntm + kaisi - haba).ToString + " ～ " + (haba * cntm + kaisi).ToString
            kai3label(cntm).Size = New Size(80, 20)
            kai3label(cntm).Font = New Font("ＭＳ　ゴシック", 10)
            kai3label(cntm).TextAlign = ContentAlignment.MiddleCenter
            kai3label(cntm).BackColor = Color.White


            kai3label(cntm).BorderStyle = BorderStyle.FixedSingle
            kai3label(cntm).Location = New Point(syokix + 30, 20 * cntm + 240)

        Next
        cntm = k + 1
        kai3label(cntm) = New Label
        kai3label(cntm).Name = CStr(cntm)
        kai3label(cntm).Text = "合　　計"
        kai3label(cntm).Size = New Size(80, 20)
        kai3label(cntm).Font = New Font("ＭＳ　ゴシック", 8)
        kai3label(cntm).TextAlign = ContentAlignment.MiddleCenter
        kai3label(cntm).BackColor = Color.White
        kai3label(cntm).BorderStyle = BorderStyle.FixedSingle
        kai3label(cntm).Location = New Point(syokix + 30, 20 * cntm + 240)

        Me.Controls.AddRange(kai3label)

        ' Class marks from an earlier load are cleared for indexes 1 to 30 before the new ones are
        ' stored.
        For cntm = 1 To 30
            akaikyu(cntm) = 0

        Next

        ReDim k3label(k + 2)
        cntm = 0
        k3label(cntm) = New Label
        k3label(cntm).Name = CStr(cntm)
        k3label(cntm).Text = "階級値"
        k3label(cntm).Size = New Size(60, 20)
        k3label(cntm).Font = New Font("ＭＳ　ゴシック", 8)
        k3label(cntm).TextAlign = ContentAlignment.MiddleCenter
        k3label(cntm).BackColor = Color.White
        k3label(cntm).BorderStyle = BorderStyle.FixedSingle

        cntm = 0
        k3label(cntm).Location = New Point(syokix + 110, 20 * cntm + 240)

        For cntm = 1 To k

            k3label(cntm) = New Label
            k3label(cntm).Name = CStr(cntm)
            k3label(cntm).Text = ((haba * cntm * 2 + (kaisi * 2 - haba)) / 2).ToString
            ' The mark (2 * haba * m + 2 * kaisi - haba) / 2 is the class midpoint, kaisi + haba *
            ' (m - 1/2): with kaisi 1 and width 2, class 1 gets 2. Storing into the Integer array
            ' rounds it, which matters only for an odd width.
            akaikyu(cntm) = (haba * cntm * 2 + (kaisi * 2 - haba)) / 2
            k3label(cntm).Size = New Size(60, 20)
            k3label(cntm).Font = New Font("ＭＳ　ゴシック", 10)
            k3label(cntm).TextAlign = ContentAlignment.MiddleCenter
            ' Rows start as white text on white, hidden until Button3_Click or Button8_Click; the
            ' frequency values below start the same way.
            k3label(cntm).ForeColor = Color.White
            k3label(cntm).BackColor = Color.White
            k3label(cntm).BorderStyle = BorderStyle.FixedSingle
            k3label(cntm).Location = New Point(syokix + 110, 20 * cntm + 240)

        Next
        cntm = k + 1
        k3label(cntm) = New Label
        k3label(cntm).Name = CStr(cntm)
        k3label(cntm).Text = ""

        k3label(cntm).Size = New Size(60, 20)
        k3label(cntm).Font = New Font("ＭＳ　ゴシック", 8)
        k3label(cntm).TextAlign = ContentAlignment.MiddleCenter
        k3label(cntm).BackColor = Color.White
        k3label(cntm).BorderStyle = BorderStyle.FixedSingle
        k3label(cntm).Location = New Point(syokix + 110, 20 * cntm + 240)

        Me.Controls.AddRange(k3label)


        For cntm = 0 To 30
            adak(cntm) = 0

        Next
        For cntm = 0 To k
            hanni(cntm) = 0

        Next


        ' Each reading is tested against every class; the half-open bounds put a value on a
        ' boundary, such as 3 with classes [1, 3) and [3, 5), into the upper class.
        For cntm = 1 To num
            For m = 1 To k
                If da(cntm) >= haba * m + kaisi - haba And da(cntm) < haba * m + kaisi Then
                    hanni(m) = hanni(m) + 1
                End If
            Next
        Next
        ' adak(0) copies hanni(0), which stays 0.
        For cntm = 0 To k
            adak(cntm) = hanni(cntm)
        Next
        ReDim d3label(k + 2)
        cntm = 0
        d3label(cntm) = New Label
        d3label(cntm).Name = CStr(cntm)
        d3label(cntm).Text = "度 数"
        d3label(cntm).Size = New Size(40, 20)
        d3label(cntm).Font = New Font("ＭＳ　ゴシック", 8)
        d3label(cntm).TextAlign = ContentAlignment.MiddleRight
        d3label(cntm).BackColor = Color.White
        d3label(cntm).BorderStyle = BorderStyle.FixedSingle

        cntm = 0
        d3label(cntm).Location = New Point(syokix + 170, 20 * cntm + 240)

        For cntm = 1 To k
            d3label(cntm) = New Label
            d3label(cntm).Name = CStr(cntm)
            d3label(cntm).Text = hanni(cntm).ToString
            d3label(cntm).Size = New Size(40, 20)
            d3label(cntm).Font = New Font("ＭＳ　ゴシック", 10)
            d3label(cntm).TextAlign = ContentAlignment.BottomRight

            d3label(cntm).ForeColor = Color.White
            d3label(cntm).BackColor = Color.White
            d3label(cntm).BorderStyle = BorderStyle.FixedSingle
            d3label(cntm).Location = New Point(syokix + 170, 20 * cntm + 240)

        Next
        ssokei = 0
        For cntm = 1 To k
            ssokei = ssokei + hanni(cntm)

        Next
        ' sort takes the length of asort2 from akt, and the grouped means divide by it.
        akt = ssokei
        cntm = k + 1
        d3label(cntm) = New Label
        d3label(cntm).Name = CStr(cntm)
        d3label(cntm).Text = ssokei.ToString
        d3label(cntm).Size = New Size(40, 20)
        d3label(cntm).Font = New Font("ＭＳ　ゴシック", 10)
        d3label(cntm).TextAlign = ContentAlignment.MiddleRight
        d3label(cntm).ForeColor = Color.White
        d3label(cntm).BackColor = Color.White
        d3label(cntm).BorderStyle = BorderStyle.FixedSingle
        d3label(cntm).Location = New Point(syokix + 170, 20 * cntm + 240)

        Me.Controls.AddRange(d3label)

    End Sub
    ''' <summary>
    ''' Recounts the same classes as dosubun3, stores running totals in the shared akr, and lays out
    ''' the relative, cumulative and cumulative relative columns beside the frequency column. akr(k
    ''' + 1) is set to the total so the rank searches in Insatu and Button12_Click, which read
    ''' akr(ab + 1) up to ab = ak1, find it at the end.
    ''' </summary>
    Public Sub sourui3(kaisi As Integer, haba As Integer, syokix As Integer)
        '累積相対度数の表示
        Dim cntm, k, m As Integer
        Dim ncnt As Integer
        Dim sokei As Integer

        k = ((kmax - kaisi))
        k = k / haba + 2 'label数 
        Dim hanni(k + 2) As Integer
        Dim shanni(k + 2) As Integer
        For cntm = 1 To k
            hanni(cntm) = 0
            shanni(cntm) = 0
        Next
        For cntm = 1 To num
            For m = 1 To k
                If da(cntm) >= haba * m + kaisi - haba And da(cntm) < haba * m + kaisi Then
                    hanni(m) = hanni(m) + 1
                End If
            Next
        Next
        For cntm = 1 To 30
            akr(cntm) = 0
        Next

        ' Counts 2, 5 and 3 give akr(1) to akr(3) = 2, 7 and 10.
        ncnt = 0
        For cntm = 1 To k
            ncnt = ncnt + hanni(cntm)
            shanni(cntm) = ncnt

        Next

        For cntm = 1 To k
            akr(cntm) = shanni(cntm)
        Next


        sokei = 0
        For cntm = 1 To k
            sokei = sokei + hanni(cntm)
        Next
        akr(k + 1) = sokei
        akr(k + 2) = sokei
        ReDim aud2label(k + 2)
        cntm = 0
        aud2label(cntm) = New Label
        aud2label(cntm).Name = CStr(cntm)
        aud2label(cntm).Text = "相対度数"
        aud2label(cntm).Size = New Size(60, 20)
        aud2label(cntm).Font = New Font("ＭＳ　ゴシック", 8)
        aud2label(cntm).TextAlign = ContentAlignment.MiddleRight
        aud2label(cntm).BackColor = Color.White
        aud2label(cntm).BorderStyle = BorderStyle.FixedSingle
        aud2label(cntm).Location = New Point(syokix + 110, 20 * cntm + 240)

        For cntm = 1 To k
            aud2label(cntm) = New Label
            aud2label(cntm).Name = CStr(cntm)

            ' Relative frequency is shown unrounded, so 7 of 30 displays as 0.2333 and further
            ' digits; the total row shows the literal 1. A total of 0 makes these NaN.
            aud2label(cntm).Text = (hanni(cntm) / sokei).ToString
            aud2label(cntm).Size = New Size(60, 20)
            aud2label(cntm).Font = New Font("ＭＳ　ゴシック", 10)
            aud2label(cntm).TextAlign = ContentAlignment.MiddleLeft
            aud2label(cntm).ForeColor = Color.White
            aud2label(cntm).BackColor = Color.White
            aud2label(cntm).BorderStyle = BorderStyle.FixedSingle
            aud2label(cntm).Location = New Point(syokix + 110, 20 * cntm + 240)

        Next
        cntm = k + 1

        aud2label(cntm) = New Label
        aud2label(cntm).Name = CStr(cntm)

        aud2label(cntm).Text = "1"


        aud2label(cntm).Size = New Size(60, 20)
        aud2label(cntm).Font = New Font("ＭＳ　ゴシック", 10)
        aud2label(cntm).TextAlign = ContentAlignment.MiddleLeft
        aud2label(cntm).ForeColor = Color.White
        aud2label(cntm).BackColor = Color.White
        aud2label(cntm).BorderStyle = BorderStyle.FixedSingle
        aud2label(cntm).Location = New Point(syokix + 110, 20 * cntm + 240)

        Me.Controls.AddRange(aud2label)

        ReDim aulabel(k + 2)
        cntm = 0
        aulabel(cntm) = New Label
        aulabel(cntm).Name = CStr(cntm)
        aulabel(cntm).Text = "累積度数"
        aulabel(cntm).Size = New Size(60, 20)
        aulabel(cntm).Font = New Font("ＭＳ　ゴシック", 8)
        aulabel(cntm).TextAlign = ContentAlignment.MiddleRight

        aulabel(cntm).BackColor = Color.White
        aulabel(cntm).BorderStyle = BorderStyle.FixedSingle
        aulabel(cntm).Location = New Point(syokix + 110 + 60, 20 * cntm + 240)

        For cntm = 1 To k
            aulabel(cntm) = New Label
            aulabel(cntm).Name = CStr(cntm)
            aulabel(cntm).Text = (akr(cntm)).ToString
            aulabel(cntm).Size = New Size(60, 20)
            aulabel(cntm).Font = New Font("ＭＳ　ゴシック", 10)
            aulabel(cntm).TextAlign = ContentAlignment.MiddleRight
            aulabel(cntm).ForeColor = Color.White
            aulabel(cntm).BackColor = Color.White
            aulabel(cntm).BorderStyle = BorderStyle.FixedSingle
            aulabel(cntm).Location = New Point(syokix + 110 + 60, 20 * cntm + 240)

        Next
        cntm = k + 1
        aulabel(cntm) = New Label
        aulabel(cntm).Name = CStr(cntm)
        aulabel(cntm).Text = ""
        aulabel(cntm).Size = New Size(60, 20)
        aulabel(cntm).Font = New Font("ＭＳ　ゴシック", 10)
        aulabel(cntm).TextAlign = ContentAlignment.MiddleRight
        aulabel(cntm).ForeColor = Color.White
        aulabel(cntm).BackColor = Color.White
        aulabel(cntm).BorderStyle = BorderStyle.FixedSingle
        aulabel(cntm).Location = New Point(syokix + 110 + 60, 20 * cntm + 240)

        Me.Controls.AddRange(aulabel)

        ReDim aud3label(k + 2)
        cntm = 0
        aud3label(cntm) = New Label
        aud3label(cntm).Name = CStr(cntm)
        aud3label(cntm).Text = "累積相対度数"
        aud3label(cntm).Size = New Size(85, 20)
        aud3label(cntm).Font = New Font("ＭＳ　ゴシック", 8)
        aud3label(cntm).TextAlign = ContentAlignment.MiddleRight
        aud3label(cntm).BackColor = Color.White
        aud3label(cntm).BorderStyle = BorderStyle.FixedSingle
        aud3label(cntm).Location = New Point(syokix + 110 + 120, 20 * cntm + 240)

        For cntm = 1 To k
            aud3label(cntm) = New Label
            aud3label(cntm).Name = CStr(cntm)
            ' Cumulative relative frequency is akr divided by the total, also unrounded.
            aud3label(cntm).Text = (akr(cntm) / sokei).ToString
            aud3label(cntm).Size = New Size(85, 20)
            aud3label(cntm).Font = New Font("ＭＳ　ゴシック", 10)
            aud3label(cntm).TextAlign = ContentAlignment.MiddleLeft
            aud3label(cntm).ForeColor = Color.White
            aud3label(cntm).BackColor = Color.White
            aud3label(cntm).BorderStyle = BorderStyle.FixedSingle
            aud3label(cntm).Location = New Point(syokix + 110 + 120, 20 * cntm + 240)


        Next
        sokei = 0
        For cntm = 1 To k
            sokei = sokei + hanni(cntm)

        Next
        cntm = k + 1

        aud3label(cntm) = New Label
        aud3label(cntm).Name = CStr(cntm)
        aud3label(cntm).Text = ""
        aud3label(cntm).Size = New Size(85, 20)
        aud3label(cntm).Font = New Font("ＭＳ　ゴシック", 10)
        aud3label(cntm).TextAlign = ContentAlignment.MiddleLeft
        aud3label(cntm).ForeColor = Color.White
        aud3label(cntm).BackColor = Color.White
        aud3label(cntm).BorderStyle = BorderStyle.FixedSingle
        aud3label(cntm).Location = New Point(syokix + 110 + 120, 20 * cntm + 240)

        Me.Controls.AddRange(aud3label)

    End Sub
    ''' <summary>
    ''' Selection sort. Each pass finds the largest remaining value, copies it into the next slot of
    ''' asort and marks the source slot minus infinity. Exit For takes one copy per pass, so
    ''' duplicate readings each get a pass of their own.
    ''' </summary>
    Sub sort()
        ' データを降順に並べ替え、
        ' asort2 には昇順に格納する。
        Dim i, kt As Integer
        ' This local kmax hides the field of the same name, so the search leaves the form's
        ' maximum untouched.
        Dim kmax As Single

        Dim asort3(105) As Single
        kt = 1

        For i = 1 To 50
            asort3(i) = 0
        Next

        For i = 1 To num
            asort3(i) = da(i)
        Next

        Do
            ' No reading is below minus infinity, the start and the marker, so a marked slot can
            ' never be chosen again.
            kmax = Single.NegativeInfinity

            '最大値探し
            For i = 1 To num
                If kmax < asort3(i) Then
                    kmax = asort3(i)
                End If
            Next

            '最大値を配列の前から詰めていく
            For i = 1 To num
                If asort3(i) = kmax Then
                    asort(kt) = asort3(i)
                    kt = kt + 1
                    asort3(i) = Single.NegativeInfinity
                    Exit For
                End If
            Next
            ' Each pass places one value, so the loop ends after num passes.
            If kt > num Then
                Exit Do
            End If
        Loop

        ' asort2 is asort reversed over 1 to akt, smallest first: with akt = 30, asort2(1) =
        ' asort(30). Button1_Click's classes take in every reading, so akt equals num here.
        For i = 1 To akt
            asort2(i) = asort(akt + 1 - i)

        Next
    End Sub
    ''' <summary>
    ''' Only Button1 stays visible and the text labels start empty, so data must be loaded before
    ''' any button that reads the shared arrays can be pressed.
    ''' </summary>
    Private Sub Form41_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim i As Integer
        For i = 2 To 16
            Me.Controls("Button" & i).Hide()
        Next
        For i = 1 To 5
            Me.Controls("GroupBox" & i).Hide()
        Next
        Label1.Text = ""
        Label2.Text = ""
        Label3.Text = ""
    End Sub
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        '言葉の意味
        Form45.Show()
    End Sub
    ''' <summary>
    ''' Copies the form's client area into memoryImage and prints it on one landscape page once the
    ''' dialog is confirmed. PrintDocument.Print raises PrintPage before it returns, so disposing
    ''' memoryImage at the end comes after the page is drawn; a cancelled dialog just disposes it.
    ''' </summary>
    Public Sub PrintForm(ByVal frm As System.Windows.Forms.Form)
        'Formのイメージを取得する
        memoryImage = CaptureControl(frm)
        'PrintDocumentオブジェクトの作成
        Dim pd As New PrintDocument()

        'Landscape(横向き)にするには以下の一文が必要。
        '(pd.DefaultPageSettings.PaperSize.Width < pd.DefaultPageSettings.PaperSize.Height)がTrueのときのデフォルト値はFalse。
        pd.DefaultPageSettings.Landscape = True

        '印刷ページが必要になったときに発生するイベントハンドラを追加
        AddHandler pd.PrintPage, New PrintPageEventHandler(AddressOf PrintDocument1_PrintPage)
        '印刷の実行
        'PrintDialogクラスの作成
        Dim pdi As New PrintDialog()
        'PrintDocumentの指定
        pdi.Document = pd
        'ダイアログを表示する
        If pdi.ShowDialog() = DialogResult.OK Then
            '印刷
            pd.Print()
        End If

        'リソースを解放する
        memoryImage.Dispose()

    End Sub
    ''' <summary>
    ''' Set by PrintForm and read by PrintDocument1_PrintPage; it is valid only between the capture
    ''' and the Dispose call in PrintForm.
    ''' </summary>
    Private memoryImage As Bitmap
    ''' <summary>
    ''' Copies the pixels the control shows on screen, by BitBlt from its window device context into
    ''' a bitmap of the client size, so controls hidden first, as in Button9_Click, stay out of the
    ''' image, and a window lying on top would be copied with it. Each GetHdc is released before its
    ''' Graphics is disposed.
    ''' </summary>
    Public Function CaptureControl(ByVal ctrl As System.Windows.Forms.Control) As Bitmap
        Dim g As Graphics = ctrl.CreateGraphics()
        'ImageオブジェクトのGraphicsオブジェクトを作成する
        Dim bmp As New Bitmap(ctrl.ClientRectangle.Width, ctrl.ClientRectangle.Height, g)
        Dim bmpg As Graphics = Graphics.FromImage(bmp)
        'Graphicsオブジェクトのデバイスコンテキストを取得する
        Dim dc As IntPtr = g.GetHdc()
        Dim bmpDc As IntPtr = bmpg.GetHdc()
        'コピー元からコピー先のデバイスコンテキストへBitBltする
        Call BitBlt(bmpDc, 0, 0, bmp.Width, bmp.Height, dc, 0, 0, SRCCOPY)

        'デバイスコンテキストを解放する
        g.ReleaseHdc(dc)
        bmpg.ReleaseHdc(bmpDc)
        'リソースを解放する
        bmpg.Dispose()
        g.Dispose()

        Return bmp
    End Function
    ''' <summary>
    ''' Import of the GDI block transfer, which copies a rectangle between device contexts using the
    ''' raster operation dwRop.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("gdi32.dll", EntryPoint:="BitBlt")>
    Private Shared Function BitBlt(ByVal hDestDC As IntPtr,
                                    ByVal x As Integer,
                                    ByVal y As Integer,
                                    ByVal nWidth As Integer,
                                    ByVal nHeight As Integer,
                                    ByVal hSrcDC As IntPtr,
                                    ByVal xSrc As Integer,
                                    ByVal ySrc As Integer,
                                    ByVal dwRop As Integer) As Boolean
    End Function
    ''' <summary>
    ''' Raster operation that copies the source pixels to the destination unchanged.
    ''' </summary>
    Private Const SRCCOPY As Integer = &HCC0020
    ''' <summary>
    ''' Draws the captured image at the page origin; HasMorePages is never set, so printing ends
    ''' after this one page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        '描画する
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub

    ''' <summary>
    ''' Closing this form also closes the three forms that Button2_Click opens.
    ''' </summary>
    Private Sub Form41_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Form42.Close()
        Form43.Close()
        Form44.Close()
    End Sub
End Class
