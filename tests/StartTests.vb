''' <summary>
''' Checks that showing the main window restores the memo, result format, window size, location and
''' splitter position from settings. After the user changes size, splitter and memo, closing the
''' window writes them back. Reload rereads the stored values, so the final asserts see what the
''' close saved rather than the in-memory settings.
''' </summary>
Public Class StartTests

    <Fact>
    Sub 設定のメモと書式と窓が戻り_閉じると保存される()
        設定.計算式 = "1+2" & vbCrLf & "3"
        設定.計算結果書式 = "0.0"
        設定.答欄右 = True
        設定.Window位置 = New Drawing.Point(20, 30)
        設定.計算式windowSize = New Drawing.Size(560, 380)
        設定.SplitterDistance = 300
        Dim f As New Form計算メモ
        f.Show()
        待つ()

        Assert.Equal("計算メモ", f.Text)
        Assert.Equal("1+2" & vbCrLf & "3", f.TextBox1.Text)
        Assert.Equal("0.0", f.ComboBox書式.Text)
        Assert.Equal(New Drawing.Size(560, 380), f.Size)
        Assert.Equal(New Drawing.Point(20, 30), f.Location)
        Assert.Equal(300, f.SplitContainer1.SplitterDistance)

        f.Size = New Drawing.Size(600, 400)
        f.SplitContainer1.SplitterDistance = 400
        f.TextBox1.Text = "4*5"
        f.Close()
        設定.Reload()
        Assert.Equal(New Drawing.Size(600, 400), 設定.計算式windowSize)
        Assert.Equal(400, 設定.SplitterDistance)
        Assert.Equal("4*5", 設定.計算式)
    End Sub

End Class
