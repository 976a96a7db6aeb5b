Imports System.IO

Public Class FormsTests

    <Fact>
    Sub メニューの命令がメモに届き_Altで開閉する()
        Dim f = 開く("1+2" & vbCrLf & "apples")

        開いたら(Of Formメニュー)(Sub(m) m.BコピーA.PerformClick())
        f.Buttonメニュー.PerformClick()
        ' Each memo line is written as expression, tab, "=", tab, answer. A line without an
        ' answer, like "apples", gets two tabs and no "=", and the total row comes last.
        Assert.Equal("1+2" & vbTab & "=" & vbTab & "3" & vbCrLf & "apples" & vbTab & vbTab & vbCrLf &
                     "合計" & vbTab & "=" & vbTab & "3" & vbCrLf, Clipboard.GetText)
        Assert.Equal("計算結果と計算式欄 をクリップボードにコピーしました。", f.Text)

        設定.答欄右 = False
        開いたら(Of Formメニュー)(Sub(m) m.BコピーA.PerformClick())
        f.Buttonメニュー.PerformClick()
        Assert.StartsWith("3" & vbTab & "=" & vbTab & "1+2" & vbCrLf, Clipboard.GetText)

        開いたら(Of Formメニュー)(Sub(m) m.BコピーC.PerformClick())
        f.Buttonメニュー.PerformClick()
        Assert.Equal(f.TextBox1.Text, Clipboard.GetText)
        Assert.Equal("計算式欄 をクリップボードにコピーしました。", f.Text)

        開いたら(Of Formメニュー)(Sub(m) 発生(m, "OnKeyDown", New KeyEventArgs(Keys.Menu Or Keys.Alt)))
        発生(f, "OnKeyDown", New KeyEventArgs(Keys.Menu Or Keys.Alt))
        Assert.Equal("1+2" & vbCrLf & "apples", f.TextBox1.Text)

        開いたら(Of Formメニュー)(Sub(m) m.B消去.PerformClick())
        発生(f, "OnKeyDown", New KeyEventArgs(Keys.Menu Or Keys.Alt))
        Assert.Equal("", f.TextBox1.Text)
        f.Close()
    End Sub

    <Fact>
    Sub 拡張子utf8はUTF8で_他はシステムの文字コードで読み書きする()
        Dim 内容 = "単価 = 120" & vbCrLf & "単価 * 3"
        Dim utf8 = Path.Combine(Path.GetTempPath, "計算メモ試験.UTF8")
        Dim txt = Path.Combine(Path.GetTempPath, "計算メモ試験.txt")

        ' Writing to the .UTF8 name puts the UTF-8 preamble first; the .txt name uses
        ' Encoding.Default. Reading a missing file yields "".
        TextWrite(utf8, 内容)
        TextWrite(txt, 内容)
        Assert.Equal(Text.Encoding.UTF8.GetPreamble.Concat(Text.Encoding.UTF8.GetBytes(内容)), File.ReadAllBytes(utf8))
        Assert.Equal(Text.Encoding.Default.GetPreamble.Concat(Text.Encoding.Default.GetBytes(内容)), File.ReadAllBytes(txt))
        Assert.Equal(内容, TextRead(utf8))
        Assert.Equal(内容, TextRead(txt))
        Assert.Equal("", TextRead(txt & ".none"))
    End Sub

    <Fact>
    Sub txtとutf8のファイルだけが落とせて_落とすと読み込まれる()
        Dim txt = Path.Combine(Path.GetTempPath, "計算メモ落とす.txt")
        File.WriteAllText(txt, "2*21", Text.Encoding.Default)
        Dim f = 開く("1")

        ' The drag effect depends only on the extension: "a.UTF8" does not exist yet is accepted,
        ' while "a.png" is refused.
        For Each 名前 In {txt, "a.UTF8", "a.png"}
            Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, {名前}), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
            f.DragEnterSub(e)
            Assert.Equal(If(名前.EndsWith("png"), DragDropEffects.None, DragDropEffects.Copy), e.Effect)
        Next

        発生(f.TextBox1, "OnDragDrop", New DragEventArgs(New DataObject(DataFormats.FileDrop, {txt}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        待つ()
        Assert.Equal("2*21", f.TextBox1.Text)
        Assert.Equal("42", f.Button合計.Text)
        f.Close()
    End Sub

    <Fact>
    Sub 右クリックメニューでメモを編集し_設定を開き_終了する()
        Dim f = 開く("1+2")
        Assert.Null(f.TextBox1.ContextMenu)
        Assert.Same(f.ContextMenuStrip1, f.TextBox1.ContextMenuStrip)
        f.ToolStripMenuItemすべて選択.PerformClick()
        f.ToolStripMenuItem切り取り.PerformClick()
        Assert.Equal("", f.TextBox1.Text)
        Assert.Equal("1+2", Clipboard.GetText)
        f.ToolStripMenuItem貼り付け.PerformClick()
        ' Each paste inserts at the caret, so two pastes give "1+21+2".
        f.ToolStripMenuItem貼り付け.PerformClick()
        Assert.Equal("1+21+2", f.TextBox1.Text)
        f.ToolStripMenuItem削除.PerformClick()
        Assert.Equal("", f.TextBox1.Text)
        f.TextBox1.Text = "5"
        f.ToolStripMenuItem消去.PerformClick()
        Assert.Equal("", f.TextBox1.Text)

        f.ToolStripMenuItem設定.PerformClick()
        開いている(Of Form設定).Close()

        f.TextBox1.Text = "7"
        ' Reload reads the stored settings back, which proves that 終了 saved the memo "7" and did
        ' not just keep it in memory.
        f.ToolStripMenuItem終了.PerformClick()
        Assert.True(f.IsDisposed)
        設定.Reload()
        Assert.Equal("7", 設定.計算式)
    End Sub

    <Fact>
    Sub 文字列変換は選んだ対象だけを全角化半角化し_選択を覚える()
        Dim 元 = "x=12+3*4/2"
        ' The order follows the combo: all characters, symbols only, letters and digits,
        ' expressions (letters stay narrow), digits only. * and / widen to × and ÷.
        Dim 全角 = {"ｘ＝１２＋３×４÷２", "x=12＋3×4÷2", "ｘ=１２+３*４/２", "x＝１２＋３×４÷２", "x=１２+３*４/２"}
        設定.計算文字変更対象 = 0
        Dim f = 開く(元)
        f.Button半角全角.PerformClick()
        Dim 変換 = 開いている(Of Form文字列変換)()

        For i = 0 To 4
            変換.ComboBox処理対象.SelectedIndex = i
            変換.Button全角化.PerformClick()
            Assert.Equal(全角(i), f.TextBox1.Text)
            変換.Button半角化.PerformClick()
            Assert.Equal(元, f.TextBox1.Text)
        Next
        ' The last target chosen, index 4, is written back to settings.
        Assert.Equal(4, 設定.計算文字変更対象)
        変換.Close()
        f.Close()
    End Sub

    <Fact>
    Sub 設定で答の欄の側と英語と書式リストが変わる()
        Dim f = 開く("1")
        f.Button設定.PerformClick()
        Dim 窓 = 開いている(Of Form設定)()
        Assert.True(窓.CheckBox計算結果の欄を右側に.Checked)

        窓.CheckBox計算結果の欄を右側に.Checked = False
        Assert.False(設定.答欄右)
        ' With the answers on the left, the answer panel moves into Panel1 and the menu button
        ' anchors to the right and bottom.
        Assert.Same(f.SplitContainer1.Panel1, f.Panel答え.Parent)
        Assert.Equal(AnchorStyles.Right Or AnchorStyles.Bottom, f.Buttonメニュー.Anchor)
        窓.CheckBox計算結果の欄を右側に.Checked = True
        Assert.Same(f.SplitContainer1.Panel2, f.Panel答え.Parent)

        窓.CheckBox1.Checked = True
        Assert.True(設定.English)
        窓.CheckBox1.Checked = False

        開いたら(Of Form書式リスト)(
            Sub(l)
                ' Lines split on both vbCrLf and a bare vbLf, giving three formats.
                l.TextBox1.Text = "0.0" & vbCrLf & "#,##0" & vbLf & "0.0000"
                l.ButtonOK.PerformClick()
            End Sub)
        窓.Button書式リスト.PerformClick()
        Assert.True(窓.IsDisposed)
        発生(f.ComboBox書式, "OnDropDown", EventArgs.Empty)
        Assert.Equal({"0.0", "#,##0", "0.0000"}, f.ComboBox書式.Items.Cast(Of String))
        f.Close()
    End Sub

End Class
