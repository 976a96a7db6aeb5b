''' <summary>
''' Evaluates each line of the multi-line TextBox1 as an arithmetic expression with mcCalc. It shows
''' the answers for the visible rows in TextBoxA and their sum on Button合計. Edits set 答欄の再表示指令, and
''' each Timer1 tick checks that flag and the top visible line; on a change it reruns 一括計算処理. That
''' pass fills 計算結果/正常計算 and the variable lists line by line, then calls 答えデータ表示 to render the
''' visible slice. Lines of the form name=expr define values that are substituted as text into later
''' lines. Buttons convert chosen character classes between half- and full-width and copy answers to
''' the clipboard, with status shown in the form title.
''' </summary>
Public Class Form計算式
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index of the last line of TextBox1 from the latest full pass; -1 when the text has no lines,
    ''' and the result arrays are sized to it.
    ''' </summary>
    Dim LineMax As Integer                           '入力行数
    Dim 計算装置 As New mcCalc

    ''' <summary>
    ''' One slot per input line, indexed by line number; a row shows an answer only when 正常計算 is
    ''' True for it.
    ''' </summary>
    Dim 計算結果() As Double            '処理結果
    Dim 正常計算() As Boolean           '計算処理に成功したか？
    Dim A行頭位置 As New ArrayList         'LineMaxにスクロールしても1行目が表示された時の先頭位置
    ''' <summary>
    ''' Pixel height of TextBox1's font, refreshed by 答えデータ表示 and used by yから行番号 to aim at the
    ''' middle of a row.
    ''' </summary>
    Dim Font高 As Int32
    ''' <summary>
    ''' Set by TextChanged and cleared by the timer after a recompute, so a burst of typing causes
    ''' at most one pass per tick.
    ''' </summary>
    Dim 答欄の再表示指令 As Boolean = False

    ''' <summary>
    ''' Top visible line seen at the last check of 表示領域が変わった.
    ''' </summary>
    Private 表示先頭行メモ As Int32
    ''' <summary>
    ''' Parallel lists where entry i of the names matches entry i of the values; both are emptied at
    ''' the start of every full pass.
    ''' </summary>
    Dim 変数名List As New ArrayList
    Dim 変数値list As New ArrayList


    Private Sub Form計算式_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' A stored width of 0 is taken as no saved layout, so the designer size stays.
        If My.Settings.計算式答欄width <> 0 Then
            Size = My.Settings.計算式windowSize
            SplitContainer1.SplitterDistance = My.Settings.計算式答欄width
        End If

        ' Assigning the index raises SelectedIndexChanged, which writes the same value back to
        ' settings.
        ComboBox処理対象.SelectedIndex = My.Settings.計算文字変更対象
        一括計算処理()
        ' The first pass runs before the timer starts, so answers show at once and ticks only
        ' react to later changes.
        Timer1.Start()
        TextBox1.Select()
    End Sub
    Private Sub Form計算式_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If My.Settings.計算式windowSize <> Size Then
            My.Settings.計算式windowSize = Size
        End If

        If My.Settings.計算式答欄width <> SplitContainer1.SplitterDistance Then
            My.Settings.計算式答欄width = SplitContainer1.SplitterDistance
        End If
    End Sub
    Private Sub TextBox1_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox1.TextChanged
        ' Last non-blank character of the whole text, not of the edited line; a trailing operator
        ' means the expression is unfinished, so "10+2+" requests no recompute until the next
        ' operand.
        Dim last As String = Strings.Right(TextBox1.Text.TrimEnd(), 1)
        If last = "+" Then
            Exit Sub
        End If
        If last = "-" Then
            Exit Sub
        End If
        If last = "/" Then
            Exit Sub
        End If
        If last = "*" Then
            Exit Sub
        End If

        答欄の再表示指令 = True
    End Sub

    Public Function 現在の先頭行() As Integer
        Return yから行番号(0)
    End Function

    Public Function yから行番号(ByVal y As Integer) As Integer
        ' Probes x=4, half a font height below y, so the point falls inside the row; the character
        ' found there gives the line number.
        Dim p As New Point(4, y + Font高 * 0.5)
        Dim a As Integer = TextBox1.GetCharIndexFromPosition(p)
        yから行番号 = TextBox1.GetLineFromCharIndex(a)
    End Function

    Private Sub 一括計算処理()
        ' An empty text gives Lines.Length 0, LineMax -1 and empty arrays, so no line is
        ' processed.
        LineMax = (TextBox1.Lines.Length - 1)           '入力行数

        ReDim 計算結果(LineMax)
        ReDim 正常計算(LineMax)

        変数名List.Clear()
        変数値list.Clear()

        Dim i As Integer
        For i = 0 To LineMax
            行計算(i)
        Next i

        答えデータ表示()

    End Sub
    Private Sub 行計算(ByVal 行 As Integer)
        If 行 >= TextBox1.Lines.Length Then
            Exit Sub
        End If

        Dim s As String = TextBox1.Lines(行)

        ' 数式, not 算術記号: digits, . = / * + - ( ) are narrowed and ÷ × become / * before the
        ' regex and the character filter see the line.
        s = 半角化(s, 数式)

        ' The pattern is not anchored, so the first "word =" anywhere makes the line a definition:
        ' "a = 3*2" gives name "a" and expression " 3*2".
        Dim a正規表現 As New System.Text.RegularExpressions.Regex("\s*(\w+)\s*=(.*)", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Dim m As System.Text.RegularExpressions.Match = a正規表現.Match(s)
        Dim a返り値 As Boolean           '計算処理に成功したか？
        Dim 変数指定 As Boolean = m.Success
        Dim 変数名 As String = ""
        If 変数指定 Then
            変数名 = m.Groups(1).Value
            s = m.Groups(2).Value
        End If
        ' Substitution comes before the character filter because \w also matches names such as
        ' kanji, which the filter would strip.
        s = 計算式の変数置換(s)

        ' Only lowercase letters, digits, operators, parentheses, dot, caret, space and tab
        ' survive; for example "りんご 120*3個" becomes "120*3".
        s = 計算式から漢字等の除去(s).Trim()

        ' A blank or text-only line leaves 正常計算 False, so its answer row stays empty.
        If s = "" Then Exit Sub

        Dim a計算結果 As Double = 計算装置.evaluate(s)
        a返り値 = 計算装置.ok

        ' A definition line stores its value for later lines and leaves its own row without an
        ' answer.
        If 変数指定 Then
            変数名List.Add(変数名)
            変数値list.Add(a計算結果)
            Exit Sub
        End If

        計算結果(行) = a計算結果
        正常計算(行) = a返り値

        ' When mcCalc reports failure but the text starts with a digit, Val keeps the leading
        ' number; for example "3.5)" shows 3.5.
        If 正常計算(行) = False AndAlso Char.IsDigit(CType(Mid(Trim(s), 1, 1), Char)) Then
            計算結果(行) = Val(s)
            正常計算(行) = True
        End If

    End Sub

    Function 計算式から漢字等の除去(ByVal str As String) As String
        ' Narrowing and lowercasing come first so that full-width or capital input can pass the
        ' lowercase ASCII whitelist.
        str = StrConv(str, vbNarrow)        '半角変換
        str = str.ToLower()                 '英字を小文字に変換

        Dim sb As New System.Text.StringBuilder
        Dim strLen As Integer = Len(str)
        For i As Integer = 1 To strLen
            Dim s As String = Mid$(str, i, 1)
            If is計算式可能文字(s) Then
                sb.Append(s)
            End If
        Next i
        計算式から漢字等の除去 = sb.ToString()
    End Function

    ''' <summary>
    ''' "=" and "," are not listed, so they are dropped from the expression.
    ''' </summary>
    Private Function is計算式可能文字(ByVal c As String) As Boolean
        Select Case c
            Case "a" To "z", "0" To "9", "(", ")", _
                  "-", "+", "*", "/", ".", " ", "^", vbTab
                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' True when every character takes two bytes in Shift_JIS: "１２" gives 4 bytes for 2 characters,
    ''' while "1２" gives 3; an empty string gives 0 = 0 and so True.
    ''' </summary>
    Private Function is全角(ByVal str As String) As Boolean
        Static sjis As System.Text.Encoding = System.Text.Encoding.GetEncoding("Shift_JIS")
        Dim ascCt As Integer = str.Length
        Dim sjsCt As Integer = sjis.GetByteCount(str)

        Return (ascCt * 2) = sjsCt
    End Function

    ''' <summary>
    ''' Replacement is plain text in definition order, with each Double value converted to its
    ''' string form.
    ''' </summary>
    Public Function 計算式の変数置換(ByVal s As String) As String
        Dim i As Integer
        For i = 0 To 変数名List.Count - 1
            Dim 変数名 As String = 変数名List.Item(i)
            Dim 変数値 As String = 変数値list.Item(i)
            s = Replace(s, 変数名, 変数値)
        Next i

        計算式の変数置換 = s
    End Function
    ''' <summary>
    ''' TextBoxA line k matches text line 先頭行+k; the sum covers only the visible rows that computed
    ''' successfully.
    ''' </summary>
    Public Sub 答えデータ表示()

        Dim 書式 As String
        Dim 答えたデータ As Integer

        Dim s As System.Text.StringBuilder
        Dim 行 As Int32         'Integer

        Dim a計算結果 As String
        Dim 合計 As Double
        With Me.TextBox1
            Me.Font高 = .Font.Height

            Dim HS As Integer = System.Windows.Forms.SystemInformation.HorizontalScrollBarHeight
            ' Visible row count; for example, height 200, scrollbar 17 and font 15 give 183 \ 15 =
            ' 12 rows.
            Dim TextBox高 As Integer = (.Height - HS) \ Me.Font高
            答えたデータ = TextBox高
        End With
        書式 = ComboBox書式.Text

        Dim 先頭行 As Integer = Me.yから行番号(0)

        s = New System.Text.StringBuilder
        合計 = 0
        For 行 = 先頭行 To 先頭行 + 答えたデータ - 1

            ' 入力最終行より先へ表示させようとしている？
            If 行 > Me.LineMax Then Exit For

            If 正常計算(行) Then

                If 書式 = "" Then
                    a計算結果 = Me.計算結果(行)
                Else
                    a計算結果 = 書式化(Me.計算結果(行), 書式)
                End If
                合計 += Me.計算結果(行)
            Else
                ' Failed or blank rows still emit an empty line to keep alignment with TextBox1.
                a計算結果 = ""
            End If

            s.Append(a計算結果 & vbCrLf)

        Next

        Me.TextBoxA.Text = s.ToString()
        If 書式 = "" Then
            Me.Button合計.Text = 合計
        Else
            Me.Button合計.Text = 書式化(合計, 書式)
        End If
    End Sub
    ''' <summary>
    ''' A format that Format rejects is reported in the title bar, and the plain ToString value is
    ''' used instead.
    ''' </summary>
    Private Function 書式化(ByVal 数値 As Double, ByVal 書式 As String) As String

        Dim s As String

        Try
            s = Format(数値, 書式)
        Catch ex As Exception
            Me.Text = "書式指定が不正です"
            s = 数値.ToString()
        End Try

        書式化 = s
    End Function

    Private Sub Button半角化_Click(sender As System.Object, e As System.EventArgs) Handles Button半角化.Click
        TextBox1.Text = 半角化(TextBox1.Text, get処理対象())
    End Sub

    Private Sub Button全角化_Click(sender As System.Object, e As System.EventArgs) Handles Button全角化.Click
        TextBox1.Text = 全角化(TextBox1.Text, get処理対象())
    End Sub
    ''' <summary>
    ''' Any unlisted combo text falls back to 数字.
    ''' </summary>
    Private Function get処理対象() As Integer
        Dim s As String = ComboBox処理対象.Text

        Select Case s
            Case "全ての文字を"
                Return 全て
            Case "英数字を"
                Return 英数字
            Case "算術式を"
                Return 数式
            Case "算術記号を"
                Return 算術記号
            Case "数字だけを"
                Return 数字
            Case Else
                Return 数字
        End Select
    End Function

    ''' <summary>
    ''' These values are passed as 処理対象.
    ''' </summary>
    Const 全て As Integer = 0
    Const 数字 As Integer = 1
    Const 算術記号 As Integer = 2
    Const 数式 As Integer = 3
    Const 英数字 As Integer = 4

    ''' <summary>
    ''' 全て widens the whole string, then turns full-width ＊ and ／ into × and ÷. Other modes go
    ''' character by character and replace a character with its wide form only when it belongs to
    ''' the chosen class.
    ''' </summary>
    Private Function 全角化(ByVal s As String, ByVal 処理対象 As Integer) As String

        If 処理対象 = 全て Then
            s = StrConv(s, vbWide)
            s = s.Replace("＊", "×")
            s = s.Replace("／", "÷")
            Return s
        End If

        Dim sb As New System.Text.StringBuilder
        Dim strLen As Integer = Len(s)
        For i As Integer = 1 To strLen
            Dim c_n As Char = CType(Mid$(s, i, 1), Char)
            Dim c_w As Char = CType(StrConv(CStr(c_n), vbWide), Char)

            Select Case 処理対象
                ' In the operator modes, / and * widen to ÷ and × rather than to ＊ and ／.
                Case 算術記号, 数式
                    If c_n = "/"c Then
                        c_w = "÷"c
                    End If
                    If c_n = "*"c Then
                        c_w = "×"c
                    End If
            End Select

            Select Case 処理対象
                Case 算術記号
                    If InStr("/*+-", c_n) > 0 Then
                        c_n = c_w
                    End If
                Case 数式
                    ' 数式 widens operators, = and digits, while "." and parentheses stay narrow.
                    If InStr("/*+-=", c_n) > 0 Then
                        c_n = c_w
                    End If
                    ' 数字類である tests the original character, so a digit that is already full-width
                    ' is left alone.
                    If 数字類である(c_n) Then
                        c_n = c_w
                    End If
                Case 英数字
                    ' Only ASCII letters and digits are widened; kana and kanji also pass
                    ' IsLetterOrDigit but fail the < 128 test.
                    If Char.IsLetterOrDigit(c_n) And Asc(c_n) < 128 Then
                        c_n = c_w
                    End If
                Case 数字
                    If 数字類である(c_n) Then
                        c_n = c_w
                    End If
            End Select
            sb.Append(c_n)
        Next i
        全角化 = sb.ToString()
    End Function

    ''' <summary>
    ''' 全て first maps × and ÷ to ＊ and ／ so that StrConv narrows them to * and /; other modes narrow
    ''' only characters of the chosen class.
    ''' </summary>
    Private Function 半角化(ByVal s As String, ByVal 処理対象 As Integer) As String

        If 処理対象 = 全て Then
            s = s.Replace("×", "＊")
            s = s.Replace("÷", "／")
            s = StrConv(s, vbNarrow)
            Return s
        End If

        Dim sb As New System.Text.StringBuilder
        Dim strLen As Integer = Len(s)
        For i As Integer = 1 To strLen
            Dim c_w As Char = CType(Mid$(s, i, 1), Char)
            Dim c_n As Char = CType(StrConv(CStr(c_w), vbNarrow), Char)

            ' A character whose narrow form is above 128, such as ÷, keeps its original form as
            ' its candidate.
            If Asc(c_n) > 128 Then
                c_n = c_w
            End If

            Select Case 処理対象
                Case 算術記号
                    If InStr("/*+-", c_n) > 0 Then
                        c_w = c_n
                    End If
                Case 数式
                    ' ÷ and × keep themselves as candidates, and the next Select turns them into /
                    ' and *; for example "１２÷３" becomes "12/3".
                    If InStr(".=/*+-()÷×", c_n) > 0 Then
                        c_w = c_n
                    End If
                    If 数字類である(c_n) Then
                        c_w = c_n
                    End If
                Case 英数字
                    ' Every character whose narrow form is below 128 qualifies, so full-width
                    ' punctuation is narrowed too, not only letters and digits.
                    If Asc(c_n) < 128 Then
                        c_w = c_n
                    End If
                Case 数字
                    If 数字類である(c_n) Then
                        c_w = c_n
                    End If
            End Select

            ' In 算術記号 mode ÷ and × also become / and *, even though they are not in that mode's
            ' list.
            Select Case 処理対象
                Case 算術記号, 数式
                    If c_w = "÷"c Then
                        c_w = "/"c
                    End If
                    If c_w = "×"c Then
                        c_w = "*"c
                    End If
            End Select

            sb.Append(c_w)
        Next i
        半角化 = sb.ToString()
    End Function

    Public Function 数字類である(ByVal c As Char) As Boolean

        ' Restricts the test to codes up to 128, so full-width and other Unicode digits return
        ' False and only 0–9 count.
        If Asc(c) > 128 Then
            Return False
        End If

        If Char.IsNumber(c) Then
            Return True
        End If

        Return False
    End Function
    ''' <summary>
    ''' The memo is updated as a side effect, so each scroll change is reported once.
    ''' </summary>
    Public Function 表示領域が変わった() As Boolean
        Dim 現在行 As Int32

        現在行 = Me.現在の先頭行()

        If 現在行 <> Me.表示先頭行メモ Then
            Me.表示先頭行メモ = 現在行
            表示領域が変わった = True
        Else
            表示領域が変わった = False
        End If
    End Function

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        ' Or, not OrElse, evaluates both sides, so the scroll memo is refreshed even when the text
        ' flag alone triggers the pass.
        If Me.表示領域が変わった() Or 答欄の再表示指令 Then
            Timer1.Stop()
            一括計算処理()
            If 答欄の再表示指令 Then
                答欄の再表示指令 = False
            End If
            Timer1.Start()
        End If

    End Sub

    ''' <summary>
    ''' Public entry that forces a full recompute.
    ''' </summary>
    Public Sub 計算列設定()

        一括計算処理()

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)

        With Me.FontDialog1
            .Font = Me.TextBox1.Font

            If .ShowDialog() = DialogResult.OK Then

                Me.TextBox1.Font = .Font
            End If
        End With
    End Sub

    Private Sub TextBox合計_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs)

    End Sub

    Private Sub ClipMsg(s As String)
        Module1.SetClipText(s)
    End Sub
    
    Private Sub TextBoxA_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles TextBoxA.MouseClick
        With Me.TextBoxA
            ' The caret line after the click picks the answer row; a click past the text or on an
            ' empty row copies nothing.
            Dim a行インデックス As Integer = .GetFirstCharIndexOfCurrentLine()
            Dim a行 As Integer = .GetLineFromCharIndex(a行インデックス)
            If a行 >= .Lines.Length Then Exit Sub

            Dim s As String = .Lines(a行)
            If s = "" Then Exit Sub

            ClipMsg(s)

            クリップメッセージ(s)
        End With
    End Sub

    Private Sub Button全選択_Click(sender As System.Object, e As System.EventArgs) Handles Button全選択.Click
        ' Two-state button: the first click selects the text and copies the answer table, and the
        ' second copies only the expressions and clears the selection; entering TextBox1 resets
        ' it.
        If Button全選択.Text = "全選択" Then
            クリップメッセージ("計算結果と計算式欄")

            Me.TextBox1.SelectAll()
            ClipMsg(出力用文字列作成())

            Button全選択.Text = "コピー"
        Else
            クリップメッセージ("計算式欄")
            ClipMsg(Me.TextBox1.Text)
            Me.TextBox1.SelectionLength = 0

            Button全選択.Text = "全選択"
        End If
    End Sub

    Private Function 出力用文字列作成() As String
        Dim sb As New System.Text.StringBuilder

        With Me.TextBox1
            Dim 行 As Int32         'Integer
            ' Lines added since the last pass have no stored result and get an empty answer.
            For 行 = 0 To (.Lines.Length - 1)
                Dim 計算結果 As String = ""
                ' TextBoxA holds only the visible rows, so each line's answer comes from the last
                ' pass, in the form 答えデータ表示 gives it.
                If 行 <= Me.LineMax AndAlso 正常計算(行) Then
                    計算結果 = Me.計算結果(行)
                    If ComboBox書式.Text <> "" Then 計算結果 = 書式化(Me.計算結果(行), ComboBox書式.Text)
                End If

                sb.Append(計算結果 & vbTab)
                If 計算結果 <> "" Then
                    sb.Append("=")
                End If
                sb.Append(vbTab & .Lines(行) & vbCrLf)
            Next

        End With

        ' The closing row uses the button's text, which is the sum of the rows visible at the last
        ' render.
        sb.Append(Button合計.Text & vbTab & "=" & vbTab & "合計" & vbCrLf)

        出力用文字列作成 = sb.ToString()

    End Function

    Private Sub Button説明_Click(sender As System.Object, e As System.EventArgs)
        ProcessStart("Calculator.html")

    End Sub


    ''' <summary>
    ''' Reformats the stored results without recomputing them.
    ''' </summary>
    Private Sub ComboBox書式_TextChanged(sender As Object, e As System.EventArgs) Handles ComboBox書式.TextChanged
        答えデータ表示()
    End Sub

    Private Sub ButtonFont設定_Click(sender As System.Object, e As System.EventArgs) Handles ButtonFont設定.Click
        With Me.FontDialog1
            .Font = Me.TextBox1.Font

            If .ShowDialog() = DialogResult.OK Then

                Me.TextBox1.Font = .Font
            End If
        End With
    End Sub

    Private Sub Button合計_Click(sender As System.Object, e As System.EventArgs) Handles Button合計.Click
        クリップメッセージ(Button合計.Text)
        ClipMsg(Button合計.Text)
    End Sub
    Private Sub クリップメッセージ(ByVal クリップ内容 As String)
        ' Status messages go to the form title, and TextBox1_Enter restores the application title.
        Me.Text = クリップ内容 & " をクリップボードにコピーしました。"
    End Sub

    Private Sub ComboBox処理対象_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox処理対象.SelectedIndexChanged
        My.Settings.計算文字変更対象 = Me.ComboBox処理対象.SelectedIndex
    End Sub

    Private Sub TextBox1_Enter(sender As Object, e As System.EventArgs) Handles TextBox1.Enter
        Me.Text = My.Application.Info.Title
        Button全選択.Text = "全選択"
    End Sub
End Class
