' Generates a random set of test scores from 0 to 10 for a class of 10 to 40 people, shows them as
' labels and works out the statistics a student is asked for: frequencies, sorted order, range,
' mean, median, mode and quartiles. Button1 must run first. It fills kdata and testlabel and sets
' shokihandan1, which Button2 and Button3 check, and it leaves num holding the count that Button7
' and Button8 check. Each statistics step recounts the frequencies into ha from the label texts
' and rebuilds the sorted array jha with a counting pass. Answers go to the small canvas shown in
' PictureBox1, while Button7 and Button8 lay out a full question sheet, or a sheet with answers
' and histograms, on the large bitmap img through gyou2 and Syoji and hand a copy to another form.
' syoki undoes everything Button1 and Button2 added.
Option Explicit On
Imports System.Drawing.Text

Public Class Form11
    ''' <summary>
    ''' Holds one Label per generated score. Slot 0 is created but gets no text or position, and
    ''' slots 1 to the chosen count carry the scores as text, which the counting loops later read
    ''' back.
    ''' </summary>
    Public testlabel() As Label
    ''' <summary>
    ''' Numbered cyan labels that Button2 stacks by score to form a label histogram; they are built
    ''' once per data set, guarded by shokihandan3.
    ''' </summary>
    Public tlabel() As Label
    Dim rnd As New Random
    ''' <summary>
    ''' Frequency of each score, indexed by the score 0 to 10. Slots 11 to 13 are never counted
    ''' into, so they stay zero; the class-width-2 histogram reads slot 11 when pairing 10 with 11,
    ''' and ha.Max scans all fourteen slots.
    ''' </summary>
    Public ha(13) As Integer
    ''' <summary>
    ''' Copy of the score count, set alongside num whenever the statistics are computed.
    ''' </summary>
    Public dototal As Integer
    ''' <summary>
    ''' Bitmap and Graphics written to only by kakko; gkakko and gyou2 declare locals with the same
    ''' names and leave these untouched.
    ''' </summary>
    Dim img3 As New Bitmap(300, 600)
    Dim g3 As Graphics = Graphics.FromImage(img3)
    Dim fntcm As New Font("Times New Roman", 23)
    Dim fnts As New Font("ＭＳ Ｐ明朝", 16)
    Dim fntn As New Font("ＭＳ 明朝", 20)
    Dim fnt As New Font("ＭＳ 明朝", 20, FontStyle.Bold)
    Dim fnti As New Font("ＭＳ 明朝", 20, FontStyle.Italic)
    Dim fntc As New Font("Times New Roman", 26)
    Dim fntcc As New Font("Times New Roman", 22, FontStyle.Italic)
    Dim fntg As New Font("ＭＳ 明朝", 16)
    Dim fntgi As New Font("ＭＳ 明朝", 16, FontStyle.Italic)
    Dim fntge As New Font("Times New Roman", 16, FontStyle.Italic)
    Dim fnt1 As New Font("ＭＳ Ｐゴシック", 20)
    Dim fntt As New Font("ＭＳ Ｐゴシック", 12)
    Dim fnte As New Font("Times New Roman", 32, FontStyle.Italic)
    Dim pen1b As New Pen(Color.Black, 1)
    Dim pen2b As New Pen(Color.Black, 2)
    Dim pen3b As New Pen(Color.Black, 3)
    Dim pen4b As New Pen(Color.Black, 4)
    Dim hpen As New Pen(Color.LightGray, 1)
    Dim npen As New Pen(Color.LightGray, 1)
    Dim pen1r As New Pen(Color.Red, 1)
    ''' <summary>
    ''' Scores in ascending order at indices 1 to the score count, rebuilt from ha before each use;
    ''' index 0 is never written. Median and quartile lookups index into it by position.
    ''' </summary>
    Dim jha(41) As Integer
    ''' <summary>
    ''' Raw scores in generation order at indices 1 to the count. Only the sums and Syoji read it;
    ''' the sorting works from the label texts instead.
    ''' </summary>
    Dim kdata(41) As Integer
    ''' <summary>
    ''' shokihandan1 is set once scores exist, shokihandan2 once they are counted, and shokihandan3
    ''' once tlabel has been built and added to the form; syoki clears all three.
    ''' </summary>
    Dim shokihandan1, shokihandan2, shokihandan3 As Boolean
    ''' <summary>
    ''' Score count taken from TextBox1, used to size testlabel.
    ''' </summary>
    Dim syoriti As Integer
    ''' <summary>
    ''' A 453 by 353 panel that Button3 writes the worked answers onto and PictureBox1 displays; gi
    ''' draws on it for the form's lifetime.
    ''' </summary>
    Dim canvas As New Bitmap(453, 353)
    Dim gi As Graphics = Graphics.FromImage(canvas)
    ''' <summary>
    ''' Full worksheet page of 1300 by 1935, cleared to white and redrawn by Button7 and Button8;
    ''' gyou2, gkakko and Syoji all draw on it through g.
    ''' </summary>
    Dim img As New Bitmap(1300, 1935)
    Dim g As Graphics = Graphics.FromImage(img)
    Dim fntmg As New Font("ＭＳ Ｐゴシック", 16, FontStyle.Bold)
    ''' <summary>
    ''' Validated score count. syoki resets it to 0, which makes Button7 and Button8 report that no
    ''' problem is shown.
    ''' </summary>
    Dim num As Integer

    ''' <summary>
    ''' Counts a string's bytes in Shift_JIS, where half-width characters take one byte and
    ''' full-width ones two. Comparing the result with Length tells gyou2 whether a character is
    ''' full-width: "A" gives 1, "あ" gives 2, and "aあ" gives 3 against a Length of 2.
    ''' </summary>
    Public Shared Function LenB(ByVal stTarget As String) As Integer
        Return System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(stTarget)
    End Function

    ''' <summary>
    ''' Returns the last iLength characters, or the whole string when iLength exceeds its length.
    ''' "abcde" with 2 gives "de", and with 9 gives "abcde". A negative length makes Substring
    ''' throw.
    ''' </summary>
    Public Shared Function sRight(ByVal stTarget As String, ByVal iLength As Integer) As String
        If iLength <= stTarget.Length Then
            Return stTarget.Substring(stTarget.Length - iLength)
        End If
        Return stTarget
    End Function

    ''' <summary>
    ''' Returns the first iLength characters, or the whole string when it is shorter. "abcde" with 2
    ''' gives "ab". A negative length makes Substring throw.
    ''' </summary>
    Public Shared Function sLeft(ByVal stTarget As String, ByVal iLength As Integer) As String
        If iLength <= stTarget.Length Then
            Return stTarget.Substring(0, iLength)
        End If
        Return stTarget
    End Function

    ''' <summary>
    ''' Draws a brace into a white 30 by 60 tile, then stretches the tile to a height of bai onto
    ''' the class-level img3, shifted 10 left and 13 up so the brace's corner lands near (xx, yy).
    ''' </summary>
    Public Sub kakko(ByVal xx As Integer, ByVal yy As Integer, ByVal bai As Integer)
        Dim img4 As New Bitmap(30, 60)
        Dim g4 As Graphics = Graphics.FromImage(img4)
        g4.FillRectangle(Brushes.White, 0, 0, 30, 60)
        g4.DrawString("{", fntc, Brushes.Black, 0, 0)
        g3.DrawImage(img4, xx - 10, yy - 13, 30, bai)
    End Sub

    ''' <summary>
    ''' Uses the same brace tile as kakko but stretches it onto the worksheet g. The local img3 and
    ''' g3 shadow the fields, so the field bitmap is not touched.
    ''' </summary>
    Public Sub gkakko(ByVal xx As Integer, ByVal yy As Integer, ByVal bai As Integer)
        Dim img3 As New Bitmap(30, 60)
        Dim g3 As Graphics = Graphics.FromImage(img3)
        g3.FillRectangle(Brushes.White, 0, 0, 30, 60)
        g3.DrawString("{", fntc, Brushes.Black, 0, 0)
        g.DrawImage(img3, xx - 10, yy - 13, 30, bai)
    End Sub

    ''' <summary>
    ''' Lays st onto the worksheet from (xx, yy) one character at a time, taking each from the front
    ''' of st. dx is the pixel advance along the current line and dxs counts width in half-width
    ''' units. After each character the line wraps 40 pixels down when dxs reaches twice su or dx
    ''' passes 27 times su. Some single characters act as markup for superscripts, tall brackets,
    ''' plus-minus, radicals and stacked fractions, and are never drawn themselves.
    ''' </summary>
    Sub gyou2(ByVal xx As Integer, ByVal yy As Integer, ByVal st As String, ByVal su As Integer)
        Dim dx, dxs, gyo, kk, ks, ksp, ky, kz, k6, ky2, kx, kr As Integer
        Dim kt1, kt2 As String
        Dim img3 As New Bitmap(50, 100)
        Dim g3 As Graphics = Graphics.FromImage(img3)
        ' ss lowers the later plain characters of a fraction's denominator by 4 pixels. It is set
        ' by "Þ" and by a radical inside a denominator, and cleared by "Ý".
        Dim ss As Boolean = False
        gyo = 40
        ' Shifts the text down 12 pixels, so a numerator or tall bracket drawn 12 above this
        ' baseline starts at the given y.
        yy = 12 + yy
        dx = 0
        dxs = 0
        Dim hmin, hmax As Integer
        ' The loop bound is fixed at the starting length, so each pass must leave a character at
        ' the front of st. The branches that consume several characters at once append spaces so
        ' st does not run empty before the last pass, when the trailing Remove would throw.
        For sr As Integer = 1 To st.Length
            If Strings.Left(st, 1) = "Þ" Then
                ss = True
            ElseIf Strings.Left(st, 1) = "Ý" Then
                ss = False
            ElseIf Strings.Left(st, 1) >= "a" And Strings.Left(st, sr) < "{" Then
                g.DrawString(Strings.Left(st, 1), fntcc, Brushes.Black, xx + dx, yy - 6 + 2)
                If Strings.Left(st, 1) = "m" Or Strings.Left(st, 1) = "w" Then
                    dx = dx + 22
                Else
                    dx = dx + 15
                End If
                dxs = dxs + 1
            ElseIf Strings.Left(st, 1) = "~" Then
                g.DrawString("3", fntt, Brushes.Black, xx + dx + 3, yy)
                dx = dx + 12
                dxs = dxs + 1
            ElseIf Strings.Left(st, 1) = "¡" Then
                g.DrawString("4", fntt, Brushes.Black, xx + dx + 3, yy)
                dx = dx + 12
                dxs = dxs + 1
            ElseIf Strings.Left(st, 1) = "Í" Then
                g3.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g3.DrawString("(", fnt, Brushes.Black, -7, 0)
                g.DrawImage(img3, (xx + dx) + 5, (yy - 12), 50, 200)
                dx = dx + 11
                dxs = dxs + 1
            ElseIf Strings.Left(st, 1) = "Ì" Then
                g3.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g3.DrawString(")", fnt, Brushes.Black, -4, 0)
                g.DrawImage(img3, (xx + dx) + 3, (yy - 12), 50, 200)
                dx = dx + 14 - 5 + 3
                dxs = dxs + 1
            ElseIf Strings.Left(st, 1) = "Ú" Then
                g3.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g3.DrawString("{", fnt, Brushes.Black, -7, 0)
                g.DrawImage(img3, (xx + dx) + 5, yy - 12, 50, 200)
                dx = dx + 11
                dxs = dxs + 1
            ElseIf Strings.Left(st, 1) = "Ù" Then
                g3.FillRectangle(Brushes.White, 0, 0, 50, 100)
                g3.DrawString("}", fnt, Brushes.Black, -4, 0)
                g.DrawImage(img3, (xx + dx) + 3, (yy - 12), 50, 200)
                dx = dx + 14 - 5 + 3
                dxs = dxs + 1
            ElseIf Strings.Left(st, 1) = "&" Then
                st = st.Remove(0, 1) & "   "
                ' kk is the position of the closing marker once the opening one is dropped.
                ' Without a closing marker IndexOf gives -1 and Strings.Left throws.
                kk = st.IndexOf("&")
                kt1 = Strings.Left(st, kk)
                kt2 = ""
                For i As Integer = 1 To kt1.Length + 2
                    kt2 = kt2 + " "
                Next i
                ' Leaves the closing marker at the front, where the Remove at the end of the pass
                ' drops it, and pads st with spaces for the characters consumed.
                st = st.Remove(0, kk) & kt2
                g.DrawString("√", fnt, Brushes.Black, xx + dx + 3, yy)
                g.DrawString(kt1, fnt, Brushes.Black, xx + dx + 3 + 19, yy)
                dx = dx + kt1.Length * 16 + 24
                dxs = dxs + kt1.Length + 1
                g.DrawLine(pen1b, xx + dx - kt1.Length * 16, yy + 1, xx + dx, yy + 1)
            ElseIf Strings.Left(st, 1) = "@" Then
                st = st.Remove(0, 1) & "   "
                kk = st.IndexOf("@")
                kt1 = Strings.Left(st, kk)
                kt2 = ""
                For i As Integer = 1 To kt1.Length + 2
                    kt2 = kt2 + " "
                Next i
                st = st.Remove(0, kk) & kt2
                g.DrawString(kt1, fnt, Brushes.Black, xx + dx + 3, yy)
                dx = dx + kt1.Length * 16
                dxs = dxs + kt1.Length
            ElseIf Strings.Left(st, 1) = "¢" Then
                st = st.Remove(0, 1) & "   "
                kk = st.IndexOf("¢")
                kt1 = Strings.Left(st, kk)
                kt2 = ""
                For i As Integer = 1 To kt1.Length + 2
                    kt2 = kt2 + " "
                Next i
                st = st.Remove(0, kk) & kt2
                g.DrawString(kt1, fnt, Brushes.Black, xx + dx + 3, yy)
                dx = dx + kt1.Length * 16
                dxs = dxs + kt1.Length
                g.DrawArc(pen1b, xx + dx - kt1.Length * 8 - 8, yy - 2, 24, 10, 185, 170)
            ElseIf Strings.Left(st, 1) = "£" Then
                st = st.Remove(0, 1) & "   "
                kk = st.IndexOf("£")
                kt1 = Strings.Left(st, kk)
                kt2 = ""
                For i As Integer = 1 To kt1.Length + 2
                    kt2 = kt2 + " "
                Next i
                st = st.Remove(0, kk) & kt2
                g.DrawString(kt1, fnti, Brushes.Black, xx + dx + 3, yy)
                If kt1.Length = LenB(kt1) Then
                    dx = dx + kt1.Length * 14
                    dxs = dxs + kt1.Length / 2
                Else
                    dx = dx + (LenB(kt1) - kt1.Length) * 32 + (kt1.Length - (LenB(kt1) - kt1.Length)) * 14
                    dxs = dxs + (LenB(kt1) - kt1.Length) + (kt1.Length - (LenB(kt1) - kt1.Length)) / 2
                End If
            ElseIf Strings.Left(st, 1) = "Æ" Then
                g.DrawString("+", fnt, Brushes.Black, xx + dx + 3, yy - 2)
                g.DrawString("-", fnt, Brushes.Black, xx + dx + 3, yy + 8)
                dx = dx + 17
                dxs = dxs + 1
            ElseIf Strings.Left(st, 1) = "^" Then
                g.DrawString("2", fntt, Brushes.Black, xx + dx + 3, yy)
                dx = dx + 12
                dxs = dxs + 1
            ElseIf Strings.Left(st, 1) = "Ò" Then
                g.DrawString("2", fntt, Brushes.Black, xx + dx + 3, yy - 12)
                dx = dx + 12
                dxs = dxs + 1
            ElseIf Strings.Left(st, 1) = "Ó" Then
                g.DrawString("3", fntt, Brushes.Black, xx + dx + 3, yy - 12)
                dx = dx + 12
                dxs = dxs + 1
            ElseIf Strings.Left(st, 1) = "#" Then  '通分
                st = st.Remove(0, 1) & "  "
                kk = st.IndexOf("/")
                kt1 = Strings.Left(st, kk)
                st = st.Remove(0, kk + 1) & "                   　  "
                kk = st.IndexOf("#")
                kt2 = Strings.Left(st, kk)
                st = st.Remove(0, kk) & "                    　 "
                dx = dx + 2
                ' The cases are checked in order, so "#0/1#" takes the zero case.
                If kt1 = "0" Then
                    g.DrawString("0", fnt, Brushes.Black, xx + dx, yy)
                    dx = dx + 15
                    dxs = dxs + 1
                ElseIf kt2 = "1" Then
                    g.DrawString(kt1, fnt, Brushes.Black, xx + dx, yy)
                    dx = dx + kt1.Length * 15
                    dxs = dxs + kt1.Length
                ElseIf kt1.Length < kt2.Length Then
                    ks = (kt2.Length - kt1.Length) * 7
                    ky = xx + dx + 5
                    kz = 0
                    k6 = 0
                    ky2 = 0
                    kx = 0
                    kr = 0
                    For i As Integer = 0 To kt1.Length - 1
                        ' A √ in the numerator starts an overline. hmin keeps the x just past the
                        ' sign, and hmax the number of characters from the √ to the end of the
                        ' numerator; together they set where the bar is drawn below.
                        If kt1.Substring(i, 1) = "√" Then
                            g.DrawString("√", fnt, Brushes.Black, ky + ks, yy - 12)
                            k6 = ky + 15 + 5
                            ky = ky + 15 + 2
                            kz = 6
                            kr = 2
                            hmin = ky
                            hmax = kt1.Length - kt1.IndexOf("√")
                        ElseIf kt1.Substring(i, 1) = "Æ" Then
                            g.DrawString("+", fnt, Brushes.Black, ky + ks, yy - 14)
                            g.DrawString("-", fnt, Brushes.Black, ky + ks, yy - 4)
                            ky = ky + 14
                        ElseIf kt1.Substring(i, 1) = "^" Then
                            g.DrawString("2", fntt, Brushes.Black, ky + ks + 4, yy - 12)
                            ky = ky + 10
                        Else
                            If kt1.Substring(i, 1) >= "a" And kt1.Substring(i, 1) <= "z" Then
                                g.DrawString(kt1.Substring(i, 1), fntcc, Brushes.Black, ky + ks, yy - 12 - 5 + 2)
                            Else
                                g.DrawString(kt1.Substring(i, 1), fnt, Brushes.Black, ky + ks, yy - 12)
                            End If
                            ky = ky + 14
                        End If
                        ' kz = 6 marks that a radical has been seen. kx then records the x just
                        ' before a following + or -, which the longer-numerator branch uses to end
                        ' the overline there.
                        If kz = 6 Then
                            If kt1.Substring(i, 1) = "+" Or kt1.Substring(i, 1) = "-" Then
                                kx = ky + 5 - 14
                            End If
                        End If
                    Next
                    ' The overline starts after the sign and runs 15 pixels per character from the
                    ' √ onward, less 7.
                    If kt1.IndexOf("√") >= 0 Then
                        g.DrawLine(pen1b, hmin + ks, yy - 11, hmin + ks + 15 * hmax - 7, yy - 11)
                    End If

                    ' Denominator characters sit 15 pixels apart from the fraction's left edge.
                    ' "ß" and "á" draw a radical with a 10- or 25-pixel overline and set ss, which
                    ' lowers the denominator's later plain characters.
                    For i As Integer = 0 To kt2.Length - 1
                        If kt2.Substring(i, 1) >= "a" And kt2.Substring(i, 1) <= "z" Then
                            g.DrawString(kt2.Substring(i, 1), fntcc, Brushes.Black, xx + dx + 5 + 15 * i, 23 + yy - 12 - 5 + 2)
                        ElseIf kt2.Substring(i, 1) = "^" Then
                            g.DrawString("2", fntt, Brushes.Black, xx + dx + 5 + 15 * i, 23 + yy - 12 + 2)
                        ElseIf kt2.Substring(i, 1) = "ß" Then
                            g.DrawString("√", fnt, Brushes.Black, xx + dx + 5 + 15 * i, 23 + yy - 8)
                            ss = True
                            g.DrawLine(pen1b, xx + dx + 15 + 15 * (i + 1), 25 + yy - 9, xx + dx + 15 + 15 * (i + 1) + 10, 25 + yy - 9)
                        ElseIf kt2.Substring(i, 1) = "á" Then
                            g.DrawString("√", fnt, Brushes.Black, xx + dx + 5 + 15 * i, 23 + yy - 8)
                            ss = True
                            g.DrawLine(pen1b, xx + dx + 15 + 15 * (i + 1), 25 + yy - 9, xx + dx + 15 + 15 * (i + 1) + 25, 25 + yy - 9)
                        Else
                            If Not ss Then
                                g.DrawString(kt2.Substring(i, 1), fnt, Brushes.Black, xx + dx + 5 + 15 * i, 23 + yy - 12)
                                g.DrawString(kt2.Substring(i, 1), fnt, Brushes.Black, xx + dx + 5 + 15 * i, 23 + yy - 12)
                            Else
                                g.DrawString(kt2.Substring(i, 1), fnt, Brushes.Black, xx + dx + 5 + 15 * i, 23 + yy - 8)
                            End If
                        End If
                    Next i
                    ' Here the bar length comes from the denominator. For "12", ksp is 31, the bar
                    ' runs from 5 to 44 pixels past the fraction's start, and dx advances 43.
                    ksp = kt2.Length * 13 + 5
                    g.DrawLine(pen1b, xx + dx + 5, 25 + yy - 12, xx + dx + ksp + 13, 25 + yy - 12)
                    dx = dx + ksp + 7 + 5
                    dxs = dxs + kt2.Length + 1
                Else
                    ' When the numerator is at least as long as the denominator, ks instead
                    ' centres the denominator under it, and kr adds 2 pixels when the numerator
                    ' holds a radical. "#3/4#" lands here with ks = 0.
                    ks = (kt1.Length - kt2.Length) * 7
                    ky = xx + dx + 5
                    kz = 0
                    k6 = 0
                    ky2 = 0
                    kx = 0
                    kr = 0
                    For i As Integer = 0 To kt1.Length - 1
                        If kt1.Substring(i, 1) = "√" Then
                            g.DrawString("√", fnt, Brushes.Black, ky, yy - 12)
                            k6 = ky + 15 + 5
                            ky = ky + 15 + 2
                            kz = 6
                            kr = 2
                        ElseIf kt1.Substring(i, 1) = "Æ" Then
                            g.DrawString("+", fnt, Brushes.Black, ky, yy - 14)
                            g.DrawString("-", fnt, Brushes.Black, ky, yy - 4)
                            ky = ky + 14
                        ElseIf kt1.Substring(i, 1) = "^" Then
                            g.DrawString("2", fntt, Brushes.Black, ky + 4, yy - 12)
                            ky = ky + 10
                        Else
                            If kt1.Substring(i, 1) >= "a" And kt1.Substring(i, 1) <= "z" Then
                                g.DrawString(kt1.Substring(i, 1), fntcc, Brushes.Black, ky, yy - 12 - 5)
                            Else
                                g.DrawString(kt1.Substring(i, 1), fnt, Brushes.Black, ky, yy - 12)
                            End If
                            ky = ky + 14
                        End If
                        If kz = 6 Then
                            If kt1.Substring(i, 1) = "+" Or kt1.Substring(i, 1) = "-" Then
                                kx = ky + 5 - 14
                            End If
                        End If
                    Next
                    ' The overline ends 5 pixels past the numerator, or at kx when a + or -
                    ' follows the root. For "√3+1" with ky starting at p, k6 is p+20, the "+" sets
                    ' kx to p+36 and ky2 is p+64, so only the "3" is overlined.
                    If kz = 6 Then
                        ky2 = ky + 5
                        If ky2 > kx And kx > 0 Then
                            g.DrawLine(pen1b, k6, yy - 11, kx, yy - 11)
                        Else
                            g.DrawLine(pen1b, k6, yy - 11, ky2, yy - 11)
                        End If
                    End If
                    For i As Integer = 0 To kt2.Length - 1
                        If kt2.Substring(i, 1) >= "a" And kt2.Substring(i, 1) <= "z" Then
                            g.DrawString(kt2.Substring(i, 1), fntcc, Brushes.Black, xx + dx + 5 + ks + kr + 15 * i, 23 + yy - 12 - 5 + 2)
                        ElseIf kt2.Substring(i, 1) = "^" Then
                            g.DrawString("2", fntt, Brushes.Black, xx + dx + 5 + ks + kr + 15 * i, 23 + yy - 12 + 2)
                        ElseIf kt2.Substring(i, 1) = "ß" Then
                            g.DrawString("√", fnt, Brushes.Black, xx + dx + 5 + ks + kr + 15 * i, 23 + yy - 8)
                            ss = True
                            g.DrawLine(pen1b, xx + dx + 15 + ks + kr + 15 * (i + 1), 25 + yy - 9, xx + dx + 15 + ks + kr + 15 * (i + 1) + 10, 25 + yy - 9)
                        ElseIf kt2.Substring(i, 1) = "á" Then
                            g.DrawString("√", fnt, Brushes.Black, xx + dx + 5 + ks + kr + 15 * i, 23 + yy - 8)
                            ss = True
                            g.DrawLine(pen1b, xx + dx + 15 + ks + kr + 15 * (i + 1), 25 + yy - 9, xx + dx + 15 + ks + kr + 15 * (i + 1) + 25, 25 + yy - 9)
                        Else
                            If Not ss Then
                                g.DrawString(kt2.Substring(i, 1), fnt, Brushes.Black, xx + dx + 5 + ks + kr + 15 * i, 23 + yy - 12)
                            Else
                                g.DrawString(kt2.Substring(i, 1), fnt, Brushes.Black, xx + dx + 5 + ks + kr + 15 * i, 23 + yy - 8)
                            End If
                        End If
                    Next i
                    ' Here the bar length comes from the numerator plus kz. For "12" without a
                    ' root, ksp is 33, the bar runs from 5 to 40 pixels past the fraction's start,
                    ' and dx advances 40; a root adds 6 to both.
                    ksp = kt1.Length * 14 + 5
                    g.DrawLine(pen1b, xx + dx + 5, 25 + yy - 12, xx + dx + ksp + 7 + kz, 25 + yy - 12)
                    dx = dx + ksp + 7 + 5 + kz - 5
                    dxs = dxs + kt1.Length + 1
                End If
            Else
                g.DrawString(Strings.Left(st, 1), fnt, Brushes.Black, xx + dx, yy)
                If Strings.Left(st, 1).Length = LenB(Strings.Left(st, 1)) Then
                    dx = dx + 14
                    dxs = dxs + 1
                Else
                    If Strings.Left(st, 1) = "°" Then
                        dx = dx + 12
                    Else
                        dx = dx + 28
                    End If
                    dxs = dxs + 2
                End If
            End If
            ' With su 46 a line holds 92 half-width units or about 1242 pixels. If the next
            ' character is a closing punctuation mark, it is drawn at the end of this line instead
            ' of opening the next. Appending a space and removing the current character here, then
            ' the Remove below, consumes both characters while keeping the pass count covered.
            If dxs >= su * 2 Or dx > 27 * su Then  '2015・4・16
                If Mid(st, 2, 1) = "。" Or Mid(st, 2, 1) = "，" Or Mid(st, 2, 1) = "," Or Mid(st, 2, 1) = "｡" Then
                    g.DrawString(Mid(st, 2, 1), fnt, Brushes.Black, xx + dx, yy)
                    st = st & " "
                    st = st.Remove(0, 1)
                End If
                dxs = 0
                yy = yy + gyo
                dx = 0
            End If
            ' Drops the character just handled so the next pass sees the next one.
            st = st.Remove(0, 1)
        Next sr
        g3.Dispose()
        img3.Dispose()
    End Sub
    ''' <summary>
    ''' Captures the form's client area, scales it to 75 percent, shows a copy in Form93 and prints
    ''' through a print dialog. memoryImage must stay valid while pd.Print runs, since the page
    ''' handler reads it, so it is disposed only afterwards.
    ''' </summary>
    Public Sub PrintForm(ByVal frm As Form)
        'フォームのコピーを作成する
        memoryImage = CaptureControl(frm)
        '印刷する用紙に合わせて、Bitmapのサイズを変更
        Dim stw As Integer = memoryImage.Width
        Dim sth As Integer = memoryImage.Height
        ' Multiplying by 0.75 gives a Double that is rounded when stored back into the Integer:
        ' 801 becomes 600.75 and then 601.
        stw = stw * 0.75
        sth = sth * 0.75
        Dim bmpImage As New Bitmap(stw, sth)
        Dim g As Graphics = Graphics.FromImage(bmpImage)
        g.DrawImage(memoryImage, 10, 10, stw, sth)
        g.Dispose()
        ' The full-size capture is no longer needed once it has been scaled into bmpImage.
        memoryImage.Dispose()
        '変更したものをmemoryImageに設定する
        memoryImage = bmpImage
        Form93.Show()
        ' Form93 keeps its own copy, since memoryImage is disposed below.
        Form93.PictureBox1.Image = New Bitmap(memoryImage)
        'PrintDocumentオブジェクトの作成
        Dim pd As New System.Drawing.Printing.PrintDocument()
        '印刷するときに呼び出されるイベントハンドラの追加
        AddHandler pd.PrintPage, AddressOf PrintDocument1_PrintPage
        'ダイアログボックス呼び出し
        Dim pdia As New System.Windows.Forms.PrintDialog()
        pdia.Document = pd
        ' Printing happens only when the dialog returns OK; cancelling prints nothing but still
        ' reaches the disposal below.
        If pdia.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            '印刷
            pd.Print()
        End If
        '後処理 ============
        'Bitmapの破棄
        memoryImage.Dispose()
    End Sub
    ''' <summary>
    ''' Copies the control's client area, as it currently appears on screen, into a new bitmap. It
    ''' does this with a GDI bit-block transfer between the control's device context and one for the
    ''' bitmap. The bitmap is created from the control's Graphics so its resolution matches, and
    ''' each GetHdc is paired with ReleaseHdc before its Graphics is disposed.
    ''' </summary>
    Public Function CaptureControl(ByVal ctrl As Control) As Bitmap


        Dim hdc1 As IntPtr, hdc2 As IntPtr 'デバイスコンテキストハンドル
        'コピー元のデバイスコンテキストを取得
        Dim g1 As Graphics = ctrl.CreateGraphics()
        'コピー先のデバイスコンテキストを取得
        Dim memoryImage As New Bitmap(ctrl.ClientRectangle.Width, ctrl.ClientRectangle.Height, g1)
        Dim g2 As Graphics = Graphics.FromImage(memoryImage)
        hdc1 = g1.GetHdc()
        hdc2 = g2.GetHdc()

        'ビットブロック転送
        BitBlt(hdc2, 0, 0, memoryImage.Width, memoryImage.Height, hdc1, 0, 0, SRCCOPY)
        'デバイスコンテキストの解放
        g1.ReleaseHdc(hdc1)
        g2.ReleaseHdc(hdc2)
        'リソースを解放する
        g2.Dispose()
        g1.Dispose()

        Return memoryImage
    End Function
    ''' <summary>
    ''' Draws the prepared image at the page's top-left corner. HasMorePages is left unset, so only
    ''' one page is printed.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        'Bitmapの表示
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub
    ''' <summary>
    ''' Shared between PrintForm, which sets and disposes it, and the PrintPage handler, which reads
    ''' it during printing.
    ''' </summary>
    Dim memoryImage As Bitmap
    ''' <summary>
    ''' Waits waittime milliseconds by polling timeGetTime while letting the message loop run. Other
    ''' events, including clicks on this form, can therefore be handled during the wait.
    ''' </summary>
    Private Sub Wait(ByVal waittime As Long)
        Dim sTime As Long = timeGetTime()
        While timeGetTime() - sTime < waittime
            Application.DoEvents()
        End While
    End Sub
    'Typical Declare statement
    Declare Function timeGetTime Lib "winmm.dll" Alias "timeGetTime" () As Long
    ''' <summary>
    ''' Raster operation code for BitBlt that copies the source pixels unchanged.
    ''' </summary>
    Const SRCCOPY As Integer = 13369376
    <System.Runtime.InteropServices.DllImport("gdi32.dll", EntryPoint:="BitBlt")> _
    Private Shared Function BitBlt(ByVal hdcDest As IntPtr, ByVal nXDest As Integer, _
            ByVal nYDest As Integer, ByVal nWidth As Integer, _
            ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, _
            ByVal nXSrc As Integer, ByVal nYSrc As Integer, _
            ByVal dwRop As Integer) As Boolean
    End Function
    ''' <summary>
    ''' Starts a new problem: clears the previous one through syoki, checks that the count is 10 to
    ''' 40, words the problem by tier and generates that many scores. Under 20 it asks for range,
    ''' mean and median; under 30 it adds the mode, with the mean to one decimal; 30 and over it
    ''' adds the first and third quartiles.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        syoki()
        Form12.Close()
        g.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        PictureBox1.Image = canvas
        If Int32.TryParse(TextBox1.Text, num) Then num = Int32.Parse(TextBox1.Text)
        ' Rejects empty text, values that overflow Int32 and anything outside 10 to 40, then
        ' clears the box and returns before any labels are made.
        If Not Int32.TryParse(TextBox1.Text, num) OrElse num < 10 Or 40 < num Then
            MessageBox.Show("入力値は，10以上，40以下にして下さい。")
            TextBox1.Text = ""
            Exit Sub
        End If
        If num < 20 Then
            Label16.Text = "下図は，" & TextBox1.Text & "人の得点を表している。範囲，平均値，中央値を求めなさい。"
        ElseIf num < 30 Then
            Label16.Text = "下図は，" & TextBox1.Text & "人分の得点を表している。範囲，平均値，中央値，最頻値を求めなさい。" & Chr(13) & "平均値は小数第1位まで求めなさい。"
        Else
            Label16.Text = "下図は，" & TextBox1.Text & "人分の得点を表している。範囲，平均値，中央値，最頻値を求めなさい。" & Chr(13) & "ただし，平均値は小数第1位まで，また，第１四分位数と第３四分位数を求めなさい。"
        End If

        Label15.Text = TextBox1.Text
        syoriti = TextBox1.Text
        TextBox1.Hide()
        Label15.Show()
        Dim test As Integer
        ' Gives syoriti + 1 slots. Slot 0 also gets a Label, which is added to the form with no
        ' text at its default location.
        ReDim testlabel(syoriti)
        testlabel(0) = New Label
        For test = 1 To testlabel.Length - 1
            testlabel(test) = New Label
            testlabel(test).Name = test.ToString
            ' Next excludes its upper bound, so the five ranges are 0–10, 1–9, 2–9, 2–8 and 3–7.
            ' Scores of 0 and 10 come only from the first range, each with a chance of 1/5 × 1/11
            ' = 1/55, while middle scores are reachable from all five, which clusters the data.
            Select Case rnd.Next(0, 5) ' (最小値 ～ 最大値-1)までの整数を乱数で生成
                Case 0
                    kdata(test) = rnd.Next(0, 11)
                    testlabel(test).Text = kdata(test).ToString
                Case 1
                    kdata(test) = rnd.Next(1, 10)
                    testlabel(test).Text = kdata(test).ToString
                Case 2
                    kdata(test) = rnd.Next(2, 10)
                    testlabel(test).Text = kdata(test).ToString
                Case 3
                    kdata(test) = rnd.Next(2, 9)
                    testlabel(test).Text = kdata(test).ToString
                Case 4
                    kdata(test) = rnd.Next(3, 8)
                    testlabel(test).Text = kdata(test).ToString
            End Select
            testlabel(test).Size = New System.Drawing.Size(30, 20)
            testlabel(test).Font = New System.Drawing.Font("ＭＳ　ゴシック", 10)
            testlabel(test).TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            testlabel(test).BackColor = System.Drawing.Color.Yellow
            testlabel(test).BorderStyle = BorderStyle.FixedSingle
            ' Labels go 20 to a row. In VB a local declared without an initializer in a loop body
            ' keeps its value between passes, so tateichi stays at the row reached by the last
            ' multiple of 20. Score 20 gets tateichi 1 and nagasa 0, placing it at column 20 of
            ' row 0; score 21 goes to column 1 of row 1, and score 40 to column 20 of row 1.
            Dim tateichi As Integer
            If test Mod 20 = 0 Then
                tateichi = test / 20
            End If
            Dim nagasa As Integer = test - 20 * tateichi
            Dim yokoichi, tateichi2 As Integer
            If test Mod 20 = 0 Then
                yokoichi = nagasa + 20
                tateichi2 = tateichi - 1
            Else
                yokoichi = nagasa
                tateichi2 = tateichi
            End If
            ' Column c of row r lands at x = 34c + 5 and y = 23(r + 1) + 50, so score 1 sits at
            ' (39, 73) and score 21 at (39, 96).
            testlabel(test).Location = New Point(yokoichi * 34 + 5, 23 * (tateichi2 + 1) + 50)
        Next test
        Me.Controls.AddRange(testlabel)

        Button4.Show()
        ' Lets Button2 and Button3 run, and tells syoki that testlabel now holds labels to remove.
        shokihandan1 = True

    End Sub

    ''' <summary>
    ''' Counts how many times each score 0 to 10 occurs and writes the counts into Label20 to
    ''' Label30. On the first run for a data set, it also builds one numbered cyan label per score
    ''' and stacks them, one row per score, into a horizontal bar chart.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'ヒストグラム　度数を付加
        ''前処理
        For r As Integer = 0 To 10
            ' The labels are looked up by name, so the form must contain controls named Label20 to
            ' Label30.
            Me.Controls("Label" & (r + 20)).Text = "0"
            ha(r) = 0
        Next r
        If shokihandan1 Then
            For i As Integer = 0 To 11
                ha(i) = 0
            Next i
            For test As Integer = 1 To testlabel.Length - 1
                For n As Integer = 0 To 10
                    ' Scores are counted by matching each label's text against "0" to "10", so
                    ' each score lands in exactly one slot and the counts sum to the number of
                    ' labels.
                    If testlabel(test).Text = n.ToString Then
                        ha(n) = ha(n) + 1
                        Me.Controls("Label" & (n + 20)).Text = ha(n).ToString
                    End If
                Next n
            Next test
            shokihandan2 = True
            ' A repeated click only recounts; the labels already built stay in place.
            If shokihandan3 Then Exit Sub
            ReDim tlabel(testlabel.Length - 1)
            tlabel(0) = New Label
            For test As Integer = 1 To tlabel.Length - 1
                tlabel(test) = New Label
                tlabel(test).Name = test.ToString
                tlabel(test).Text = test.ToString
                tlabel(test).Size = New System.Drawing.Size(30, 20)
                tlabel(test).Font = New System.Drawing.Font("ＭＳ　ゴシック", 10)
                tlabel(test).TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                tlabel(test).BackColor = System.Drawing.Color.LightCyan
                tlabel(test).BorderStyle = BorderStyle.FixedSingle
            Next
            Me.Controls.AddRange(tlabel)
            Dim m, nn, p As Integer
            m = 1
            nn = 0
            p = 200
            ' Score s gets the row at y = 20s + 200, and its k-th label, counting from 0, goes to
            ' x = 30k + 90. m runs through 1 to the count because the counts sum to it. With ha(0)
            ' = 2, labels 1 and 2 sit at (90, 200) and (120, 200), and label 3 starts the row of
            ' the next score that occurs.
            For dosu As Integer = 0 To 10
                nn = 0
                p = 20 * dosu + 200
                For i As Integer = ha(dosu) To 1 Step -1
                    tlabel(m).Location = New Point(nn * 30 + 90, p)
                    m = m + 1
                    nn = nn + 1
                Next i
            Next dosu
            shokihandan3 = True
            ' Puts the picture box behind the new labels so it does not hide them.
            PictureBox1.SendToBack()
        End If

    End Sub

    ''' <summary>
    ''' Computes the statistics and writes the worked answers onto canvas. ha is recounted from the
    ''' label texts, and jha is filled by writing each score as often as it occurs, which sorts
    ''' without comparisons: ha(3) = 2 and ha(5) = 1 give 3, 3, 5.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Not shokihandan1 Then Exit Sub
        Dim ct As Integer
        Dim i As Integer
        For i = 0 To 11
            ha(i) = 0
        Next i
        For test As Integer = 1 To testlabel.Length - 1
            For n As Integer = 0 To 10
                If testlabel(test).Text = n.ToString Then
                    ha(n) = ha(n) + 1
                End If
            Next n
        Next test
        i = 1
        For r As Integer = 0 To 10
            ct = ha(r)
            Do While ct <> 0
                jha(i) = r
                i += 1
                ct = ct - 1
            Loop
        Next
        Dim st As String = ""
        For test As Integer = 1 To testlabel.Length - 1
            st = st & "," & jha(test)
        Next
        ' Drops the comma in front of the first value; there are always at least 10 scores at this
        ' point.
        st = st.Substring(1)
        Label17.Show()
        Label17.Text = "昇順    " & st

        Dim mx, mn, gokei, datot, total As Integer
        Dim hyou, hyoka, hyouk As Single
        Dim s1, s2, s3 As String
        ' The largest score is the last sorted one, and the smallest is the first score with a
        ' nonzero count.
        mx = jha(testlabel.Length - 1)
        For i = 0 To 10
            If ha(i) > 0 Then
                mn = i
                Exit For
            End If
        Next i
        num = testlabel.Length - 1
        dototal = num
        gokei = 0
        For i = 1 To num
            gokei = gokei + kdata(i)
        Next i
        ' For an even count the median is the mean of the two middle positions, so 12 scores use
        ' positions 6 and 7. For an odd count it is the middle position, so 15 scores use position
        ' 8. These positions divide evenly, so the Double index converts exactly.
        If num Mod 2 = 0 Then
            hyou = (jha(num / 2) + jha(num / 2 + 1)) / 2
        Else
            hyou = jha((num - 1) / 2 + 1)
        End If
        ' The Double quotient is rounded, so total holds ten times the mean rounded to one
        ' decimal. For example, gokei 187 and num 30 give 62.33, which becomes 62 and is shown as
        ' 6.2 by total / 10. Halves round up, so 30.5 becomes 31.
        total = Math.Round(gokei * 10 / num, MidpointRounding.AwayFromZero)
        s1 = ""
        ' Every score whose count equals the largest count is listed, so a tie gives a value such
        ' as "4,6".
        datot = ha.Max
        For i = 0 To 10
            If ha(i) = datot Then
                s1 = s1 & "," & i.ToString
            End If
        Next
        s1 = s1.Substring(1)
        ' The quartiles are the medians of the lower and upper halves, leaving out the overall
        ' median when the count is odd. For 30 scores they are positions 8 and 23; for 32, the
        ' means of 8 and 9 and of 24 and 25; for 33, the means of 8 and 9 and of 25 and 26; for
        ' 35, positions 9 and 27.
        Select Case num Mod 4
            Case 0
                hyoka = (jha(num / 4) + jha(num / 4 + 1)) / 2
                hyouk = (jha(num * 3 / 4) + jha(num * 3 / 4 + 1)) / 2
            Case 1
                hyoka = (jha((num - 1) / 4) + jha((num - 1) / 4 + 1)) / 2
                hyouk = (jha((num - 1) * 3 / 4 + 1) + jha((num - 1) * 3 / 4 + 2)) / 2
            Case 2
                hyoka = (jha((num - 2) / 4 + 1))
                hyouk = (jha((num - 2) * 3 / 4 + 2))
            Case 3
                hyoka = (jha((num - 3) / 4 + 1))
                hyouk = (jha((num - 3) * 3 / 4 + 3))
        End Select

        ' Black lines show the working and red lines the answers. The mode appears from 20 scores
        ' and the quartiles from 30, the same tiers Button1 uses to word the problem.
        gi.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        gi.DrawString("最大値は　" & mx.ToString & ",   最小値は　" & mn.ToString, fntmg, Brushes.Black, 10, 5)
        gi.DrawString("範囲=" & mx.ToString & "-" & mn.ToString & "=" & (mx - mn).ToString, fntmg, Brushes.Red, 80, 30)
        gi.DrawString("範囲は　" & (mx - mn).ToString, fntmg, Brushes.Red, 240, 30)
        gi.DrawString("得点合計は　" & gokei.ToString & ",   度数合計は　" & num.ToString, fntmg, Brushes.Black, 10, 60)
        ' The working shows the unrounded quotient, while the answer below shows total / 10, the
        ' mean to one decimal.
        gi.DrawString("平均値=" & gokei.ToString & "÷" & num.ToString & "=" & (gokei / num).ToString, fntmg, Brushes.Red, 80, 85)
        gi.DrawString("平均値は　" & (total / 10).ToString, fntmg, Brushes.Red, 240, 110)
        If num Mod 2 = 0 Then
            gi.DrawString("中央値は，度数合計が偶数だから，", fntmg, Brushes.Black, 10, 140)
            gi.DrawString((num / 2).ToString & "番目と" & (num / 2 + 1).ToString & "番目の間", fntmg, Brushes.Black, 30, 165)
            gi.DrawString("中央値は　" & hyou.ToString, fntmg, Brushes.Red, 240, 165)
        Else
            gi.DrawString("中央値は，度数合計が奇数だから，", fntmg, Brushes.Black, 10, 140)
            gi.DrawString(((num - 1) / 2 + 1).ToString & "番目", fntmg, Brushes.Black, 30, 165)
            gi.DrawString("中央値は" & hyou.ToString, fntmg, Brushes.Red, 240, 165)
        End If
        If num >= 20 Then
            gi.DrawString("最頻値は度数が最も多いところだから", fntmg, Brushes.Black, 10, 195)
            gi.DrawString("最頻値は　" & s1, fntmg, Brushes.Red, 240, 220)
        End If
        If num >= 30 Then
            gi.DrawString("度数合計を4でわると余りが　" & (num Mod 4).ToString & "だから", fntmg, Brushes.Black, 10, 250)
            s2 = ""
            s3 = ""
            Select Case num Mod 4
                Case 0
                    s2 = "第1四分位数は" & (num / 4).ToString & "番目と" & (num / 4 + 1) & "番目の間"
                    s3 = "第3四分位数は" & (num * 3 / 4).ToString & "番目と" & (num / 4 * 3 + 1).ToString & "番目の間"
                Case 1
                    s2 = "第1四分位数は" & ((num - 1) / 4).ToString & "番目と" & ((num - 1) / 4 + 1).ToString & "番目の間"
                    s3 = "第3四分位数は" & ((num - 1) * 3 / 4 + 1).ToString & "番目と" & ((num - 1) * 3 / 4 + 2).ToString & "番目の間"
                Case 2
                    s2 = "第1四分位数は" & ((num - 2) / 4 + 1).ToString & "番目"
                    s3 = "第3四分位数は" & ((num - 2) * 3 / 4 + 2).ToString & "番目"
                Case 3
                    s2 = "第1四分位数は" & ((num - 3) / 4 + 1).ToString & "番目"
                    s3 = "第3四分位数は" & ((num - 3) * 3 / 4 + 3).ToString & "番目"
            End Select
            gi.DrawString(s2, fntmg, Brushes.Black, 50, 275)
            gi.DrawString(s3, fntmg, Brushes.Black, 50, 300)
            gi.DrawString("第1四分位数は　" & hyoka.ToString, fntmg, Brushes.Red, 30, 325)
            gi.DrawString(",第3四分位数は　" & hyouk.ToString, fntmg, Brushes.Red, 220, 325)
        End If
        ' Shows the buttons that need computed statistics; syoki hides them again.
        Button5.Show()
        Button8.Show()
        PictureBox1.Image = canvas
    End Sub
    ''' <summary>
    ''' Returns the form to its input state. The flags decide which label arrays to remove from the
    ''' form, since testlabel and tlabel are Nothing before Button1 and Button2 first run. num
    ''' becomes 0, so Button7 and Button8 refuse to run until a new problem is generated.
    ''' </summary>
    Public Sub syoki()
        gi.FillRectangle(Brushes.White, 0, 0, PictureBox1.Width, PictureBox1.Height)
        PictureBox1.Image = canvas
        If shokihandan1 Then
            For test As Integer = 0 To testlabel.Length - 1
                Me.Controls.Remove(testlabel(test))
            Next test
        End If
        If shokihandan3 Then
            For test As Integer = 0 To tlabel.Length - 1
                Me.Controls.Remove(tlabel(test))
            Next test
        End If
        For n As Integer = 0 To 10
            Me.Controls("Label" & (n + 20)).Text = ""
            ha(n) = 0
        Next n
        num = 0
        shokihandan1 = False
        shokihandan2 = False
        shokihandan3 = False
        TextBox1.Show()
        Label15.Hide()
        Label16.Text = ""
        Button4.Hide()
        Label17.Hide()
        Button5.Hide()
        Button8.Hide()
        Form12.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        syoki()


    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Form12.Show()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Form2.Show()
        Form2.BringToFront()
    End Sub

    ''' <summary>
    ''' Builds the question sheet on img without answers. It holds the problem text, the boxed
    ''' scores, an empty frequency table, the three questions with blank answer headings and two
    ''' empty histogram grids. The finished page is copied into Form93.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Dim s1 As String = ""
        Dim haisen As Integer
        ' num is 0 after syoki and otherwise holds the validated count, so this refuses to run
        ' until Button1 has.
        If num < 10 Or 40 < num Then
            MessageBox.Show("問題が表示されていません。")
            Exit Sub
        End If
        g.FillRectangle(Brushes.White, 0, 0, img.Width, img.Height)
        '                gyou2(x座標, y座標, .Text, 1行の文字数ほぼ2倍)
        gyou2(0, 0, "問", 2)
        gyou2(30, 0, "　下図は，" & TextBox1.Text & "人の得点を表している。以下の問いに答えなさい。", 46)
        For i As Integer = 1 To num
            Syoji(i, kdata(i).ToString)
        Next i
        ' haisen is still 0 here, so this section starts at y = 200; the later sections use the
        ' same offsets as Button8.
        gyou2(30, 200 + haisen, "(1)", 5)
        s1 = "　表のそれぞれの数字の度数を答えなさい。"
        gyou2(70, 200 + haisen, s1, 44)
        ' Thirteen vertical rules 50 pixels apart, from x = 150 to 750, make a header column and
        ' eleven columns for scores 0 to 10.
        For i As Integer = 0 To 12
            g.DrawLine(pen1b, 150 + i * 50, 270, 150 + i * 50, 350)
        Next i
        g.DrawLine(pen1b, 150, 270, 750, 270)
        g.DrawLine(pen1b, 150, 300, 750, 300)
        g.DrawLine(pen1b, 150, 350, 750, 350)
        For i As Integer = 0 To 9
            g.DrawString(i.ToString, fntmg, Brushes.Black, 150 + (i + 1) * 50 + 15, 275)
        Next i
        g.DrawString("10", fntmg, Brushes.Black, 150 + (10 + 1) * 50 + 10, 275)
        g.DrawString("得点", fntmg, Brushes.Black, 150, 275)
        g.DrawString("度数", fntmg, Brushes.Black, 150, 315)
        g.DrawRectangle(pen2b, 150, 270, 600, 80)
        haisen = 200
        s1 = "　得点を小さい数から順に並べなさい。"
        gyou2(30, 200 + haisen, "(2)", 5)
        gyou2(70, 200 + haisen, s1, 44)
        If num < 20 Then
            s1 = "　範囲，平均値，中央値を求めなさい。"
        ElseIf num < 30 Then
            s1 = "　範囲，平均値，中央値，最頻値を求めなさい。ただし，平均値は小数第1位まで求めなさい。"
        Else
            s1 = "　範囲，平均値，中央値，最頻値を求めなさい。ただし，平均値は小数第1位まで，また，第１四分位数と第３四分位数を求めなさい。"
        End If
        haisen = 340
        gyou2(30, 200 + haisen, "(3)", 5)
        gyou2(70, 200 + haisen, s1, 44)
        gyou2(130, 300 + haisen, "範  囲", 46)
        gyou2(130, 350 + haisen, "平均値", 46)
        gyou2(130, 500 + haisen, "中央値", 46)
        If num >= 20 Then gyou2(130, 550 + haisen, "最頻値", 46)
        If num >= 30 Then
            gyou2(130, 650 + haisen, "第１四分位数", 46)
            gyou2(130, 700 + haisen, "第３四分位数", 46)
        End If

        haisen = 1150
        s1 = "　階級の幅が1と2のヒストグラムをそれぞれつくりなさい。"
        gyou2(30, 0 + haisen, "(4)", 5)
        gyou2(70, 0 + haisen, s1, 44)
        ' 1
        hpen.DashPattern = New Single() {3, 3, 3, 3}
        haisen = 1300
        Dim a As Integer = 50
        ' Grid for a class width of 1: thirteen 30-pixel columns from x = 200 to 590 and twenty
        ' 20-pixel rows, so 400 pixels hold 20 people.
        For i As Integer = 0 To 13
            g.DrawLine(hpen, 150 + i * 30 + a, haisen, 150 + i * 30 + a, haisen + 400)
        Next
        For i As Integer = 0 To 20
            g.DrawLine(hpen, 150 + a, haisen + i * 20, 540 + a, haisen + i * 20)
        Next
        g.DrawLine(npen, 150 + a, haisen + 1 * 100, 540 + a, haisen + 1 * 100)
        g.DrawLine(npen, 150 + a, haisen + 2 * 100, 540 + a, haisen + 2 * 100)
        g.DrawLine(npen, 150 + a, haisen + 3 * 100, 540 + a, haisen + 3 * 100)
        g.DrawRectangle(pen1b, 150 + a, haisen, 390, 400)

        ' Score labels start at the second column edge, each centred on the left edge of its
        ' score's column; Button8 draws the bar for score i starting at that edge.
        For i As Integer = 0 To 9
            g.DrawString(i.ToString, fntt, Brushes.Black, (150 + (1 + i) * 30) + a - 5, haisen + 400 + 2)
        Next
        g.DrawString("10", fntt, Brushes.Black, 480 + a - 10, haisen + 400 + 2)
        g.DrawString("11", fntt, Brushes.Black, 510 + a - 10, haisen + 400 + 2)
        g.DrawString("(点)", fntt, Brushes.Black, 540 + a, haisen + 400 + 2)
        g.DrawString("5", fntt, Brushes.Black, 150 + a - 13, haisen + 300 - 8)
        g.DrawString("10", fntt, Brushes.Black, 150 + a - 2 * 10 - 1, haisen + 200 - 8)
        g.DrawString("15", fntt, Brushes.Black, 150 + a - 2 * 10 - 1, haisen + 100 - 8)
        g.DrawString("20", fntt, Brushes.Black, 150 + a - 2 * 10 - 1, haisen + 0 - 8)
        g.DrawString("(人)", fntt, Brushes.Black, 150 + a - 5 * 5 - 1, haisen + 0 - 20)
        ' 2
        haisen = 1300
        ' Grid for a class width of 2 at a = 600: eight 30-pixel columns from x = 750 to 990, with
        ' edges labelled 0, 2, …, 12 starting from the second edge.
        a = 600
        For i As Integer = 0 To 7
            g.DrawLine(hpen, 150 + i * 30 + a, haisen, 150 + i * 30 + a, haisen + 400)
        Next
        For i As Integer = 0 To 20
            g.DrawLine(hpen, 150 + a, haisen + i * 20, 390 + a, haisen + i * 20)
        Next
        g.DrawLine(npen, 150 + a, haisen + 1 * 100, 390 + a, haisen + 1 * 100)
        g.DrawLine(npen, 150 + a, haisen + 2 * 100, 390 + a, haisen + 2 * 100)
        g.DrawLine(npen, 150 + a, haisen + 3 * 100, 390 + a, haisen + 3 * 100)
        g.DrawRectangle(pen1b, 150 + a, haisen, 240, 400)

        For i As Integer = 0 To 4
            g.DrawString((i * 2).ToString, fntt, Brushes.Black, (150 + (1 + i) * 30) + a - 5, haisen + 400 + 2)
        Next
        g.DrawString("10", fntt, Brushes.Black, 330 + a - 10, haisen + 400 + 2)
        g.DrawString("12", fntt, Brushes.Black, 360 + a - 10, haisen + 400 + 2)
        g.DrawString("(点)", fntt, Brushes.Black, 390 + a, haisen + 400 + 2)
        g.DrawString("5", fntt, Brushes.Black, 150 + a - 13, haisen + 300 - 8)
        g.DrawString("10", fntt, Brushes.Black, 150 + a - 2 * 10 - 1, haisen + 200 - 8)
        g.DrawString("15", fntt, Brushes.Black, 150 + a - 2 * 10 - 1, haisen + 100 - 8)
        g.DrawString("20", fntt, Brushes.Black, 150 + a - 2 * 10 - 1, haisen + 0 - 8)
        g.DrawString("(人)", fntt, Brushes.Black, 150 + a - 5 * 5 - 1, haisen + 0 - 20)

        ' Closing and reopening the form refreshes it. It is given a copy of img, so later drawing
        ' on img does not change what it shows.
        Form93.Close()
        Form93.Show()
        Form93.PictureBox1.Image = New Bitmap(img)
    End Sub
    ''' <summary>
    ''' Builds the answer sheet on img. It uses the same layout as Button7, adding the filled-in
    ''' frequencies, the sorted list, the working and answer for each statistic, and shaded
    ''' histogram bars. It recounts ha and rebuilds jha itself rather than reusing Button3's values,
    ''' then copies the page into Form94.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Dim s1 As String = ""
        Dim haisen As Integer
        If num < 10 Or 41 < num Then
            MessageBox.Show("問題が表示されていません。")
            Exit Sub
        End If
        ' Slots 0 to 11 are cleared, so ha(11) is zero when the class-width-2 histogram pairs
        ' score 10 with it.
        For n As Integer = 0 To 11
            ha(n) = 0
        Next n
        For test As Integer = 1 To testlabel.Length - 1
            For n As Integer = 0 To 10
                If testlabel(test).Text = n.ToString Then
                    ha(n) = ha(n) + 1
                End If
            Next n
        Next test
        Dim n1, n3 As Integer
        Dim sr1, sr2, sr3, st As String
        n3 = 1
        For n2 As Integer = 0 To 10
            n1 = ha(n2)
            Do While n1 <> 0
                jha(n3) = n2
                n3 = n3 + 1
                n1 = n1 - 1
            Loop
        Next

        st = ""
        For i As Integer = 1 To testlabel.Length - 1
            st = st & "," & jha(i)
        Next
        st = st.Substring(1)

        Dim mx, mn As Integer
        Dim gokei As Integer
        Dim total As Integer
        Dim hyou, hyoka, hyouk As Single
        mx = jha(testlabel.Length - 1)
        For i As Integer = 0 To 10
            If ha(i) > 0 Then
                mn = i
                Exit For
            End If
        Next i
        num = testlabel.Length - 1
        dototal = num
        gokei = 0
        For i As Integer = 1 To num
            gokei = gokei + kdata(i)
        Next i
        If num Mod 2 = 0 Then
            hyou = (jha(num / 2) + jha(num / 2 + 1)) / 2
        Else
            hyou = jha((num - 1) / 2 + 1)
        End If
        total = Math.Round(gokei * 10 / num, MidpointRounding.AwayFromZero)
        sr3 = ""
        Dim datot As Integer
        datot = ha.Max
        For i As Integer = 0 To 10
            If ha(i) = datot Then
                sr3 = sr3 & "," & i.ToString
            End If
        Next
        sr3 = sr3.Substring(1)
        Select Case num Mod 4
            Case 0
                hyoka = (jha(num / 4) + jha(num / 4 + 1)) / 2
                hyouk = (jha(num * 3 / 4) + jha(num * 3 / 4 + 1)) / 2
            Case 1
                hyoka = (jha((num - 1) / 4) + jha((num - 1) / 4 + 1)) / 2
                hyouk = (jha((num - 1) * 3 / 4 + 1) + jha((num - 1) * 3 / 4 + 2)) / 2
            Case 2
                hyoka = (jha((num - 2) / 4 + 1))
                hyouk = (jha((num - 2) * 3 / 4 + 2))
            Case 3
                hyoka = (jha((num - 3) / 4 + 1))
                hyouk = (jha((num - 3) * 3 / 4 + 3))
        End Select

        g.FillRectangle(Brushes.White, 0, 0, img.Width, img.Height)
        '                gyou2(x座標, y座標, .Text, 1行の文字数ほぼ2倍)
        gyou2(0, 0, "問", 2)
        gyou2(30, 0, "　下図は，" & TextBox1.Text & "人の得点を表している。以下の問いに答えなさい。", 46)
        For i As Integer = 1 To num
            Syoji(i, kdata(i).ToString)
        Next i
        ' haisen is still 0 here, as in Button7.
        gyou2(30, 200 + haisen, "(1)", 5)
        s1 = "　表のそれぞれの数字の度数を答えなさい。"
        gyou2(70, 200 + haisen, s1, 44)
        For i As Integer = 0 To 12
            g.DrawLine(pen1b, 150 + i * 50, 270, 150 + i * 50, 350)
        Next i
        g.DrawLine(pen1b, 150, 270, 750, 270)
        g.DrawLine(pen1b, 150, 300, 750, 300)
        g.DrawLine(pen1b, 150, 350, 750, 350)
        For i As Integer = 0 To 9
            g.DrawString(i.ToString, fntmg, Brushes.Black, 150 + (i + 1) * 50 + 15, 275)
        Next i
        g.DrawString("10", fntmg, Brushes.Black, 150 + (10 + 1) * 50 + 10, 275)
        g.DrawString("得点", fntmg, Brushes.Black, 150, 275)
        g.DrawString("度数", fntmg, Brushes.Black, 150, 315)
        g.DrawRectangle(pen2b, 150, 270, 600, 80)
        ' Two-digit counts are shifted 5 pixels left to stay centred in the 50-pixel cell.
        For i As Integer = 0 To 10
            If ha(i).ToString.Length < 2 Then
                g.DrawString(ha(i).ToString, fnt, Brushes.Black, 150 + (i + 1) * 50 + 15, 315)
            Else
                g.DrawString(ha(i).ToString, fnt, Brushes.Black, 150 + (i + 1) * 50 + 10, 315)
            End If
        Next i
        haisen = 200
        s1 = "　得点を小さい数から順に並べなさい。"
        gyou2(30, 200 + haisen, "(2)", 5)
        gyou2(70, 200 + haisen, s1, 44)
        ' An su of 44 wraps the sorted list after 88 half-width units.
        gyou2(100, 260 + haisen, st, 44)

        If num < 20 Then
            s1 = "　範囲，平均値，中央値を求めなさい。"
        ElseIf num < 30 Then
            s1 = "　範囲，平均値，中央値，最頻値を求めなさい。ただし，平均値は小数第1位まで求めなさい。"
        Else
            s1 = "　範囲，平均値，中央値，最頻値を求めなさい。ただし，平均値は小数第1位まで，また，第１四分位数と第３四分位数を求めなさい。"
        End If
        haisen = 340
        gyou2(30, 200 + haisen, "(3)", 5)
        gyou2(70, 200 + haisen, s1, 44)
        ' The working is drawn from x = 130 and the matching answer from x = 950 on the same line.
        gyou2(130, 300 + haisen, "範  囲  最大値は" & mx.ToString & ", 最小値は" & mn.ToString & "  範囲=" & mx.ToString & "-" & mn.ToString & "=" & (mx - mn).ToString & "より", 46)
        gyou2(950, 300 + haisen, "答え　範囲 " & (mx - mn).ToString, 46)

        gyou2(130, 350 + haisen, "平均値　得点合計は　" & gokei.ToString & ", 度数合計は　" & num.ToString, 46)
        gyou2(130, 390 + haisen, "      　平均値=" & gokei.ToString & "÷" & num.ToString & "=" & (gokei / num).ToString, 46)
        gyou2(950, 430 + haisen, "答え　平均値 " & (total / 10).ToString, 46)
        gyou2(130, 500 + haisen, "中央値", 46)
        s1 = ""
        If num Mod 2 = 0 Then
            s1 = "中央値は，度数合計が偶数だから，" & (num / 2).ToString & "番目と" & (num / 2 + 1).ToString & "番目の間"
        Else
            s1 = "中央値は，度数合計が奇数だから，" & ((num - 1) / 2 + 1).ToString & "番目"
        End If
        gyou2(130, 500 + haisen, "中央値  " & s1, 46)
        gyou2(950, 500 + haisen, "答え　中央値 " & hyou.ToString, 45)
        If num >= 20 Then
            gyou2(130, 550 + haisen, "最頻値 最頻値は度数が最も多いところだから", 46)
            gyou2(950, 550 + haisen, "答え　最頻値 " & sr3, 46)
        End If
        If num >= 30 Then
            gyou2(230, 600 + haisen, "度数合計を4でわると余りが" & (num Mod 4).ToString & "だから", 46)
            sr1 = "" : sr2 = ""
            Select Case num Mod 4
                Case 0
                    sr1 = "第1四分位数は" & (num / 4).ToString & "番目と" & (num / 4 + 1) & "番目の間"
                    sr2 = "第3四分位数は" & (num * 3 / 4).ToString & "番目と" & (num / 4 * 3 + 1).ToString & "番目の間"
                Case 1
                    sr1 = "第1四分位数は" & ((num - 1) / 4).ToString & "番目と" & ((num - 1) / 4 + 1).ToString & "番目の間"
                    sr2 = "第3四分位数は" & ((num - 1) * 3 / 4 + 1).ToString & "番目と" & ((num - 1) * 3 / 4 + 2).ToString & "番目の間"
                Case 2
                    sr1 = "第1四分位数は" & ((num - 2) / 4 + 1).ToString & "番目"
                    sr2 = "第3四分位数は" & ((num - 2) * 3 / 4 + 2).ToString & "番目"
                Case 3
                    sr1 = "第1四分位数は" & ((num - 3) / 4 + 1).ToString & "番目"
                    sr2 = "第3四分位数は" & ((num - 3) * 3 / 4 + 3).ToString & "番目"
            End Select
            gyou2(130, 650 + haisen, "第１四分位数 " & sr1, 46)
            gyou2(130, 700 + haisen, "第３四分位数 " & sr2, 46)
            gyou2(950, 650 + haisen, "答え　第１四分位数 " & hyoka.ToString, 46)
            gyou2(950, 700 + haisen, "答え　第３四分位数 " & hyouk.ToString, 46)
        End If


        haisen = 1150
        s1 = "　階級の幅が1と2のヒストグラムをそれぞれつくりなさい。"
        gyou2(30, 0 + haisen, "(4)", 5)
        gyou2(70, 0 + haisen, s1, 44)
        ' 1
        hpen.DashPattern = New Single() {3, 3, 3, 3}
        haisen = 1300
        Dim a As Integer = 50
        For i As Integer = 0 To 13
            g.DrawLine(hpen, 150 + i * 30 + a, haisen, 150 + i * 30 + a, haisen + 400)
        Next
        For i As Integer = 0 To 20
            g.DrawLine(hpen, 150 + a, haisen + i * 20, 540 + a, haisen + i * 20)
        Next
        g.DrawLine(npen, 150 + a, haisen + 1 * 100, 540 + a, haisen + 1 * 100)
        g.DrawLine(npen, 150 + a, haisen + 2 * 100, 540 + a, haisen + 2 * 100)
        g.DrawLine(npen, 150 + a, haisen + 3 * 100, 540 + a, haisen + 3 * 100)
        g.DrawRectangle(pen1b, 150 + a, haisen, 390, 400)

        For i As Integer = 0 To 9
            g.DrawString(i.ToString, fntt, Brushes.Black, (150 + (1 + i) * 30) + a - 5, haisen + 400 + 2)
        Next
        g.DrawString("10", fntt, Brushes.Black, 480 + a - 10, haisen + 400 + 2)
        g.DrawString("11", fntt, Brushes.Black, 510 + a - 10, haisen + 400 + 2)
        g.DrawString("(点)", fntt, Brushes.Black, 540 + a, haisen + 400 + 2)
        g.DrawString("5", fntt, Brushes.Black, 150 + a - 13, haisen + 300 - 8)
        g.DrawString("10", fntt, Brushes.Black, 150 + a - 2 * 10 - 1, haisen + 200 - 8)
        g.DrawString("15", fntt, Brushes.Black, 150 + a - 2 * 10 - 1, haisen + 100 - 8)
        g.DrawString("20", fntt, Brushes.Black, 150 + a - 2 * 10 - 1, haisen + 0 - 8)
        g.DrawString("(人)", fntt, Brushes.Black, 150 + a - 5 * 5 - 1, haisen + 0 - 20)

        ' The bar for score i is 30 pixels wide, starts at x = 230 + 30i and rises 20 pixels per
        ' person from the grid bottom at y = 1700. ha(5) = 4 gives a bar at x = 380, from y =
        ' 1620, 80 pixels high.
        For i As Integer = 0 To 10
            g.FillRectangle(Brushes.Gray, 150 + a + 30 * i + 30, haisen + 400 - 20 * ha(i), 30, 20 * ha(i))
            g.DrawRectangle(pen1b, 150 + a + 30 * i + 30, haisen + 400 - 20 * ha(i), 30, 20 * ha(i))
        Next
        haisen = 1300
        a = 600
        For i As Integer = 0 To 7
            g.DrawLine(hpen, 150 + i * 30 + a, haisen, 150 + i * 30 + a, haisen + 400)
        Next
        For i As Integer = 0 To 20
            g.DrawLine(hpen, 150 + a, haisen + i * 20, 390 + a, haisen + i * 20)
        Next
        g.DrawLine(npen, 150 + a, haisen + 1 * 100, 390 + a, haisen + 1 * 100)
        g.DrawLine(npen, 150 + a, haisen + 2 * 100, 390 + a, haisen + 2 * 100)
        g.DrawLine(npen, 150 + a, haisen + 3 * 100, 390 + a, haisen + 3 * 100)
        g.DrawRectangle(pen1b, 150 + a, haisen, 240, 400)

        For i As Integer = 0 To 4
            g.DrawString((i * 2).ToString, fntt, Brushes.Black, (150 + (1 + i) * 30) + a - 5, haisen + 400 + 2)
        Next
        g.DrawString("10", fntt, Brushes.Black, 330 + a - 10, haisen + 400 + 2)
        g.DrawString("12", fntt, Brushes.Black, 360 + a - 10, haisen + 400 + 2)
        g.DrawString("(点)", fntt, Brushes.Black, 390 + a, haisen + 400 + 2)
        g.DrawString("5", fntt, Brushes.Black, 150 + a - 13, haisen + 300 - 8)
        g.DrawString("10", fntt, Brushes.Black, 150 + a - 2 * 10 - 1, haisen + 200 - 8)
        g.DrawString("15", fntt, Brushes.Black, 150 + a - 2 * 10 - 1, haisen + 100 - 8)
        g.DrawString("20", fntt, Brushes.Black, 150 + a - 2 * 10 - 1, haisen + 0 - 8)
        g.DrawString("(人)", fntt, Brushes.Black, 150 + a - 5 * 5 - 1, haisen + 0 - 20)

        ' For class width 2, each bar sums ha(i) and ha(i + 1) for i = 0, 2, …, 10 and starts at x
        ' = 780 + 15i, the edge labelled i. The last bar takes score 10 alone.
        For i As Integer = 0 To 10 Step 2
            g.FillRectangle(Brushes.Gray, 150 + a + 15 * i + 30, haisen + 400 - 20 * (ha(i) + ha(i + 1)), 30, 20 * (ha(i) + ha(i + 1)))
            g.DrawRectangle(pen1b, 150 + a + 15 * i + 30, haisen + 400 - 20 * (ha(i) + ha(i + 1)), 30, 20 * (ha(i) + ha(i + 1)))
        Next
        Form94.Close()
        Form94.Show()
        Form94.PictureBox1.Image = New Bitmap(img)
    End Sub
    ''' <summary>
    ''' Draws the box for score number su with its value. Numbers 1 to 20 go in a row at y = 80 with
    ''' x = 100 + 50su, and numbers 21 to 40 go in a row at y = 130, starting again from the left.
    ''' One-digit values are inset 9 pixels and two-digit ones 1 pixel to stay centred in the
    ''' 40-pixel box.
    ''' </summary>
    Sub Syoji(ByVal su As Integer, ByVal at As String)
        If su < 21 Then
            g.DrawRectangle(pen1b, 100 + su * 50, 80, 40, 30)
            If at.Length < 2 Then
                g.DrawString(at, fnt1, Brushes.Black, 100 + su * 50 + 9, 81)
            Else
                g.DrawString(at, fnt1, Brushes.Black, 100 + su * 50 + 1, 81)
            End If
        Else

            g.DrawRectangle(pen1b, 100 + (su - 20) * 50, 130, 40, 30)
            If at.Length < 2 Then
                g.DrawString(at, fnt1, Brushes.Black, 100 + (su - 20) * 50 + 9, 131)
            Else
                g.DrawString(at, fnt1, Brushes.Black, 100 + (su - 20) * 50 + 1, 131)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Matches the state syoki leaves behind, so Button1's first call to syoki finds no label
    ''' arrays to remove.
    ''' </summary>
    Private Sub Form11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        shokihandan1 = False
        shokihandan2 = False
        shokihandan3 = False
        Label15.Hide()
        Label16.Text = ""
        TextBox1.Show()
        Button4.Hide()
        Label17.Hide()
        Button5.Hide()
    End Sub

    ''' <summary>
    ''' Limits keystrokes to digits and backspace. Button1 still checks the 10 to 40 range, because
    ''' this handler does not.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        'テキストボックスに入力できる文字を"0"～"9"、バックスペースとする
        If (e.KeyChar < "0"c OrElse e.KeyChar > "9"c) AndAlso e.KeyChar <> ControlChars.Back Then
            'キー入力を無効にする
            e.Handled = True
        End If
    End Sub
End Class
