Public Class Dialog個別シグナル履歴

    ' Closing only hides the window, so the same instance is reused.
    Private Sub Dialog個別シグナル履歴_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

End Class
