Imports rakutenRSS.Tests.MonitorTests

' Jobs 11, 14, 30 and 31: the price alert, the signal windows and the loading window.
Public Class PopupTests

    ''' <summary>
    ''' An up alarm of 1010 is set for 7203 through the alarm dialog, then a quote of 1012 crosses
    ''' it during a tick.
    ''' </summary>
    <Fact>
    Public Sub APriceAlertIsStoredAndSignalsWhenReached()
        Dim main = Watch("09:29:56")
        Tick(main)
        Ui.Run(Sub()
                   main.Data2(1).zenjtsu = 1000
                   main.AlertNotify = True
                   main.AlertAddress = "trader@example.jp"
                   main.ContextSelected = "7203"
                   main.アラート設定ToolStripMenuItem.PerformClick()
                   With Ui.Forms.Dialogアラート設定
                       ' The price goes in NumericUpDown3 and Button3 applies it as the up alarm,
                       ' leaving the down alarm and the chase at 0.
                       .NumericUpDown3.Value = 1010
                       .Button3.PerformClick()
                       .OK_Button.PerformClick()
                   End With
               End Sub)
        Assert.Equal({1010, 0, 0}, {main.Data2(1).ALARMU, main.Data2(1).ALARMD, main.Data2(1).chase})
        Using server = StartSmtp()
            Try
                Quote(1012, 1011)
                Tick(main)
            Finally
                server.Kill()
            End Try
        End Using
        ' Reaching the alarm is logged in the history, mailed, and shown in the popup as ♪↑.
        Assert.Contains("1010以上", Rows(Ui.Read(Function() Ui.Forms.Dialogシグナル履歴.ListView1), 1))
        Assert.Equal("ATLAS通知: 株価 1010以上 7203 トヨタ自動車", Assert.Single(Mails()).Subject)
        Assert.Contains("♪↑", Rows(Ui.Read(Function() Ui.Forms.Dialogポップアップ.ListView3), 1))
        ' A chase sets both alarms around the price, so many ticks either side.
        Ui.Run(Sub()
                   main.アラート設定ToolStripMenuItem.PerformClick()
                   With Ui.Forms.Dialogアラート設定
                       .NumericUpDown1.Value = 5
                       .Button1.PerformClick()
                       .OK_Button.PerformClick()
                   End With
               End Sub)
        ' With the price at 1012 and a 1-yen tick below 3,000, a chase of 5 gives 1012 + 5 = 1017
        ' and 1012 − 5 = 1007.
        Assert.Equal({1017, 1007, 5}, {main.Data2(1).ALARMU, main.Data2(1).ALARMD, main.Data2(1).chase})
    End Sub

    ''' <summary>
    ''' A bid of 1016 against a price of 1000 brings the 特買 signal and shows the popup. On the next
    ''' tick, both the hidden signal for this stock and the closed popup must still hold.
    ''' </summary>
    <Fact>
    Public Sub ThePopupsControlsHideItAndAStocksSpecialSignals()
        Dim main = Watch("09:29:56")
        Tick(main)
        Quote(1000, 1016)
        Tick(main)
        Assert.Contains("特買", Rows(Ui.Read(Function() Ui.Forms.Dialogポップアップ.ListView3), 1))
        Assert.True(Ui.Read(Function() Ui.Forms.Dialogポップアップ.Visible))
        ' A click on the stock's row in the popup chooses it for the popup's menu, in every edition.
        Ui.Run(Sub()
                   main.Product = "ATLAS"
                   Dim popup = Ui.Forms.Dialogポップアップ.ListView3
                   ' The row is found by the code in column 2 rather than by position.
                   ListTests.ClickRow(popup, popup.Items.Cast(Of ListViewItem).ToList().FindIndex(Function(row) row.SubItems(2).Text = "7203"), 10)
                   Ui.Forms.Dialogポップアップ.特買特売を表示しないToolStripMenuItem.PerformClick()
                   Ui.Forms.Dialogポップアップ.Button1.PerformClick()
               End Sub)
        ' The menu item sets the stock's SpecialHide, and the popup's Button1 sets ClosePop.
        Assert.True(main.Data2(1).SpecialHide)
        Assert.True(main.ClosePop)
        Tick(main)
        Assert.DoesNotContain("特買", Rows(Ui.Read(Function() Ui.Forms.Dialogポップアップ.ListView3), 1))
        Assert.False(Ui.Read(Function() Ui.Forms.Dialogポップアップ.Visible))
    End Sub

    <Fact>
    Public Sub TheSignalHistoryWindowOpensAndItsTimeColumnKeepsItOnTop()
        Dim main = Watch("09:29:56")
        ' The menu item opens the history window; after it is hidden, the popup's Button3 opens it
        ' again.
        Ui.Run(Sub() main.シグナル履歴ToolStripMenuItem.PerformClick())
        Assert.True(Ui.Read(Function() Ui.Forms.Dialogシグナル履歴.Visible))
        Ui.Run(Sub()
                   Ui.Forms.Dialogシグナル履歴.Hide()
                   Ui.Click(Ui.Forms.Dialogポップアップ.Button3)
               End Sub)
        Assert.True(Ui.Read(Function() Ui.Forms.Dialogシグナル履歴.Visible))
        Dim before = main.ForeSignalHis
        ' A click on column 4 flips ForeSignalHis and the window's TopMost together, whichever
        ' state they start in.
        Ui.Run(Sub() Ui.Fire(Ui.Forms.Dialogシグナル履歴.ListView1, "OnColumnClick", New ColumnClickEventArgs(4)))
        Assert.Equal(Not before, main.ForeSignalHis)
        Assert.Equal(Not before, Ui.Read(Function() Ui.Forms.Dialogシグナル履歴.TopMost))
    End Sub

    ''' <summary>
    ''' With both the analysis and a retrieval running, the stop button asks first. The box's text
    ''' comes back from Ui.Run, and both flags turning false shows that the stop went ahead.
    ''' </summary>
    <Fact>
    Public Sub TheLoadingWindowStopsTheAnalysisAndAfterConfirmingTheRetrieval()
        Dim main = Fresh()
        Dim messages = Ui.Run(Sub()
                                  main.TechExec = True
                                  main.GetOKASAN = True
                                  Ui.Click(Ui.Forms.Dialog読み込み中.ButtonStop)
                              End Sub)
        Assert.Equal({"岡三RSSからデータ取得中ですが中止しますか？"}, messages)
        Assert.False(main.TechExec)
        Assert.False(main.GetOKASAN)
        Assert.Equal("テクニカル分析 中止！", Ui.Read(Function() Ui.Forms.Dialog読み込み中.Label2.Text))
    End Sub
End Class
