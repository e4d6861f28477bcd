' Jobs 12, 15, 24, 25 and 26: the windows opened from the menus.
Public Class WindowTests

    <Fact>
    Public Sub VersionInformationShowsTheVersion()
        Dim main = Fresh()
        Dim shown As String = Nothing
        Ui.Run(Sub()
                   ' The menu click doesn't return while the about box is open. Ui.Later therefore
                   ' reads the label and presses OK from inside that box, 200 ms after it opens.
                   Ui.Later(Sub()
                                shown = Ui.Forms.AboutBox1.LabelVersion.Text
                                Ui.Forms.AboutBox1.OKButton.PerformClick()
                            End Sub)
                   main.バージョン情報ToolStripMenuItem.PerformClick()
               End Sub)
        ' The label shows the assembly version after "バージョン ".
        Assert.Equal("バージョン " & GetType(FormMain).Assembly.GetName().Version.ToString(), shown)
    End Sub

    <Fact>
    Public Sub UnregisteringRemovesTheStoredRegistration()
        Dim main = Fresh()
        ' These two Certify keys stand for a stored registration. OK in the unregister dialog must
        ' remove both.
        SaveSetting("ATLAS", "Certify", "username", "山田太郎")
        SaveSetting("ATLAS", "Certify", "mailaddress", "yamada@example.jp")
        Ui.Run(Sub()
                   main.登録解除ToolStripMenuItem.PerformClick()
                   Ui.Forms.Dialog登録解除.OK_Button.PerformClick()
               End Sub)
        ' The default "" makes a removed key read as "".
        Assert.Equal("", GetSetting("ATLAS", "Certify", "username", ""))
        Assert.Equal("", GetSetting("ATLAS", "Certify", "mailaddress", ""))
    End Sub

    <Fact>
    Public Sub PriceInformationNamesARegisteredStock()
        Dim main = Fresh()
        Dim list = Portfolio("7203.T ,トヨタ自動車")
        Dim name As String = Nothing
        Dim messages = Ui.Run(Sub()
                                  ' The price dialog answers the Enter key raised through Fire.
                                  main.nStockMax = main.Read_Portfolio(list)
                                  main.銘柄情報ToolStripMenuItem.PerformClick()
                                  Ui.Forms.Dialog価格情報.TextBox1.Text = "7203"
                                  ' "7203" is in the watch list, so its name is read from
                                  ' LabelName.
                                  Ui.Fire(Ui.Forms.Dialog価格情報.TextBox1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                  name = Ui.Forms.Dialog価格情報.LabelName.Text
                                  ' "9999" is not loaded, which opens the one message box that Ui
                                  ' answers and records.
                                  Ui.Forms.Dialog価格情報.TextBox1.Text = "9999"
                                  Ui.Fire(Ui.Forms.Dialog価格情報.TextBox1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                              End Sub)
        Assert.Equal("トヨタ自動車", name)
        Assert.Equal({"指定銘柄はありません。"}, messages)
        ' The quick order item that FormMain_Load makes visible is still offered after a user's close.
        Dim offered = Ui.Read(Function()
                                  ' Setting the item visible plays what FormMain_Load does.
                                  ' Closing and reopening then checks that the first item of the
                                  ' dialog's context menu is still available.
                                  Ui.Forms.Dialog価格情報.クイック注文ToolStripMenuItem.Visible = True
                                  Ui.Forms.Dialog価格情報.Close()
                                  main.銘柄情報ToolStripMenuItem.PerformClick()
                                  Return Ui.Forms.Dialog価格情報.ContextMenuStrip.Items(0).Available
                              End Function)
        Assert.True(offered)
    End Sub

    <Fact>
    Public Sub ImportAddsTheFileStocksAfterTheLoadedOnes()
        Dim main = Fresh()
        Serve("4755.T|銘柄名称|楽天グループ", "4755.T|信用貸借区分|制度信用")
        Dim list = Portfolio("7203.T ,トヨタ自動車")
        Dim import = Path.Combine(Atlas, "import.txt")
        File.WriteAllLines(import, {"6758.T ,ソニー", "9984.T ,ソフトバンク"})
        Dim messages = Ui.Run(Sub()
                                  main.nStockMax = main.Read_Portfolio(list)
                                  main.TextBox1.Text = "4755"
                                  Ui.Click(main.銘柄登録Button)
                                  ' Inside the import dialog, a missing path first gives the
                                  ' missing-file message and leaves the dialog open. The second OK
                                  ' then imports the real file.
                                  Ui.Later(Sub()
                                               Ui.Forms.Dialogインポート.TextBox1.Text = Path.Combine(Atlas, "missing.txt")
                                               Ui.Forms.Dialogインポート.OK_Button.PerformClick()
                                               Ui.Forms.Dialogインポート.TextBox1.Text = import
                                               Ui.Forms.Dialogインポート.OK_Button.PerformClick()
                                           End Sub)
                                  main.CSVToolStripMenuItem.PerformClick()
                              End Sub)
        ' The registered stock keeps its place before the imported ones.
        Assert.Equal(3, messages.Count)
        Assert.Equal("ファイルが見つかりません。", messages(2))
        ' 7203, the registered 4755, then 6758 and 9984 make 4 stocks. So Data2(2) is the
        ' registered one and Data2(4) the last imported.
        Assert.Equal(4, main.nStockMax)
        Assert.Equal("4", main.LabelNStock.Text)
        Assert.Equal({"楽天グループ", "ソフトバンク"}, {main.Data2(2).name, main.Data2(4).name})
    End Sub

    <Fact>
    Public Sub OneStocksSignalHistoryListsItsRows()
        Dim main = Fresh()
        Dim list = Portfolio("7203.T ,トヨタ自動車", "6758.T ,ソニー")
        Dim rows = Ui.Read(Function()
                               main.nStockMax = main.Read_Portfolio(list)
                               main.TechExec = True
                               ' STC_D is set before the rows are added, and column 12 of each row
                               ' shows 80.5.
                               main.Data2(1).STC_D = 80.5
                               main.List_Header()
                               main.ListViewItemAdd("急騰", "red", 4, 1)
                               main.ListViewItemAdd("急騰", "red", 4, 2)
                               main.ListViewItemAdd("急落", "blue", 4, 1)
                               main.ContextSelected = "7203"
                               ' ContextSelected "7203" limits the list to stock 1's two rows. The
                               ' expected order is the reverse of adding, so 急落 comes before 急騰.
                               main.個別シグナル履歴ToolStripMenuItem.PerformClick()
                               Return Ui.Forms.Dialog個別シグナル履歴.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text & " " & i.SubItems(12).Text).ToArray()
                           End Function)
        Assert.Equal({"急落 80.5", "急騰 80.5"}, rows)
        ' Label1 joins the code and the name of the chosen stock.
        Assert.Equal("7203 トヨタ自動車", Ui.Read(Function() Ui.Forms.Dialog個別シグナル履歴.Label1.Text))
    End Sub
End Class
