' Shared helpers: shortening paths relative to SettingsFolder_Save, clipboard text access,
' full-width and half-width conversion limited to the character class picked by the is constants,
' text file reading and writing with the encoding chosen by extension, and placing forms near the
' mouse while keeping them on screen. 枠を画面内に収める stores how far it moved a frame in the WO_ fields,
' and 枠移動後マウス位置を修正する reads them, so the first must run before the second.
Imports System.Windows.Forms
Imports System.IO
Imports System.Text

Module Module1

    Public SettingsFolder_Save As String

    ''' <summary>
    ''' With SettingsFolder_Save "C:\S", "C:\S\a.txt" gives 文字数 4, the first 5 characters match
    ''' "C:\S\", and Mid from 6 returns "a.txt". Any other path comes back unchanged.
    ''' </summary>
    Public Function Get短縮Menuパス(path As String) As String
        Dim 文字数 = Len(SettingsFolder_Save)
        If B_Left(path, 文字数 + 1) <> SettingsFolder_Save & IO.Path.DirectorySeparatorChar Then Return path
        Return Mid(path, 文字数 + 2)
    End Function

    Public Function Get正規Path(短縮path As String) As String
        Return Path.Combine(SettingsFolder_Save, 短縮path)
    End Function

    ''' <summary>
    ''' Selects which characters 全角化 and 半角化 convert. is全て converts the whole string at once.
    ''' </summary>
    Public Const is全て = 0
    Public Const is数字 = 1
    Public Const is算術記号 = 2
    Public Const is数式 = 3
    Public Const is英数字 = 4

    ''' <summary>
    ''' 144 dpi gives 1.5.
    ''' </summary>
    Public Function 解像度倍数取得(m As Form) As Double
        Using g As Graphics = Graphics.FromHwnd(m.Handle)
            Return g.DpiX / 96
        End Using
    End Function

    Public Sub SetClipText(txt As String)
        Try
            ' An empty string clears the clipboard, because Clipboard.SetText rejects empty text.
            ' A busy clipboard only beeps.
            If txt = "" Then
                Clipboard.Clear()
            Else
                Clipboard.SetText(txt)
            End If
        Catch ex As Exception
            Beep()
        End Try
    End Sub

    ''' <summary>
    ''' Text wins. Otherwise each copied file path is followed by CRLF, so the result ends with a
    ''' line break. With neither, "" is returned.
    ''' </summary>
    Public Function GetClipText() As String
        If Clipboard.ContainsText() Then Return Clipboard.GetText()
        If Clipboard.ContainsFileDropList Then
            Dim sco = Clipboard.GetFileDropList
            Dim sb = New StringBuilder
            For i = 0 To sco.Count - 1
                sb.Append(sco.Item(i) & vbCrLf)
            Next
            Return sb.ToString
        End If
        Return ""

    End Function

    Public Sub ProcessStart(FileName As String)
        Try
            Process.Start(Path.Combine(My.Application.Info.DirectoryPath, FileName))
        Catch ex As Exception
            Beep()
        End Try
    End Sub

    ''' <summary>
    ''' Splits at the first occurrence only, so "a=b=c" with "=" gives "a" and "b=c". Empty text
    ''' leaves both halves "" and the flag False.
    ''' </summary>
    Public Class Split2
        Dim s0 As String = ""
        Dim s1 As String = ""
        Public 区切りが在った As Boolean = False
        Public Sub New(text As String, 区切文字 As String)
            If text = "" Then Return

            Dim p = text.IndexOf(区切文字)
            If p >= 0 Then
                s0 = text.Substring(0, p)
                s1 = text.Substring(p + Len(区切文字))
                区切りが在った = True
            Else
                s0 = text
                s1 = ""
                区切りが在った = False
            End If
        End Sub
        Public Function 前半() As String
            Return s0
        End Function
        Public Function 後半() As String
            Return s1
        End Function
    End Class

    Public Function 全角化(s As String, 処理対象 As Integer) As String
        If 処理対象 = is全て Then
            s = StrConv(s, VbStrConv.Wide)
            s = s.Replace("＊", "×")
            s = s.Replace("／", "÷")
            Return s
        End If

        Dim 結果 = New StringBuilder
        For i = 1 To Len(s)
            Dim c As Char = Mid(s, i, 1)
            ' StrConv returns a string, and only its first character is kept.
            Dim wc As Char = StrConv(c, VbStrConv.Wide)
            Select Case 処理対象
                ' In these two modes the wide form of / and * is ÷ and ×, so "1+2*3" with is算術記号
                ' becomes "1＋2×3".
                Case is算術記号, is数式
                    If c = "/" Then wc = "÷"
                    If c = "*" Then wc = "×"
            End Select
            Select Case 処理対象
                Case is算術記号
                    If InStr("/*+-", c) > 0 Then c = wc
                Case is数式
                    If InStr("/*+-=", c) > 0 Then c = wc
                    ' c is still the half-width character here, which is what 数字類である needs.
                    If 数字類である(c) Then c = wc
                Case is英数字
                    If (Char.IsLetterOrDigit(c)) And (Asc(c) < 128) Then c = wc
                Case is数字
                    If 数字類である(c) Then c = wc
            End Select
            結果.Append(c)
        Next

        Return 結果.ToString
    End Function

    Public Function 半角化(s As String, 処理対象 As Integer) As String
        If 処理対象 = is全て Then
            ' × and ÷ are turned into ＊ and ／ first, so the narrowing pass then makes them * and
            ' /.
            s = s.Replace("×", "＊")
            s = s.Replace("÷", "／")
            s = StrConv(s, VbStrConv.Narrow)
            Return s
        End If

        Dim 結果 = New StringBuilder
        For i = 1 To Len(s)
            Dim c As Char = Mid(s, i, 1)
            Dim nc As Char = StrConv(c, VbStrConv.Narrow)
            ' If narrowing still yields a non-ASCII character, the original is kept.
            If AscW(nc) > 128 Then nc = c
            Select Case 処理対象
                Case is算術記号
                    If InStr("/*+-", nc) > 0 Then c = nc
                Case is数式
                    ' The second Select then maps ÷ and × to / and *, so "１２×３" becomes "12*3".
                    If InStr(".=/*+-()÷×", nc) > 0 Then c = nc
                    If 数字類である(nc) Then c = nc
                Case is英数字
                    ' Any character whose narrow form is ASCII is converted, including symbols,
                    ' not only letters and digits.
                    If Asc(nc) < 128 Then c = nc
                Case is数字
                    If 数字類である(nc) Then c = nc
            End Select

            Select Case 処理対象
                Case is算術記号, is数式
                    If c = "÷" Then c = "/"
                    If c = "×" Then c = "*"
            End Select
            結果.Append(c)
        Next
        Return 結果.ToString
    End Function

    Public Function 数字類である(c As Char) As Boolean
        ' Full-width digits fail this test, so only the ASCII digits 0 to 9 count.
        If AscW(c) > 128 Then Return False
        If Char.IsNumber(c) Then Return True
        Return False
    End Function

    Private WO_枠差異 As Point
    Private WO_is枠変更 As Boolean

    ''' <summary>
    ''' The extension is compared in lower case, so ".UTF8" also selects UTF-8.
    ''' </summary>
    Private Function getEnco(file As String) As System.Text.Encoding
        Select Case IO.Path.GetExtension(file).ToLower
            Case ".utf8"
                Return System.Text.Encoding.UTF8
            Case Else
                Return System.Text.Encoding.Default
        End Select
    End Function

    Public Function TextRead(filepath As String) As String
        Return TextRead(filepath, getEnco(filepath))
    End Function
    ''' <summary>
    ''' A failed read returns "", the same result as an empty file.
    ''' </summary>
    Public Function TextRead(filepath As String, enco As System.Text.Encoding) As String
        Dim result = ""
        Try
            Using sr = New System.IO.StreamReader(filepath, enco)
                result = sr.ReadToEnd
            End Using
        Catch ex As Exception
            result = ""
        End Try
        Return result
    End Function

    Public Sub TextWrite(writeFilePath As String, 内容 As String)
        TextWrite(writeFilePath, 内容, getEnco(writeFilePath))
    End Sub
    Public Sub TextWrite(writeFilePath As String, 内容 As String, enco As System.Text.Encoding)
        Try
            ' Passing False overwrites any existing file. Errors are shown, not rethrown.
            Using sw As New StreamWriter(writeFilePath, False, enco)
                sw.Write(内容)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "TextWrite", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub Formをマウス位置に配置(fm As Form, c As Control)
        ' pt is the control centre's offset from the form's top-left corner, including the border
        ' and title bar. A control at (10,20) sized 80x30 has its client centre at (50,35) plus
        ' that frame offset.
        Dim pt = fm.PointToScreen(c.Location + New Size(c.Width * 0.5, c.Height * 0.5)) - fm.Location
        Formをマウス位置に配置(fm, pt)

        マウスカーソル位置指定(c)
    End Sub
    Public Sub Formをマウス位置に配置(fm As Form, 相対point As Point)
        Dim pt = Cursor.Position - 相対point
        fm.Location = pt
        Formを画面内に収める(fm)
    End Sub
    Public Sub マウスカーソル位置指定(c As Control)
        Dim center As Point
        With c
            center.X = .Width / 2
            center.Y = .Height / 2
            center = .PointToScreen(center)
        End With

        マウスカーソル位置指定(center)
    End Sub
    Public Sub マウスカーソル位置指定(位置 As Point)
        Cursor.Hide()
        Cursor.Position = 位置
        Cursor.Show()
    End Sub
    Public Sub Formを画面内に収める(fm As Form)
        Dim 枠 As Rectangle
        枠 = Nothing
        枠.Location = fm.Location
        枠.Size = fm.Size
        枠を画面内に収める(fm, 枠)
        fm.Location = 枠.Location
    End Sub
    Public Sub 枠を画面内に収める(fm As Form, ByRef 枠 As Rectangle)
        Dim 動作領域 = Screen.GetWorkingArea(fm)
        動作領域.Size -= 枠.Size

        Dim P0 As Point = 枠.Location

        枠.X = Math.Max(枠.X, 動作領域.X)
        枠.X = Math.Min(枠.X, 動作領域.X + 動作領域.Width)
        枠.Y = Math.Max(枠.Y, 動作領域.Y)
        枠.Y = Math.Min(枠.Y, 動作領域.Y + 動作領域.Height)

        ' Records whether and how far the frame moved, for 枠移動後マウス位置を修正する.
        WO_is枠変更 = P0 <> 枠.Location
        WO_枠差異 = 枠.Location - P0
    End Sub
    Public Sub 枠移動後マウス位置を修正する()
        If WO_is枠変更 Then
            ' Moves the cursor by the same offset, so it stays over the same point of the moved
            ' frame.
            Dim p = Cursor.Position + WO_枠差異
            マウスカーソル位置指定(p)
        End If
    End Sub

    Public Function B_Left(str As String, n As Integer) As String
        ' Returns the whole string when it is shorter than n.
        Return Left(str, n)
    End Function

End Module
