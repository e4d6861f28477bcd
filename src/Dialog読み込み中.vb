''' <summary>
''' Stops work from this progress dialog: it always clears FormMain.TechExec, and clears
''' FormMain.GetOKASAN only when that flag is set and the user answers Yes.
''' </summary>
Public Class Dialog読み込み中

    Private Sub ButtonStop_Click(sender As Object, e As EventArgs) Handles ButtonStop.Click

        FormMain.TechExec = False
        Me.Label2.Text = "テクニカル分析 中止！"

        If FormMain.GetOKASAN Then
            Dim result = MessageBox.Show("岡三RSSからデータ取得中ですが中止しますか？",
                                 "中止確認",
                                 MessageBoxButtons.YesNo,
                                 MessageBoxIcon.Question)

            If (result = DialogResult.Yes) Then
                FormMain.GetOKASAN = False
            Else
                ' Answering No leaves GetOKASAN set, but TechExec has already been cleared.
                Exit Sub
            End If
        End If

    End Sub
End Class
