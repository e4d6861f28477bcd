<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutBox1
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
        Me.LabelProductName = New System.Windows.Forms.Label()
        Me.LabelVersion = New System.Windows.Forms.Label()
        Me.LabelTrial = New System.Windows.Forms.Label()
        Me.LabelTryPeriod = New System.Windows.Forms.Label()
        Me.LabelPeriod = New System.Windows.Forms.Label()
        Me.OKButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LabelProductName
        '
        Me.LabelProductName.AutoSize = True
        Me.LabelProductName.Location = New System.Drawing.Point(15, 15)
        Me.LabelProductName.Name = "LabelProductName"
        Me.LabelProductName.TabIndex = 0
        Me.LabelProductName.Text = ""
        '
        'LabelVersion
        '
        Me.LabelVersion.AutoSize = True
        Me.LabelVersion.Location = New System.Drawing.Point(15, 40)
        Me.LabelVersion.Name = "LabelVersion"
        Me.LabelVersion.TabIndex = 1
        Me.LabelVersion.Text = ""
        '
        'LabelTrial
        '
        Me.LabelTrial.AutoSize = True
        Me.LabelTrial.Location = New System.Drawing.Point(15, 65)
        Me.LabelTrial.Name = "LabelTrial"
        Me.LabelTrial.TabIndex = 2
        Me.LabelTrial.Text = "体験版"
        Me.LabelTrial.Visible = False
        '
        'LabelTryPeriod
        '
        Me.LabelTryPeriod.AutoSize = True
        Me.LabelTryPeriod.Location = New System.Drawing.Point(15, 90)
        Me.LabelTryPeriod.Name = "LabelTryPeriod"
        Me.LabelTryPeriod.TabIndex = 3
        Me.LabelTryPeriod.Text = "試用期限："
        Me.LabelTryPeriod.Visible = False
        '
        'LabelPeriod
        '
        Me.LabelPeriod.AutoSize = True
        Me.LabelPeriod.Location = New System.Drawing.Point(90, 90)
        Me.LabelPeriod.Name = "LabelPeriod"
        Me.LabelPeriod.TabIndex = 4
        Me.LabelPeriod.Text = ""
        Me.LabelPeriod.Visible = False
        '
        'OKButton
        '
        Me.OKButton.Location = New System.Drawing.Point(190, 115)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.Size = New System.Drawing.Size(67, 23)
        Me.OKButton.TabIndex = 5
        Me.OKButton.Text = "OK"
        Me.OKButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'AboutBox1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(270, 150)
        Me.Controls.Add(Me.LabelProductName)
        Me.Controls.Add(Me.LabelVersion)
        Me.Controls.Add(Me.LabelTrial)
        Me.Controls.Add(Me.LabelTryPeriod)
        Me.Controls.Add(Me.LabelPeriod)
        Me.Controls.Add(Me.OKButton)
        Me.AcceptButton = Me.OKButton
        Me.CancelButton = Me.OKButton
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutBox1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "バージョン情報"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LabelProductName As Label
    Friend WithEvents LabelVersion As Label
    Friend WithEvents LabelTrial As Label
    Friend WithEvents LabelTryPeriod As Label
    Friend WithEvents LabelPeriod As Label
    Friend WithEvents OKButton As Button
End Class
