Imports System.Reflection

' The licence server, the finance pages and the IPO listing (job 32), through the web stand-in.
Public Class WebTests

    <Fact>
    Public Sub TheLicenceServerRefusesProductAndTrial()
        Using server = StartSites()
            Dim main = Fresh()
            Try
                Assert.Equal(-1, Ui.Read(Function() main.authoraizationP("0A1B2C3D4E5F", False)))
                Assert.Equal(-1, Ui.Read(Function() main.authoraizationT("0A1B2C3D4E5F", False)))
            Finally
                server.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub TechnicalAnalysisTakesTwentyDaysFromTheHistoryPage()
        ' Index 0 is today and each later index is one day older. So 1010 is today's close and
        ' 1000 is yesterday's.
        Dim closes = {1010, 1000, 1005, 1040, 1080, 1120, 1160, 1200, 1240, 1285, 1300, 1310, 1320, 1330, 1340, 1350, 1360, 1370, 1380, 1390}
        ' Each line is date, open = close, high = close + 20, low = close - 20, close, and a
        ' volume of 100000 × (i + 1).
        Dim days = closes.Select(Function(c, i) $"{Date.Today.AddDays(-i):yyyy-MM-dd},{c},{c + 20},{c - 20},{c},{100000 * (i + 1)}")
        Using server = StartSites("7203|" & String.Join(";", days))
            Dim main = Fresh()
            Try
                Dim list = Portfolio("7203.T ,トヨタ自動車")
                Ui.Run(Sub()
                           main.TechExec = True
                           main.nStockMax = main.Read_Portfolio(list)
                       End Sub)
                Dim stock = main.Data2(1)
                ' The first ten closes come in newest first, the order of the page.
                Assert.Equal(closes.Take(10), stock.SeqData.Take(10))
                ' MA5 = (1010 + 1000 + 1005 + 1040 + 1080) / 5 = 5135 / 5 = 1027. MA10 = 11140 /
                ' 10 = 1114.
                Assert.Equal({1027, 1114}, {stock.MA5, stock.MA10})
                Assert.Equal(1, stock.STC)
                Assert.Equal(14.74, Math.Round(stock.STC_D, 2))
                Assert.Equal(600000.0F, stock.volumeAVE)
                ' zenjtsu is the close of index 1, yesterday's 1000.
                Assert.Equal(1000, stock.zenjtsu)
                ' A loaded code gives today's close as text, and a code outside the watch list
                ' gives "".
                Assert.Equal({"1010", ""}, Ui.Read(Function() {main.Get_price(7203), main.Get_price(6758)}))
            Finally
                server.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub OnlyTodaysIposJoinTheWatchList()
        ' 1234 lists today and 5678 tomorrow, so only 1234 may be added.
        Using server = StartSites($"ipo|1234,{Date.Today:yyyy-MM-dd};5678,{Date.Today.AddDays(1):yyyy-MM-dd}")
            Dim main = Fresh()
            Serve("1234.T|銘柄名称|新規上場")
            Try
                Dim list = Portfolio("7203.T ,トヨタ自動車")
                ' SetIPO is not public, so it is called through reflection. Ui.Run returns the
                ' message box texts it opened.
                Dim messages = Ui.Run(Sub() GetType(FormMain).GetMethod("SetIPO", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, Nothing))
                Assert.Equal({"本日上場のIPOを登録しました：1234"}, messages)
                ' The added line uses the suffix ".I", and after the reload that row carries ipo =
                ' True.
                Assert.Equal({"7203.T ,トヨタ自動車", "1234.I"}, File.ReadAllLines(list))
                Ui.Run(Sub() main.nStockMax = main.Read_Portfolio(list))
                Assert.Equal(2, main.nStockMax)
                Assert.Equal("1234 新規上場", main.Data2(2).codeName)
                Assert.True(main.Data2(2).ipo)
            Finally
                server.Kill()
            End Try
        End Using
    End Sub
End Class
