<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogシグナル履歴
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Dialogシグナル履歴))
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.チャートを表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.市況を表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.個別シグナル履歴を表示ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.クイック注文ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(283, 346)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 21)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "閉じる"
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(323, 332)
        Me.ListView1.TabIndex = 1
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.チャートを表示ToolStripMenuItem, Me.市況を表示ToolStripMenuItem, Me.個別シグナル履歴を表示ToolStripMenuItem, Me.クイック注文ToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(195, 114)
        '
        'チャートを表示ToolStripMenuItem
        '
        Me.チャートを表示ToolStripMenuItem.Name = "チャートを表示ToolStripMenuItem"
        Me.チャートを表示ToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.チャートを表示ToolStripMenuItem.Text = "チャートを表示"
        '
        '市況を表示ToolStripMenuItem
        '
        Me.市況を表示ToolStripMenuItem.Name = "市況を表示ToolStripMenuItem"
        Me.市況を表示ToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.市況を表示ToolStripMenuItem.Text = "市況を表示"
        '
        '個別シグナル履歴を表示ToolStripMenuItem
        '
        Me.個別シグナル履歴を表示ToolStripMenuItem.Name = "個別シグナル履歴を表示ToolStripMenuItem"
        Me.個別シグナル履歴を表示ToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.個別シグナル履歴を表示ToolStripMenuItem.Text = "個別シグナル履歴を表示"
        '
        'クイック注文ToolStripMenuItem
        '
        Me.クイック注文ToolStripMenuItem.Name = "クイック注文ToolStripMenuItem"
        Me.クイック注文ToolStripMenuItem.Size = New System.Drawing.Size(194, 22)
        Me.クイック注文ToolStripMenuItem.Text = "クイック注文"
        Me.クイック注文ToolStripMenuItem.Visible = False
        '
        'Dialogシグナル履歴
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(323, 332)
        Me.Controls.Add(Me.ListView1)
        Me.Controls.Add(Me.OK_Button)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "HisLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.HisLocation
        Me.MaximizeBox = False
        Me.Name = "Dialogシグナル履歴"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "シグナル履歴"
        Me.TopMost = True
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button

    Friend WithEvents ListView1 As System.Windows.Forms.ListView

    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents チャートを表示ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 市況を表示ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 個別シグナル履歴を表示ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents クイック注文ToolStripMenuItem As ToolStripMenuItem
End Class
