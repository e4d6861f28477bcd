' Jobs 17, 18, 20, 21 and 22: each settings dialog, opened from its menu item, stores what it shows.
Public Class SettingsTests

    ''' <summary>
    ''' The dialog is filled and accepted, then both the form's fields and the stored settings are
    ''' checked.
    ''' </summary>
    <Fact>
    Public Sub InitialSettingsAreStoredAndUsed()
        Dim main = Fresh()
        Ui.Run(Sub()
                   main.初期設定ToolStripMenuItem.PerformClick()
                   With Ui.Forms.Dialog初期設定
                       .CheckBox1.Checked = False
                       .ComboBoxL.Text = "90"
                       .ComboBoxM.Text = "15"
                       .ComboBoxS.Text = "20"
                       .CheckBox2.Checked = True
                       .RadioButton4.Checked = True
                       .CheckBoxScore.Checked = True
                       .NumericUpDownScore.Value = 12.5D
                       .OK_Button.PerformClick()
                   End With
               End Sub)
        ' The long and middle periods are entered in minutes and kept in seconds, 90 × 60 = 5400
        ' and 15 × 60 = 900, while the short one, 20, is already in seconds.
        Assert.Equal({5400, 900, 20}, {main.period(2).sec, main.period(1).sec, main.period(0).sec})
        Assert.Equal({90, 15, 20}, {main.PeriodL, main.PeriodMin, main.PeriodSec})
        Assert.False(main.DoCheck)
        Assert.True(main.TaishakuON)
        ' Turning ForePopup off takes effect on the popup window at once: it is no longer TopMost.
        Assert.False(Ui.Read(Function() Ui.Forms.Dialogポップアップ.TopMost))
        Assert.Equal(12.5F, main.ScoreLimit)
        ' The period section is keyed by index, from 0 for the short period to 2 for the long one.
        Assert.Equal({"5400", "900", "20"}, {GetSetting("ATLAS", "period", "2"), GetSetting("ATLAS", "period", "1"), GetSetting("ATLAS", "period", "0")})
        Assert.False(CBool(GetSetting("ATLAS", "Main", "DoCheck")))
        Assert.True(CBool(GetSetting("ATLAS", "Main", "Taishaku")))
        Assert.False(CBool(GetSetting("ATLAS", "Main", "ForePopup")))
        Assert.Equal(12.5F, CSng(GetSetting("ATLAS", "COND", "ScoreLimit")))
    End Sub

    <Fact>
    Public Sub ListColumnsAreHiddenOrShownAtOnceAndStored()
        ' List_Header runs with ItaSize 60 and ScoreSize 0 before the dialog, so the change is
        ' measured from that state.
        Dim main = Fresh()
        Ui.Run(Sub()
                   main.ItaSize = 60
                   main.ScoreSize = 0
                   main.TechExec = True
                   main.List_Header()
                   main.リスト項目表示設定ToolStripMenuItem.PerformClick()
                   With Ui.Forms.Dialogリスト項目設定
                       .RadioButton10.Checked = True
                       .RadioButton13.Checked = True
                       .RadioButton8.Checked = True
                       .OK_Button.PerformClick()
                   End With
               End Sub)
        ' The choices apply to both lists at once: column 8 of the first list drops to 0, the
        ' score column (10 in the second list) opens at 56, and column 14 closes.
        Assert.Equal({0, 56, 0}, Ui.Read(Function() {main.ListView1.Columns(8).Width, main.ListView2.Columns(10).Width, main.ListView1.Columns(14).Width}))
        ' The stored sizes follow the widths; a shown column comes back at 56, not at any earlier
        ' width.
        Assert.Equal({0, 56, 0}, {main.ItaSize, main.ScoreSize, main.StcSize})
        Assert.Equal({"0", "56", "0"}, {GetSetting("ATLAS", "List", "ItaSize"), GetSetting("ATLAS", "List", "ScoreSize"), GetSetting("ATLAS", "List", "StcSize")})
    End Sub

    <Fact>
    Public Sub AutoLoginSettingsAreStored()
        Dim main = Fresh()
        Ui.Run(Sub()
                   main.自動ログイン設定ToolStripMenuItem.PerformClick()
                   With Ui.Forms.Dialog自動ログイン設定
                       .TextBox1.Text = "Market Speed Ver17.0"
                       .TextBox3.Text = "user1"
                       .TextBox4.Text = "secret"
                       .RadioButton2.Checked = True
                       .OK_Button.PerformClick()
                   End With
               End Sub)
        ' RadioButton2 stores the screen choice as the key string "% X".
        Assert.Equal({"Market Speed Ver17.0", "user1", "secret", "% X"}, {main.MSVersion, main.LoginID, main.Password, main.MSscrn})
        ' Each value is also stored under the MSLogin section with the same key names.
        Assert.Equal({"Market Speed Ver17.0", "user1", "secret", "% X"}, {"MSVersion", "LoginID", "Password", "MSscrn"}.Select(Function(k) GetSetting("ATLAS", "MSLogin", k)))
    End Sub

    ''' <summary>
    ''' OK stores the chosen source; a later Cancel after changing the choice leaves both the flag
    ''' and the stored value as they were.
    ''' </summary>
    <Fact>
    Public Sub DataSourceIsStoredAndCancelStoresNothing()
        Dim main = Fresh()
        Ui.Run(Sub()
                   main.データ取得設定ToolStripMenuItem.PerformClick()
                   Ui.Forms.Dialogデータ取得設定.RadioButton2.Checked = True
                   Ui.Forms.Dialogデータ取得設定.OK_Button.PerformClick()
               End Sub)
        Assert.True(main.GetOKASAN)
        Assert.False(main.GetATLAS)
        ' The source is stored as the text OKASAN under Main/GetData.
        Assert.Equal("OKASAN", GetSetting("ATLAS", "Main", "GetData"))

        Ui.Run(Sub()
                   main.データ取得設定ToolStripMenuItem.PerformClick()
                   Ui.Forms.Dialogデータ取得設定.RadioButton1.Checked = True
                   Ui.Forms.Dialogデータ取得設定.Cancel_Button.PerformClick()
               End Sub)
        Assert.True(main.GetOKASAN)
        Assert.Equal("OKASAN", GetSetting("ATLAS", "Main", "GetData"))
    End Sub

    ''' <summary>
    ''' OK stores the account under the account section and also copies it into Form2's fields,
    ''' which the order window uses.
    ''' </summary>
    <Fact>
    Public Sub BrokerAccountIsStoredAndHandedToTheOrderWindow()
        Dim main = Fresh()
        Ui.Run(Sub()
                   main.証券口座設定ToolStripMenuItem.PerformClick()
                   With Ui.Forms.Dialog証券口座
                       .TextBox1.Text = "id1"
                       .TextBox2.Text = "pw1"
                       .TextBox3.Text = "tp1"
                       .OK_Button.PerformClick()
                   End With
               End Sub)
        Assert.Equal({"id1", "pw1", "tp1"}, {"userid", "pass", "tradepass"}.Select(Function(k) GetSetting("ATLAS", "account", k)))
        Assert.Equal({"id1", "pw1", "tp1"}, Ui.Read(Function() {Ui.Forms.Form2.User_id, Ui.Forms.Form2.Pass, Ui.Forms.Form2.TradePass}))
    End Sub
End Class
