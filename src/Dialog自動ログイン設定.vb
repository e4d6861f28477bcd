''' <summary>
''' Stores the automatic-login options in FormMain and in the MSLogin section of the saved settings.
''' </summary>
Public Class Dialog自動ログイン設定

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        With FormMain
            .MSVersion = TextBox1.Text
            .MSFolder = TextBox2.Text
            .LoginID = TextBox3.Text
            .Password = TextBox4.Text
            ' In SendKeys syntax % is Alt.
            .MSscrn = If(RadioButton2.Checked, "% X", "% R")
            SaveSetting("ATLAS", "MSLogin", "MSVersion", .MSVersion)
            SaveSetting("ATLAS", "MSLogin", "MSFolder", .MSFolder)
            SaveSetting("ATLAS", "MSLogin", "LoginID", .LoginID)
            SaveSetting("ATLAS", "MSLogin", "Password", .Password)
            SaveSetting("ATLAS", "MSLogin", "MSscrn", .MSscrn)
        End With
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
