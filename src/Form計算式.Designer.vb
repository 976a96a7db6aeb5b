<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form計算式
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form計算式))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Button合計 = New System.Windows.Forms.Button()
        Me.TextBoxA = New System.Windows.Forms.TextBox()
        Me.ButtonFont設定 = New System.Windows.Forms.Button()
        Me.ComboBox書式 = New System.Windows.Forms.ComboBox()
        Me.Button全選択 = New System.Windows.Forms.Button()
        Me.ComboBox処理対象 = New System.Windows.Forms.ComboBox()
        Me.Button半角化 = New System.Windows.Forms.Button()
        Me.Button全角化 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.FontDialog1 = New System.Windows.Forms.FontDialog()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.SplitContainer1.Panel1.Controls.Add(Me.Button合計)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TextBoxA)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.SplitContainer1.Panel2.Controls.Add(Me.ButtonFont設定)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ComboBox書式)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button全選択)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ComboBox処理対象)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button半角化)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Button全角化)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TextBox1)
        Me.SplitContainer1.Panel2.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.SplitContainer1.Size = New System.Drawing.Size(1194, 323)
        Me.SplitContainer1.SplitterDistance = 182
        Me.SplitContainer1.SplitterWidth = 9
        Me.SplitContainer1.TabIndex = 5
        '
        'Button合計
        '
        Me.Button合計.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button合計.BackColor = System.Drawing.Color.FloralWhite
        Me.Button合計.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button合計.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button合計.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button合計.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button合計.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button合計.ForeColor = System.Drawing.Color.Red
        Me.Button合計.Location = New System.Drawing.Point(17, 263)
        Me.Button合計.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Button合計.Name = "Button合計"
        Me.Button合計.Size = New System.Drawing.Size(160, 52)
        Me.Button合計.TabIndex = 11
        Me.Button合計.Text = "合計"
        Me.Button合計.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button合計.UseVisualStyleBackColor = False
        '
        'TextBoxA
        '
        Me.TextBoxA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxA.BackColor = System.Drawing.Color.FloralWhite
        Me.TextBoxA.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "テキストフォント", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBoxA.Font = My.MySettings.Default.テキストフォント
        Me.TextBoxA.ForeColor = System.Drawing.Color.Red
        Me.TextBoxA.Location = New System.Drawing.Point(17, 8)
        Me.TextBoxA.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.TextBoxA.Multiline = True
        Me.TextBoxA.Name = "TextBoxA"
        Me.TextBoxA.ReadOnly = True
        Me.TextBoxA.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.TextBoxA.ScrollBars = System.Windows.Forms.ScrollBars.Horizontal
        Me.TextBoxA.Size = New System.Drawing.Size(160, 243)
        Me.TextBoxA.TabIndex = 4
        Me.TextBoxA.TabStop = False
        Me.TextBoxA.WordWrap = False
        '
        'ButtonFont設定
        '
        Me.ButtonFont設定.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonFont設定.BackColor = System.Drawing.Color.Cornsilk
        Me.ButtonFont設定.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonFont設定.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.ButtonFont設定.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonFont設定.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonFont設定.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonFont設定.ForeColor = System.Drawing.Color.Teal
        Me.ButtonFont設定.Location = New System.Drawing.Point(379, 263)
        Me.ButtonFont設定.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.ButtonFont設定.Name = "ButtonFont設定"
        Me.ButtonFont設定.Size = New System.Drawing.Size(95, 52)
        Me.ButtonFont設定.TabIndex = 10
        Me.ButtonFont設定.Text = "Font"
        Me.ButtonFont設定.UseVisualStyleBackColor = False
        '
        'ComboBox書式
        '
        Me.ComboBox書式.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBox書式.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "計算結果書式", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBox書式.Font = New System.Drawing.Font("メイリオ", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox書式.FormattingEnabled = True
        Me.ComboBox書式.Items.AddRange(New Object() {"", "#,##0", "#,##0.0", "#,##0.00", "#,##0.000", "0", "0.0", "0.00", "0.000", "\\#,##0", "#,##0円"})
        Me.ComboBox書式.Location = New System.Drawing.Point(7, 263)
        Me.ComboBox書式.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.ComboBox書式.Name = "ComboBox書式"
        Me.ComboBox書式.Size = New System.Drawing.Size(221, 41)
        Me.ComboBox書式.TabIndex = 9
        Me.ComboBox書式.Text = My.MySettings.Default.計算結果書式
        '
        'Button全選択
        '
        Me.Button全選択.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button全選択.BackColor = System.Drawing.Color.Cornsilk
        Me.Button全選択.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button全選択.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button全選択.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button全選択.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button全選択.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button全選択.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button全選択.Location = New System.Drawing.Point(242, 263)
        Me.Button全選択.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Button全選択.Name = "Button全選択"
        Me.Button全選択.Size = New System.Drawing.Size(121, 52)
        Me.Button全選択.TabIndex = 7
        Me.Button全選択.Text = "全選択"
        Me.Button全選択.UseVisualStyleBackColor = False
        '
        'ComboBox処理対象
        '
        Me.ComboBox処理対象.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBox処理対象.BackColor = System.Drawing.Color.Linen
        Me.ComboBox処理対象.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox処理対象.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboBox処理対象.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ComboBox処理対象.ForeColor = System.Drawing.Color.Teal
        Me.ComboBox処理対象.FormattingEnabled = True
        Me.ComboBox処理対象.Items.AddRange(New Object() {"全ての文字を", "英数字を", "算術式を", "算術記号を", "数字だけを"})
        Me.ComboBox処理対象.Location = New System.Drawing.Point(496, 266)
        Me.ComboBox処理対象.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.ComboBox処理対象.Name = "ComboBox処理対象"
        Me.ComboBox処理対象.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ComboBox処理対象.Size = New System.Drawing.Size(221, 44)
        Me.ComboBox処理対象.TabIndex = 5
        '
        'Button半角化
        '
        Me.Button半角化.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button半角化.BackColor = System.Drawing.Color.Cornsilk
        Me.Button半角化.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button半角化.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button半角化.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button半角化.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button半角化.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button半角化.ForeColor = System.Drawing.Color.Teal
        Me.Button半角化.Location = New System.Drawing.Point(731, 263)
        Me.Button半角化.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Button半角化.Name = "Button半角化"
        Me.Button半角化.Size = New System.Drawing.Size(121, 52)
        Me.Button半角化.TabIndex = 4
        Me.Button半角化.Text = "半角化"
        Me.Button半角化.UseVisualStyleBackColor = False
        '
        'Button全角化
        '
        Me.Button全角化.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button全角化.BackColor = System.Drawing.Color.Cornsilk
        Me.Button全角化.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button全角化.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button全角化.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button全角化.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button全角化.Font = New System.Drawing.Font("メイリオ", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button全角化.ForeColor = System.Drawing.Color.Teal
        Me.Button全角化.Location = New System.Drawing.Point(866, 263)
        Me.Button全角化.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Button全角化.Name = "Button全角化"
        Me.Button全角化.Size = New System.Drawing.Size(121, 52)
        Me.Button全角化.TabIndex = 3
        Me.Button全角化.Text = "全角化"
        Me.Button全角化.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.AcceptsTab = True
        Me.TextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "計算式", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "テキストフォント", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox1.Font = My.MySettings.Default.テキストフォント
        Me.TextBox1.HideSelection = False
        Me.TextBox1.Location = New System.Drawing.Point(0, 8)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(988, 243)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Text = My.MySettings.Default.計算式
        Me.TextBox1.WordWrap = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 400
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(86, 4)
        '
        'Form計算式
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(13.0!, 24.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1194, 323)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.MinimumSize = New System.Drawing.Size(1181, 303)
        Me.Name = "Form計算式"
        Me.Text = "計算メモ"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxA As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ComboBox処理対象 As System.Windows.Forms.ComboBox
    Friend WithEvents Button半角化 As System.Windows.Forms.Button
    Friend WithEvents Button全角化 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Button全選択 As System.Windows.Forms.Button
    Friend WithEvents ComboBox書式 As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonFont設定 As System.Windows.Forms.Button
    Friend WithEvents Button合計 As System.Windows.Forms.Button

End Class
