' Monitors a list of stocks in real time from DDE advise links to the "RSS" server, refreshing its
' derived figures on a timer. StartAdvice opens one DdeClient per topic in Data3 and subscribes to
' price, volume and order-book items, and ChangeValue writes each pushed value into Data3 or Data2
' by item name. Timer1 advances the simulated clock NowTime, reads the N225 future and calls
' main_loop, which picks a session mode from the clock and runs DataSet, calculate, PopSort and
' RedrawList. Timer2 sets RedrawStop and PopSortStop so main_loop skips re-sorting while the
' cursor is over a list, and List_Header builds the column layout of the form's list views and
' dialogs.
Imports NDde.Client
Imports System.Text

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    Private Const 板比率 As Integer = 4
    Private Const 総板比 As Integer = 5

    ''' <summary>
    ''' Keeps a reference to each connected client. StartAdvice adds to it without creating it, so
    ''' it must be assigned before StartAdvice runs.
    ''' </summary>
    Dim list As List(Of DdeClient)
    ''' <summary>
    ''' Tick counter. main_loop raises it once per tick during trading hours, and Timer1 writes the
    ''' slot time + 1 of Data before that increment.
    ''' </summary>
    Public time As Integer
    ''' <summary>
    ''' main_loop converts period(i).sec into a tick count for indexes 0 to 2, so this needs at
    ''' least three elements.
    ''' </summary>
    Public period() As Periodtype

    ''' <summary>
    ''' These three values appear in the column titles, for example PeriodL = 10 gives the header
    ''' "10分率".
    ''' </summary>
    Public PeriodMin As Integer
    Public PeriodSec As Integer
    Public PeriodL As Integer


    ''' <summary>
    ''' When this is 2, main_loop skips RedrawList.
    ''' </summary>
    Private SortClass As Integer

    ''' <summary>
    ''' Timer period in milliseconds. main_loop divides it by 1000 to get seconds per tick.
    ''' </summary>
    Private Interval As Integer
    ''' <summary>
    ''' Set by main_loop: 1 in trading hours, 3 in the 12:04:30 to 12:29:56 window, 0 before 09:00
    ''' and 2 for the first ticks outside those times. When it is 3, RedrawList is skipped.
    ''' </summary>
    Private Zaraba As Integer

    Private RedrawStop As Boolean
    Private PopSortStop As Boolean

    ''' <summary>
    ''' Widths of the optional columns. A width of 0 keeps the column present but invisible.
    ''' </summary>
    Public ItaSize As Integer
    Public SitaSize As Integer
    Public ScoreSize As Integer
    Public MA10Size As Integer
    Public MA5Size As Integer
    Public MA5MSize As Integer
    Public StcSize As Integer
    ''' <summary>
    ''' 0 shows 板比率 and hides 総板比 in the popup, and 1 does the reverse. Any other value adds neither
    ''' column, which shifts every later popup column left by two.
    ''' </summary>
    Public ItaSouChg As Integer
    ''' <summary>
    ''' When True, Timer1 clicks a link in Form2's browser every 300 ticks.
    ''' </summary>
    Public OrderEnable As Boolean


    ''' <summary>
    ''' ListView1 and ListView2 get identical layouts, with 11 columns, or 15 when TechExec is True.
    ''' Each call runs AddHandler again, so calling this twice makes ColumnClick fire twice per
    ''' click.
    ''' </summary>
    Public Sub List_Header()
        With ListView1
            .View = View.Details
            .Columns.Clear()

            ' The zero-width first column keeps column 0 out of sight.
            .Columns.Add("", 0, HorizontalAlignment.Center)
            .Columns.Add("☆", 29, HorizontalAlignment.Center)
            .Columns.Add("コード", 51, HorizontalAlignment.Right)
            .Columns.Add("     銘柄名", 121, HorizontalAlignment.Left)
            .Columns.Add("現在値  ", 82, HorizontalAlignment.Right)
            ' The titles are built from the period fields at call time, so those fields must be
            ' set before this runs.
            .Columns.Add(PeriodL & "分率", 65, HorizontalAlignment.Right)
            .Columns.Add(PeriodMin & "分率", 63, HorizontalAlignment.Right)
            .Columns.Add(PeriodSec & "秒率", 63, HorizontalAlignment.Right)
            .Columns.Add("板比率", ItaSize, HorizontalAlignment.Right)
            .Columns.Add("総板比", SitaSize, HorizontalAlignment.Right)
            .Columns.Add("値動き", ScoreSize, HorizontalAlignment.Right)
            If TechExec = True Then
                .Columns.Add("10日MA乖離率", MA10Size, HorizontalAlignment.Right)
                .Columns.Add("5日MA乖離率", MA5Size, HorizontalAlignment.Right)
                .Columns.Add("5分MA乖離率", MA5MSize, HorizontalAlignment.Right)
                .Columns.Add("STC", StcSize, HorizontalAlignment.Right)
            End If
            .FullRowSelect = True
        End With
        AddHandler ListView1.ColumnClick, AddressOf ColumnClick

        '２個目のListView
        With ListView2
            .View = View.Details
            .Columns.Clear()

            .Columns.Add("", 0, HorizontalAlignment.Center)
            .Columns.Add("☆", 29, HorizontalAlignment.Center)
            .Columns.Add("コード", 51, HorizontalAlignment.Right)
            .Columns.Add("     銘柄名", 121, HorizontalAlignment.Left)
            .Columns.Add("現在値  ", 82, HorizontalAlignment.Right)
            .Columns.Add(PeriodL & "分率", 65, HorizontalAlignment.Right)
            .Columns.Add(PeriodMin & "分率", 63, HorizontalAlignment.Right)
            .Columns.Add(PeriodSec & "秒率", 63, HorizontalAlignment.Right)
            .Columns.Add("板比率", ItaSize, HorizontalAlignment.Right)
            .Columns.Add("総板比", SitaSize, HorizontalAlignment.Right)
            .Columns.Add("値動き", ScoreSize, HorizontalAlignment.Right)

            If TechExec = True Then
                .Columns.Add("10日MA乖離率", MA10Size, HorizontalAlignment.Right)
                .Columns.Add("5日MA乖離率", MA5Size, HorizontalAlignment.Right)
                .Columns.Add("5分MA乖離率", MA5MSize, HorizontalAlignment.Right)
                .Columns.Add("STC", StcSize, HorizontalAlignment.Right)
            End If

            .FullRowSelect = True
        End With
        AddHandler ListView2.ColumnClick, AddressOf ColumnClick


        '  シグナルポップアップ
        With Dialogポップアップ.ListView3
            .View = View.Details
            .Columns.Clear()

            .Columns.Add("", 0, HorizontalAlignment.Center)
            .Columns.Add("ｼｸﾞﾅﾙ  ", 82, HorizontalAlignment.Right)
            .Columns.Add("コード", 50, HorizontalAlignment.Right)
            .Columns.Add("    銘柄名", 91, HorizontalAlignment.Left)
            .Columns.Add(" 現在値 ", 72, HorizontalAlignment.Right)
            .Columns.Add(PeriodL & "分率", 58, HorizontalAlignment.Right)
            .Columns.Add(PeriodMin & "分率", 57, HorizontalAlignment.Right)
            .Columns.Add(PeriodSec & "秒率", 57, HorizontalAlignment.Right)
            ' The popup shows only one of the two ratio columns, chosen by ItaSouChg.
            If ItaSouChg = 0 Then
                .Columns.Add("板比率", 57, HorizontalAlignment.Right)
                .Columns.Add("総板比", 0, HorizontalAlignment.Right)
            ElseIf ItaSouChg = 1 Then
                .Columns.Add("板比率", 0, HorizontalAlignment.Right)
                .Columns.Add("総板比", 57, HorizontalAlignment.Right)
            End If

            .Columns.Add("値動き", 53, HorizontalAlignment.Right)
            .Columns.Add("気配値", 57, HorizontalAlignment.Right)
            .Columns.Add("気配値上下率", 53, HorizontalAlignment.Right)
            .FullRowSelect = True
        End With

        With Dialogシグナル履歴.ListView1
            ' シグナル履歴
            .View = View.Details
            .Columns.Clear()

            .Columns.Add("時刻", 38, HorizontalAlignment.Right)
            .Columns.Add("ｼｸﾞﾅﾙ     ", 83, HorizontalAlignment.Right)
            .Columns.Add("コード", 46, HorizontalAlignment.Right)
            .Columns.Add("     銘柄名", 86, HorizontalAlignment.Left)
            .Columns.Add(" 現在値   ", 64, HorizontalAlignment.Right)
            .Columns.Add(PeriodL & "分率", 50, HorizontalAlignment.Right)
            .Columns.Add(PeriodMin & "分率", 50, HorizontalAlignment.Right)
            .Columns.Add(PeriodSec & "秒率", 50, HorizontalAlignment.Right)
            .Columns.Add("板比率", ItaSize, HorizontalAlignment.Right)
            .Columns.Add("総板比", SitaSize, HorizontalAlignment.Right)
            .Columns.Add("値動き", ScoreSize, HorizontalAlignment.Right)
            If TechExec = True Then
                .Columns.Add("10日MA乖離率", MA10Size, HorizontalAlignment.Right)
                .Columns.Add("5日MA乖離率", MA5Size, HorizontalAlignment.Right)
                .Columns.Add("5分MA乖離率", MA5MSize, HorizontalAlignment.Right)
                .Columns.Add("STC", StcSize, HorizontalAlignment.Right)
            End If
            .FullRowSelect = True
        End With
        ' The history dialog's column clicks go to that dialog's own handler, not to this form's
        ' ColumnClick.
        AddHandler Dialogシグナル履歴.ListView1.ColumnClick, AddressOf Dialogシグナル履歴.ColumnClick

        With Dialog個別シグナル履歴.ListView1
            '個別シグナル履歴
            .View = View.Details
            .Columns.Clear()

            ' The per-stock history has no code or name columns, and its ratio and movement widths
            ' are fixed at 50 instead of using the size fields.
            .Columns.Add("時刻", 38, HorizontalAlignment.Right)
            .Columns.Add("ｼｸﾞﾅﾙ   ", 77, HorizontalAlignment.Right)
            .Columns.Add(" 現在値   ", 64, HorizontalAlignment.Right)
            .Columns.Add(PeriodL & "分率", 50, HorizontalAlignment.Right)
            .Columns.Add(PeriodMin & "分率", 50, HorizontalAlignment.Right)
            .Columns.Add(PeriodSec & "秒率", 50, HorizontalAlignment.Right)
            .Columns.Add("板比率", 50, HorizontalAlignment.Right)
            .Columns.Add("総板比", 50, HorizontalAlignment.Right)
            .Columns.Add("値動き", 50, HorizontalAlignment.Right)
            If TechExec = True Then
                .Columns.Add("10日MA乖離率", MA10Size, HorizontalAlignment.Right)
                .Columns.Add("5日MA乖離率", MA5Size, HorizontalAlignment.Right)
                .Columns.Add("5分MA乖離率", MA5MSize, HorizontalAlignment.Right)
                .Columns.Add("STC", StcSize, HorizontalAlignment.Right)
            End If

            .FullRowSelect = True

        End With
    End Sub

    ''' <summary>
    ''' NowTime is a simulated clock advanced 4 seconds per tick rather than read from the system.
    ''' For example "09:00:00" becomes "09:00:04", and because only TimeOfDay is kept, "23:59:58"
    ''' wraps to "00:00:02".
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Once a fetch fails this stays True for the life of the form, so the future is never
        ' requested again.
        Static N225Nothing As Boolean
        'ここからメインループになる
        Dim dt As Date = DateTime.Parse(NowTime)
        dt = dt.AddSeconds(4)
        Dim ts As TimeSpan = dt.TimeOfDay
        NowTime = Strings.Left(ts.ToString(), 8)
        Console.WriteLine("NowTime=" & NowTime)
        Dim N225 As Double
        ' The index future is only fetched while fewer than 300 stocks are loaded.
        If nStockMax < 300 And N225Nothing = False Then
            Dim n225s As String = Get_value("N225.FUT01.OS", "現在値")  '日経225取得
            If IsNumeric(n225s) Then
                N225 = n225s
            Else
                N225Nothing = True
                SystemLogOut("日経先物が取得できませんでした。")
            End If

            ' On a failed fetch N225 is still 0 here, so the label shows 0 and 0 is stored for
            ' that tick.
            Label1.Text = N225
            ' The value is stored times 100, for example 27500 becomes 2750000. It goes into slot
            ' time + 1 because main_loop increments time afterwards during trading hours.
            Data(0, time + 1).price = N225 * 100  '暫定の数値を入れる
        End If

        ' With no stocks, main_loop is skipped and utime is not advanced either.
        If nStockMax = 0 Then Exit Sub
        main_loop()

        Static utime As Integer
        utime += 1
        ' AndAlso ensures the browser document is only touched when ordering is enabled and the
        ' 300-tick count is reached.
        If OrderEnable = True AndAlso utime Mod (5 * 60) = 0 AndAlso Form2.WebBrowser1.Document.Window.Frames.Count > 0 Then
            Form2.WebBrowser1.Document.Window.Frames.Item(0).Document.Links.Item(2).InvokeMember("CLICK")
        End If

    End Sub
    ''' <summary>
    ''' Selecting the list under the cursor and raising the stop flags lets main_loop leave that
    ''' list's order alone until the cursor leaves.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.Tick
        '２個目のタイマー（１秒）
        'リストビューにカーソルがあるときにソートしない
        If GetClientContainState(ListView1) Then
            ListView1.Select()

            RedrawStop = True
        ElseIf GetClientContainState(ListView2) Then
            ListView2.Select()

            RedrawStop = True
        Else
            RedrawStop = False
        End If
        If GetClientContainState(Dialogポップアップ.ListView3) Then
            Dialogポップアップ.ListView3.Select()
            PopSortStop = True
            Exit Sub
        Else
            PopSortStop = False
        End If
    End Sub
    ''' <summary>
    ''' Times compare as strings. This works because NowTime is always zero-padded "hh:mm:ss", so
    ''' text order matches clock order. The branches are tested in order, so 12:29:56 counts as
    ''' trading time rather than lunch.
    ''' </summary>
    Public Sub main_loop()
        Application.DoEvents()
        LabelNStock.Text = nStockMax

        If ((NowTime >= "09:00:00" AndAlso NowTime <= "11:30:07") Or (NowTime >= "12:29:56" AndAlso NowTime < "15:00:10")) Then

            ' Checked before the increment, so the menu item is enabled on the tick where time
            ' goes from 90 to 91.
            If time = 90 Then
                低値動きToolStripMenuItem.Enabled = True
            End If

            Zaraba = 1
            time += 1
            DataSet()

        ElseIf GetATLAS = True And NowTime > "15:00:10" And NowTime <= "15:00:14" Then
            DataOut()
            Exit Sub

        ElseIf NowTime > "12:04:30" And NowTime < "12:29:56" Then
            ' Lunch-window ticks keep time fixed at a minimum of 1 and still refresh data.
            If time = 0 Then
                time = 1
            End If
            Zaraba = 3
            DataSet()

        ElseIf NowTime > "06:00:00" AndAlso NowTime < "09:00:00" Then
            Zaraba = 0
            DataSet()
        Else
            ' Outside every window, only the first two ticks of a run still collect data. After
            ' that the loop stops here, so nothing below runs.
            If time < 2 Then
                Zaraba = 2
                time += 1
                DataSet()
            Else
                低値動きToolStripMenuItem.Enabled = False
                Exit Sub
            End If
        End If

        TextBoxTime.Text = time

        Dim i As Integer
        Dim f As Single
        ' Converts each period from seconds to ticks, rounding up. For example, Interval = 4000
        ' and sec = 30 give 30 / 4 = 7.5, which rounds to 8 ticks.
        f = Interval / 1000

        For i = 0 To 2

            period(i).time = Math.Ceiling(period(i).sec / f)

        Next i
        calculate()

        ' Row 0 is the index, so this label shows the index change. It turns red when positive,
        ' cyan when negative and white when exactly zero.
        LabelNCng.Text = Format(Data2(0).changeM, "0.00")

        If Data2(0).changeM > 0 Then
            LabelNCng.ForeColor = Color.Red
        ElseIf Data2(0).changeM < 0 Then
            LabelNCng.ForeColor = Color.Cyan
        Else
            LabelNCng.ForeColor = Color.White
        End If
        If PopSortStop = False Then
            PopSort()
        End If

        ' The main lists are redrawn only when sorting is not switched off by SortClass, the
        ' cursor is not over a list and it is not the lunch window.
        If SortClass <> 2 And RedrawStop = False And Zaraba <> 3 Then
            RedrawList()
        End If
    End Sub

        ''' <summary>
        ''' Rows 1 to nStockMax each get their own client on the "RSS" service. The form is passed
        ''' as the synchronizing object so Advise events are raised on the UI thread, and every item
        ''' uses a 30-second timeout.
        ''' </summary>
        Public Sub StartAdvice()
        Dim i As Integer
        Dim s As String

        For i = 1 To nStockMax
            ' Made anew for each topic, so a failure before the client exists disposes nothing.
            Dim r As DdeClient = Nothing
            Try
                Application.DoEvents()
                s = Data3(i).topic

                r = New DdeClient("RSS", s, Me)
                r.Connect()
                ' The handler is attached before any StartAdvise, so the first pushed values are
                ' not missed.
                AddHandler r.Advise, AddressOf ChangeValue


                r.StartAdvise("現在値", 1, True, 30000)
                r.StartAdvise("出来高", 1, True, 30000)
                r.StartAdvise("始値", 1, True, 30000)
                r.StartAdvise("高値", 1, True, 30000)
                r.StartAdvise("安値", 1, True, 30000)
                r.StartAdvise("最良買気配値", 1, True, 30000)
                r.StartAdvise("最良売気配値", 1, True, 30000)
                r.StartAdvise("最良買気配数量１", 1, True, 30000)
                r.StartAdvise("最良買気配数量２", 1, True, 30000)
                r.StartAdvise("最良買気配数量３", 1, True, 30000)
                r.StartAdvise("最良買気配数量４", 1, True, 30000)
                r.StartAdvise("最良買気配数量５", 1, True, 30000)
                r.StartAdvise("最良買気配数量６", 1, True, 30000)
                r.StartAdvise("最良買気配数量７", 1, True, 30000)
                r.StartAdvise("最良買気配数量８", 1, True, 30000)
                r.StartAdvise("最良売気配数量１", 1, True, 30000)
                r.StartAdvise("最良売気配数量２", 1, True, 30000)
                r.StartAdvise("最良売気配数量３", 1, True, 30000)
                r.StartAdvise("最良売気配数量４", 1, True, 30000)
                r.StartAdvise("最良売気配数量５", 1, True, 30000)
                r.StartAdvise("最良売気配数量６", 1, True, 30000)
                r.StartAdvise("最良売気配数量７", 1, True, 30000)
                r.StartAdvise("最良売気配数量８", 1, True, 30000)

                ' Only topics containing "T" subscribe to the OVER/UNDER quantities. Other rows
                ' get overkehai = -1 as a marker instead.
                If InStr(s, "T") > 0 Then
                    r.StartAdvise("OVER気配数量", 1, True, 30000)
                    r.StartAdvise("UNDER気配数量", 1, True, 30000)
                Else
                    Data3(i).overkehai = -1
                End If
                ' From the 301st topic, the client is connected and subscribed but not added to
                ' list, and the loop ends.
                If i > 300 Then Exit For
                list.Add(r)

            Catch ex As Exception
                ' Only the client being set up when the error occurred is disposed. Earlier ones
                ' stay in list, and the next topics are still connected.
                r?.Dispose()
                SystemLogOut(ex.Message + " in StartAdvice " + s)
            End Try
        Next
    End Sub
    ''' <summary>
    ''' Converts each pushed item into a row field. It decodes the bytes with the system default
    ''' encoding and cuts the text at the first ".", so "1234.5" becomes "1234" with no rounding.
    ''' Any exception, such as a topic whose first four characters are not digits, silently drops
    ''' that update.
    ''' </summary>
    Private Sub ChangeValue(ByVal sender As Object, ByVal e As DdeAdviseEventArgs)
        '気配が変ります
        Try
            Dim client As DdeClient = CType(sender, DdeClient)
            Dim buf2() As Byte = e.Data
            Dim str As String = System.Text.Encoding.Default.GetString(buf2).Trim
            Dim Index As Integer = str.IndexOf(".")
            If Index > -1 Then
                str = str.Substring(0, Index)
            End If

            ' Any topic containing "N225" updates row 0, and its value is stored without the
            ' numeric check below.
            If InStr(client.Topic, "N225") > 0 Then
                Data3(0).price = str

            Else

                ' The first four characters of the topic are the stock code, and code2stock maps
                ' that code to the row index.
                Dim code As Integer = CInt(Strings.Left(client.Topic, 4))
                Dim stock As Integer = code2stock(code)

                ' A non-numeric value is stored as 0.
                If Not IsNumeric(str) Then str = 0
                Select Case e.Item
                    Case "現在値"
                        Data3(stock).price = str
                    Case "出来高"
                        Data3(stock).volume = str
                    Case "始値"
                        ' Open, high and low go to Data2, while every other item goes to Data3.
                        Data2(stock).oPrice = str
                    Case "高値"
                        Data2(stock).hPrice = str
                    Case "安値"
                        Data2(stock).lPrice = str

                    Case "最良買気配値"
                        Data3(stock).kkehai = str
                    Case "最良売気配値"
                        Data3(stock).ukehai = str

                    ' Book quantities 1 to 8 map to array slots 0 to 7.
                    Case "最良買気配数量１"
                        Data3(stock).kkehaiR(0) = str
                    Case "最良買気配数量２"
                        Data3(stock).kkehaiR(1) = str
                    Case "最良買気配数量３"
                        Data3(stock).kkehaiR(2) = str
                    Case "最良買気配数量４"
                        Data3(stock).kkehaiR(3) = str
                    Case "最良買気配数量５"
                        Data3(stock).kkehaiR(4) = str
                    Case "最良買気配数量６"
                        Data3(stock).kkehaiR(5) = str
                    Case "最良買気配数量７"
                        Data3(stock).kkehaiR(6) = str
                    Case "最良買気配数量８"
                        Data3(stock).kkehaiR(7) = str

                    Case "最良売気配数量１"
                        Data3(stock).ukehaiR(0) = str
                    Case "最良売気配数量２"
                        Data3(stock).ukehaiR(1) = str
                    Case "最良売気配数量３"
                        Data3(stock).ukehaiR(2) = str
                    Case "最良売気配数量４"
                        Data3(stock).ukehaiR(3) = str
                    Case "最良売気配数量５"
                        Data3(stock).ukehaiR(4) = str
                    Case "最良売気配数量６"
                        Data3(stock).ukehaiR(5) = str
                    Case "最良売気配数量７"
                        Data3(stock).ukehaiR(6) = str
                    Case "最良売気配数量８"
                        Data3(stock).ukehaiR(7) = str

                    Case "OVER気配数量"
                        Data3(stock).overkehai = str

                    Case "UNDER気配数量"
                        Data3(stock).underkehai = str

                End Select

            End If

        Catch ex As Exception
        End Try

    End Sub

End Class
