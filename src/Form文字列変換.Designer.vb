Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form文字列変換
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form文字列変換))
        Me.Button半角化 = New System.Windows.Forms.Button()
        Me.Button全角化 = New System.Windows.Forms.Button()
        Me.ComboBox処理対象 = New System.Windows.Forms.ComboBox()
        Me.Button閉じる = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Button半角化
        '
        Me.Button半角化.BackColor = System.Drawing.Color.Cornsilk
        Me.Button半角化.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button半角化.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button半角化.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.Button半角化, "Button半角化")
        Me.Button半角化.ForeColor = System.Drawing.Color.Teal
        Me.Button半角化.Name = "Button半角化"
        Me.Button半角化.UseVisualStyleBackColor = False
        '
        'Button全角化
        '
        Me.Button全角化.BackColor = System.Drawing.Color.Cornsilk
        Me.Button全角化.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button全角化.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button全角化.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.Button全角化, "Button全角化")
        Me.Button全角化.ForeColor = System.Drawing.Color.Teal
        Me.Button全角化.Name = "Button全角化"
        Me.Button全角化.UseVisualStyleBackColor = False
        '
        'ComboBox処理対象
        '
        Me.ComboBox処理対象.BackColor = System.Drawing.Color.Linen
        Me.ComboBox処理対象.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.ComboBox処理対象, "ComboBox処理対象")
        Me.ComboBox処理対象.ForeColor = System.Drawing.Color.Teal
        Me.ComboBox処理対象.FormattingEnabled = True
        Me.ComboBox処理対象.Items.AddRange(New Object() {resources.GetString("ComboBox処理対象.Items"), resources.GetString("ComboBox処理対象.Items1"), resources.GetString("ComboBox処理対象.Items2"), resources.GetString("ComboBox処理対象.Items3"), resources.GetString("ComboBox処理対象.Items4")})
        Me.ComboBox処理対象.Name = "ComboBox処理対象"
        '
        'Button閉じる
        '
        Me.Button閉じる.BackColor = System.Drawing.Color.Cornsilk
        Me.Button閉じる.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button閉じる.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button閉じる.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.Button閉じる, "Button閉じる")
        Me.Button閉じる.ForeColor = System.Drawing.Color.Teal
        Me.Button閉じる.Name = "Button閉じる"
        Me.Button閉じる.UseVisualStyleBackColor = False
        '
        'Form文字列変換
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Honeydew
        Me.ControlBox = False
        Me.Controls.Add(Me.Button閉じる)
        Me.Controls.Add(Me.Button半角化)
        Me.Controls.Add(Me.Button全角化)
        Me.Controls.Add(Me.ComboBox処理対象)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form文字列変換"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Button半角化 As Button
    Friend WithEvents Button全角化 As Button
    Friend WithEvents ComboBox処理対象 As ComboBox
    Friend WithEvents Button閉じる As Button
End Class
