' The licence server and the finance pages, through the web stand-in.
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
        Dim closes = {1010, 1000, 1005, 1040, 1080, 1120, 1160, 1200, 1240, 1285, 1300, 1310, 1320, 1330, 1340, 1350, 1360, 1370, 1380, 1390}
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
                Assert.Equal(closes.Take(10), stock.SeqData.Take(10))
                Assert.Equal({1027, 1114}, {stock.MA5, stock.MA10})
                Assert.Equal(1, stock.STC)
                Assert.Equal(14.74, Math.Round(stock.STC_D, 2))
                Assert.Equal(600000.0F, stock.volumeAVE)
                Assert.Equal(1000, stock.zenjtsu)
                Assert.Equal({"1010", ""}, Ui.Read(Function() {main.Get_price(7203), main.Get_price(6758)}))
            Finally
                server.Kill()
            End Try
        End Using
    End Sub
End Class
