''' <summary>
''' 問題8. Loads one file of daily temperatures, one line per month or per year, and keeps each
''' line's figures for the box plots of Form76, Form77 and Form89 and the table of Form79.
''' </summary>
Public Class Form75
    ''' <summary>
    ''' Row i, from 1 to qnum: 1 最大値, 2 最小値, 3 平均値, 4 中央値, 5 第1四分位数, 6 第3四分位数, each in
    ''' ℃ ×10. title(i) is the month or the year, and a qnum of 12 means months.
    ''' </summary>
    Public da(14, 7) As Integer
    Public title(14) As String
    Public qnum As Integer

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'データ呼込
        Dim sr As IO.StreamReader = Nothing
        Dim ofd As New OpenFileDialog()
        '初期表示するディレクトリ
        ofd.InitialDirectory = IO.Path.GetFullPath(".\data\hako\")
        'ダイアログのタイトル
        ofd.Title = "開くファイルを選択してください"
        If ofd.ShowDialog() <> DialogResult.OK Then Exit Sub
        Try
            sr = New IO.StreamReader(ofd.FileName, System.Text.Encoding.GetEncoding("utf-8"))
            Dim d(14, 7) As Integer
            Dim t(14) As String
            Dim dat As String()
            Dim x() As Double
            Dim go() As Double
            Dim i, n As Integer
            Dim gokei As Double
            ' 1行目は「データ名,赤い線の説明」、2行目からは「月または年,日ごとの値,...」
            dat = sr.ReadLine().Split(","c)
            Dim name As String = dat(0)
            Dim aka As String = dat(1)
            i = 0
            Do Until sr.EndOfStream
                dat = sr.ReadLine().Split(","c)
                i = i + 1
                t(i) = dat(0)
                n = dat.Length - 1
                ReDim x(n)
                gokei = 0
                For j = 1 To n
                    ' Readings have one decimal, so ×10 makes them whole and the halves in the
                    ' medians exact.
                    x(j) = Math.Round(Double.Parse(dat(j)) * 10)
                    gokei = gokei + x(j)
                Next
                Array.Sort(x, 1, n)
                go = gosuu(x, n)
                '四捨五入
                d(i, 1) = go(4)
                d(i, 2) = go(0)
                d(i, 3) = Math.Round(gokei / n, MidpointRounding.AwayFromZero)
                d(i, 4) = Math.Round(go(2), MidpointRounding.AwayFromZero)
                d(i, 5) = Math.Round(go(1), MidpointRounding.AwayFromZero)
                d(i, 6) = Math.Round(go(3), MidpointRounding.AwayFromZero)
            Loop
            ' Kept only once the whole file has been read, so a failed read leaves the last data.
            da = d
            title = t
            qnum = i
            Label9.Text = name
            Label70.Text = aka
        Catch ex As Exception
            MessageBox.Show(ex.Message, "呼込できませんでした。")
        Finally
            If Not sr Is Nothing Then
                sr.Close()
            End If
        End Try
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        '箱ひげ図1
        Form76.Close()
        Form76.Show()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        '箱ひげ図2
        Form77.Close()
        Form77.Show()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        '箱ひげ図3
        Form89.Close()
        Form89.Show()
    End Sub
End Class
