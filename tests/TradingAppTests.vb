' Job 16: the chart and market keys go to the trading application through the WScript.Shell stand-in.
Public Class TradingAppTests

    <Fact>
    Public Sub HistoryClicksSendTheStockToTheTradingApplication()
        Dim main = Fresh()
        Dim list = Portfolio("7203.T ,トヨタ自動車")
        Dim log = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".log")
        Environment.SetEnvironmentVariable("WSCRIPT_LOG", log)
        Ui.Run(Sub()
                   main.nStockMax = main.Read_Portfolio(list)
                   main.List_Header()
                   main.MSVersion = "Market Speed Ver16.95"
                   main.MSscrn = "% R"
                   ' This adds a single history row, for stock 1.
                   main.ListViewItemAdd("急騰", "red", 4, 1)
                   Dim history = Ui.Forms.Dialogシグナル履歴
                   history.Show()
                   ' With no row selected a click sends nothing.
                   Cursor.Position = history.ListView1.PointToScreen(New Drawing.Point(130, 10))
                   ' The expected log holds two groups of five lines. The first click, made with
                   ' no row selected, therefore adds none.
                   Ui.MouseClick(history.ListView1, 130)
                   history.ListView1.Items(0).Selected = True
                   Ui.MouseClick(history.ListView1, 130)
                   history.市況を表示ToolStripMenuItem.PerformClick()
               End Sub)
        ' Each group activates the window named by MSVersion, sends MSscrn, then F2 for the row
        ' click or F3 for the market item, then the code without ".T", then Enter as "~".
        Assert.Equal({"AppActivate Market Speed Ver16.95", "SendKeys % R", "SendKeys {F2}", "SendKeys 7203", "SendKeys ~",
                      "AppActivate Market Speed Ver16.95", "SendKeys % R", "SendKeys {F3}", "SendKeys 7203", "SendKeys ~"}, File.ReadAllLines(log))
    End Sub
End Class
