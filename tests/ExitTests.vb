Imports rakutenRSS.Tests.MonitorTests

' Jobs 28 and 23: exit and save, and the quick order.
Public Class ExitTests

    ''' <summary>
    ''' Sixteen ticks build minute prices, the exit menu item then closes the form, and the saved
    ''' files are checked and fed to a second, fresh form.
    ''' </summary>
    <Fact>
    Public Sub ClosingSavesTheListsTheWindowAndTheMinutePrices()
        ' The minute-price folder is made first so the exit has a place to write the prices that
        ' the reload reads back.
        Directory.CreateDirectory(Path.Combine(Atlas, "株価データ"))
        Dim main = Watch("10:00:00")
        For i = 1 To 16
            Tick(main)
        Next
        Ui.Run(Sub()
                   main.GetATLAS = True
                   ' 7203 is marked with an up alarm and 6758 is deleted, so each saved file gets
                   ' one line.
                   main.Data2(1).mark = True
                   main.Data2(1).ALARMU = 1100
                   main.Data2(2).delete = True
                   main.終了ToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Equal({"7203.T ,トヨタ自動車"}, File.ReadAllLines(Path.Combine(Atlas, "Allportfolio.txt")))
        Assert.Equal({"6758 ソニー"}, File.ReadAllLines(Path.Combine(Atlas, "DeleteList.txt")))
        ' Marked stocks are saved as code, chase, up alarm and down alarm, the same order
        ' Read_Supervision reads in QuoteTests.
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
        ' Slot 0 holds the minute count. Sixteen 4-second ticks run from 10:00:00 into 10:01, so
        ' two minutes are saved, and slot 30 ends the second one.
        Assert.Equal({2, 1000, 1000}, {legs(1, 0), legs(1, 1), legs(1, 30)})
    End Sub

    <Fact>
    Public Sub AQuickOrderIsFilledFromTheQuotesAndStepped()
        Dim main = Watch("09:29:56")
        Tick(main)
        ' 260,000 yen at 1,000 a share rounds to 300 shares; 7203 is on the premium short-sell list.
        Dim messages = Ui.Run(Sub()
                                  ' BaiBaiGaku counts ten-thousands of yen: 26 is the 260,000
                                  ' above, and 260 shares are rounded to the 100-share unit the
                                  ' server reports.
                                  main.BaiBaiGaku = 26
                                  main.Data2(1).zenjtsu = 2803
                                  ' Listing 7203 with a charge of 0.5 checks the premium button
                                  ' and gives the 150 charge, 300 × 0.5; the entry is cleared so
                                  ' later tests see an empty list.
                                  Ui.Forms.Form2.Premium(0) = New Form2.premiumtype With {.code = 7203, .charge = 0.5}
                                  main.ContextSelected = "7203"
                                  main.クイック注文ToolStripMenuItem.PerformClick()
                                  Ui.Forms.Form2.Premium(0) = Nothing
                              End Sub)
        Assert.Equal({"松井証券にログインしておりませんので、注文はできません。"}, messages)
        Dim order = Ui.Read(Function() Ui.Forms.Dialogクイック注文)
        Assert.Equal({"トヨタ自動車", "東証プライム", "1000", "300", "999", "1001", "0"},
                     Ui.Read(Function() {order.LabelMeigara.Text, order.LabelMarket.Text.TrimEnd(ChrW(0)), order.TextBoxPrice.Text, order.TextBoxNumber.Text, order.ButtonKkehai1.Text, order.ButtonUkehai1.Text, order.ButtonUkehai2.Text}))
        ' The daily limits from 2,803 are 3,303 up to the tick of 5 and 2,303.
        Assert.Equal({"3305", "2303", "150"}, Ui.Read(Function() {order.LabelUpBound.Text, order.LabelDownBound.Text, order.LabelCharge.Text}))
        Assert.True(Ui.Read(Function() order.RBpremium.Checked))
        Assert.False(Ui.Read(Function() order.OK_Button.Enabled))
        Ui.Run(Sub()
                   ' One button steps the price by its tick, 1 yen below 3,000, and the other
                   ' steps the count by the 100-share unit, giving 1001 and 400.
                   order.Button3.PerformClick()
                   order.Button2.PerformClick()
               End Sub)
        Assert.Equal({"1001", "400"}, Ui.Read(Function() {order.TextBoxPrice.Text, order.TextBoxNumber.Text}))
        ' A refresh shows a level the server doesn't hold as none.
        Ui.Run(Sub() order.Button1.PerformClick())
        Assert.Equal({"1000", "999", ""}, Ui.Read(Function() {order.TextBoxPrice.Text, order.ButtonKkehai1.Text, order.ButtonKkehai2.Text}))
    End Sub
End Class
