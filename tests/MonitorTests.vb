' Jobs 4 and 5: the monitoring tick and its signals.
Public Class MonitorTests

    ''' <summary>
    ''' Builds the server's answer lines, one "code.T|field|value" each, with the ask one above the
    ''' given price. 7203 has three times as many shares bid as offered (3000 to 1000) and 6758 the
    ''' reverse (500 to 1500), which a tick turns into kehaiRate 3 and -3.
    ''' </summary>
    Private Shared Function Quotes(toyota As Integer, toyotaBid As Integer) As String()
        Return {"N225.FUT01.OS|現在値|38500",
                "7203.T|銘柄名称|トヨタ自動車", $"7203.T|現在値|{toyota}", "7203.T|出来高|100000", $"7203.T|最良買気配値|{toyotaBid}",
                $"7203.T|最良売気配値|{toyota + 1}", "7203.T|最良買気配数量１|3000", "7203.T|最良売気配数量１|1000",
                "6758.T|銘柄名称|ソニー", "6758.T|現在値|2000", "6758.T|出来高|50000", "6758.T|最良買気配値|1999",
                "6758.T|最良売気配値|2000", "6758.T|最良買気配数量１|500", "6758.T|最良売気配数量１|1500",
                "7203.T|市場部名称|東証プライム", "7203.T|単位株数|100", "7203.T|最良買気配値１|999", "7203.T|最良売気配値１|1001", "7203.T|最良売気配値２|0"}
    End Function

    ' Two stocks loaded and advised, with the settings FormMain_Load gives a first start.
    Friend Shared Function Watch(time As String) As FormMain
        Dim main = Fresh()
        Serve(Quotes(1000, 999))
        Dim list = Portfolio("7203.T ,トヨタ自動車", "6758.T ,ソニー")
        Ui.Run(Sub()
                   ' The second-based periods must agree with the minute settings: 600 s is
                   ' PeriodMin 10 and 3600 s is PeriodL 60, the same × 60 the settings dialog
                   ' applies.
                   main.period(0).sec = 30
                   main.period(1).sec = 600
                   main.period(2).sec = 3600
                   main.PeriodSec = 30
                   main.PeriodMin = 10
                   main.PeriodL = 60
                   main.SkehaiRange = 15
                   main.CondTable(0).enable = True
                   ' A rise condition with thresholds 1.8 and 0.5; the tests' move from 1000 to
                   ' 1020 fires it as ①上昇.
                   main.CondTable(3) = New FormMain.Condition With {.name = "上昇", .color = "DeepPink", .condName1 = 2, .condValue1 = 1.8, .condName2 = 3, .condValue2 = 0.5, .enable = True}
                   main.DoCheck = True
                   ' Read_Portfolio returns the number of stocks kept, which becomes nStockMax;
                   ' the header and advice come after it, and NowTime last, as the first tick
                   ' starts from it.
                   main.nStockMax = main.Read_Portfolio(list)
                   main.List_Header()
                   main.StartAdvice()
                   main.NowTime = time
               End Sub)
        Return main
    End Function

    Friend Shared Sub Tick(main As FormMain)
        ' Raises the timer's Tick directly, so each tick runs at once instead of waiting for the
        ' interval.
        Ui.Run(Sub() Ui.Fire(main.Timer1, "OnTick", EventArgs.Empty))
    End Sub

    Friend Shared Sub Quote(toyota As Integer, toyotaBid As Integer)
        WriteServer(Quotes(toyota, toyotaBid))
        ' Pumps messages for 1.5 seconds so the values the server pushes reach the form before the
        ' next tick.
        Ui.Pump(1500)
    End Sub

    Friend Shared Function Rows(list As ListView, column As Integer) As String()
        Return Ui.Read(Function() list.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(column).Text).ToArray())
    End Function

    <Fact>
    Public Sub ATickInTheSessionComputesListsAndSignals()
        Dim main = Watch("09:29:56")
        Tick(main)
        Tick(main)
        Quote(1020, 1036)
        Tick(main)
        ' Three ticks move the clock 12 seconds from 09:29:56, 4 seconds a tick, and time counts
        ' the ticks.
        Assert.Equal("09:30:08", main.NowTime)
        Assert.Equal(3, main.time)
        ' 1000 to 1020 is a 2% move over both the minute and the second periods.
        Assert.Equal({2.0, 2.0}, {Math.Round(main.Data2(1).changeM, 2), Math.Round(main.Data2(1).changeS, 2)})
        Assert.Equal({3.0, -3.0}, {main.Data2(1).kehaiRate, main.Data2(2).kehaiRate})
        Assert.True(main.Data2(1).score > 0)
        Assert.Equal({"7203"}, Rows(main.ListView1, 2))
        Assert.Equal({"6758"}, Rows(main.ListView2, 2))
        Dim popup = Rows(Ui.Read(Function() Ui.Forms.Dialogポップアップ.ListView3), 1)
        Assert.Contains("特買", popup)
        Assert.Contains("①上昇", popup)
        Assert.Equal({"①上昇"}, Rows(Ui.Read(Function() Ui.Forms.Dialogシグナル履歴.ListView1), 1))
    End Sub

    <Fact>
    Public Sub OutsideTheSessionOnlyTwoTicksRecord()
        Dim main = Watch("16:00:00")
        Tick(main)
        Tick(main)
        Tick(main)
        ' After 16:00 the counter stops at 2 though three ticks ran, and slot 2 keeps the 1000
        ' price.
        Assert.Equal(2, main.time)
        Assert.Equal(1000, main.Data(1, 2).price)
    End Sub

    <Fact>
    Public Sub ASignalPlaysItsSoundMailsAndWritesItsFile()
        Dim folder = Path.Combine(Atlas, "シグナルデータ")
        Directory.CreateDirectory(folder)
        ' Old files are removed so the single-file assert sees only this run's signal.
        For Each old In Directory.GetFiles(folder)
            File.Delete(old)
        Next
        Dim main = Watch("09:29:56")
        Ui.Run(Sub()
                   main.SignalWrite = True
                   main.SoundCheck = True
                   main.AlertNotify = True
                   main.AlertAddress = "trader@example.jp"
               End Sub)
        Tick(main)
        Using server = StartSmtp()
            Try
                Quote(1020, 1020)
                Tick(main)
            Finally
                ' The mail server is stopped even when the tick throws, so its process never
                ' outlives the test.
                server.Kill()
            End Try
        End Using
        Dim mail = Assert.Single(Mails())
        Assert.Equal("ATLAS通知: ①上昇 7203 トヨタ自動車", mail.Subject)
        Assert.Equal("trader@example.jp", mail.To.ToString())
        Dim files = Directory.GetFiles(folder)
        Assert.Single(files)
        Dim text = File.ReadAllText(files(0), System.Text.Encoding.Default)
        Assert.Contains("【シグナル名】 ①上昇", text)
        Assert.Contains("【銘柄コード・銘柄名】 7203 トヨタ自動車", text)
        ' The sound is notify.wav from the program's folder, where a placeholder ships.
        Dim sound = CStr(GetType(FormMain).GetField("SoundFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(main))
        Assert.Equal(Application.StartupPath & "\notify.wav", sound)
        Assert.True(File.Exists(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "notify.wav")))
    End Sub
End Class
