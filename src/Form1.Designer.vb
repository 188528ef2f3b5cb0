<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.TextBox参照画像フォルダ = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem貼り付け = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemコピー = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem参照 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label参照画像 = New System.Windows.Forms.Label()
        Me.Label対象画像 = New System.Windows.Forms.Label()
        Me.TextBox入力画像フォルダ = New System.Windows.Forms.TextBox()
        Me.Label保存画像 = New System.Windows.Forms.Label()
        Me.TextBox出力画像フォルダ = New System.Windows.Forms.TextBox()
        Me.CheckBoxサブフォルダも対象 = New System.Windows.Forms.CheckBox()
        Me.CheckBox撮影日時 = New System.Windows.Forms.CheckBox()
        Me.CheckBox緯度経度 = New System.Windows.Forms.CheckBox()
        Me.CheckBox更新日を撮影日にする = New System.Windows.Forms.CheckBox()
        Me.ButtonExif情報付き画像作成 = New System.Windows.Forms.Button()
        Me.ProgressBar = New System.Windows.Forms.ProgressBar()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Button対象画像フォルダ = New System.Windows.Forms.Button()
        Me.Button参照画像フォルダ = New System.Windows.Forms.Button()
        Me.Button保存画像フォルダ = New System.Windows.Forms.Button()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox参照画像フォルダ
        '
        Me.TextBox参照画像フォルダ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox参照画像フォルダ.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TextBox参照画像フォルダ.Location = New System.Drawing.Point(376, 24)
        Me.TextBox参照画像フォルダ.Name = "TextBox参照画像フォルダ"
        Me.TextBox参照画像フォルダ.Size = New System.Drawing.Size(920, 38)
        Me.TextBox参照画像フォルダ.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem貼り付け, Me.ToolStripMenuItemコピー, Me.ToolStripMenuItem参照})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(204, 112)
        '
        'ToolStripMenuItem貼り付け
        '
        Me.ToolStripMenuItem貼り付け.Name = "ToolStripMenuItem貼り付け"
        Me.ToolStripMenuItem貼り付け.ShortcutKeyDisplayString = "V"
        Me.ToolStripMenuItem貼り付け.Size = New System.Drawing.Size(203, 36)
        Me.ToolStripMenuItem貼り付け.Text = "貼り付け"
        '
        'ToolStripMenuItemコピー
        '
        Me.ToolStripMenuItemコピー.Name = "ToolStripMenuItemコピー"
        Me.ToolStripMenuItemコピー.ShortcutKeyDisplayString = "C"
        Me.ToolStripMenuItemコピー.Size = New System.Drawing.Size(203, 36)
        Me.ToolStripMenuItemコピー.Text = "コピー"
        '
        'ToolStripMenuItem参照
        '
        Me.ToolStripMenuItem参照.Name = "ToolStripMenuItem参照"
        Me.ToolStripMenuItem参照.ShortcutKeyDisplayString = "S"
        Me.ToolStripMenuItem参照.Size = New System.Drawing.Size(203, 36)
        Me.ToolStripMenuItem参照.Text = "参照"
        '
        'Label参照画像
        '
        Me.Label参照画像.AutoSize = True
        Me.Label参照画像.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label参照画像.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label参照画像.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label参照画像.Location = New System.Drawing.Point(24, 28)
        Me.Label参照画像.Name = "Label参照画像"
        Me.Label参照画像.Size = New System.Drawing.Size(337, 30)
        Me.Label参照画像.TabIndex = 1
        Me.Label参照画像.Text = "参照画像フォルダ (Exif情報有り)"
        '
        'Label対象画像
        '
        Me.Label対象画像.AutoSize = True
        Me.Label対象画像.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label対象画像.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label対象画像.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label対象画像.Location = New System.Drawing.Point(24, 92)
        Me.Label対象画像.Name = "Label対象画像"
        Me.Label対象画像.Size = New System.Drawing.Size(339, 30)
        Me.Label対象画像.TabIndex = 3
        Me.Label対象画像.Text = "入力画像フォルダ (Exif情報無し)"
        '
        'TextBox入力画像フォルダ
        '
        Me.TextBox入力画像フォルダ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox入力画像フォルダ.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TextBox入力画像フォルダ.Location = New System.Drawing.Point(376, 88)
        Me.TextBox入力画像フォルダ.Name = "TextBox入力画像フォルダ"
        Me.TextBox入力画像フォルダ.Size = New System.Drawing.Size(920, 38)
        Me.TextBox入力画像フォルダ.TabIndex = 2
        '
        'Label保存画像
        '
        Me.Label保存画像.AutoSize = True
        Me.Label保存画像.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label保存画像.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label保存画像.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label保存画像.Location = New System.Drawing.Point(128, 144)
        Me.Label保存画像.Name = "Label保存画像"
        Me.Label保存画像.Size = New System.Drawing.Size(242, 30)
        Me.Label保存画像.TabIndex = 4
        Me.Label保存画像.Text = "➡ 出力保存先フォルダ "
        '
        'TextBox出力画像フォルダ
        '
        Me.TextBox出力画像フォルダ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox出力画像フォルダ.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TextBox出力画像フォルダ.Location = New System.Drawing.Point(376, 140)
        Me.TextBox出力画像フォルダ.Name = "TextBox出力画像フォルダ"
        Me.TextBox出力画像フォルダ.Size = New System.Drawing.Size(920, 38)
        Me.TextBox出力画像フォルダ.TabIndex = 5
        '
        'CheckBoxサブフォルダも対象
        '
        Me.CheckBoxサブフォルダも対象.AutoSize = True
        Me.CheckBoxサブフォルダも対象.ForeColor = System.Drawing.Color.Teal
        Me.CheckBoxサブフォルダも対象.Location = New System.Drawing.Point(24, 208)
        Me.CheckBoxサブフォルダも対象.Name = "CheckBoxサブフォルダも対象"
        Me.CheckBoxサブフォルダも対象.Size = New System.Drawing.Size(218, 34)
        Me.CheckBoxサブフォルダも対象.TabIndex = 6
        Me.CheckBoxサブフォルダも対象.Text = "サブフォルダも対象"
        Me.CheckBoxサブフォルダも対象.UseVisualStyleBackColor = True
        '
        'CheckBox撮影日時
        '
        Me.CheckBox撮影日時.AutoSize = True
        Me.CheckBox撮影日時.Checked = True
        Me.CheckBox撮影日時.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox撮影日時.ForeColor = System.Drawing.Color.Teal
        Me.CheckBox撮影日時.Location = New System.Drawing.Point(616, 208)
        Me.CheckBox撮影日時.Name = "CheckBox撮影日時"
        Me.CheckBox撮影日時.Size = New System.Drawing.Size(189, 34)
        Me.CheckBox撮影日時.TabIndex = 7
        Me.CheckBox撮影日時.Text = "撮影日時付加"
        Me.CheckBox撮影日時.UseVisualStyleBackColor = True
        '
        'CheckBox緯度経度
        '
        Me.CheckBox緯度経度.AutoSize = True
        Me.CheckBox緯度経度.ForeColor = System.Drawing.Color.Teal
        Me.CheckBox緯度経度.Location = New System.Drawing.Point(840, 208)
        Me.CheckBox緯度経度.Name = "CheckBox緯度経度"
        Me.CheckBox緯度経度.Size = New System.Drawing.Size(189, 34)
        Me.CheckBox緯度経度.TabIndex = 8
        Me.CheckBox緯度経度.Text = "緯度経度付加"
        Me.CheckBox緯度経度.UseVisualStyleBackColor = True
        '
        'CheckBox更新日を撮影日にする
        '
        Me.CheckBox更新日を撮影日にする.AutoSize = True
        Me.CheckBox更新日を撮影日にする.Checked = True
        Me.CheckBox更新日を撮影日にする.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox更新日を撮影日にする.ForeColor = System.Drawing.Color.Teal
        Me.CheckBox更新日を撮影日にする.Location = New System.Drawing.Point(304, 208)
        Me.CheckBox更新日を撮影日にする.Name = "CheckBox更新日を撮影日にする"
        Me.CheckBox更新日を撮影日にする.Size = New System.Drawing.Size(264, 34)
        Me.CheckBox更新日を撮影日にする.TabIndex = 9
        Me.CheckBox更新日を撮影日にする.Text = "更新日を撮影日にする"
        Me.CheckBox更新日を撮影日にする.UseVisualStyleBackColor = True
        '
        'ButtonExif情報付き画像作成
        '
        Me.ButtonExif情報付き画像作成.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonExif情報付き画像作成.Location = New System.Drawing.Point(1069, 208)
        Me.ButtonExif情報付き画像作成.Name = "ButtonExif情報付き画像作成"
        Me.ButtonExif情報付き画像作成.Size = New System.Drawing.Size(304, 48)
        Me.ButtonExif情報付き画像作成.TabIndex = 10
        Me.ButtonExif情報付き画像作成.Text = "Exif情報付き画像作成"
        Me.ButtonExif情報付き画像作成.UseVisualStyleBackColor = True
        '
        'ProgressBar
        '
        Me.ProgressBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar.Location = New System.Drawing.Point(0, 279)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(1393, 20)
        Me.ProgressBar.TabIndex = 11
        Me.ProgressBar.Visible = False
        '
        'Button対象画像フォルダ
        '
        Me.Button対象画像フォルダ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button対象画像フォルダ.Location = New System.Drawing.Point(1304, 80)
        Me.Button対象画像フォルダ.Name = "Button対象画像フォルダ"
        Me.Button対象画像フォルダ.Size = New System.Drawing.Size(77, 48)
        Me.Button対象画像フォルダ.TabIndex = 12
        Me.Button対象画像フォルダ.Text = "参照"
        Me.Button対象画像フォルダ.UseVisualStyleBackColor = True
        '
        'Button参照画像フォルダ
        '
        Me.Button参照画像フォルダ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button参照画像フォルダ.Location = New System.Drawing.Point(1304, 20)
        Me.Button参照画像フォルダ.Name = "Button参照画像フォルダ"
        Me.Button参照画像フォルダ.Size = New System.Drawing.Size(77, 48)
        Me.Button参照画像フォルダ.TabIndex = 13
        Me.Button参照画像フォルダ.Text = "参照"
        Me.Button参照画像フォルダ.UseVisualStyleBackColor = True
        '
        'Button保存画像フォルダ
        '
        Me.Button保存画像フォルダ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button保存画像フォルダ.Location = New System.Drawing.Point(1304, 136)
        Me.Button保存画像フォルダ.Name = "Button保存画像フォルダ"
        Me.Button保存画像フォルダ.Size = New System.Drawing.Size(77, 48)
        Me.Button保存画像フォルダ.TabIndex = 14
        Me.Button保存画像フォルダ.Text = "参照"
        Me.Button保存画像フォルダ.UseVisualStyleBackColor = True
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FloralWhite
        Me.ClientSize = New System.Drawing.Size(1391, 299)
        Me.Controls.Add(Me.Button保存画像フォルダ)
        Me.Controls.Add(Me.Button参照画像フォルダ)
        Me.Controls.Add(Me.Button対象画像フォルダ)
        Me.Controls.Add(Me.ProgressBar)
        Me.Controls.Add(Me.ButtonExif情報付き画像作成)
        Me.Controls.Add(Me.CheckBox更新日を撮影日にする)
        Me.Controls.Add(Me.CheckBox緯度経度)
        Me.Controls.Add(Me.CheckBox撮影日時)
        Me.Controls.Add(Me.CheckBoxサブフォルダも対象)
        Me.Controls.Add(Me.TextBox出力画像フォルダ)
        Me.Controls.Add(Me.Label保存画像)
        Me.Controls.Add(Me.Label対象画像)
        Me.Controls.Add(Me.TextBox入力画像フォルダ)
        Me.Controls.Add(Me.Label参照画像)
        Me.Controls.Add(Me.TextBox参照画像フォルダ)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "Jpeg画像ファイルCopy　Exif参照付加"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBox参照画像フォルダ As TextBox
    Friend WithEvents Label参照画像 As Label
    Friend WithEvents Label対象画像 As Label
    Friend WithEvents TextBox入力画像フォルダ As TextBox
    Friend WithEvents Label保存画像 As Label
    Friend WithEvents TextBox出力画像フォルダ As TextBox
    Friend WithEvents CheckBoxサブフォルダも対象 As CheckBox
    Friend WithEvents CheckBox撮影日時 As CheckBox
    Friend WithEvents CheckBox緯度経度 As CheckBox
    Friend WithEvents CheckBox更新日を撮影日にする As CheckBox
    Friend WithEvents ButtonExif情報付き画像作成 As Button
    Friend WithEvents ProgressBar As ProgressBar
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem貼り付け As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemコピー As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem参照 As ToolStripMenuItem
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents Button対象画像フォルダ As Button
    Friend WithEvents Button参照画像フォルダ As Button
    Friend WithEvents Button保存画像フォルダ As Button
End Class
