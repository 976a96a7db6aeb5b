Imports System.Globalization
Imports System.Threading

Public Class EnglishTests

    <Fact>
    Sub en文化では窓と通知が英語になり_変換の対象は同じ順に対応する()
        ' The UI culture is restored in Finally, so the tests that follow still see Japanese text.
        Dim 元の文化 = Thread.CurrentThread.CurrentUICulture
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("en")
        Try
            Dim f = 開く("1+2")
            Assert.Equal("Calculation memo", f.Text)
            Assert.Equal({"Menu", "Width", "Settings"}, {f.Buttonメニュー.Text, f.Button半角全角.Text, f.Button設定.Text})
            Assert.Equal("Exit", f.ToolStripMenuItem終了.Text)

            f.Button合計.PerformClick()
            Assert.Equal("3 copied to the clipboard.", f.Text)
            Dim 釦 = ""
            開いたら(Of Formメニュー)(
                Sub(m)
                    釦 = m.BコピーA.Text
                    m.BコピーA.PerformClick()
                End Sub)
            f.Buttonメニュー.PerformClick()
            Assert.Equal("Copy results and expressions", 釦)
            Assert.EndsWith("Total" & vbTab & "=" & vbTab & "3" & vbCrLf, Clipboard.GetText)

            f.Button半角全角.PerformClick()
            Dim 変換 = 開いている(Of Form文字列変換)()
            ' The targets keep the Japanese order, so index 3 (Expressions) widens "1+2" into
            ' "１＋２".
            Assert.Equal({"All characters", "Arithmetic symbols", "Letters and digits", "Expressions", "Digits only"},
                         変換.ComboBox処理対象.Items.Cast(Of String))
            変換.ComboBox処理対象.SelectedIndex = 3
            変換.Button全角化.PerformClick()
            Assert.Equal("１＋２", f.TextBox1.Text)
            変換.Close()

            ' The settings and format-list windows are only created here, never shown, because the
            ' test checks their captions alone.
            Using 窓 As New Form設定, 書式 As New Form書式リスト
                Assert.Equal({"Settings", "Results column on the right", "Format list"},
                             {窓.Text, 窓.CheckBox計算結果の欄を右側に.Text, 窓.Button書式リスト.Text})
                Assert.Equal({"Format list", "Custom numeric formats"}, {書式.Text, 書式.LinkLabel書式説明.Text})
            End Using
            f.Close()
        Finally
            Thread.CurrentThread.CurrentUICulture = 元の文化
        End Try
    End Sub

End Class
