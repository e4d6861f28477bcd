' The rules the jobs rest on: price ticks and limits, and the registration's and the lists' branches.
Public Class RulesTests

    ''' <summary>
    ''' Each probe sits on or just past a band edge: 3000 keeps a tick of 1 while 3001 takes 5, and
    ''' 5000 keeps 5 while 5001 takes 10.
    ''' </summary>
    <Fact>
    Public Sub PriceTicksAndDailyLimitsFollowThePriceBands()
        Dim main = Fresh()
        Assert.Equal({1, 1, 5, 5, 10, 50, 100, 500, 1000, 5000, 10000},
                     {1, 3000, 3001, 5000, 5001, 30001, 50001, 300001, 500001, 3000001, 5000001}.Select(Function(p) main.PriceTick(p)))
        ' PriceRange takes the price as text; 99 and 100 already fall in different bands, 30 and
        ' 50.
        Assert.Equal({30, 50, 80, 300, 400, 10000, 1500000},
                     {"99", "100", "200", "1200", "1500", "50000", "7000000"}.Select(Function(p) main.PriceRange(p)))
    End Sub

    ''' <summary>
    ''' Four registrations in one run, each answered by one message: a code already held, the same
    ''' code after deletion (which clears the delete flag), a non-numeric entry, and a new code once
    ''' nStockMax is forced to 300.
    ''' </summary>
    <Fact>
    Public Sub RegisteringAKnownCodeUndeletesItOrRefusesIt()
        Dim main = Fresh()
        Serve("7203.T|銘柄名称|トヨタ自動車", "7203.T|信用貸借区分|貸借", "7203.T|現在値|2510")
        Dim list = Portfolio("7203.T ,トヨタ自動車")
        Dim messages = Ui.Run(Sub()
                                  main.nStockMax = main.Read_Portfolio(list)
                                  main.TextBox1.Text = "7203"
                                  Ui.Click(main.銘柄登録Button)
                                  main.Data2(1).delete = True
                                  main.TextBox1.Text = "7203"
                                  Ui.Click(main.銘柄登録Button)
                                  main.TextBox1.Text = "abc"
                                  Ui.Click(main.銘柄登録Button)
                                  main.TextBox1.Text = "6758"
                                  main.nStockMax = 300
                                  Ui.Click(main.銘柄登録Button)
                              End Sub)
        Assert.Equal({"既に登録されている銘柄です。", "削除指定を解除します。", "登録時にエラーが発生しました。しばらくお待ちください。",
                      "登録銘柄数が300に達しますので、登録できません。"}, messages)
        Assert.False(main.Data2(1).delete)
    End Sub

    <Fact>
    Public Sub TheWatchListSkipsRepeatedAndZeroLedCodesAndAMalformedMarkFileIsReported()
        Dim main = Fresh()
        Serve("7203.T|銘柄名称|トヨタ自動車", "6758.T|銘柄名称|ソニーグループ")
        ' 0123 starts with a zero and the second 7203 repeats, so only 7203 and 6758 are kept, in
        ' list order.
        Dim list = Portfolio("7203.T ,トヨタ", "0123.T ,無効", "7203.T ,トヨタ", "6758.T ,ソニー")
        ' A non-numeric code makes the special-watch file malformed, which is reported in one
        ' message.
        File.WriteAllLines(Path.Combine(Atlas, "Supervision.txt"), {"abc,0,0,0"})
        Dim messages = Ui.Run(Sub()
                                  main.DoCheck = True
                                  main.nStockMax = main.Read_Portfolio(list)
                                  main.Read_Supervision()
                              End Sub)
        Assert.Equal({"7203", "6758"}, {main.Data2(1).code, main.Data2(2).code})
        Assert.Equal(2, main.nStockMax)
        Assert.Equal({"特別監視銘柄ファイルの形式が正しくありません。"}, messages)
    End Sub

    <Fact>
    Public Sub AStockTheServerDoesNotKnowIsReportedAndLeftOut()
        Dim main = Fresh()
        Serve("7203.T|銘柄名称|トヨタ自動車")
        Dim list = Portfolio("7203.T ,トヨタ", "9999.T ,不明")
        ' Before the opening the previous close is asked too; the server has none.
        Ui.Run(Sub()
                   main.DoCheck = True
                   main.NowTime = "08:30:00"
                   main.nStockMax = main.Read_Portfolio(list)
               End Sub)
        Assert.Equal(1, main.nStockMax)
        ' Neither a previous close nor a price is served for 7203, so both stay 0, and the unknown
        ' 9999 is logged with a trailing comma in FailedImport.txt.
        Assert.Equal({0, 0}, {main.Data2(1).zenjtsu, main.Data3(1).price})
        Assert.Contains("9999,", File.ReadAllText(Path.Combine(Atlas, "FailedImport.txt")))
    End Sub
End Class
