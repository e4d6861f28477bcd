<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogクイック注文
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelMeigara = New System.Windows.Forms.Label()
        Me.TextBoxCode = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LabelMarket = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RBipo = New System.Windows.Forms.RadioButton()
        Me.RBpremium = New System.Windows.Forms.RadioButton()
        Me.RBshinyou = New System.Windows.Forms.RadioButton()
        Me.RBtaisyaku = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RBbuy = New System.Windows.Forms.RadioButton()
        Me.RBdayPay = New System.Windows.Forms.RadioButton()
        Me.RBdayNewSell = New System.Windows.Forms.RadioButton()
        Me.RBdayNewBuy = New System.Windows.Forms.RadioButton()
        Me.RBnari = New System.Windows.Forms.RadioButton()
        Me.RBsashi = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.ButtonKkehai1 = New System.Windows.Forms.Button()
        Me.ButtonKkehai2 = New System.Windows.Forms.Button()
        Me.ButtonKkehai3 = New System.Windows.Forms.Button()
        Me.ButtonUkehai3 = New System.Windows.Forms.Button()
        Me.ButtonUkehai2 = New System.Windows.Forms.Button()
        Me.ButtonUkehai1 = New System.Windows.Forms.Button()
        Me.LabelUkehairyo3 = New System.Windows.Forms.Label()
        Me.LabelUkehairyo2 = New System.Windows.Forms.Label()
        Me.LabelUkehairyo1 = New System.Windows.Forms.Label()
        Me.LabelKkehairyo1 = New System.Windows.Forms.Label()
        Me.LabelKkehairyo2 = New System.Windows.Forms.Label()
        Me.LabelKkehairyo3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.RBioc = New System.Windows.Forms.RadioButton()
        Me.RBnarisashi = New System.Windows.Forms.RadioButton()
        Me.RByori = New System.Windows.Forms.RadioButton()
        Me.RBhike = New System.Windows.Forms.RadioButton()
        Me.RBnashi = New System.Windows.Forms.RadioButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LabelCharge = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LabelMeyasu = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TextBoxNumber = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBoxPrice = New System.Windows.Forms.TextBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LabelUpBound = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.LabelDownBound = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(248, 572)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 27)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "注文"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 21)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "キャンセル"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(39, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "銘柄名"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(39, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "銘柄コード"
        '
        'LabelMeigara
        '
        Me.LabelMeigara.AutoSize = True
        Me.LabelMeigara.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelMeigara.Location = New System.Drawing.Point(84, 31)
        Me.LabelMeigara.Name = "LabelMeigara"
        Me.LabelMeigara.Size = New System.Drawing.Size(44, 12)
        Me.LabelMeigara.TabIndex = 1
        Me.LabelMeigara.Text = "＊＊＊"
        '
        'TextBoxCode
        '
        Me.TextBoxCode.Location = New System.Drawing.Point(98, 58)
        Me.TextBoxCode.Name = "TextBoxCode"
        Me.TextBoxCode.Size = New System.Drawing.Size(59, 19)
        Me.TextBoxCode.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(39, 87)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "市場"
        '
        'LabelMarket
        '
        Me.LabelMarket.AutoSize = True
        Me.LabelMarket.Location = New System.Drawing.Point(84, 87)
        Me.LabelMarket.Name = "LabelMarket"
        Me.LabelMarket.Size = New System.Drawing.Size(41, 12)
        Me.LabelMarket.TabIndex = 1
        Me.LabelMarket.Text = "＊＊＊"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(44, 438)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(53, 12)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "発注数量"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RBipo)
        Me.GroupBox1.Controls.Add(Me.RBpremium)
        Me.GroupBox1.Controls.Add(Me.RBshinyou)
        Me.GroupBox1.Controls.Add(Me.RBtaisyaku)
        Me.GroupBox1.Location = New System.Drawing.Point(205, 31)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(173, 70)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "銘柄区分"
        '
        'RBipo
        '
        Me.RBipo.AutoSize = True
        Me.RBipo.Enabled = False
        Me.RBipo.Location = New System.Drawing.Point(89, 43)
        Me.RBipo.Name = "RBipo"
        Me.RBipo.Size = New System.Drawing.Size(71, 16)
        Me.RBipo.TabIndex = 0
        Me.RBipo.TabStop = True
        Me.RBipo.Text = "本日上場"
        Me.RBipo.UseVisualStyleBackColor = True
        '
        'RBpremium
        '
        Me.RBpremium.AutoSize = True
        Me.RBpremium.Enabled = False
        Me.RBpremium.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.RBpremium.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RBpremium.Location = New System.Drawing.Point(16, 43)
        Me.RBpremium.Name = "RBpremium"
        Me.RBpremium.Size = New System.Drawing.Size(72, 16)
        Me.RBpremium.TabIndex = 0
        Me.RBpremium.TabStop = True
        Me.RBpremium.Text = "プレミアム"
        Me.RBpremium.UseVisualStyleBackColor = True
        '
        'RBshinyou
        '
        Me.RBshinyou.AutoSize = True
        Me.RBshinyou.Location = New System.Drawing.Point(73, 18)
        Me.RBshinyou.Name = "RBshinyou"
        Me.RBshinyou.Size = New System.Drawing.Size(47, 16)
        Me.RBshinyou.TabIndex = 0
        Me.RBshinyou.TabStop = True
        Me.RBshinyou.Text = "信用"
        Me.RBshinyou.UseVisualStyleBackColor = True
        '
        'RBtaisyaku
        '
        Me.RBtaisyaku.AutoSize = True
        Me.RBtaisyaku.Location = New System.Drawing.Point(16, 18)
        Me.RBtaisyaku.Name = "RBtaisyaku"
        Me.RBtaisyaku.Size = New System.Drawing.Size(47, 16)
        Me.RBtaisyaku.TabIndex = 0
        Me.RBtaisyaku.TabStop = True
        Me.RBtaisyaku.Text = "貸借"
        Me.RBtaisyaku.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RBbuy)
        Me.GroupBox2.Controls.Add(Me.RBdayPay)
        Me.GroupBox2.Controls.Add(Me.RBdayNewSell)
        Me.GroupBox2.Controls.Add(Me.RBdayNewBuy)
        Me.GroupBox2.Location = New System.Drawing.Point(43, 117)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(292, 70)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "取引区分"
        '
        'RBbuy
        '
        Me.RBbuy.AutoSize = True
        Me.RBbuy.Location = New System.Drawing.Point(154, 43)
        Me.RBbuy.Name = "RBbuy"
        Me.RBbuy.Size = New System.Drawing.Size(59, 16)
        Me.RBbuy.TabIndex = 0
        Me.RBbuy.TabStop = True
        Me.RBbuy.Text = "現物買"
        Me.RBbuy.UseVisualStyleBackColor = True
        '
        'RBdayPay
        '
        Me.RBdayPay.AutoSize = True
        Me.RBdayPay.Location = New System.Drawing.Point(16, 43)
        Me.RBdayPay.Name = "RBdayPay"
        Me.RBdayPay.Size = New System.Drawing.Size(107, 16)
        Me.RBdayPay.TabIndex = 0
        Me.RBdayPay.TabStop = True
        Me.RBdayPay.Text = "信用返済（一日）"
        Me.RBdayPay.UseVisualStyleBackColor = True
        '
        'RBdayNewSell
        '
        Me.RBdayNewSell.AutoSize = True
        Me.RBdayNewSell.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.RBdayNewSell.Location = New System.Drawing.Point(154, 18)
        Me.RBdayNewSell.Name = "RBdayNewSell"
        Me.RBdayNewSell.Size = New System.Drawing.Size(115, 16)
        Me.RBdayNewSell.TabIndex = 0
        Me.RBdayNewSell.TabStop = True
        Me.RBdayNewSell.Text = "信用新規売(一日)"
        Me.RBdayNewSell.UseVisualStyleBackColor = False
        '
        'RBdayNewBuy
        '
        Me.RBdayNewBuy.AutoSize = True
        Me.RBdayNewBuy.BackColor = System.Drawing.Color.MistyRose
        Me.RBdayNewBuy.Location = New System.Drawing.Point(16, 18)
        Me.RBdayNewBuy.Name = "RBdayNewBuy"
        Me.RBdayNewBuy.Size = New System.Drawing.Size(119, 16)
        Me.RBdayNewBuy.TabIndex = 0
        Me.RBdayNewBuy.TabStop = True
        Me.RBdayNewBuy.Text = "信用新規買（一日）"
        Me.RBdayNewBuy.UseVisualStyleBackColor = False
        '
        'RBnari
        '
        Me.RBnari.AutoSize = True
        Me.RBnari.Location = New System.Drawing.Point(100, 380)
        Me.RBnari.Name = "RBnari"
        Me.RBnari.Size = New System.Drawing.Size(64, 16)
        Me.RBnari.TabIndex = 0
        Me.RBnari.Text = "成り行き"
        Me.RBnari.UseVisualStyleBackColor = True
        '
        'RBsashi
        '
        Me.RBsashi.AutoSize = True
        Me.RBsashi.Checked = True
        Me.RBsashi.Location = New System.Drawing.Point(44, 380)
        Me.RBsashi.Name = "RBsashi"
        Me.RBsashi.Size = New System.Drawing.Size(47, 16)
        Me.RBsashi.TabIndex = 0
        Me.RBsashi.TabStop = True
        Me.RBsashi.Text = "指値"
        Me.RBsashi.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.1028!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 21.80685!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 22.74143!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.97196!))
        Me.TableLayoutPanel2.Controls.Add(Me.Button1, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.ButtonKkehai1, 2, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.ButtonKkehai2, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.ButtonKkehai3, 2, 5)
        Me.TableLayoutPanel2.Controls.Add(Me.ButtonUkehai3, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.ButtonUkehai2, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.ButtonUkehai1, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelUkehairyo3, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelUkehairyo2, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelUkehairyo1, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelKkehairyo1, 3, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelKkehairyo2, 3, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.LabelKkehairyo3, 3, 5)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(43, 203)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 6
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(321, 155)
        Me.TableLayoutPanel2.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Right
        Me.Button1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Button1.Location = New System.Drawing.Point(275, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(42, 18)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "更新"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ButtonKkehai1
        '
        Me.ButtonKkehai1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonKkehai1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonKkehai1.ForeColor = System.Drawing.Color.Red
        Me.ButtonKkehai1.Location = New System.Drawing.Point(159, 79)
        Me.ButtonKkehai1.Name = "ButtonKkehai1"
        Me.ButtonKkehai1.Size = New System.Drawing.Size(65, 18)
        Me.ButtonKkehai1.TabIndex = 0
        Me.ButtonKkehai1.Text = "買気配値"
        Me.ButtonKkehai1.UseVisualStyleBackColor = True
        '
        'ButtonKkehai2
        '
        Me.ButtonKkehai2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonKkehai2.Location = New System.Drawing.Point(159, 104)
        Me.ButtonKkehai2.Name = "ButtonKkehai2"
        Me.ButtonKkehai2.Size = New System.Drawing.Size(65, 18)
        Me.ButtonKkehai2.TabIndex = 0
        Me.ButtonKkehai2.Text = "買気配値"
        Me.ButtonKkehai2.UseVisualStyleBackColor = True
        '
        'ButtonKkehai3
        '
        Me.ButtonKkehai3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonKkehai3.Location = New System.Drawing.Point(159, 129)
        Me.ButtonKkehai3.Name = "ButtonKkehai3"
        Me.ButtonKkehai3.Size = New System.Drawing.Size(65, 22)
        Me.ButtonKkehai3.TabIndex = 0
        Me.ButtonKkehai3.Text = "買気配値"
        Me.ButtonKkehai3.UseVisualStyleBackColor = True
        '
        'ButtonUkehai3
        '
        Me.ButtonUkehai3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonUkehai3.Location = New System.Drawing.Point(90, 4)
        Me.ButtonUkehai3.Name = "ButtonUkehai3"
        Me.ButtonUkehai3.Size = New System.Drawing.Size(62, 18)
        Me.ButtonUkehai3.TabIndex = 0
        Me.ButtonUkehai3.Text = "売気配値"
        Me.ButtonUkehai3.UseVisualStyleBackColor = True
        '
        'ButtonUkehai2
        '
        Me.ButtonUkehai2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonUkehai2.Location = New System.Drawing.Point(90, 29)
        Me.ButtonUkehai2.Name = "ButtonUkehai2"
        Me.ButtonUkehai2.Size = New System.Drawing.Size(62, 18)
        Me.ButtonUkehai2.TabIndex = 0
        Me.ButtonUkehai2.Text = "売気配値"
        Me.ButtonUkehai2.UseVisualStyleBackColor = True
        '
        'ButtonUkehai1
        '
        Me.ButtonUkehai1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ButtonUkehai1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.ButtonUkehai1.ForeColor = System.Drawing.Color.Blue
        Me.ButtonUkehai1.Location = New System.Drawing.Point(90, 54)
        Me.ButtonUkehai1.Name = "ButtonUkehai1"
        Me.ButtonUkehai1.Size = New System.Drawing.Size(62, 18)
        Me.ButtonUkehai1.TabIndex = 0
        Me.ButtonUkehai1.Text = "売気配値"
        Me.ButtonUkehai1.UseVisualStyleBackColor = True
        '
        'LabelUkehairyo3
        '
        Me.LabelUkehairyo3.AutoSize = True
        Me.LabelUkehairyo3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelUkehairyo3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelUkehairyo3.Location = New System.Drawing.Point(4, 1)
        Me.LabelUkehairyo3.Name = "LabelUkehairyo3"
        Me.LabelUkehairyo3.Size = New System.Drawing.Size(79, 24)
        Me.LabelUkehairyo3.TabIndex = 1
        Me.LabelUkehairyo3.Text = "売数量"
        Me.LabelUkehairyo3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelUkehairyo2
        '
        Me.LabelUkehairyo2.AutoSize = True
        Me.LabelUkehairyo2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelUkehairyo2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelUkehairyo2.Location = New System.Drawing.Point(4, 26)
        Me.LabelUkehairyo2.Name = "LabelUkehairyo2"
        Me.LabelUkehairyo2.Size = New System.Drawing.Size(79, 24)
        Me.LabelUkehairyo2.TabIndex = 1
        Me.LabelUkehairyo2.Text = "売数量"
        Me.LabelUkehairyo2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelUkehairyo1
        '
        Me.LabelUkehairyo1.AutoSize = True
        Me.LabelUkehairyo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelUkehairyo1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelUkehairyo1.ForeColor = System.Drawing.Color.Blue
        Me.LabelUkehairyo1.Location = New System.Drawing.Point(4, 51)
        Me.LabelUkehairyo1.Name = "LabelUkehairyo1"
        Me.LabelUkehairyo1.Size = New System.Drawing.Size(79, 24)
        Me.LabelUkehairyo1.TabIndex = 1
        Me.LabelUkehairyo1.Text = "売数量"
        Me.LabelUkehairyo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelKkehairyo1
        '
        Me.LabelKkehairyo1.AutoSize = True
        Me.LabelKkehairyo1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelKkehairyo1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelKkehairyo1.ForeColor = System.Drawing.Color.Red
        Me.LabelKkehairyo1.Location = New System.Drawing.Point(231, 76)
        Me.LabelKkehairyo1.Name = "LabelKkehairyo1"
        Me.LabelKkehairyo1.Size = New System.Drawing.Size(86, 24)
        Me.LabelKkehairyo1.TabIndex = 1
        Me.LabelKkehairyo1.Text = "買数量"
        Me.LabelKkehairyo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelKkehairyo2
        '
        Me.LabelKkehairyo2.AutoSize = True
        Me.LabelKkehairyo2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelKkehairyo2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelKkehairyo2.Location = New System.Drawing.Point(231, 101)
        Me.LabelKkehairyo2.Name = "LabelKkehairyo2"
        Me.LabelKkehairyo2.Size = New System.Drawing.Size(86, 24)
        Me.LabelKkehairyo2.TabIndex = 1
        Me.LabelKkehairyo2.Text = "買数量"
        Me.LabelKkehairyo2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelKkehairyo3
        '
        Me.LabelKkehairyo3.AutoSize = True
        Me.LabelKkehairyo3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelKkehairyo3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.LabelKkehairyo3.Location = New System.Drawing.Point(231, 126)
        Me.LabelKkehairyo3.Name = "LabelKkehairyo3"
        Me.LabelKkehairyo3.Size = New System.Drawing.Size(86, 28)
        Me.LabelKkehairyo3.TabIndex = 1
        Me.LabelKkehairyo3.Text = "買数量"
        Me.LabelKkehairyo3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(219, 440)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 12)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "発注目安金額"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(179, 383)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "指値指定"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RBioc)
        Me.GroupBox4.Controls.Add(Me.RBnarisashi)
        Me.GroupBox4.Controls.Add(Me.RByori)
        Me.GroupBox4.Controls.Add(Me.RBhike)
        Me.GroupBox4.Controls.Add(Me.RBnashi)
        Me.GroupBox4.Location = New System.Drawing.Point(46, 497)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(247, 65)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "執行条件"
        '
        'RBioc
        '
        Me.RBioc.AutoSize = True
        Me.RBioc.Location = New System.Drawing.Point(97, 40)
        Me.RBioc.Name = "RBioc"
        Me.RBioc.Size = New System.Drawing.Size(42, 16)
        Me.RBioc.TabIndex = 0
        Me.RBioc.TabStop = True
        Me.RBioc.Text = "IOC"
        Me.RBioc.UseVisualStyleBackColor = True
        '
        'RBnarisashi
        '
        Me.RBnarisashi.AutoSize = True
        Me.RBnarisashi.Location = New System.Drawing.Point(16, 43)
        Me.RBnarisashi.Name = "RBnarisashi"
        Me.RBnarisashi.Size = New System.Drawing.Size(47, 16)
        Me.RBnarisashi.TabIndex = 0
        Me.RBnarisashi.TabStop = True
        Me.RBnarisashi.Text = "指成"
        Me.RBnarisashi.UseVisualStyleBackColor = True
        '
        'RByori
        '
        Me.RByori.AutoSize = True
        Me.RByori.Location = New System.Drawing.Point(97, 18)
        Me.RByori.Name = "RByori"
        Me.RByori.Size = New System.Drawing.Size(47, 16)
        Me.RByori.TabIndex = 0
        Me.RByori.TabStop = True
        Me.RByori.Text = "寄付"
        Me.RByori.UseVisualStyleBackColor = True
        '
        'RBhike
        '
        Me.RBhike.AutoSize = True
        Me.RBhike.Location = New System.Drawing.Point(177, 18)
        Me.RBhike.Name = "RBhike"
        Me.RBhike.Size = New System.Drawing.Size(45, 16)
        Me.RBhike.TabIndex = 0
        Me.RBhike.TabStop = True
        Me.RBhike.Text = "引け"
        Me.RBhike.UseVisualStyleBackColor = True
        '
        'RBnashi
        '
        Me.RBnashi.AutoSize = True
        Me.RBnashi.Location = New System.Drawing.Point(16, 18)
        Me.RBnashi.Name = "RBnashi"
        Me.RBnashi.Size = New System.Drawing.Size(42, 16)
        Me.RBnashi.TabIndex = 0
        Me.RBnashi.TabStop = True
        Me.RBnashi.Text = "なし"
        Me.RBnashi.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Enabled = False
        Me.Label8.Location = New System.Drawing.Point(44, 468)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(93, 12)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "プレミアム空売り料"
        '
        'LabelCharge
        '
        Me.LabelCharge.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelCharge.Enabled = False
        Me.LabelCharge.Location = New System.Drawing.Point(146, 468)
        Me.LabelCharge.Name = "LabelCharge"
        Me.LabelCharge.Size = New System.Drawing.Size(46, 12)
        Me.LabelCharge.TabIndex = 1
        Me.LabelCharge.Text = "0"
        Me.LabelCharge.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Enabled = False
        Me.Label10.Location = New System.Drawing.Point(197, 468)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(17, 12)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "円"
        '
        'LabelMeyasu
        '
        Me.LabelMeyasu.Location = New System.Drawing.Point(295, 440)
        Me.LabelMeyasu.Name = "LabelMeyasu"
        Me.LabelMeyasu.Size = New System.Drawing.Size(61, 15)
        Me.LabelMeyasu.TabIndex = 1
        Me.LabelMeyasu.Text = "0"
        Me.LabelMeyasu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(358, 441)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(17, 12)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "円"
        '
        'TextBoxNumber
        '
        Me.TextBoxNumber.Location = New System.Drawing.Point(104, 434)
        Me.TextBoxNumber.Name = "TextBoxNumber"
        Me.TextBoxNumber.Size = New System.Drawing.Size(62, 19)
        Me.TextBoxNumber.TabIndex = 6
        Me.TextBoxNumber.Text = "0"
        Me.TextBoxNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(172, 434)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(18, 23)
        Me.Button2.TabIndex = 7
        Me.Button2.Text = "▲"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextBoxPrice
        '
        Me.TextBoxPrice.Location = New System.Drawing.Point(234, 380)
        Me.TextBoxPrice.Name = "TextBoxPrice"
        Me.TextBoxPrice.Size = New System.Drawing.Size(78, 19)
        Me.TextBoxPrice.TabIndex = 6
        Me.TextBoxPrice.Text = "0"
        Me.TextBoxPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(318, 378)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(18, 23)
        Me.Button3.TabIndex = 7
        Me.Button3.Text = "▲"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(338, 378)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(18, 23)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "▼"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(193, 435)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(18, 23)
        Me.Button5.TabIndex = 7
        Me.Button5.Text = "▼"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(113, 409)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "値幅上限"
        '
        'LabelUpBound
        '
        Me.LabelUpBound.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelUpBound.Location = New System.Drawing.Point(170, 409)
        Me.LabelUpBound.Name = "LabelUpBound"
        Me.LabelUpBound.Size = New System.Drawing.Size(46, 12)
        Me.LabelUpBound.TabIndex = 1
        Me.LabelUpBound.Text = "0"
        Me.LabelUpBound.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(221, 409)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(17, 12)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "円"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(250, 409)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 12)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "値幅下限"
        '
        'LabelDownBound
        '
        Me.LabelDownBound.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelDownBound.Location = New System.Drawing.Point(309, 409)
        Me.LabelDownBound.Name = "LabelDownBound"
        Me.LabelDownBound.Size = New System.Drawing.Size(46, 12)
        Me.LabelDownBound.TabIndex = 1
        Me.LabelDownBound.Text = "0"
        Me.LabelDownBound.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(360, 409)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(17, 12)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "円"
        '
        'Dialogクイック注文
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(406, 610)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextBoxPrice)
        Me.Controls.Add(Me.TextBoxNumber)
        Me.Controls.Add(Me.RBsashi)
        Me.Controls.Add(Me.RBnari)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.TextBoxCode)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.LabelMeyasu)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.LabelDownBound)
        Me.Controls.Add(Me.LabelUpBound)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LabelCharge)
        Me.Controls.Add(Me.LabelMarket)
        Me.Controls.Add(Me.LabelMeigara)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Dialogクイック注文"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "クイック注文"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LabelMeigara As System.Windows.Forms.Label
    Friend WithEvents TextBoxCode As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelMarket As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RBipo As System.Windows.Forms.RadioButton
    Friend WithEvents RBpremium As System.Windows.Forms.RadioButton
    Friend WithEvents RBshinyou As System.Windows.Forms.RadioButton
    Friend WithEvents RBtaisyaku As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RBbuy As System.Windows.Forms.RadioButton
    Friend WithEvents RBdayPay As System.Windows.Forms.RadioButton
    Friend WithEvents RBdayNewSell As System.Windows.Forms.RadioButton
    Friend WithEvents RBdayNewBuy As System.Windows.Forms.RadioButton
    Friend WithEvents RBnari As System.Windows.Forms.RadioButton
    Friend WithEvents RBsashi As System.Windows.Forms.RadioButton
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ButtonUkehai3 As System.Windows.Forms.Button
    Friend WithEvents ButtonUkehai2 As System.Windows.Forms.Button
    Friend WithEvents ButtonUkehai1 As System.Windows.Forms.Button
    Friend WithEvents ButtonKkehai1 As System.Windows.Forms.Button
    Friend WithEvents ButtonKkehai2 As System.Windows.Forms.Button
    Friend WithEvents ButtonKkehai3 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RBioc As System.Windows.Forms.RadioButton
    Friend WithEvents RBnarisashi As System.Windows.Forms.RadioButton
    Friend WithEvents RByori As System.Windows.Forms.RadioButton
    Friend WithEvents RBhike As System.Windows.Forms.RadioButton
    Friend WithEvents RBnashi As System.Windows.Forms.RadioButton
    Friend WithEvents LabelUkehairyo3 As System.Windows.Forms.Label
    Friend WithEvents LabelUkehairyo2 As System.Windows.Forms.Label
    Friend WithEvents LabelUkehairyo1 As System.Windows.Forms.Label
    Friend WithEvents LabelKkehairyo1 As System.Windows.Forms.Label
    Friend WithEvents LabelKkehairyo2 As System.Windows.Forms.Label
    Friend WithEvents LabelKkehairyo3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LabelCharge As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents LabelMeyasu As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBoxNumber As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBoxPrice As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LabelUpBound As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LabelDownBound As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label

End Class
