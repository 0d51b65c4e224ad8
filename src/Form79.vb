Public Class Form79
    ''' <summary>
    ''' kolabel(k) names statistic k + 1 (column k + 1 of Form75.da), tilabel(i) heads period i
    ''' (tilabel(0) is the corner cell), and atlabel((k - 1) * qnum + i - 1) holds da(i, k) / 10.
    ''' </summary>
    Public kolabel() As System.Windows.Forms.Label
    Public tilabel() As System.Windows.Forms.Label
    Public atlabel() As System.Windows.Forms.Label
    ''' <summary>
    ''' Shows Form75's figures as a table: one row per statistic, one column per month or year.
    ''' </summary>
    Private Sub Form79_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim koumoku() As String = {"最大値", "最小値", "平均値", "中央値", "第1四分位数", "第3四分位数"}
        Dim da(14, 7) As Integer
        Dim title(14) As String
        Dim qnum As Integer
        da = Form75.da
        title = Form75.title
        qnum = Form75.qnum

        Label1.Text = Form75.Label9.Text

        ReDim tilabel(qnum)
        tilabel(0) = waku("℃", 10, 50, 90, Color.LightCyan)
        For i = 1 To qnum
            ' Column i sits at x = 100 + 52 * (i - 1), right of the 90-wide name column.
            If qnum = 12 Then
                tilabel(i) = waku(title(i) + "月", 48 + 52 * i, 50, 52, Color.LightCyan)
            Else
                tilabel(i) = waku(title(i) + "年", 48 + 52 * i, 50, 52, Color.LightCyan)
            End If
        Next
        Me.Controls.AddRange(tilabel)

        ReDim kolabel(5)
        ReDim atlabel(6 * qnum - 1)
        For k = 1 To 6
            kolabel(k - 1) = waku(koumoku(k - 1), 10, 50 + 22 * k, 90, Color.BlanchedAlmond)
            For i = 1 To qnum
                atlabel((k - 1) * qnum + i - 1) = waku((da(i, k) / 10).ToString("0.0"), 48 + 52 * i, 50 + 22 * k, 52, Color.White)
            Next
        Next
        Me.Controls.AddRange(kolabel)
        Me.Controls.AddRange(atlabel)
    End Sub
    ''' <summary>
    ''' One cell of the table, in the look of Form42's labels.
    ''' </summary>
    Private Function waku(st As String, x As Integer, y As Integer, w As Integer, iro As Color) As Label
        Dim lb As New Label
        lb.Text = st
        lb.Size = New Size(w, 22)
        lb.Font = New Font("ＭＳ　ゴシック", 10)
        lb.TextAlign = ContentAlignment.MiddleCenter
        lb.BackColor = iro
        lb.BorderStyle = BorderStyle.FixedSingle
        lb.Location = New Point(x, y)
        Return lb
    End Function
End Class
