''' <summary>
''' Records the chosen price source in two FormMain flags for this session and saves it as one text
''' value, ATLAS, OKASAN or NONE.
''' </summary>
Public Class Dialogデータ取得設定

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        FormMain.GetATLAS = RadioButton1.Checked
        FormMain.GetOKASAN = RadioButton2.Checked
        ' With neither radio button checked, both flags are False and NONE is stored.
        SaveSetting("ATLAS", "Main", "GetData", If(RadioButton1.Checked, "ATLAS", If(RadioButton2.Checked, "OKASAN", "NONE")))
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
