Imports NDde

Partial Public Class FormMain
    Inherits Form

    ''' <summary>
    ''' Loads the form in a fixed order. It blocks a second instance, adapts menus to the product
    ''' code, and checks the license online, which needs the MAC address first. It then reads every
    ''' saved setting with defaults for missing keys, loads the portfolio, and enables Timer1 and
    ''' Timer2 last, once the tables and stock count are in place.
    ''' </summary>
    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Registering SettingChanging first means changes made to My.Settings during the rest of
        ' Load already reach Settings_SettingChanging.
        AddHandler My.Settings.SettingChanging, AddressOf Settings_SettingChanging

        ' Counts processes with the same executable name. More than one means another copy is
        ' running, and the process ends before any setting is read.
        If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
            MessageBox.Show("多重起動はできません。")
            'アプリケーションを終了する
            Environment.Exit(0)
        End If
        ' For this product code, the registration dialog's instructions are rewritten before any
        ' registration prompt can show them.
        If Product = "ATLAS-V" Then
            Dialog登録infotop.Label8.Text = "購入者様は、お名前とベクターを通してご連絡頂いたメールアドレス、"
            Dialog登録infotop.Label10.Text = "   ライセンスキーをご記入の上登録ボタンを押してください。"
        End If
        ' The ultimate edition shows the quick-order items on the main form and three dialogs,
        ' plus the account settings. Premium codes only change the title. Every other code turns
        ' TechExec off and hides the technical and data-source controls, which later also sets the
        ' window width and the saved columns.
        If Product = "ATLAS-PU" Then
            Text = "ATLAS ULTIMATE"
            クイック注文ToolStripMenuItem.Visible = True
            Dialogシグナル履歴.クイック注文ToolStripMenuItem.Visible = True
            Dialogポップアップ.クイック注文ToolStripMenuItem.Visible = True
            Dialog価格情報.クイック注文ToolStripMenuItem.Visible = True
            証券口座設定ToolStripMenuItem.Visible = True
        ElseIf Product = "ATLAS-P" Or Product = "ATLAS-PI" Then
            Text = "ATLAS PREMIUM"
        Else
            Text = "ATLAS"
            TechExec = False
            Dialog読み込み中.Label2.Visible = False
            Dialog読み込み中.ButtonStop.Visible = False
            Dialog初期設定.Button1.Visible = False
            銘柄情報ToolStripMenuItem.Visible = False
            チャートButton.Visible = False
            データ取得設定ToolStripMenuItem.Visible = False
        End If
        ' InStr returns a position, and any non-zero value counts as True here. This block
        ' therefore runs for every code containing the premium prefix, the ultimate edition
        ' included.
        If InStr(Product, "ATLAS-P") Then
            自動ログイン設定ToolStripMenuItem.Visible = True
            Dialogリスト項目設定.GroupBox2.Visible = True
            ' Auto-login values are read only when a version entry was saved. Otherwise defaults
            ' fill the version label, program path and screen, and Password is not assigned on
            ' that path, so autoLogin runs only with a non-empty password.
            If GetSetting("ATLAS", "MSLogin", "MSVersion", "") <> "" Then
                MSVersion = GetSetting("ATLAS", "MSLogin", "MSVersion", "")
                MSFolder = GetSetting("ATLAS", "MSLogin", "MSFolder", "")
                LoginID = GetSetting("ATLAS", "MSLogin", "LoginID", "")
                Password = GetSetting("ATLAS", "MSLogin", "Password", "")
                MSscrn = GetSetting("ATLAS", "MSLogin", "MSscrn", "")
            Else
                MSVersion = "Market Speed Ver16.95"
                MSFolder = "C:\Program Files (x86)\MarketSpeed\MarketSpeed\MarketSpeed.exe"
                MSscrn = "% R"
            End If
            If Password <> "" Then
                autoLogin()
            End If
            ' SBVersion is read for the same product family; an empty string means none was saved.
            SBVersion = GetSetting("ATLAS", "Main", "SBVersion", "")
        End If

        Dim ret As Integer = -1
        ' registCheck's result picks the check: 0 and 1 go to the trial server, 2 and 3 to the
        ' product server, and 0 and 2 pass regist True so the check also registers. Any other
        ' value leaves ret at -1 and ends the program as an invalid license.
        Dim nLicense = registCheck()
        TextBoxTime.Visible = False
        ' Get MacAddress
        MacAddress = GetMac()
        If MacAddress = Nothing Then
            MessageBox.Show("ネットワークに接続されていません。ネットワークへの接続をご確認の上再起動してください。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Environment.Exit(0)
        End If
        If nLicense = 0 Then
            ret = authoraizationT(MacAddress, True)
        ElseIf nLicense = 1 Then
            ret = authoraizationT(MacAddress, False)
        ElseIf nLicense = 2 Then
            ret = authoraizationP(MacAddress, True)
        ElseIf nLicense = 3 Then
            ret = authoraizationP(MacAddress, False)
        End If
        ' A ret of 1 falls through and loading continues. Each failure code shows its message and
        ' exits the process, and -3 also opens the purchase page first.
        If ret = -1 Then
            MessageBox.Show("不正ラインセンスですので、ご利用できません。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            System.Environment.Exit(0)
        ElseIf ret = -2 Then
            MessageBox.Show("認証時にエラーが発生しました。" + vbCrLf + "このエラーが頻繁に発生する場合は、サポートまでお問い合わせください。", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            System.Environment.Exit(0)
        ElseIf ret = -3 Then
            MessageBox.Show("試用期限に達しました。継続利用される場合は、製品ライセンスをお求めください。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Process.Start("http://www.vendor.example/atlas.html")
            System.Environment.Exit(0)
        End If
        ' For trials the About box shows the expiry text that authoraizationT left in TryPeriod,
        ' and the unregister item is hidden.
        If Trial Then
            Me.Text = "ATLAS 体験版"
            登録解除ToolStripMenuItem.Visible = False
            'アバウト
            AboutBox1.LabelTrial.Visible = True
            AboutBox1.LabelTryPeriod.Visible = True
            AboutBox1.LabelPeriod.Visible = True
            AboutBox1.LabelPeriod.Text = TryPeriod
        End If
        ' Pattern for the settings below: an empty string from GetSetting means the key was never
        ' saved, so a default is used; otherwise the text is converted. CBool accepts the
        ' "True"/"False" text that SaveSetting writes. Other text throws, and outside a Try that
        ' ends Load with an exception.
        If GetSetting("ATLAS", "Main", "DoCheck", "") = "" Then
            DoCheck = True
        Else
            DoCheck = CBool(GetSetting("ATLAS", "Main", "DoCheck", ""))
        End If
        If GetSetting("ATLAS", "Main", "Taishaku", "") = "" Then
            TaishakuON = False
        Else
            TaishakuON = CBool(GetSetting("ATLAS", "Main", "Taishaku", ""))
        End If
        If GetSetting("ATLAS", "Main", "RegIPO", "") = "" Then
            RegIPO = False
        Else
            RegIPO = CBool(GetSetting("ATLAS", "Main", "RegIPO", ""))
        End If
        ' The stored version decides which mail is sent. A first run saves it and, for a
        ' registered product license (3), sends a NEW notice. An equal version does nothing. A
        ' different one saves the new version and sends an UP notice for any license type; with
        ' Trial set, sendmail still uses the trial subject.
        Dim wk As String = GetSetting("ATLAS", "Main", "Version", "")
        If wk = "" Then
            SaveSetting("ATLAS", "Main", "Version", My.Application.Info.Version.ToString)
            If nLicense = 3 Then
                sendmail(UserName, MailAddress, MacAddress, "NEW")
            End If
        ElseIf wk = My.Application.Info.Version.ToString Then
        Else
            SaveSetting("ATLAS", "Main", "Version", My.Application.Info.Version.ToString)
            sendmail(UserName, MailAddress, MacAddress, "UP")
        End If
        ' The Integer key 0 is converted to the text "0". period(n).sec holds seconds, while
        ' PeriodMin and PeriodL are minutes from CInt(sec / 60), which rounds half to even: 90 s
        ' gives 2, 150 s gives 2, and 600 s gives 10.
        If GetSetting("ATLAS", "period", 0, "") = "" Then
            period(0).sec = 30
            PeriodSec = 30
        Else
            period(0).sec = CInt(GetSetting("ATLAS", "period", 0, ""))
            PeriodSec = period(0).sec
        End If
        If GetSetting("ATLAS", "period", 1, "") = "" Then
            period(1).sec = 600
            PeriodMin = 10
        Else
            period(1).sec = CInt(GetSetting("ATLAS", "period", 1, ""))
            PeriodMin = CInt(period(1).sec / 60)
        End If
        If GetSetting("ATLAS", "period", 2, "") = "" Then
            period(2).sec = 3600
            PeriodL = 60
        Else
            period(2).sec = CInt(GetSetting("ATLAS", "period", 2, ""))
            PeriodL = CInt(period(2).sec / 60)
        End If
        ' signal0 keeps a single value, read into SkehaiRange, plus an enable flag. The defaults
        ' are 15 and enabled.
        If Not GetSetting("ATLAS", "signal0", "condValue", "") = "" Then
            SkehaiRange = CInt(GetSetting("ATLAS", "signal0", "condValue", ""))
            CondTable(0).enable = CBool(GetSetting("ATLAS", "signal0", "enable", ""))
        Else
            CondTable(0).enable = True
            SkehaiRange = 15
        End If
        Dim i As Integer
        Dim nowdate As Date
        Dim sWork As TimeSpan
        Dim fname, fpath As String
        'シグナル設定データ
        Try
            ' Signals 1 to 16 are price-movement conditions. A saved name means the whole entry
            ' was stored, so all nine fields are read. Otherwise indices 1 to 10 get built-in
            ' defaults and 11 to 16 keep their earlier values. Each condition pairs a code in
            ' condNameN with a threshold in condValueN.
            For i = 1 To 16
                If Not GetSetting("ATLAS", "signal" & i, "name", "") = "" Then
                    CondTable(i).name = GetSetting("ATLAS", "signal" & i, "name", "")
                    CondTable(i).color = GetSetting("ATLAS", "signal" & i, "color", "")
                    CondTable(i).condName1 = CInt(GetSetting("ATLAS", "signal" & i, "condName1", ""))
                    ' CSng and CInt convert with the current culture, so values are read back in
                    ' the format SaveSetting wrote them.
                    CondTable(i).condValue1 = CSng(GetSetting("ATLAS", "signal" & i, "condValue1", ""))
                    CondTable(i).condName2 = CInt(GetSetting("ATLAS", "signal" & i, "condName2", ""))
                    CondTable(i).condValue2 = CSng(GetSetting("ATLAS", "signal" & i, "condValue2", ""))
                    CondTable(i).condName3 = CInt(GetSetting("ATLAS", "signal" & i, "condName3", ""))
                    CondTable(i).condValue3 = CSng(GetSetting("ATLAS", "signal" & i, "condValue3", ""))
                    CondTable(i).enable = CBool(GetSetting("ATLAS", "signal" & i, "enable", ""))
                Else
                    ' Defaults come in mirrored pairs, the falling signal using the opposite signs
                    ' of the rising one. Signal 1 has volume 1.2 and deviation -1.3, and signal 2
                    ' has -1.2 and 1.3. Signals 1 to 4 leave the third slot at code 0 with value
                    ' 0.
                    If i = 1 Then
                        CondTable(i).name = "急騰"
                        CondTable(i).color = "red"
                        CondTable(i).condName1 = 3 '出来高
                        CondTable(i).condValue1 = 1.2 '1.2
                        CondTable(i).condName2 = 4  '偏差値
                        CondTable(i).condValue2 = -1.3 '-1.3
                        CondTable(i).condName3 = 0
                        CondTable(i).condValue3 = 0
                        CondTable(i).enable = True  '状態
                    ElseIf i = 2 Then
                        CondTable(i).name = "急落"
                        CondTable(i).color = "blue"
                        CondTable(i).condName1 = 3 '出来高
                        CondTable(i).condValue1 = -1.2
                        CondTable(i).condName2 = 4  '偏差値
                        CondTable(i).condValue2 = 1.3
                        CondTable(i).condName3 = 0
                        CondTable(i).condValue3 = 0
                        CondTable(i).enable = True  '状態
                    ElseIf i = 3 Then
                        CondTable(i).name = "上昇"
                        CondTable(i).color = "DeepPink"
                        CondTable(i).condName1 = 2 '変化率
                        CondTable(i).condValue1 = 1.8
                        CondTable(i).condName2 = 3  '出来高
                        CondTable(i).condValue2 = 0.5
                        CondTable(i).condName3 = 0
                        CondTable(i).condValue3 = 0
                        CondTable(i).enable = True  '状態
                    ElseIf i = 4 Then
                        CondTable(i).name = "下落"
                        CondTable(i).color = "#0080C0"
                        CondTable(i).condName1 = 2 '変化率
                        CondTable(i).condValue1 = -1.8
                        CondTable(i).condName2 = 3  '出来高
                        CondTable(i).condValue2 = -0.5
                        CondTable(i).condName3 = 0
                        CondTable(i).condValue3 = 0
                        CondTable(i).enable = True  '状態
                    ElseIf i = 5 Then
                        'リバウンド
                        CondTable(i).name = "リバウンド"
                        CondTable(i).color = "fuchsia"
                        CondTable(i).condName1 = 2 '変化率
                        CondTable(i).condValue1 = -2
                        CondTable(i).condName2 = 3  '出来高
                        CondTable(i).condValue2 = 0.5
                        CondTable(i).condName3 = 4
                        CondTable(i).condValue3 = 1.2
                        CondTable(i).enable = True  '状態
                    ElseIf i = 6 Then
                        '反落
                        CondTable(i).name = "反落"
                        CondTable(i).color = "dodgerblue"
                        CondTable(i).condName1 = 2 '変化率
                        CondTable(i).condValue1 = 2
                        CondTable(i).condName2 = 3  '出来高
                        CondTable(i).condValue2 = -0.5
                        CondTable(i).condName3 = 4
                        CondTable(i).condValue3 = -1.2
                        CondTable(i).enable = True  '状態
                    ElseIf i = 7 Then
                        ' The MACD pair combines change ±0.8 with code 6 at ±0.1 and code 4 at
                        ' ±1.2, the rising signal taking the negative change.
                        CondTable(i).name = "MACD▲分"
                        CondTable(i).color = "red"
                        CondTable(i).condName1 = 2 '変化率
                        CondTable(i).condValue1 = -0.8
                        CondTable(i).condName2 = 6  'macd
                        CondTable(i).condValue2 = 0.1
                        CondTable(i).condName3 = 4
                        CondTable(i).condValue3 = 1.2
                        CondTable(i).enable = True  '状態
                    ElseIf i = 8 Then
                        CondTable(i).name = "MACD▼分"
                        CondTable(i).color = "blue"
                        CondTable(i).condName1 = 2 '変化率
                        CondTable(i).condValue1 = 0.8
                        CondTable(i).condName2 = 6  'macd
                        CondTable(i).condValue2 = -0.1
                        CondTable(i).condName3 = 4
                        CondTable(i).condValue3 = -1.2
                        CondTable(i).enable = True  '状態
                    ElseIf i = 9 Then
                        ' The STC pair uses levels 20 and 80 instead of opposite signs, with
                        ' volume 0.2/-0.2 and code 4 at 1.2/-1.2.
                        CondTable(i).name = "STC▲分"
                        CondTable(i).color = "red"
                        CondTable(i).condName1 = 8 'stc
                        CondTable(i).condValue1 = 20
                        CondTable(i).condName2 = 3  '出来高
                        CondTable(i).condValue2 = 0.2
                        CondTable(i).condName3 = 4
                        CondTable(i).condValue3 = 1.2
                        CondTable(i).enable = True  '状態
                    ElseIf i = 10 Then
                        CondTable(i).name = "STC▼分"
                        CondTable(i).color = "blue"
                        CondTable(i).condName1 = 8 'stc
                        CondTable(i).condValue1 = 80
                        CondTable(i).condName2 = 3  '出来高
                        CondTable(i).condValue2 = -0.2
                        CondTable(i).condName3 = 4
                        CondTable(i).condValue3 = -1.2
                        CondTable(i).enable = True  '状態
                    End If
                End If
            Next i
            ' These general settings share the Try with the signal loop. An error in any signal
            ' therefore skips them and leaves their earlier values.
            If GetSetting("ATLAS", "Main", "SoundCheck", "") = "" Then
                SoundCheck = True
            Else
                SoundCheck = CBool(GetSetting("ATLAS", "Main", "SoundCheck", ""))
            End If
            If GetSetting("ATLAS", "Main", "BaiBaiGaku", "") = "" Then
                BaiBaiGaku = 0
            Else
                BaiBaiGaku = CInt(GetSetting("ATLAS", "Main", "BaiBaiGaku", ""))
            End If
            If GetSetting("ATLAS", "Main", "ItaBorder", "") = "" Then
                ItaBorder = 1.0
            Else
                ItaBorder = CSng(GetSetting("ATLAS", "Main", "ItaBorder", ""))
            End If
            If GetSetting("ATLAS", "Main", "ItaBorder2", "") = "" Then
                ItaBorder2 = -1.0
            Else
                ItaBorder2 = CSng(GetSetting("ATLAS", "Main", "ItaBorder2", ""))
            End If
            If GetSetting("ATLAS", "Main", "JoshoBorder", "") = "" Then
                JoshoBorder = 0
            Else
                JoshoBorder = CSng(GetSetting("ATLAS", "Main", "JoshoBorder", ""))
            End If
            If GetSetting("ATLAS", "Main", "ItaSouChg", "") = "" Then
                ItaSouChg = 0
            Else
                ItaSouChg = CInt(GetSetting("ATLAS", "Main", "ItaSouChg", ""))
            End If
            If GetSetting("ATLAS", "Main", "StarOnly", "") = "" Then
                StarOnly = False
            Else
                StarOnly = CBool(GetSetting("ATLAS", "Main", "StarOnly", ""))
            End If
            If GetSetting("ATLAS", "Main", "ForeHontai", "") = "" Then
                ForeHontai = False
            Else
                ForeHontai = CBool(GetSetting("ATLAS", "Main", "ForeHontai", ""))
            End If
            ' TopMost is applied right away from the loaded flags, for the main form and both
            ' dialogs.
            TopMost = ForeHontai
            If GetSetting("ATLAS", "Main", "ForePopup", "") = "" Then
                ForePopup = True
            Else
                ForePopup = CBool(GetSetting("ATLAS", "Main", "ForePopup", ""))
            End If
            Dialogポップアップ.TopMost = ForePopup
            If GetSetting("ATLAS", "Main", "ForeSignalHis", "") = "" Then
                ForeSignalHis = True
            Else
                ForeSignalHis = CBool(GetSetting("ATLAS", "Main", "ForeSignalHis", ""))
            End If
            Dialogシグナル履歴.TopMost = ForeSignalHis
            ' ScoreLimit is read only when ScoreLimitEnable was saved. The default is off, with a
            ' limit of 15.
            If GetSetting("ATLAS", "COND", "ScoreLimitEnable", "") = "" Then
                ScoreLimitEnable = False
                ScoreLimit = 15
            Else
                ScoreLimitEnable = CBool(GetSetting("ATLAS", "COND", "ScoreLimitEnable", ""))
                ScoreLimit = CSng(GetSetting("ATLAS", "COND", "ScoreLimit", ""))
            End If
        Catch ex As Exception
            ' i still holds the index of the failing signal, so the message names it and its name
            ' is cleared. The loop stops there, so later signals keep what they had. A cleared
            ' name at index 11 keeps TakedaMode off further down.
            MsgBox("値動きシグナル設定にエラーがあります。 " & CondTable(i).name)
            CondTable(i).name = ""
        End Try
        ' The premium-only groups follow, each in its own Try, so a bad value only skips the rest
        ' of that group.
        If InStr(Product, "ATLAS-P") Then

            Try
                ' The MA and MAZ tables each have four entries. Their defaults are crossings up
                ' and down with gap rate ±0.5 and change ±1, all using the change type "M上昇率".
                For i = 1 To 4
                    If Not GetSetting("ATLAS", "MA" & i, "name", "") = "" Then
                        MaTable(i).enable = CBool(GetSetting("ATLAS", "MA" & i, "enable", ""))
                        MaTable(i).signalName = GetSetting("ATLAS", "MA" & i, "name", "")
                        MaTable(i).maGapRate = CSng(GetSetting("ATLAS", "MA" & i, "maGapRate", ""))
                        MaTable(i).changeRage = CSng(GetSetting("ATLAS", "MA" & i, "changeRage", ""))
                        MaTable(i).changeType = GetSetting("ATLAS", "MA" & i, "changeType", "")
                    Else
                        If i = 1 Then
                            MaTable(i).enable = True
                            MaTable(i).signalName = "5MA上抜"
                            MaTable(i).maGapRate = 0.5
                            MaTable(i).changeRage = 1
                            MaTable(i).changeType = "M上昇率"
                        ElseIf i = 2 Then
                            MaTable(i).enable = True
                            MaTable(i).signalName = "5MA下抜"
                            MaTable(i).maGapRate = -0.5
                            MaTable(i).changeRage = -1
                            MaTable(i).changeType = "M上昇率"
                        ElseIf i = 3 Then
                            MaTable(i).enable = True
                            MaTable(i).signalName = "10MA上抜"
                            MaTable(i).maGapRate = 0.5
                            MaTable(i).changeRage = 1
                            MaTable(i).changeType = "M上昇率"
                        ElseIf i = 4 Then
                            MaTable(i).enable = True
                            MaTable(i).signalName = "10MA下抜"
                            MaTable(i).maGapRate = -0.5
                            MaTable(i).changeRage = -1
                            MaTable(i).changeType = "M上昇率"
                        End If
                    End If
                    If Not GetSetting("ATLAS", "MAZ" & i, "name", "") = "" Then
                        MaZTable(i).enable = CBool(GetSetting("ATLAS", "MAZ" & i, "enable", ""))
                        MaZTable(i).signalName = GetSetting("ATLAS", "MAZ" & i, "name", "")
                        MaZTable(i).maGapRate = CSng(GetSetting("ATLAS", "MAZ" & i, "maGapRate", ""))
                        MaZTable(i).changeRage = CSng(GetSetting("ATLAS", "MAZ" & i, "changeRage", ""))
                        MaZTable(i).changeType = GetSetting("ATLAS", "MAZ" & i, "changeType", "")
                        ' PriceType is one value, read from the MAZ group whenever entry i is
                        ' stored and reset to 0 whenever an entry is missing. The last entry
                        ' decides: with MAZ1 stored and MAZ4 missing, PriceType ends at 0.
                        PriceType = CInt(GetSetting("ATLAS", "MAZ", "priceType", ""))
                    Else
                        If i = 1 Then
                            MaZTable(i).enable = True
                            MaZTable(i).signalName = "5MA当上抜"
                            MaZTable(i).maGapRate = 0.5
                            MaZTable(i).changeRage = 1
                            MaZTable(i).changeType = "M上昇率"
                        ElseIf i = 2 Then
                            MaZTable(i).enable = True
                            MaZTable(i).signalName = "5MA当下抜"
                            MaZTable(i).maGapRate = -0.5
                            MaZTable(i).changeRage = -1
                            MaZTable(i).changeType = "M上昇率"
                        ElseIf i = 3 Then
                            MaZTable(i).enable = True
                            MaZTable(i).signalName = "10MA当上抜"
                            MaZTable(i).maGapRate = 0.5
                            MaZTable(i).changeRage = 1
                            MaZTable(i).changeType = "M上昇率"
                        ElseIf i = 4 Then
                            MaZTable(i).enable = True
                            MaZTable(i).signalName = "10MA当下抜"
                            MaZTable(i).maGapRate = -0.5
                            MaZTable(i).changeRage = -1
                            MaZTable(i).changeType = "M上昇率"
                        End If
                        PriceType = 0
                    End If
                Next
                ' The presence of downPercent stands for the whole STC group. The defaults enable
                ' both sides with thresholds 25 and 75 and S change ±0.8.
                If GetSetting("ATLAS", "STC", "downPercent", "") = "" Then
                    STCupEnable = True
                    STCdownEnable = True
                    STCupPercent = 25
                    STCdownPercent = 75
                    STCupChangeS = 0.8 '0.8
                    STCdownChangeS = -0.8 '-0.8
                Else
                    STCupEnable = CBool(GetSetting("ATLAS", "STC", "upEnable", ""))
                    STCdownEnable = CBool(GetSetting("ATLAS", "STC", "downEnable", ""))
                    STCupPercent = CSng(GetSetting("ATLAS", "STC", "upPercent", ""))
                    STCdownPercent = CSng(GetSetting("ATLAS", "STC", "downPercent", ""))
                    STCupChangeS = CSng(GetSetting("ATLAS", "STC", "upChangeS", ""))
                    STCdownChangeS = CSng(GetSetting("ATLAS", "STC", "downChangeS", ""))
                End If
                ' Each group below is keyed on its enable flag, and the limits are read only along
                ' with it. Both board conditions default to off with bounds 1.0 and -1.0.
                If GetSetting("ATLAS", "COND", "KehaiCondEnable", "") = "" Then
                    KehaiCondEnable = False
                    KehaiCondU = 1.0
                    KehaiCondD = -1.0
                Else
                    KehaiCondEnable = CBool(GetSetting("ATLAS", "COND", "KehaiCondEnable", ""))
                    KehaiCondU = CSng(GetSetting("ATLAS", "COND", "KehaiCondU", ""))
                    KehaiCondD = CSng(GetSetting("ATLAS", "COND", "KehaiCondD", ""))
                End If
                If GetSetting("ATLAS", "COND", "SKehaiCondEnable", "") = "" Then
                    SKehaiCondEnable = False
                    SKehaiCondU = 1.0
                    SKehaiCondD = -1.0
                Else
                    SKehaiCondEnable = CBool(GetSetting("ATLAS", "COND", "SKehaiCondEnable", ""))
                    SKehaiCondU = CSng(GetSetting("ATLAS", "COND", "SKehaiCondU", ""))
                    SKehaiCondD = CSng(GetSetting("ATLAS", "COND", "SKehaiCondD", ""))
                End If
                If GetSetting("ATLAS", "COND", "YosenInsenEnable", "") = "" Then
                    YosenInsenEnable = False
                Else
                    YosenInsenEnable = CBool(GetSetting("ATLAS", "COND", "YosenInsenEnable", ""))
                End If
                If GetSetting("ATLAS", "COND", "MACDCondEnable", "") = "" Then
                    MACDCondEnable = True
                Else
                    MACDCondEnable = CBool(GetSetting("ATLAS", "COND", "MACDCondEnable", ""))
                End If
                ' The rapid-volume check defaults to on with a factor of 3.0.
                If GetSetting("ATLAS", "VOLUME", "RapidVolumeEnable", "") = "" Then
                    RapidVolumeEnable = True
                    RapidVolumeTimes = 3.0
                Else
                    RapidVolumeEnable = CBool(GetSetting("ATLAS", "VOLUME", "RapidVolumeEnable", ""))
                    RapidVolumeTimes = CSng(GetSetting("ATLAS", "VOLUME", "RapidVolumeTimes", ""))
                End If

            Catch ex As Exception
                MsgBox("日足テクニカル分析シグナル設定にエラーがあります。")
            End Try
            Try
                ' Signals 17 to 32 are the minute-bar technical conditions, sharing CondTable with
                ' 1 to 16 and using the same saved-name test. Every index here has a default, so
                ' each entry is set unless the Catch stops the loop.
                For i = 17 To 32
                    If Not GetSetting("ATLAS", "signal" & i, "name", "") = "" Then
                        CondTable(i).name = GetSetting("ATLAS", "signal" & i, "name", "")
                        CondTable(i).color = GetSetting("ATLAS", "signal" & i, "color", "")
                        CondTable(i).condName1 = CInt(GetSetting("ATLAS", "signal" & i, "condName1", ""))
                        CondTable(i).condValue1 = CSng(GetSetting("ATLAS", "signal" & i, "condValue1", ""))
                        CondTable(i).condName2 = CInt(GetSetting("ATLAS", "signal" & i, "condName2", ""))
                        CondTable(i).condValue2 = CSng(GetSetting("ATLAS", "signal" & i, "condValue2", ""))
                        CondTable(i).condName3 = CInt(GetSetting("ATLAS", "signal" & i, "condName3", ""))
                        CondTable(i).condValue3 = CSng(GetSetting("ATLAS", "signal" & i, "condValue3", ""))
                        CondTable(i).enable = CBool(GetSetting("ATLAS", "signal" & i, "enable", ""))
                    Else
                        ' Codes 13 and 14 pair with change codes 2 and 1 and thresholds ±0.8 and
                        ' ±0.3. The rising signal takes the negative change.
                        If i = 17 Then
                            CondTable(i).name = "MACD▲1分"
                            CondTable(i).color = "red"
                            CondTable(i).condName1 = 13 'macd
                            CondTable(i).condValue1 = 0.1
                            CondTable(i).condName2 = 2  '変化率
                            CondTable(i).condValue2 = -0.8
                            CondTable(i).condName3 = 0
                            CondTable(i).condValue3 = 0
                            CondTable(i).enable = True  '状態
                        ElseIf i = 18 Then
                            CondTable(i).name = "MACD▼1分"
                            CondTable(i).color = "blue"
                            CondTable(i).condName1 = 13	'macd
                            CondTable(i).condValue1 = -0.1
                            CondTable(i).condName2 = 2  '変化率
                            CondTable(i).condValue2 = 0.8
                            CondTable(i).condName3 = 0
                            CondTable(i).condValue3 = 0
                            CondTable(i).enable = True  '状態
                        ElseIf i = 19 Then
                            CondTable(i).name = "MACD▲5分"
                            CondTable(i).color = "red"
                            CondTable(i).condName1 = 14 'macd
                            CondTable(i).condValue1 = 0.1
                            CondTable(i).condName2 = 1  '変化率
                            CondTable(i).condValue2 = -0.3
                            CondTable(i).condName3 = 0
                            CondTable(i).condValue3 = 0
                            CondTable(i).enable = True  '状態
                        ElseIf i = 20 Then
                            CondTable(i).name = "MACD▼5分"
                            CondTable(i).color = "blue"
                            CondTable(i).condName1 = 14	'macd
                            CondTable(i).condValue1 = -0.1
                            CondTable(i).condName2 = 1  '変化率
                            CondTable(i).condValue2 = 0.3
                            CondTable(i).condName3 = 0
                            CondTable(i).condValue3 = 0
                            CondTable(i).enable = True  '状態
                        ElseIf i = 21 Then
                            ' The 15-minute MACD entries use only one condition, codes 19 and 20
                            ' at ±0.1, and leave the other two slots at 0.
                            CondTable(i).name = "MACD▲15分"
                            CondTable(i).color = "red"
                            CondTable(i).condName1 = 19 'macd
                            CondTable(i).condValue1 = 0.1
                            CondTable(i).condName2 = 0
                            CondTable(i).condValue2 = 0
                            CondTable(i).condName3 = 0
                            CondTable(i).condValue3 = 0
                            CondTable(i).enable = True  '状態
                        ElseIf i = 22 Then
                            CondTable(i).name = "MACD▼15分"
                            CondTable(i).color = "blue"
                            CondTable(i).condName1 = 19 'macd
                            CondTable(i).condValue1 = -0.1
                            CondTable(i).condName2 = 0
                            CondTable(i).condValue2 = 0
                            CondTable(i).condName3 = 0
                            CondTable(i).condValue3 = 0
                            CondTable(i).enable = True  '状態
                        ElseIf i = 23 Then
                            CondTable(i).name = "MACD0▲15分"
                            CondTable(i).color = "red"
                            CondTable(i).condName1 = 20 'macd
                            CondTable(i).condValue1 = 0.1
                            CondTable(i).condName2 = 0
                            CondTable(i).condValue2 = 0
                            CondTable(i).condName3 = 0
                            CondTable(i).condValue3 = 0
                            CondTable(i).enable = True  '状態
                        ElseIf i = 24 Then
                            CondTable(i).name = "MACD0▼15分"
                            CondTable(i).color = "blue"
                            CondTable(i).condName1 = 20  'macd
                            CondTable(i).condValue1 = -0.1
                            CondTable(i).condName2 = 0
                            CondTable(i).condValue2 = 0
                            CondTable(i).condName3 = 0
                            CondTable(i).condValue3 = 0
                            CondTable(i).enable = True  '状態
                        ElseIf i = 25 Then
                            ' Codes 15 to 18 each pair with change code 2, using ±0.6, ±0.4, ±0.4
                            ' and ±0.1. Here the change has the same sign as the signal.
                            CondTable(i).name = "MA▲1分"
                            CondTable(i).color = "red"
                            CondTable(i).condName1 = 15 'MA
                            CondTable(i).condValue1 = 0.1
                            CondTable(i).condName2 = 2  '変化率
                            CondTable(i).condValue2 = 0.6
                            CondTable(i).condName3 = 0
                            CondTable(i).condValue3 = 0
                            CondTable(i).enable = True  '状態
                        ElseIf i = 26 Then
                            CondTable(i).name = "MA▼1分"
                            CondTable(i).color = "blue"
                            CondTable(i).condName1 = 15	'MA
                            CondTable(i).condValue1 = -0.1
                            CondTable(i).condName2 = 2  '変化率
                            CondTable(i).condValue2 = -0.6
                            CondTable(i).condName3 = 0
                            CondTable(i).condValue3 = 0
                            CondTable(i).enable = True  '状態
                        ElseIf i = 27 Then
                            CondTable(i).name = "MA▲5分A"
                            CondTable(i).color = "red"
                            CondTable(i).condName1 = 16
                            CondTable(i).condValue1 = 0.1
                            CondTable(i).condName2 = 2  '変化率
                            CondTable(i).condValue2 = 0.4
                            CondTable(i).condName3 = 0
                            CondTable(i).condValue3 = 0
                            CondTable(i).enable = True  '状態
                        ElseIf i = 28 Then
                            CondTable(i).name = "MA▼5分A"
                            CondTable(i).color = "blue"
                            CondTable(i).condName1 = 16
                            CondTable(i).condValue1 = -0.1
                            CondTable(i).condName2 = 2  '変化率
                            CondTable(i).condValue2 = -0.4
                            CondTable(i).condName3 = 0
                            CondTable(i).condValue3 = 0
                            CondTable(i).enable = True  '状態
                        ElseIf i = 29 Then
                            CondTable(i).name = "MA▲5分B"
                            CondTable(i).color = "red"
                            CondTable(i).condName1 = 17
                            CondTable(i).condValue1 = 0.1
                            CondTable(i).condName2 = 2  '変化率
                            CondTable(i).condValue2 = 0.4
                            CondTable(i).condName3 = 0
                            CondTable(i).condValue3 = 0
                            CondTable(i).enable = True  '状態
                        ElseIf i = 30 Then
                            CondTable(i).name = "MA▼5分B"
                            CondTable(i).color = "blue"
                            CondTable(i).condName1 = 17
                            CondTable(i).condValue1 = -0.1
                            CondTable(i).condName2 = 2  '変化率
                            CondTable(i).condValue2 = -0.4
                            CondTable(i).condName3 = 0
                            CondTable(i).condValue3 = 0
                            CondTable(i).enable = True  '状態
                        ElseIf i = 31 Then
                            CondTable(i).name = "MA▲ｸﾛｽ"
                            CondTable(i).color = "red"
                            CondTable(i).condName1 = 18
                            CondTable(i).condValue1 = 0.1
                            CondTable(i).condName2 = 2  '変化率
                            CondTable(i).condValue2 = 0.1
                            CondTable(i).condName3 = 0
                            CondTable(i).condValue3 = 0
                            CondTable(i).enable = True  '状態
                        ElseIf i = 32 Then
                            CondTable(i).name = "MA▼ｸﾛｽ"
                            CondTable(i).color = "blue"
                            CondTable(i).condName1 = 18
                            CondTable(i).condValue1 = -0.1
                            CondTable(i).condName2 = 2  '変化率
                            CondTable(i).condValue2 = -0.1
                            CondTable(i).condName3 = 0
                            CondTable(i).condValue3 = 0
                            CondTable(i).enable = True  '状態
                        End If
                    End If
                Next

                ' MA1Hon, MA5AHon and MA5BHon are read together whenever key "1" exists. The
                ' defaults are 20, 25 and 75.
                If GetSetting("ATLAS", "MAHON", "1", "") <> "" Then
                    MA1Hon = CInt(GetSetting("ATLAS", "MAHON", "1", ""))
                    MA5AHon = CInt(GetSetting("ATLAS", "MAHON", "5A", ""))
                    MA5BHon = CInt(GetSetting("ATLAS", "MAHON", "5B", ""))
                Else
                    MA1Hon = 20
                    MA5AHon = 25
                    MA5BHon = 75
                End If
            Catch ex As Exception
                MsgBox("分足テクニカル分析シグナル設定にエラーがあります。 " & CondTable(i).name)
            End Try
            Try
                Dim LMS As String = ""
                ' For each entry without a saved flag, VolumeTimes(i) is set to 5.0 and then
                ' VolumeTimes(3) to 3.0. With nothing saved the result is 5.0, 5.0, 3.0. A saved
                ' entry 3 is read at i = 3 and overwrites the 3.0 set earlier.
                For i = 1 To 3
                    If GetSetting("ATLAS", "VOLUME", "VolumeEnable" & i, "") = "" Then
                        VolumeEnable(i) = True
                        VolumeTimes(i) = 5.0
                        VolumeTimes(3) = 3.0
                        If i = 1 Then
                            LMS = "L"
                        ElseIf i = 2 Then
                            LMS = "M"
                        ElseIf i = 3 Then
                            LMS = "S"
                        End If
                        VolumeName(i) = "出来高" & LMS
                    Else
                        VolumeEnable(i) = CBool(GetSetting("ATLAS", "VOLUME", "VolumeEnable" & i, ""))
                        VolumeTimes(i) = CSng(GetSetting("ATLAS", "VOLUME", "VolumeTimes" & i, ""))
                        VolumeName(i) = GetSetting("ATLAS", "VOLUME", "VolumeName" & i, "")
                    End If
                Next
                'LMS以外の出来高
                If GetSetting("ATLAS", "VOLUME", "VolumeEnable0", "") = "" Then
                    VolumeEnable(0) = True
                    VolumeTimes1 = 5.0
                    VolumeTimes2 = 5.0
                    VolumeTimes3 = 3.0
                    VolumeName(0) = "出来高LMS"
                Else
                    VolumeEnable(0) = CBool(GetSetting("ATLAS", "VOLUME", "VolumeEnable0", ""))
                    VolumeTimes1 = CSng(GetSetting("ATLAS", "VOLUME", "VolumeTimes01", ""))
                    VolumeTimes2 = CSng(GetSetting("ATLAS", "VOLUME", "VolumeTimes02", ""))
                    VolumeTimes3 = CSng(GetSetting("ATLAS", "VOLUME", "VolumeTimes03", ""))
                    VolumeName(0) = GetSetting("ATLAS", "VOLUME", "VolumeName0", "")
                End If

            Catch ex As Exception
                MsgBox("分足出来高シグナル設定にエラーがあります。 ")
            End Try

            ' Only a True flag is set for the chosen data source, so an unknown or empty value
            ' leaves both GetATLAS and GetOKASAN as they were. GetATLAS later enables DataOut on
            ' close, and GetOKASAN triggers SetOkasanRSS below.
            If GetSetting("ATLAS", "Main", "GetData", "") = "ATLAS" Then
                GetATLAS = True
            ElseIf GetSetting("ATLAS", "Main", "GetData", "") = "OKASAN" Then
                GetOKASAN = True
            End If
            'Stop-H / Stop-L
            If GetSetting("ATLAS", "signalHL", "StopHEnable", "") = "" Then
                StopHEnable = True
                StopH = 10
            Else
                StopHEnable = CBool(GetSetting("ATLAS", "signalHL", "StopHEnable", ""))
                StopH = CInt(GetSetting("ATLAS", "signalHL", "StopH", ""))
            End If
            If GetSetting("ATLAS", "signalHL", "StopLEnable", "") = "" Then
                StopLEnable = True
                StopL = 10
            Else
                StopLEnable = CBool(GetSetting("ATLAS", "signalHL", "StopLEnable", ""))
                StopL = CInt(GetSetting("ATLAS", "signalHL", "StopL", ""))
            End If
        End If
        '通知メール
        AlertNotify = False
        ' These flags compare against the exact text "True" instead of using CBool, so any other
        ' text counts as off. Integer.Parse below throws on non-numeric text, and nothing here
        ' catches it.
        If GetSetting("ATLAS", "AertMail", "enable", "") = "True" Then AlertNotify = True
        AlertAddress = GetSetting("ATLAS", "AertMail", "address", "")
        If GetSetting("ATLAS", "AertMail", "mailsendtype", "") = "" Then
            MailSendType = 0
        Else
            MailSendType = Integer.Parse(GetSetting("ATLAS", "AertMail", "mailsendtype", ""))
        End If

        SignalWrite = False
        If GetSetting("ATLAS", "AertMail", "signalwrite", "") = "True" Then SignalWrite = True
        ' With signal writing on, the signal-data folder is emptied at each start, and
        ' SignalDataWrite refills it during the session.
        If SignalWrite Then SignalDataDelete()

        AlertNotify2 = False
        If GetSetting("ATLAS", "AertMail", "enable2", "") = "True" Then AlertNotify2 = True
        ' The second alert address has its own enable flag and send type, both read the same way
        ' as the first.
        AlertAddress2 = GetSetting("ATLAS", "AertMail", "address2", "")
        If GetSetting("ATLAS", "AertMail", "mailsendtype2", "") = "" Then
            MailSendType2 = 0
        Else
            MailSendType2 = Integer.Parse(GetSetting("ATLAS", "AertMail", "mailsendtype2", ""))
        End If
        ' Dialog sizes are restored only when a width was saved, and the height is read along with
        ' it.
        If GetSetting("ATLAS", "SHS", "Width", "") <> "" Then
            Dialogシグナル履歴.Width = CInt(GetSetting("ATLAS", "SHS", "Width", ""))
            Dialogシグナル履歴.Height = CInt(GetSetting("ATLAS", "SHS", "Height", ""))
        End If
        If GetSetting("ATLAS", "PUS", "Width", "") <> "" Then
            Dialogポップアップ.Width = CInt(GetSetting("ATLAS", "PUS", "Width", ""))
            Dialogポップアップ.Height = CInt(GetSetting("ATLAS", "PUS", "Height", ""))
        End If
        ' The column widths default to 60, 60 and 56, then 57, 57, 57 and 43 for the four columns
        ' saved only with TechExec.
        If GetSetting("ATLAS", "List", "ItaSize", "") <> "" Then
            ItaSize = CInt(GetSetting("ATLAS", "List", "ItaSize", ""))
        Else
            ItaSize = 60
        End If
        If GetSetting("ATLAS", "List", "SitaSize", "") <> "" Then
            SitaSize = CInt(GetSetting("ATLAS", "List", "SitaSize", ""))
        Else
            SitaSize = 60
        End If
        If GetSetting("ATLAS", "List", "ScoreSize", "") <> "" Then
            ScoreSize = CInt(GetSetting("ATLAS", "List", "ScoreSize", ""))
        Else
            ScoreSize = 56
        End If
        If GetSetting("ATLAS", "List", "MA10Size", "") <> "" Then
            MA10Size = CInt(GetSetting("ATLAS", "List", "MA10Size", ""))
        Else
            MA10Size = 57
        End If
        If GetSetting("ATLAS", "List", "MA5Size", "") <> "" Then
            MA5Size = CInt(GetSetting("ATLAS", "List", "MA5Size", ""))
        Else
            MA5Size = 57
        End If
        If GetSetting("ATLAS", "List", "MA5MSize", "") <> "" Then
            MA5MSize = CInt(GetSetting("ATLAS", "List", "MA5MSize", ""))
        Else
            MA5MSize = 57
        End If
        If GetSetting("ATLAS", "List", "StcSize", "") <> "" Then
            StcSize = CInt(GetSetting("ATLAS", "List", "StcSize", ""))
        Else
            StcSize = 43
        End If
        ' The splitter distance saved by FormClosing is applied only when present.
        If GetSetting("ATLAS", "Main", "Split", "") <> "" Then
            SplitContainer1.SplitterDistance = CInt(GetSetting("ATLAS", "Main", "Split", ""))
        End If
        ' The height is applied before Show, while the width waits until after List_Header.
        If GetSetting("ATLAS", "Main", "Height", "") <> "" Then
            MainHeight = CInt(GetSetting("ATLAS", "Main", "Height", ""))
        Else
            MainHeight = 758
        End If
        Me.Height = MainHeight
        ' Show runs inside Load, so the form is on screen while the loading dialog and the
        ' portfolio reading follow.
        Me.Show()

        ' For the ultimate edition, a saved account id preloads Form2's credentials, and
        ' Form2_Load is called directly with Nothing for both arguments. OrderEnable turns on only
        ' when both passwords are stored.
        If Product = "ATLAS-PU" Then
            Dim userid As String
            userid = GetSetting("ATLAS", "account", "userid", "")
            If Not userid = "" Then
                Form2.User_id = userid
                Form2.Pass = GetSetting("ATLAS", "account", "pass", "")
                Form2.TradePass = GetSetting("ATLAS", "account", "tradepass", "")
                If Not Form2.Pass = "" And Not Form2.TradePass = "" Then
                    Form2.Form2_Load(Nothing, Nothing)
                    OrderEnable = True
                End If
            End If
        End If

        fpath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\ATLAS"
        fname = fpath + "\Allportfolio.txt"
        ' SetIPO runs before the portfolio is read whenever RegIPO is on.
        If RegIPO Then SetIPO()
        nowdate = DateTime.Now
        sWork = nowdate.TimeOfDay
        ' NowTime takes the first eight characters of TimeOfDay, the hh:mm:ss part:
        ' 09:05:03.1234567 gives "09:05:03".
        NowTime = Strings.Left(sWork.ToString, 8)
        Dialog読み込み中.Show()
        ' Read_Portfolio returns the number of stocks read, and that becomes nStockMax, the upper
        ' bound DataOut loops to. Zero shows the import hint and skips StartAdvice.
        nStockMax = Read_Portfolio(fname)
        Read_Supervision()
        ' TakedaMode and Read_5Legs depend on signal 11 having a name. The defaults stop at 10, so
        ' only a saved entry gives it one.
        If CondTable(11).name <> "" Then
            TakedaMode = True
            Read_5Legs()
        End If
        If GetOKASAN Then
            SetOkasanRSS()
        End If

        ' The label shows the count as read, even when it is zero.
        LabelNStock.Text = nStockMax
        If nStockMax = 0 Then
            Dialog読み込み中.Hide()
            MsgBox("登録銘柄が読み込めませんでした。メニューより一括インポート機能を使用するか、" + vbCrLf + "個別銘柄登録で銘柄登録を行ってください。")
        End If
        List_Header()

        ' The width defaults to 699 for the two basic product codes and 846 otherwise. Premium
        ' without TechExec is forced to 699 even over a saved value.
        If GetSetting("ATLAS", "Main", "Width", "") <> "" Then
            MainWidth = CInt(GetSetting("ATLAS", "Main", "Width", ""))
        Else
            If Product = "ATLAS" Or Product = "ATLAS-V" Then
                MainWidth = 699
            Else
                MainWidth = 846
            End If
        End If
        If Not TechExec And InStr(Product, "ATLAS-P") Then
            MainWidth = 699
        End If
        Me.Width = MainWidth

        ' StartAdvice runs only when stocks exist, and Advice records that it ran.
        If nStockMax <> 0 Then
            StartAdvice()
            Advice = True
        End If

        'サーバータイムをgetする
        nowdate = DoSocketNTPTime(My.Settings.NtpServer)
        'パソコン時間に戻す
        nowdate = DateTime.Now
        ' The main form and the popup dialog share ContextMenuStrip1_Opening, while the history
        ' dialog uses its own handler.
        AddHandler ContextMenuStrip1.Opening, AddressOf ContextMenuStrip1_Opening
        AddHandler Dialogポップアップ.ContextMenuStrip1.Opening, AddressOf ContextMenuStrip1_Opening
        AddHandler Dialogシグナル履歴.ContextMenuStrip1.Opening, AddressOf Dialogシグナル履歴.ContextMenuStrip1_Opening

        Dialog読み込み中.Hide()
        ' nowdate was set back to DateTime.Now right after the NTP call, so NowTime is refreshed
        ' from the PC clock after the slow loading steps.
        sWork = nowdate.TimeOfDay
        NowTime = Strings.Left(sWork.ToString, 8)
        ' Timer1 gets its Interval before it is enabled, so its first tick already uses that
        ' period. Both timers start only after all tables and the stock count are set.
        Timer1.Interval = Interval
        Timer1.Enabled = True
        Timer2.Enabled = True
        SortMark = True
    End Sub
End Class
