' Runs a frequency-distribution exercise on a set of integer records. Button1 loads the records
' from a text file through yobi on the first click and generates random sets on later clicks,
' shows them as a grid of labels, and finds kmax and kmin. Button2 then builds two frequency
' tables with histograms (start 6, width 3 and start 7, width 2) with dosubun3 and dosubun2,
' Button3 adds relative and cumulative columns with sourui3 and sourui2, and Button4 removes all
' of it, so these buttons must be used in that order. Buttons 6 to 11 redraw the shared page
' bitmap img from the records and the starts and widths picked in the four combo boxes, using
' gyou2 for wrapped text, Syoji for the record grid and Dosugraph or Ruiseki for each part.
' Buttons 6, 8 and 10 pass False flags and show the page in Form93; Buttons 7, 9 and 11 pass True
' and show it in Form94.
Imports System.IO
Imports System.Text
Public Class Form21
    ''' <summary>
    ''' Records as text, used from index 1 to num; slot 0 is never written. yobi fills it from the
    ''' file, and Button1's random branch fills it by storing Integer results, which become text.
    ''' </summary>
    Dim data(105) As String
    ''' <summary>
    ''' Title, record count as text and unit, all set either by yobi from the file or by Button1's
    ''' random branch; gyou2 statements and table headers read them.
    ''' </summary>
    Dim taitol As String
    Dim nums As String
    Dim tani As String
    ''' <summary>
    ''' Record count; every loop over data and da runs from 1 to num, so at most 105 records fit.
    ''' </summary>
    Dim num As Integer
    ''' <summary>
    ''' Integer copies of data, parsed in Button1; the table, histogram and column routines count
    ''' classes from this array, while Syoji draws from data.
    ''' </summary>
    Dim da(105) As Integer
    ''' <summary>
    ''' Largest and smallest record, set in Button1; every class-count formula in this form is built
    ''' from kmax, so it must not change between Button2 and Button4.
    ''' </summary>
    Dim kmax As Integer
    Dim kmin As Integer
    ''' <summary>
    ''' Label columns for the two frequency tables: kai3label and d3label from dosubun3, kai2label
    ''' and d2label from dosubun2, each with slots 0 to kaisuu + 1 for header, classes and total.
    ''' </summary>
    Public kai3label() As Label
    Public d3label() As Label
    Public kai2label() As Label
    Public d2label() As Label
    ''' <summary>
    ''' Label columns added by Button3: autolabel, autod2label and autod3label from sourui2,
    ''' aulabel, aud2label and aud3label from sourui3; Button4 removes them using the same slot
    ''' ranges.
    ''' </summary>
    Dim autolabel() As Label
    Dim autod2label() As Label
    Dim autod3label() As Label
    Dim aulabel() As Label
    Dim aud2label() As Label
    Dim aud3label() As Label
    ''' <summary>
    ''' Yellow record labels created by Button1 and removed by Button4.
    ''' </summary>
    Public testlabel() As Label

    ''' <summary>
    ''' fnt (bold, 20 point) draws most text and numbers on the page, fntcc draws italic Latin
    ''' letters, fntt the small exponents, fnt1 the table headings and record grid, fnt10 the
    ''' histogram axes and fnts the rounding note.
    ''' </summary>
    Dim fntcm As Font = New Font("Times New Roman", 23)
    Dim fnts As Font = New Font("ＭＳ Ｐ明朝", 16)
    Dim fntn As Font = New Font("ＭＳ 明朝", 20)
    Dim fnt As Font = New Font("ＭＳ 明朝", 20, FontStyle.Bold)
    Dim fnti As Font = New Font("ＭＳ 明朝", 20, FontStyle.Italic)
    Dim fntc As Font = New Font("Times New Roman", 26)
    Dim fntcc As Font = New Font("Times New Roman", 22, FontStyle.Italic)
    Dim fntg As Font = New Font("ＭＳ 明朝", 16)
    Dim fntgi As Font = New Font("ＭＳ 明朝", 16, FontStyle.Italic)
    Dim fntge As Font = New Font("Times New Roman", 16, FontStyle.Italic)
    Dim fnt1 As Font = New Font("ＭＳ Ｐゴシック", 20)
    Dim fntt As Font = New Font("ＭＳ Ｐゴシック", 12)
    Dim fnte As Font = New Font("Times New Roman", 32, FontStyle.Italic)
    ''' <summary>
    ''' pen1b and pen2b draw thin and thick black table lines, npen the light-gray row separators,
    ''' pen1 and pen2 the cyan frame and grid lines of the histograms, and pen3 the bar outlines.
    ''' </summary>
    Dim pen1b As Pen = New Pen(Color.Black, 1)
    Dim pen2b As Pen = New Pen(Color.Black, 2)
    Dim pen3b As Pen = New Pen(Color.Black, 3)
    Dim pen4b As Pen = New Pen(Color.Black, 4)
    Dim hpen As Pen = New Pen(Color.LightGray, 1)
    Dim npen As Pen = New Pen(Color.LightGray, 1)
    Dim pen1r As Pen = New Pen(Color.Red, 1)
    ''' <summary>
    ''' Page canvas for the print buttons; gyou2, Syoji, Dosugraph and Ruiseki draw on it through g,
    ''' with part (1) starting at y 400 and part (2) at y 1150.
    ''' </summary>
    Dim img As Bitmap = New Bitmap(1300, 1935)
    Dim g As Graphics = Graphics.FromImage(img)
    ''' <summary>
    ''' Small canvas that only kakko draws on.
    ''' </summary>
    Dim img3 As Bitmap = New Bitmap(300, 600)
    Dim g3 As Graphics = Graphics.FromImage(img3)
    ''' <summary>
    ''' Histogram canvas shared by dosubun2 and dosubun3; each clears only its top 400 rows, then
    ''' draws a 400 x 300 frame starting at 50, 50.
    ''' </summary>
    Public imga As Bitmap = New Bitmap(500, 500)
    Public ga As Graphics = Graphics.FromImage(imga)
    Dim formnum As Integer
    Dim pen1 As Pen = New Pen(Color.Cyan, 2)
    Dim pen2 As Pen = New Pen(Color.Cyan, 1)
    Dim pen3 As Pen = New Pen(Color.Black, 2)
    Dim fnt10 As Font = New Font("ＭＳ Ｐゴシック", 10)
    ''' <summary>
    ''' One Random instance reused by every click of Button1 after the first.
    ''' </summary>
    Dim rnd As New Random()
    ''' <summary>
    ''' False until Button1 finishes once or yobi fails; while it is False, Button1 reads the file
    ''' instead of generating random data.
    ''' </summary>
    Dim ft As Boolean
    ''' <summary>
    ''' Result of the last yobi call; Button1 stops right after it when this is False, before any
    ''' records are parsed.
    ''' </summary>
    Dim yobiok As Boolean
    ''' <summary>
    ''' Counts Shift_JIS bytes: 1 for each half-width character such as ASCII letters and digits, 2
    ''' for full-width ones, so "ab問" gives 4. gyou2 compares this with the character count to tell
    ''' half-width text from full-width text.
    ''' </summary>
    Public Shared Function LenB(ByVal stTarget As String) As Integer
        Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget)
    End Function
    ''' <summary>
    ''' Returns the last iLength characters, or the whole string when iLength exceeds its length:
    ''' ("abc", 2) gives "bc" and ("abc", 5) gives "abc". A negative iLength makes Substring throw.
    ''' </summary>
    Public Shared Function sRight(ByVal stTarget As String, ByVal iLength As Integer) As String
        If iLength > stTarget.Length Then
            Return stTarget
        Else
            Return stTarget.Substring(stTarget.Length - iLength)
        End If
    End Function
    ''' <summary>
    ''' Returns the first iLength characters, or the whole string when iLength exceeds its length:
    ''' ("abc", 2) gives "ab". A negative iLength makes Substring throw.
    ''' </summary>
    Public Shared Function sLeft(ByVal stTarget As String, ByVal iLength As Integer) As String
        If iLength > stTarget.Length Then
            Return stTarget
        Else
            Return stTarget.Substring(0, iLength)
        End If
    End Function
    ''' <summary>
    ''' Renders a "{" in fntc on a white 30 x 60 tile and stretches the tile onto g3 to bai pixels
    ''' tall, so one brace can span several lines; it lands 10 px left of xx and 13 px above yy.
    ''' </summary>
    Public Sub kakko(xx As Integer, yy As Integer, bai As Integer)

        Dim img5 As Bitmap = New Bitmap(30, 60)
        Dim g5 As Graphics = Graphics.FromImage(img5)
        g5.FillRectangle(Brushes.White, 0, 0, 30, 60)
        g5.DrawString("{", fntc, Brushes.Black, 0, 0)
        g3.DrawImage(img5, xx - 10, yy - 13, 30, bai)
    End Sub
    ''' <summary>
    ''' Same stretched brace as kakko, but drawn on the page canvas g.
    ''' </summary>
    Public Sub gkakko(xx As Integer, yy As Integer, bai As Integer)

        Dim img5 As Bitmap = New Bitmap(30, 60)
        Dim g5 As Graphics = Graphics.FromImage(img5)
        g5.FillRectangle(Brushes.White, 0, 0, 30, 60)
        g5.DrawString("{", fntc, Brushes.Black, 0, 0)
        g.DrawImage(img5, xx - 10, yy - 13, 30, bai)
    End Sub
    ''' <summary>
    ''' Draws st on the page one character per loop pass, with a small markup: single marker
    ''' characters draw powers, plus-minus or stretched brackets, and paired markers such as @…@,
    ''' &amp;…&amp;, ¢…¢, £…£ and #a/b# enclose a run that is drawn as one unit. hinyo is the pen's
    ''' x offset in pixels and kabu the line's width in half-width units; the pen drops zyo (40)
    ''' pixels to a new line once kabu reaches su * 2 or hinyo passes 27 * su, so su is the line
    ''' length in full-width characters.
    ''' </summary>
    Public Sub gyou2(xx As Integer, yy As Integer, st As String, su As Integer)


        Dim siki As Integer

        Dim yama, lab, sum As Integer
        Dim hata1, hata2 As String
        Dim kabu, hch, zyo, hinyo, c, iti3, iti4, iti5, msum As Integer
        Dim kuu As String
        Dim naka As String

        ' Scratch tile for brackets: each bracket is drawn at normal size here and then stretched
        ' to twice its height on the page.
        Dim img5 As Bitmap = New Bitmap(50, 100)
        Dim g5 As Graphics = Graphics.FromImage(img5)

        ' Set by one marker and cleared by another, and also set when a fraction's denominator
        ' holds a root marker; while it is True, plain denominator characters are drawn 4 px lower
        ' (yy - 8 instead of yy - 12).
        Dim kyou As Boolean

        kyou = False
        zyo = 40
        ' Every glyph offset below is relative to this shifted yy, so fraction numerators drawn at
        ' yy - 12 sit at the caller's yy.
        yy = 12 + yy

        hinyo = 0
        kabu = 0

        ' The loop bound is read once from the starting length, and every pass removes at least
        ' the front character, so multi-character tokens leave spare passes at the end. The spaces
        ' appended when a token is cut out keep st long enough for the Remove(0, 1) at the end of
        ' each pass, and those spaces are drawn as blanks.
        For lll = 1 To st.Length
            ' Left(st, 1) is always the current character, because each pass strips the one before
            ' it from the front.
            If Microsoft.VisualBasic.Left(st, 1) = "Þ" Then
                kyou = True
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "Ý" Then
                kyou = False
            ElseIf Microsoft.VisualBasic.Left(st, 1) >= "a" And Microsoft.VisualBasic.Left(st, lll) < "{" Then
                g.DrawString(Microsoft.VisualBasic.Left(st, 1), fntcc, Brushes.Black, xx + hinyo, yy - 6 + 2)
                ' Lowercase letters are drawn in italic; the wide letters m and w advance 22 px,
                ' the others 15 px, and each counts as one half-width unit.
                If Microsoft.VisualBasic.Left(st, 1) = "m" Or Microsoft.VisualBasic.Left(st, 1) = "w" Then
                    hinyo = hinyo + 22
                Else
                    hinyo = hinyo + 15
                End If
                kabu = kabu + 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "~" Then
                g.DrawString("3", fntt, Brushes.Black, xx + hinyo + 3, yy)
                hinyo = hinyo + 12
                kabu = kabu + 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "¡" Then
                g.DrawString("4", fntt, Brushes.Black, xx + hinyo + 3, yy)
                hinyo = hinyo + 12
                kabu = kabu + 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "Í" Then  '左かっこ（
                g5.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g5.DrawString("(", fnt, Brushes.Black, -7, 0)
                g.DrawImage(img5, xx + hinyo + 5, yy - 12, 50, 200)
                hinyo = hinyo + 11
                kabu = kabu + 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "Ì" Then  '右かっこ）
                g5.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g5.DrawString(")", fnt, Brushes.Black, -4, 0)
                g.DrawImage(img5, xx + hinyo + 3, yy - 12, 50, 200)
                hinyo = hinyo + 14 - 5 + 3
                kabu = kabu + 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "Ú" Then  '左かっこ{
                g5.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g5.DrawString("{", fnt, Brushes.Black, -7, 0)
                g.DrawImage(img5, xx + hinyo + 5, yy - 12, 50, 200)
                hinyo = hinyo + 11
                kabu = kabu + 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "Ù" Then  '右かっこ}
                g5.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g5.DrawString("}", fnt, Brushes.Black, -4, 0)
                g.DrawImage(img5, xx + hinyo + 3, yy - 12, 50, 200)
                hinyo = hinyo + 14 - 5 + 3
                kabu = kabu + 1

            ElseIf Microsoft.VisualBasic.Left(st, 1) = "&" Then  '括弧付き√
                st = st.Remove(0, 1) & "   "
                siki = st.IndexOf("&")
                naka = Microsoft.VisualBasic.Left(st, siki)
                kuu = ""
                For q = 1 To naka.Length + 2
                    kuu = kuu & " "
                Next q
                st = st.Remove(0, siki) & kuu
                g.DrawString("√", fnt, Brushes.Black, xx + hinyo + 3, yy)
                g.DrawString(naka, fnt, Brushes.Black, xx + hinyo + 3 + 19, yy)
                hinyo = hinyo + (naka.Length * 16) + 24
                kabu = kabu + naka.Length + 1
                g.DrawLine(pen1b, xx + hinyo - (naka.Length * 16), yy + 1, xx + hinyo, yy + 1)
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "@" Then   '括弧付き
                st = st.Remove(0, 1) & "   "
                siki = st.IndexOf("@")
                naka = Microsoft.VisualBasic.Left(st, siki)
                kuu = ""
                For q = 1 To naka.Length + 2
                    kuu = kuu & " "
                Next q
                st = st.Remove(0, siki) & kuu
                g.DrawString(naka, fnt, Brushes.Black, xx + hinyo + 3, yy)
                hinyo = hinyo + naka.Length * 16
                kabu = kabu + naka.Length
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "¢" Then   '半円
                st = st.Remove(0, 1) & "   "
                siki = st.IndexOf("¢")
                naka = Microsoft.VisualBasic.Left(st, siki)
                kuu = ""
                For q = 1 To naka.Length + 2
                    kuu = kuu & " "
                Next q
                st = st.Remove(0, siki) & kuu
                g.DrawString(naka, fnt, Brushes.Black, xx + hinyo + 3, yy)
                hinyo = hinyo + naka.Length * 16
                kabu = kabu + naka.Length
                g.DrawArc(pen1b, xx + hinyo - naka.Length * 8 - 8, yy - 2, 24, 10, 185, 170)
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "£" Then   'イタリック
                st = st.Remove(0, 1) & "   "
                siki = st.IndexOf("£")
                naka = Microsoft.VisualBasic.Left(st, siki)
                kuu = ""
                For q = 1 To naka.Length + 2
                    kuu = kuu & " "
                Next q
                st = st.Remove(0, siki) & kuu
                g.DrawString(naka, fnti, Brushes.Black, xx + hinyo + 3, yy)
                If naka.Length = LenB(naka) Then
                    hinyo = hinyo + (naka.Length * 14)
                    kabu = kabu + naka.Length / 2
                Else
                    hinyo = hinyo + ((LenB(naka) - naka.Length) * 32) + ((naka.Length - (LenB(naka) - naka.Length)) * 14)
                    kabu = kabu + (LenB(naka) - naka.Length) + ((naka.Length - (LenB(naka) - naka.Length)) / 2)

                End If

            ElseIf Microsoft.VisualBasic.Left(st, 1) = "Æ" Then   'プラスマイナス
                g.DrawString("+", fnt, Brushes.Black, xx + hinyo + 3, yy - 2)
                g.DrawString("-", fnt, Brushes.Black, xx + hinyo + 3, yy + 8)
                hinyo = hinyo + 17
                kabu = kabu + 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "^" Then  '2乗
                g.DrawString("2", fntt, Brushes.Black, xx + hinyo + 3, yy)
                hinyo = hinyo + 12
                kabu = kabu + 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "Ò" Then  '2乗
                g.DrawString("2", fntt, Brushes.Black, xx + hinyo + 3, yy - 12)
                hinyo = hinyo + 12
                kabu = kabu + 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "Ó" Then  '3乗
                g.DrawString("3", fntt, Brushes.Black, xx + hinyo + 3, yy - 12)
                hinyo = hinyo + 12
                kabu = kabu + 1
            ElseIf Microsoft.VisualBasic.Left(st, 1) = "#" Then '分数

                st = st.Remove(0, 1) & "  "
                siki = st.IndexOf("/")  '/のインデックスを取得
                hata1 = Microsoft.VisualBasic.Left(st, siki)
                st = st.Remove(0, siki + 1) & "                   " & "　  "
                siki = st.IndexOf("#")
                hata2 = Microsoft.VisualBasic.Left(st, siki)
                st = st.Remove(0, siki) & "                    　 "
                hinyo = hinyo + 2

                ' A numerator of "0" draws just 0, and a denominator of "1" draws the numerator
                ' inline; any other fraction is stacked, with the numerator 12 px above yy, the
                ' denominator 11 px below it and the bar at yy + 13.
                If hata1 = "0" Then
                    g.DrawString("0", fnt, Brushes.Black, xx + hinyo, yy)
                    hinyo = hinyo + 15
                    kabu = kabu + 1

                ElseIf hata2 = "1" Then
                    g.DrawString(hata1, fnt, Brushes.Black, xx + hinyo, yy)
                    hinyo = hinyo + hata1.Length * 15
                    kabu = kabu + hata1.Length
                Else
                    ' Longer denominator: the numerator is shifted right by hch, 7 px per extra
                    ' character, to centre it, and the bar follows the denominator. Example
                    ' "1/23": hch 7, the bar runs from +5 to 2 * 13 + 5 + 13 = +44, and the pen
                    ' advances 31 + 12 = 43 px with kabu + 3.
                    If hata1.Length < hata2.Length Then
                        hch = (hata2.Length - hata1.Length) * 7
                        iti3 = xx + hinyo + 5
                        c = 0
                        iti4 = 0
                        iti5 = 0
                        msum = 0
                        sum = 0
                        For p = 0 To hata1.Length - 1
                            ' A root sign moves iti3 17 px on and records where its overline
                            ' starts (yama) and how many characters it covers (lab, from the root
                            ' to the end of the numerator); c = 6 marks that a root was seen.
                            If hata1.Substring(p, 1) = "√" Then
                                g.DrawString("√", fnt, Brushes.Black, iti3 + hch, yy - 12)
                                iti4 = iti3 + 15 + 5
                                iti3 = iti3 + 15 + 2
                                c = 6
                                msum = 2
                                yama = iti3
                                lab = hata1.Length - hata1.IndexOf("√")
                            ElseIf hata1.Substring(p, 1) = "Æ" Then
                                g.DrawString("+", fnt, Brushes.Black, iti3 + hch, yy - 14)
                                g.DrawString("-", fnt, Brushes.Black, iti3 + hch, yy - 4)
                                iti3 = iti3 + 15 - 1
                            ElseIf hata1.Substring(p, 1) = "^" Then
                                g.DrawString("2", fntt, Brushes.Black, iti3 + hch + 4, yy - 12)
                                iti3 = iti3 + 15 - 5
                            Else
                                If hata1.Substring(p, 1) >= "a" And hata1.Substring(p, 1) <= "z" Then
                                    g.DrawString(hata1.Substring(p, 1), fntcc, Brushes.Black, iti3 + hch, yy - 12 - 5 + 2)
                                Else
                                    g.DrawString(hata1.Substring(p, 1), fnt, Brushes.Black, iti3 + hch, yy - 12)
                                End If
                                iti3 = iti3 + 15 - 1
                            End If
                            If c = 6 Then
                                If hata1.Substring(p, 1) = "+" Or hata1.Substring(p, 1) = "-" Then
                                    sum = iti3 + 5 - 15 + 1
                                End If
                            End If
                        Next p
                        ' The overline spans lab characters at 15 px each, less 7 px, starting
                        ' just after the root sign.
                        If hata1.IndexOf("√") >= 0 Then
                            g.DrawLine(pen1b, yama + hch, yy - 11, yama + hch + (15 * lab) - 7, yy - 11)
                        End If

                        ' Denominator characters sit 15 px apart from the bar's left edge; the two
                        ' root markers draw a root sign and a short overline of 10 or 25 px after
                        ' it, and switch kyou on for the characters that follow.
                        For q = 0 To hata2.Length - 1

                            If hata2.Substring(q, 1) >= "a" And hata2.Substring(q, 1) <= "z" Then
                                g.DrawString(hata2.Substring(q, 1), fntcc, Brushes.Black, xx + hinyo + 5 + (15 * q), 23 + yy - 12 - 5 + 2)
                            ElseIf hata2.Substring(q, 1) = "^" Then
                                g.DrawString("2", fntt, Brushes.Black, xx + hinyo + 5 + (15 * q), 23 + yy - 12 + 2)
                            ElseIf hata2.Substring(q, 1) = "ß" Then
                                g.DrawString("√", fnt, Brushes.Black, xx + hinyo + 5 + (15 * q), 23 + yy - 8)
                                kyou = True
                                g.DrawLine(pen1b, xx + hinyo + 15 + (15 * (q + 1)), 25 + yy - 9, xx + hinyo + 15 + (15 * (q + 1)) + 10, 25 + yy - 9)
                            ElseIf hata2.Substring(q, 1) = "á" Then
                                g.DrawString("√", fnt, Brushes.Black, xx + hinyo + 5 + (15 * q), 23 + yy - 8)
                                kyou = True
                                g.DrawLine(pen1b, xx + hinyo + 15 + (15 * (q + 1)), 25 + yy - 9, xx + hinyo + 15 + (15 * (q + 1)) + 25, 25 + yy - 9)
                            Else
                                If kyou = False Then
                                    g.DrawString(hata2.Substring(q, 1), fnt, Brushes.Black, xx + hinyo + 5 + (15 * q), 23 + yy - 12)

                                    g.DrawString(hata2.Substring(q, 1), fnt, Brushes.Black, xx + hinyo + 5 + (15 * q), 23 + yy - 12)

                                Else
                                    g.DrawString(hata2.Substring(q, 1), fnt, Brushes.Black, xx + hinyo + 5 + (15 * q), 23 + yy - 8)

                                End If
                            End If
                        Next q


                        siki = (hata2.Length * 13) + 5
                        g.DrawLine(pen1b, xx + hinyo + 5, 25 + yy - 12, xx + hinyo + siki + 13, 25 + yy - 12)

                        hinyo = hinyo + siki + 7 + 5
                        kabu = kabu + hata2.Length + 1
                    Else
                        ' Numerator at least as long: the numerator starts at the left edge and
                        ' the denominator moves right by hch, plus msum (2) when the numerator
                        ' holds a root; c (6) then widens both the bar and the advance.
                        hch = (hata1.Length - hata2.Length) * 7
                        iti3 = xx + hinyo + 5
                        c = 0
                        iti4 = 0
                        iti5 = 0
                        msum = 0
                        sum = 0
                        For p = 0 To hata1.Length - 1
                            If hata1.Substring(p, 1) = "√" Then
                                g.DrawString("√", fnt, Brushes.Black, iti3, yy - 12)
                                iti4 = iti3 + 15 + 5
                                iti3 = iti3 + 15 + 2
                                c = 6
                                msum = 2
                            ElseIf hata1.Substring(p, 1) = "Æ" Then
                                g.DrawString("+", fnt, Brushes.Black, iti3, yy - 14)
                                g.DrawString("-", fnt, Brushes.Black, iti3, yy - 4)
                                iti3 = iti3 + 15 - 1
                            ElseIf hata1.Substring(p, 1) = "^" Then
                                g.DrawString("2", fntt, Brushes.Black, iti3 + 4, yy - 12)
                                iti3 = iti3 + 15 - 5
                            Else
                                If hata1.Substring(p, 1) >= "a" And hata1.Substring(p, 1) <= "z" Then
                                    g.DrawString(hata1.Substring(p, 1), fntcc, Brushes.Black, iti3, yy - 12 - 5)
                                Else
                                    g.DrawString(hata1.Substring(p, 1), fnt, Brushes.Black, iti3, yy - 12)
                                End If
                                iti3 = iti3 + 15 - 1
                            End If
                            If c = 6 Then
                                If hata1.Substring(p, 1) = "+" Or hata1.Substring(p, 1) = "-" Then
                                    sum = iti3 + 5 - 15 + 1
                                End If
                            End If
                        Next p
                        ' iti4 is where the overline starts, just past the root sign, and iti5 the
                        ' end of the numerator. When a "+" or "-" followed the root, sum marks
                        ' where that sign starts and the line stops there. Example "√3+1": the
                        ' line runs from start + 20 to start + 36, over the 3 only.
                        If c = 6 Then  '√がある場合
                            iti5 = iti3 + 5
                            If iti5 > sum And sum > 0 Then  '全体の長さ(iti5)が符号の長さ(sum)より長く，かつ符号部分が左側にある場合
                                g.DrawLine(pen1b, iti4, yy - 11, sum, yy - 11)  'sumまでの長さで作る
                            Else                    'iti5の長さで作る
                                g.DrawLine(pen1b, iti4, yy - 11, iti5, yy - 11)
                            End If
                        End If

                        For q = 0 To hata2.Length - 1

                            If hata2.Substring(q, 1) >= "a" And hata2.Substring(q, 1) <= "z" Then
                                g.DrawString(hata2.Substring(q, 1), fntcc, Brushes.Black, xx + hinyo + 5 + hch + msum + (15 * q), 23 + yy - 12 - 5 + 2)
                            ElseIf hata2.Substring(q, 1) = "^" Then
                                g.DrawString("2", fntt, Brushes.Black, xx + hinyo + 5 + hch + msum + (15 * q), 23 + yy - 12 + 2)
                            ElseIf hata2.Substring(q, 1) = "ß" Then
                                g.DrawString("√", fnt, Brushes.Black, xx + hinyo + 5 + hch + msum + (15 * q), 23 + yy - 8)
                                kyou = True
                                g.DrawLine(pen1b, xx + hinyo + 15 + hch + msum + (15 * (q + 1)), 25 + yy - 9, xx + hinyo + 15 + hch + msum + (15 * (q + 1)) + 10, 25 + yy - 9)
                            ElseIf hata2.Substring(q, 1) = "á" Then
                                g.DrawString("√", fnt, Brushes.Black, xx + hinyo + 5 + hch + msum + (15 * q), 23 + yy - 8)
                                kyou = True
                                g.DrawLine(pen1b, xx + hinyo + 15 + hch + msum + (15 * (q + 1)), 25 + yy - 9, xx + hinyo + 15 + hch + msum + (15 * (q + 1)) + 25, 25 + yy - 9)
                            Else
                                If kyou = False Then
                                    g.DrawString(hata2.Substring(q, 1), fnt, Brushes.Black, xx + hinyo + 5 + hch + msum + (15 * q), 23 + yy - 12)
                                Else
                                    g.DrawString(hata2.Substring(q, 1), fnt, Brushes.Black, xx + hinyo + 5 + hch + msum + (15 * q), 23 + yy - 8)
                                End If
                            End If
                        Next q


                        ' The bar length follows the numerator. Example "12/3": siki is 2 * 14 + 5
                        ' = 33, the bar runs from +5 to +40, the denominator is shifted 7 px, and
                        ' the pen advances 33 + 7 + 5 + 0 - 5 = 40 px with kabu + 3.
                        siki = (hata1.Length * 14) + 5
                        g.DrawLine(pen1b, xx + hinyo + 5, 25 + yy - 12, xx + hinyo + siki + 7 + c, 25 + yy - 12)

                        hinyo = hinyo + siki + 7 + 5 + c - 5
                        kabu = kabu + hata1.Length + 1
                    End If
                End If
            Else
                g.DrawString(Microsoft.VisualBasic.Left(st, 1), fnt, Brushes.Black, xx + hinyo, yy)
                If Microsoft.VisualBasic.Left(st, 1).Length = LenB(Microsoft.VisualBasic.Left(st, 1)) Then
                    hinyo = hinyo + 14
                    kabu = kabu + 1
                Else
                    If Microsoft.VisualBasic.Left(st, 1) = "°" Then
                        hinyo = hinyo + 12
                    Else
                        hinyo = hinyo + 28
                    End If
                    kabu = kabu + 2
                End If
            End If

            ' Wrap check after each character. With su = 46, all-full-width text reaches hinyo
            ' 1260 > 1242 after 45 characters, while kabu is still 90, so the pixel test ends that
            ' line first.
            If kabu >= su * 2 Or hinyo > 27 * su Then
                ' If the next character is a Japanese or ASCII comma or full stop, it is drawn at
                ' the end of the current line, and both it and the current character are used up
                ' in this pass, so no line starts with that punctuation. The appended space keeps
                ' the remaining passes in range.
                If Mid(st, 2, 1) = "。" Or Mid(st, 2, 1) = "，" Or Mid(st, 2, 1) = "," Or Mid(st, 2, 1) = "｡" Then
                    g.DrawString(Mid(st, 2, 1), fnt, Brushes.Black, xx + hinyo, yy)
                    st = st & " "
                    st = st.Remove(0, 1)
                End If
                kabu = 0
                yy = yy + zyo
                hinyo = 0
            End If
            st = st.Remove(0, 1)
        Next lll

        ' Only the bracket tile is released here; the page canvas g stays in use for the next
        ' call.
        g5.Dispose()
        img5.Dispose()
    End Sub

    ''' <summary>
    ''' Shows the exercise controls, then gets a data set: on the first click (ft False) yobi reads
    ''' the file, and the handler stops there if that fails; on later clicks one of three random
    ''' patterns fills 100 records. It then parses data into da, finds kmax and kmin, writes the
    ''' task text and lays the records out as labels, 20 per row. Because ft is set at the end, only
    ''' the first click tries the file.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        For i = 5 To 11
            Controls("Button" & i).Show()
        Next
        PictureBox1.BackColor = Color.Honeydew
        PictureBox2.BackColor = Color.LightCyan
        PictureBox3.BackColor = Color.LavenderBlush
        PictureBox4.BackColor = Color.Beige
        For i = 4 To 18
            Controls("Label" & i).Show()
        Next
        For i = 1 To 4
            Controls("ComboBox" & i).Show()
        Next
        If ft = False Then
            yobi()
            If yobiok = False Then
                Exit Sub
            End If
        Else
            ' rnd.Next(a, b) excludes b, so every pattern draws its first 20 records from 10 to 30
            ' and narrows the later groups of 20; Case 1 and Case 2 share the first three groups
            ' and differ in the last 40 records.
            Select Case rnd.Next(0, 3)
                Case 0
                    For i = 1 To 20
                        data(i) = rnd.Next(10, 31)
                    Next
                    For i = 21 To 40
                        data(i) = rnd.Next(15, 26)
                    Next
                    For i = 41 To 60
                        data(i) = rnd.Next(15, 26)
                    Next
                    For i = 61 To 80
                        data(i) = rnd.Next(17, 25)
                    Next
                    For i = 81 To 100
                        data(i) = rnd.Next(17, 25)
                    Next

                Case 1
                    For i = 1 To 20
                        data(i) = rnd.Next(10, 31)
                    Next
                    For i = 21 To 40
                        data(i) = rnd.Next(10, 25)
                    Next
                    For i = 41 To 60
                        data(i) = rnd.Next(15, 31)
                    Next
                    For i = 61 To 80
                        data(i) = rnd.Next(15, 20)
                    Next
                    For i = 81 To 100
                        data(i) = rnd.Next(20, 25)
                    Next

                Case 2
                    For i = 1 To 20
                        data(i) = rnd.Next(10, 31)
                    Next
                    For i = 21 To 40
                        data(i) = rnd.Next(10, 25)
                    Next
                    For i = 41 To 60
                        data(i) = rnd.Next(15, 31)
                    Next
                    For i = 61 To 80
                        data(i) = rnd.Next(12, 17)
                    Next
                    For i = 81 To 100
                        data(i) = rnd.Next(23, 29)
                    Next
            End Select
            ' Random sets always get this title, 100 records and the unit m, replacing whatever
            ' the file set.
            taitol = "ソフトボール投げ"
            num = 100
            nums = num.ToString
            tani = "m"
        End If

        Dim yama, lab, sum, msum As Integer
        For i = 1 To num
            ' Integer.Parse throws on any record that is not a whole number, such as a blank field
            ' read from the file.
            da(i) = Integer.Parse(data(i))
        Next

        ' Max covers all 106 slots of da, not only 1 to num.
        kmax = da.Max
        ' The scan starts from 100, so only records below 100 can lower kmin; the random ranges
        ' stay within 10 to 30.
        kmin = 100

        For i = 1 To num
            If da(i) < kmin Then
                kmin = da(i)
            End If
        Next

        Label1.Text = "　資料は" & taitol & nums & "人の記録で，最大値は" & kmax.ToString & "m，最小値は" & kmin.ToString & "mである。"
        ' These two prompts name the layouts Button2 builds: dosubun3 uses start 6 and width 3,
        ' and dosubun2 uses start 7 and width 2.
        Label2.Text = "　階級の出だしを6m階級の幅3mで度数分布表とヒストグラムを作りなさい。"
        Label3.Text = "　階級の出だしを7m階級の幅2mで度数分布表とヒストグラムを作りなさい。"

        ' ReDim gives slots 0 to num; slot 0 is a plain label that AddRange also adds, and slots 1
        ' to num show the records.
        ReDim testlabel(num)
        testlabel(0) = New Label
        For i = 1 To testlabel.Length - 1
            testlabel(i) = New Label

            testlabel(i).Name = i.ToString
            testlabel(i).Text = data(i)
            testlabel(i).Size = New Size(30, 20)
            testlabel(i).Font = New Font("ＭＳ　ゴシック", 10)
            testlabel(i).TextAlign = ContentAlignment.MiddleCenter
            testlabel(i).BackColor = Color.Yellow
            testlabel(i).BorderStyle = BorderStyle.FixedSingle
            ' yama only changes on multiples of 20, so records 1 to 19 sit in row 0 at column i;
            ' at i = 20, yama becomes 1 and lab 0, and the branch below maps it back to column 20
            ' of row 0. Example i = 45: yama 2, lab 5, x = 5 * 34 + 30 = 200, y = 23 * 3 + 70 =
            ' 139.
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


        ' Only Button2 is offered next; Button3 and Button4 appear in turn from the Button2 and
        ' Button3 handlers.
        Button1.Hide()
        Button2.Show()

        ft = True
    End Sub

    ''' <summary>
    ''' dosubun3 runs first, then dosubun2. Both clear and draw on the same ga canvas, and each then
    ''' shows its own histogram form.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        dosubun3()
        dosubun2()
        Label2.Text = "下の表の，相対度数(小数第2位まで)，累積度数，累積相対度数(小数第2まで)を求めなさい。"
        Label1.Text = ""
        Label3.Text = ""
        Button2.Hide()
        Button3.Show()

    End Sub

    ''' <summary>
    ''' Builds the start-7, width-2 frequency table at x 400 (kaisi2 + 30) as a column of class
    ''' labels and a column of counts, then draws its histogram on ga and shows Form23. kaisuu =
    ''' (kmax - 7) / 2 + 2 is rounded when stored: kmax 30 gives 13.5, which rounds to the even 14,
    ''' so the classes run from 7 ～ 9 to 33 ～ 35.
    ''' </summary>
    Sub dosubun2()
        Dim a5(4) As Integer

        Dim msum As Integer
        Dim kaisi, baisuu, kaisuu, kaisi2 As Integer
        Dim lab, sum As Integer

        baisuu = 2
        kaisi = 7
        '幅
        kaisuu = kmax - kaisi
        kaisuu = kaisuu / baisuu + 2
        '個数
        Dim a3(kaisuu) As Integer
        kaisi2 = 370
        ' Each label array has slots 0 to kaisuu + 1 (header, one row per class, total), and slot
        ' k sits at y = 240 + 20 * k.
        ReDim kai2label(kaisuu + 1)
        msum = 0
        '-----------------------------------------
        kai2label(msum) = New Label

        kai2label(msum).Name = msum.ToString
        kai2label(msum).Text = "階　級(" & tani & ")"
        kai2label(msum).Size = New Size(80, 20)
        kai2label(msum).Font = New Font("ＭＳ　ゴシック", 8)
        kai2label(msum).TextAlign = ContentAlignment.MiddleCenter
        kai2label(msum).BackColor = Color.White
        kai2label(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        kai2label(msum).Location = New Point(kaisi2 + 30, (20 * lab) + 240)

        For msum = 1 To kaisuu
            kai2label(msum) = New Label

            kai2label(msum).Name = msum.ToString
            ' Class msum runs from kaisi + baisuu * (msum - 1) to kaisi + baisuu * msum, so msum 1
            ' shows "7 ～ 9".
            kai2label(msum).Text = (baisuu * msum) + kaisi - baisuu & " ～ " & (baisuu * msum) + kaisi
            kai2label(msum).Size = New Size(80, 20)
            kai2label(msum).Font = New Font("ＭＳ　ゴシック", 10)
            kai2label(msum).TextAlign = ContentAlignment.MiddleCenter
            kai2label(msum).BackColor = Color.White
            kai2label(msum).BorderStyle = BorderStyle.FixedSingle
            lab = msum
            kai2label(msum).Location = New Point(kaisi2 + 30, (20 * lab) + 240)

        Next
        msum = kaisuu + 1
        kai2label(msum) = New Label

        kai2label(msum).Name = msum.ToString
        kai2label(msum).Text = "合　　計"
        kai2label(msum).Size = New Size(80, 20)
        kai2label(msum).Font = New Font("ＭＳ　ゴシック", 8)
        kai2label(msum).TextAlign = ContentAlignment.MiddleCenter
        kai2label(msum).BackColor = Color.White
        kai2label(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        kai2label(msum).Location = New Point(kaisi2 + 30, (20 * lab) + 240)
        Me.Controls.AddRange(kai2label)
        '----------------------------------------
        For msum = 1 To kaisuu
            a3(msum) = 0
        Next
        For i = 1 To num
            For msum = 1 To kaisuu
                ' 2 * msum + 5 and 2 * msum + 7 are the label's bounds for start 7 and width 2,
                ' with the lower bound included and the upper excluded, so a record of 9 counts in
                ' 9 ～ 11. Records outside all classes are not counted, so the total row can be
                ' below num.
                If da(i) >= (baisuu * msum) + 5 And da(i) < (baisuu * msum) + 7 Then
                    a3(msum) = a3(msum) + 1
                End If
            Next
        Next
        ReDim d2label(kaisuu + 1)
        msum = 0
        '-----------------------------------------
        d2label(msum) = New Label

        d2label(msum).Name = msum.ToString
        d2label(msum).Text = "度 数"
        d2label(msum).Size = New Size(40, 20)
        d2label(msum).Font = New Font("ＭＳ　ゴシック", 8)
        d2label(msum).TextAlign = ContentAlignment.MiddleRight
        d2label(msum).BackColor = Color.White
        d2label(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        d2label(msum).Location = New Point(kaisi2 + 110, (20 * lab) + 240)

        For msum = 1 To kaisuu
            d2label(msum) = New Label

            d2label(msum).Name = msum.ToString
            d2label(msum).Text = a3(msum).ToString
            d2label(msum).Size = New Size(40, 20)
            d2label(msum).Font = New Font("ＭＳ　ゴシック", 10)
            d2label(msum).TextAlign = ContentAlignment.BottomRight
            d2label(msum).BackColor = Color.White
            d2label(msum).BorderStyle = BorderStyle.FixedSingle
            lab = msum
            d2label(msum).Location = New Point(kaisi2 + 110, (20 * lab) + 240)
        Next
        sum = 0
        For msum = 1 To kaisuu
            sum = sum + a3(msum)
        Next

        msum = kaisuu + 1
        d2label(msum) = New Label

        d2label(msum).Name = msum.ToString
        d2label(msum).Text = sum.ToString
        d2label(msum).Size = New Size(40, 20)
        d2label(msum).Font = New Font("ＭＳ　ゴシック", 10)
        d2label(msum).TextAlign = ContentAlignment.MiddleRight
        d2label(msum).BackColor = Color.White
        d2label(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        d2label(msum).Location = New Point(kaisi2 + 110, (20 * lab) + 240)
        Me.Controls.AddRange(d2label)
        '-----------------------------------------
        Dim hous, maxn, bai, kijyun As Integer
        ' hous is the bar width (400 px split into kaisuu + 2 slots), bai the pixels per record
        ' (300 px over maxn + 2, which leaves headroom above the tallest bar), and kijyun the left
        ' margin that centres kaisuu bars. Example kaisuu 14, maxn 20: hous 25, bai 14 (13.6
        ' rounded), kijyun 30.
        hous = 400 / (kaisuu + 2)
        maxn = 0
        For msum = 0 To kaisuu
            If a3(msum) > maxn Then
                maxn = a3(msum)
            End If
        Next
        bai = 300 / (maxn + 2)
        kijyun = (400 - (kaisuu * hous)) / 2 + 5


        ga.FillRectangle(Brushes.White, 0, 0, 500, 400)
        ga.DrawString("度数", fnt10, Brushes.Black, 10, 20)
        ga.DrawString("(" & tani & ")", fnt10, Brushes.Black, 460, 370)
        ' The label for slot i is the lower bound of class i, drawn under the left edge of bar i;
        ' slot kaisuu + 1 gives the upper bound of the last class.
        For i = 1 To kaisuu + 1
            ga.DrawString(((baisuu * i) + 5).ToString, fnt10, Brushes.Black, kijyun + (hous * i), 355)
        Next
        ' One grid line per count up to maxn + 1; the loop below labels every second one.
        For i = 1 To maxn + 1
            ga.DrawLine(pen2, 50, 350 - (i * bai), 450, 350 - (i * bai))
        Next

        For i = 2 To maxn + 1 Step 2
            ' Two-digit labels start 5 px further left so they end near the single-digit ones.
            If i.ToString.Length >= 2 Then
                ga.DrawString(i.ToString, fnt10, Brushes.Black, 30, 350 - (i * bai) - 5)
            Else
                ga.DrawString(i.ToString, fnt10, Brushes.Black, 35, 350 - (i * bai) - 5)
            End If
        Next
        ' Bar i starts at x = kijyun + i * hous + 5 and rises a3(i) * bai px from the baseline at
        ' y 350; bar 0 has height 0 because a3(0) is never counted.
        For i = 0 To kaisuu
            ga.FillRectangle(Brushes.LemonChiffon, kijyun + (i * hous) + 5, 350 - a3(i) * bai, hous, a3(i) * bai)
            ga.DrawRectangle(pen3, kijyun + (i * hous) + 5, 350 - a3(i) * bai, hous, a3(i) * bai)
        Next
        ' The 400 x 300 frame from 50, 50 has its bottom edge on the 350 px baseline.
        ga.DrawRectangle(pen1, 50, 50, 400, 300)
        Form23.Show()

    End Sub


    ''' <summary>
    ''' sourui3 and sourui2 use the same starts and widths as dosubun3 and dosubun2, and their
    ''' columns begin right after each table's count column, at x 150 and x 520.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Call Me.sourui3(6, 3, 40)
        Call Me.sourui2(7, 2, 410)
        Button4.Show()
        Button3.Hide()
    End Sub

    ''' <summary>
    ''' Same as dosubun2, but with start 6 and width 3, the table at x 30 and the histogram shown in
    ''' Form22. Example kmax 30: (30 - 6) / 3 + 2 = 10 classes, from 6 ～ 9 to 33 ～ 36.
    ''' </summary>
    Sub dosubun3()
        Dim kaisi, baisuu, kaisuu As Integer
        Dim lab, sum As Integer

        baisuu = 3
        kaisi = 6
        kaisuu = kmax - kaisi
        kaisuu = kaisuu / baisuu + 2
        Dim msum As Integer
        Dim a2(kaisuu) As Integer
        ReDim kai3label(kaisuu + 1)
        msum = 0
        '-----------------------------------------
        kai3label(msum) = New Label

        kai3label(msum).Name = msum.ToString
        kai3label(msum).Text = "階　級(" & tani & ")"
        kai3label(msum).Size = New Size(80, 20)
        kai3label(msum).Font = New Font("ＭＳ　ゴシック", 8)
        kai3label(msum).TextAlign = ContentAlignment.MiddleCenter
        kai3label(msum).BackColor = Color.White
        kai3label(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        kai3label(msum).Location = New Point(30, (20 * lab) + 240)

        For msum = 1 To kaisuu
            kai3label(msum) = New Label

            kai3label(msum).Name = msum.ToString
            kai3label(msum).Text = (baisuu * msum) + kaisi - baisuu & " ～ " & (baisuu * msum) + kaisi
            kai3label(msum).Size = New Size(80, 20)
            kai3label(msum).Font = New Font("ＭＳ　ゴシック", 10)
            kai3label(msum).TextAlign = ContentAlignment.MiddleCenter
            kai3label(msum).BackColor = Color.White
            kai3label(msum).BorderStyle = BorderStyle.FixedSingle
            lab = msum
            kai3label(msum).Location = New Point(30, (20 * lab) + 240)

        Next
        msum = kaisuu + 1
        kai3label(msum) = New Label

        kai3label(msum).Name = msum.ToString
        kai3label(msum).Text = "合　　計"
        kai3label(msum).Size = New Size(80, 20)
        kai3label(msum).Font = New Font("ＭＳ　ゴシック", 8)
        kai3label(msum).TextAlign = ContentAlignment.MiddleCenter
        kai3label(msum).BackColor = Color.White
        kai3label(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        kai3label(msum).Location = New Point(30, (20 * lab) + 240)
        Me.Controls.AddRange(kai3label)
        '----------------------------------------
        For msum = 1 To kaisuu
            a2(msum) = 0
        Next
        For i = 1 To num
            For msum = 1 To kaisuu
                ' The general form of the class bounds: lower bound baisuu * msum + kaisi - baisuu
                ' included, upper bound baisuu * msum + kaisi excluded.
                If da(i) >= (baisuu * msum) + kaisi - baisuu And da(i) < (baisuu * msum) + kaisi Then
                    a2(msum) = a2(msum) + 1
                End If
            Next
        Next
        ReDim d3label(kaisuu + 1)
        msum = 0
        '-----------------------------------------
        d3label(msum) = New Label

        d3label(msum).Name = msum.ToString
        d3label(msum).Text = "度 数"
        d3label(msum).Size = New Size(40, 20)
        d3label(msum).Font = New Font("ＭＳ　ゴシック", 8)
        d3label(msum).TextAlign = ContentAlignment.MiddleRight
        d3label(msum).BackColor = Color.White
        d3label(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        d3label(msum).Location = New Point(110, (20 * lab) + 240)

        For msum = 1 To kaisuu
            d3label(msum) = New Label

            d3label(msum).Name = msum.ToString
            d3label(msum).Text = a2(msum).ToString
            d3label(msum).Size = New Size(40, 20)
            d3label(msum).Font = New Font("ＭＳ　ゴシック", 10)
            d3label(msum).TextAlign = ContentAlignment.BottomRight
            d3label(msum).BackColor = Color.White
            d3label(msum).BorderStyle = BorderStyle.FixedSingle
            lab = msum
            d3label(msum).Location = New Point(110, (20 * lab) + 240)
        Next
        sum = 0
        For msum = 1 To kaisuu
            sum = sum + a2(msum)
        Next

        msum = kaisuu + 1
        d3label(msum) = New Label

        d3label(msum).Name = msum.ToString
        d3label(msum).Text = sum.ToString
        d3label(msum).Size = New Size(40, 20)
        d3label(msum).Font = New Font("ＭＳ　ゴシック", 10)
        d3label(msum).TextAlign = ContentAlignment.MiddleRight
        d3label(msum).BackColor = Color.White
        d3label(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        d3label(msum).Location = New Point(110, (20 * lab) + 240)
        Me.Controls.AddRange(d3label)
        '-----------------------------------------
        Dim hous, maxn, bai, kijyun As Integer
        hous = 400 / (kaisuu + 2)
        maxn = 0
        For msum = 0 To kaisuu
            If a2(msum) > maxn Then
                maxn = a2(msum)
            End If
        Next
        bai = 300 / (maxn + 2)
        kijyun = (400 - (kaisuu * hous)) / 2 + 5


        ga.FillRectangle(Brushes.White, 0, 0, 500, 400)
        ga.DrawString("度数", fnt10, Brushes.Black, 10, 20)
        ga.DrawString("(" & tani & ")", fnt10, Brushes.Black, 460, 370)
        For i = 1 To kaisuu + 1
            ga.DrawString(((baisuu * i) + kaisi - baisuu).ToString, fnt10, Brushes.Black, kijyun + (hous * i), 355)
        Next
        For i = 1 To maxn + 1
            ga.DrawLine(pen2, 50, 350 - (i * bai), 450, 350 - (i * bai))
        Next

        For i = 2 To maxn + 1 Step 2
            If i.ToString.Length >= 2 Then
                ga.DrawString(i.ToString, fnt10, Brushes.Black, 30, 350 - (i * bai) - 5)
            Else
                ga.DrawString(i.ToString, fnt10, Brushes.Black, 35, 350 - (i * bai) - 5)
            End If
        Next
        For i = 0 To kaisuu
            ga.FillRectangle(Brushes.LemonChiffon, kijyun + (i * hous) + 5, 350 - a2(i) * bai, hous, a2(i) * bai)
            ga.DrawRectangle(pen3, kijyun + (i * hous) + 5, 350 - a2(i) * bai, hous, a2(i) * bai)
        Next
        ga.DrawRectangle(pen1, 50, 50, 400, 300)
        Form22.Show()

    End Sub

    ''' <summary>
    ''' Removes what Buttons 1 to 3 added and returns the form to its loaded state. The class counts
    ''' are recomputed with the formulas used by the table and column routines, so each loop covers
    ''' slots 0 to kaisuu + 1; the sourui arrays exist here because only Button3 shows this button.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim i As Integer
        Dim kaisi, baisuu, kaisuu As Integer

        For i = 1 To num
            Me.Controls.Remove(testlabel(i))
        Next

        kaisi = 7
        baisuu = 2

        kaisuu = kmax - kaisi
        kaisuu = kaisuu / baisuu + 2

        ' These five arrays were all sized from start 7 and width 2; the loop further down clears
        ' the five sized from start 6 and width 3.
        For i = 0 To kaisuu + 1
            Me.Controls.Remove(autod2label(i))
            Me.Controls.Remove(autod3label(i))
            Me.Controls.Remove(autolabel(i))
            Me.Controls.Remove(kai2label(i))
            Me.Controls.Remove(d2label(i))
        Next

        kaisi = 6
        baisuu = 3

        kaisuu = kmax - kaisi
        kaisuu = kaisuu / baisuu + 2
        For i = 0 To kaisuu + 1
            Me.Controls.Remove(aud2label(i))
            Me.Controls.Remove(aud3label(i))
            Me.Controls.Remove(aulabel(i))
            Me.Controls.Remove(kai3label(i))
            Me.Controls.Remove(d3label(i))
        Next
        For i = 1 To 3
            Controls("Label" & i).Text = ""
        Next
        For i = 4 To 18

            Controls("Label" & i).Hide()
        Next
        For i = 1 To 4
            Controls("ComboBox" & i).Hide()
        Next
        PictureBox1.BackColor = Control.DefaultBackColor
        PictureBox2.BackColor = Control.DefaultBackColor
        PictureBox3.BackColor = Control.DefaultBackColor
        PictureBox4.BackColor = Control.DefaultBackColor
        ' Closing the histogram windows finishes the reset; since ft is already True, the next
        ' Button1 click generates random data.
        Form22.Close()
        Form23.Close()
        Button1.Show()
        For i = 4 To 11

            Controls("Button" & i).Hide()

        Next


    End Sub


    ''' <summary>
    ''' Adds three columns next to a frequency table: relative frequency, cumulative count and
    ''' cumulative relative frequency, at x syokix + 110, + 170 and + 230. Classes use the same
    ''' bounds as the tables; cnh holds running totals and csum the grand total.
    ''' </summary>
    Sub sourui2(kaisi As Integer, haba As Integer, syokix As Integer)
        Dim baisuu, kaisuu As Integer
        Dim lab As Integer

        baisuu = haba
        kaisuu = kmax - kaisi
        kaisuu = kaisuu / baisuu + 2
        Dim msum, ko, csum As Integer
        Dim a3(kaisuu) As Integer
        Dim cnh(kaisuu) As Integer
        ReDim autod2label(kaisuu + 1)


        msum = 0
        csum = 0
        For i = 1 To kaisuu
            a3(i) = 0
            cnh(i) = 0

        Next


        For i = 1 To num
            For msum = 1 To kaisuu
                If da(i) >= (baisuu * msum) + kaisi - haba Then
                    If da(i) < (baisuu * msum) + kaisi Then
                        a3(msum) = a3(msum) + 1
                    End If
                End If
            Next
        Next
        ' cnh(i) is the number of counted records in classes 1 to i, so cnh(kaisuu) equals csum.
        msum = 0
        For i = 1 To kaisuu
            msum = msum + a3(i)
            cnh(i) = msum
        Next
        csum = 0
        For i = 1 To kaisuu
            csum = csum + a3(i)
        Next
        '-----------------------------------------
        msum = 0
        autod2label(msum) = New Label

        autod2label(msum).Name = msum.ToString
        autod2label(msum).Text = "相対度数"
        autod2label(msum).Size = New Size(60, 20)
        autod2label(msum).Font = New Font("ＭＳ　ゴシック", 8)
        autod2label(msum).TextAlign = ContentAlignment.MiddleRight
        autod2label(msum).BackColor = Color.White
        autod2label(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        autod2label(msum).Location = New Point(syokix + 110, (20 * lab) + 240)

        For msum = 1 To kaisuu
            autod2label(msum) = New Label

            autod2label(msum).Name = msum.ToString

            ' ko is the relative frequency in thousandths, rounded when stored as an Integer: 1
            ' record of 30 gives 1000 / 30 = 33.3, stored as 33 and shown as 0.033.
            ko = (a3(msum) * 1000) / csum
            autod2label(msum).Text = "   " & (ko / 1000).ToString
            autod2label(msum).Size = New Size(60, 20)
            autod2label(msum).Font = New Font("ＭＳ　ゴシック", 10)
            autod2label(msum).TextAlign = ContentAlignment.MiddleLeft
            autod2label(msum).BackColor = Color.White
            autod2label(msum).BorderStyle = BorderStyle.FixedSingle
            lab = msum
            autod2label(msum).Location = New Point(syokix + 110, (20 * lab) + 240)
        Next
        msum = kaisuu + 1
        autod2label(msum) = New Label

        autod2label(msum).Name = msum.ToString

        ' The total row is fixed text, not the sum of the rounded values above it, which can
        ' differ from 1.
        autod2label(msum).Text = "   1"
        autod2label(msum).Size = New Size(60, 20)
        autod2label(msum).Font = New Font("ＭＳ　ゴシック", 10)
        autod2label(msum).TextAlign = ContentAlignment.MiddleLeft
        autod2label(msum).BackColor = Color.White
        autod2label(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        autod2label(msum).Location = New Point(syokix + 110, (20 * lab) + 240)
        Me.Controls.AddRange(autod2label)
        '----------------------------------------
        ReDim autolabel(kaisuu + 1)
        msum = 0
        '-----------------------------------------
        autolabel(msum) = New Label

        autolabel(msum).Name = msum.ToString
        autolabel(msum).Text = "累積度数"
        autolabel(msum).Size = New Size(60, 20)
        autolabel(msum).Font = New Font("ＭＳ　ゴシック", 8)
        autolabel(msum).TextAlign = ContentAlignment.MiddleRight
        autolabel(msum).BackColor = Color.White
        autolabel(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        autolabel(msum).Location = New Point(syokix + 110 + 60, (20 * lab) + 240)

        For msum = 1 To kaisuu
            autolabel(msum) = New Label

            autolabel(msum).Name = msum.ToString
            autolabel(msum).Text = cnh(msum).ToString
            autolabel(msum).Size = New Size(60, 20)
            autolabel(msum).Font = New Font("ＭＳ　ゴシック", 10)
            autolabel(msum).TextAlign = ContentAlignment.MiddleRight
            autolabel(msum).BackColor = Color.White
            autolabel(msum).BorderStyle = BorderStyle.FixedSingle
            lab = msum
            autolabel(msum).Location = New Point(syokix + 110 + 60, (20 * lab) + 240)
        Next
        msum = kaisuu + 1
        autolabel(msum) = New Label

        autolabel(msum).Name = msum.ToString
        autolabel(msum).Text = csum.ToString
        autolabel(msum).Size = New Size(60, 20)
        autolabel(msum).Font = New Font("ＭＳ　ゴシック", 10)
        autolabel(msum).TextAlign = ContentAlignment.MiddleRight
        autolabel(msum).BackColor = Color.White
        autolabel(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        autolabel(msum).Location = New Point(syokix + 110 + 60, (20 * lab) + 240)
        Me.Controls.AddRange(autolabel)
        '-----------------------------------------

        '----------------------------------------
        ReDim autod3label(kaisuu + 1)
        msum = 0
        '-----------------------------------------
        autod3label(msum) = New Label

        autod3label(msum).Name = msum.ToString
        autod3label(msum).Text = "累積相対度数"
        autod3label(msum).Size = New Size(85, 20)
        autod3label(msum).Font = New Font("ＭＳ　ゴシック", 8)
        autod3label(msum).TextAlign = ContentAlignment.MiddleRight
        autod3label(msum).BackColor = Color.White
        autod3label(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        autod3label(msum).Location = New Point(syokix + 110 + 120, (20 * lab) + 240)

        For msum = 1 To kaisuu
            autod3label(msum) = New Label

            autod3label(msum).Name = msum.ToString

            ' Cumulative relative frequency is kept to ten-thousandths: 10 of 30 gives 100000 / 30
            ' = 3333.3, stored as 3333 and shown as 0.3333. The last class always shows 1 because
            ' cnh(kaisuu) equals csum.
            ko = (cnh(msum) * 10000) / csum
            autod3label(msum).Text = "      " & (ko / 10000).ToString
            autod3label(msum).Size = New Size(85, 20)
            autod3label(msum).Font = New Font("ＭＳ　ゴシック", 10)
            autod3label(msum).TextAlign = ContentAlignment.MiddleLeft
            autod3label(msum).BackColor = Color.White
            autod3label(msum).BorderStyle = BorderStyle.FixedSingle
            lab = msum
            autod3label(msum).Location = New Point(syokix + 110 + 120, (20 * lab) + 240)
        Next
        csum = 0
        For i = 1 To kaisuu
            csum = csum + a3(i)
        Next
        msum = kaisuu + 1
        autod3label(msum) = New Label

        autod3label(msum).Name = msum.ToString

        autod3label(msum).Text = "      1"
        autod3label(msum).Size = New Size(85, 20)
        autod3label(msum).Font = New Font("ＭＳ　ゴシック", 10)
        autod3label(msum).TextAlign = ContentAlignment.MiddleLeft
        autod3label(msum).BackColor = Color.White
        autod3label(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        autod3label(msum).Location = New Point(syokix + 110 + 120, (20 * lab) + 240)

        Me.Controls.AddRange(autod3label)

    End Sub

    ''' <summary>
    ''' Brings Form3 up in front of this form.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Form3.Show()
        Form3.BringToFront()
    End Sub

    ''' <summary>
    ''' Builds a question sheet: heading, problem text, the record grid, then for parts (1) and (2)
    ''' a table and histogram frame whose start and width come from ComboBox1/2 and ComboBox3/4.
    ''' Dosugraph gets False for both flags, so counts and bars are left blank unless RadioButton1
    ''' is checked, which fills in the counts and total.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click


        ' img is one shared page, and every print handler clears all of it first and hands each
        ' window its own copy, so sheets never mix.
        g.FillRectangle(Brushes.White, 0, 0, 1300, 1935)
        ' su = 2 keeps the one-character heading on its own short line; the statement starts 30 px
        ' to the right and wraps at 46 full-width characters.
        gyou2(0, 0, "問", 2)

        ' Each "@m@" draws the unit as one 16 px run.
        gyou2(30, 0, "　下の資料は，ある中学校の" & nums & "人の生徒の" & taitol & "の記録である。記録の最大値は" & kmax.ToString & "@m@，最小値は" & kmin.ToString & "@m@であった。次の問いに答えなさい。", 46)
        ' One boxed value per record, 20 to a row, below the statement.
        For i = 1 To num
            Syoji(i, data(i).ToString)
        Next i
        Dim ka_s, ka_h As Integer

        Integer.TryParse(ComboBox1.Text, ka_s)
        ' TryParse leaves 0 for blank or non-numeric text, and FindStringExact returns -1 when the
        ' text matches no list entry, so such text or a value not offered, such as 4 as a start,
        ' is refused. Exiting here leaves img partly drawn and Form93 unchanged.
        If ComboBox1.FindStringExact(ComboBox1.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        Integer.TryParse(ComboBox2.Text, ka_h)
        If ComboBox2.FindStringExact(ComboBox2.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        gyou2(30, 400, "(1)", 5)
        Call Me.Dosugraph(200, 400, ka_s, ka_h, False, False)
        Integer.TryParse(ComboBox3.Text, ka_s)
        If ComboBox3.FindStringExact(ComboBox3.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        Integer.TryParse(ComboBox4.Text, ka_h)
        If ComboBox4.FindStringExact(ComboBox4.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        gyou2(30, 1150, "(2)", 5)
        Call Me.Dosugraph(200, 1150, ka_s, ka_h, False, False)

        ' The window is closed and shown again on every build, then given its own copy of the
        ' page.
        Form93.Close()
        Form93.Show()
        Form93.PictureBox1.Image = New Bitmap(img)
    End Sub

    ''' <summary>
    ''' Same flow as Button6, but Dosugraph gets True, True, so counts, the total and the bars are
    ''' drawn, and the page goes to Form94.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click


        g.FillRectangle(Brushes.White, 0, 0, 1300, 1935)
        gyou2(0, 0, "問", 2)

        gyou2(30, 0, "　下の資料は，ある中学校の" & nums & "人の生徒の" & taitol & "の記録である。記録の最大値は" & kmax.ToString & "@m@，最小値は" & kmin.ToString & "@m@であった。次の問いに答えなさい。", 46)
        For i = 1 To num
            Syoji(i, data(i).ToString)
        Next i
        Dim ka_s, ka_h As Integer

        Integer.TryParse(ComboBox1.Text, ka_s)
        If ComboBox1.FindStringExact(ComboBox1.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        Integer.TryParse(ComboBox2.Text, ka_h)
        If ComboBox2.FindStringExact(ComboBox2.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        gyou2(30, 400, "(1)", 5)
        Call Me.Dosugraph(200, 400, ka_s, ka_h, True, True)
        Integer.TryParse(ComboBox3.Text, ka_s)
        If ComboBox3.FindStringExact(ComboBox3.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If

        Integer.TryParse(ComboBox4.Text, ka_h)
        If ComboBox4.FindStringExact(ComboBox4.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        gyou2(30, 1150, "(2)", 5)
        Call Me.Dosugraph(200, 1150, ka_s, ka_h, True, True)

        Form94.Close()
        Form94.Show()
        Form94.PictureBox1.Image = New Bitmap(img)
    End Sub
    ''' <summary>
    ''' Draws record su as a 40 x 30 box holding its value, 20 boxes per row at 50 px steps (x 150
    ''' for su 1) and rows 50 px apart from y 130. One-character values start 9 px into the box,
    ''' longer ones 1 px. Example su = 27, "15": the box is at x 100 + 7 * 50 = 450, y 180. Values
    ''' of su above 100 draw nothing.
    ''' </summary>
    Sub Syoji(su As Integer, at As String)


        Select Case su
            Case 0 To 20
                g.DrawRectangle(pen1b, 100 + su * 50, 130, 40, 30)
                If at.Length < 2 Then
                    g.DrawString(at, fnt1, Brushes.Black, 100 + su * 50 + 9, 131)
                Else
                    g.DrawString(at, fnt1, Brushes.Black, 100 + su * 50 + 1, 131)
                End If
            Case 21 To 40
                g.DrawRectangle(pen1b, 100 + (su - 20) * 50, 130 + 50, 40, 30)
                If at.Length < 2 Then
                    g.DrawString(at, fnt1, Brushes.Black, 100 + (su - 20) * 50 + 9, 131 + 50)
                Else
                    g.DrawString(at, fnt1, Brushes.Black, 100 + (su - 20) * 50 + 1, 131 + 50)
                End If

            Case 41 To 60
                g.DrawRectangle(pen1b, 100 + (su - 40) * 50, 130 + 100, 40, 30)
                If at.Length < 2 Then
                    g.DrawString(at, fnt1, Brushes.Black, 100 + (su - 40) * 50 + 9, 131 + 100)
                Else
                    g.DrawString(at, fnt1, Brushes.Black, 100 + (su - 40) * 50 + 1, 131 + 100)
                End If

            Case 61 To 80
                g.DrawRectangle(pen1b, 100 + (su - 60) * 50, 130 + 150, 40, 30)
                If at.Length < 2 Then
                    g.DrawString(at, fnt1, Brushes.Black, 100 + (su - 60) * 50 + 9, 131 + 150)
                Else
                    g.DrawString(at, fnt1, Brushes.Black, 100 + (su - 60) * 50 + 1, 131 + 150)
                End If

            Case 81 To 100
                g.DrawRectangle(pen1b, 100 + (su - 80) * 50, 130 + 200, 40, 30)
                If at.Length < 2 Then
                    g.DrawString(at, fnt1, Brushes.Black, 100 + (su - 80) * 50 + 9, 131 + 200)
                Else
                    g.DrawString(at, fnt1, Brushes.Black, 100 + (su - 80) * 50 + 1, 131 + 200)
                End If

        End Select


    End Sub
    ''' <summary>
    ''' Draws one part with the full table: the statement, then class, count, relative frequency,
    ''' cumulative count and cumulative relative columns, 695 px wide at x 200 and 120 px below yy.
    ''' Counts are filled when RadioButton1 is checked or kotapri is True; the other three columns
    ''' and the relative total only when kotapri is True. xx is replaced by 200, so the passed value
    ''' has no effect.
    ''' </summary>
    Sub Ruiseki(xx As Integer, yy As Integer, kaisi As Integer, haba As Integer, kotapri As Boolean)
        Dim st, infi, suplu As String
        Dim onedit As Boolean

        onedit = False
        If RadioButton1.Checked = True Then
            onedit = True
        End If

        If onedit = True Then
            st = "　階級の出だしを" & kaisi.ToString & "@m@，階級の幅" & haba.ToString & "@m@にして下の表の相対度数(小数第3位まで)，累積度数，累積相対度数(小数第3位まで)を求めなさい。"
        Else
            st = "　階級の出だしを" & kaisi.ToString & "@m@，階級の幅" & haba.ToString & "@m@にして下の表の度数，相対度数(小数第3位まで)，累積度数，累積相対度数(小数第3位まで)を求めなさい。"

        End If

        ' The statement starts 70 px to the right and wraps at 44 full-width characters.
        gyou2(70, yy, st, 44)

        Dim kai, baisuu, kaisuu As Integer
        ' ruica has indices 0 to 20, so kaisuu must stay at most 20; with width 1 it passes 20
        ' once kmax is more than 18 above the start.
        Dim ruica(20) As Integer
        Dim sum, sum2, i, j, hous, maxn, bai, kijyun, suta, otatot As Integer
        baisuu = haba
        kaisuu = kmax - kaisi
        kaisuu = kaisuu / baisuu + 2
        For i = 1 To kaisuu
            ruica(i) = 0
        Next
        For j = 1 To num
            For kai = 1 To kaisuu
                If da(j) >= (baisuu * kai) + kaisi - baisuu Then
                    If da(j) < (baisuu * kai) + kaisi Then
                        ruica(kai) = ruica(kai) + 1
                    End If
                End If
            Next
        Next
        sum = 0
        For i = 1 To kaisuu
            sum = sum + ruica(i)
        Next
        hous = 500 / (kaisuu + 2)
        maxn = 0
        For i = 0 To kaisuu
            If ruica(i) > maxn Then
                maxn = ruica(i)
            End If
        Next
        bai = 400 / (maxn + 2)
        kijyun = (500 - (kaisuu * hous)) / 2 + 5
        xx = 200
        yy = yy + 120
        g.DrawLine(pen2b, 0 + xx, 0 + yy, 695 + xx, 0 + yy)
        g.DrawString("階級(m)", fnt1, Brushes.Black, 15 + xx, 8 + yy)
        g.DrawString("度数(人)", fnt1, Brushes.Black, 120 + xx, 8 + yy)
        g.DrawString("計", fnt1, Brushes.Black, 40 + xx, 95 + yy + 40 * (kaisuu - 2))

        g.DrawString("相対度数", fnt1, Brushes.Black, 230 + xx, 8 + yy)
        g.DrawString("累積度数(人)", fnt1, Brushes.Black, 355 + xx, 8 + yy)
        g.DrawString("累積相対度数", fnt1, Brushes.Black, 520 + xx, 8 + yy)

        g.DrawLine(pen2b, 0 + xx, 45 + yy, 695 + xx, 45 + yy)
        g.DrawString("以上　　　　未満", fnt10, Brushes.Black, xx + 10, 50 + yy)

        sum2 = 0
        otatot = 0
        ' Rows are drawn for classes 1 to kaisuu - 1; row kai sits at y 60 + 40 * kai, and the
        ' total row follows at 95 + 40 * (kaisuu - 2). Example start 6, width 3, kmax 30: kaisuu
        ' 10, rows 6 ～ 9 to 30 ～ 33, total row at +415. One-digit counts start at +162, longer
        ' ones at +155.
        For kai = 0 To kaisuu - 2

            If onedit = True Or kotapri = True Then
                If ruica(kai + 1).ToString.Length = 1 Then
                    g.DrawString(ruica(kai + 1).ToString, fnt, Brushes.Black, xx + 162, 60 + yy + 40 * kai)
                Else
                    g.DrawString(ruica(kai + 1).ToString, fnt, Brushes.Black, xx + 155, 60 + yy + 40 * kai)
                End If
            End If

        Next

        For kai = 0 To kaisuu - 2

            ' One-digit bounds are padded with spaces so the "～" lines up across rows.
            infi = (kaisi + haba * (kai + 0)).ToString
            If infi.Length = 1 Then
                infi = "  " & infi
            End If
            suplu = (kaisi + haba * (kai + 1)).ToString
            If suplu.Length = 1 Then
                suplu = " " & suplu
            End If
            g.DrawString(infi & "～" & suplu, fnt1, Brushes.Black, xx + 10, 60 + yy + 40 * kai)
            'tblB
            g.DrawLine(npen, 0 + xx, 90 + yy + 40 * kai, 695 + xx, 90 + yy + 40 * kai)
            ' suta is the class's relative frequency in thousandths, rounded when stored; sum2
            ' adds these rounded values for the note below. Example: three classes of 1 out of 3
            ' give 333 each and sum2 999, so the note reports 0.999.
            suta = (ruica(kai + 1) * 1000) / sum
            sum2 = sum2 + suta
            otatot = otatot + ruica(kai + 1)
            If kotapri = True Then

                ' A value that prints as one character ("0" or "1") gets ".00" appended; others
                ' print as they are, such as 0.07 or 0.333.
                If (suta / 1000).ToString.Length = 1 Then
                    g.DrawString((suta / 1000).ToString & ".00", fnt, Brushes.Black, xx + 255, 60 + yy + 40 * kai)
                Else
                    g.DrawString((suta / 1000).ToString, fnt, Brushes.Black, xx + 255, 60 + yy + 40 * kai)
                End If
                ' Cumulative counts of 1, 2 and 3 digits start at +425, +420 and +410 so their
                ' right edges roughly line up.
                If otatot.ToString.Length = 1 Then
                    g.DrawString(otatot.ToString, fnt, Brushes.Black, xx + 425, 60 + yy + 40 * kai)
                Else
                    If otatot.ToString.Length = 2 Then
                        g.DrawString(otatot.ToString, fnt, Brushes.Black, xx + 420, 60 + yy + 40 * kai)
                    Else
                        g.DrawString(otatot.ToString, fnt, Brushes.Black, xx + 410, 60 + yy + 40 * kai)
                    End If
                End If
                ' suta is reused for the cumulative relative frequency, in thousandths of the
                ' running total otatot.
                suta = (otatot * 1000) / sum
                If (suta / 1000).ToString.Length = 1 Then
                    g.DrawString((suta / 1000).ToString & ".00", fnt, Brushes.Black, xx + 575, 60 + yy + 40 * kai)
                Else
                    g.DrawString((suta / 1000).ToString, fnt, Brushes.Black, xx + 575, 60 + yy + 40 * kai)
                End If
            End If
        Next


        '上表線
        'プリントアウト対応
        If onedit = True Or kotapri = True Then
            g.DrawString(sum.ToString, fnt, Brushes.Black, 145 + xx, 95 + yy + 40 * (kaisuu - 2))
        End If
        If kotapri = True Then
            g.DrawString("1", fnt, Brushes.Black, 255 + xx, 95 + yy + 40 * (kaisuu - 2))
        End If
        ' The note appears whenever the rounded relative frequencies do not add to exactly 1000
        ' thousandths; it includes the actual total only when counts are being shown.
        If sum2 <> 1000 Then
            If onedit = True Or kotapri = True Then
                g.DrawString("※注意　相対度数の合計が四捨五入の関係で1にならず，合計" & (sum2 / 1000).ToString & "です。", fnts, Brushes.Black, xx, 95 + yy + 40 * (kaisuu - 1))
            Else
                g.DrawString("※注意　相対度数の合計が四捨五入の関係で1になりません。)", fnts, Brushes.Black, xx, 95 + yy + 40 * (kaisuu - 1))
            End If

        End If

        ' Thick lines close the last class row and the total row; the two thin diagonals cross out
        ' the total row's cumulative-count and cumulative-relative cells.
        g.DrawLine(pen2b, 0 + xx, 90 + yy + 40 * (kaisuu - 2), 695 + xx, 90 + yy + 40 * (kaisuu - 2))
        g.DrawLine(pen2b, 0 + xx, 90 + yy + 40 * (kaisuu - 1), 695 + xx, 90 + yy + 40 * (kaisuu - 1))
        g.DrawLine(pen1b, 515 + xx, 90 + yy + 40 * (kaisuu - 1), 695 + xx, 90 + yy + 40 * (kaisuu - 2))
        g.DrawLine(pen1b, 350 + xx, 90 + yy + 40 * (kaisuu - 1), 515 + xx, 90 + yy + 40 * (kaisuu - 2))

        ' Vertical lines at 0, 115, 225, 350, 515 and 695 px bound the five columns.
        g.DrawLine(pen2b, 0 + xx, 0 + yy, 0 + xx, 90 + yy + 40 * (kaisuu - 1)) '縦線左・階級
        'tblv

        g.DrawLine(pen2b, 115 + xx, 0 + yy, 115 + xx, 90 + yy + 40 * (kaisuu - 1))
        g.DrawLine(pen2b, 225 + xx, 0 + yy, 225 + xx, 90 + yy + 40 * (kaisuu - 1))
        g.DrawLine(pen2b, 350 + xx, 0 + yy, 350 + xx, 90 + yy + 40 * (kaisuu - 1))
        g.DrawLine(pen2b, 515 + xx, 0 + yy, 515 + xx, 90 + yy + 40 * (kaisuu - 1))
        g.DrawLine(pen2b, 695 + xx, 0 + yy, 695 + xx, 90 + yy + 40 * (kaisuu - 1)) '先

    End Sub
    ''' <summary>
    ''' Draws one part with a class and count table at x 200 and a histogram to its right at x 550,
    ''' both 70 px below the statement. allkota fills in the counts and bars, and kotapri adds the
    ''' total; RadioButton1 forces kotapri, fills in the counts and switches the statement to asking
    ''' only for the histogram. xx is replaced by 200.
    ''' </summary>
    Sub Dosugraph(xx As Integer, yy As Integer, kaisi As Integer, haba As Integer, kotapri As Boolean, allkota As Boolean)
        Dim st, infi, suplu As String

        If RadioButton1.Checked = True Then
            kotapri = True
        End If

        If allkota = True Or RadioButton1.Checked = True Then
            st = "　階級の出だしが" & kaisi.ToString & "@m@，階級の幅" & haba.ToString & "@m@のヒストグラムを作りなさい。"
        Else
            st = "　階級の出だしを" & kaisi.ToString & "@m@，階級の幅" & haba.ToString & "@m@にして度数分布表とヒストグラムを作りなさい。"
        End If

        gyou2(70, yy, st, 44)

        Dim kai, baisuu, kaisuu As Integer
        ' Same index range as in Ruiseki: kaisuu must stay at most 20.
        Dim ruica(20) As Integer
        Dim sum, j, hous, maxn, bai, kijyun As Integer
        baisuu = haba
        kaisuu = kmax - kaisi
        kaisuu = kaisuu / baisuu + 2
        For i = 1 To kaisuu
            ruica(i) = 0
        Next
        For j = 1 To num
            For kai = 1 To kaisuu
                If da(j) >= (baisuu * kai) + kaisi - baisuu Then
                    If da(j) < (baisuu * kai) + kaisi Then
                        ruica(kai) = ruica(kai) + 1
                    End If
                End If
            Next
        Next
        sum = 0
        For i = 1 To kaisuu
            sum = sum + ruica(i)
        Next
        ' hous splits 500 px into kaisuu + 2 slots, bai spreads maxn + 2 counts over 400 px, and
        ' kijyun centres kaisuu bars. Example kaisuu 10, maxn 25: hous 500 / 12 = 41.7, stored as
        ' 42; bai 400 / 27 = 14.8, stored as 15; kijyun (500 - 420) / 2 + 5 = 45.
        hous = 500 / (kaisuu + 2)
        maxn = 0
        For i = 0 To kaisuu
            If ruica(i) > maxn Then
                maxn = ruica(i)
            End If
        Next
        bai = 400 / (maxn + 2)
        kijyun = (500 - (kaisuu * hous)) / 2 + 5
        xx = 200
        yy = yy + 70
        g.DrawLine(pen2b, 0 + xx, 0 + yy, 220 + xx, 0 + yy)
        g.DrawString("階級(m)", fnt1, Brushes.Black, 15 + xx, 8 + yy)
        g.DrawString("度数(人)", fnt1, Brushes.Black, 115 + xx, 8 + yy)
        g.DrawString("計", fnt1, Brushes.Black, 40 + xx, 95 + yy + 40 * (kaisuu - 2))

        g.DrawLine(pen2b, 0 + xx, 45 + yy, 220 + xx, 45 + yy)
        g.DrawString("以上　　　　未満", fnt10, Brushes.Black, xx + 10, 50 + yy)
        ' As in Ruiseki, rows cover classes 1 to kaisuu - 1, 40 px apart.
        For kai = 0 To kaisuu - 2
            infi = (kaisi + haba * (kai + 0)).ToString
            If infi.Length = 1 Then
                infi = "  " & infi
            End If
            suplu = (kaisi + haba * (kai + 1)).ToString
            If suplu.Length = 1 Then
                suplu = " " & suplu
            End If
            g.DrawString(infi & "～" & suplu, fnt1, Brushes.Black, xx + 10, 60 + yy + 40 * kai)

            'tblB
            g.DrawLine(npen, 0 + xx, 90 + yy + 40 * kai, 220 + xx, 90 + yy + 40 * kai)
            If allkota = True Or RadioButton1.Checked = True Then
                If ruica(kai + 1).ToString.Length = 1 Then
                    g.DrawString(ruica(kai + 1).ToString, fnt, Brushes.Black, xx + 157, 60 + yy + 40 * kai)
                Else
                    g.DrawString(ruica(kai + 1).ToString, fnt, Brushes.Black, xx + 150, 60 + yy + 40 * kai)
                End If
            End If
        Next
        '上表線
        'プリントアウト対応
        If kotapri = True Then
            ' Totals are placed by width: 100 at +140, one digit at +154, any other at +147.
            If sum = 100 Then
                g.DrawString("100", fnt, Brushes.Black, 140 + xx, 95 + yy + 40 * (kaisuu - 2))
            Else
                If sum.ToString.Length = 1 Then
                    g.DrawString(sum.ToString, fnt, Brushes.Black, 154 + xx, 95 + yy + 40 * (kaisuu - 2))
                Else
                    g.DrawString(sum.ToString, fnt, Brushes.Black, 147 + xx, 95 + yy + 40 * (kaisuu - 2))

                End If
            End If

        End If
        g.DrawLine(pen2b, 0 + xx, 90 + yy + 40 * (kaisuu - 2), 220 + xx, 90 + yy + 40 * (kaisuu - 2))

        g.DrawLine(pen2b, 0 + xx, 90 + yy + 40 * (kaisuu - 1), 220 + xx, 90 + yy + 40 * (kaisuu - 1)) '上
        g.DrawLine(pen2b, 0 + xx, 0 + yy, 0 + xx, 90 + yy + 40 * (kaisuu - 1)) '縦線左・階級
        'tblv

        g.DrawLine(pen2b, 115 + xx, 0 + yy, 115 + xx, 90 + yy + 40 * (kaisuu - 1))
        g.DrawLine(pen2b, 220 + xx, 0 + yy, 220 + xx, 90 + yy + 40 * (kaisuu - 1)) '先

        '------------------------------------
        xx = xx + 350
        g.DrawString("度数", fnt10, Brushes.Black, 10 + xx, 20 + yy)
        g.DrawString("(" & tani & ")", fnt10, Brushes.Black, 560 + xx, 470 + yy)
        ' Each label is the lower bound of class i, placed under the left edge of bar i.
        For i = 1 To kaisuu + 1
            g.DrawString(((baisuu * i) + kaisi - baisuu).ToString, fnt10, Brushes.Black, kijyun + (hous * i) + xx, 455 + yy)
        Next
        For i = 1 To maxn + 1
            g.DrawLine(pen2, 50 + xx, 450 - (i * bai) + yy, 550 + xx, 450 - (i * bai) + yy)
        Next

        For i = 2 To maxn + 1 Step 2
            If i.ToString.Length >= 2 Then
                g.DrawString(i.ToString, fnt10, Brushes.Black, 30 + xx, 450 - (i * bai) - 5 + yy)
            Else
                g.DrawString(i.ToString, fnt10, Brushes.Black, 35 + xx, 450 - (i * bai) - 5 + yy)
            End If
        Next
        ' A small tick marks each bar's right edge on the baseline even when the bars are left
        ' out, so students can draw them; bars are filled only when allkota is True, and bar 0 is
        ' always empty.
        For i = 0 To kaisuu
            g.DrawLine(pen2, kijyun + ((i + 1) * hous) + 5 + xx, 450 + yy - 2, kijyun + ((i + 1) * hous) + 5 + xx, 450 + yy + 2)

            If allkota = True Then
                g.FillRectangle(Brushes.LemonChiffon, kijyun + (i * hous) + 5 + xx, 450 - ruica(i) * bai + yy, hous, ruica(i) * bai)
                g.DrawRectangle(pen3, kijyun + (i * hous) + 5 + xx, 450 - ruica(i) * bai + yy, hous, ruica(i) * bai)
            End If

        Next
        g.DrawRectangle(pen1, 50 + xx, 50 + yy, 500, 400)

    End Sub

    ''' <summary>
    ''' Question sheet with the full table for both parts: Ruiseki gets False, and the page goes to
    ''' Form93.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click


        g.FillRectangle(Brushes.White, 0, 0, 1300, 1935)
        gyou2(0, 0, "問", 2)

        gyou2(30, 0, "　下の資料は，ある中学校の" & nums & "人の生徒の" & taitol & "の記録である。記録の最大値は" & kmax.ToString & "@m@，最小値は" & kmin.ToString & "@m@であった。次の問いに答えなさい。", 46)
        For i = 1 To num
            Syoji(i, data(i).ToString)
        Next i
        Dim ka_s, ka_h As Integer

        Integer.TryParse(ComboBox1.Text, ka_s)
        If ComboBox1.FindStringExact(ComboBox1.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        Integer.TryParse(ComboBox2.Text, ka_h)
        If ComboBox2.FindStringExact(ComboBox2.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        gyou2(30, 400, "(1)", 5)
        Call Me.Ruiseki(200, 400, ka_s, ka_h, False)
        Integer.TryParse(ComboBox3.Text, ka_s)
        If ComboBox3.FindStringExact(ComboBox3.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        Integer.TryParse(ComboBox4.Text, ka_h)
        If ComboBox4.FindStringExact(ComboBox4.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        gyou2(30, 1150, "(2)", 5)
        Call Me.Ruiseki(200, 1150, ka_s, ka_h, False)
        Form93.Close()
        Form93.Show()
        Form93.PictureBox1.Image = New Bitmap(img)
    End Sub

    ''' <summary>
    ''' Answer sheet for Button8's layout: Ruiseki gets True, so every column is filled in, and the
    ''' page goes to Form94.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click


        g.FillRectangle(Brushes.White, 0, 0, 1300, 1935)
        gyou2(0, 0, "問", 2)

        gyou2(30, 0, "　下の資料は，ある中学校の" & nums & "人の生徒の" & taitol & "の記録である。記録の最大値は" & kmax.ToString & "@m@，最小値は" & kmin.ToString & "@m@であった。次の問いに答えなさい。", 46)
        For i = 1 To num
            Syoji(i, data(i).ToString)
        Next i
        Dim ka_s, ka_h As Integer

        Integer.TryParse(ComboBox1.Text, ka_s)
        If ComboBox1.FindStringExact(ComboBox1.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        Integer.TryParse(ComboBox2.Text, ka_h)
        If ComboBox2.FindStringExact(ComboBox2.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        gyou2(30, 400, "(1)", 5)
        Call Me.Ruiseki(200, 400, ka_s, ka_h, True)
        Integer.TryParse(ComboBox3.Text, ka_s)
        If ComboBox3.FindStringExact(ComboBox3.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        Integer.TryParse(ComboBox4.Text, ka_h)
        If ComboBox4.FindStringExact(ComboBox4.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        gyou2(30, 1150, "(2)", 5)
        Call Me.Ruiseki(200, 1150, ka_s, ka_h, True)
        Form94.Close()
        Form94.Show()
        Form94.PictureBox1.Image = New Bitmap(img)
    End Sub

    ''' <summary>
    ''' Mixed question sheet: part (1) is a blank table and histogram from Dosugraph, part (2) the
    ''' full blank table from Ruiseki, shown in Form93.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click


        g.FillRectangle(Brushes.White, 0, 0, 1300, 1935)
        gyou2(0, 0, "問", 2)

        gyou2(30, 0, "　下の資料は，ある中学校の" & nums & "人の生徒の" & taitol & "の記録である。記録の最大値は" & kmax.ToString & "@m@，最小値は" & kmin.ToString & "@m@であった。次の問いに答えなさい。", 46)
        For i = 1 To num
            Syoji(i, data(i).ToString)
        Next i
        Dim ka_s, ka_h As Integer

        Integer.TryParse(ComboBox1.Text, ka_s)
        If ComboBox1.FindStringExact(ComboBox1.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        Integer.TryParse(ComboBox2.Text, ka_h)
        If ComboBox2.FindStringExact(ComboBox2.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        gyou2(30, 400, "(1)", 5)
        Call Me.Dosugraph(200, 400, ka_s, ka_h, False, False)
        Integer.TryParse(ComboBox3.Text, ka_s)
        If ComboBox3.FindStringExact(ComboBox3.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        Integer.TryParse(ComboBox4.Text, ka_h)
        If ComboBox4.FindStringExact(ComboBox4.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        gyou2(30, 1150, "(2)", 5)
        Call Me.Ruiseki(200, 1150, ka_s, ka_h, False)
        Form93.Close()
        Form93.Show()
        Form93.PictureBox1.Image = New Bitmap(img)
    End Sub

    ''' <summary>
    ''' Answer sheet for Button10's layout, with every flag True, shown in Form94.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click


        g.FillRectangle(Brushes.White, 0, 0, 1300, 1935)
        gyou2(0, 0, "問", 2)

        gyou2(30, 0, "　下の資料は，ある中学校の" & nums & "人の生徒の" & taitol & "の記録である。記録の最大値は" & kmax.ToString & "@m@，最小値は" & kmin.ToString & "@m@であった。次の問いに答えなさい。", 46)
        For i = 1 To num
            Syoji(i, data(i).ToString)
        Next i
        Dim ka_s, ka_h As Integer

        Integer.TryParse(ComboBox1.Text, ka_s)
        If ComboBox1.FindStringExact(ComboBox1.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        Integer.TryParse(ComboBox2.Text, ka_h)
        If ComboBox2.FindStringExact(ComboBox2.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        gyou2(30, 400, "(1)", 5)
        Call Me.Dosugraph(200, 400, ka_s, ka_h, True, True)
        Integer.TryParse(ComboBox3.Text, ka_s)
        If ComboBox3.FindStringExact(ComboBox3.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        Integer.TryParse(ComboBox4.Text, ka_h)
        If ComboBox4.FindStringExact(ComboBox4.Text) = -1 Then                  '入力値が条件外の場合
            MessageBox.Show("入力値がありません。" & vbCr & vbCr & "コンボボックスから選んで下さい")
            Exit Sub
        End If
        gyou2(30, 1150, "(2)", 5)
        Call Me.Ruiseki(200, 1150, ka_s, ka_h, True)
        Form94.Close()
        Form94.Show()
        Form94.PictureBox1.Image = New Bitmap(img)
    End Sub
    ''' <summary>
    ''' Same as sourui2, but fills the aud2label, aulabel and aud3label arrays; Button3 calls it
    ''' with start 6, width 3 and syokix 40, the values Button4 uses to clear them.
    ''' </summary>
    Sub sourui3(kaisi As Integer, haba As Integer, syokix As Integer)
        Dim baisuu, kaisuu As Integer
        Dim lab As Integer

        baisuu = haba
        kaisuu = kmax - kaisi
        kaisuu = kaisuu / baisuu + 2
        Dim msum, ko, csum As Integer
        Dim a3(kaisuu) As Integer
        Dim cnh(kaisuu) As Integer
        ReDim aud2label(kaisuu + 1)


        msum = 0
        csum = 0
        For i = 1 To kaisuu
            a3(i) = 0
            cnh(i) = 0

        Next


        For i = 1 To num
            For msum = 1 To kaisuu
                If da(i) >= (baisuu * msum) + kaisi - baisuu Then
                    If da(i) < (baisuu * msum) + kaisi Then
                        a3(msum) = a3(msum) + 1
                    End If
                End If
            Next
        Next
        msum = 0
        For i = 1 To kaisuu
            msum = msum + a3(i)
            cnh(i) = msum
        Next
        csum = 0
        For i = 1 To kaisuu
            csum = csum + a3(i)
        Next
        '-----------------------------------------
        msum = 0
        aud2label(msum) = New Label

        aud2label(msum).Name = msum.ToString
        aud2label(msum).Text = "相対度数"
        aud2label(msum).Size = New Size(60, 20)
        aud2label(msum).Font = New Font("ＭＳ　ゴシック", 8)
        aud2label(msum).TextAlign = ContentAlignment.MiddleRight
        aud2label(msum).BackColor = Color.White
        aud2label(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        aud2label(msum).Location = New Point(syokix + 110, (20 * lab) + 240)

        For msum = 1 To kaisuu
            aud2label(msum) = New Label

            aud2label(msum).Name = msum.ToString
            ko = (a3(msum) * 1000) / csum
            aud2label(msum).Text = "   " & (ko / 1000).ToString
            aud2label(msum).Size = New Size(60, 20)
            aud2label(msum).Font = New Font("ＭＳ　ゴシック", 10)
            aud2label(msum).TextAlign = ContentAlignment.MiddleLeft
            aud2label(msum).BackColor = Color.White
            aud2label(msum).BorderStyle = BorderStyle.FixedSingle
            lab = msum
            aud2label(msum).Location = New Point(syokix + 110, (20 * lab) + 240)
        Next
        msum = kaisuu + 1
        aud2label(msum) = New Label

        aud2label(msum).Name = msum.ToString

        aud2label(msum).Text = "   1"
        aud2label(msum).Size = New Size(60, 20)
        aud2label(msum).Font = New Font("ＭＳ　ゴシック", 10)
        aud2label(msum).TextAlign = ContentAlignment.MiddleLeft
        aud2label(msum).BackColor = Color.White
        aud2label(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        aud2label(msum).Location = New Point(syokix + 110, (20 * lab) + 240)
        Me.Controls.AddRange(aud2label)
        '----------------------------------------
        ReDim aulabel(kaisuu + 1)
        msum = 0
        '-----------------------------------------
        aulabel(msum) = New Label

        aulabel(msum).Name = msum.ToString
        aulabel(msum).Text = "累積度数"
        aulabel(msum).Size = New Size(60, 20)
        aulabel(msum).Font = New Font("ＭＳ　ゴシック", 8)
        aulabel(msum).TextAlign = ContentAlignment.MiddleRight
        aulabel(msum).BackColor = Color.White
        aulabel(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        aulabel(msum).Location = New Point(syokix + 110 + 60, (20 * lab) + 240)

        For msum = 1 To kaisuu
            aulabel(msum) = New Label

            aulabel(msum).Name = msum.ToString
            aulabel(msum).Text = cnh(msum).ToString
            aulabel(msum).Size = New Size(60, 20)
            aulabel(msum).Font = New Font("ＭＳ　ゴシック", 10)
            aulabel(msum).TextAlign = ContentAlignment.MiddleRight
            aulabel(msum).BackColor = Color.White
            aulabel(msum).BorderStyle = BorderStyle.FixedSingle
            lab = msum
            aulabel(msum).Location = New Point(syokix + 110 + 60, (20 * lab) + 240)
        Next
        msum = kaisuu + 1
        aulabel(msum) = New Label

        aulabel(msum).Name = msum.ToString
        aulabel(msum).Text = csum.ToString
        aulabel(msum).Size = New Size(60, 20)
        aulabel(msum).Font = New Font("ＭＳ　ゴシック", 10)
        aulabel(msum).TextAlign = ContentAlignment.MiddleRight
        aulabel(msum).BackColor = Color.White
        aulabel(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        aulabel(msum).Location = New Point(syokix + 110 + 60, (20 * lab) + 240)
        Me.Controls.AddRange(aulabel)
        '-----------------------------------------

        '----------------------------------------
        ReDim aud3label(kaisuu + 1)
        msum = 0
        '-----------------------------------------
        aud3label(msum) = New Label

        aud3label(msum).Name = msum.ToString
        aud3label(msum).Text = "累積相対度数"
        aud3label(msum).Size = New Size(85, 20)
        aud3label(msum).Font = New Font("ＭＳ　ゴシック", 8)
        aud3label(msum).TextAlign = ContentAlignment.MiddleRight
        aud3label(msum).BackColor = Color.White
        aud3label(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        aud3label(msum).Location = New Point(syokix + 110 + 120, (20 * lab) + 240)

        For msum = 1 To kaisuu
            aud3label(msum) = New Label

            aud3label(msum).Name = msum.ToString
            ko = (cnh(msum) * 10000) / csum
            aud3label(msum).Text = "      " & (ko / 10000).ToString
            aud3label(msum).Size = New Size(85, 20)
            aud3label(msum).Font = New Font("ＭＳ　ゴシック", 10)
            aud3label(msum).TextAlign = ContentAlignment.MiddleLeft
            aud3label(msum).BackColor = Color.White
            aud3label(msum).BorderStyle = BorderStyle.FixedSingle
            lab = msum
            aud3label(msum).Location = New Point(syokix + 110 + 120, (20 * lab) + 240)
        Next
        csum = 0
        For i = 1 To kaisuu
            csum = csum + a3(i)
        Next
        msum = kaisuu + 1
        aud3label(msum) = New Label

        aud3label(msum).Name = msum.ToString

        aud3label(msum).Text = "      1"
        aud3label(msum).Size = New Size(85, 20)
        aud3label(msum).Font = New Font("ＭＳ　ゴシック", 10)
        aud3label(msum).TextAlign = ContentAlignment.MiddleLeft
        aud3label(msum).BackColor = Color.White
        aud3label(msum).BorderStyle = BorderStyle.FixedSingle
        lab = msum
        aud3label(msum).Location = New Point(syokix + 110 + 120, (20 * lab) + 240)

        Me.Controls.AddRange(aud3label)

    End Sub
    ''' <summary>
    ''' Reads the first line of data\TEST5.txt as UTF-8: title, record count, unit, then the
    ''' records. The loop copies fields 3 to num + 2 into data(1) to data(num), so the line
    ''' needs at least num + 3 comma-separated fields. Fewer fields raise an exception, which the
    ''' Catch handles.
    ''' </summary>
    Sub yobi()
        Dim sr As System.IO.StreamReader = Nothing
        Dim filename As String
        ' GetFullPath resolves the relative folder against the process's current directory.
        filename = System.IO.Path.GetFullPath(".\data\")
        filename = filename & "TEST5.txt"


        Try
            ' ファイルを開く
            sr = New System.IO.StreamReader(filename, System.Text.Encoding.GetEncoding("utf-8"))

            Dim val As Integer
            ' This local String array shadows the Integer field da inside yobi; Button1 fills the
            ' field from data afterwards.
            Dim da() As String = sr.ReadLine.Split(","c)

            '　１行目：タイトル
            taitol = da(0)
            nums = da(1)
            ' numに数値変換して代入
            If Integer.TryParse(nums, val) Then
                ' A count that is not a number falls back to 105, the last index of data, so the
                ' line then needs 108 fields.
                num = val
            Else
                ' 変換失敗時の処理
                num = 105
            End If

            tani = da(2)

            For i = 3 To num + 2
                data(i - 2) = da(i)
            Next
            yobiok = True

        Catch ex As Exception
            'エラー時の処理
            MessageBox.Show(ex.Message, "呼込できませんでした。")
            ' Setting ft makes the next Button1 click generate random data instead of trying the
            ' file again.
            yobiok = False
            ft = True
        Finally
            ' ファイルを閉じる
            If sr IsNot Nothing Then
                sr.Close()
                sr.Dispose()
            End If

        End Try

    End Sub


    ''' <summary>
    ''' Hides every button except Button1, plus the extra labels and combo boxes, so each run starts
    ''' at Button1; ft False makes the first Button1 click read the file.
    ''' </summary>
    Private Sub Form21_Load(sender As Object, e As EventArgs) Handles Me.Load

        formnum = 24

        For i = 2 To 11

            Controls("Button" & i).Hide()

        Next
        For i = 1 To 3
            Controls("Label" & i).Text = ""
        Next
        For i = 1 To 4
            Controls("ComboBox" & i).Hide()
        Next
        For i = 4 To 18

            Controls("Label" & i).Hide()
        Next
        PictureBox1.BackColor = Control.DefaultBackColor
        PictureBox2.BackColor = Control.DefaultBackColor
        PictureBox3.BackColor = Control.DefaultBackColor
        PictureBox4.BackColor = Control.DefaultBackColor
        yobiok = True
        ft = False
    End Sub

    ''' <summary>
    ''' Closes the two histogram windows together with this form.
    ''' </summary>
    Private Sub Form21_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        Form22.Close()
        Form23.Close()
    End Sub
End Class
