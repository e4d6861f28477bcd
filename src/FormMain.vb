Partial Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls through Handles clauses, so renaming a
    ''' field also requires renaming it in every Handles clause.
    ''' </summary>
    Friend WithEvents バージョン情報ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 登録解除ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TextBoxTime As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ListView2 As ListView
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents Panel2 As Panel
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents 銘柄登録Button As Button
    Friend WithEvents 銘柄削除Button As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents 削除 As ToolStripMenuItem
    Friend WithEvents 低値動きToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents コードをコピーToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents LabelNCng As Label
    Friend WithEvents LabelPercent As Label
    Friend WithEvents CSVToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents アラート設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents シグナル履歴ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer2 As Timer
    Friend WithEvents 自動ログイン設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents チャートButton As Button
    Friend WithEvents 個別シグナル履歴ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 銘柄情報ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 初期設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ポップアップ設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents クイック注文ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 証券口座設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents リスト項目表示設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents データ取得設定ToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' Runs before a setting value is stored, and lets the store be refused.
    ''' </summary>
    Private Sub Settings_SettingChanging(ByVal sender As Object, ByVal e As System.Configuration.SettingChangingEventArgs)
        ' Don't allow MyClientSize to be assigned...
        If Me.WindowState <> FormWindowState.Normal AndAlso (e.SettingName = "MyClientSize" Or e.SettingName = "MyClientSize") Then
            ' Cancelling keeps the previously stored value, so the saved client size is only ever
            ' taken while the window is Normal. A minimized or maximized size never replaces it.
            e.Cancel = True
        End If
    End Sub

End Class
