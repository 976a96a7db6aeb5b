Imports System.IO

Public Class ManualTests

    <Fact>
    Sub 説明書のページがプログラムのフォルダのdocにある()
        Dim フォルダ = Path.GetDirectoryName(New Uri(GetType(Form計算メモ).Assembly.CodeBase).LocalPath)
        ' CodeBase gives the assembly's build folder, even under shadow copying, and the manual
        ' must sit in its doc subfolder.
        Assert.Contains("計算メモ", File.ReadAllText(Path.Combine(フォルダ, "doc", "Calculator.html")))
    End Sub

End Class
