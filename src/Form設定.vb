''' <summary>
''' Settings dialog that changes the main memo form through the MainForm field, which must be
''' assigned before any button or checkbox handler runs. It opens centred on its close button under
''' the mouse, and closes itself after a font is chosen or the format list dialog returns.
''' </summary>
Public Class Form設定
    Public MainForm As Form計算メモ

    Private Sub Form設定_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CheckBox計算結果の欄を右側に.Checked = My.Settings.答欄右
        Formをマウス位置に配置(Me, Button閉じる)
        Button閉じる.Select()
    End Sub

    Private Sub Buttonフォント変更_Click(sender As Object, e As EventArgs) Handles Buttonフォント変更.Click
        With FontDialog1
            .Font = MainForm.TextBox1.Font
            If .ShowDialog() = DialogResult.OK Then
                MainForm.TextBox1.Font = .Font
                MainForm.Button合計.Font = .Font
                Me.Close()
            End If
        End With
    End Sub

    Private Sub CheckBox計算結果の欄を右側に_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox計算結果の欄を右側に.CheckedChanged
        ' While the form is still loading it is not yet visible, so CanFocus is false and the
        ' Checked value set in Load is not written back or relaid out.
        If Not Me.CanFocus Then Exit Sub
        My.Settings.答欄右 = CheckBox計算結果の欄を右側に.Checked
        MainForm.答え欄の配置変更()
        Me.Activate()
    End Sub

    Private Sub Button閉じる_Click(sender As Object, e As EventArgs) Handles Button閉じる.Click
        Me.Close()
    End Sub

    Private Sub Button書式リスト_Click(sender As Object, e As EventArgs) Handles Button書式リスト.Click
        With New Form書式リスト
            .Top = Me.Top
            .Left = Me.Left

            .ShowDialog()
            .Dispose()
        End With

        Me.Close()
    End Sub
End Class
