''' <summary>
''' Checks the calculation memo at two levels: first through the main window, then through mcCalc
''' alone. The window tests store a memo with 開く, which shows the form and waits for its timer. They
''' then read the answer column line by line, the total button, the title text and the clipboard.
''' The expression tests go through 計算, which uses a new mcCalc for each call and fails unless ok
''' stays true, so NaN and infinity count as successful results.
''' </summary>
Public Class CalcTests

    <Fact>
    Sub メモの各行の答が横に並び_代入は青で合計に入らない()
        Dim f = 開く(String.Join(vbCrLf, {"1+2", "", "x = 3", "2x", "apples", "12 apples", "1,000円 + 500",
                                          "単価 = 120", "単価 * 3", "１２＋３", "50%", "2(3+4)", "y*2", "y = 1"}))

        ' The total skips assignment lines and blank answers: 3+6+12+1500+360+15+0.5+14 = 1910.5.
        ' "y*2" has no answer because y is assigned only on a later line.
        Assert.Equal({"3", "", "3", "6", "", "12", "1500", "120", "360", "15", "0.5", "14", "", "1", ""},
                     f.RichTextBoxA.Lines)
        Assert.Equal("1910.5", f.Button合計.Text)
        f.RichTextBoxA.Select(f.RichTextBoxA.GetFirstCharIndexFromLine(2), 1)
        Assert.Equal(Drawing.Color.Blue, f.RichTextBoxA.SelectionColor)
        f.Close()
    End Sub

    <Fact>
    Sub 書式を選ぶと答と合計が書き直され_不正な書式は題名に出る()
        設定.書式リスト = "" & vbCrLf & "#,##0.00" & vbCrLf & "0.0"
        Dim f = 開く("1000/3" & vbCrLf & "a = 2000")

        発生(f.ComboBox書式, "OnDropDown", EventArgs.Empty)
        Assert.Equal({"", "#,##0.00", "0.0"}, f.ComboBox書式.Items.Cast(Of String))
        f.ComboBox書式.Text = "#,##0.00"
        ' Only the plain expression takes the format (1000/3 becomes 333.33); the assignment
        ' answer stays "2000".
        Assert.Equal({"333.33", "2000", ""}, f.RichTextBoxA.Lines)
        Assert.Equal("333.33", f.Button合計.Text)

        ' For a Double, "X" is a hex specifier that ToString rejects, so the title reports the
        ' error and the total falls back to plain ToString.
        f.ComboBox書式.Text = "X"
        Assert.Equal("書式指定が不正です", f.Text)
        Assert.Equal((1000 / 3).ToString, f.Button合計.Text)
        f.Close()
    End Sub

    <Fact>
    Sub 答の行か合計を押すとクリップボードに写り題名に出る()
        Dim f = 開く("1+2" & vbCrLf & "" & vbCrLf & "2*5")

        f.RichTextBoxA.SelectionStart = f.RichTextBoxA.GetFirstCharIndexFromLine(2)
        発生(f.RichTextBoxA, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal("10", Clipboard.GetText)
        Assert.Equal("10 をクリップボードにコピーしました。", f.Text)

        f.Button合計.PerformClick()
        Assert.Equal("13", Clipboard.GetText)
        Assert.Equal("13 をクリップボードにコピーしました。", f.Text)

        f.RichTextBoxA.SelectionStart = f.RichTextBoxA.GetFirstCharIndexFromLine(1)
        発生(f.RichTextBoxA, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Assert.Equal("13", Clipboard.GetText)
        f.Close()
    End Sub

    <Fact>
    Sub 長いメモを送ると答は見えている行の横に並ぶ()
        Dim f = 開く(String.Join(vbCrLf, Enumerable.Range(1, 60).Select(Function(i) i & "*2")))
        f.TextBox1.SelectionStart = f.TextBox1.Text.Length
        f.TextBox1.ScrollToCaret()
        待つ()

        ' Once the memo is scrolled to the end, the answer column no longer starts at "2" (the
        ' answer to 1*2). Instead it follows the visible lines and holds 60*2 = 120.
        Assert.NotEqual("2", f.RichTextBoxA.Lines(0))
        Assert.Contains("120", f.RichTextBoxA.Lines)

        ' Copying all still pairs every line with its own answer.
        開いたら(Of Formメニュー)(Sub(m) m.BコピーA.PerformClick())
        ' The handler is queued before the click because the menu's modal loop blocks PerformClick
        ' until the menu closes.
        f.Buttonメニュー.PerformClick()
        Assert.StartsWith("1*2" & vbTab & "=" & vbTab & "2" & vbCrLf, Clipboard.GetText)
        Assert.Contains("60*2" & vbTab & "=" & vbTab & "120" & vbCrLf, Clipboard.GetText)
        f.Close()
    End Sub

    Private Function 計算(式 As String) As Double
        Dim c As New mcCalc
        Dim x = c.evaluate(式)
        Assert.True(c.ok, 式)
        Return x
    End Function

    <Fact>
    Sub 演算子の強さと結合の向き()
        Assert.Equal(7, 計算("1+2*3"))
        Assert.Equal(3, 計算("10-4-3"))
        Assert.Equal(9, 計算("(1+2)*3"))
        ' ^ groups to the right, so 2^3^2 = 2^9 = 512. Unary minus binds looser than ^, so -2^2 =
        ' -4. Factorial binds before ^, so 3!^2 = 36.
        Assert.Equal(512, 計算("2^3^2"))
        Assert.Equal(-4, 計算("-2^2"))
        Assert.Equal(0.5, 計算("2^-1"))
        Assert.Equal(-10, 計算("2*-5"))
        Assert.Equal(36, 計算("3!^2"))
        Assert.Equal(2, 計算("8/2/2"))
    End Sub

    <Fact>
    Sub 商の切り捨て_剰余_階乗()
        Assert.Equal(3, 計算("7\2"))
        ' \ truncates toward zero: -7\2 gives -3, not -4.
        Assert.Equal(-3, 計算("-7\2"))
        Assert.Equal(1, 計算("7%3"))
        Assert.Equal(1.5, 計算("5.5%2"))
        Assert.Equal(120, 計算("5!"))
        Assert.Equal(1, 計算("0!"))
        Assert.True(Double.IsNaN(計算("2.5!")))
        Assert.True(Double.IsNaN(計算("(0-1)!")))
        Assert.True(Double.IsPositiveInfinity(計算("1/0")))
        Assert.True(Double.IsNaN(計算("0/0")))
    End Sub

    <Fact>
    Sub 数_定数_関数_空白()
        Assert.Equal(1.0E+20, 計算("1e+20"))
        Assert.Equal(0.000015, 計算("1.5e-05"), 12)
        Assert.Equal(Math.PI, 計算("pi"))
        Assert.Equal(4, 計算("sqrt(16)"))
        Assert.Equal(3, 計算("abs(0-3)"))
        Assert.Equal(2, 計算("log(exp(2))"), 12)
        Assert.Equal(1, 計算("cos(0)+sin(0)+tan(0)"))
        Assert.Equal(3, 計算(" 1 +" & vbTab & "2 "))
    End Sub

    <Fact>
    Sub 式でなければokは偽で0を返し_次の式で戻る()
        Dim c As New mcCalc
        ' Each failure returns 0 with ok false. The later "1+1" shows that the same instance
        ' resets ok on each call.
        For Each 式 In {"apples", "(1+2", "1+2)", "1+", "1 2", "sqrt 16", "sqrt", "2e", "1..2", "*3", "1=2", "pi(2)"}
            Assert.Equal(0, c.evaluate(式))
            Assert.False(c.ok, 式)
        Next
        Assert.Equal(2, c.evaluate("1+1"))
        Assert.True(c.ok)
    End Sub

End Class
