Namespace My

    ''' <summary>
    ''' The user-scoped settings of My Project/Settings.settings.
    ''' </summary>
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()), MySettings)

        Public Shared ReadOnly Property [Default]() As MySettings
            Get
                Return defaultInstance
            End Get
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("False")>
        Public Property English() As Boolean
            Get
                Return CType(Me("English"), Boolean)
            End Get
            Set
                Me("English") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property Window位置() As Global.System.Drawing.Point
            Get
                Return CType(Me("Window位置"), Global.System.Drawing.Point)
            End Get
            Set
                Me("Window位置") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0, 0")>
        Public Property 計算式windowSize() As Global.System.Drawing.Size
            Get
                Return CType(Me("計算式windowSize"), Global.System.Drawing.Size)
            End Get
            Set
                Me("計算式windowSize") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("True")>
        Public Property 答欄右() As Boolean
            Get
                Return CType(Me("答欄右"), Boolean)
            End Get
            Set
                Me("答欄右") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property SplitterDistance() As Integer
            Get
                Return CType(Me("SplitterDistance"), Integer)
            End Get
            Set
                Me("SplitterDistance") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("" & vbCrLf & "#,##0" & vbCrLf & "#,##0.0" & vbCrLf & "#,##0.00" & vbCrLf & "#,##0.000" & vbCrLf & "0" & vbCrLf & "0.0" & vbCrLf & "0.00" & vbCrLf & "0.000" & vbCrLf & "\\#,##0" & vbCrLf & "#,##0円")>
        Public Property 書式リスト() As String
            Get
                Return CType(Me("書式リスト"), String)
            End Get
            Set
                Me("書式リスト") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property 計算式() As String
            Get
                Return CType(Me("計算式"), String)
            End Get
            Set
                Me("計算式") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("メイリオ, 12pt")>
        Public Property テキストフォント() As Global.System.Drawing.Font
            Get
                Return CType(Me("テキストフォント"), Global.System.Drawing.Font)
            End Get
            Set
                Me("テキストフォント") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("")>
        Public Property 計算結果書式() As String
            Get
                Return CType(Me("計算結果書式"), String)
            End Get
            Set
                Me("計算結果書式") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property 計算文字変更対象() As Integer
            Get
                Return CType(Me("計算文字変更対象"), Integer)
            End Get
            Set
                Me("計算文字変更対象") = Value
            End Set
        End Property

        <Global.System.Configuration.UserScopedSettingAttribute(),
         Global.System.Configuration.DefaultSettingValueAttribute("0")>
        Public Property 計算式答欄width() As Integer
            Get
                Return CType(Me("計算式答欄width"), Integer)
            End Get
            Set
                Me("計算式答欄width") = Value
            End Set
        End Property
    End Class

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty

        Friend ReadOnly Property Settings() As Global.計算メモ.My.MySettings
            Get
                Return Global.計算メモ.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
