' Works out per-stock indicators and schedule data for the main form, and handles several settings
' and history menu items. Get_Schedule, SetIPO and CalcIndex download web pages and pull values
' out of them with regular expressions. CalcIndex fills the daily price history in
' Data2(stock).SeqData, SeqDataH and SeqDataL and seeds the moving averages, the EMA values,
' volatility and the stochastic state. CalcMA and CalcSTC then recompute MA5, MA10 and STC from
' that history, with the live price placed in slot 0. Because of this, CalcIndex must run for a
' stock before the other two can do anything; until then they return -1.
Imports System.Data.OleDb
Imports System.IO
Imports System.Text.RegularExpressions

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One alert rule with up to three criteria, each made of a criterion code and a threshold. The
    ''' codes use the numbering that ConvCondName turns into labels.
    ''' </summary>
    Public Structure Condition
        Dim name As String
        Dim color As String
        Dim condName1 As Integer
        Dim condValue1 As Single
        Dim condName2 As Integer
        Dim condValue2 As Single
        Dim condName3 As Integer
        Dim condValue3 As Single
        Dim enable As Boolean
    End Structure

    ''' <summary>
    ''' Settings for one moving-average signal: a gap rate, a change amount and a change type.
    ''' </summary>
    Public Structure MA
        Dim enable As Boolean
        Dim signalName As String
        Dim maGapRate As Single
        Dim changeRage As Single
        Dim changeType As String
    End Structure

    ''' <summary>
    ''' Pairs a stock index with an integer score, for ordering stocks.
    ''' </summary>
    Public Structure Sorttype
        Dim stock As Integer
        Dim score As Long
    End Structure

    Public Structure Periodtype
        Dim time As Integer
        Dim sec As Integer
    End Structure

    Public Structure Datatype
        Dim price As Integer
        Dim volume As Integer
    End Structure

    ''' <summary>
    ''' Tick and order-book snapshot: the current price and volume, the buy and sell book totals and
    ''' the per-level arrays.
    ''' </summary>
    Public Structure Data3type
        Dim topic As String
        Dim price As Integer
        Dim volume As Integer
        Dim kkehai As Integer
        Dim ukehai As Integer
        Dim kkehaiR() As Integer
        Dim ukehaiR() As Integer
        Dim underkehai As Integer
        Dim overkehai As Integer
    End Structure

    ''' <summary>
    ''' All per-stock state kept in Data2: identity, the book ratios, the first-signal flags, the
    ''' moving-average and EMA/MACD values for several bar lengths, the stochastic state and the
    ''' daily history arrays.
    ''' </summary>
    Public Structure Data2type
        Dim name As String
        Dim codeName As String
        Dim code As String
        Dim topic As String
        Dim [delete] As Boolean
        Dim changeS As Double
        Dim changeM As Double
        Dim changeL As Double
        Dim kehairitu As Single
        Dim kkehai As Integer
        Dim ukehai As Integer
        Dim kkehaiR() As Integer
        Dim ukehaiR() As Integer
        Dim overkehai As Integer
        Dim underkehai As Integer
        Dim skehaiRate As Double
        Dim kehaiRate As Double
        Dim score As Double
        Public taishaku As Boolean
        Dim zenjtsu As Integer
        Dim oPrice As Integer
        Dim hPrice As Integer
        Dim lPrice As Integer
        Dim volumeAVE As Single
        Dim RapidVolumeON As Boolean
        Dim mark As Boolean
        Dim color As String
        Dim count As Integer
        Dim signal As String
        Dim firstsignal As Boolean
        Dim firstsigMAu As Boolean
        Dim firstsigMAd As Boolean
        Dim firstsigMACDu As Boolean
        Dim firstsigMACDd As Boolean
        Dim firstsigMAREVu As Boolean
        Dim firstsigMAREVd As Boolean
        Dim firstsigUp As Boolean
        Dim firstsigDown As Boolean
        Dim zeroCnt As Integer
        Dim ipo As Boolean
        Dim ALARMU As Integer
        Dim ALARMD As Integer
        Dim chase As Integer
        Dim SpecialHide As Boolean
        Dim firstTime As Integer
        Dim SendMail As Integer

        Dim MA10 As Integer
        Dim MA5 As Integer
        Dim MA9 As Integer
        Dim MA4 As Integer
        Dim MA10ud As Integer
        Dim MA5ud As Integer
        Dim EMA12 As Double
        Dim EMA26 As Double
        Dim EMAsig As Double
        Dim MACDH As Integer
        Dim MACDHud As Integer
        Dim MACDud As Integer
        Dim MACDH00 As Double

        Dim EMA5_1M As Double
        Dim EMA12_1M As Double
        Dim EMA26_1M As Double
        Dim EMAsig_1M As Double
        Dim sums_1M As Integer
        Dim MACD_1M As Single

        Dim EMA8_1M As Double
        Dim EMA17_1M As Double
        Dim EMAsig_1Mp As Double
        Dim sums_1Mp As Integer

        Dim EMA8_5M As Double
        Dim EMA17_5M As Double
        Dim EMAsig_5M As Double
        Dim sums_5M As Integer
        Dim MACD_5M As Single

        Dim EMA8_15M As Double
        Dim EMA17_15M As Double
        Dim MACD_15M As Single
        Dim EMAsig_15M As Double

        Dim MA5rate As Double
        Dim MA5rateB As Double

        ''' <summary>
        ''' STC0 holds the previous STC value, so a change in the signal can be found by comparing
        ''' the two. STC is 1 for the low-zone rising case, 2 for the high-zone falling case, and 0
        ''' otherwise. STC_D is the smoothed percentage.
        ''' </summary>
        Dim STC0 As Integer
        Dim STC As Integer
        Dim STC_D As Double


        ''' <summary>
        ''' Daily closes, highs and lows. Slot 0 is today, which CalcMA and CalcSTC overwrite with
        ''' live values, and slot 1 onward are earlier days. CalcIndex writes up to index 10, so
        ''' each array needs at least 11 elements.
        ''' </summary>
        Dim SeqData() As Integer
        Dim SeqDataH() As Integer
        Dim SeqDataL() As Integer

        ''' <summary>
        ''' Average daily range as a percentage of the close, taken over the seven most recent rows
        ''' by CalcIndex.
        ''' </summary>
        Dim vola As Double

        Dim toujitsuReg As Boolean
        Dim upBound As Integer
        Dim lowBound As Integer
    End Structure

    Private f As Integer

    ''' <summary>
    ''' Returns the scheduled date of a company's report as "month/day", with " hour:00" added when
    ''' the hour column is numeric; for example, groups "5", "14" and "15" give "5/14 15:00". It
    ''' returns the default marker when no row matches, and an empty string after logging when the
    ''' request or parsing throws.
    ''' </summary>
    Public Function Get_Schedule(ByVal code As Integer) As String
        Dim stReader As System.IO.Stream
        Dim Rs As String = ""
        Dim pattern As String = ""
        Dim mc As Match
        Dim url As String = "http://www.opticast.co.jp/cgi-bin/tm/kessan.cgi?code=" & code
        Dim hins As System.Net.HttpWebRequest
        Dim ans As System.Net.HttpWebResponse

        Try
            hins = System.Net.WebRequest.Create(url)
            ans = hins.GetResponse
            stReader = ans.GetResponseStream()

            Dim oSR As System.IO.StreamReader
            ' The page is decoded as Shift_JIS; any other encoding would garble the text, and the
            ' pattern would stop matching.
            oSR = New System.IO.StreamReader(stReader, System.Text.Encoding.GetEncoding("Shift_JIS"))

            ' The pattern only matches the row whose third cell holds this exact code. Group 1 and
            ' group 2 are the month and day cells, and group 6 is the last cell. Singleline lets
            ' the greedy .* groups run across line breaks.
            pattern = "<tr><td bgcolor=""#dfeef9"" width=""30""><div align=""center""><font color=""black"">(.*)</font></div></td><td bgcolor=""#dfeef9"" width=""30""><div align=""center""><font color=""black"">(.*)</font></div></td><td bgcolor=""#dfeef9"" width=""40""><div align=""center""><font color=""black"">" & code & "</font></div></td><td bgcolor=""#dfeef9"" width=""246""><div align=""left""><font color=""black"">(.*)</font></div></td><td bgcolor=""#dfeef9"" width=""80""><div align=""center""><font color=""black"">(.*)</font></div></td><td bgcolor=""#dfeef9"" width=""60""><div align=""center""><font color=""black"">(.*)</font></div></td><td bgcolor=""#dfeef9"" width=""60""><div align=""center""><font color=""black"">(.*)</font></div></td></tr></table>"
            Rs = oSR.ReadToEnd
            ans.Close()
            Dim r As Regex = New Regex(pattern, RegexOptions.Singleline)
            mc = r.Match(Rs)
            ' Default result, kept when the row is missing or the date cells are not numeric.
            Get_Schedule = "未"
            If mc.Success Then
                If IsNumeric(mc.Groups(1).Value) = True And IsNumeric(mc.Groups(2).Value) = True Then
                    Get_Schedule = mc.Groups(1).Value & "/" & mc.Groups(2).Value
                End If
                ' The hour is appended even when the date was not numeric, so the result can be
                ' the default marker followed by a time.
                If IsNumeric(mc.Groups(6).Value) = True Then
                    Get_Schedule = Get_Schedule & " " & mc.Groups(6).Value & ":00"
                End If
            End If
        Catch ex As Exception
            Call SystemLogOut("In Get_Schedule エラー " & code)
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Maps a criterion code to its display label. Codes 1 to 5 are compared against named
    ''' constants, and codes 6 to 20 against literal numbers. Any unknown code gives an empty
    ''' string.
    ''' </summary>
    Public Function ConvCondName(ByVal condName As Integer) As String

        If condName = L上昇率 Then
            Return "L上昇率"
        ElseIf condName = M上昇率 Then
            Return "M上昇率"
        ElseIf condName = S上昇率 Then
            Return "S上昇率"
        ElseIf condName = 板比率 Then
            Return "板比率"
        ElseIf condName = 総板比 Then
            Return "総板比"
        ElseIf condName = 6 Then
            Return "MACD"
        ElseIf condName = 7 Then
            Return "12MA5分足"
        ElseIf condName = 8 Then
            Return "STC"
        ElseIf condName = 9 Then
            Return "MA陽陰転"
        ElseIf condName = 10 Then
            Return "MA上下率"
        ElseIf condName = 11 Then
            Return "24MA5分足"
        ElseIf condName = 12 Then
            Return "24MA上下率"
        ElseIf condName = 13 Then
            Return "MACD1分足"
        ElseIf condName = 14 Then
            Return "MACD5分足"
        ElseIf condName = 15 Then
            Return "MA1分足"
        ElseIf condName = 16 Then
            Return "MA5分足A"
        ElseIf condName = 17 Then
            Return "MA5分足B"
        ElseIf condName = 18 Then
            Return "MA ABｸﾛｽ"
        ElseIf condName = 19 Then
            Return "MACD15分足"
        ElseIf condName = 20 Then
            Return "MACD15分0"
        Else
            Return ""
        End If

    End Function

    Private Sub シグナル履歴ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles シグナル履歴ToolStripMenuItem.Click
        Dialogシグナル履歴.Show()
    End Sub

    Private Sub 個別シグナル履歴ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 個別シグナル履歴ToolStripMenuItem.Click
        ' Passes the current list selection to the history dialog before asking it to show the
        ' history of that single stock.
        Dialogシグナル履歴.ContextSelected = ContextSelected
        Dialogシグナル履歴.個別シグナル履歴を表示ToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Downloads the IPO listing page from the IpoSite setting and registers every stock whose
    ''' listing date equals today. Each match is appended to the portfolio file and announced in a
    ''' message box. Any network or parse error is swallowed, so the method fails silently.
    ''' </summary>
    Private Sub SetIPO()

        Dim url As String
        Dim hins As System.Net.HttpWebRequest
        Dim ans As System.Net.HttpWebResponse
        Dim stReader As System.IO.Stream

        ' The month and day are not zero-padded (7 March is "3/7"), which matches the date cell
        ' text that the pattern expects.
        Dim today As String = Format(Now, "M/d")

        url = My.Settings.IpoSite & "/sw2/ipo.aspx"
        Try
            hins = System.Net.WebRequest.Create(url)
            ans = hins.GetResponse
            stReader = ans.GetResponseStream()
            Dim oSR As System.IO.StreamReader
            oSR = New System.IO.StreamReader(stReader, System.Text.Encoding.GetEncoding("SHIFT-JIS"))
            ' In Multiline mode, ^ anchors at the start of a line. The link line captures a
            ' four-digit code, six further cell lines are skipped, and the seventh cell must hold
            ' today's date.
            Dim pattern As String = "^<td><a href=""./ipoDetail.aspx\?code=(\d{4})&amp;page="">.*\n<td.*\n<td>.*\n<td>.*\n<td>.*\n<td>.*\n<td>" & today & "</td>"
            Dim r As Regex = New Regex(pattern, RegexOptions.Multiline)
            Dim Rs As String = oSR.ReadToEnd
            Dim m As Match
            Dim code As Integer
            m = r.Match(Rs)
            Do While m.Success = True
                ' The captured text is converted to Integer implicitly; the \d{4} group guarantees
                ' four digits.
                code = m.Groups(1).Value
                Call appendIPO(code)
                MessageBox.Show(Me, "本日上場のIPOを登録しました：" & m.Groups(1).Value)
                m = m.NextMatch()
            Loop

            oSR.Close()
            stReader.Close()
            ans.Close()

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Appends one line, the code followed by ".I", to Allportfolio.txt in the ATLAS folder under
    ''' My Documents. If that folder does not exist, it writes nothing and does not create it. Write
    ''' errors are ignored.
    ''' </summary>
    Private Sub appendIPO(ByVal code As Integer)
        Dim fn As Integer
        Dim str1 As String
        Dim dirName As String

        ' ユーザー マイドキュメントフォルダ
        dirName = System.Environment.GetFolderPath _
                  (System.Environment.SpecialFolder.MyDocuments) & "\ATLAS"

        ' ファイル書き込み
        Try
            If Directory.Exists(dirName) = False Then
                Return
            End If
            ' FreeFile gives an unused file number, so this handle does not clash with other files
            ' that are open through the same VB file API.
            fn = FreeFile()
            str1 = dirName & "\Allportfolio.txt"
            FileOpen(fn, str1, OpenMode.Append)
            PrintLine(fn, code & ".I")
            FileClose(fn)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Looks up a price band: it returns Spread(i) for the first Point(i) greater than the price.
    ''' For example, 1200 passes 1000 and stops at Point(5)=1500, giving 300, while 50 gives 30.
    ''' Prices of 7,000,000 or more fall through to Spread(28)=1500000. The string argument is
    ''' converted to a number for each comparison.
    ''' </summary>
    Public Function PriceRange(ByVal Price As String) As Integer
        Dim i As Integer
        Dim Point(32) As Integer
        Dim Spread(33) As Integer

        Point(0) = 100
        Point(1) = 200
        Point(2) = 500
        Point(3) = 700
        Point(4) = 1000
        Point(5) = 1500
        Point(6) = 2000
        Point(7) = 3000
        Point(8) = 5000
        Point(9) = 7000
        Point(10) = 10000
        Point(11) = 15000
        Point(12) = 20000

        Point(13) = 30000
        Point(14) = 50000
        Point(15) = 70000

        Point(16) = 100000
        Point(17) = 150000
        Point(18) = 200000
        Point(19) = 300000
        Point(20) = 500000
        Point(21) = 700000

        Point(22) = 1000000
        Point(23) = 1500000
        Point(24) = 2000000
        Point(25) = 3000000
        Point(26) = 5000000
        Point(27) = 7000000
        Point(28) = 10000000
        Point(29) = 15000000
        Point(30) = 20000000
        Point(31) = 30000000
        Point(32) = 50000000

        Spread(0) = 30
        Spread(1) = 50
        Spread(2) = 80
        Spread(3) = 100
        Spread(4) = 150

        Spread(5) = 300
        Spread(6) = 400
        Spread(7) = 500
        Spread(8) = 700
        Spread(9) = 1000
        Spread(10) = 1500

        Spread(11) = 3000
        Spread(12) = 4000
        Spread(13) = 5000
        Spread(14) = 7000

        Spread(15) = 10000
        Spread(16) = 15000

        Spread(17) = 30000
        Spread(18) = 40000
        Spread(19) = 50000
        Spread(20) = 70000
        Spread(21) = 100000
        Spread(22) = 150000

        Spread(23) = 300000
        Spread(24) = 400000
        Spread(25) = 500000
        Spread(26) = 700000
        Spread(27) = 1000000
        Spread(28) = 1500000
        Spread(29) = 3000000
        Spread(30) = 4000000
        Spread(31) = 5000000
        Spread(32) = 7000000
        Spread(33) = 10000000
        ' Only Point(0) to Point(27) are checked, so 7000000 is the highest boundary used.
        For i = 0 To 27
            If Price < Point(i) Then
                Return Spread(i)
            End If
        Next
        Return Spread(28)
    End Function

    ''' <summary>
    ''' Downloads up to 20 daily rows for the stock's code and derives MA5, MA10, the volatility,
    ''' the three-day volume total, the EMA seeds and the stochastic signal from them. It also fills
    ''' the SeqData history arrays that CalcMA and CalcSTC use later. Any exception leaves Data2
    ''' partly updated without a report.
    ''' </summary>
    Private Sub CalcIndex(ByVal stock As Integer)

        Dim hins As System.Net.HttpWebRequest
        Dim ans As System.Net.HttpWebResponse
        Dim stReader As System.IO.Stream
        Dim Rs As String = ""
        Dim url As String
        Dim pattern As String = ""
        Dim macthes As Match
        Dim mc2s As Match
        Dim ys(6) As Single

        Dim code As Integer
        Dim i As Integer
        Dim j As Integer
        Dim pattern2 As String = ""
        Dim lastd As Double
        Dim num1 As Single
        Dim endDate As String = ""
        Dim EMA12 As Double
        Dim EMA26 As Double
        Dim EMAsig As Double
        Dim deleteDay As Integer
        Dim lastd2 As Double
        Dim lastd3 As Double
        Dim i1 As Integer
        Dim i3 As Integer
        Dim vola As Double
        Dim stockDataOP(49) As Single
        Dim stockDataH(49) As Single
        Dim stockDataL(49) As Single
        Dim Vol3Day(2) As Integer

        code = Data2(stock).code
        Dim nowDate As Date = Date.Now
        Dim deteS As String = nowDate.ToString("yyyy年MM月dd日")
        Dim dayOfWeek As String = WeekdayName(Weekday(Now, FirstDayOfWeek.Sunday), False, FirstDayOfWeek.System)

        vola = 0
        url = My.Settings.FinanceSite & "/stocks/history/?code=" & code
        Try
            hins = System.Net.WebRequest.Create(url)
            ans = hins.GetResponse
            stReader = ans.GetResponseStream()
            Dim oSR As System.IO.StreamReader
            oSR = New System.IO.StreamReader(stReader, System.Text.Encoding.GetEncoding("UTF-8"))
            ' One date match starts each row. Six numeric cells follow it, taken in order by
            ' pattern2, which accepts values with comma separators and an optional decimal part.
            pattern = "<th scope=""row"" class=""UV2ePijJ _1whprju-"">(\b\d{4}年\d{1,}月\d{1,}日\b)</th>"
            pattern2 = "<span class=""_3rXWJKZF"">(((([1-9]\d*)(,\d{3})*)|0)(|\.\d+))</span></span></span></td>"
            Rs = oSR.ReadToEnd
            Dim r As Regex = New Regex(pattern, RegexOptions.Singleline)
            Dim r2 As Regex = New Regex(pattern2, RegexOptions.Singleline)

            macthes = r.Match(Rs)
            mc2s = r2.Match(Rs)

            ' Placeholders of 1 keep the averages non-zero when fewer than five or ten rows are
            ' read.
            Data2(stock).MA10 = 1
            Data2(stock).MA5 = 1

            i = 0
            Do
                If macthes.Success = True Then
                    endDate = macthes.Groups(1).Value
                    macthes = macthes.NextMatch
                End If
                ' Each row takes the next six numeric matches into ys(1..6). The fourth is used as
                ' the close, the second as the high, the third as the low and the fifth as the
                ' volume. If matches run out, ys keeps the previous row's values.
                For j = 1 To 6
                    If mc2s.Success = True Then
                        ys(j) = mc2s.Groups(1).Value
                        mc2s = mc2s.NextMatch
                    End If
                Next

                stockDataOP(i) = ys(4)
                stockDataH(i) = ys(2)
                stockDataL(i) = ys(3)

                If i <= 2 Then
                    Vol3Day(i) = ys(5)
                End If

                If i = 0 Then
                    ' deleteDay decides whether the newest row is today. If that row is dated
                    ' today, or the clock is between 00:00 and 06:00, or it is a weekend, the rows
                    ' start at slot 0. Otherwise they start at slot 1, leaving slot 0 free for
                    ' today's live price.
                    If DateValue(endDate) = DateValue(deteS) Or (NowTime >= "00:00:00" AndAlso NowTime < "06:00:00") Or dayOfWeek = "日曜日" Or dayOfWeek = "土曜日" Then
                        deleteDay = 0
                    Else
                        deleteDay = 1
                    End If
                Else
                    lastd = lastd + stockDataOP(i)
                End If

                num1 = num1 + stockDataOP(i)
                If i <= 9 Then
                    ' With i from 0 to 9 and the shift of up to 1, these writes reach index 10.
                    Data2(stock).SeqData(i + deleteDay) = stockDataOP(i)
                    Data2(stock).SeqDataH(i + deleteDay) = stockDataH(i)
                    Data2(stock).SeqDataL(i + deleteDay) = stockDataL(i)
                    If i = 4 Then
                        Data2(stock).MA5 = num1 / 5
                    End If
                    If i = 9 Then
                        Data2(stock).MA10 = num1 / 10
                        Data2(stock).MA9 = Data2(stock).MA10
                        Data2(stock).MA4 = Data2(stock).MA5
                    End If
                    ' Daily range as a percentage of the close. For example, a high of 1100, a low
                    ' of 1000 and a close of 1050 give about 9.52. The first seven values are
                    ' averaged into vola.
                    vola = vola + (stockDataH(i) - stockDataL(i)) / stockDataOP(i) * 100
                    If i = 6 Then
                        Data2(stock).vola = vola / 7
                    End If
                End If

                i = i + 1
                ' The loop always reads 20 rows, the size used by the EMA pass below.
                If i = 20 Then
                    Exit Do
                End If
            Loop

            oSR.Close()
            stReader.Close()
            ans.Close()

            If i = 0 Then
                Data2(stock).STC_D = 0
                Data2(stock).STC = 0
                Data2(stock).STC0 = 0
                Data2(stock).volumeAVE = 0
                Exit Sub
            End If

            ' Sums the three newest volumes and stores the total, not an average. If any of the
            ' three is zero, the stored value is 0.
            num1 = 0
            For i = 0 To 2
                If Vol3Day(i) = 0 Then
                    num1 = 0
                    Exit For
                End If
                num1 = num1 + Vol3Day(i)
            Next

            Data2(stock).volumeAVE = num1

            num1 = 0
            i = 0
            ' Walks from the oldest row to the newest, skipping zero closes and counting them in
            ' i3. EMA12 starts as the mean of the first nine closes and is then updated with
            ' weight 0.2. EMA26 becomes the running mean once 19 closes have been seen.
            For j = 19 To 0 Step -1
                If stockDataOP(j) = 0 Then
                    i3 = i3 + 1
                Else
                    i = i + 1
                    num1 = num1 + stockDataOP(j)
                    If i = 9 Then
                        EMA12 = num1 / 9
                    End If
                    If i >= 10 Then
                        EMA12 = EMA12 + 0.2 * (stockDataOP(j) - EMA12)
                    End If
                    If i >= 19 Then
                        EMA26 = num1 / i
                    End If
                    If i = 19 - i3 Then
                        Data2(stock).MACDH00 = EMA12 - EMA26
                    End If
                End If
            Next
            Data2(stock).EMA12 = EMA12
            Data2(stock).EMA26 = EMA26
            Data2(stock).EMAsig = EMAsig

            Dim hp As Integer
            Dim lp As Integer
            ' Highest high (k1) and lowest low (k2) over rows 0 to 4. The next two blocks do the
            ' same over rows 1 to 5 and rows 2 to 6.
            Dim k1 As Integer = stockDataH(0)
            Dim k2 As Integer = stockDataL(0)
            For i1 = 1 To 4
                If k1 < stockDataH(i1) Then
                    k1 = stockDataH(i1)
                End If
                If k2 > stockDataL(i1) Then
                    k2 = stockDataL(i1)
                End If
            Next
            ' %K for the newest row. For example, a close of 1050 with a range of 1000 to 1100
            ' gives 50. hp and lp collect the numerators and the ranges of all three windows.
            lastd = (stockDataOP(0) - k2) / (k1 - k2) * 100
            hp = stockDataOP(0) - k2
            lp = k1 - k2

            k1 = stockDataH(1)
            k2 = stockDataL(1)
            For i1 = 2 To 5
                If k1 < stockDataH(i1) Then
                    k1 = stockDataH(i1)
                End If
                If k2 > stockDataL(i1) Then
                    k2 = stockDataL(i1)
                End If
            Next
            lastd2 = (stockDataOP(1) - k2) / (k1 - k2) * 100
            hp = hp + stockDataOP(1) - k2
            lp = lp + k1 - k2

            k1 = stockDataH(2)
            k2 = stockDataL(2)
            For i1 = 3 To 6
                If k1 < stockDataH(i1) Then
                    k1 = stockDataH(i1)
                End If
                If k2 > stockDataL(i1) Then
                    k2 = stockDataL(i1)
                End If
            Next
            hp = hp + stockDataOP(2) - k2
            lp = lp + k1 - k2

            ' Smoothed value: the sum of the three distances above the lows, divided by the sum of
            ' the three ranges.
            lastd3 = hp / lp * 100
            Data2(stock).STC_D = lastd3
            ' Keeps the previous signal before it is replaced.
            Data2(stock).STC0 = Data2(stock).STC

            ' Signal 1: both values are at 25 or below and rising, with lastd2 < lastd3 < lastd
            ' (for example 10 < 15 < 20). Signal 2 is the mirror case at 75 or above and falling.
            If lastd <= 25 And lastd3 <= 25 And lastd2 < lastd3 And lastd3 < lastd Then
                Data2(stock).STC = 1
            ElseIf lastd >= 75 And lastd3 >= 75 And lastd2 > lastd3 And lastd3 > lastd Then
                Data2(stock).STC = 2
            Else
                Data2(stock).STC = 0

            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes MA5 and MA10 from SeqData, with slot 0 replaced by the current price. It returns
    ''' -1 when CalcIndex has not filled the history yet, and 1 otherwise.
    ''' </summary>
    Private Function CalcMA(ByVal stock As Integer) As Integer
        Dim i As Integer
        Dim num1 As Integer

        If Data2(stock).SeqData Is Nothing Then
            Return -1
        End If

        Data2(stock).SeqData(0) = Data(stock, time).price

        For i = 0 To 9
            num1 = num1 + Data2(stock).SeqData(i)
            ' The averages are updated only when the sums are at least 5 and at least 10. An
            ' all-zero history therefore keeps the earlier values instead of setting them to 0.
            ' The results are rounded into Integer fields.
            If i = 4 And num1 >= 5 Then
                Data2(stock).MA5 = num1 / 5
            End If
        Next
        If num1 >= 10 Then
            Data2(stock).MA10 = num1 / 10
        End If

        Return 1
    End Function

    ''' <summary>
    ''' Recomputes the stochastic signal in the same way as CalcIndex, but from the stored history.
    ''' Slot 0 is first refreshed with the live price and today's high and low. It returns -1 when
    ''' the history arrays are not allocated.
    ''' </summary>
    Private Function CalcSTC(ByVal stock As Integer) As Integer

        Dim k1 As Integer = 0
        Dim k2 As Integer = 0
        Dim i As Integer
        Dim hp As Integer = 0
        Dim lp As Integer = 0
        Dim lastd As Double
        Dim lastd2 As Double
        Dim lastd3 As Double

        If Data2(stock).SeqData Is Nothing Then
            Return -1
        End If

        Data2(stock).SeqData(0) = Data(stock, time).price
        Data2(stock).SeqDataH(0) = Data2(stock).hPrice
        Data2(stock).SeqDataL(0) = Data2(stock).lPrice

        ' Three overlapping windows: slots 0 to 4, 1 to 5 and 2 to 6. Each finds the highest high
        ' k1 and the lowest low k2.
        k1 = Data2(stock).SeqDataH(0)
        k2 = Data2(stock).SeqDataL(0)
        i = 1
        Do
            If k1 < Data2(stock).SeqDataH(i) Then
                k1 = Data2(stock).SeqDataH(i)
            End If
            If k2 > Data2(stock).SeqDataL(i) Then
                k2 = Data2(stock).SeqDataL(i)
            End If
            i = i + 1
            If i = 5 Then
                Exit Do
            End If
        Loop
        lastd = ((Data2(stock).SeqData(0) - k2) / (k1 - k2)) * 100
        hp = Data2(stock).SeqData(0) - k2
        lp = k1 - k2

        k1 = Data2(stock).SeqDataH(1)
        k2 = Data2(stock).SeqDataL(1)
        i = 2
        Do
            If k1 < Data2(stock).SeqDataH(i) Then
                k1 = Data2(stock).SeqDataH(i)
            End If
            If k2 > Data2(stock).SeqDataL(i) Then
                k2 = Data2(stock).SeqDataL(i)
            End If
            i = i + 1
            If i = 6 Then
                Exit Do
            End If
        Loop
        lastd2 = ((Data2(stock).SeqData(1) - k2) / (k1 - k2)) * 100
        hp = hp + Data2(stock).SeqData(1) - k2
        lp = lp + k1 - k2

        k1 = Data2(stock).SeqDataH(2)
        k2 = Data2(stock).SeqDataL(2)
        i = 3
        Do
            If k1 < Data2(stock).SeqDataH(i) Then
                k1 = Data2(stock).SeqDataH(i)
            End If
            If k2 > Data2(stock).SeqDataL(i) Then
                k2 = Data2(stock).SeqDataL(i)
            End If
            i = i + 1
            If i = 7 Then
                Exit Do
            End If
        Loop

        hp = hp + Data2(stock).SeqData(2) - k2
        lp = lp + k1 - k2
        ' A total range of zero would make the smoothed value divide by zero. The per-row values,
        ' which came from a zero range, are set to 50, so neither signal zone can match.
        If lp = 0 Then
            lp = 100
            lastd = 50
            lastd2 = 50
        End If

        lastd3 = (hp / lp) * 100

        Data2(stock).STC_D = lastd3
        ' Saves the previous signal before it is updated; the thresholds below are the same ones
        ' CalcIndex uses.
        Data2(stock).STC0 = Data2(stock).STC

        If lastd <= 25 And lastd3 <= 25 And lastd2 < lastd3 And lastd3 < lastd Then
            Data2(stock).STC = 1
        ElseIf lastd >= 75 And lastd3 >= 75 And lastd2 > lastd3 And lastd3 > lastd Then
            Data2(stock).STC = 2
        Else
            Data2(stock).STC = 0
        End If

        Return 1
    End Function

    Private Sub 銘柄情報ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 銘柄情報ToolStripMenuItem.Click

        Dialog価格情報.Show()
        ' Puts the focus on the dialog's input box so the user can type at once.
        Dialog価格情報.TextBox1.[Select]()
    End Sub

    Private Sub データ取得設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles データ取得設定ToolStripMenuItem.Click
        With Dialogデータ取得設定
            ' GetATLAS is checked first, so when both flags are set the first option is the one
            ' shown as chosen.
            If GetATLAS = True Then
                .RadioButton1.Checked = True
            ElseIf GetOKASAN = True Then
                .RadioButton2.Checked = True
            Else
                .RadioButton3.Checked = True
            End If
        End With
        Dialogデータ取得設定.Show()
    End Sub

    Private Sub 証券口座設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 証券口座設定ToolStripMenuItem.Click

        With Dialog証券口座
            ' Reads stored account values through GetSetting, which returns an empty string when a
            ' key has never been saved.
            .TextBox1.Text = GetSetting("ATLAS", "account", "userid", "")
            .TextBox2.Text = GetSetting("ATLAS", "account", "pass", "")
            .TextBox3.Text = GetSetting("ATLAS", "account", "tradepass", "")
            .Show()
        End With
    End Sub

    Private Sub リスト項目表示設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles リスト項目表示設定ToolStripMenuItem.Click
        ' The extra group box is shown only when Product contains "ATLAS-P". It is never hidden
        ' here.
        If InStr(Product, "ATLAS-P") Then
            Dialogリスト項目設定.GroupBox2.Visible = True
        End If
        With Dialogリスト項目設定
            ' Each column width maps to a pair of radio buttons: a width above zero checks the
            ' first button of the pair, and zero or less checks the second.
            If ItaSize > 0 Then
                .RadioButton9.Checked = True
            Else
                .RadioButton10.Checked = True
            End If
            If SitaSize > 0 Then
                .RadioButton11.Checked = True
            Else
                .RadioButton12.Checked = True
            End If

            If ScoreSize > 0 Then
                .RadioButton13.Checked = True
            Else
                .RadioButton14.Checked = True
            End If

            If MA10Size > 0 Then
                .RadioButton1.Checked = True
            Else
                .RadioButton2.Checked = True
            End If
            If MA5Size > 0 Then
                .RadioButton3.Checked = True
            Else
                .RadioButton4.Checked = True
            End If

            If MA5MSize > 0 Then
                .RadioButton5.Checked = True
            Else
                .RadioButton6.Checked = True
            End If
            If StcSize > 0 Then
                .RadioButton7.Checked = True
            Else
                .RadioButton8.Checked = True
            End If
            .Show()
        End With
    End Sub
    ''' <summary>
    ''' Read by the data-source settings menu when it chooses which radio button to check.
    ''' </summary>
    Public GetOKASAN As Boolean
End Class
