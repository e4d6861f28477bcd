''' <summary>
''' A popup window that hides rather than closes and hands its actions to FormMain. A click on a
''' list row stores that row's code in FormMain.ContextSelected, and the copy-code and hide-special
''' menu items later read that value.
''' </summary>
Public Class Dialogポップアップ

    Private Sub OK_Button_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Sets FormMain's popup-close flag and its count of 10, then hides this form.
        FormMain.ClosePop = True
        FormMain.ClosePopCnt = 10
        Me.Hide()
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        FormMain.ポップアップ設定ToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    Private Sub コードをコピーToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles コードをコピーToolStripMenuItem.Click
        Clipboard.SetText(FormMain.ContextSelected)
    End Sub

    Private Sub 特買特売を表示しないToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 特買特売を表示しないToolStripMenuItem.Click
        ' Maps the code saved by the last list click to its index in Data2, then marks that entry
        ' as hidden.
        Dim num As Integer = FormMain.code2stock(FormMain.ContextSelected)
        FormMain.Data2(num).SpecialHide = True
    End Sub

    Private Sub Dialogポップアップ_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only closes started by the user are cancelled and turned into a hide, so the same
        ' instance can be shown again; closes for other reasons go ahead.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()

        End If
    End Sub

    Private Sub ListView3_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles ListView3.MouseClick
        Dim str As String = ""
        ' Column 2 of the selected row holds the code, saved in ContextSelected for the context
        ' menu; the actions by position are only for ATLAS-P products.
        If ListView3.SelectedItems.Count = 0 Then Exit Sub
        str = ListView3.SelectedItems(0).SubItems(2).Text
        FormMain.ContextSelected = str
        If InStr(FormMain.Product, "ATLAS-P") <> 0 Then
            Dim str2 As String = ListView3.PointToClient(Cursor.Position).X.ToString()
            ' The click's X position, in list coordinates, picks the action: for example, X=90
            ' opens the chart, while X=281 matches no branch.
            If str2 > 67 And str2 < 117 Then
                FormMain.チャートを表示ToolStripMenuItem_Click()
            ElseIf str2 > 209 And str2 < 281 Then
                FormMain.市況を表示ToolStripMenuItem_Click()
            ElseIf str2 > 281 And str2 < 339 Then
                FormMain.StockBoard()
            End If

        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dialogシグナル履歴.Show()
    End Sub

    Private Sub クイック注文ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles クイック注文ToolStripMenuItem.Click
        ' Takes the code from column 2 and fills it into the quick order dialog before showing it.
        Dim code As String = ListView3.SelectedItems(0).SubItems(2).Text
        Dialogクイック注文.TextBoxCode.Text = code
        Dialogクイック注文.Show()
    End Sub

End Class
