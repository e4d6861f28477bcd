''' <summary>
''' Copies the general options to FormMain and saves them under the ATLAS settings. The L and M
''' period choices are in minutes and S is in seconds; all three are stored as seconds in period(2),
''' period(1) and period(0).
''' </summary>
Public Class Dialog初期設定

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        With FormMain
            .DoCheck = CheckBox1.Checked
            ' CInt throws on non-numeric combo text, which happens before anything is saved.
            .PeriodL = CInt(ComboBoxL.Text)
            .PeriodMin = CInt(ComboBoxM.Text)
            .PeriodSec = CInt(ComboBoxS.Text)
            ' Example: L of 5 gives 300. Only the seconds are saved, so the minute values must be
            ' derived again from them.
            .period(2).sec = .PeriodL * 60
            .period(1).sec = .PeriodMin * 60
            .period(0).sec = .PeriodSec
            .TaishakuON = CheckBox2.Checked
            .RegIPO = CheckBox3.Checked
            .SoundCheck = CheckBox4.Checked
            .ForeHontai = RadioButton1.Checked
            .ForePopup = RadioButton3.Checked
            .ForeSignalHis = RadioButton5.Checked
            .TopMost = .ForeHontai
            ' The top-most setting follows the three radio buttons, one window each.
            Dialogポップアップ.TopMost = .ForePopup
            Dialogシグナル履歴.TopMost = .ForeSignalHis
            .ScoreLimitEnable = CheckBoxScore.Checked
            .ScoreLimit = NumericUpDownScore.Value

            SaveSetting("ATLAS", "Main", "DoCheck", .DoCheck)
            ' The keys 0 to 2 in the period section match the indexes of the period array.
            For i = 0 To 2
                SaveSetting("ATLAS", "period", i, .period(i).sec)
            Next
            SaveSetting("ATLAS", "Main", "Taishaku", .TaishakuON)
            SaveSetting("ATLAS", "Main", "RegIPO", .RegIPO)
            SaveSetting("ATLAS", "Main", "SoundCheck", .SoundCheck)
            SaveSetting("ATLAS", "Main", "ForeHontai", .ForeHontai)
            SaveSetting("ATLAS", "Main", "ForePopup", .ForePopup)
            SaveSetting("ATLAS", "Main", "ForeSignalHis", .ForeSignalHis)
            SaveSetting("ATLAS", "COND", "ScoreLimitEnable", .ScoreLimitEnable)
            SaveSetting("ATLAS", "COND", "ScoreLimit", .ScoreLimit)
        End With
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
