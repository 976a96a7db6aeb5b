Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's forms as a user would: events go through the controls' own On...
''' methods, so the handlers that the forms wire with Handles run.
''' </summary>
Module Helpers

    Public ReadOnly Property 設定 As 計算メモ.My.MySettings
        Get
            Return 計算メモ.My.MySettings.Default
        End Get
    End Property

    ''' <summary>
    ''' Shows the main window on a memo and waits for the timer's first pass.
    ''' </summary>
    Public Function 開く(memo As String, Optional 書式 As String = "") As Form計算メモ
        設定.計算式 = memo
        設定.計算結果書式 = 書式
        設定.答欄右 = True
        設定.SplitterDistance = 0
        Dim f As New Form計算メモ
        f.Show()
        待つ()
        Return f
    End Function

    Public Sub 待つ(Optional ms As Integer = 600)
        Dim t = Date.Now.AddMilliseconds(ms)
        Do While Date.Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Public Sub 発生(c As Object, method As String, e As EventArgs)
        c.GetType.GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public,
                            Nothing, {e.GetType}, Nothing).Invoke(c, {e})
    End Sub

    ''' <summary>
    ''' Runs act on the form of type T once a modal loop has shown it.
    ''' </summary>
    Public Sub 開いたら(Of T As Form)(act As Action(Of T))
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                Dim f = Application.OpenForms.OfType(Of T).FirstOrDefault
                If f Is Nothing OrElse Not f.Visible Then Return
                timer.Dispose()
                act(f)
            End Sub
        timer.Start()
    End Sub

    Public Function 開いている(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).First
    End Function

End Module
