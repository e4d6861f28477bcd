' Jobs 2, 3 and 6, through the DDE stand-in.
Public Class QuoteTests
    ''' <summary>
    ''' Server lines for the loading tests: 7203 is 貸借, 6758 is 制度信用, and 9999 has a 貸借 flag but no
    ''' name.
    ''' </summary>
    Private Shared ReadOnly Toyota As String() = {"7203.T|銘柄名称|トヨタ自動車", "7203.T|信用貸借区分|貸借", "7203.T|現在値|2510", "7203.T|出来高|1520000",
        "7203.T|最良買気配値|2509", "7203.T|最良売気配数量１|3400", "7203.T|OVER気配数量|812000", "6758.T|銘柄名称|ソニーグループ", "6758.T|信用貸借区分|制度信用", "6758.T|現在値|13050", "9999.T|信用貸借区分|貸借"}

    <Fact>
    Public Sub LoadingTheWatchListNamesAndFlagsEachStockThroughTheServer()
        Dim main = Fresh()
        Serve(Toyota)
        ' 9999 (a listing flagged margin-lendable but with no name) is left out, and its flags with it.
        Dim list = Portfolio("7203.T ,古い名前", "9999.I", "6758.T ,ソニー", "7203.T ,重複")
        ' One special-watch line marks 6758 with chase 2, up alarm 13500 and down alarm 12500.
        File.WriteAllLines(Path.Combine(Atlas, "Supervision.txt"), {"6758,2,13500,12500"})
        Ui.Run(Sub()
                   main.DoCheck = True
                   main.TaishakuON = True
                   main.nStockMax = main.Read_Portfolio(list)
                   main.Read_Supervision()
               End Sub)
        Assert.Equal(2, main.nStockMax)
        Assert.Equal("7203 トヨタ自動車", main.Data2(1).codeName)
        Assert.True(main.Data2(1).taishaku)
        Assert.Equal("ソニーグループ", main.Data2(2).name)
        Assert.False(main.Data2(2).taishaku Or main.Data2(2).ipo)
        Assert.True(main.Data2(2).mark)
        Assert.Equal({2, 13500, 12500}, {main.Data2(2).chase, main.Data2(2).ALARMU, main.Data2(2).ALARMD})
    End Sub

    <Fact>
    Public Sub WithoutTheCheckTheWatchListIsTakenAsWritten()
        Dim main = Fresh()
        Serve()
        ' With the check off, the server has nothing to answer: names come from the list, and the
        ' third field 貸借 sets taishaku.
        Dim list = Portfolio("7203.TS,トヨタ,貸借", "6758.T ,ソニー")
        Dim messages = Ui.Run(Sub()
                                  main.DoCheck = False
                                  main.nStockMax = main.Read_Portfolio(list)
                              End Sub)
        Assert.Empty(messages)
        Assert.Equal({"トヨタ", "ソニー"}, {main.Data2(1).name, main.Data2(2).name})
        Assert.True(main.Data2(1).taishaku)
    End Sub

    <Fact>
    Public Sub AdvisedQuotesReachData3AndFollowTheServer()
        Dim main = Fresh()
        Serve(Toyota)
        Dim list = Portfolio("7203.T ,トヨタ自動車")
        Ui.Run(Sub()
                   main.DoCheck = True
                   main.nStockMax = main.Read_Portfolio(list)
                   main.StartAdvice()
               End Sub)
        Assert.Equal({2510, 1520000, 2509}, Ui.Read(Function() {main.Data3(1).price, main.Data3(1).volume, main.Data3(1).kkehai}))
        ' ukehaiR(0) takes the first ask-size level, and overkehai takes the OVER size.
        Assert.Equal({3400, 812000}, Ui.Read(Function() {main.Data3(1).ukehaiR(0), main.Data3(1).overkehai}))
        ' Only the price line changes, to 2515; 2.5 seconds of pumping lets the advised update
        ' arrive.
        WriteServer(Toyota.Select(Function(v) v.Replace("現在値|2510", "現在値|2515")).ToArray())
        Ui.Pump(2500)
        Assert.Equal(2515, Ui.Read(Function() main.Data3(1).price))
    End Sub

    <Fact>
    Public Sub RegisteringAStockNamesAdvisesAndCountsIt()
        Dim main = Fresh()
        Serve(Toyota)
        Dim messages = Ui.Run(Sub()
                                  main.TextBox1.Text = "7203"
                                  Ui.Click(main.銘柄登録Button)
                              End Sub)
        Assert.Equal({"「トヨタ自動車」を登録しました。"}, messages)
        Assert.Equal(1, main.nStockMax)
        Assert.True(main.Data2(1).taishaku)
        Assert.Equal(2510, Ui.Read(Function() main.Data3(1).price))

        messages = Ui.Run(Sub()
                              main.TextBox1.Text = "9999"
                              Ui.Click(main.銘柄登録Button)
                          End Sub)
        ' 9999 has no name on the server, so registration fails and the count stays at 1.
        Assert.Equal({"登録エラーが発生しました。"}, messages)
        Assert.Equal(1, main.nStockMax)
    End Sub
End Class
