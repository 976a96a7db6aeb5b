<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form計算メモ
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form計算メモ))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel入力 = New System.Windows.Forms.Panel()
        Me.Buttonメニュー = New System.Windows.Forms.Button()
        Me.Button半角全角 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem元に戻す = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemすべて選択 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem切り取り = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemコピー = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem貼り付け = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem消去 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem読み込み = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem書き込み保存 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem設定 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem説明書 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem終了 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button設定 = New System.Windows.Forms.Button()
        Me.ComboBox書式 = New System.Windows.Forms.ComboBox()
        Me.Panel答え = New System.Windows.Forms.Panel()
        Me.RichTextBoxA = New System.Windows.Forms.RichTextBox()
        Me.Button合計 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel入力.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.Panel答え.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        resources.ApplyResources(Me.SplitContainer1, "SplitContainer1")
        Me.SplitContainer1.BackColor = System.Drawing.Color.PaleGoldenrod
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        resources.ApplyResources(Me.SplitContainer1.Panel1, "SplitContainer1.Panel1")
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel入力)
        '
        'SplitContainer1.Panel2
        '
        resources.ApplyResources(Me.SplitContainer1.Panel2, "SplitContainer1.Panel2")
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel答え)
        '
        'Panel入力
        '
        resources.ApplyResources(Me.Panel入力, "Panel入力")
        Me.Panel入力.Controls.Add(Me.Buttonメニュー)
        Me.Panel入力.Controls.Add(Me.Button半角全角)
        Me.Panel入力.Controls.Add(Me.TextBox1)
        Me.Panel入力.Controls.Add(Me.Button設定)
        Me.Panel入力.Controls.Add(Me.ComboBox書式)
        Me.Panel入力.Name = "Panel入力"
        '
        'Buttonメニュー
        '
        resources.ApplyResources(Me.Buttonメニュー, "Buttonメニュー")
        Me.Buttonメニュー.BackColor = System.Drawing.Color.Cornsilk
        Me.Buttonメニュー.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Buttonメニュー.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Buttonメニュー.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Buttonメニュー.ForeColor = System.Drawing.Color.Green
        Me.Buttonメニュー.Name = "Buttonメニュー"
        Me.Buttonメニュー.UseVisualStyleBackColor = False
        '
        'Button半角全角
        '
        resources.ApplyResources(Me.Button半角全角, "Button半角全角")
        Me.Button半角全角.BackColor = System.Drawing.Color.Cornsilk
        Me.Button半角全角.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button半角全角.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button半角全角.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button半角全角.ForeColor = System.Drawing.Color.Green
        Me.Button半角全角.Name = "Button半角全角"
        Me.Button半角全角.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.AcceptsReturn = True
        Me.TextBox1.AcceptsTab = True
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.AllowDrop = True
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "計算式", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox1.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "テキストフォント", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TextBox1.Font = My.MySettings.Default.テキストフォント
        Me.TextBox1.HideSelection = False
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Text = My.MySettings.Default.計算式
        '
        'ContextMenuStrip1
        '
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem元に戻す, Me.ToolStripMenuItemすべて選択, Me.ToolStripSeparator1, Me.ToolStripMenuItem切り取り, Me.ToolStripMenuItemコピー, Me.ToolStripMenuItem貼り付け, Me.ToolStripMenuItem削除, Me.ToolStripMenuItem消去, Me.ToolStripSeparator2, Me.ToolStripMenuItem読み込み, Me.ToolStripMenuItem書き込み保存, Me.ToolStripSeparator3, Me.ToolStripMenuItem設定, Me.ToolStripMenuItem説明書, Me.ToolStripMenuItem終了})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.ShowImageMargin = False
        '
        'ToolStripMenuItem元に戻す
        '
        resources.ApplyResources(Me.ToolStripMenuItem元に戻す, "ToolStripMenuItem元に戻す")
        Me.ToolStripMenuItem元に戻す.Name = "ToolStripMenuItem元に戻す"
        '
        'ToolStripMenuItemすべて選択
        '
        resources.ApplyResources(Me.ToolStripMenuItemすべて選択, "ToolStripMenuItemすべて選択")
        Me.ToolStripMenuItemすべて選択.Name = "ToolStripMenuItemすべて選択"
        '
        'ToolStripSeparator1
        '
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripMenuItem切り取り
        '
        resources.ApplyResources(Me.ToolStripMenuItem切り取り, "ToolStripMenuItem切り取り")
        Me.ToolStripMenuItem切り取り.Name = "ToolStripMenuItem切り取り"
        '
        'ToolStripMenuItemコピー
        '
        resources.ApplyResources(Me.ToolStripMenuItemコピー, "ToolStripMenuItemコピー")
        Me.ToolStripMenuItemコピー.Name = "ToolStripMenuItemコピー"
        '
        'ToolStripMenuItem貼り付け
        '
        resources.ApplyResources(Me.ToolStripMenuItem貼り付け, "ToolStripMenuItem貼り付け")
        Me.ToolStripMenuItem貼り付け.Name = "ToolStripMenuItem貼り付け"
        '
        'ToolStripMenuItem削除
        '
        resources.ApplyResources(Me.ToolStripMenuItem削除, "ToolStripMenuItem削除")
        Me.ToolStripMenuItem削除.Name = "ToolStripMenuItem削除"
        '
        'ToolStripMenuItem消去
        '
        resources.ApplyResources(Me.ToolStripMenuItem消去, "ToolStripMenuItem消去")
        Me.ToolStripMenuItem消去.Name = "ToolStripMenuItem消去"
        '
        'ToolStripSeparator2
        '
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        '
        'ToolStripMenuItem読み込み
        '
        resources.ApplyResources(Me.ToolStripMenuItem読み込み, "ToolStripMenuItem読み込み")
        Me.ToolStripMenuItem読み込み.Name = "ToolStripMenuItem読み込み"
        '
        'ToolStripMenuItem書き込み保存
        '
        resources.ApplyResources(Me.ToolStripMenuItem書き込み保存, "ToolStripMenuItem書き込み保存")
        Me.ToolStripMenuItem書き込み保存.Name = "ToolStripMenuItem書き込み保存"
        '
        'ToolStripSeparator3
        '
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        '
        'ToolStripMenuItem設定
        '
        resources.ApplyResources(Me.ToolStripMenuItem設定, "ToolStripMenuItem設定")
        Me.ToolStripMenuItem設定.Name = "ToolStripMenuItem設定"
        '
        'ToolStripMenuItem説明書
        '
        resources.ApplyResources(Me.ToolStripMenuItem説明書, "ToolStripMenuItem説明書")
        Me.ToolStripMenuItem説明書.Name = "ToolStripMenuItem説明書"
        '
        'ToolStripMenuItem終了
        '
        resources.ApplyResources(Me.ToolStripMenuItem終了, "ToolStripMenuItem終了")
        Me.ToolStripMenuItem終了.Name = "ToolStripMenuItem終了"
        '
        'Button設定
        '
        resources.ApplyResources(Me.Button設定, "Button設定")
        Me.Button設定.BackColor = System.Drawing.Color.Cornsilk
        Me.Button設定.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button設定.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button設定.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button設定.ForeColor = System.Drawing.Color.Green
        Me.Button設定.Name = "Button設定"
        Me.Button設定.UseVisualStyleBackColor = False
        '
        'ComboBox書式
        '
        resources.ApplyResources(Me.ComboBox書式, "ComboBox書式")
        Me.ComboBox書式.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "計算結果書式", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.ComboBox書式.ForeColor = System.Drawing.Color.Red
        Me.ComboBox書式.FormattingEnabled = True
        Me.ComboBox書式.Name = "ComboBox書式"
        Me.ComboBox書式.Text = My.MySettings.Default.計算結果書式
        '
        'Panel答え
        '
        resources.ApplyResources(Me.Panel答え, "Panel答え")
        Me.Panel答え.Controls.Add(Me.RichTextBoxA)
        Me.Panel答え.Controls.Add(Me.Button合計)
        Me.Panel答え.Name = "Panel答え"
        '
        'RichTextBoxA
        '
        resources.ApplyResources(Me.RichTextBoxA, "RichTextBoxA")
        Me.RichTextBoxA.BackColor = System.Drawing.Color.FloralWhite
        Me.RichTextBoxA.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBoxA.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "テキストフォント", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.RichTextBoxA.Font = My.MySettings.Default.テキストフォント
        Me.RichTextBoxA.ForeColor = System.Drawing.Color.Red
        Me.RichTextBoxA.Name = "RichTextBoxA"
        '
        'Button合計
        '
        resources.ApplyResources(Me.Button合計, "Button合計")
        Me.Button合計.BackColor = System.Drawing.Color.FloralWhite
        Me.Button合計.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "テキストフォント", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Button合計.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button合計.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.Button合計.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button合計.Font = My.MySettings.Default.テキストフォント
        Me.Button合計.ForeColor = System.Drawing.Color.Red
        Me.Button合計.Name = "Button合計"
        Me.Button合計.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 400
        '
        'SaveFileDialog1
        '
        resources.ApplyResources(Me.SaveFileDialog1, "SaveFileDialog1")
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        resources.ApplyResources(Me.OpenFileDialog1, "OpenFileDialog1")
        '
        'Form計算メモ
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.SplitContainer1)
        Me.KeyPreview = True
        Me.Name = "Form計算メモ"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel入力.ResumeLayout(False)
        Me.Panel入力.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.Panel答え.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Button半角全角 As System.Windows.Forms.Button
    Friend WithEvents Button設定 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Buttonメニュー As System.Windows.Forms.Button
    Friend WithEvents ComboBox書式 As System.Windows.Forms.ComboBox
    Friend WithEvents Button合計 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel入力 As System.Windows.Forms.Panel
    Friend WithEvents Panel答え As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem元に戻す As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem切り取り As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemコピー As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem貼り付け As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem削除 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItemすべて選択 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem読み込み As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem書き込み保存 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem設定 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem説明書 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem終了 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RichTextBoxA As System.Windows.Forms.RichTextBox
    Friend WithEvents ToolStripMenuItem消去 As System.Windows.Forms.ToolStripMenuItem
End Class
