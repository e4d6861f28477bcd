''' <summary>
''' Looks up the stock code typed into the box when Enter is pressed and shows the stock's name. The
''' quick-order menu opens that dialog with the same code.
''' </summary>
Public Class Dialog価格情報

    Private Sub Dialog価格情報_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A user close is turned into Hide, so the instance keeps the items FormMain_Load made visible.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' A return of 0 means no stock matched, so entry 0 is never shown here.
        Dim stock As Integer = FormMain.code2stock(TextBox1.Text)
        If stock = 0 Then
            LabelName.Text = ""
            MsgBox("指定銘柄はありません。")
        Else
            LabelName.Text = FormMain.Data2(stock).name
        End If
    End Sub

    Private Sub クイック注文ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles クイック注文ToolStripMenuItem.Click
        ' The code is copied as typed, even if it was never looked up with Enter.
        Dialogクイック注文.TextBoxCode.Text = TextBox1.Text
        Dialogクイック注文.Show()
    End Sub

End Class
