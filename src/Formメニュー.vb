''' <summary>
''' Pop-up menu placed at the mouse pointer that reports which button the user chose. Each command
''' button passes itself to DoCmd, which stores a name-derived command in Cmd and closes the form.
''' Closing through B閉じる or the Alt key leaves Cmd at its empty initial value, so an empty Cmd tells
''' the reader of the form that nothing was chosen.
''' </summary>
Public Class Formメニュー
    Public Cmd As String = ""
    Private Sub Formメニュー_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Formをマウス位置に配置(Me, B閉じる)
        ' Gives keyboard focus to the close button first, so no command button starts focused.
        B閉じる.Select()
    End Sub
    Private Sub DoCmd(b As Button)
        ' Drops the first character of the control name, so B保存 yields "保存" and BコピーC yields
        ' "コピーC"; command buttons need a one-character prefix for this to work.
        Cmd = Mid(b.Name, 2)
        Close()
    End Sub
    Private Sub B閉じる_Click(sender As Object, e As EventArgs) Handles B閉じる.Click
        Close()
    End Sub
    Private Sub B消去_Click(sender As Object, e As EventArgs) Handles B消去.Click
        DoCmd(B消去)
    End Sub
    Private Sub BコピーC_Click(sender As Object, e As EventArgs) Handles BコピーC.Click
        DoCmd(BコピーC)
    End Sub
    Private Sub BコピーA_Click(sender As Object, e As EventArgs) Handles BコピーA.Click
        DoCmd(BコピーA)
    End Sub

    Private Sub B保存_Click(sender As Object, e As EventArgs) Handles B保存.Click
        DoCmd(B保存)
    End Sub

    Private Sub B読込_Click(sender As Object, e As EventArgs) Handles B読込.Click
        DoCmd(B読込)
    End Sub

    Private Sub Formメニュー_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
    End Sub

    Private Sub Formメニュー_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
    End Sub

    Private Sub Formメニュー_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Keys.Menu is the Alt key, so pressing Alt dismisses the menu without setting Cmd.
        If e.KeyCode = Keys.Menu Then
            Close()
        End If
    End Sub
End Class
