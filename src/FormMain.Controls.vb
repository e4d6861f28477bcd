Imports NDde.Client

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "宣言"
    Dim SortMarkTime As Integer

    Public ContextSelected As String
    Public ImpCode As Integer
    Public MSVersion As String
    Public MSFolder As String
    Public LoginID As String
    Public Password As String
    Public MSscrn As String
    Public SBVersion As String
#End Region

#Region "自動ログイン設定"
    Private Sub 自動ログイン設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 自動ログイン設定ToolStripMenuItem.Click
        With Dialog自動ログイン設定
            .TextBox1.Text = MSVersion
            .TextBox2.Text = MSFolder
            .TextBox3.Text = LoginID
            .TextBox4.Text = Password
            ' In SendKeys syntax % is Alt. This value selects the second option.
            If MSscrn = "% X" Then
                .RadioButton2.Checked = True
            Else
                .RadioButton1.Checked = True
            End If

        End With
        Dialog自動ログイン設定.Show()
    End Sub
#End Region

#Region "CSVインポート"
    Private Sub CSVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CSVToolStripMenuItem.Click
        ' Any nonzero count is treated as True, meaning stocks are already loaded.
        If nStockMax Then
            Select Case MessageBox.Show("既に登録銘柄を読み込み済みですので、追加登録しますがよろしいですか？" & vbCrLf & _
                                         "よろしければ「はい」を押してください。" & vbCrLf & _
                                         "ザラ場中にインポートした場合は、インポート終了後再起動してください。", "追加登録の確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case DialogResult.Yes
                Case DialogResult.No
                    Exit Sub
            End Select
        End If
        Dialogインポート.ShowDialog()
    End Sub
#End Region

#Region "削除ボタン"
    Private Sub 銘柄削除Button_Click(sender As Object, e As EventArgs) Handles 銘柄削除Button.Click
        If TextBox1.Text = "" Then
            Exit Sub
        Else
            Dim ImpCode As Integer = If(IsNumeric(TextBox1.Text), CInt(TextBox1.Text), 0)
            Dim stock As Integer = code2stock(ImpCode)
            ' An index of 0 means not found, because slots start at 1.
            If stock Then
                ' This only sets the flag; the entry stays in Data2.
                Data2(stock).delete = True
                TextBox1.Text = ""
                MsgBox("削除しました。")
                Exit Sub
            Else
                TextBox1.Text = ""
                MsgBox("指定銘柄はありません。")
                Exit Sub
            End If
        End If
    End Sub
#End Region

#Region "チャートボタン"
    Private Sub チャートButton_Click(sender As Object, e As EventArgs) Handles チャートButton.Click
        If TextBox1.Text = "" Then
            ' Clipboard text is used only when it is numeric; otherwise the previous selection
            ' stays.
            If IsNumeric(Clipboard.GetText) Then
                ContextSelected = Clipboard.GetText
            End If
        Else
            ContextSelected = TextBox1.Text
        End If
        チャートを表示ToolStripMenuItem_Click()
    End Sub
#End Region

#Region "テキストボックス"
    Private Sub 銘柄登録Button_Click(sender As Object, e As EventArgs) Handles 銘柄登録Button.Click
        If TextBox1.Text = "" Then
        Else
            Try
                ImpCode = CInt(TextBox1.Text)
                Dim i As Integer
                For i = 1 To nStockMax
                    If ImpCode = Data2(i).code Then
                        If Data2(i).delete Then
                            Data2(i).delete = False
                            MsgBox("削除指定を解除します。")
                            TextBox1.Text = ""
                            Exit Sub
                        Else
                            MsgBox("既に登録されている銘柄です。")
                            TextBox1.Text = ""
                            Exit Sub
                        End If
                    End If
                Next
                ' The 300-stock limit is checked after the duplicate scan, so a stock flagged for
                ' deletion can still be restored when the list is full.
                If nStockMax >= 300 Then
                    MsgBox("登録銘柄数が300に達しますので、登録できません。")
                    Exit Sub
                End If
                Dim ticker As String = ImpCode & ".T"
                If ticker = "" Then
                    MsgBox("該当する銘柄が見つかりません。")
                    TextBox1.Text = ""
                    Exit Sub
                End If
                Dim topic As String = ticker
                Dim val As String

                val = Get_value(topic, "信用貸借区分")
                If val = "ERR" Then
                    MsgBox("登録エラーが発生しました。")
                    Exit Sub
                Else
                    If InStr(val, "貸借") > 0 Then
                        ' When the For loop above runs to the end without a match, it leaves i at
                        ' nStockMax + 1, so this writes to the slot that is filled below.
                        Data2(i).taishaku = True
                    Else
                        Data2(i).taishaku = False
                    End If
                End If

                val = Get_value(topic, "銘柄名称")
                If val = "ERR" Then
                    MsgBox("登録エラーが発生しました。")
                    SystemLogOut("リクエストエラーが発生しました。" & ">" & topic)
                    Exit Sub
                Else
                    ' The new stock always goes into the slot after the last one, because slots
                    ' run from 1 to nStockMax; if an exception occurs before nStockMax is raised
                    ' below, the same slot is reused on the next registration.
                    i = nStockMax + 1
                    ' The name ends at the first Chr(0). A value without one makes Substring get a
                    ' length of -1 and throw, and the Catch below reports that as a registration
                    ' error.
                    val = val.Substring(0, InStr(val, Chr(0)) - 1)
                    Data2(i).name = val
                    Data2(i).topic = topic
                    Data3(i).topic = topic
                    Data2(i).code = CStr(ImpCode)
                    Data2(i).codeName = Data2(i).code & " " & Data2(i).name
                    ' Eight quote-depth entries (0 to 7), one for each of the 気配数量１ to ８ items
                    ' advised below.
                    ReDim Preserve Data2(i).kkehaiR(7)
                    ReDim Preserve Data2(i).ukehaiR(7)
                    ReDim Preserve Data3(i).kkehaiR(7)
                    ReDim Preserve Data3(i).ukehaiR(7)

                    ' Zero-padded "HH:mm:ss" strings compare correctly as text. Between 06:00 and
                    ' 09:00 the price comes from Get_price; at other times it comes from the
                    ' previous close and the current price.
                    If NowTime > "06:00:00" AndAlso NowTime < "09:00:00" Then
                        val = Get_price(CInt(Data2(i).code))
                        If val <> "" Then
                            Data3(i).price = CInt(val)
                            Data2(i).zenjtsu = CInt(val)
                            Data(i, 0).price = CInt(val)
                        Else
                            Data3(i).price = 0
                        End If
                    Else
                        val = Get_value(topic, "前日終値")
                        If Not IsNumeric(val) Then val = CStr(0)
                        Data2(i).zenjtsu = CInt(val)

                        val = Get_value(topic, "現在値")
                        If Not IsNumeric(val) Then val = CStr(0)
                        ' Every time slot up to the current one gets the current price, so the
                        ' history for a stock added mid-session starts out flat.
                        For k As Integer = 1 To time
                            Data(i, k).price = CInt(val)
                        Next
                        Data3(i).price = CInt(val)
                        If TechExec Then
                            Data2(i).MA10 = 1
                            Data2(i).MA5 = 1
                        End If
                    End If
                    ' A zero previous close gives an upper bound of 0. The lower bound is still
                    ' computed from zero.
                    If Data2(i).zenjtsu <> 0 Then
                        Data2(i).upBound = Data2(i).zenjtsu + PriceRange(CStr(Data2(i).zenjtsu))
                    Else
                        Data2(i).upBound = 0
                    End If
                    Data2(i).lowBound = Data2(i).zenjtsu - PriceRange(CStr(Data2(i).zenjtsu))

                    'トピックをオープンする
                    Dim dde As DdeClient = Nothing
                    topic = Data3(i).topic
                    dde = New DdeClient("RSS", topic, Me)
                    dde.Connect()
                    ' The handler is attached before advising starts, so the first updates are not
                    ' lost.
                    AddHandler dde.Advise, AddressOf ChangeValue
                    ' The arguments are item, format 1 (CF_TEXT), hot link with the data sent in
                    ' each notification, and a 30000 ms timeout.
                    dde.StartAdvise("現在値", 1, True, 30000)
                    dde.StartAdvise("出来高", 1, True, 30000)
                    dde.StartAdvise("始値", 1, True, 30000)
                    dde.StartAdvise("高値", 1, True, 30000)
                    dde.StartAdvise("安値", 1, True, 30000)
                    dde.StartAdvise("最良買気配値", 1, True, 30000)
                    dde.StartAdvise("最良売気配値", 1, True, 30000)
                    dde.StartAdvise("最良買気配数量１", 1, True, 30000)
                    dde.StartAdvise("最良買気配数量２", 1, True, 30000)
                    dde.StartAdvise("最良買気配数量３", 1, True, 30000)
                    dde.StartAdvise("最良買気配数量４", 1, True, 30000)
                    dde.StartAdvise("最良買気配数量５", 1, True, 30000)
                    dde.StartAdvise("最良買気配数量６", 1, True, 30000)
                    dde.StartAdvise("最良買気配数量７", 1, True, 30000)
                    dde.StartAdvise("最良買気配数量８", 1, True, 30000)
                    dde.StartAdvise("最良売気配数量１", 1, True, 30000)
                    dde.StartAdvise("最良売気配数量２", 1, True, 30000)
                    dde.StartAdvise("最良売気配数量３", 1, True, 30000)
                    dde.StartAdvise("最良売気配数量４", 1, True, 30000)
                    dde.StartAdvise("最良売気配数量５", 1, True, 30000)
                    dde.StartAdvise("最良売気配数量６", 1, True, 30000)
                    dde.StartAdvise("最良売気配数量７", 1, True, 30000)
                    dde.StartAdvise("最良売気配数量８", 1, True, 30000)
                    dde.StartAdvise("OVER気配数量", 1, True, 30000)
                    dde.StartAdvise("UNDER気配数量", 1, True, 30000)

                    ' The list keeps every open DdeClient referenced for as long as the form holds
                    ' it.
                    list.Add(dde)

                    TextBox1.Text = ""
                    MsgBox("「" & Data2(i).name & "」を登録しました。", MsgBoxStyle.MsgBoxSetForeground)
                    ' The count goes up only after the DDE topic is open and every advise has been
                    ' started.
                    nStockMax += 1
                    Data2(i).toujitsuReg = True
                End If
            Catch e1 As Exception
                MsgBox("登録時にエラーが発生しました。しばらくお待ちください。", MsgBoxStyle.MsgBoxSetForeground)
                SystemLogOut("登録時にエラーが発生しました。" & e1.Message)
            End Try
        End If
    End Sub

    Private Sub TextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBox1.KeyDown
        ' Enter in the code box runs registration the same way the button does.
        If e.KeyCode = Keys.Enter Then
            銘柄登録Button_Click(Nothing, Nothing)
        End If
    End Sub
#End Region

#Region "リストビュー部"
    Private Sub ListView_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) _
    Handles ListView1.MouseClick, ListView2.MouseClick
        ' This local variable hides the field. The field is set only in the ATLAS-P branch.
        Dim ContextSelected As String = ""
        Dim LVw As ListView = Nothing
        Dim WinPara As String
        Select Case DirectCast(sender, System.Windows.Forms.ListView).Name
            Case ListView1.Name
                LVw = ListView1
            Case ListView2.Name
                LVw = ListView2
        End Select
        If LVw.SelectedItems.Count > 0 Then
            ' Column 2 holds the stock code and column 1 holds the ★ mark.
            ContextSelected = LVw.SelectedItems(0).SubItems(2).Text
            Dim stock As Integer = code2stock(ContextSelected)

            If Data2(stock).delete Then
                If MessageBox.Show("削除を取り消しますか？", "削除取り消し確認", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    Data2(stock).mark = True
                    Data2(stock).delete = False
                Else
                    Exit Sub
                End If
            End If


            If InStr(Product, "ATLAS-P") Then
                Me.ContextSelected = ContextSelected
                ' A right click stops after storing the selection, so the context menu can act on
                ' it.
                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Exit Sub
                End If
                WinPara = ListView1.PointToClient(Cursor.Position).X.ToString
                ' WinPara is a string that VB converts for these numeric comparisons. X positions
                ' of exactly 80, 202 and 284 match no range.
                If WinPara > 29 And WinPara < 80 Then
                    チャートを表示ToolStripMenuItem_Click()
                ElseIf WinPara > 80 And WinPara < 202 Then
                    価格情報を表示()
                ElseIf WinPara > 202 And WinPara < 284 Then
                    市況を表示ToolStripMenuItem_Click()
                ElseIf WinPara > 284 And WinPara < 349 Then
                    StockBoard()
                End If

                ' With ATLAS-P, only clicks at X 29 or less go on to toggle the mark.
                If WinPara > 29 Then Exit Sub

            End If
            If Data2(stock).mark Then
                LVw.SelectedItems(0).SubItems(1).Text = ""
                Data2(stock).mark = False
            Else
                LVw.SelectedItems(0).SubItems(1).Text = "★"
                Data2(stock).mark = True
                Data2(stock).color = "Orange"
                LVw.SelectedItems(0).SubItems(1).ForeColor = ColorTranslator.FromHtml("Orange")
                Clipboard.SetText(ContextSelected)
            End If
        End If
    End Sub
#End Region

#Region "カラムクリック処理"
    Private Sub ColumnClick(ByVal o As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        ' Columns 4 and 13 never sort.
        If e.Column = 4 Or e.Column = 13 Then
            Exit Sub
        End If
        ' After a column-1 click sets SortMarkTime to time, later clicks are ignored until time
        ' changes, except when time is 0 or 2.
        If SortMarkTime = time And time <> 0 And time <> 2 Then Exit Sub
        If e.Column = 1 Then
            SortMarkTime = time
            If SortMark Then
                SortMark = False
            Else
                SortMark = True
            End If
        Else
            If TechExec Then
                SortClass = e.Column
            Else
                ' Column 3 can be a sort key only when TechExec is set.
                If e.Column <> 3 Then SortClass = e.Column
            End If
        End If
        RedrawList()
    End Sub
#End Region

#Region "コンテキストメニュー"
    Public Sub ContextMenuStrip1_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim cms As ContextMenuStrip = DirectCast(sender, ContextMenuStrip)
        Dim tgtItem As Control
        Dim StockNum As Integer
        Dim LVw As ListView = Nothing
        Try
            tgtItem = cms.SourceControl
            Select Case tgtItem.Name
                Case "ListView1"
                    ContextSelected = ListView1.SelectedItems(0).SubItems(2).Text
                    LVw = ListView1
                Case "ListView2"
                    LVw = ListView2
                    ContextSelected = ListView2.SelectedItems(0).SubItems(2).Text
                Case "ListView3"
                    ContextSelected = Dialogポップアップ.ListView3.SelectedItems(0).SubItems(2).Text
            End Select

            If tgtItem.Name <> "ListView3" Then
                StockNum = code2stock(ContextSelected)
                ' With ATLAS-P, marking is handled by the mouse-click handler, so the menu leaves
                ' it alone.
                If Data2(StockNum).delete Or InStr(Product, "ATLAS-P") Then 'ラインから削除した銘柄は＊の表示をしない
                    Exit Sub
                End If
                If Data2(StockNum).mark Then
                    Data2(StockNum).mark = False
                    LVw.SelectedItems(0).SubItems(1).Text = ""
                Else
                    Data2(StockNum).mark = True
                    Data2(StockNum).color = "Orange"
                    LVw.SelectedItems(0).SubItems(1).Text = "★"
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub 削除_Click(sender As Object, e As EventArgs) Handles 削除.Click
        If ContextSelected <> "" Then
            Dim stock As Integer = code2stock(ContextSelected)
            If stock Then
                Data2(stock).mark = False
                Data2(stock).delete = True
                ContextSelected = ""
                RedrawList()
            Else
                MsgBox("指定銘柄はありません。")
                Exit Sub
            End If
        End If
    End Sub

    Private Sub コードをコピーToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles コードをコピーToolStripMenuItem.Click
        Clipboard.SetText(ContextSelected)
    End Sub

    Private Sub アラート設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles アラート設定ToolStripMenuItem.Click
        Dim stock As Integer = code2stock(ContextSelected)
        Dim zenjtsu As Integer = Data2(stock).zenjtsu
        Dim upRange As Integer = zenjtsu + PriceRange(CStr(zenjtsu))
        With Dialogアラート設定
            .targetStock = stock
            .LabelName.Text = Data2(stock).name
            ' Alarm values of 3 or less are not shown.
            If Data2(stock).ALARMU > 3 Then
                .LabelUP.Text = CStr(Data2(stock).ALARMU)
            End If
            If Data2(stock).ALARMD > 3 Then
                .LabelDOWN.Text = CStr(Data2(stock).ALARMD)
            End If
            ' Setting Value outside Minimum and Maximum throws, and the Catch then skips every
            ' setting after it. For example, a chase of 0 is below Minimum 1, so Value throws and
            ' CHASE is left unchanged.
            Try
                .NumericUpDown3.Increment = CDec(PriceTick(Data(stock, time).price))
                .NumericUpDown3.Maximum = CDec(upRange)
                .NumericUpDown3.Minimum = CDec(zenjtsu - (PriceRange(CStr(zenjtsu))))
                .NumericUpDown3.Value = CDec(Data(stock, time).price)
                .NumericUpDown1.Increment = CDec(1)
                .NumericUpDown1.Minimum = CDec(1)
                .NumericUpDown1.Value = CDec(Data2(stock).chase)
                If Data2(stock).chase >= 1 Then .CHASE = True
            Catch e1 As Exception
            End Try
        End With
        Dialogアラート設定.Show()
    End Sub


#End Region

#Region "クイック注文処理"
    Private Sub クイック注文ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles クイック注文ToolStripMenuItem.Click
        Dialogクイック注文.TextBoxCode.Text = ContextSelected
        Dialogクイック注文.Show()
    End Sub
#End Region

#Region "ストックボード"
    Public Sub StockBoard()
        If ContextSelected = "" Or SBVersion = "" Then
        Else
            ' This local variable hides the MSVersion field.
            Dim MSVersion As Object = "ストックボード Version " & SBVersion
            Dim WshShell As Object = CreateObject("WScript.Shell")
            ' The pauses give the window time to come to the front before the keystrokes arrive.
            System.Threading.Thread.Sleep(100)
            ' AppActivate matches the window by the title built above.
            Dim bln As Object = WshShell.AppActivate(MSVersion)
            System.Threading.Thread.Sleep(100)
            If bln = True Then
                SendKeys.SendWait(ContextSelected)
                System.Threading.Thread.Sleep(200)
                SendKeys.SendWait("{ENTER}")
            Else
                Exit Sub
            End If

        End If
    End Sub
#End Region

#Region "チャートの表示"
    Public Sub チャートを表示ToolStripMenuItem_Click()
        If ContextSelected <> "" Then

            Dim WshShell = CreateObject("WScript.Shell")
            Dim MSVersion = Me.MSVersion
            ChangeImeMode(Me.Handle, ImeMode.NoControl)
            WshShell.AppActivate(MSVersion)
            ' MSscrn is sent before the function key.
            WshShell.SendKeys(MSscrn)
            WshShell.SendKeys("{F2}")
            WshShell.SendKeys(ContextSelected)
            ' The pause lets the target app take the code before Enter ("~" in WshShell.SendKeys)
            ' is sent.
            System.Threading.Thread.Sleep(200)
            WshShell.SendKeys("~")
        End If
    End Sub
#End Region

    Public Sub 市況を表示ToolStripMenuItem_Click()
        If ContextSelected <> "" Then
            Dim WshShell = CreateObject("WScript.Shell") 'MarketSpeed用
            Dim MSVersion = Me.MSVersion
            ChangeImeMode(Me.Handle, ImeMode.NoControl)
            WshShell.AppActivate(MSVersion)
            WshShell.SendKeys(MSscrn)
            WshShell.SendKeys("{F3}")
            WshShell.SendKeys(ContextSelected)
            System.Threading.Thread.Sleep(200)
            WshShell.SendKeys("~")
        End If
    End Sub

    Public Sub 価格情報を表示()
        Dim key As Integer
        If ContextSelected <> "" Then
            key = code2stock(ContextSelected)
            With Dialog価格情報
                .LabelName.Text = Data2(key).name
                .TextBox1.Text = Data2(key).code
            End With
            Dialog価格情報.Show()
        End If
    End Sub
End Class
