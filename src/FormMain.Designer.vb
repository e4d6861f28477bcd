<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.LabelNStock = New System.Windows.Forms.Label()
        Me.Label登録数 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.削除 = New System.Windows.Forms.ToolStripMenuItem()
        Me.コードをコピーToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.アラート設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.個別シグナル履歴ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.クイック注文ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.ファイルToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.終了ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.初期設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ポップアップ設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.リスト項目表示設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.自動ログイン設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.証券口座設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ツールToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.低値動きToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.シグナル履歴ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.銘柄情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ヘルプToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.操作説明書ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.バージョン情報ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.登録解除ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TextBoxTime = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ListView2 = New System.Windows.Forms.ListView()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.チャートButton = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.銘柄登録Button = New System.Windows.Forms.Button()
        Me.銘柄削除Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelNCng = New System.Windows.Forms.Label()
        Me.LabelPercent = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.データ取得設定ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'LabelNStock
        '
        Me.LabelNStock.AutoSize = True
        Me.LabelNStock.BackColor = System.Drawing.Color.Transparent
        Me.LabelNStock.ForeColor = System.Drawing.Color.White
        Me.LabelNStock.Location = New System.Drawing.Point(555, 7)
        Me.LabelNStock.Name = "LabelNStock"
        Me.LabelNStock.Size = New System.Drawing.Size(11, 12)
        Me.LabelNStock.TabIndex = 38
        Me.LabelNStock.Text = "0"
        '
        'Label登録数
        '
        Me.Label登録数.AutoSize = True
        Me.Label登録数.BackColor = System.Drawing.Color.Transparent
        Me.Label登録数.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label登録数.ForeColor = System.Drawing.Color.White
        Me.Label登録数.Location = New System.Drawing.Point(479, 7)
        Me.Label登録数.Name = "Label登録数"
        Me.Label登録数.Size = New System.Drawing.Size(65, 12)
        Me.Label登録数.TabIndex = 37
        Me.Label登録数.Text = "登録銘柄数"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.White
        Me.Label26.Location = New System.Drawing.Point(6, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(73, 12)
        Me.Label26.TabIndex = 54
        Me.Label26.Text = "売り推奨銘柄"
        '
        'ListView1
        '
        Me.ListView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.ListView1.GridLines = True
        Me.ListView1.Location = New System.Drawing.Point(1, 32)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(682, 326)
        Me.ListView1.TabIndex = 35
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.削除, Me.コードをコピーToolStripMenuItem, Me.アラート設定ToolStripMenuItem, Me.個別シグナル履歴ToolStripMenuItem, Me.クイック注文ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(194, 114)
        '
        '削除
        '
        Me.削除.Name = "削除"
        Me.削除.Size = New System.Drawing.Size(193, 22)
        Me.削除.Text = "選択された銘柄を削除"
        '
        'コードをコピーToolStripMenuItem
        '
        Me.コードをコピーToolStripMenuItem.Name = "コードをコピーToolStripMenuItem"
        Me.コードをコピーToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.コードをコピーToolStripMenuItem.Text = "コードをコピー"
        '
        'アラート設定ToolStripMenuItem
        '
        Me.アラート設定ToolStripMenuItem.Name = "アラート設定ToolStripMenuItem"
        Me.アラート設定ToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.アラート設定ToolStripMenuItem.Text = "アラート設定"
        '
        '個別シグナル履歴ToolStripMenuItem
        '
        Me.個別シグナル履歴ToolStripMenuItem.Name = "個別シグナル履歴ToolStripMenuItem"
        Me.個別シグナル履歴ToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.個別シグナル履歴ToolStripMenuItem.Text = "個別シグナル履歴"
        '
        'クイック注文ToolStripMenuItem
        '
        Me.クイック注文ToolStripMenuItem.Name = "クイック注文ToolStripMenuItem"
        Me.クイック注文ToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.クイック注文ToolStripMenuItem.Text = "クイック注文"
        Me.クイック注文ToolStripMenuItem.Visible = False
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.White
        Me.Label25.Location = New System.Drawing.Point(6, 13)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(75, 12)
        Me.Label25.TabIndex = 53
        Me.Label25.Text = "買い推奨銘柄"
        '
        'ファイルToolStripMenuItem
        '
        Me.ファイルToolStripMenuItem.BackColor = System.Drawing.SystemColors.WindowFrame
        Me.ファイルToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CSVToolStripMenuItem, Me.終了ToolStripMenuItem})
        Me.ファイルToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ファイルToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ファイルToolStripMenuItem.Name = "ファイルToolStripMenuItem"
        Me.ファイルToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.ファイルToolStripMenuItem.Text = "ファイル"
        '
        'CSVToolStripMenuItem
        '
        Me.CSVToolStripMenuItem.Name = "CSVToolStripMenuItem"
        Me.CSVToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.CSVToolStripMenuItem.Text = "一括インポート"
        '
        '終了ToolStripMenuItem
        '
        Me.終了ToolStripMenuItem.BackColor = System.Drawing.SystemColors.Control
        Me.終了ToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.終了ToolStripMenuItem.Name = "終了ToolStripMenuItem"
        Me.終了ToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.終了ToolStripMenuItem.Text = "終了"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Black
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ファイルToolStripMenuItem, Me.設定ToolStripMenuItem, Me.ツールToolStripMenuItem, Me.ヘルプToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(683, 24)
        Me.MenuStrip1.TabIndex = 32
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        '設定ToolStripMenuItem
        '
        Me.設定ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.初期設定ToolStripMenuItem, Me.ポップアップ設定ToolStripMenuItem, Me.リスト項目表示設定ToolStripMenuItem, Me.データ取得設定ToolStripMenuItem, Me.自動ログイン設定ToolStripMenuItem, Me.証券口座設定ToolStripMenuItem})
        Me.設定ToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.設定ToolStripMenuItem.Name = "設定ToolStripMenuItem"
        Me.設定ToolStripMenuItem.Size = New System.Drawing.Size(45, 20)
        Me.設定ToolStripMenuItem.Text = "設定"
        '
        '初期設定ToolStripMenuItem
        '
        Me.初期設定ToolStripMenuItem.Name = "初期設定ToolStripMenuItem"
        Me.初期設定ToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.初期設定ToolStripMenuItem.Text = "初期設定"
        '
        'ポップアップ設定ToolStripMenuItem
        '
        Me.ポップアップ設定ToolStripMenuItem.Name = "ポップアップ設定ToolStripMenuItem"
        Me.ポップアップ設定ToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.ポップアップ設定ToolStripMenuItem.Text = "ポップアップ設定"
        '
        'リスト項目表示設定ToolStripMenuItem
        '
        Me.リスト項目表示設定ToolStripMenuItem.Name = "リスト項目表示設定ToolStripMenuItem"
        Me.リスト項目表示設定ToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.リスト項目表示設定ToolStripMenuItem.Text = "リスト項目表示設定"
        '
        '自動ログイン設定ToolStripMenuItem
        '
        Me.自動ログイン設定ToolStripMenuItem.Name = "自動ログイン設定ToolStripMenuItem"
        Me.自動ログイン設定ToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.自動ログイン設定ToolStripMenuItem.Text = "マーケットスピード自動ログイン設定"
        Me.自動ログイン設定ToolStripMenuItem.Visible = False
        '
        '証券口座設定ToolStripMenuItem
        '
        Me.証券口座設定ToolStripMenuItem.Name = "証券口座設定ToolStripMenuItem"
        Me.証券口座設定ToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.証券口座設定ToolStripMenuItem.Text = "証券口座設定"
        Me.証券口座設定ToolStripMenuItem.Visible = False
        '
        'ツールToolStripMenuItem
        '
        Me.ツールToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.低値動きToolStripMenuItem, Me.シグナル履歴ToolStripMenuItem, Me.銘柄情報ToolStripMenuItem})
        Me.ツールToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ツールToolStripMenuItem.Name = "ツールToolStripMenuItem"
        Me.ツールToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.ツールToolStripMenuItem.Text = "ツール"
        '
        '低値動きToolStripMenuItem
        '
        Me.低値動きToolStripMenuItem.Enabled = False
        Me.低値動きToolStripMenuItem.Name = "低値動きToolStripMenuItem"
        Me.低値動きToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.低値動きToolStripMenuItem.Text = "低値動き銘柄の一括削除"
        '
        'シグナル履歴ToolStripMenuItem
        '
        Me.シグナル履歴ToolStripMenuItem.Name = "シグナル履歴ToolStripMenuItem"
        Me.シグナル履歴ToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.シグナル履歴ToolStripMenuItem.Text = "シグナル履歴"
        '
        '銘柄情報ToolStripMenuItem
        '
        Me.銘柄情報ToolStripMenuItem.Name = "銘柄情報ToolStripMenuItem"
        Me.銘柄情報ToolStripMenuItem.Size = New System.Drawing.Size(212, 22)
        Me.銘柄情報ToolStripMenuItem.Text = "銘柄情報"
        '
        'ヘルプToolStripMenuItem
        '
        Me.ヘルプToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.操作説明書ToolStripMenuItem, Me.バージョン情報ToolStripMenuItem, Me.登録解除ToolStripMenuItem})
        Me.ヘルプToolStripMenuItem.ForeColor = System.Drawing.Color.White
        Me.ヘルプToolStripMenuItem.Name = "ヘルプToolStripMenuItem"
        Me.ヘルプToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.ヘルプToolStripMenuItem.Text = "ヘルプ"
        '
        '操作説明書ToolStripMenuItem
        '
        Me.操作説明書ToolStripMenuItem.Name = "操作説明書ToolStripMenuItem"
        Me.操作説明書ToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.操作説明書ToolStripMenuItem.Text = "操作説明書"
        '
        'バージョン情報ToolStripMenuItem
        '
        Me.バージョン情報ToolStripMenuItem.Name = "バージョン情報ToolStripMenuItem"
        Me.バージョン情報ToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.バージョン情報ToolStripMenuItem.Text = "バージョン情報"
        '
        '登録解除ToolStripMenuItem
        '
        Me.登録解除ToolStripMenuItem.Name = "登録解除ToolStripMenuItem"
        Me.登録解除ToolStripMenuItem.Size = New System.Drawing.Size(150, 22)
        Me.登録解除ToolStripMenuItem.Text = "登録解除"
        '
        'TextBoxTime
        '
        Me.TextBoxTime.AutoSize = True
        Me.TextBoxTime.BackColor = System.Drawing.Color.Transparent
        Me.TextBoxTime.ForeColor = System.Drawing.Color.White
        Me.TextBoxTime.Location = New System.Drawing.Point(447, 7)
        Me.TextBoxTime.Name = "TextBoxTime"
        Me.TextBoxTime.Size = New System.Drawing.Size(27, 12)
        Me.TextBoxTime.TabIndex = 40
        Me.TextBoxTime.Text = "time"
        '
        'Timer1
        '
        Me.Timer1.Interval = 4000
        '
        'ListView2
        '
        Me.ListView2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ListView2.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView2.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ListView2.GridLines = True
        Me.ListView2.Location = New System.Drawing.Point(0, 29)
        Me.ListView2.Name = "ListView2"
        Me.ListView2.Size = New System.Drawing.Size(680, 306)
        Me.ListView2.TabIndex = 34
        Me.ListView2.UseCompatibleStateImageBehavior = False
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.ListView1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.MidnightBlue
        Me.SplitContainer1.Panel2.Controls.Add(Me.ListView2)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label26)
        Me.SplitContainer1.Size = New System.Drawing.Size(683, 695)
        Me.SplitContainer1.SplitterDistance = 357
        Me.SplitContainer1.TabIndex = 55
        '
        'チャートButton
        '
        Me.チャートButton.BackColor = System.Drawing.SystemColors.Control
        Me.チャートButton.Location = New System.Drawing.Point(623, 5)
        Me.チャートButton.Name = "チャートButton"
        Me.チャートButton.Size = New System.Drawing.Size(48, 23)
        Me.チャートButton.TabIndex = 12
        Me.チャートButton.Text = "チャート"
        Me.チャートButton.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.MidnightBlue
        Me.Panel2.Controls.Add(Me.チャートButton)
        Me.Panel2.Controls.Add(Me.TextBox2)
        Me.Panel2.Controls.Add(Me.Label25)
        Me.Panel2.Controls.Add(Me.TextBox1)
        Me.Panel2.Controls.Add(Me.銘柄登録Button)
        Me.Panel2.Controls.Add(Me.銘柄削除Button)
        Me.Panel2.Location = New System.Drawing.Point(0, 22)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(684, 28)
        Me.Panel2.TabIndex = 39
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(777, 6)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(42, 19)
        Me.TextBox2.TabIndex = 54
        Me.TextBox2.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TextBox1.Location = New System.Drawing.Point(483, 8)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(42, 19)
        Me.TextBox1.TabIndex = 11
        '
        '銘柄登録Button
        '
        Me.銘柄登録Button.BackColor = System.Drawing.SystemColors.Control
        Me.銘柄登録Button.Location = New System.Drawing.Point(533, 5)
        Me.銘柄登録Button.Name = "銘柄登録Button"
        Me.銘柄登録Button.Size = New System.Drawing.Size(39, 23)
        Me.銘柄登録Button.TabIndex = 12
        Me.銘柄登録Button.Text = "登録"
        Me.銘柄登録Button.UseVisualStyleBackColor = False
        '
        '銘柄削除Button
        '
        Me.銘柄削除Button.BackColor = System.Drawing.SystemColors.Control
        Me.銘柄削除Button.Location = New System.Drawing.Point(578, 5)
        Me.銘柄削除Button.Name = "銘柄削除Button"
        Me.銘柄削除Button.Size = New System.Drawing.Size(39, 23)
        Me.銘柄削除Button.TabIndex = 15
        Me.銘柄削除Button.Text = "削除"
        Me.銘柄削除Button.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Font = New System.Drawing.Font("Symbol", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(336, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 16)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Black
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(256, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 12)
        Me.Label2.TabIndex = 55
        Me.Label2.Text = "日経225先物"
        '
        'LabelNCng
        '
        Me.LabelNCng.AutoSize = True
        Me.LabelNCng.BackColor = System.Drawing.Color.Black
        Me.LabelNCng.ForeColor = System.Drawing.Color.White
        Me.LabelNCng.Location = New System.Drawing.Point(387, 7)
        Me.LabelNCng.Name = "LabelNCng"
        Me.LabelNCng.Size = New System.Drawing.Size(11, 12)
        Me.LabelNCng.TabIndex = 54
        Me.LabelNCng.Text = "0"
        Me.LabelNCng.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelPercent
        '
        Me.LabelPercent.AutoSize = True
        Me.LabelPercent.BackColor = System.Drawing.Color.Transparent
        Me.LabelPercent.ForeColor = System.Drawing.Color.White
        Me.LabelPercent.Location = New System.Drawing.Point(416, 7)
        Me.LabelPercent.Name = "LabelPercent"
        Me.LabelPercent.Size = New System.Drawing.Size(11, 12)
        Me.LabelPercent.TabIndex = 54
        Me.LabelPercent.Text = "%"
        '
        'Timer2
        '
        Me.Timer2.Interval = 200
        '
        'データ取得設定ToolStripMenuItem
        '
        Me.データ取得設定ToolStripMenuItem.Name = "データ取得設定ToolStripMenuItem"
        Me.データ取得設定ToolStripMenuItem.Size = New System.Drawing.Size(252, 22)
        Me.データ取得設定ToolStripMenuItem.Text = "データ取得設定"
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.MidnightBlue
        Me.ClientSize = New System.Drawing.Size(683, 719)
        Me.Controls.Add(Me.LabelNCng)
        Me.Controls.Add(Me.LabelPercent)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.LabelNStock)
        Me.Controls.Add(Me.TextBoxTime)
        Me.Controls.Add(Me.Label登録数)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "MyLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.MyLocation
        Me.MaximizeBox = False
        Me.Name = "FormMain"
        Me.Text = "ATLAS"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelNStock As System.Windows.Forms.Label
    Friend WithEvents Label登録数 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Label25 As Label
    Friend WithEvents ファイルToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 終了ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuStrip1 As MenuStrip
    Friend WithEvents 設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ツールToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ヘルプToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 操作説明書ToolStripMenuItem As ToolStripMenuItem
End Class
