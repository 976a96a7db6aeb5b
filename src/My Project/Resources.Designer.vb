Namespace My.Resources

    ''' <summary>
    ''' The strings of My Project/Resources.resx, looked up in the current UI culture.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("計算メモ.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = Value
            End Set
        End Property

        Friend ReadOnly Property 計算式欄() As String
            Get
                Return ResourceManager.GetString("計算式欄", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property 計算結果と計算式欄() As String
            Get
                Return ResourceManager.GetString("計算結果と計算式欄", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property 合計() As String
            Get
                Return ResourceManager.GetString("合計", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property をクリップボードにコピーしました() As String
            Get
                Return ResourceManager.GetString("をクリップボードにコピーしました", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
