<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form設定
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form設定))
        Me.Buttonフォント変更 = New System.Windows.Forms.Button()
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.CheckBox計算結果の欄を右側に = New System.Windows.Forms.CheckBox()
        Me.Button閉じる = New System.Windows.Forms.Button()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button書式リスト = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Buttonフォント変更
        '
        Me.Buttonフォント変更.BackColor = System.Drawing.Color.Cornsilk
        Me.Buttonフォント変更.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Buttonフォント変更.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Buttonフォント変更.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.Buttonフォント変更, "Buttonフォント変更")
        Me.Buttonフォント変更.ForeColor = System.Drawing.Color.Black
        Me.Buttonフォント変更.Name = "Buttonフォント変更"
        Me.Buttonフォント変更.UseVisualStyleBackColor = False
        '
        'CheckBox計算結果の欄を右側に
        '
        resources.ApplyResources(Me.CheckBox計算結果の欄を右側に, "CheckBox計算結果の欄を右側に")
        Me.CheckBox計算結果の欄を右側に.ForeColor = System.Drawing.Color.Black
        Me.CheckBox計算結果の欄を右側に.Name = "CheckBox計算結果の欄を右側に"
        Me.CheckBox計算結果の欄を右側に.UseVisualStyleBackColor = True
        '
        'Button閉じる
        '
        Me.Button閉じる.BackColor = System.Drawing.Color.Cornsilk
        Me.Button閉じる.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button閉じる.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button閉じる.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.Button閉じる, "Button閉じる")
        Me.Button閉じる.ForeColor = System.Drawing.Color.Black
        Me.Button閉じる.Name = "Button閉じる"
        Me.Button閉じる.UseVisualStyleBackColor = False
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Checked = My.MySettings.Default.English
        Me.CheckBox1.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "English", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CheckBox1.ForeColor = System.Drawing.Color.Black
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Button書式リスト
        '
        Me.Button書式リスト.BackColor = System.Drawing.Color.Cornsilk
        Me.Button書式リスト.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button書式リスト.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button書式リスト.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.Button書式リスト, "Button書式リスト")
        Me.Button書式リスト.ForeColor = System.Drawing.Color.Black
        Me.Button書式リスト.Name = "Button書式リスト"
        Me.Button書式リスト.UseVisualStyleBackColor = False
        '
        'Form設定
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.MintCream
        Me.Controls.Add(Me.Button書式リスト)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Button閉じる)
        Me.Controls.Add(Me.CheckBox計算結果の欄を右側に)
        Me.Controls.Add(Me.Buttonフォント変更)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form設定"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Buttonフォント変更 As Button
    Friend WithEvents FontDialog1 As FontDialog
    Friend WithEvents CheckBox計算結果の欄を右側に As CheckBox
    Friend WithEvents Button閉じる As Button
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Button書式リスト As Button
End Class
