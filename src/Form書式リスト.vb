''' <summary>
''' Help form whose two links hand documentation URLs on custom and standard numeric format strings
''' to Process.Start, which opens them in the system's default handler.
''' </summary>
Public Class Form書式リスト
    Private Sub LinkLabel書式説明_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel書式説明.LinkClicked
        Process.Start("https://docs.microsoft.com/ja-jp/dotnet/standard/base-types/custom-numeric-format-strings")
    End Sub

    Private Sub LinkLabel標準書式_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel標準書式.LinkClicked
        Process.Start("https://docs.microsoft.com/ja-jp/dotnet/standard/base-types/standard-numeric-format-strings")
    End Sub
End Class
