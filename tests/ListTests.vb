Imports rakutenRSS.Tests.MonitorTests

' Jobs 7 to 10 and 13: what the user does on the lists.
Public Class ListTests

    ' Two stocks after three ticks: 7203 has risen 2% (buy list), 6758 stands still (sell list).
    Private Shared Function Listed() As FormMain
        Dim main = Watch("09:29:56")
        Tick(main)
        Quote(1020, 1020)
        Tick(main)
        Tick(main)
        Return main
    End Function

    Friend Shared Sub ClickRow(list As ListView, row As Integer, x As Integer)
        list.Items(row).Selected = True
        Cursor.Position = list.PointToScreen(New Drawing.Point(x, 10))
        Ui.MouseClick(list, x)
    End Sub

    <Fact>
    Public Sub AStarMarkIsToggledByAClickOnItsColumn()
        Dim main = Listed()
        Ui.Run(Sub() ClickRow(main.ListView1, 0, 10))
        Assert.True(main.Data2(1).mark)
        Assert.Equal("★", Ui.Read(Function() main.ListView1.Items(0).SubItems(1).Text))
        Assert.Equal("7203", Ui.Read(Function() Clipboard.GetText()))
        Ui.Run(Sub() ClickRow(main.ListView1, 0, 10))
        Assert.False(main.Data2(1).mark)
    End Sub

    <Fact>
    Public Sub StocksAreDeletedAndUndeleted()
        Dim main = Listed()
        Dim messages = Ui.Run(Sub()
                                  main.TextBox1.Text = "abc"
                                  Ui.Click(main.銘柄削除Button)
                                  main.TextBox1.Text = "6758"
                                  Ui.Click(main.銘柄削除Button)
                                  main.ContextSelected = "7203"
                                  main.削除.PerformClick()
                              End Sub)
        Assert.Equal({"指定銘柄はありません。", "削除しました。"}, messages)
        Assert.True(main.Data2(1).delete And main.Data2(2).delete)
        Assert.Empty(Rows(main.ListView1, 2))
        ' Sorted by code, the lists show deleted stocks too; a click on one takes the deletion back.
        messages = Ui.Run(Sub()
                              Ui.Fire(main.ListView1, "OnColumnClick", New ColumnClickEventArgs(2))
                              ClickRow(main.ListView2, 0, 100)
                          End Sub)
        Assert.Equal({"削除を取り消しますか？"}, messages)
        Assert.False(main.Data2(1).delete)
        Assert.True(main.Data2(1).mark)
        Assert.True(main.Data2(2).delete)
    End Sub

    <Fact>
    Public Sub AColumnClickSortsTheListsByThatColumn()
        Dim main = Listed()
        Ui.Run(Sub() Ui.Fire(main.ListView1, "OnColumnClick", New ColumnClickEventArgs(6)))
        Assert.Equal({"7203", "6758"}, Rows(main.ListView1, 2))
        Assert.Equal({"6758", "7203"}, Rows(main.ListView2, 2))
        ' Column 1 only turns marked-first off and on.
        Dim sortMark = Function() Ui.Read(Function() CBool(GetType(FormMain).GetField("SortMark", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(main)))
        Dim before = sortMark()
        Ui.Run(Sub() Ui.Fire(main.ListView1, "OnColumnClick", New ColumnClickEventArgs(1)))
        Assert.NotEqual(before, sortMark())
    End Sub

    <Fact>
    Public Sub TheCodeIsCopiedFromTheListAndThePopup()
        Dim main = Listed()
        Ui.Run(Sub()
                   main.ContextSelected = "6758"
                   main.コードをコピーToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Equal("6758", Ui.Read(Function() Clipboard.GetText()))
        Ui.Run(Sub()
                   main.ContextSelected = "7203"
                   Ui.Forms.Dialogポップアップ.コードをコピーToolStripMenuItem.PerformClick()
               End Sub)
        Assert.Equal("7203", Ui.Read(Function() Clipboard.GetText()))
    End Sub

    ' Without technical analysis, a lively stock that fails the buy rules goes to the sell list only
    ' while that list has room.
    <Fact>
    Public Sub TheSellListStopsAtItsLimit()
        Dim main = Listed()
        Ui.Run(Sub()
                   For stock = 3 To 40
                       main.Data2(stock) = main.Data2(2)
                       main.Data2(stock).score = 0.5
                   Next
                   main.nStockMax = 40
                   main.RedrawList()
               End Sub)
        Assert.Equal(31, Ui.Read(Function() main.ListView2.Items.Count))
    End Sub

    <Fact>
    Public Sub LowMoversAreCutOnlyAfterAHundredTicks()
        Dim main = Listed()
        ' The menu comes on at the 90th tick.
        For i = 1 To 92
            Tick(main)
        Next
        Assert.Equal({"起動直後は削除できません。"}, Ui.Run(Sub() main.低値動きToolStripMenuItem.PerformClick()))
        For i = 1 To 5
            Tick(main)
        Next
        Assert.Equal({"1件削除しました。"}, Ui.Run(Sub() main.低値動きToolStripMenuItem.PerformClick()))
        Assert.False(main.Data2(1).delete)
        Assert.True(main.Data2(2).delete)
        ' With nothing left to cut, the scan ends at the last stock held.
        Assert.Equal({"0件削除しました。"}, Ui.Run(Sub() main.低値動きToolStripMenuItem.PerformClick()))
    End Sub
End Class
