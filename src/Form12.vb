Public Class Form12
    ''' <summary>
    ''' Works the mean out from Form11's count table: each score times its count, summed, then
    ''' divided by the number of students. total is rounded as Form11's 解答 rounds it, so both
    ''' windows show the same mean.
    ''' </summary>
    Private Sub Form12_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim gokei, total As Integer
        Dim st As String = ""
        For i As Integer = 0 To 10
            gokei = gokei + i * Form11.ha(i)
            ' The eleven products take two lines, 0 to 5 and 6 to 10.
            If i = 6 Then st = st & vbCrLf
            If i > 0 Then st = st & "＋"
            st = st & i.ToString & "×" & Form11.ha(i).ToString
        Next i
        total = Math.Round(gokei * 10 / Form11.dototal, MidpointRounding.AwayFromZero)
        Label1.Text = "平均値＝(得点×度数)の合計÷度数の合計" & vbCrLf & st & "＝" & gokei.ToString & vbCrLf &
            gokei.ToString & "÷" & Form11.dototal.ToString & "＝" & (gokei / Form11.dototal).ToString & vbCrLf &
            "平均値は　" & (total / 10).ToString
    End Sub
End Class
