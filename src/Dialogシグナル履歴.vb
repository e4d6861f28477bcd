''' <summary>
''' Shows a signal history list and lets a row's stock code drive other actions: a per-stock history
''' dialog, a quick order dialog, FormMain's price and board views, or keystrokes sent to an
''' external window to show a chart or market view. ContextSelected is the shared state. The
''' mouse-click and context-menu handlers fill it from column 2 of the selected row, and the chart,
''' market, history and order handlers read it, so it must be set before they run. When the user
''' closes the form it is hidden instead, so its list persists.
''' </summary>
Public Class Dialogシグナル履歴
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
    Private Sub Dialogシグナル履歴_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' When the user closes the form, the close is cancelled and the form is hidden, so the
        ' same instance and its list survive to be shown again.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Try

            ' The menu items are hidden before the selection is read, so they stay hidden even
            ' when no row is selected.
            If InStr(FormMain.Product, "ATLAS-P") = 0 Then
                チャートを表示ToolStripMenuItem.Visible = False
                市況を表示ToolStripMenuItem.Visible = False
            End If
            ' With no selected row this index throws; the empty Catch swallows it and
            ' ContextSelected keeps its earlier value.
            ContextSelected = ListView1.SelectedItems(0).SubItems(2).Text
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' チャート表示のイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub チャートを表示ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles チャートを表示ToolStripMenuItem.Click

        ' An unset field is Nothing, which VB compares equal to "", so nothing is sent before a
        ' code has been selected.
        If Not ContextSelected = "" Then
            Dim shell As Object
            shell = CreateObject("WScript.Shell")

            ' SendKeys types into whatever window is active, so the external window is activated
            ' first; the keys then pick a screen, press F2, type the code and, after a 200 ms
            ' pause, press Enter ("~").
            shell.AppActivate(FormMain.MSVersion)
            shell.SendKeys(FormMain.MSscrn)

            shell.SendKeys("{F2}")
            shell.SendKeys(ContextSelected)
            System.Threading.Thread.Sleep(200)
            shell.SendKeys("~")

        End If
    End Sub

    Private Sub 市況を表示ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 市況を表示ToolStripMenuItem.Click
        If Not ContextSelected = "" Then
            Dim shell As Object
            shell = CreateObject("WScript.Shell")

            shell.AppActivate(FormMain.MSVersion)
            shell.SendKeys(FormMain.MSscrn)

            ' Same keystroke sequence as the chart handler, but with F3.
            shell.SendKeys("{F3}")
            shell.SendKeys(ContextSelected)
            System.Threading.Thread.Sleep(200)
            shell.SendKeys("~")

        End If
    End Sub

    Public ContextSelected As String 'チャート、市況一覧から右クリックにてチャート表示
    Private Sub ListView1_MouseClick(sender As Object, e As MouseEventArgs) Handles ListView1.MouseClick
        Dim wSelect As String = "" '現在選択中の銘柄コード
        ' Column clicks act only for products containing "ATLAS-P" and only when a row is
        ' selected.
        If InStr(FormMain.Product, "ATLAS-P") = 0 _
            Or Not ListView1.SelectedItems.Count > 0 Then Exit Sub

        wSelect = ListView1.SelectedItems(0).SubItems(2).Text
        ContextSelected = wSelect
        FormMain.ContextSelected = wSelect

        ' The X position is kept as a string and converted back to a number in each comparison.
        ' Bounds are exclusive, so x = 161 matches no range and does nothing, while x = 130 opens
        ' the chart.
        Dim xpos As String = ListView1.PointToClient(Cursor.Position).X.ToString

        If xpos > 115 And xpos < 161 Then 'チャート表示
            チャートを表示ToolStripMenuItem_Click(Nothing, Nothing)
            Exit Sub
        End If

        If xpos > 247 And xpos < 311 Then 'ニュース表示
            市況を表示ToolStripMenuItem_Click(Nothing, Nothing)
            Exit Sub
        End If

        If xpos > 161 And xpos < 247 Then
            FormMain.価格情報を表示()
            Exit Sub
        End If

        ' The ranges do not overlap, so the order of the checks does not change the result; clicks
        ' at or left of 39, or at or beyond 361, do nothing.
        If xpos > 39 And xpos < 115 Then
            個別シグナル履歴を表示ToolStripMenuItem_Click(Nothing, Nothing)
            Exit Sub
        End If
        If xpos > 311 And xpos < 361 Then
            FormMain.StockBoard()
            Exit Sub
        End If
    End Sub

    Public Sub 個別シグナル履歴を表示ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 個別シグナル履歴を表示ToolStripMenuItem.Click

        Dim i, j As Integer
        Dim li As ListViewItem = Nothing
        Dim liN As ListViewItem
        Dim lsvic As ListView.ListViewItemCollection

        lsvic = Me.ListView1.Items

        Dialog個別シグナル履歴.Show()
        Dialog個別シグナル履歴.ListView1.Items.Clear()
        Dialog個別シグナル履歴.Label1.Text = ContextSelected & " " & FormMain.Data2(FormMain.code2stock(ContextSelected)).name

        ' Every row whose column 2 equals the selected code is copied, so the dialog lists that
        ' stock's signals in this list's order.
        For i = 0 To ListView1.Items.Count - 1
            li = lsvic(i)
            If li.SubItems(2).Text = ContextSelected Then
                liN = New ListViewItem()
                liN.UseItemStyleForSubItems = False
                liN.Text = li.SubItems(0).Text
                Dim str As String
                For j = 1 To 14
                    ' Skipping two source columns shifts the rest down: for j ≥ 4 the target
                    ' sub-item is j − 2, so source 7 lands at target 5.
                    If j = 2 Or j = 3 Then Continue For '{累積回数}, {要因数}
                    ' Without TechExec, copying stops at source column 10, so target indices 9–12
                    ' exist only in the TechExec branch.
                    If FormMain.TechExec = False And j >= 11 Then Continue For
                    ' With TechExec on, each matching source row needs sub-items up to index 14; a
                    ' shorter row throws here.
                    str = li.SubItems(j).Text
                    liN.SubItems.Add(str)
                    '買単価
                Next j
                ' Colors use the same offset of two, which is why target 3 takes source 5.
                ' UseItemStyleForSubItems was set False so these per-cell colors show.
                liN.SubItems(1).ForeColor = li.SubItems(1).ForeColor
                liN.SubItems(3).ForeColor = li.SubItems(5).ForeColor
                liN.SubItems(4).ForeColor = li.SubItems(6).ForeColor
                liN.SubItems(5).ForeColor = li.SubItems(7).ForeColor
                liN.SubItems(6).ForeColor = li.SubItems(8).ForeColor
                liN.SubItems(7).ForeColor = li.SubItems(9).ForeColor '0923from8

                liN.SubItems(5).BackColor = li.SubItems(7).BackColor 'signal backcolor

                'backcolor
                If FormMain.TechExec = True Then
                    ' Targets 9–11 take the colors of sources 11–13, by the same offset.
                    liN.SubItems(9).ForeColor = li.SubItems(11).ForeColor '15698 from 14698/0923from10
                    liN.SubItems(10).ForeColor = li.SubItems(12).ForeColor '15698 from 14698/0923from11
                    liN.SubItems(11).ForeColor = li.SubItems(13).ForeColor '15698
                    liN.SubItems(9).BackColor = li.SubItems(11).BackColor '15698 from 14698
                    liN.SubItems(10).BackColor = li.SubItems(12).BackColor '15698 from 14698
                    liN.SubItems(11).BackColor = li.SubItems(13).BackColor '15698
                End If
                Dialog個別シグナル履歴.ListView1.Items.Add(liN)
            End If
        Next i

    End Sub



    ''' <summary>
    ''' 履歴リストのマウスクリック
    ''' </summary>
    ''' <param name="o"></param>
    ''' <param name="e"></param>
    Sub ColumnClick(o As Object, e As ColumnClickEventArgs)

        ' Only a click on column 4 has an effect: it flips FormMain.ForeSignalHis and keeps this
        ' form on top while that flag is True.
        If e.Column = 4 Then
            If FormMain.ForeSignalHis = True Then
                FormMain.ForeSignalHis = False
            Else
                FormMain.ForeSignalHis = True
            End If
            Me.TopMost = FormMain.ForeSignalHis
        End If
    End Sub

    Private Sub クイック注文ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles クイック注文ToolStripMenuItem.Click

        ' The code is filled in before Show, so the order dialog opens with the selected stock; an
        ' empty ContextSelected leaves the box blank.
        Dialogクイック注文.TextBoxCode.Text = ContextSelected
        Dialogクイック注文.Show()


    End Sub
End Class
