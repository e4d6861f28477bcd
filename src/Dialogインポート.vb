''' <summary>
''' Lets the user pick a stock-list file and passes its path to FormMain.Read_Portfolio. That call
''' returns the highest stock index, which is stored in nStockMax and shown in the count label.
''' Browse only fills the text box, and OK reads the file only after checking that it exists.
''' </summary>
Public Class Dialogインポート

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Using dialog As New OpenFileDialog With {.Filter = "銘柄ファイル (*.txt;*.csv)|*.txt;*.csv|すべてのファイル (*.*)|*.*"}
            ' Passing Me makes this dialog the owner, and the path is taken only when the user
            ' confirms.
            If dialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK Then TextBox1.Text = dialog.FileName
        End Using
    End Sub

    ' The stocks of the file are appended after the loaded ones.
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' When the file is missing, the dialog stays open so the user can correct the path.
        If Not IO.File.Exists(TextBox1.Text) Then
            MsgBox("ファイルが見つかりません。")
            Exit Sub
        End If
        With FormMain
            .nStockMax = .Read_Portfolio(TextBox1.Text)
            .LabelNStock.Text = .nStockMax
        End With
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
