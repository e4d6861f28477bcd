<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialog初期設定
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
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxL = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBoxM = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ComboBoxS = New System.Windows.Forms.ComboBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.CheckBoxScore = New System.Windows.Forms.CheckBox()
        Me.NumericUpDownScore = New System.Windows.Forms.NumericUpDown()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDownScore, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(20, 15)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "起動時に登録銘柄をRSSで確認する"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "長期(分)"
        '
        'ComboBoxL
        '
        Me.ComboBoxL.Location = New System.Drawing.Point(90, 42)
        Me.ComboBoxL.Name = "ComboBoxL"
        Me.ComboBoxL.Size = New System.Drawing.Size(60, 20)
        Me.ComboBoxL.TabIndex = 2
        Me.ComboBoxL.Items.AddRange(New Object() {"30", "60", "90", "120"})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(160, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "中期(分)"
        '
        'ComboBoxM
        '
        Me.ComboBoxM.Location = New System.Drawing.Point(230, 42)
        Me.ComboBoxM.Name = "ComboBoxM"
        Me.ComboBoxM.Size = New System.Drawing.Size(60, 20)
        Me.ComboBoxM.TabIndex = 4
        Me.ComboBoxM.Items.AddRange(New Object() {"5", "10", "15", "30"})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(300, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "短期(秒)"
        '
        'ComboBoxS
        '
        Me.ComboBoxS.Location = New System.Drawing.Point(370, 42)
        Me.ComboBoxS.Name = "ComboBoxS"
        Me.ComboBoxS.Size = New System.Drawing.Size(60, 20)
        Me.ComboBoxS.TabIndex = 6
        Me.ComboBoxS.Items.AddRange(New Object() {"10", "20", "30", "60"})
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(20, 75)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.TabIndex = 7
        Me.CheckBox2.Text = "貸借銘柄を区別する"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(20, 100)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.TabIndex = 8
        Me.CheckBox3.Text = "本日上場のIPOを登録する"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(20, 125)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.TabIndex = 9
        Me.CheckBox4.Text = "シグナル音を鳴らす"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Location = New System.Drawing.Point(20, 150)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(140, 65)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.Text = "本体を前面に表示"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(10, 18)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabIndex = 11
        Me.RadioButton1.Text = "する"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(10, 40)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.TabIndex = 12
        Me.RadioButton2.Text = "しない"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.RadioButton4)
        Me.GroupBox2.Location = New System.Drawing.Point(165, 150)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(140, 65)
        Me.GroupBox2.TabIndex = 13
        Me.GroupBox2.Text = "ポップアップを前面に表示"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(10, 18)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.TabIndex = 14
        Me.RadioButton3.Text = "する"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(10, 40)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.TabIndex = 15
        Me.RadioButton4.Text = "しない"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton5)
        Me.GroupBox3.Controls.Add(Me.RadioButton6)
        Me.GroupBox3.Location = New System.Drawing.Point(310, 150)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(140, 65)
        Me.GroupBox3.TabIndex = 16
        Me.GroupBox3.Text = "シグナル履歴を前面に表示"
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(10, 18)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.TabIndex = 17
        Me.RadioButton5.Text = "する"
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(10, 40)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.TabIndex = 18
        Me.RadioButton6.Text = "しない"
        '
        'CheckBoxScore
        '
        Me.CheckBoxScore.AutoSize = True
        Me.CheckBoxScore.Location = New System.Drawing.Point(20, 230)
        Me.CheckBoxScore.Name = "CheckBoxScore"
        Me.CheckBoxScore.TabIndex = 19
        Me.CheckBoxScore.Text = "値動きがこの値未満の銘柄はシグナルを出さない"
        '
        'NumericUpDownScore
        '
        Me.NumericUpDownScore.Location = New System.Drawing.Point(330, 228)
        Me.NumericUpDownScore.Name = "NumericUpDownScore"
        Me.NumericUpDownScore.Size = New System.Drawing.Size(60, 19)
        Me.NumericUpDownScore.TabIndex = 20
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(20, 265)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(120, 23)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "詳細設定"
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(300, 265)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 22
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(375, 265)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 23
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'Dialog初期設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(470, 300)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxL)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxM)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.ComboBoxS)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.CheckBoxScore)
        Me.Controls.Add(Me.NumericUpDownScore)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.Name = "Dialog初期設定"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "初期設定"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NumericUpDownScore, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents ComboBoxL As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents ComboBoxM As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents ComboBoxS As ComboBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents RadioButton5 As RadioButton
    Friend WithEvents RadioButton6 As RadioButton
    Friend WithEvents CheckBoxScore As CheckBox
    Friend WithEvents NumericUpDownScore As NumericUpDown
    Friend WithEvents Button1 As Button
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
End Class
