Module Hakohige
    ''' <summary>
    ''' 最小値, 第1四分位数, 中央値, 第3四分位数, 最大値 of the sorted values x(1) to x(num), by the rule
    ''' Form11 uses: the quartiles are the medians of the lower and upper halves, which leave out the
    ''' median itself when num is odd.
    ''' </summary>
    Public Function gosuu(ByVal x() As Double, ByVal num As Integer) As Double()
        Dim h As Integer = num \ 2
        Return {x(1), chuou(x, 1, h), chuou(x, 1, num), chuou(x, num - h + 1, num), x(num)}
    End Function

    '''<summary>The median of x(a) to x(b).</summary>
    Private Function chuou(ByVal x() As Double, ByVal a As Integer, ByVal b As Integer) As Double
        Return (x((a + b) \ 2) + x((a + b + 1) \ 2)) / 2
    End Function
End Module
