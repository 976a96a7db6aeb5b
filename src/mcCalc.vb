Imports System.Globalization

''' <summary>
''' Evaluates one memo line that 計算式から漢字等の除去 has already filtered. Loosest binding
''' first: + -, then * / \ %, then unary - +, then ^ (right-associative), then postfix !.
''' </summary>
Public Class mcCalc

    ''' <summary>
    ''' True when the last text given to evaluate was one whole expression.
    ''' </summary>
    Public ok As Boolean

    Private 式 As String
    Private 位置 As Integer

    ''' <summary>
    ''' Returns 0 when the text is not one expression, with ok set to False.
    ''' </summary>
    Public Function evaluate(txt As String) As Double
        式 = txt
        位置 = 0
        ok = True
        Dim x As Double = 加減算()
        If 次の文字() <> Chr(0) Then 失敗()
        If Not ok Then Return 0
        Return x
    End Function

    Private Function 加減算() As Double
        Dim x As Double = 乗除算()
        Do
            Select Case 次の文字()
                Case "+"c : 位置 += 1 : x += 乗除算()
                Case "-"c : 位置 += 1 : x -= 乗除算()
                Case Else : Return x
            End Select
        Loop
    End Function

    Private Function 乗除算() As Double
        Dim x As Double = 単項()
        Do
            Select Case 次の文字()
                Case "*"c : 位置 += 1 : x *= 単項()
                Case "/"c : 位置 += 1 : x /= 単項()
                ' The quotient loses its fraction toward zero: 7\2 gives 3, -7\2 gives -3.
                Case "\"c : 位置 += 1 : x = Fix(x / 単項())
                Case "%"c : 位置 += 1 : x = x Mod 単項()
                Case Else : Return x
            End Select
        Loop
    End Function

    Private Function 単項() As Double
        Select Case 次の文字()
            Case "-"c : 位置 += 1 : Return -単項()
            Case "+"c : 位置 += 1 : Return 単項()
        End Select
        Return べき乗()
    End Function

    Private Function べき乗() As Double
        Dim x As Double = 階乗()
        ' The exponent is read as a unary term, so 2^3^2 is 2^9 and 2^-1 is 0.5, while -2^2 is
        ' -(2^2) because 単項 takes the sign first.
        If 次の文字() = "^"c Then
            位置 += 1
            x = x ^ 単項()
        End If
        Return x
    End Function

    Private Function 階乗() As Double
        Dim x As Double = 要素()
        Do While 次の文字() = "!"c
            位置 += 1
            x = 階乗計算(x)
        Loop
        Return x
    End Function

    Private Function 階乗計算(n As Double) As Double
        If n < 0 OrElse n <> Math.Floor(n) Then Return Double.NaN
        Dim r As Double = 1
        For i As Double = 2 To n
            r *= i
            ' Past 170! the product stays Infinity, so the loop can stop.
            If Double.IsInfinity(r) Then Exit For
        Next
        Return r
    End Function

    Private Function 要素() As Double
        Dim c As Char = 次の文字()
        If c = "("c Then
            位置 += 1
            Dim x As Double = 加減算()
            If 次の文字() <> ")"c Then Return 失敗()
            位置 += 1
            Return x
        End If
        If Char.IsDigit(c) OrElse c = "."c Then Return 数値()
        If "a"c <= c AndAlso c <= "z"c Then Return 名前()
        Return 失敗()
    End Function

    Private Function 数値() As Double
        Dim p0 As Integer = 位置
        Do While 位置 < 式.Length AndAlso (Char.IsDigit(式(位置)) OrElse 式(位置) = "."c)
            位置 += 1
        Loop
        ' An exponent counts only when digits follow the e, as in 1e+20 or 1.5e-05.
        If 位置 < 式.Length AndAlso 式(位置) = "e"c Then
            Dim p As Integer = 位置 + 1
            If p < 式.Length AndAlso (式(p) = "+"c OrElse 式(p) = "-"c) Then p += 1
            If p < 式.Length AndAlso Char.IsDigit(式(p)) Then
                位置 = p
                Do While 位置 < 式.Length AndAlso Char.IsDigit(式(位置))
                    位置 += 1
                Loop
            End If
        End If
        Dim x As Double
        If Not Double.TryParse(式.Substring(p0, 位置 - p0), NumberStyles.Float, CultureInfo.InvariantCulture, x) Then Return 失敗()
        Return x
    End Function

    Private Function 名前() As Double
        Dim p0 As Integer = 位置
        Do While 位置 < 式.Length AndAlso "a"c <= 式(位置) AndAlso 式(位置) <= "z"c
            位置 += 1
        Loop
        Dim 名 As String = 式.Substring(p0, 位置 - p0)
        If 名 = "pi" Then Return Math.PI

        ' A function takes one argument, always in parentheses; any other name fails.
        If 次の文字() <> "("c Then Return 失敗()
        Dim a As Double = 要素()
        Select Case 名
            Case "sqrt" : Return Math.Sqrt(a)
            Case "abs" : Return Math.Abs(a)
            Case "sin" : Return Math.Sin(a)
            Case "cos" : Return Math.Cos(a)
            Case "tan" : Return Math.Tan(a)
            Case "log" : Return Math.Log(a)
            Case "exp" : Return Math.Exp(a)
            Case Else : Return 失敗()
        End Select
    End Function

    ''' <summary>
    ''' Skips spaces and tabs; Chr(0) stands for the end of the text.
    ''' </summary>
    Private Function 次の文字() As Char
        Do While 位置 < 式.Length AndAlso (式(位置) = " "c OrElse 式(位置) = vbTab)
            位置 += 1
        Loop
        If 位置 >= 式.Length Then Return Chr(0)
        Return 式(位置)
    End Function

    ''' <summary>
    ''' Moving to the end stops every loop above, so the parse unwinds at once.
    ''' </summary>
    Private Function 失敗() As Double
        ok = False
        位置 = 式.Length
        Return 0
    End Function

End Class
