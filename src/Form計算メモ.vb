''' <summary>
''' A memo-style calculator: each line typed in TextBox1 is evaluated, and its answer appears in
''' RichTextBoxA level with that line, while Button合計 shows the sum. Edits and scrolling only set a
''' flag or move the first visible row; Timer1 polls for either and then runs 一括計算処理. That pass
''' sends every line through 行計算, which does variable substitution, character filtering and
''' 計算装置.evaluate, and fills 計算結果 and 計算状態. 答え欄表示 then renders just the visible slice of those
''' arrays. 変数 is emptied at the start of each pass, so an assignment affects only the lines below
''' it. The 答欄右 setting mirrors the panel and button layout and the column order of copied text.
''' </summary>
Public Class Form計算メモ

    ''' <summary>
    ''' Index of the last TextBox1 line at the last pass, which bounds 計算結果 and 計算状態; with empty
    ''' text it is -1, giving zero-length arrays.
    ''' </summary>
    Private LineMax As Integer
    Private 計算装置 As New mcCalc

    Private 計算結果() As Double
    ''' <summary>
    ''' Per-line state: "+" for a counted value, "=" for an assignment, " " for text that yielded no
    ''' number, and the Char default for lines skipped early (blank or empty after filtering); 答え
    ''' shows nothing for the last two.
    ''' </summary>
    Private 計算状態() As Char
    Private A行頭位置 As New ArrayList

    ''' <summary>
    ''' Row height in pixels, read by 答え欄表示 and used by Yから行番号 to aim at the middle of a row; it is
    ''' 0 until the first display.
    ''' </summary>
    Private Font高 As Integer
    ''' <summary>
    ''' Set by TextBox1_TextChanged and cleared by Timer1_Tick, so several keystrokes between ticks
    ''' cost a single pass.
    ''' </summary>
    Private 答欄の再表示指令 As Boolean = False
    ''' <summary>
    ''' First visible line at the last check; 表示領域が変わった compares against it to detect scrolling.
    ''' </summary>
    Private 表示先頭行メモ As Integer

    ''' <summary>
    ''' Variable name to value, filled top to bottom during a pass; a later assignment to the same
    ''' name overwrites the value for the lines below it.
    ''' </summary>
    Private 変数 As New Dictionary(Of String, Double)

    ''' <summary>
    ''' Bare file name with no folder, used as the default in both file dialogs, which always open
    ''' in SettingsFolder_Save.
    ''' </summary>
    Private FileName As String = ""

    Private Sub Form計算メモ_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SettingsFolder_Save = IO.Path.Combine(My.Application.Info.DirectoryPath, "Save")

        RichTextBoxA.LanguageOption = System.Windows.Forms.RichTextBoxLanguageOptions.UIFonts
        ' Mono gives every TextBox a ContextMenu of its own, which would hide ContextMenuStrip1.
        TextBox1.ContextMenu = Nothing

        Me.Location = My.Settings.Window位置

        Formを画面内に収める(Me)

        ' A width of 0 means no size has been saved yet, so the designer size is kept.
        If My.Settings.計算式windowSize.Width <> 0 Then
            Me.Size = My.Settings.計算式windowSize
        End If
        If My.Settings.答欄右 = False Then
            答え欄の配置変更()
        End If

        ' 0 means no distance was saved; the 答え欄の配置変更 call that follows sets SplitterDistance
        ' again from the answer panel's width.
        If My.Settings.SplitterDistance <> 0 Then
            SplitContainer1.SplitterDistance = My.Settings.SplitterDistance
        End If

        答え欄の配置変更()

        一括計算処理()

        ' Started only after the first pass, so every tick sees filled arrays.
        Timer1.Start()
        Me.Buttonメニュー.Select()

    End Sub

    Private Sub ComboBox書式_DropDown(sender As Object, e As EventArgs) Handles ComboBox書式.DropDown
        書式設定()
    End Sub
    Public Sub 書式設定()
        Dim data As String = My.Settings.書式リスト
        ' Each line of the setting becomes one format entry; CRLF is reduced to LF first, so both
        ' line endings split the same way.
        Dim reg() As String = Split(Replace(data, vbCrLf, vbLf), vbLf) '改行区切り (CRLF or a bare LF)
        With ComboBox書式
            .Items.Clear()
            For Each r As String In reg
                .Items.Add(r)
            Next
            .Refresh()
        End With
    End Sub
    Private Sub Form計算メモ_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        If My.Settings.計算式windowSize <> Me.Size Then
            My.Settings.計算式windowSize = Me.Size
        End If
        My.Settings.SplitterDistance = SplitContainer1.SplitterDistance
        My.Settings.Window位置 = Me.Location
        My.Settings.Save()
    End Sub

    Private Sub Form計算メモ_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
    End Sub
    Public Sub 答え欄の配置変更()
        ' The width is read before reparenting, so the answer panel keeps it in either position.
        ' Example with answers on the right: client width 600, splitter width 4 and w 150 give a
        ' distance of 446.
        Dim w As Integer = Panel答え.Width

        If My.Settings.答欄右 Then
            ' The answer panel is always the fixed one, so resizing the window widens or narrows
            ' only the input panel.
            SplitContainer1.FixedPanel = FixedPanel.Panel2
            Panel入力.Parent = SplitContainer1.Panel1
            Panel答え.Parent = SplitContainer1.Panel2
            SplitContainer1.SplitterDistance = Me.ClientSize.Width - SplitContainer1.SplitterWidth - w
        Else
            SplitContainer1.FixedPanel = FixedPanel.Panel1
            Panel答え.Parent = SplitContainer1.Panel1
            SplitContainer1.SplitterDistance = w
            Panel入力.Parent = SplitContainer1.Panel2
        End If
        ボタンの配置変更()
    End Sub
    Private Sub ボタンの配置変更()
        ' With answers on the right, the buttons chain rightward from the input panel's left edge
        ' and the format box sits at its right edge; otherwise the mirror image. Anchors follow
        ' the same side, so the controls stay in place when the panel resizes.
        If My.Settings.答欄右 Then
            Buttonメニュー.Left = 4
            Buttonメニュー.Anchor = AnchorStyles.Left Or AnchorStyles.Bottom
            右側に設置(Buttonメニュー, Button半角全角)
            右側に設置(Button半角全角, Button設定)
            ComboBox書式.Left = Panel入力.Width - ComboBox書式.Width - 4
            ComboBox書式.Anchor = AnchorStyles.Right Or AnchorStyles.Bottom

        Else
            Buttonメニュー.Left = Panel入力.Width - Buttonメニュー.Width - 4
            Buttonメニュー.Anchor = AnchorStyles.Right Or AnchorStyles.Bottom
            左側に設置(Buttonメニュー, Button半角全角)
            左側に設置(Button半角全角, Button設定)
            ComboBox書式.Left = 4
            ComboBox書式.Anchor = AnchorStyles.Left Or AnchorStyles.Bottom
        End If
        ComboBox書式.Top = Buttonメニュー.Top
    End Sub
    Private Sub 右側に設置(c As Control, c2 As Control)
        c2.Anchor = AnchorStyles.Left Or AnchorStyles.Bottom
        ' c2 goes 4 pixels to the right of c, at the same height.
        c2.Left = c.Left + c.Width + 4
        c2.Top = c.Top
    End Sub
    Private Sub 左側に設置(c As Control, c2 As Control)
        c2.Anchor = AnchorStyles.Right Or AnchorStyles.Bottom
        ' c2 goes 4 pixels to the left of c, at the same height.
        c2.Left = c.Left - c2.Width - 4
        c2.Top = c.Top
    End Sub


    Private Sub TextBoxA_TextChanged(sender As Object, e As EventArgs)
    End Sub

    Private Sub 一括計算処理()
        LineMax = TextBox1.Lines.Length - 1
        ReDim 計算結果(LineMax)
        ReDim 計算状態(LineMax)
        変数.Clear()
        Dim total As Double = 0
        For i As Integer = 0 To LineMax
            ' Assignment lines return 0, so they are left out of the total.
            total += 行計算(i)
        Next

        答え欄表示()

        Button合計.Text = 書式化(total, ComboBox書式.Text)

    End Sub
    Private Function 行計算(行 As Integer) As Double   'ユーザー入力行で計算する
        行計算 = 0
        ' Guards against a line count that changed since LineMax was taken.
        If 行 >= TextBox1.Lines.Length Then Exit Function
        Dim line As String = TextBox1.Lines(行)
        line = line.Trim

        If line = "" Then Exit Function


        line = 半角化(line, is数式)

        '変数代入を検索
        Dim re1 As New System.Text.RegularExpressions.Regex("\s*(\w+)\s*=(.*)", System.Text.RegularExpressions.RegexOptions.IgnoreCase)
        Dim m As System.Text.RegularExpressions.Match = re1.Match(line)
        Dim sw As Boolean = m.Success
        Dim txt As String = line
        Dim var As String = ""  '変数
        If sw Then
            var = m.Groups(1).Value
            txt = m.Groups(2).Value '計算式・答え
        End If

        ' Substitution must come before the filter below, which drops non-ASCII characters and
        ' would otherwise strip kanji variable names.
        txt = 計算式の変数置換(txt)   '-- 計算前に変数置換

        txt = 計算式から漢字等の除去(txt).Trim

        ' A line left empty by the filter (pure text, for example) keeps its default state and
        ' shows no answer.
        If txt = "" Then Exit Function

        Dim x As Double = 計算装置.evaluate(txt)
        Dim jotai As Char = " "
        ' An assignment stores the evaluated value whether or not 計算装置.ok is set, and the line is
        ' marked "=".
        If sw Then
            変数(var) = x
            jotai = "="
            行計算 = 0
        Else
            If 計算装置.ok Then
                jotai = "+"
            Else
                ' txt was trimmed and found non-empty above, so a first character exists. If
                ' evaluation failed but the text starts with a digit, Val takes the leading
                ' number: "12 apples" gives 12 and counts as "+".
                Dim c As Char = CChar(Mid(Trim(txt), 1, 1))
                If is数字(c) Then
                    x = Val(txt)
                    jotai = "+"
                End If
            End If
            行計算 = x
        End If


        計算結果(行) = x
        計算状態(行) = jotai
    End Function

    ''' <summary>
    ''' Scans for runs of characters that start with a name character (is文字類) and continue with name
    ''' characters or digits. Each finished run is looked up in 変数; a known name is replaced by its
    ''' value, and an unknown one is copied unchanged. When the character just before the run is a
    ''' digit, "*" is inserted: with tax = 0.1, "100tax+5" becomes "100*0.1+5".
    ''' </summary>
    Public Function 計算式の変数置換(計算式 As String) As String
        If 計算式 = "" Then Return ""

        Dim sb As New System.Text.StringBuilder
        ' Character before the current run; a run starting at index 0 keeps the space, so no "*"
        ' is added.
        Dim c0 As Char = " "c
        Dim sw As Boolean = False
        Dim 文字列 As String = ""

        Dim fin As Action =
                        Sub()
                            If 変数.ContainsKey(文字列) Then
                                If is数字(c0) Then
                                    sb.Append("*")
                                End If

                                sb.Append(変数(文字列).ToString)

                            Else
                                sb.Append(文字列)
                            End If
                        End Sub

        For i As Integer = 0 To 計算式.Length - 1
            Dim c As Char = 計算式(i)
            Dim isStr As Boolean = is文字類(c)

            If sw Then
                If isStr OrElse is数字(c) Then
                    文字列 &= c
                Else
                    sw = False
                    fin()
                    文字列 = ""
                    sb.Append(c)

                End If

            Else
                If isStr Then
                    sw = True
                    文字列 = c
                    If i > 0 Then
                        c0 = 計算式(i - 1)
                    End If
                Else
                    sb.Append(c)
                End If
            End If
        Next

        ' Flushes a name that runs to the end of the expression.
        If sw Then fin()
        Return sb.ToString
    End Function
    Public Function 計算式から漢字等の除去(str As String) As String


        ' Full-width characters are narrowed and then lowercased, so "ＡＢ１" reaches the filter as
        ' "ab1".
        str = StrConv(str, VbStrConv.Narrow)
        str = str.ToLower

        Dim s As System.Text.StringBuilder
        s = New System.Text.StringBuilder

        For i As Integer = 0 To Len(str) - 1
            Dim c = str(i)
            If Is計算式可能文字(c) Then
                ' A "%" after a digit and not followed by one is a percentage: "50%" becomes
                ' "50*0.01". A "%" between digits is kept as it is.
                If c = "%"c AndAlso
                    is数字(getChar(str, i - 1)) AndAlso
                    Not is数字(getChar(str, i + 1)) Then
                    s.Append("*0.01")
                Else
                    ' A digit directly before "(" means multiplication: "2(3+4)" becomes
                    ' "2*(3+4)". The neighbours are read from the unfiltered string, so "2 (3)"
                    ' gets no "*".
                    If c = "("c AndAlso is数字(getChar(str, i - 1)) Then
                        s.Append("*")
                    End If

                    s.Append(c)

                End If

            End If
        Next

        Return s.ToString
    End Function
    Private Function getChar(s As String, ix As Integer) As Char
        ' Out-of-range positions return Chr(0), which is not a digit, so the string's ends count
        ' as non-digits.
        If ix < 0 OrElse ix >= s.Length Then Return Chr(0)
        Return s(ix)
    End Function
    Private Function Is計算式可能文字(c As Char) As Boolean
        Select Case c
            Case "("c, ")"c,
                 "-"c, "+"c, "*"c, "/"c,
                 "."c, "^"c, "!"c, "\"c, "%"c,
                 " "c, vbTab
                Return True
        End Select
        ' Uppercase never reaches here, because the caller lowercases first; every character
        ' outside this set is dropped.
        If "a"c <= c AndAlso c <= "z"c Then Return True
        If "0"c <= c AndAlso c <= "9"c Then Return True

        Return False
    End Function

    Private Function is文字類(c As String) As Boolean
        '全角半角の変換必要
        Select Case c
            Case "a" To "z", "A" To "Z", "_" : Return True
            Case "" : Return False
        End Select


        ' Any character above code 127 (kanji, kana, full-width forms) counts as a name character.
        ' Digits do not, so a name cannot start with one.
        If AscW(c) > 127 Then Return True

        Return False
    End Function
    Private Function is数字(c As Char) As Boolean
        ' Char.IsDigit also accepts other Unicode decimal digits, such as full-width ones.
        Return Char.IsDigit(c)
    End Function

    Public Function Replace単語(対象文字列 As String,
                                 単語 As String, 置換単語 As String) As String
        Dim p1 As String = 対象文字列

        Dim sb As New System.Text.StringBuilder

        ' Each round appends the text before the next occurrence of 単語 and continues on the rest.
        ' An occurrence followed by a name character is kept as 単語, so "ab" inside "abc" is not
        ' replaced, and any other occurrence becomes 置換単語.
        Do
            Dim sp2 As New Split2(p1, 単語)
            If Not sp2.区切りが在った Then
                sb.Append(p1)
                Exit Do
            End If
            sb.Append(sp2.前半)
            p1 = sp2.後半

            Dim c As Char = CChar(B_Left(p1, 1))    '区切り文字右となり
            If Not is文字類(c) Then
                sb.Append(置換単語)
            Else
                sb.Append(単語)
            End If
        Loop

        Return sb.ToString
    End Function

    Public Sub 答え欄表示()
        Dim f As String = ComboBox書式.Text


        Dim r As Integer
        With TextBox1
            Font高 = .Font.Height
            Dim h As Integer = SystemInformation.HorizontalScrollBarHeight
            ' Rows that fit above the horizontal scroll bar. Example: height 320, bar 17 and font
            ' height 15 give 20.
            r = (.Height - h) \ Font高
        End With

        Dim n As Integer = Yから行番号(0)
        Dim rtB As New System.Text.StringBuilder
        Dim i1 As New List(Of Integer)
        Dim i2 As New List(Of Integer)

        ' The range is inclusive, so r + 1 rows are built, covering a partly visible last row;
        ' each row lines up with the TextBox line at the same position.
        For i As Integer = n To n + r
            If i > LineMax Then Exit For
            Dim str As String = 答え(i, f)
            ' i1 and i2 record each assignment value's start and length for colouring.
            If 計算状態(i) = "="c Then
                ' The offset is taken before the row is appended, so it points at the start of
                ' that row's answer in the final text.
                i1.Add(rtB.Length)
                i2.Add(str.Length)
            End If

            rtB.Append(str & vbLf)
        Next
        With RichTextBoxA
            ' Text is set before colouring, because the recorded offsets refer to this new text.
            .Text = rtB.ToString()
            For i = 0 To i1.Count - 1
                .Select(i1(i), i2(i))
                .SelectionColor = Color.Blue
            Next
        End With
    End Sub

    ''' <summary>
    ''' A line's answer as the answer column shows it: assignment values skip the chosen format.
    ''' </summary>
    Private Function 答え(行 As Integer, 書式 As String) As String
        ' Blank, skipped and non-numeric lines all fall to Case Else and show as empty.
        Select Case 計算状態(行)
            Case "+"c : Return 書式化(計算結果(行), 書式)
            Case "="c : Return 計算結果(行).ToString
            Case Else : Return ""
        End Select
    End Function

    Private Function 書式化(数値 As Double, 書式 As String) As String

        ' An empty format shows the plain ToString value; otherwise it uses VB Format, where
        ' "#,##0.00" turns 1234.5 into "1,234.50".
        If 書式 = "" Then Return 数値.ToString
        Try
            Return Format(数値, 書式)
        Catch ex As Exception
            ' An invalid format string is reported in the title bar, and the unformatted value is
            ' shown.
            Me.Text = "書式指定が不正です"
            Return 数値.ToString
        End Try
    End Function

    Public Function 表示領域が変わった() As Boolean
        Dim i As Integer = 現在の先頭行()
        ' The memo is updated on a change, so each scroll position reports True only once.
        If i <> 表示先頭行メモ Then
            表示先頭行メモ = i
            Return True
        End If
        Return False
    End Function
    Public Function 現在の先頭行() As Integer

        Return Yから行番号(0)
    End Function
    Public Function Yから行番号(y As Integer) As Integer
        ' Adding half the row height aims at the middle of the row at y.
        Dim p As New Point(4, y + Font高 / 2)
        ' Mono's TextBox leaves the scroll offset out of GetCharIndexFromPosition and gives it as
        ' the position of index 0, so it is added back there. It also counts lines from 1, .NET's
        ' from 0; less the line of index 0 the result is 0-based on both.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then p.Y += TextBox1.GetPositionFromCharIndex(0).Y
        Dim i As Integer = TextBox1.GetCharIndexFromPosition(p)
        Return TextBox1.GetLineFromCharIndex(i) - TextBox1.GetLineFromCharIndex(0)
    End Function
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' CanFocus is false while the form is not yet shown, which stops recalculation during
        ' loading.
        If Not CanFocus Then Exit Sub

        Dim ch As String = Microsoft.VisualBasic.Right(TextBox1.Text.TrimEnd, 1)
        ' Text ending in an operator (trailing blanks ignored) is mid-entry, so no recalculation
        ' is requested and the previous answers stay.
        Select Case ch
            Case "+", "-", "/", "*" : Exit Sub
        End Select

        答欄の再表示指令 = True
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Or evaluates both sides, so the scroll memo is refreshed even when the flag is already
        ' set. The timer is stopped while the pass runs and restarted after it.
        If Me.表示領域が変わった() Or 答欄の再表示指令 Then
            Timer1.Stop()
            一括計算処理()
            If 答欄の再表示指令 Then
                答欄の再表示指令 = False
            End If
            Timer1.Start()
        End If
    End Sub


    Private Sub ClipMsg(s As String)
        SetClipText(s)
    End Sub

    Private Sub RichTextBoxA_MouseClick(sender As Object, e As MouseEventArgs) Handles RichTextBoxA.MouseClick
        With RichTextBoxA
            If .Lines.Length = 0 Then Exit Sub
            ' The click has moved the caret, so this is the clicked row; its text is copied and
            ' echoed in the title bar.
            Dim i As Integer = .GetFirstCharIndexOfCurrentLine
            Dim n As Integer = .GetLineFromCharIndex(i)
            Dim m As String = .Lines(n)
            If m = "" Then Exit Sub
            ClipMsg(m)
            クリップメッセージ(m)
        End With
    End Sub

    Private Sub Buttonメニュー_Click(sender As Object, e As EventArgs) Handles Buttonメニュー.Click

        メニュー処理()

    End Sub

    Private Sub メニュー処理()
        Dim Cmd As String
        With New Formメニュー
            ' The dialog reports the chosen command through Cmd, which is read before the form is
            ' disposed.
            .ShowDialog()
            Cmd = .Cmd
            .Dispose()
        End With

        Select Case Cmd
            Case "消去" : TextBox1.Text = ""
            Case "保存" : 書き込み保存()
            Case "読込" : 読み込み()
            Case "コピーC"
                クリップメッセージ(My.Resources.計算式欄)
                ClipMsg(TextBox1.Text)

            Case "コピーA"
                クリップメッセージ(My.Resources.計算結果と計算式欄)
                ClipMsg(出力用文字列作成())
        End Select
    End Sub
    Private Function 出力用文字列作成() As String
        Dim txt As New System.Text.StringBuilder
        With TextBox1
            For i As Integer = 0 To .Lines.Length - 1
                Dim lin As String = .Lines(i)
                Dim ans As String = ""
                ' The answer column holds only the visible rows, so every line's answer is taken
                ' from the last pass.
                If i <= LineMax Then ans = 答え(i, ComboBox書式.Text)

                Dim e As String = ""
                If ans <> "" Then
                    e = "="
                End If
                ' Lines with no answer get an empty "=" column, so every row has three
                ' tab-separated fields.
                txt.Append(出力用文字列(lin, e, ans))
            Next
        End With
        ' The total row reuses Button合計's already formatted text.
        txt.Append(出力用文字列(My.Resources.合計, "=", Button合計.Text))

        Return txt.ToString
    End Function

    Private Function 出力用文字列(lin, equ, a) As String
        ' Column order follows the screen layout: with answers on the right, "3*4", "=", "12"
        ' becomes "3*4" TAB "=" TAB "12" CRLF, and otherwise the answer comes first.
        If My.Settings.答欄右 Then
            Return lin & vbTab & equ & vbTab & a & vbCrLf
        Else
            Return a & vbTab & equ & vbTab & lin & vbCrLf
        End If


    End Function
    Private Sub クリップメッセージ(クリップ内容 As String)
        ' The title bar serves as the status line for copy messages.
        Me.Text = クリップ内容 & " " & My.Resources.をクリップボードにコピーしました
    End Sub
    Private Sub Button設定_Click(sender As Object, e As EventArgs) Handles Button設定.Click
        設定()
    End Sub
    Private Sub 設定()
        ' Form設定 is the default instance, so repeated clicks reuse one window, whereas Button半角全角
        ' opens a new Form文字列変換 each time.
        With Form設定
            .MainForm = Me
            .Show()
        End With


    End Sub

    Private Sub Button合計_Click(sender As Object, e As EventArgs) Handles Button合計.Click
        クリップメッセージ(Button合計.Text)
        ClipMsg(Button合計.Text)
    End Sub

    Private Sub ComboBox書式_TextChanged(sender As Object, e As EventArgs) Handles ComboBox書式.TextChanged
        If Not CanFocus Then Exit Sub

        一括計算処理()
    End Sub

    Private Sub Button半角全角_Click(sender As Object, e As EventArgs) Handles Button半角全角.Click
        With New Form文字列変換
            .Form計算メモ = Me
            .Show()
        End With
    End Sub

    Private Sub ToolStripMenuItem元に戻す_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem元に戻す.Click
        TextBox1.Undo()
    End Sub

    Private Sub ToolStripMenuItem切り取り_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem切り取り.Click
        TextBox1.Cut()
    End Sub

    Private Sub ToolStripMenuItemコピー_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemコピー.Click
        TextBox1.Copy()
    End Sub

    Private Sub ToolStripMenuItem貼り付け_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem貼り付け.Click
        TextBox1.Paste()
    End Sub

    Private Sub ToolStripMenuItem削除_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem削除.Click
        TextBox1.Clear()
    End Sub

    Private Sub ToolStripMenuItem消去_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem消去.Click
        TextBox1.Text = ""
    End Sub

    Private Sub ToolStripMenuItemすべて選択_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemすべて選択.Click
        TextBox1.SelectAll()
    End Sub

    Private Sub ToolStripMenuItem読み込み_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem読み込み.Click
        読み込み()

    End Sub

    Private Sub ToolStripMenuItem書き込み保存_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem書き込み保存.Click
        書き込み保存()
    End Sub

    Private Sub ToolStripMenuItem設定_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem設定.Click
        設定()
    End Sub

    Private Sub ToolStripMenuItem説明書_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem説明書.Click
        説明書()
    End Sub

    Private Sub 読み込み()
        With OpenFileDialog1
            .InitialDirectory = SettingsFolder_Save
            .Filter = "*.utf8|*.utf8|*.txt|*.txt|*.*|*.*"
            .FileName = FileName
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim fn As String = .FileName
                ' Only the name is kept; setting the text raises TextChanged, so the next tick
                ' recalculates everything.
                FileName = IO.Path.GetFileName(fn)
                TextBox1.Text = TextRead(fn)
            End If
        End With
    End Sub

    Private Sub 書き込み保存()
        With SaveFileDialog1
            .Filter = "*.utf8|*.utf8|*.txt|*.txt|*.*|*.*"
            .InitialDirectory = SettingsFolder_Save
            .FileName = FileName
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                ' FileName is not updated here, so the next dialog still suggests the last loaded
                ' name.
                TextWrite(.FileName, TextBox1.Text)
            End If
        End With


    End Sub

    Private Sub 説明書()
        ' The manual is looked up in a doc folder beside the executable.
        Dim path2 As String = My.Application.Info.DirectoryPath & "\doc\Calculator.html"

        Debug.Print(path2)
        ProcessStart(path2)

    End Sub

    Private Sub ToolStripMenuItem終了_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem終了.Click
        Me.Close()
    End Sub

    Private Sub Form計算メモ_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        Select Case Me.WindowState
            Case FormWindowState.Maximized
            Case FormWindowState.Minimized
                Exit Sub
            Case Else
        End Select

    End Sub

    Private Sub Form計算メモ_Activated(sender As Object, e As EventArgs) Handles MyBase.Activated
        ' The window is pulled back on screen on every activation, not just at load.
        Formを画面内に収める(Me)
    End Sub

    Public Sub DragEnterSub(e As System.Windows.Forms.DragEventArgs)
        'コントロール内にドラッグされたとき実行される
        'ドラッグされているデータがファイルだったか調べる
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim st As String = DragDropGetPath(e)
            Dim ext As String = System.IO.Path.GetExtension(st).ToLower

            'ファイルならば、マウスカーソルを[ドロップ]にする
            Select Case ext
                ' Only dropped .utf8 and .txt files are accepted; any other data leaves the effect
                ' at None.
                Case ".utf8", ".txt"

                    e.Effect = DragDropEffects.Copy

                    Exit Sub
                Case Else

            End Select

        End If

        e.Effect = DragDropEffects.None
    End Sub
    Public Function DragDropGetPath(e As System.Windows.Forms.DragEventArgs) As String

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            'コントロール内にドロップされたとき実行される
            'ドロップされたすべてのファイル名を取得する
            Dim fileName As String() =
                   CType(e.Data.GetData("FileDrop", False), String())
            '先頭のファイル名を返す
            If fileName.Length > 0 Then
                ' With several files dropped, only the first is used.
                Return fileName(0)
            End If
            Return ""

        ElseIf e.Data.GetDataPresent(DataFormats.[Text], True) Then
            'TextBoxへテキストのドラッグ＆ドロップやコピー＆貼り付けを許可するため、
            'TextBoxのAllowDropプロパティをtrueにする
            'テキストの場合の処理
            Return e.Data.GetData(DataFormats.[Text], False)

        End If
        Return ""
    End Function

    Private Sub TextBox1_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles TextBox1.DragDrop
        'ドロップされたとき実行される
        Dim path As String = DragDropGetPath(e)

        ' Reached only when DragEnterSub allowed the drop, so the path is a .utf8 or .txt file.
        Me.TextBox1.Text = TextRead(path)

    End Sub

    Private Sub TextBox1_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles TextBox1.DragEnter
        DragEnterSub(e)
    End Sub

    Private Sub Form計算メモ_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles MyBase.PreviewKeyDown

    End Sub

    Private Sub Form計算メモ_KeyDown(sender As Object, e As KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyData
            ' Alt pressed alone arrives as Menu with the Alt modifier and opens the same menu
            ' dialog as Buttonメニュー.
            Case System.Windows.Forms.Keys.Menu Or System.Windows.Forms.Keys.Alt
                メニュー処理()
        End Select

    End Sub

End Class
