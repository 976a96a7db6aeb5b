Imports System.ComponentModel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Formメニュー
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Formメニュー))
        Me.B消去 = New System.Windows.Forms.Button()
        Me.BコピーA = New System.Windows.Forms.Button()
        Me.BコピーC = New System.Windows.Forms.Button()
        Me.B読込 = New System.Windows.Forms.Button()
        Me.B保存 = New System.Windows.Forms.Button()
        Me.B閉じる = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'B消去
        '
        Me.B消去.BackColor = System.Drawing.Color.Ivory
        Me.B消去.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.B消去.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.B消去, "B消去")
        Me.B消去.ForeColor = System.Drawing.Color.Navy
        Me.B消去.Name = "B消去"
        Me.B消去.UseVisualStyleBackColor = False
        '
        'BコピーA
        '
        Me.BコピーA.BackColor = System.Drawing.Color.Ivory
        Me.BコピーA.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BコピーA.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.BコピーA, "BコピーA")
        Me.BコピーA.ForeColor = System.Drawing.Color.Navy
        Me.BコピーA.Name = "BコピーA"
        Me.BコピーA.UseVisualStyleBackColor = False
        '
        'BコピーC
        '
        Me.BコピーC.BackColor = System.Drawing.Color.Ivory
        Me.BコピーC.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BコピーC.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.BコピーC, "BコピーC")
        Me.BコピーC.ForeColor = System.Drawing.Color.Navy
        Me.BコピーC.Name = "BコピーC"
        Me.BコピーC.UseVisualStyleBackColor = False
        '
        'B読込
        '
        Me.B読込.BackColor = System.Drawing.Color.Ivory
        Me.B読込.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.B読込.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.B読込, "B読込")
        Me.B読込.ForeColor = System.Drawing.Color.Navy
        Me.B読込.Name = "B読込"
        Me.B読込.UseVisualStyleBackColor = False
        '
        'B保存
        '
        Me.B保存.BackColor = System.Drawing.Color.Ivory
        Me.B保存.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.B保存.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.B保存, "B保存")
        Me.B保存.ForeColor = System.Drawing.Color.Navy
        Me.B保存.Name = "B保存"
        Me.B保存.UseVisualStyleBackColor = False
        '
        'B閉じる
        '
        Me.B閉じる.BackColor = System.Drawing.Color.Ivory
        Me.B閉じる.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.B閉じる.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        resources.ApplyResources(Me.B閉じる, "B閉じる")
        Me.B閉じる.ForeColor = System.Drawing.Color.Navy
        Me.B閉じる.Name = "B閉じる"
        Me.B閉じる.UseVisualStyleBackColor = False
        '
        'Formメニュー
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.SkyBlue
        Me.ControlBox = False
        Me.Controls.Add(Me.B閉じる)
        Me.Controls.Add(Me.B保存)
        Me.Controls.Add(Me.B読込)
        Me.Controls.Add(Me.BコピーC)
        Me.Controls.Add(Me.BコピーA)
        Me.Controls.Add(Me.B消去)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Formメニュー"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents B消去 As Button
    Friend WithEvents BコピーA As Button
    Friend WithEvents BコピーC As Button
    Friend WithEvents B読込 As Button
    Friend WithEvents B保存 As Button
    Friend WithEvents B閉じる As Button
End Class
