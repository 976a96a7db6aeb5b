''' <summary>
''' Converts the whole text of the linked Form計算メモ's TextBox1 to half-width or full-width
''' characters. The conversion is limited to a character category chosen in ComboBox処理対象. That
''' choice is kept in My.Settings and restored on load. Form計算メモ must be assigned before either
''' convert button is clicked.
''' </summary>
Public Class Form文字列変換
    Public Form計算メモ As Form計算メモ
    Private Sub Form文字列変換_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Setting SelectedIndex here raises SelectedIndexChanged, which writes the same value
        ' straight back to the setting.
        ComboBox処理対象.SelectedIndex = My.Settings.計算文字変更対象
        Formをマウス位置に配置(Me, Button閉じる)
        Button閉じる.Select()
    End Sub
    '
    ' 置き換えするものを取得
    Private Function Get処理対象() As Integer
        ' Maps list position to the code 半角化 and 全角化 take. No selection leaves is全て.
        Dim h As Integer
        Select Case ComboBox処理対象.SelectedIndex
            Case 0
                h = is全て
            Case 1
                h = is算術記号
            Case 2
                h = is英数字
            Case 3
                h = is数式
            Case 4
                h = is数字
        End Select
        Return h
    End Function
    Private Sub ComboBox処理対象_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox処理対象.SelectedIndexChanged
        ' Saves every change so the next opening of the form restores it.
        My.Settings.計算文字変更対象 = ComboBox処理対象.SelectedIndex
    End Sub
    Private Sub Button閉じる_Click(sender As Object, e As EventArgs) Handles Button閉じる.Click
        Close()
    End Sub

    Private Sub Button半角化_Click(sender As Object, e As EventArgs) Handles Button半角化.Click
        With Form計算メモ
            ' Replaces the entire text, not just a selection; Get処理対象 decides which characters 半角化
            ' touches.
            .TextBox1.Text = 半角化(.TextBox1.Text, Get処理対象)
        End With
    End Sub
    Private Sub Button全角化_Click(sender As Object, e As EventArgs) Handles Button全角化.Click
        With Form計算メモ
            .TextBox1.Text = 全角化(.TextBox1.Text, Get処理対象)
        End With
    End Sub
End Class
