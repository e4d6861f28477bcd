Imports rakutenRSS.Tests.MonitorTests

' Jobs 28 and 23: exit and save, and the quick order.
Public Class ExitTests

    <Fact>
    Public Sub ClosingSavesTheListsTheWindowAndTheMinutePrices()
        Directory.CreateDirectory(Path.Combine(Atlas, "株価データ"))
        Dim main = Watch("10:00:00")
        For i = 1 To 16
            Tick(main)
        Next
        Ui.Run(Sub()
                   main.GetATLAS = True
                   main.Data2(1).mark = True
                   main.Data2(1).ALARMU = 1100
                   main.Data2(2).delete = True
                   main.終了ToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Equal({"7203.T ,トヨタ自動車"}, File.ReadAllLines(Path.Combine(Atlas, "Allportfolio.txt")))
        Assert.Equal({"6758 ソニー"}, File.ReadAllLines(Path.Combine(Atlas, "DeleteList.txt")))
        Assert.Equal({"7203,0,1100,0"}, File.ReadAllLines(Path.Combine(Atlas, "Supervision.txt")))
        Assert.NotEqual("", GetSetting("ATLAS", "Main", "Height", ""))
        Assert.NotEqual("", GetSetting("ATLAS", "List", "ScoreSize", ""))

        ' The next load reads the minute prices back, 15 slots a minute.
        Dim saved = File.ReadAllLines(Path.Combine(Atlas, "Allportfolio.txt"))
        Dim again = Fresh()
        Dim list = Portfolio(saved)
        Ui.Run(Sub()
                   again.GetATLAS = True
                   again.nStockMax = again.Read_Portfolio(list)
               End Sub)
        Dim legs = CType(GetType(FormMain).GetField("Price1Legs", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(again), Integer(,))
        Assert.Equal({2, 1000, 1000}, {legs(1, 0), legs(1, 1), legs(1, 30)})
    End Sub

    <Fact>
    Public Sub AQuickOrderIsFilledFromTheQuotesAndStepped()
        Dim main = Watch("09:29:56")
        Tick(main)
        Dim messages = Ui.Run(Sub()
                                  main.ContextSelected = "7203"
                                  main.クイック注文ToolStripMenuItem.PerformClick()
                              End Sub)
        Assert.Equal({"松井証券にログインしておりませんので、注文はできません。"}, messages)
        Dim order = Ui.Read(Function() Ui.Forms.Dialogクイック注文)
        Assert.Equal({"トヨタ自動車", "東証プライム", "1000", "100", "999", "1001"},
                     Ui.Read(Function() {order.LabelMeigara.Text, order.LabelMarket.Text.TrimEnd(ChrW(0)), order.TextBoxPrice.Text, order.TextBoxNumber.Text, order.ButtonKkehai1.Text, order.ButtonUkehai1.Text}))
        Assert.False(Ui.Read(Function() order.OK_Button.Enabled))
        Ui.Run(Sub()
                   order.Button3.PerformClick()
                   order.Button2.PerformClick()
               End Sub)
        Assert.Equal({"1001", "200"}, Ui.Read(Function() {order.TextBoxPrice.Text, order.TextBoxNumber.Text}))
    End Sub
End Class
