''' <summary>
''' Saves the account ID and the two passwords in the account section, then copies them to Form2's
''' fields for the current session.
''' </summary>
Public Class Dialog証券口座

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The values are saved first and then copied to Form2, so after OK both hold the same
        ' three values.
        SaveSetting("ATLAS", "account", "userid", TextBox1.Text)
        SaveSetting("ATLAS", "account", "pass", TextBox2.Text)
        SaveSetting("ATLAS", "account", "tradepass", TextBox3.Text)
        Form2.User_id = TextBox1.Text
        Form2.Pass = TextBox2.Text
        Form2.TradePass = TextBox3.Text
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
