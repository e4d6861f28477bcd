' Recomputes, once per call, per-stock price changes, order-book ratios and several technical
' indicators, and turns them into signals. The work is one loop over stock slots 0 to nStockMax.
' Data(n, time) holds the price and volume series for the current index `time`, Data2(n) holds
' state that persists between calls, and Price1Legs/Price5Legs supply older history. The method
' must be called once per tick with `time` advancing by one, because the moving averages are
' seeded when `time` equals an exact point count and are stored back into Data2 only on bar
' boundaries (time Mod points-per-bar = 0). Between boundaries, each call recomputes an intra-bar
' value from the last stored one. Signals are posted through ListViewItemAdd to list columns 3 and
' 4 and through JudgeSignalMail, and Data2(n).count and SendMail throttle them.
Option Strict Off
Imports System.Math
Imports NDde

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "テクニカル指標を計算"
    '**********************************************************************************
    '   テクニカル指標を計算
    '**********************************************************************************
    Sub calculate()
        ' i is a shared loop counter and is also reused as a plain offset in the volume and
        ' moving-average blocks, so its value is only meaningful right after it is assigned.
        Dim i As Integer
        Dim m As Integer
        ' S1, M1 and L1 are the start indices of the short, medium and long comparison windows.
        ' They start at 1 and are declared outside the stock loop. S1 is also reused as a scratch
        ' history index by the MACD seeding and moving-average loops further down.
        Dim S1 As Integer = 1
        Dim M1 As Integer = 1
        Dim L1 As Integer = 1
        Dim n As Integer
        ' NowChartN is local to one call and starts at 0. It remembers the last stock that posted
        ' to column 4, so that a stock can keep posting to column 4 while SendMail is still
        ' counting down. For slot 0 the test n = NowChartN is true until some other stock posts.
        Dim NowChartN As Integer
        ' flg4 to flg10 are shared by all the rule loops below. flg9 is assigned only when
        ' changeType matches one of two texts, so for any other text it keeps its value from the
        ' previous rule or stock.
        Dim flg4 As Boolean
        Dim flg5 As Boolean
        Dim flg6 As Boolean
        Dim flg7 As Boolean
        Dim flg8 As Boolean
        Dim flg9 As Boolean
        Dim flg10 As Boolean

        ' An exception for one stock is logged by the Catch at the end of the loop, and the stocks
        ' after the failing one are still processed on this call.
        Try
            ' The popup list is cleared at the start of every call unless PopSortStop is set, so
            ' it only shows signals raised during this pass.
            If PopSortStop = False Then
                Dialogポップアップ.ListView3.Items.Clear()
            End If
            ' The upper bound is inclusive, so slot nStockMax is processed too. Slot 0 gets
            ' special handling below: it stops after the change rates.
            For n = 0 To nStockMax
                Try
                ' Deleted slots are skipped entirely, and so is slot 0 when it has no current
                ' price. Because the jump lands on Line100, even the count decrement below is
                ' skipped for them.
                If Data2(n).delete = True Or (n = 0 And Data(0, time).price = 0) Then GoTo Line100
                ' Without an As clause and with Option Strict Off these two are Object variables.
                ' They hold numeric sums through late binding.
                Dim BidTotal
                Dim AskTotal

                'カウンター操作
                If Data2(n).count > 0 Then Data2(n).count -= 1

                '比較期間の指定　Ｓ確定足・Ｍ確定足・Ｌ確定足
                m = period(0).time  '  時間足
                ' Window start example: period(0).time = 20 and time = 100 give S1 = 80. If
                ' firstTime is 90, S1 is raised to 90, so the window never starts before
                ' firstTime. While time is still at most m + 1, the window simply starts at
                ' firstTime when that is known.
                If time <= m + 1 Then
                    If Data2(n).firstTime <> 0 Then
                        S1 = Data2(n).firstTime
                    End If
                Else
                    S1 = time - m
                    If S1 < Data2(n).firstTime Then
                        S1 = Data2(n).firstTime
                    End If
                End If
                m = period(1).time
                ' Same start rule for the medium window, driven by period(1).time.
                If time <= m + 1 Then
                    If Data2(n).firstTime <> 0 Then
                        M1 = Data2(n).firstTime
                    End If
                Else
                    M1 = time - m
                    If M1 < Data2(n).firstTime Then
                        M1 = Data2(n).firstTime
                    End If
                End If
                m = period(2).time
                ' Same start rule for the long window, driven by period(2).time.
                If time <= m + 1 Then
                    If Data2(n).firstTime <> 0 Then
                        L1 = Data2(n).firstTime
                    End If
                Else
                    L1 = time - m
                    If L1 < Data2(n).firstTime Then
                        L1 = Data2(n).firstTime
                    End If
                End If

                '前日終値をセット
                If Data(n, time).price = 0 Then
                    ' A current price of zero is replaced with the stored previous close. For
                    ' slots other than 0 that close is fetched once through Get_price when still
                    ' zero. Its text result is converted implicitly to a number, and an empty
                    ' reply stores 1, so later percentage divisions never divide by a zero close.
                    If n <> 0 And Data2(n).zenjtsu = 0 Then
                        Dim buf As String
                        buf = Get_price(Data2(n).code)
                        If buf <> "" Then
                            Data2(n).zenjtsu = buf
                        Else
                            Data2(n).zenjtsu = 1
                        End If
                    End If
                    ' Writing the close into the current slot means every change and ratio below
                    ' sees a non-zero current price for this stock.
                    Data(n, time).price = Data2(n).zenjtsu
                End If
                '前日終値からの変化率計算
                If Zaraba = 1 Or Zaraba = 3 Or n = 0 Then
                    ' This block runs when Zaraba is 1 or 3, and always for slot 0. A zero price
                    ' at a window start also zeroes that start's volume, so the volume tests below
                    ' force the matching change rate to 0 instead of dividing by zero.
                    If Data(n, S1).price = 0 Then
                        Data2(n).changeS = 0
                        Data(n, S1).volume = 0
                    End If
                    If Data(n, M1).price = 0 Then
                        Data2(n).changeM = 0
                        Data(n, M1).volume = 0
                        ' Slot 0 with no price at the medium start has nothing more to compute, so
                        ' it leaves here.
                        If n = 0 Then GoTo Line100
                    End If
                    If n <> 0 And Data(n, L1).price = 0 Then
                        Data2(n).changeL = 0
                        Data(n, L1).volume = 0
                    End If
                    ' changeS is the percentage change since the short window start. For example,
                    ' 1010 now against 1000 at S1 gives (1010 - 1000) / 1000 * 100 = 1.0.
                    If Data(n, S1).volume = 0 Then
                        Data2(n).changeS = 0
                    Else
                        Data2(n).changeS = Data(n, time).price - Data(n, S1).price
                        Data2(n).changeS = Data2(n).changeS / Data(n, S1).price * 100
                    End If
                    'ストップ気配の継続秒数を記録する
                    If Abs(Data2(n).changeS) < 0.35 Then
                        ' zeroCnt counts consecutive calls with |changeS| below 0.35 while it is
                        ' non-negative. A negative value, set to -8 below, is cleared to 0 only
                        ' once |changeS| drops to 0.23 or less. Outside the band a negative value
                        ' matches none of the branches and is left unchanged.
                        If Data2(n).zeroCnt >= 0 Then
                            Data2(n).zeroCnt += 1
                        ElseIf Abs(Data2(n).changeS) <= 0.23 Then
                            Data2(n).zeroCnt = 0
                        End If
                    ElseIf Data2(n).zeroCnt >= 150 And Data2(n).zeroCnt <= 180 Then
                        ' And binds tighter than Or, so this reads (price > 0 and rising) or
                        ' (price < 0 and falling) against the previous call. With a count between
                        ' 150 and 180, a rise sets -8, a fall resets to 0, and an unchanged price
                        ' keeps counting.
                        If Data(n, time).price > 0 And Data(n, time).price > Data(n, time - 1).price Or
                            Data(n, time).price < 0 And Data(n, time).price < Data(n, time - 1).price Then
                            Data2(n).zeroCnt = -8
                        ElseIf Data(n, time).price > 0 And Data(n, time).price < Data(n, time - 1).price Or
                            Data(n, time).price < 0 And Data(n, time).price > Data(n, time - 1).price Then
                            Data2(n).zeroCnt = 0
                        Else
                            Data2(n).zeroCnt += 1
                        End If
                    ElseIf Data2(n).zeroCnt >= 60000 / Interval * 2 Then
                        Data2(n).zeroCnt = 150
                    ElseIf Data2(n).zeroCnt >= 0 Then
                        Data2(n).zeroCnt = 0
                    End If
                    ' For slot 0 the volume test is bypassed, so changeM is always computed from
                    ' the M1 price, which the earlier check guarantees is non-zero.
                    If n <> 0 And Data(n, M1).volume = 0 Then
                        Data2(n).changeM = 0
                    Else
                        Data2(n).changeM = Data(n, time).price - Data(n, M1).price
                        Data2(n).changeM = Data2(n).changeM / Data(n, M1).price * 100
                    End If
                    ' Slot 0 gets only the short and medium change rates. The long rate, order
                    ' book and every indicator apply to individual stocks only.
                    If n = 0 Then GoTo Line100
                    ' changeL uses the same volume guard as changeS, measured from the long window
                    ' start L1.
                    If n <> 0 And Data(n, L1).volume = 0 Then
                        Data2(n).changeL = 0
                    Else
                        Data2(n).changeL = Data(n, time).price - Data(n, L1).price
                        Data2(n).changeL = Data2(n).changeL / Data(n, L1).price * 100
                    End If
                End If
                '需給の値が取れるときは
                BidTotal = 0 : AskTotal = 0
                ' The eight levels on each side are summed. A zero total becomes 1 so the ratio
                ' below cannot divide by zero.
                For i = 0 To 7
                    BidTotal += Data2(n).ukehaiR(i)
                    AskTotal += Data2(n).kkehaiR(i)
                Next
                If AskTotal = 0 Then AskTotal = 1
                If BidTotal = 0 Then BidTotal = 1
                ' kehaiRate is signed. It is the second sum over the first when the second is at
                ' least as large, and minus the first over the second otherwise. Example: 3000
                ' against 1000 gives 3.0, 1000 against 4000 gives -4.0, and equal totals give 1.
                If AskTotal >= BidTotal Then
                    Data2(n).kehaiRate = AskTotal / BidTotal
                Else
                    Data2(n).kehaiRate = -BidTotal / AskTotal
                End If
                ' An overkehai of -1 turns the total ratio off (0). Otherwise the over and under
                ' amounts are added to the already non-zero totals and the same signed ratio rule
                ' is applied.
                If (Data2(n).overkehai = -1) Then
                    Data2(n).skehaiRate = 0
                Else
                    BidTotal += Data2(n).overkehai
                    AskTotal += Data2(n).underkehai
                    If AskTotal >= BidTotal Then
                        Data2(n).skehaiRate = AskTotal / BidTotal
                    Else
                        Data2(n).skehaiRate = -BidTotal / AskTotal
                    End If
                End If
                '買気配株数
                If Data2(n).firstTime = 0 Then '気配から時刻情報が取れない場合
                    ' kehairitu is the percentage gap of kkehai above a reference, or of ukehai
                    ' below it, and 0 otherwise. The reference is the previous close when
                    ' firstTime is 0 and the current price otherwise. Example: kkehai 1020 against
                    ' a reference of 1000 gives 2.0.
                    If Data2(n).kkehai > Data2(n).zenjtsu And Data2(n).zenjtsu <> 0 Then
                        Data2(n).kehairitu = (Data2(n).kkehai - Data2(n).zenjtsu) / Data2(n).zenjtsu * 100
                    ElseIf Data3(n).ukehai < Data2(n).zenjtsu Then
                        Data2(n).kehairitu = (Data2(n).ukehai - Data2(n).zenjtsu) / Data2(n).zenjtsu * 100
                    Else
                        Data2(n).kehairitu = 0
                    End If
                Else
                    If Data2(n).kkehai > Data(n, time).price Then
                        Data2(n).kehairitu = (Data2(n).kkehai - Data(n, time).price) / Data(n, time).price * 100
                    ElseIf Data3(n).ukehai < Data(n, time).price Then
                        Data2(n).kehairitu = (Data2(n).ukehai - Data(n, time).price) / Data(n, time).price * 100
                    Else
                        Data2(n).kehairitu = 0
                    End If
                End If

                'テクニカル指標
                If Zaraba = 0 Or Zaraba = 3 Then GoTo Line100
                'ボルンジャーバンド　スコア計算
                Const Days As Integer = 5
                ' Zaraba 0 or 3 stops here, so the score, stop, alarm and all indicator code below
                ' runs only for the other Zaraba values.
                Const Days2 As Integer = 10
                Dim sd_Data As Double
                Dim sd_Weight2 As Double
                ' With Interval = 3000, wPeriod = 100 and wPeriod2 = 200 calls, and the weight set
                ' below is 2 / 201, about 0.00995. The Integer assignment rounds the quotient.
                Dim wPeriod As Integer = 60000 / Interval * Days
                Dim wPeriod2 As Integer = 60000 / Interval * Days2
                sd_Data = Abs(Data2(n).changeS)
                sd_Weight2 = 2 / (wPeriod2 + 1)
                ' score is reset at time 0 or 1. Up to wPeriod calls it is the running mean of
                ' |changeS|: at time 2 it is (score * 1 + x) / 2. After that it becomes an
                ' exponential average that uses the longer period's weight.
                If time = 0 Or time = 1 Then
                    Data2(n).score = 0
                ElseIf time > wPeriod Then
                    Data2(n).score = sd_Data * (sd_Weight2) + (Data2(n).score) * (1 - sd_Weight2)
                Else
                    Data2(n).score = (Data2(n).score * (time - 1) + sd_Data) / time
                End If


                '**********  ストップ監視  **********
                Dim ss As Integer = PriceTick(Data(n, time).price) * StopH
                ' The stop thresholds sit StopH and StopL price ticks inside upBound and lowBound.
                ' Example: with tick 1, StopH 2 and upBound 1500 the trigger level is 1498, so a
                ' move from 1497 to 1498 fires once, on the crossing call.
                Dim sss As Integer = PriceTick(Data(n, time).price) * StopL
                ' The upper test requires a non-zero upBound. Both tests compare the previous and
                ' current call, so a price that stays past the level does not fire again.
                If Data(n, time - 1).price < Data2(n).upBound - ss And Data(n, time).price >= Data2(n).upBound - ss And Data2(n).upBound <> 0 Then
                    ' Stop signals post only when SendMail is 0 or above 16. firstsignal marks the
                    ' first one with ① and is shared with the STC signals further down.
                    If Data2(n).SendMail = 0 Or Data2(n).SendMail > 16 Then
                        Data2(n).signal = "ストップ高"
                        If Data2(n).firstsignal = False Then
                            Data2(n).signal = "①" & Data2(n).signal
                            Data2(n).firstsignal = True
                        End If
                        ListViewItemAdd(Data2(n).signal, "red", 3, n)
                        ListViewItemAdd(Data2(n).signal, "red", 4, n)
                        Data2(n).count = 45
                        JudgeSignalMail(n, Data2(n).signal)     '信号メール作成
                    End If
                ElseIf Data(n, time - 1).price > Data2(n).lowBound + sss And Data(n, time).price <= Data2(n).lowBound + sss Then
                    If Data2(n).SendMail = 0 Or Data2(n).SendMail > 16 Then
                        Data2(n).signal = "ストップ安"
                        If Data2(n).firstsignal = False Then
                            Data2(n).signal = "①" & Data2(n).signal
                            Data2(n).firstsignal = True
                        End If
                        ListViewItemAdd(Data2(n).signal, "blue", 3, n)
                        ListViewItemAdd(Data2(n).signal, "blue", 4, n)
                        Data2(n).count = 45
                        JudgeSignalMail(n, Data2(n).signal)     '信号メール作成
                    End If
                End If
                '**********  アラーム監視  **********
                If Data2(n).ALARMU <> 0 Then
                    ' An ALARMU above 3 is a price target. When the price reaches it, the value
                    ' becomes 3 and then acts as a countdown: this call and the next two each
                    ' subtract one and add a ♪↑ item. The sound, column 4 item, mail and write
                    ' happen only on the crossing call. `a` keeps the target for the messages.
                    If Data(n, time).price >= Data2(n).ALARMU Then
                        Dim a As Integer = Data2(n).ALARMU
                        If Data2(n).ALARMU > 3 Then
                            Data2(n).ALARMU = 3     'アラーム回数3回
                            SoundON = True
                            If My.Computer.FileSystem.FileExists(SoundFile) Then
                                My.Computer.Audio.Play(SoundFile)
                            End If
                            ListViewItemAdd(a & "以上", "green", 4, n)
                            If AlertNotify And AlertAddress <> "" Then
                                SignalMail(n, "株価 " & a & "以上", AlertAddress)
                            End If
                            If SignalWrite Then
                                SignalDataWrite(n, "株価 " & a & "以上")
                            End If
                        End If
                    End If
                    ' Once the countdown reaches 0 and chase is at least 1, both targets are
                    ' re-centred on the current price. Example: price 1000, tick 1 and chase 5
                    ' give ALARMU = 1005 and ALARMD = 995.
                    If Data2(n).ALARMU <= 3 Then
                        Data2(n).ALARMU -= 1
                        ListViewItemAdd("♪↑", "green", 3, n)
                        If Data2(n).ALARMU = 0 And Data2(n).chase >= 1 Then '追跡モードの場合次の目標値を設定
                            Data2(n).ALARMU = Data(n, time).price + PriceTick(Data(n, time).price) * Data2(n).chase
                            Data2(n).ALARMD = Data(n, time).price - PriceTick(Data(n, time).price) * Data2(n).chase
                        End If
                    End If
                End If
                ' The lower alarm mirrors the upper one with ALARMD and ♪↓. Its chase reset
                ' rewrites both targets too.
                If Data2(n).ALARMD <> 0 Then
                    If Data(n, time).price <= Data2(n).ALARMD Then
                        Dim a As Integer = Data2(n).ALARMD
                        If Data2(n).ALARMD > 3 Then
                            Data2(n).ALARMD = 3     'アラーム回数3回
                            SoundON = True
                            If My.Computer.FileSystem.FileExists(SoundFile) Then
                                My.Computer.Audio.Play(SoundFile)
                            End If
                            ListViewItemAdd(a & "以下", "green", 4, n)
                            If AlertNotify And AlertAddress <> "" Then
                                SignalMail(n, "株価 " & a & "以下", AlertAddress)   '信号メール作成
                            End If
                            If SignalWrite Then
                                SignalDataWrite(n, "株価 " & a & "以下")
                            End If
                        End If
                    End If
                    If Data2(n).ALARMD <= 3 Then
                        Data2(n).ALARMD -= 1
                        ListViewItemAdd("♪↓", "green", 3, n)
                        If Data2(n).ALARMD = 0 And Data2(n).chase >= 1 Then '追跡モードの場合次の目標値を設定
                            Data2(n).ALARMU = Data(n, time).price + PriceTick(Data(n, time).price) * Data2(n).chase
                            Data2(n).ALARMD = Data(n, time).price - PriceTick(Data(n, time).price) * Data2(n).chase
                        End If
                    End If
                End If
                ' SendMail falls by one per call down to 0. The signal branches treat 0 or above
                ' 16 as free to post to column 3.
                If Data2(n).SendMail <> 0 Then Data2(n).SendMail -= 1
                '********* ユーザー独自テクニカル指標の計算
                If StarOnly = True And Data2(n).mark = False Then
                    ' With StarOnly set, unmarked stocks get no indicator or rule checks, although
                    ' their change rates, ratios, stops and alarms above are still updated.
                    GoTo Line100
                End If

                ' The 1-minute MACD with 5, 12 and 9 periods follows. P1pPoin5 is calls per
                ' minute. With Interval = 3000 it is 20, P1pPoin_5 = 100, P1pPoin_12 = 240 and
                ' P1pPoin_11 = 220.
                Dim p1pEMA5 As Double = 0       '5平均
                Dim p1pEMA12 As Double = 0       '12平均
                Dim p1pEMAMACD As Double = 0    '5-12平均
                Dim pSum As Single = 0
                Dim p1MACDsig As Double = 0     'シグナル
                Dim P1pPoin5 As Integer = 60000 / Interval * 1
                Dim P1pPoin_5 As Integer = 60000 / Interval * 5
                Dim P1pPoin_12 As Integer = 60000 / Interval * 12
                Dim P1pPoin_11 As Integer = 60000 / Interval * 11
                'MACD_1分計算
                If time = P1pPoin_5 Then
                    ' At exactly 5 minutes (time 100 when P1pPoin5 = 20), the 5-period average is
                    ' seeded as the plain mean of the prices at 20, 40, 60, 80 and 100.
                    For i = P1pPoin5 To P1pPoin_5 Step P1pPoin5
                        pSum += Data(n, i).price
                    Next
                    p1pEMA5 = pSum / 5
                End If
                ' After the seed, each call builds an intra-minute EMA from the stored EMA5_1M
                ' with weight 2 / 6 and the current price. The stored value itself only moves on
                ' minute boundaries.
                If time > P1pPoin_5 Then
                    p1pEMA5 = Data2(n).EMA5_1M + (2 / (5 + 1)) * (Data(n, time).price - Data2(n).EMA5_1M)
                End If
                If time > P1pPoin_5 And time <= P1pPoin_12 And time Mod P1pPoin5 = 0 Then
                    Data2(n).EMA5_1M = p1pEMA5
                End If
                ' At exactly 12 minutes (time 240), the 12-period average is seeded from the 12
                ' one-minute prices 20 to 240. pSum starts at 0 again because its Dim with an
                ' initialiser runs on every pass.
                If time = P1pPoin_12 Then
                    For i = P1pPoin5 To P1pPoin_12 Step P1pPoin5
                        pSum += Data(n, i).price
                    Next
                    p1pEMA12 = pSum / 12
                End If
                ' MACD_1M is cleared on every call past 12 minutes, so it is non-zero only on a
                ' call where a crossing is detected below.
                If time > P1pPoin_12 Then
                    Data2(n).MACD_1M = 0
                    p1pEMA12 = Data2(n).EMA12_1M + (2 / (12 + 1)) * (Data(n, time).price - Data2(n).EMA12_1M)
                    p1pEMAMACD = p1pEMA5 - p1pEMA12     'MACD
                    ' The signal seed collects MACD values on the minute boundaries after 12
                    ' minutes, up to 21 minutes: with P1pPoin5 = 20 that is times 260 to 420,
                    ' which is 9 values.
                    If time Mod P1pPoin5 = 0 And time <= P1pPoin_12 + P1pPoin5 * 9 Then
                        Data2(n).EMAsig_1M = p1pEMA5 - p1pEMA12
                        Data2(n).sums_1M += Data2(n).EMAsig_1M
                    End If
                    If time > P1pPoin_12 + P1pPoin5 * 9 Then
                        ' One call after the collection window (time 421) the signal line starts
                        ' as the mean of those 9 values. After that it is an EMA with weight 2 /
                        ' 10.
                        If time = P1pPoin_12 + P1pPoin5 * 9 + 1 Then
                            Data2(n).EMAsig_1M = Data2(n).sums_1M / 9
                            p1MACDsig = Data2(n).EMAsig_1M
                        Else
                            p1MACDsig = Data2(n).EMAsig_1M + (2 / (9 + 1)) * (p1pEMAMACD - Data2(n).EMAsig_1M)
                        End If
                        ' A value is reported only when the sign of the stored histogram (stored
                        ' MACD minus stored signal) differs from the current histogram, so MACD_1M
                        ' holds the histogram on the call of a crossing.
                        If Data2(n).EMA5_1M - Data2(n).EMA12_1M - Data2(n).EMAsig_1M < 0 And
                           p1pEMAMACD - p1MACDsig > 0 Then
                            Data2(n).MACD_1M = (p1pEMAMACD - p1MACDsig) * 1
                        ElseIf Data2(n).EMA5_1M - Data2(n).EMA12_1M - Data2(n).EMAsig_1M > 0 And
                           p1pEMAMACD - p1MACDsig < 0 Then
                            Data2(n).MACD_1M = (p1pEMAMACD - p1MACDsig) * 1
                        End If
                    End If
                End If
                ' On minute boundaries the intra-minute values become the stored ones. Before the
                ' 12-minute and signal seeds exist, zeros are written here.
                If time Mod P1pPoin5 = 0 Then
                    Data2(n).EMA5_1M = p1pEMA5
                    Data2(n).EMA12_1M = p1pEMA12
                    Data2(n).EMAsig_1M = p1MACDsig
                End If
                'MACD_1分計算　(8,17,9)
                Dim p1pEMA8 As Double = 0
                ' A second 1-minute MACD with 8, 17 and 9 periods comes next. p1pPoin8 is 7
                ' minutes and p1pPoin81 is 8 minutes. Its result is reported through at1MACD2sig.
                Dim p1pEMA17 As Double = 0
                Dim p1pPoin8 As Integer = 60000 / Interval * 7
                Dim p1pPoin81 As Integer = 60000 / Interval * 8
                Dim p1pPoin_17 As Integer = 60000 / Interval * 17
                Dim at1MACD2sig As Single = 0     'シグナル
                Dim k As Integer
                ' When Price1Legs(n, 0) is below 26, the 8/17/9 averages are seeded from today's
                ' series at fixed times, as with 5/12/9. Otherwise they are seeded once from
                ' Price1Legs history and then updated on every call.
                If Price1Legs(n, 0) < 26 Then
                    ' At 8 minutes (time 160) the 8-period average is seeded from the prices at 20
                    ' to 160, and at 17 minutes (time 340) the 17-period one is seeded from 20 to
                    ' 340.
                    If time = p1pPoin81 Then
                        pSum = 0
                        For i = P1pPoin5 To p1pPoin81 Step P1pPoin5
                            pSum += Data(n, i).price
                        Next
                        p1pEMA8 = pSum / 8
                        Data2(n).EMA8_1M = pSum / 8
                    End If
                    If time > p1pPoin81 Then
                        p1pEMA8 = Data2(n).EMA8_1M + (2 / (8 + 1)) * (Data(n, time).price - Data2(n).EMA8_1M)
                    End If
                    If time > p1pPoin81 And time <= p1pPoin_17 And time Mod P1pPoin5 = 0 Then
                        Data2(n).EMA8_1M = p1pEMA8
                    End If
                    If time = p1pPoin_17 Then
                        pSum = 0
                        For i = P1pPoin5 To p1pPoin_17 Step P1pPoin5
                            pSum += Data(n, i).price
                        Next
                        p1pEMA17 = pSum / 17
                        Data2(n).EMA17_1M = pSum / 17
                    End If
                    If time > p1pPoin_17 Then
                        p1pEMA17 = Data2(n).EMA17_1M + (2 / (17 + 1)) * (Data(n, time).price - Data2(n).EMA17_1M)
                        p1pEMAMACD = p1pEMA8 - p1pEMA17     'MACD
                        ' Signal seed values are summed on the boundaries from 360 to 520 (9
                        ' values), and the signal starts at time 521 as their mean.
                        If time Mod P1pPoin5 = 0 And time <= p1pPoin_17 + P1pPoin5 * 9 Then
                            Data2(n).EMAsig_1Mp = p1pEMA8 - p1pEMA17
                            Data2(n).sums_1Mp += Data2(n).EMAsig_1Mp
                        End If
                        If time > p1pPoin_17 + P1pPoin5 * 9 Then
                            If time = p1pPoin_17 + P1pPoin5 * 9 + 1 Then
                                Data2(n).EMAsig_1Mp = Data2(n).sums_1Mp / 9
                                p1MACDsig = Data2(n).EMAsig_1Mp
                            Else
                                p1MACDsig = Data2(n).EMAsig_1Mp + (2 / (9 + 1)) * (p1pEMAMACD - Data2(n).EMAsig_1Mp)
                            End If
                            ' at1MACD2sig takes the histogram only when its sign has flipped
                            ' against the stored one. Unlike MACD_1M it is not written back to
                            ' Data2.
                            If Data2(n).EMA8_1M - Data2(n).EMA17_1M - Data2(n).EMAsig_1Mp < 0 And
                           p1pEMAMACD - p1MACDsig > 0 Then
                                at1MACD2sig = (p1pEMAMACD - p1MACDsig) * 1
                            ElseIf Data2(n).EMA8_1M - Data2(n).EMA17_1M - Data2(n).EMAsig_1Mp > 0 And
                           p1pEMAMACD - p1MACDsig < 0 Then
                                at1MACD2sig = (p1pEMAMACD - p1MACDsig) * 1
                            End If
                        End If
                    End If
                    If time Mod P1pPoin5 = 0 Then
                        Data2(n).EMA8_1M = p1pEMA8
                        Data2(n).EMA17_1M = p1pEMA17
                        Data2(n).EMAsig_1Mp = p1MACDsig
                    End If
                ElseIf Data2(n).EMA8_1M = 0 Then       'まだ未計算
                    ' The history seed runs when EMA8_1M is still zero. k runs from 0 to 25
                    ' minutes in one-minute steps, 26 samples, and S1 = 501 - k (with P1pPoin5 =
                    ' 20) walks Price1Legs from index 501 down to 1. The 8-average is seeded on
                    ' the 8th sample (k = 140) and the 17-average on the 17th (k = 320). MACD
                    ' values from k = 340 to 500 (9 of them) build the signal.
                    Dim SSp1 As Single = 0
                    pSum = 0
                    For k = 0 To p1pPoin_17 + P1pPoin5 * 8 Step P1pPoin5
                        S1 = p1pPoin_17 + P1pPoin5 * 8 + 1 - k
                        pSum += Price1Legs(n, S1)
                        If k = P1pPoin5 * 7 Then
                            p1pEMA8 = pSum / 8
                            Data2(n).EMA8_1M = pSum / 8
                        End If
                        If k > P1pPoin5 * 7 Then
                            p1pEMA8 = Data2(n).EMA8_1M + (2 / (8 + 1)) * (Price1Legs(n, S1) - Data2(n).EMA8_1M)
                        End If
                        If k = P1pPoin5 * 16 Then
                            p1pEMA17 = pSum / 17
                            Data2(n).EMA17_1M = pSum / 17
                        End If
                        If k > P1pPoin5 * 16 Then
                            p1pEMA17 = Data2(n).EMA17_1M + (2 / (17 + 1)) * (Price1Legs(n, S1) - Data2(n).EMA17_1M)
                            ' k always moves in one-minute steps, so both Mod tests in this loop
                            ' are true on every iteration.
                            If k Mod P1pPoin5 = 0 Then
                                Data2(n).EMAsig_1Mp = p1pEMA8 - p1pEMA17
                                SSp1 += Data2(n).EMAsig_1Mp
                            End If
                        End If
                        If k Mod P1pPoin5 = 0 Then
                            Data2(n).EMA8_1M = p1pEMA8
                            Data2(n).EMA17_1M = p1pEMA17
                        End If
                    Next
                    Data2(n).EMAsig_1Mp = SSp1 / 9
                    p1MACDsig = Data2(n).EMAsig_1Mp
                Else
                    ' Once seeded from history, every call updates the EMAs with the current
                    ' price, reports a histogram sign flip in at1MACD2sig, and stores the averages
                    ' on minute boundaries.
                    at1MACD2sig = 0
                    p1pEMA8 = Data2(n).EMA8_1M + (2 / (8 + 1)) * (Data(n, time).price - Data2(n).EMA8_1M)
                    p1pEMA17 = Data2(n).EMA17_1M + (2 / (17 + 1)) * (Data(n, time).price - Data2(n).EMA17_1M)
                    p1pEMAMACD = p1pEMA8 - p1pEMA17
                    p1MACDsig = Data2(n).EMAsig_1Mp + (2 / (9 + 1)) * (p1pEMAMACD - Data2(n).EMAsig_1Mp)
                    If Data2(n).EMA8_1M - Data2(n).EMA17_1M - Data2(n).EMAsig_1Mp < 0 And
                           p1pEMAMACD - p1MACDsig > 0 Then
                        at1MACD2sig = (p1pEMAMACD - p1MACDsig) * 1
                    ElseIf Data2(n).EMA8_1M - Data2(n).EMA17_1M - Data2(n).EMAsig_1Mp > 0 And
                           p1pEMAMACD - p1MACDsig < 0 Then
                        at1MACD2sig = (p1pEMAMACD - p1MACDsig) * 1
                    End If
                    If time Mod P1pPoin5 = 0 Then
                        Data2(n).EMA8_1M = p1pEMA8
                        Data2(n).EMA17_1M = p1pEMA17
                        Data2(n).EMAsig_1Mp = p1MACDsig
                    End If
                End If
                'MACD_5分計算　(8,17,9)
                Dim at5MACD2sig As Single = 0     'シグナル
                ' The 5-minute MACD with 8, 17 and 9 periods uses samples 5 minutes (P1pPoin_5
                ' calls) apart. Below 130 in Price1Legs(n, 0) it is seeded from today's series.
                ' Otherwise it is seeded from history once and then updated per call.
                If Price1Legs(n, 0) < 130 Then
                    ' With P1pPoin5 = 20 the 8-average is seeded at time 701 from prices 1, 101,
                    ' …, 701 (8 samples), and the 17-average at time 1601 from 1, 101, …, 1601 (17
                    ' samples).
                    If time = p1pPoin8 * 5 + 1 Then
                        pSum = 0
                        For i = 1 To p1pPoin8 * 5 + 1 Step P1pPoin_5
                            pSum += Data(n, i).price
                        Next
                        p1pEMA8 = pSum / 8
                        Data2(n).EMA8_5M = pSum / 8
                    End If
                    If time > p1pPoin8 * 5 + 1 Then
                        p1pEMA8 = Data2(n).EMA8_5M + (2 / (8 + 1)) * (Data(n, time).price - Data2(n).EMA8_5M)
                    End If
                    If time = P1pPoin5 * 16 * 5 + 1 Then
                        pSum = 0
                        For i = 1 To P1pPoin5 * 16 * 5 + 1 Step P1pPoin_5
                            pSum += Data(n, i).price
                        Next
                        p1pEMA17 = pSum / 17
                        Data2(n).EMA17_5M = pSum / 17
                    End If
                    If time > P1pPoin5 * 16 * 5 + 1 Then
                        p1pEMA17 = Data2(n).EMA17_5M + (2 / (17 + 1)) * (Data(n, time).price - Data2(n).EMA17_5M)
                        p1pEMAMACD = p1pEMA8 - p1pEMA17     'MACD
                        ' Signal seed values are summed on the 5-minute boundaries from 1700 to
                        ' 2500 (9 values). The signal starts at time 2501, and MACD_5M then holds
                        ' the histogram on every call.
                        If time Mod P1pPoin_5 = 0 And time <= p1pPoin_17 * 5 + P1pPoin5 * 8 * 5 Then
                            Data2(n).EMAsig_5M = p1pEMA8 - p1pEMA17
                            Data2(n).sums_5M += Data2(n).EMAsig_5M
                        End If
                        If time > p1pPoin_17 * 5 + P1pPoin5 * 8 * 5 Then
                            If time = p1pPoin_17 * 5 + P1pPoin5 * 8 * 5 + 1 Then
                                Data2(n).EMAsig_5M = Data2(n).sums_5M / 9
                                p1MACDsig = Data2(n).EMAsig_5M
                            Else
                                p1MACDsig = Data2(n).EMAsig_5M + (2 / (9 + 1)) * (p1pEMAMACD - Data2(n).EMAsig_5M)
                            End If
                            If Data2(n).EMA8_5M - Data2(n).EMA17_5M - Data2(n).EMAsig_5M < 0 And
                               p1pEMAMACD - p1MACDsig > 0 Then
                                at5MACD2sig = (p1pEMAMACD - p1MACDsig) * 1
                            ElseIf Data2(n).EMA8_5M - Data2(n).EMA17_5M - Data2(n).EMAsig_5M > 0 And
                               p1pEMAMACD - p1MACDsig < 0 Then
                                at5MACD2sig = (p1pEMAMACD - p1MACDsig) * 1
                            End If
                            Data2(n).MACD_5M = p1pEMAMACD - p1MACDsig
                        End If
                    End If
                    If time Mod P1pPoin_5 = 0 Then
                        Data2(n).EMA8_5M = p1pEMA8
                        Data2(n).EMA17_5M = p1pEMA17
                        Data2(n).EMAsig_5M = p1MACDsig
                    End If
                ElseIf Data2(n).EMA8_5M = 0 Then       'まだ未計算
                    ' The history seed walks k5 from 0 to 2500 in steps of 100 (26 samples), with
                    ' S1 = 2501 - k5. The 8-average is seeded at k5 = 700, the 17-average at k5 =
                    ' 1600, and the signal is built from the 9 MACD values at 1700 to 2500.
                    Dim SSp5 As Single = 0
                    Dim k5 As Integer
                    pSum = 0
                    For k5 = 0 To p1pPoin_17 * 5 + p1pPoin81 * 5 Step P1pPoin_5
                        S1 = p1pPoin_17 * 5 + p1pPoin81 * 5 + 1 - k5
                        pSum += Price1Legs(n, S1)
                        If k5 = P1pPoin5 * 7 * 5 Then
                            p1pEMA8 = pSum / 8
                            Data2(n).EMA8_5M = pSum / 8
                        End If
                        If k5 > P1pPoin5 * 7 * 5 Then
                            p1pEMA8 = Data2(n).EMA8_5M + (2 / (8 + 1)) * (Price1Legs(n, S1) - Data2(n).EMA8_5M)
                        End If
                        If k5 = P1pPoin5 * 16 * 5 Then
                            p1pEMA17 = pSum / 17
                            Data2(n).EMA17_5M = pSum / 17
                        End If
                        If k5 > P1pPoin5 * 16 * 5 Then
                            p1pEMA17 = Data2(n).EMA17_5M + (2 / (17 + 1)) * (Price1Legs(n, S1) - Data2(n).EMA17_5M)
                            If k5 Mod P1pPoin_5 = 0 Then
                                Data2(n).EMAsig_5M = p1pEMA8 - p1pEMA17
                                SSp5 += Data2(n).EMAsig_5M
                            End If
                        End If
                        If k5 Mod P1pPoin_5 = 0 Then
                            Data2(n).EMA8_5M = p1pEMA8
                            Data2(n).EMA17_5M = p1pEMA17
                        End If
                    Next
                    Data2(n).EMAsig_5M = SSp5 / 9
                    p1MACDsig = Data2(n).EMAsig_5M
                Else
                    ' The per-call update mirrors the 1-minute version but also stores the full
                    ' histogram in MACD_5M, while at5MACD2sig carries it only on a sign flip.
                    at5MACD2sig = 0
                    p1pEMA8 = Data2(n).EMA8_5M + (2 / (8 + 1)) * (Data(n, time).price - Data2(n).EMA8_5M)
                    p1pEMA17 = Data2(n).EMA17_5M + (2 / (17 + 1)) * (Data(n, time).price - Data2(n).EMA17_5M)
                    p1pEMAMACD = p1pEMA8 - p1pEMA17
                    p1MACDsig = Data2(n).EMAsig_5M + (2 / (9 + 1)) * (p1pEMAMACD - Data2(n).EMAsig_5M)
                    If Data2(n).EMA8_5M - Data2(n).EMA17_5M - Data2(n).EMAsig_5M < 0 And
                       p1pEMAMACD - p1MACDsig > 0 Then
                        at5MACD2sig = (p1pEMAMACD - p1MACDsig) * 1
                    ElseIf Data2(n).EMA8_5M - Data2(n).EMA17_5M - Data2(n).EMAsig_5M > 0 And
                       p1pEMAMACD - p1MACDsig < 0 Then
                        at5MACD2sig = (p1pEMAMACD - p1MACDsig) * 1
                    End If
                    Data2(n).MACD_5M = p1pEMAMACD - p1MACDsig
                    If time Mod P1pPoin_5 = 0 Then
                        Data2(n).EMA8_5M = p1pEMA8
                        Data2(n).EMA17_5M = p1pEMA17
                        Data2(n).EMAsig_5M = p1MACDsig
                    End If
                End If
                ' MACD_15分(12,26,9)
                Dim p15pPoin As Integer = 60000 / Interval * 15
                ' The 15-minute MACD with 12, 26 and 9 periods uses p15pPoin (300 calls when
                ' Interval = 3000). It is computed only when Price1Legs(n, 0) exceeds 520. act is
                ' an index offset that is added to every history index below.
                Dim at15MACDsig As Single = 0     'シグナル
                Dim ab15mTest As Single = 0
                Dim act As Integer = 16
                If Price1Legs(n, 0) > 520 Then
                    ' The history seed runs while EMA8_15M is zero. It takes 35 samples (legs 0 to
                    ' 34), reading Price1Legs at p15pPoin * 34 + act - leg * p15pPoin, from the
                    ' highest index down. The 12-average is seeded at leg 11 and the 26-average at
                    ' leg 25, and the signal is the mean of the 9 MACD values from legs 26 to 34.
                    If Data2(n).EMA8_15M = 0 Then
                        Dim SSp15 As Single = 0
                        Dim leg As Integer
                        pSum = 0
                        For leg = 0 To 34
                            ' This is a text comparison of NowTime. When it holds, legs 0 to 23
                            ' use act = -194 and the remaining legs use 16. Otherwise act stays 16
                            ' for every leg.
                            If NowTime < "09:00:5" Or NowTime > "15:00:00" Then
                                If leg <= 23 Then
                                    act = -194
                                Else
                                    act = 16
                                End If
                            End If
                            S1 = p15pPoin * 34 + act - leg * p15pPoin
                            pSum += Price1Legs(n, S1)
                            If leg = 11 Then      '12回で平均値
                                p1pEMA8 = pSum / 12
                                Data2(n).EMA8_15M = p1pEMA8
                            End If
                            If leg > 11 Then
                                p1pEMA8 = Data2(n).EMA8_15M + (2 / (12 + 1)) * (Price1Legs(n, S1) - Data2(n).EMA8_15M)
                            End If
                            If leg = 25 Then      '26回で平均値
                                p1pEMA17 = pSum / 26
                                Data2(n).EMA17_15M = p1pEMA17
                            End If
                            If leg > 25 Then
                                p1pEMA17 = Data2(n).EMA17_15M + (2 / (26 + 1)) * (Price1Legs(n, S1) - Data2(n).EMA17_15M)
                                Data2(n).EMAsig_15M = p1pEMA8 - p1pEMA17
                                SSp15 += Data2(n).EMAsig_15M
                            End If
                            ' Both averages are stored after every leg, so zeros are written until
                            ' their seeds at legs 11 and 25.
                            Data2(n).EMA8_15M = p1pEMA8
                            Data2(n).EMA17_15M = p1pEMA17
                        Next
                        p1pEMAMACD = p1pEMA8 - p1pEMA17
                        Data2(n).EMAsig_15M = SSp15 / 9
                        p1MACDsig = Data2(n).EMAsig_15M
                    Else
                        ' After seeding, each call applies weights 2 / 13, 2 / 27 and 2 / 10.
                        ' at15MACDsig reports a histogram sign flip, and MACD_15M always holds the
                        ' histogram.
                        p1pEMA8 = Data2(n).EMA8_15M + (2 / (12 + 1)) * (Data(n, time).price - Data2(n).EMA8_15M)
                        p1pEMA17 = Data2(n).EMA17_15M + (2 / (26 + 1)) * (Data(n, time).price - Data2(n).EMA17_15M)
                        p1pEMAMACD = p1pEMA8 - p1pEMA17     'MACD
                        p1MACDsig = Data2(n).EMAsig_15M + (2 / (9 + 1)) * (p1pEMAMACD - Data2(n).EMAsig_15M)
                        If Data2(n).EMA8_15M - Data2(n).EMA17_15M - Data2(n).EMAsig_15M < 0 And
                           p1pEMAMACD - p1MACDsig > 0 Then
                            at15MACDsig = (p1pEMAMACD - p1MACDsig) * 1
                        ElseIf Data2(n).EMA8_15M - Data2(n).EMA17_15M - Data2(n).EMAsig_15M > 0 And
                           p1pEMAMACD - p1MACDsig < 0 Then
                            at15MACDsig = (p1pEMAMACD - p1MACDsig) * 1
                        End If
                        Data2(n).MACD_15M = p1pEMAMACD - p1MACDsig 'MACD
                        ' ab15mTest keeps the current MACD value only when its sign is opposite to
                        ' the stored MACD, so it is non-zero only on a zero-line crossing.
                        ab15mTest = Data2(n).EMA8_15M - Data2(n).EMA17_15M
                        If ab15mTest < 0 And
                            p1pEMAMACD > 0 Then
                            ab15mTest = p1pEMAMACD
                        ElseIf ab15mTest > 0 And
                            p1pEMAMACD < 0 Then
                            ab15mTest = p1pEMAMACD
                        Else
                            ab15mTest = 0
                        End If
                        ' The stored 15-minute values normally move only on 15-minute boundaries.
                        If time Mod p15pPoin = 0 Then
                            Data2(n).EMA8_15M = p1pEMA8
                            Data2(n).EMA17_15M = p1pEMA17
                            Data2(n).EMAsig_15M = p1MACDsig
                        End If
                        ' This is also a text comparison: it matches 11:30:04 to 11:30:07, the last
                        ' calls of the morning session. During that time the averages are stored on
                        ' every call instead of only on 15-minute boundaries.
                        If NowTime >= "11:30:04" And NowTime <= "11:30:07" Then
                            Data2(n).EMA8_15M = p1pEMA8
                            Data2(n).EMA17_15M = p1pEMA17
                            Data2(n).EMAsig_15M = p1MACDsig
                        End If
                    End If
                End If
                '1分足=3秒足*20より毎分1件　1件目10分移動平均線
                Dim MA1 As Double = 0
                ' MA1 averages MA1Hon prices spaced one minute apart, going back from `time`. An
                ' index that reaches 0 maps to Price1Legs(n, 1), and a negative index -k maps to
                ' Price1Legs(n, k + 1). Example: time 30 with P1pPoin5 = 20 reads Data at 30 and
                ' 10, then Price1Legs at 11, 31, and so on.
                Dim MA1hikisaki As Double = 0       '10引く値/10最後の値
                Dim MA1hikisaki2 As Double = 0      '10引く値/10途中、最後前の値
                Dim MA1ss As Single = 0             '比較用
                For i = 0 To P1pPoin5 * (MA1Hon - 1) Step P1pPoin5
                    S1 = time - i
                    If S1 > 0 Then
                        MA1ss += Data(n, S1).price
                    Else
                        If S1 = 0 Then
                            If Price1Legs(n, 1) = 0 Then
                                ' Any zero history value abandons the average, leaving MA1 and
                                ' both deviations at 0.
                                GoTo Line1000
                            End If
                            MA1ss += Price1Legs(n, 1)
                        Else
                            S1 = Abs(S1) + 1
                            If Price1Legs(n, S1) = 0 Then
                                GoTo Line1000
                            End If
                            MA1ss += Price1Legs(n, S1)
                        End If
                    End If
                Next
                MA1 = MA1ss / MA1Hon
                ' The deviations are the percentage distance of the previous and current price
                ' from MA1.
                MA1hikisaki2 = (Data(n, time - 1).price - MA1) / MA1 * 100
                MA1hikisaki = (Data(n, time).price - MA1) / MA1 * 100
                ' The current deviation is kept only when the two deviations differ in sign or one
                ' is zero, i.e. on a cross of the average. Example: MA1 1000, previous 998 (-0.2
                ' %) and current 1003 (+0.3 %) keeps 0.3.
                If MA1hikisaki2 > 0 And MA1hikisaki > 0 Then
                    MA1hikisaki = 0
                ElseIf MA1hikisaki2 < 0 And MA1hikisaki < 0 Then
                    MA1hikisaki = 0
                End If
Line1000:
                '5分足
                '1件目60分移動平均線
                Dim MA5A As Double = 0
                ' MA5A is the same kind of average over MA5AHon prices spaced 5 minutes apart,
                ' with the same history mapping and zero cut-off. Its deviations are not zeroed
                ' yet, because the KaiBesu test below needs the raw values.
                Dim MA5hikisaki As Double = 0      '5引く値/5最後の値
                Dim MA5hikisaki2 As Double = 0     '5引く値/5途中、最後前の値
                Dim MA5ss As Single = 0        '比較用
                For i = 0 To P1pPoin_5 * (MA5AHon - 1) Step P1pPoin_5
                    S1 = time - i
                    If S1 > 0 Then
                        MA5ss += Data(n, S1).price
                    Else
                        If S1 = 0 Then
                            If Price1Legs(n, 1) = 0 Then GoTo Line2000
                            MA5ss += Price1Legs(n, 1)
                        Else
                            S1 = Abs(S1) + 1
                            If Price1Legs(n, S1) = 0 Then
                                GoTo Line2000
                            End If
                            MA5ss += Price1Legs(n, S1)
                        End If
                    End If
                Next
                MA5A = MA5ss / MA5AHon
                MA5hikisaki2 = (Data(n, time - 1).price - MA5A) / MA5A * 100
                MA5hikisaki = (Data(n, time).price - MA5A) / MA5A * 100
Line2000:
                '2件目180分移動平均線
                Dim MA5B As Double = 0
                ' MA5B is the same with MA5BHon samples. It jumps to Line3000 on a zero history
                ' value.
                Dim MA5Bhikisaki As Double = 0      '10引く値/10最後の値
                Dim MA5Bhikisaki2 As Double = 0     '10引く値/10途中、最後前の値
                MA5ss = 0        '比較用
                For i = 0 To P1pPoin_5 * (MA5BHon - 1) Step P1pPoin_5
                    S1 = time - i
                    If S1 > 0 Then
                        MA5ss += Data(n, S1).price
                    Else
                        If S1 = 0 Then
                            If Price1Legs(n, 1) = 0 Then
                                GoTo Line3000
                            End If
                            MA5ss += Price1Legs(n, 1)
                        Else
                            S1 = Abs(S1) + 1
                            If Price1Legs(n, S1) = 0 Then
                                GoTo Line3000
                            End If
                            MA5ss += Price1Legs(n, S1)
                        End If
                    End If
                Next
                MA5B = MA5ss / MA5BHon
                MA5Bhikisaki2 = (Data(n, time - 1).price - MA5B) / MA5B * 100
                MA5Bhikisaki = (Data(n, time).price - MA5B) / MA5B * 100
Line3000:
                Dim KaiBesu As Single = 0
                ' KaiBesu compares the raw deviations stored on the previous call with the current
                ' ones. If one average's deviation was below the other's and is now above it, or
                ' the reverse, KaiBesu becomes (B deviation - A deviation) * 100. Example: stored
                ' -0.5 and -0.2, now 0.3 and 0.1, gives (0.1 - 0.3) * 100 = -20.
                If MA5A > 0 And MA5B > 0 Then
                    '買いシグナル(上昇トレンドに変わりかけ）
                    If Data2(n).MA5rate < Data2(n).MA5rateB And MA5hikisaki > MA5Bhikisaki Then
                        KaiBesu = (MA5Bhikisaki - MA5hikisaki) * 100
                    End If
                    '売りシグナル(下降トレンドに変わりかけ）
                    If Data2(n).MA5rate > Data2(n).MA5rateB And MA5hikisaki < MA5Bhikisaki Then
                        KaiBesu = (MA5Bhikisaki - MA5hikisaki) * 100
                    End If
                End If
                ' The raw deviations are stored before the crossing filter below, so the next call
                ' compares unfiltered values. When an average was abandoned, 0 is stored.
                Data2(n).MA5rate = MA5hikisaki
                Data2(n).MA5rateB = MA5Bhikisaki
                ' MA5hikisaki and MA5Bhikisaki then get the same crossing filter as MA1: the
                ' current deviation is kept only when it changes sign against the previous price's
                ' deviation.
                If MA5hikisaki2 > 0 And MA5hikisaki > 0 Then
                    MA5hikisaki = 0
                ElseIf MA5hikisaki2 < 0 And MA5hikisaki < 0 Then
                    MA5hikisaki = 0
                End If
                If MA5Bhikisaki2 > 0 And MA5Bhikisaki > 0 Then
                    MA5Bhikisaki = 0
                ElseIf MA5Bhikisaki2 < 0 And MA5Bhikisaki < 0 Then
                    MA5Bhikisaki = 0
                End If
                '********************************************************************
                Dim AtP5second As Double = 0
                ' The 12- and 24-sample averages spaced 5 minutes apart come next. With P1pPoin5 =
                ' 20, P1pPoin_11 * 5 = 1100 and P1pPoin_12 * 5 = 1200. AtP5base and AtP5base2 are
                ' Integer, so the partial sums are rounded when assigned.
                Dim AtP5second3 As Double = 0
                Dim AtP5secondb As Double = 0
                Dim AtP5base As Integer = 0
                Dim AtP5base2 As Integer = 0
                Dim AtP5second_63 As Double = 0
                Dim AtP5second_645 As Double = 0
                Dim AtP5second_64 As Double = 0
                Dim AtP5second_631 As Double = 0
                Dim AtP5second_6321 As Single = 0
                Dim LS As Integer = 0
                Dim ParT12 As Integer = 60000 / Interval * 23
                Dim ParT13 As Integer = 60000 / Interval * 24
                Dim AtP15second As Double = 0
                Dim AtP15second3 As Double = 0
                Dim AtP15secondb As Double = 0
                Dim AtP15second_63 As Double = 0
                Dim AtP15base As Integer = 0
                Dim AtP15second_64 As Double = 0
                Dim ts As Single = 0
                ' Without TakedaMode only today's series is used, so nothing is produced until
                ' `time` covers the needed span.
                If TakedaMode = False Then
                    ' From time 1100, ts is the sum of the 12 prices at offsets 0, 100, …, 1100.
                    ' AtP5second is their mean, and AtP5second3 is the current deviation from it,
                    ' kept only on a crossing.
                    If time >= P1pPoin_11 * 5 Then
                        For i = 0 To P1pPoin_11 * 5 Step P1pPoin5 * 5
                            ts += Data(n, time - i).price
                        Next
                        '12分足移動平均
                        AtP5second = ts / 12        '水色平均線
                        '12分足確定足
                        AtP5secondb = (Data(n, time - 1).price - AtP5second) / AtP5second * 100
                        '12分足今の足
                        AtP5second3 = (Data(n, time).price - AtP5second) / AtP5second * 100
                        If AtP5secondb > 0 And AtP5second3 > 0 Then
                            AtP5second3 = 0
                        ElseIf AtP5secondb < 0 And AtP5second3 < 0 Then
                            AtP5second3 = 0
                        End If
                    End If
                    If time >= P1pPoin_12 * 5 Then
                        ' AtP5base is the sum of the 11 older samples. Adding the sample 12 steps
                        ' back gives the average one 5-minute step earlier. AtP5second_64 is the
                        ' percentage change of the average from that step to now.
                        AtP5base = ts - Data(n, time).price
                        i = P1pPoin_12 * 5
                        AtP5second_63 = (Data(n, time - i).price + AtP5base) / 12
                        AtP5second_64 = AtP5second - AtP5second_63
                        AtP5second_64 = AtP5second_64 / AtP5second_63 * 100
                        ' After time 1301, AtP5second_645 is the average two steps earlier, built
                        ' from the 10 middle samples plus the samples 12 and 13 steps back.
                        ' AtP5second_631 is the previous step's slope, and AtP5second_6321 carries
                        ' the current slope only when it has the opposite sign, i.e. when the
                        ' average turns.
                        If time > P1pPoin_12 * 5 + P1pPoin5 * 5 + 1 Then
                            AtP5base2 = AtP5base - Data(n, time - P1pPoin5 * 5).price
                            Dim i7 As Integer = P1pPoin_11 * 5 + P1pPoin5 * 10
                            AtP5second_645 = (Data(n, time - i7).price + Data(n, time - i).price + AtP5base2) / 12
                            AtP5second_631 = AtP5second_63 - AtP5second_645
                            AtP5second_631 = AtP5second_631 / AtP5second_645 * 100
                            If AtP5second_631 < 0 And AtP5second_64 > 0 Then
                                AtP5second_6321 = AtP5second_64
                            ElseIf AtP5second_631 > 0 And AtP5second_64 < 0 Then
                                AtP5second_6321 = AtP5second_64
                            Else
                                AtP5second_6321 = 0
                            End If
                        End If
                    End If
                    ' On a call where the price crosses the 12-average and the slope is non-zero,
                    ' the reported deviation is replaced by the slope.
                    If AtP5second3 <> 0 And AtP5second_64 <> 0 Then
                        AtP5second3 = AtP5second_64
                    End If
                Else
                    ' In TakedaMode, 24 samples 5 minutes apart are summed, and indices at or
                    ' below 0 read Price5Legs(n, |S1|) with no +1 offset. LS captures the sum
                    ' after the 12th sample, so one pass yields both the 12- and the 24-sample
                    ' totals.
                    Dim price5 As Single
                    For i = 0 To ParT12 * 5 Step P1pPoin5 * 5
                        S1 = time - i
                        If S1 > 0 Then
                            ts += Data(n, S1).price
                        Else
                            S1 = Abs(S1)
                            ts += Price5Legs(n, S1)
                        End If
                        If i = P1pPoin_11 * 5 Then
                            LS = ts
                        End If
                    Next
                    ' The 12-sample deviation, slope and turn values are computed as in the other
                    ' mode, but every earlier sample can come from Price5Legs, so they are
                    ' produced from the first call on.
                    AtP5second = LS / 12        '水色平均線
                    AtP5secondb = (Data(n, time - 1).price - AtP5second) / AtP5second * 100
                    AtP5second3 = (Data(n, time).price - AtP5second) / AtP5second * 100
                    If AtP5secondb > 0 And AtP5second3 > 0 Then
                        AtP5second3 = 0
                    ElseIf AtP5secondb < 0 And AtP5second3 < 0 Then
                        AtP5second3 = 0
                    End If
                    AtP5base = LS - Data(n, time).price
                    S1 = time - P1pPoin_12 * 5
                    If S1 > 0 Then
                        AtP5second_63 = (Data(n, S1).price + AtP5base) / 12
                        price5 = Data(n, S1).price
                    Else
                        S1 = Abs(S1)
                        AtP5second_63 = (Price5Legs(n, S1) + AtP5base) / 12
                        price5 = Price5Legs(n, S1)
                    End If
                    AtP5second_64 = AtP5second - AtP5second_63
                    AtP5second_64 = AtP5second_64 / AtP5second_63 * 100
                    S1 = time - P1pPoin5 * 5
                    If S1 > 0 Then
                        AtP5base2 = AtP5base - Data(n, S1).price
                    Else
                        S1 = Abs(S1)
                        AtP5base2 = AtP5base - Price5Legs(n, S1)
                    End If
                    S1 = time - (P1pPoin_11 * 5 + P1pPoin5 * 10)
                    If S1 > 0 Then
                        AtP5second_645 = (Data(n, S1).price + price5 + AtP5base2) / 12
                    Else
                        S1 = Abs(S1)
                        AtP5second_645 = (Price5Legs(n, S1) + price5 + AtP5base2) / 12
                    End If
                    AtP5second_631 = AtP5second_63 - AtP5second_645
                    AtP5second_631 = AtP5second_631 / AtP5second_645 * 100
                    If AtP5second_631 < 0 And AtP5second_64 > 0 Then
                        AtP5second_6321 = AtP5second_64
                    ElseIf AtP5second_631 > 0 And AtP5second_64 < 0 Then
                        AtP5second_6321 = AtP5second_64
                    Else
                        AtP5second_6321 = 0
                    End If
                    ' AtP15second is the 24-sample average. AtP15second3 is its crossing-filtered
                    ' deviation, and AtP15second_64 is its slope against the window one step
                    ' earlier, which reads the sample 24 steps back.
                    AtP15second = ts / 24
                    AtP15secondb = (Data(n, time - 1).price - AtP15second) / AtP15second * 100
                    AtP15second3 = (Data(n, time).price - AtP15second) / AtP15second * 100
                    If AtP15secondb > 0 And AtP15second3 > 0 Then
                        AtP15second3 = 0
                    ElseIf AtP15secondb < 0 And AtP15second3 < 0 Then
                        AtP15second3 = 0
                    End If
                    AtP15base = ts - Data(n, time).price
                    S1 = time - ParT13 * 5
                    If S1 > 0 Then
                        AtP15second_63 = (Data(n, S1).price + AtP15base) / 24
                    Else
                        S1 = Abs(S1)
                        AtP15second_63 = (Price5Legs(n, S1) + AtP15base) / 24
                    End If
                    AtP15second_64 = AtP15second - AtP15second_63
                    AtP15second_64 = AtP15second_64 / AtP15second_63 * 100
                End If
                '高値安値の位置
                Dim Stoch1 As Double = 0
                ' A stochastic built from overlapping windows follows. It needs 30 minutes of
                ' calls (600 with P1pPoin5 = 20). Each window covers every index across 24
                ' minutes, and successive windows start 3 minutes apart.
                Dim Stoch3 As Double = 0
                Dim Stoch2 As Double = 0
                Dim StochSig As Double = 0
                Dim StochAve As Double = 0
                If time >= P1pPoin5 * 10 * 3 Then
                    Dim HighV As Integer = Data(n, time).price
                    Dim LowV As Integer = Data(n, time).price
                    ' Window 1 spans offsets 0 to 24 minutes. Diff1 is the current price minus its
                    ' low and Range1 is its high minus its low. Windows 2 and 3 do the same from
                    ' the prices 3 and 6 minutes back.
                    For i = 0 To 8 * P1pPoin5 * 3
                        If HighV < Data(n, time - i).price Then
                            HighV = Data(n, time - i).price
                        End If
                        If LowV > Data(n, time - i).price Then
                            LowV = Data(n, time - i).price
                        End If
                    Next
                    Dim Diff1 As Integer = Data(n, time).price - LowV
                    Dim Range1 As Integer = HighV - LowV
                    HighV = Data(n, time - P1pPoin5 * 3).price
                    LowV = Data(n, time - P1pPoin5 * 3).price
                    For i = 1 * P1pPoin5 * 3 To 9 * P1pPoin5 * 3
                        If HighV < Data(n, time - i).price Then
                            HighV = Data(n, time - i).price
                        End If
                        If LowV > Data(n, time - i).price Then
                            LowV = Data(n, time - i).price
                        End If
                    Next
                    Dim Diff2 As Integer = Data(n, time - P1pPoin5 * 3).price - LowV
                    Dim Range2 As Integer = HighV - LowV
                    HighV = Data(n, time - P1pPoin5 * 3 * 2).price
                    LowV = Data(n, time - P1pPoin5 * 3 * 2).price
                    For i = 2 * P1pPoin5 * 3 To 10 * P1pPoin5 * 3
                        If HighV < Data(n, time - i).price Then
                            HighV = Data(n, time - i).price
                        End If
                        If LowV > Data(n, time - i).price Then
                            LowV = Data(n, time - i).price
                        End If
                    Next
                    Dim Diff3 As Integer = Data(n, time - P1pPoin5 * 3 * 2).price - LowV
                    Dim Range3 As Integer = HighV - LowV
                    ' Stoch3 uses window 3 alone, Stoch2 pools windows 2 and 3, and Stoch1 pools
                    ' all three, as summed differences over summed ranges times 100. A flat window
                    ' gives 0 / 0, which is NaN.
                    Stoch3 = Diff3 / Range3 * 100
                    Stoch2 = (Diff2 + Diff3) / (Range2 + Range3) * 100
                    Stoch1 = (Diff1 + Diff2 + Diff3) / (Range1 + Range2 + Range3) * 100
                    ' From 33 minutes on, a fourth window (9 to 33 minutes back) is pooled into
                    ' Stoch3 and Stoch2. Stoch1 is recomputed with the same three windows as
                    ' before.
                    If time >= P1pPoin5 * 11 * 3 Then
                        HighV = Data(n, time - P1pPoin5 * 3 * 3).price
                        LowV = Data(n, time - P1pPoin5 * 3 * 3).price
                        For i = 3 * P1pPoin5 * 3 To 11 * P1pPoin5 * 3
                            If HighV < Data(n, time - i).price Then
                                HighV = Data(n, time - i).price
                            End If
                            If LowV > Data(n, time - i).price Then
                                LowV = Data(n, time - i).price
                            End If
                        Next
                        Dim Diff4 As Integer = Data(n, time - P1pPoin5 * 3 * 3).price - LowV
                        Dim Range4 As Integer = HighV - LowV
                        Stoch3 = (Diff3 + Diff4) / (Range3 + Range4) * 100
                        Stoch2 = (Diff2 + Diff3 + Diff4) / (Range2 + Range3 + Range4) * 100
                        Stoch1 = (Diff1 + Diff2 + Diff3) / (Range1 + Range2 + Range3) * 100
                    End If
                    StochAve = (Stoch3 + Stoch2 + Stoch1) / 3
                    ' StochSig is Stoch1 when it is at least 51 and lies below the three-way
                    ' average while Stoch2 lies above it, or the mirror case at 49 and below.
                    ' Otherwise it is 50. Example: 60, 80 and 85 average 75, so it is 60. Any NaN
                    ' makes every comparison false, which also gives 50.
                    If Stoch1 >= 51 And Stoch2 > StochAve And Stoch1 < StochAve Then
                        StochSig = Stoch1
                    ElseIf Stoch1 <= 49 And Stoch2 < StochAve And Stoch1 > StochAve Then
                        StochSig = Stoch1
                    Else
                        StochSig = 50
                    End If
                End If

                Dim ExecutionStatus = ""
                Dim KaiBesuS = ""
                Dim color_sign = ""
                Dim MDArup As Boolean = False
                Dim MDArdown As Boolean = False
                Dim flag_buyEnable = False
                Dim flag_sellEnable = False
                '予
                Dim flagYosenBuy = False
                Dim flagYosenSell = False
                Dim jikaSignalEnable As Boolean
                If TechExec = True Then
                    '予寄り
                    If Data2(n).oPrice < Data(n, time).price Then
                        ' A current price above oPrice marks buy-side agreement and a price below
                        ' it marks sell-side agreement. Equal prices set neither flag.
                        flagYosenBuy = True
                    ElseIf Data2(n).oPrice > Data(n, time).price Then
                        flagYosenSell = True
                    End If
                End If
                ' These condition flags are declared once per stock but are reassigned by both the
                ' MACD block and the STC block before use.
                Dim Cond_C As Boolean
                Dim Cond_SC As Boolean
                Dim Cond_yosen As Boolean
                ' The MACD turn block runs only when CalcSTC(n) does not return -1. The intra-bar
                ' averages use weights 2 / 10 and 2 / 21 on the stored EMA12 and EMA26.
                If TechExec = True AndAlso CalcSTC(n) <> -1 Then
                    'MACD(直近・過去・シグナル)
                    Dim p_EMA12 As Double
                    Dim p_EMA26 As Double
                    Dim p_ad As Double
                    Dim past As Double
                    Dim ppMACDud2 As Integer        'ＭＡＣＤの向き　当日安値基準
                    p_EMA12 = Data2(n).EMA12 + (2 / (9 + 1)) * (Data(n, time).price - Data2(n).EMA12)
                    p_EMA26 = Data2(n).EMA26 + (2 / (20 + 1)) * (Data(n, time).price - Data2(n).EMA26)
                    p_ad = p_EMA12 - p_EMA26
                    ' ppMACDud2 keeps the previous call's MACDHud, so an arrow prefix can mark the
                    ' call on which a turn first appears.
                    ppMACDud2 = Data2(n).MACDHud
                    past = Data2(n).EMA12 - Data2(n).EMA26
                    ' MACDud records whether MACD is rising (1) or falling (2) against the stored
                    ' value, and leaves it unchanged when flat.
                    If p_ad - past > 0 Then
                        MDArup = True
                        Data2(n).MACDud = 1
                    End If
                    If p_ad - past < 0 Then
                        MDArdown = True
                        Data2(n).MACDud = 2
                    End If
                    '上昇継続中か
                    If past - Data2(n).MACDH00 < 0 And MDArup = True Then
                        ' MACDHud is 1 when the stored MACD was below MACDH00 and is now rising
                        ' (an upturn), 2 for the mirrored downturn, and 0 otherwise.
                        Data2(n).MACDHud = 1
                    '下降継続中か
                    ElseIf past - Data2(n).MACDH00 > 0 And MDArdown = True Then
                        Data2(n).MACDHud = 2
                    Else
                        Data2(n).MACDHud = 0
                    End If
                    '***    条件　Ｃ　　書き換え後
                    If KehaiCondEnable = False Or Data2(n).MACDHud = 1 And
                            (Data2(n).kehaiRate > KehaiCondU) Then
                        ' And binds tighter than Or, so with KehaiCondEnable off this is always
                        ' true. When it is on, an upturn needs kehaiRate above KehaiCondU and a
                        ' downturn needs it below the same threshold.
                        Cond_C = True
                    ElseIf KehaiCondEnable = False Or Data2(n).MACDHud = 2 And
                            (Data2(n).kehaiRate < KehaiCondU) Then
                        Cond_C = True
                    Else
                        Cond_C = False
                    End If
                    ' Cond_SC applies the same rule to skehaiRate and SKehaiCondU.
                    If SKehaiCondEnable = False Or Data2(n).MACDHud = 1 And
                            (Data2(n).skehaiRate > SKehaiCondU) Then
                        Cond_SC = True
                    ElseIf SKehaiCondEnable = False Or Data2(n).MACDHud = 2 And
                            (Data2(n).skehaiRate < SKehaiCondU) Then
                        Cond_SC = True
                    Else
                        Cond_SC = False
                    End If
                    ' Cond_yosen passes when the check is off, or when the turn direction agrees
                    ' with the flag set from oPrice above.
                    Cond_yosen = YosenInsenEnable = False Or
                        Data2(n).MACDHud = 1 And flagYosenBuy Or
                        Data2(n).MACDHud = 2 And flagYosenSell
                    ' An upturn posts when enabled, changeM is at least MACDREVupChange, and all
                    ' three conditions hold.
                    If MACDREVupEnable = True And Data2(n).MACDHud = 1 And
                        Data2(n).changeM >= MACDREVupChange And
                        Cond_C = True And
                        Cond_SC = True And
                        Cond_yosen Then
                        ' The ↑ prefix marks a call where the previous MACDHud was not already 1.
                        If time >= 1 And ppMACDud2 <> 1 Then
                            ExecutionStatus = "↑MACD陽転"
                        Else
                            ExecutionStatus = "MACD陽転"
                        End If
                        If Data2(n).firstsigMAREVu = False Then
                            Data2(n).signal = "①" & ExecutionStatus
                            Data2(n).firstsigMAREVu = True
                        End If
                        Data2(n).signal = ExecutionStatus
                        Data2(n).color = "red"
                        ' Column 3 posts when SendMail is 0 or above 16, or when the signal starts
                        ' with ①. Column 4 also accepts the stock that last posted there in this
                        ' call, and a column 4 post resets count to 45 and creates the mail.
                        If Data2(n).SendMail = 0 Or
                            Data2(n).SendMail > 16 Or
                            InStr(Data2(n).signal, "①") = 1 Then
                            ListViewItemAdd(ExecutionStatus, "red", 3, n)
                        End If
                        If Data2(n).SendMail = 0 Or
                            n = NowChartN Or
                            InStr(Data2(n).signal, "①") = 1 Then
                            ListViewItemAdd(ExecutionStatus, "red", 4, n)
                            NowChartN = n
                            Data2(n).count = 45
                            JudgeSignalMail(n, ExecutionStatus)
                        End If
                    End If
                    ' The downturn mirrors the upturn, with MACDREVdownChange as an upper limit on
                    ' changeM and blue items.
                    If MACDREVdownEnable = True And Data2(n).MACDHud = 2 And
                        Data2(n).changeM <= MACDREVdownChange And
                        Cond_C = True And
                        Cond_SC = True And
                        Cond_yosen Then
                        If time >= 1 And ppMACDud2 <> 2 Then
                            ExecutionStatus = "↓MACD陰転"
                        Else
                            ExecutionStatus = "MACD陰転"
                        End If
                        If Data2(n).firstsigMAREVd = False Then
                            Data2(n).signal = "①" & ExecutionStatus
                            Data2(n).firstsigMAREVd = True
                        End If
                        Data2(n).signal = ExecutionStatus
                        Data2(n).color = "blue"
                        If Data2(n).SendMail = 0 Or
                            Data2(n).SendMail > 16 Or
                            InStr(Data2(n).signal, "①") = 1 Then
                            ListViewItemAdd(ExecutionStatus, "blue", 3, n)
                        End If
                        If Data2(n).SendMail = 0 Or
                            n = NowChartN Or
                            InStr(Data2(n).signal, "①") = 1 Then
                            ListViewItemAdd(ExecutionStatus, "blue", 4, n)
                            NowChartN = n
                            Data2(n).count = 45
                            JudgeSignalMail(n, ExecutionStatus)
                        End If
                    End If
                End If
                ' The moving-average signals need `time` of at least 2 so that the previous price
                ' exists, a non-zero current price, and CalcMA(n) not returning -1.
                If TechExec = True AndAlso time >= 2 AndAlso
                Data(n, time).price <> 0 AndAlso CalcMA(n) <> -1 Then
                    '10MA押し目信号
                    Dim MA10u As Single = 0 '上放れ率
                    Dim MA10d As Single = 0 '押し目率
                    Dim MA5u As Single = 0 '上放れ率
                    Dim MA5d As Single = 0 '押し目率
                    ' u is the previous price's percentage distance from the average and d is the
                    ' current one. Example: MA10 1000, previous 995 and current 1004 give -0.5 and
                    ' 0.4.
                    MA10u = (Data(n, time - 1).price - Data2(n).MA10) / Data2(n).MA10 * 100
                    MA10d = (Data(n, time).price - Data2(n).MA10) / Data2(n).MA10 * 100
                    MA5u = (Data(n, time - 1).price - Data2(n).MA5) / Data2(n).MA5 * 100
                    MA5d = (Data(n, time).price - Data2(n).MA5) / Data2(n).MA5 * 100
                    ' MA10ud is 1 when SeqData(1) was under MA9 and the price is now above MA10, 2
                    ' for the reverse, and 0 otherwise. MA5ud applies the same test with MA4 and
                    ' MA5.
                    If Data2(n).SeqData(1) < Data2(n).MA9 And
                        Data(n, time).price > Data2(n).MA10 Then
                        Data2(n).MA10ud = 1
                    ElseIf Data2(n).SeqData(1) > Data2(n).MA9 And
                    Data(n, time).price < Data2(n).MA10 Then
                        Data2(n).MA10ud = 2
                    Else
                        Data2(n).MA10ud = 0
                    End If
                    If Data2(n).SeqData(1) < Data2(n).MA4 And
                        Data(n, time).price > Data2(n).MA5 Then
                        Data2(n).MA5ud = 1
                    ElseIf Data2(n).SeqData(1) > Data2(n).MA4 And
                    Data(n, time).price < Data2(n).MA5 Then
                        Data2(n).MA5ud = 2
                    Else
                        Data2(n).MA5ud = 0
                    End If
                    ' With MACDCondEnable on, buy rules need the MACD to be rising on this call
                    ' and sell rules need it to be falling.
                    flag_buyEnable = MACDCondEnable = False Or
                        MDArup
                    flag_sellEnable = MACDCondEnable = False Or
                        MDArdown
                    ' MaTable rows 1 to 4 are, in order: buy on MA5, sell on MA5, buy on MA10 and
                    ' sell on MA10. Each row is tested independently, so one call can post several
                    ' rows.
                    For i = 1 To 4
                        jikaSignalEnable = False
                        If MaTable(i).enable = True Then
                            ExecutionStatus = MaTable(i).signalName
                            If i = 1 Then
                                jikaSignalEnable =
                                    Data2(n).MA5ud = 1 And
                                    MA5d > MaTable(i).maGapRate And
                                    flag_buyEnable
                                ' The change filter uses changeM or changeS depending on the row's
                                ' changeType text. Buy rows need the rate above changeRage and
                                ' sell rows need it below.
                                If MaTable(i).changeType = "M上昇率" Then
                                    flg9 = Data2(n).changeM > MaTable(i).changeRage
                                ElseIf MaTable(i).changeType = "S上昇率" Then
                                    flg9 = Data2(n).changeS > MaTable(i).changeRage
                                End If
                                ' The arrow prefix marks a crossing. For buy rows the previous
                                ' price was still below the gap rate and the current price is
                                ' above it.
                                If MA5u < MaTable(i).maGapRate Then
                                    ExecutionStatus = "↑" & MaTable(i).signalName
                                End If
                                color_sign = "red"
                                flg7 = KehaiCondEnable = False Or Data2(n).kehaiRate > KehaiCondU
                                flg8 = SKehaiCondEnable = False Or Data2(n).skehaiRate > SKehaiCondU
                            ElseIf i = 2 Then
                                jikaSignalEnable =
                                    Data2(n).MA5ud = 2 And
                                    MA5d < MaTable(i).maGapRate And
                                    flag_sellEnable
                                If MaTable(i).changeType = "M上昇率" Then
                                    flg9 = Data2(n).changeM < MaTable(i).changeRage
                                ElseIf MaTable(i).changeType = "S上昇率" Then
                                    flg9 = Data2(n).changeS < MaTable(i).changeRage
                                End If
                                If MA5u > MaTable(i).maGapRate Then
                                    ExecutionStatus = "↓" & MaTable(i).signalName
                                End If
                                color_sign = "blue"
                                flg7 = KehaiCondEnable = False Or Data2(n).kehaiRate < KehaiCondU
                                flg8 = SKehaiCondEnable = False Or Data2(n).skehaiRate < SKehaiCondU
                            ElseIf i = 3 Then
                                jikaSignalEnable =
                                    Data2(n).MA10ud = 1 And
                                    MA10d > MaTable(i).maGapRate And
                                    flag_buyEnable
                                If MaTable(i).changeType = "M上昇率" Then
                                    flg9 = Data2(n).changeM > MaTable(i).changeRage
                                ElseIf MaTable(i).changeType = "S上昇率" Then
                                    flg9 = Data2(n).changeS > MaTable(i).changeRage
                                End If
                                If MA10u < MaTable(i).maGapRate Then
                                    ExecutionStatus = "↑" & MaTable(i).signalName
                                End If
                                color_sign = "red"
                                flg7 = KehaiCondEnable = False Or Data2(n).kehaiRate > KehaiCondU
                                flg8 = SKehaiCondEnable = False Or Data2(n).skehaiRate > SKehaiCondU
                            ElseIf i = 4 Then
                                jikaSignalEnable =
                                    Data2(n).MA10ud = 2 And
                                    MA10d < MaTable(i).maGapRate And
                                    flag_sellEnable
                                If MaTable(i).changeType = "M上昇率" Then
                                    flg9 = Data2(n).changeM < MaTable(i).changeRage
                                ElseIf MaTable(i).changeType = "S上昇率" Then
                                    flg9 = Data2(n).changeS < MaTable(i).changeRage
                                End If
                                If MA10u > MaTable(i).maGapRate Then
                                    ExecutionStatus = "↓" & MaTable(i).signalName
                                End If
                                color_sign = "blue"
                                flg7 = KehaiCondEnable = False Or Data2(n).kehaiRate < KehaiCondU
                                flg8 = SKehaiCondEnable = False Or Data2(n).skehaiRate < SKehaiCondU
                            End If
                            flg10 = YosenInsenEnable = False Or
                                color_sign = "red" And flagYosenBuy Or
                                color_sign = "blue" And flagYosenSell
                            ' Every filter must pass. The ① prefix is added once per direction,
                            ' and firstsigMAu and firstsigMAd are shared with the MaZTable rules
                            ' below.
                            If jikaSignalEnable And flg9 And flg7 And flg8 And flg10 Then
                                Data2(n).color = color_sign
                                If Data2(n).firstsigMAu = False AndAlso color_sign = "red" Then
                                    ExecutionStatus = "①" & ExecutionStatus
                                    Data2(n).firstsigMAu = True
                                End If
                                If Data2(n).firstsigMAd = False AndAlso color_sign = "blue" Then
                                    ExecutionStatus = "①" & ExecutionStatus
                                    Data2(n).firstsigMAd = True
                                End If
                                Data2(n).signal = ExecutionStatus
                                If Data2(n).SendMail = 0 Or
                                    Data2(n).SendMail > 16 Or
                                    InStr(Data2(n).signal, "①") = 1 Then
                                    ListViewItemAdd(ExecutionStatus, Data2(n).color, 3, n)
                                End If
                                If Data2(n).SendMail = 0 Or
                                    n = NowChartN Or
                                    InStr(Data2(n).signal, "①") = 1 Then
                                    ListViewItemAdd(ExecutionStatus, Data2(n).color, 4, n)
                                    NowChartN = n
                                    Data2(n).count = 45
                                    JudgeSignalMail(n, ExecutionStatus)
                                End If
                            End If
                        End If
                    Next
                    If PriceType = 0 Then
                        '終値監視
                        If Data2(n).oPrice <> 0 And
                            Data2(n).oPrice < Data2(n).MA5 And
                            Data(n, time).price > Data2(n).MA5 Then
                            ' These states 3 and 4 record a cross of MA5 or MA10 measured from the
                            ' open (PriceType 0) or from the day's low or high. They are set after
                            ' the MaTable loop, so that loop saw the values 0 to 2 computed above.
                            Data2(n).MA5ud = 3
                        ElseIf Data2(n).oPrice > Data2(n).MA5 And
                            Data(n, time).price < Data2(n).MA5 Then
                            Data2(n).MA5ud = 4
                        End If
                        If Data2(n).oPrice <> 0 And
                            Data2(n).oPrice < Data2(n).MA10 And
                            Data(n, time).price > Data2(n).MA10 Then
                            Data2(n).MA10ud = 3
                        ElseIf Data2(n).oPrice > Data2(n).MA10 And
                            Data(n, time).price < Data2(n).MA10 Then
                            Data2(n).MA10ud = 4
                        End If
                    Else
                        '高安値監視
                        If Data2(n).lPrice < Data2(n).MA5 And
                            Data(n, time).price > Data2(n).MA5 Then
                            Data2(n).MA5ud = 3
                        ElseIf Data2(n).hPrice > Data2(n).MA5 And
                            Data(n, time).price < Data2(n).MA5 Then
                            Data2(n).MA5ud = 4
                        End If
                        If Data2(n).lPrice < Data2(n).MA10 And
                            Data(n, time).price > Data2(n).MA10 Then
                            Data2(n).MA10ud = 3
                        ElseIf Data2(n).hPrice > Data2(n).MA10 And
                            Data(n, time).price < Data2(n).MA10 Then
                            Data2(n).MA10ud = 4
                        End If

                    End If
                    ' MaZTable uses the same four-row layout, but compares a reference price
                    ' instead of SeqData: the open when PriceType is 0, otherwise the low for buy
                    ' rows and the high for sell rows.
                    For i = 1 To 4
                        jikaSignalEnable = False
                        If MaZTable(i).enable = True Then
                            Dim najishin As Integer
                            Dim MA5add As Single
                            Dim MA10add As Single
                            If PriceType = 0 Then
                                najishin = Data2(n).oPrice
                            Else
                                If i = 1 Or i = 3 Then
                                    najishin = Data2(n).lPrice
                                ElseIf i = 2 Or i = 4 Then
                                    najishin = Data2(n).hPrice
                                End If
                            End If
                            ExecutionStatus = MaZTable(i).signalName
                            If i = 1 Then
                                ' MA5add is MA5 moved by maGapRate percent. Example: MA5 1000 with
                                ' a gap of 0.5 gives 1005. A buy posts when the reference is
                                ' non-zero and under 1005 while the current price is more than 0.5
                                ' % above MA5.
                                MA5add = MaZTable(i).maGapRate * Data2(n).MA5 / 100 + Data2(n).MA5
                                jikaSignalEnable =
                                    najishin <> 0 And
                                    najishin < MA5add And
                                    MA5d > MaZTable(i).maGapRate And
                                    flag_buyEnable
                                If MaZTable(i).changeType = "M上昇率" Then
                                    flg9 = Data2(n).changeM > MaZTable(i).changeRage
                                ElseIf MaZTable(i).changeType = "S上昇率" Then
                                    flg9 = Data2(n).changeS > MaZTable(i).changeRage
                                End If
                                If MA5u < MaZTable(i).maGapRate Then
                                    ExecutionStatus = "↑" & MaZTable(i).signalName
                                End If
                                color_sign = "red"
                                flg7 = KehaiCondEnable = False Or Data2(n).kehaiRate > KehaiCondU
                                flg8 = SKehaiCondEnable = False Or Data2(n).skehaiRate > SKehaiCondU
                            ElseIf i = 2 Then
                                MA5add = MaZTable(i).maGapRate * Data2(n).MA5 / 100 + Data2(n).MA5
                                jikaSignalEnable =
                                    najishin > MA5add And
                                    MA5d < MaZTable(i).maGapRate And
                                    flag_sellEnable
                                If MaZTable(i).changeType = "M上昇率" Then
                                    flg9 = Data2(n).changeM < MaZTable(i).changeRage
                                ElseIf MaZTable(i).changeType = "S上昇率" Then
                                    flg9 = Data2(n).changeS < MaZTable(i).changeRage
                                End If
                                If MA5u > MaZTable(i).maGapRate Then
                                    ExecutionStatus = "↓" & MaZTable(i).signalName
                                End If
                                color_sign = "blue"
                                flg7 = KehaiCondEnable = False Or Data2(n).kehaiRate < KehaiCondU
                                flg8 = SKehaiCondEnable = False Or Data2(n).skehaiRate < SKehaiCondU
                            ElseIf i = 3 Then
                                MA10add = MaZTable(i).maGapRate * Data2(n).MA10 / 100 + Data2(n).MA10
                                jikaSignalEnable =
                                    najishin <> 0 And
                                    najishin < MA10add And
                                    MA10d > MaZTable(i).maGapRate And
                                    flag_buyEnable
                                If MaZTable(i).changeType = "M上昇率" Then
                                    flg9 = Data2(n).changeM > MaZTable(i).changeRage
                                ElseIf MaZTable(i).changeType = "S上昇率" Then
                                    flg9 = Data2(n).changeS > MaZTable(i).changeRage
                                End If
                                If MA10u < MaZTable(i).maGapRate Then
                                    ExecutionStatus = "↑" & MaZTable(i).signalName
                                End If
                                color_sign = "red"
                                flg7 = KehaiCondEnable = False Or Data2(n).kehaiRate > KehaiCondU
                                flg8 = SKehaiCondEnable = False Or Data2(n).skehaiRate > SKehaiCondU
                            ElseIf i = 4 Then
                                MA10add = MaZTable(i).maGapRate * Data2(n).MA10 / 100 + Data2(n).MA10
                                jikaSignalEnable =
                                    najishin > MA10add And
                                    MA10d < MaZTable(i).maGapRate And
                                    flag_sellEnable
                                If MaZTable(i).changeType = "M上昇率" Then
                                    flg9 = Data2(n).changeM < MaZTable(i).changeRage
                                ElseIf MaZTable(i).changeType = "S上昇率" Then
                                    flg9 = Data2(n).changeS < MaZTable(i).changeRage
                                End If
                                If MA10u > MaZTable(i).maGapRate Then
                                    ExecutionStatus = "↓" & MaZTable(i).signalName
                                End If
                                color_sign = "blue"
                                flg7 = KehaiCondEnable = False Or Data2(n).kehaiRate < KehaiCondU
                                flg8 = SKehaiCondEnable = False Or Data2(n).skehaiRate < SKehaiCondU
                            End If
                            flg10 = YosenInsenEnable = False Or
                                color_sign = "red" And flagYosenBuy Or
                                color_sign = "blue" And flagYosenSell
                            If jikaSignalEnable And flg9 And flg7 And flg8 And flg10 Then
                                Data2(n).color = color_sign
                                If Data2(n).firstsigMAu = False AndAlso color_sign = "red" Then
                                    ExecutionStatus = "①" & ExecutionStatus
                                    Data2(n).firstsigMAu = True
                                End If
                                If Data2(n).firstsigMAd = False AndAlso color_sign = "blue" Then
                                    ExecutionStatus = "①" & ExecutionStatus
                                    Data2(n).firstsigMAd = True
                                End If
                                ' KaiBesuS is never given text in this method, so the stored
                                ' signal equals ExecutionStatus.
                                Data2(n).signal = ExecutionStatus & KaiBesuS
                                If Data2(n).SendMail = 0 Or
                                    Data2(n).SendMail > 16 Or
                                    InStr(Data2(n).signal, "①") = 1 Then
                                    ListViewItemAdd(ExecutionStatus, Data2(n).color, 3, n)
                                End If
                                If Data2(n).SendMail = 0 Or
                                    n = NowChartN Or
                                    InStr(Data2(n).signal, "①") = 1 Then
                                    ListViewItemAdd(ExecutionStatus, Data2(n).color, 4, n)
                                    NowChartN = n
                                    Data2(n).count = 45
                                    JudgeSignalMail(n, ExecutionStatus)
                                End If
                            End If
                        End If
                    Next
                End If
                ' The STC signals re-evaluate Cond_C, Cond_SC and Cond_yosen using the STC
                ' direction (1 up, 2 down) instead of MACDHud, with the same precedence rule in
                ' which a disabled check passes.
                If TechExec = True AndAlso CalcSTC(n) <> -1 Then
                    If KehaiCondEnable = False Or Data2(n).STC = 1 And
                       Data2(n).kehaiRate > KehaiCondU Then
                        Cond_C = True
                    ElseIf KehaiCondEnable = False Or Data2(n).STC = 2 And
                       Data2(n).kehaiRate < KehaiCondU Then
                        Cond_C = True
                    Else
                        Cond_C = False
                    End If
                    If SKehaiCondEnable = False Or Data2(n).STC = 1 And
                       Data2(n).skehaiRate > SKehaiCondU Then
                        Cond_SC = True
                    ElseIf SKehaiCondEnable = False Or Data2(n).STC = 2 And
                       Data2(n).skehaiRate < SKehaiCondU Then
                        Cond_SC = True
                    Else
                        Cond_SC = False
                    End If
                    Cond_yosen = YosenInsenEnable = False Or
                    Data2(n).STC = 1 And flagYosenBuy Or
                    Data2(n).STC = 2 And flagYosenSell
                    ' An upward STC signal needs STC = 1, STC_D at most STCupPercent and changeM
                    ' at least STCupChangeS. The downward one mirrors these with STCdownPercent
                    ' and STCdownChangeS.
                    If STCupEnable = True And ' STC立ち上がり
                        Cond_C = True And
                        Cond_SC = True And
                        Cond_yosen And
                        Data2(n).STC = 1 And '上向き
                        Data2(n).STC_D <= STCupPercent And
                        Data2(n).changeM >= STCupChangeS Then
                        ' The ↑ or ↓ prefix marks the call where STC0 still held a different
                        ' direction.
                        If time > 1 And Data2(n).STC0 <> 1 Then '立ち上がり
                            ExecutionStatus = "↑STC上抜"
                        Else
                            ExecutionStatus = "STC上抜"
                        End If
                        Data2(n).color = "red"
                        If Data2(n).firstsignal = False Then
                            Data2(n).signal = "①" & ExecutionStatus
                            Data2(n).firstsignal = True
                        End If
                        Data2(n).signal = ExecutionStatus
                        If Data2(n).SendMail = 0 Or
                            Data2(n).SendMail > 16 Or
                            InStr(Data2(n).signal, "①") = 1 Then
                            ListViewItemAdd(ExecutionStatus, "red", 3, n)
                        End If
                        If Data2(n).SendMail = 0 Or
                            n = NowChartN Or
                            InStr(Data2(n).signal, "①") = 1 Then
                            ListViewItemAdd(ExecutionStatus, "red", 4, n)
                            NowChartN = n
                            Data2(n).count = 45
                            JudgeSignalMail(n, ExecutionStatus)
                        End If
                    End If
                    If STCdownEnable = True And
                        Cond_C = True And
                        Cond_SC = True And
                        Cond_yosen And
                        Data2(n).STC = 2 And '下向き
                        Data2(n).STC_D >= STCdownPercent And
                        Data2(n).changeM <= STCdownChangeS Then
                        If time > 1 And Data2(n).STC0 <> 2 Then '立ち下がり
                            ExecutionStatus = "↓STC下抜"
                        Else
                            ExecutionStatus = "STC下抜"
                        End If
                        Data2(n).color = "blue"
                        If Data2(n).firstsignal = False Then
                            Data2(n).signal = "①" & ExecutionStatus
                            Data2(n).firstsignal = True
                        End If
                        Data2(n).signal = ExecutionStatus
                        If Data2(n).SendMail = 0 Or
                            Data2(n).SendMail > 16 Or
                            InStr(Data2(n).signal, "①") = 1 Then
                            ListViewItemAdd(ExecutionStatus, "blue", 3, n)
                        End If
                        If Data2(n).SendMail = 0 Or
                            n = NowChartN Or
                            InStr(Data2(n).signal, "①") = 1 Then
                            ListViewItemAdd(ExecutionStatus, "blue", 4, n)
                            NowChartN = n
                            Data2(n).count = 45
                            JudgeSignalMail(n, ExecutionStatus)
                        End If
                    End If
                End If
                If TechExec = True AndAlso time > P1pPoin_5 Then
                    i = P1pPoin_5
                    ' VolS5 is the volume difference over the last 5 minutes of calls.
                    Dim VolS5 = Data(n, time).volume - Data(n, time - i).volume
                    Dim PerminitS5 As Integer
                    ' This is a text comparison. Up to 09:20:00 the threshold is doubled.
                    If NowTime <= "09:20:00" Then
                        PerminitS5 = 2
                    Else
                        PerminitS5 = 1
                    End If
                    ' The threshold is volumeAVE / 180 * RapidVolumeTimes * factor. Example:
                    ' volumeAVE 180000, times 3 and factor 1 give 3000. RapidVolumeON is cleared
                    ' on every call that misses.
                    If RapidVolumeEnable = True And
                        Data2(n).volumeAVE <> 0 And
                        VolS5 > Data2(n).volumeAVE / 180 * RapidVolumeTimes * PerminitS5 Then
                        Data2(n).RapidVolumeON = True
                        Data2(n).signal = "出来高大"
                        If Data2(n).SendMail = 0 Or
                        Data2(n).SendMail > 16 Then
                            ListViewItemAdd("出来高大", "purple", 3, n)
                        End If
                        If Data2(n).SendMail = 0 Or
                            n = NowChartN Then
                            ListViewItemAdd("出来高大", "purple", 4, n)
                            NowChartN = n
                            Data2(n).count = 45
                            JudgeSignalMail(n, "出来高大")
                        End If
                    Else
                        Data2(n).RapidVolumeON = False
                    End If
                End If
                ' VSignalOn is cleared for every stock and set by any volume-cycle signal below.
                VSignalOn = False
                ' Since `time` is an Integer, this means time of at least 8, which leaves room for
                ' the 7-call lookback.
                If TechExec = True And time > 7.5 Then
                    Dim PerminitS5_15 As Integer
                    If NowTime <= "09:10:00" Then
                        PerminitS5_15 = 2
                    Else
                        PerminitS5_15 = 1
                    End If
                    ' VolS5_15 is the volume difference over the last 7 calls. Each cycle compares
                    ' it with the difference over i calls scaled down to 7 calls.
                    Dim VolS5_15 = Data(n, time).volume - Data(n, time - 7).volume


                    '**********    複合信号判定　Sサイクル  **********
                    If VolumeEnable(1) = True And VolS5_15 <> 0 Then
                        ' i is period(k).sec / 4, rounded into the Integer. Example: i = 140 and a
                        ' difference of 14000 give 700 per 7 calls, so times 2 and factor 1 fire
                        ' above 1400. Note which period each VolumeEnable index uses.
                        i = period(2).sec / 4 'Ｌサイクル2.31代入
                        If time > i Then
                            Dim VolS3 = Data(n, time).volume - Data(n, time - i).volume '出来高差
                            If VolS5_15 > VolS3 / (i / 7) * VolumeTimes(1) * PerminitS5_15 Then
                                VSignalOn = True
                                Data2(n).signal = VolumeName(1)
                                If Data2(n).SendMail = 0 Or
                        Data2(n).SendMail > 16 Then
                                    ListViewItemAdd(VolumeName(1), "purple", 3, n)
                                End If
                                If Data2(n).SendMail = 0 Or
                            n = NowChartN Then
                                    ListViewItemAdd(VolumeName(1), "purple", 4, n)
                                    NowChartN = n
                                    Data2(n).count = 45
                                    JudgeSignalMail(n, VolumeName(1))
                                End If
                            End If
                        End If
                    End If


                    '**********    複合信号判定 Ｍサイクル  **********
                    If VolumeEnable(2) = True And VolS5_15 <> 0 Then
                        i = period(1).sec / 4 'Ｍサイクル r1=1
                        If time > i Then
                            Dim VolS3 = Data(n, time).volume - Data(n, time - i).volume '出来高差
                            If VolS5_15 > VolS3 / (i / 7) * VolumeTimes(2) * PerminitS5_15 Then
                                VSignalOn = True
                                Data2(n).signal = VolumeName(2)
                                If Data2(n).SendMail = 0 Or
                        Data2(n).SendMail > 16 Then
                                    ListViewItemAdd(VolumeName(2), "purple", 3, n)
                                End If
                                If Data2(n).SendMail = 0 Or
                            n = NowChartN Then
                                    ListViewItemAdd(VolumeName(2), "purple", 4, n)
                                    NowChartN = n
                                    Data2(n).count = 45
                                    JudgeSignalMail(n, VolumeName(2))
                                End If
                            End If
                        End If
                    End If

                    '**********    複合信号判定　Ｌサイクル　**********
                    If VolumeEnable(3) = True And VolS5_15 <> 0 Then
                        i = period(0).sec / 4 'Ｌサイクル
                        If time > i Then
                            Dim VolS3 = Data(n, time).volume - Data(n, time - i).volume '出来高差
                            If VolS5_15 > VolS3 / (i / 7) * VolumeTimes(3) * PerminitS5_15 Then
                                VSignalOn = True
                                Data2(n).signal = VolumeName(3)
                                If Data2(n).SendMail = 0 Or
                        Data2(n).SendMail > 16 Then
                                    ListViewItemAdd(VolumeName(3), "purple", 3, n)
                                End If
                                If Data2(n).SendMail = 0 Or
                            n = NowChartN Then
                                    ListViewItemAdd(VolumeName(3), "purple", 4, n)
                                    NowChartN = n
                                    Data2(n).count = 45
                                    JudgeSignalMail(n, VolumeName(3))
                                End If
                            End If
                        End If
                    End If

                    Dim Sflag1 As Boolean
                    Dim Sflag2 As Boolean
                    Dim Sflag3 As Boolean
                    '**********    複合信号判定　Sサイクル  **********
                    If VolumeEnable(0) = True And VolS5_15 <> 0 Then
                        ' The composite volume signal sets one flag per cycle. A multiplier of 0
                        ' makes that cycle pass without comparison, and a cycle whose span exceeds
                        ' `time` leaves its flag unchanged.
                        i = period(2).sec / 4 'Ｌサイクル2.31代入
                        If time > i Then
                            Dim VolS3 = Data(n, time).volume - Data(n, time - i).volume '出来高差
                            If VolS5_15 > VolS3 / (i / 7) * VolumeTimes1 * PerminitS5_15 Or VolumeTimes1 = 0 Then
                                Sflag1 = True
                            End If
                        End If
                        '**********    複合信号判定 Ｍサイクル  **********
                        i = period(1).sec / 4 'Ｍサイクル r1=1
                        If time > i Then
                            Dim VolS3 = Data(n, time).volume - Data(n, time - i).volume '出来高差
                            If VolS5_15 > VolS3 / (i / 7) * VolumeTimes2 * PerminitS5_15 Or VolumeTimes2 = 0 Then
                                Sflag2 = True
                            End If
                        End If
                        '**********    複合信号判定　Ｌサイクル　**********
                        i = period(0).sec / 4 'Ｌサイクル
                        If time > i Then
                            Dim VolS3 = Data(n, time).volume - Data(n, time - i).volume '出来高差
                            If VolS5_15 > VolS3 / (i / 7) * VolumeTimes3 * PerminitS5_15 Or VolumeTimes3 = 0 Then
                                Sflag3 = True
                            End If
                        End If
                        ' Only when all three cycle flags are set does the composite post
                        ' VolumeName(0).
                        If Sflag1 = True And Sflag2 = True And Sflag3 = True Then
                            VSignalOn = True
                            Data2(n).signal = VolumeName(0)
                            If Data2(n).SendMail = 0 Or
                        Data2(n).SendMail > 16 Then
                                ListViewItemAdd(VolumeName(0), "purple", 3, n)
                            End If
                            If Data2(n).SendMail = 0 Or
                            n = NowChartN Then
                                ListViewItemAdd(VolumeName(0), "purple", 4, n)
                                NowChartN = n
                                Data2(n).count = 45
                                JudgeSignalMail(n, VolumeName(0))
                            End If
                        End If
                    End If
                End If
                '**********************************************
                Dim value(20) As Double
                ' value collects this call's indicators for the condition table. The named
                ' constants index the rates and ratios, and slots 6 to 20 are fixed positions for
                ' the indicators computed above. Skipped blocks leave zeros.
                value(L上昇率) = Data2(n).changeL
                value(M上昇率) = Data2(n).changeM
                value(S上昇率) = Data2(n).changeS
                value(板比率) = Data2(n).kehaiRate
                value(総板比) = Data2(n).skehaiRate
                value(6) = Data2(n).MACD_1M
                value(7) = AtP5second3
                value(8) = StochSig
                value(9) = AtP5second_6321
                value(10) = AtP5second_64
                value(11) = AtP15second3
                value(12) = AtP15second_64
                value(13) = at1MACD2sig
                value(14) = at5MACD2sig
                value(15) = MA1hikisaki
                value(16) = MA5hikisaki
                value(17) = MA5Bhikisaki
                value(18) = KaiBesu
                value(19) = at15MACDsig
                value(20) = ab15mTest
                ' HantenCnt holds the direction of a rule (1 up, 2 down). It is declared outside
                ' the rule loop, so a direction set by one rule carries into later rules until
                ' reassigned.
                Dim HantenCnt As Integer = 0

                ' CondTable rules 1 to 32 are checked in order. For the products named here, the
                ' loop stops before rule 11.
                For i = 1 To 32
                    flg4 = False
                    flg5 = False
                    flg6 = False
                    If i = 11 Then
                        If Product = "ATLAS" Or Product = "ATLAS-V" Then Exit For
                    End If

                    ' A rule runs only when enabled and its first condition has both a name and a
                    ' non-zero value.
                    If CondTable(i).enable And (CondTable(i).condName1 <> 0 And
                        CondTable(i).condValue1 <> 0) Then
                        ' Slot 8 is StochSig, where 0 and 50 mean no reading. A threshold under 50
                        ' needs StochSig at or below it, and one over 50 needs it at or above it,
                        ' each setting its own direction.
                        If CondTable(i).condName1 = 8 Then
                            If value(8) = 0 Or value(8) = 50 Then
                                flg4 = False
                            ElseIf CondTable(i).condValue1 < 50 Then
                                flg4 = value(8) <= CondTable(i).condValue1
                                HantenCnt = 1
                            ElseIf CondTable(i).condValue1 > 50 Then
                                flg4 = value(8) >= CondTable(i).condValue1
                                HantenCnt = 2
                            End If
                        ElseIf CondTable(i).condValue1 > 0 Then
                            ' For other slots a positive threshold means at or above and a
                            ' negative one means at or below. The two order-book ratios leave the
                            ' direction unchanged.
                            flg4 = value(CondTable(i).condName1) >= CondTable(i).condValue1
                            If CondTable(i).condName1 <> 板比率 And CondTable(i).condName1 <> 総板比 Then
                                HantenCnt = 1
                            End If
                        Else
                            flg4 = value(CondTable(i).condName1) <= CondTable(i).condValue1
                            If CondTable(i).condName1 <> 板比率 And CondTable(i).condName1 <> 総板比 Then
                                HantenCnt = 2
                            End If
                        End If
                        ' Conditions 2 and 3 pass when unused. Otherwise a non-ratio slot sets the
                        ' comparison and direction from the sign of its threshold, and a ratio
                        ' slot (names 4 and above) follows the current direction. With no
                        ' direction yet, the flag stays false.
                        If (CondTable(i).condName2 = 0 Or CondTable(i).condValue2 = 0) Then 'いらない
                            flg5 = True
                        ElseIf (CondTable(i).condName2 <> 板比率 And CondTable(i).condName2 <> 総板比 And CondTable(i).condValue2 > 0) Then
                            flg5 = value(CondTable(i).condName2) >= CondTable(i).condValue2
                            HantenCnt = 1
                        ElseIf (CondTable(i).condName2 <> 板比率 And CondTable(i).condName2 <> 総板比 And CondTable(i).condValue2 < 0) Then
                            flg5 = value(CondTable(i).condName2) <= CondTable(i).condValue2
                            HantenCnt = 2
                        ElseIf CondTable(i).condName2 >= 4 And HantenCnt = 1 Then
                            flg5 = value(CondTable(i).condName2) >= CondTable(i).condValue2
                        ElseIf CondTable(i).condName2 >= 4 And HantenCnt = 2 Then
                            flg5 = value(CondTable(i).condName2) <= CondTable(i).condValue2
                        End If
                        If (CondTable(i).condName3 = 0 Or CondTable(i).condValue3 = 0) Then 'いらない
                            flg6 = True
                        ElseIf (CondTable(i).condName3 <> 板比率 And CondTable(i).condName3 <> 総板比 And CondTable(i).condValue3 > 0) Then
                            flg6 = value(CondTable(i).condName3) >= CondTable(i).condValue3
                            HantenCnt = 1
                        ElseIf (CondTable(i).condName3 <> 板比率 And CondTable(i).condName3 <> 総板比 And CondTable(i).condValue3 < 0) Then
                            flg6 = value(CondTable(i).condName3) <= CondTable(i).condValue3
                            HantenCnt = 2
                        ElseIf CondTable(i).condName3 >= 4 And HantenCnt = 1 Then
                            flg6 = value(CondTable(i).condName3) >= CondTable(i).condValue3
                        ElseIf CondTable(i).condName3 >= 4 And HantenCnt = 2 Then
                            flg6 = value(CondTable(i).condName3) <= CondTable(i).condValue3
                        End If
                        ' When all three conditions pass, the row's colour and name become the
                        ' signal. ① marks the first up rule and the first down rule separately.
                        ' Column 3 posts with no SendMail throttle, and column 4 uses the usual
                        ' one.
                        If flg4 = True And flg5 = True And flg6 = True Then
                            Data2(n).color = CondTable(i).color
                            If Data2(n).firstsigUp = False And HantenCnt = 1 Then
                                Data2(n).signal = "①" & CondTable(i).name
                                Data2(n).firstsigUp = True
                            ElseIf Data2(n).firstsigDown = False And HantenCnt = 2 Then
                                Data2(n).signal = "①" & CondTable(i).name
                                Data2(n).firstsigDown = True
                            Else
                                Data2(n).signal = CondTable(i).name
                            End If
                            ListViewItemAdd(Data2(n).signal, CondTable(i).color, 3, n)
                            If Data2(n).SendMail = 0 Or
                                n = NowChartN Or
                                InStr(Data2(n).signal, "①") = 1 Then
                                ListViewItemAdd(Data2(n).signal, CondTable(i).color, 4, n)
                                NowChartN = n
                                Data2(n).count = 45
                                JudgeSignalMail(n, Data2(n).signal)
                            End If
                        End If
                    End If
                Next
' Every early exit for a stock lands here, so nothing after a jump runs for that stock on this
' call.
Line100:
                Catch ex As Exception
                    ' The log names the method and the stock's codeName. An exception thrown
                    ' outside the per-stock block is caught by the outer Catch and ends the call
                    ' without logging.
                    SystemLogOut(ex.Message + " in calculate " + Data2(n).codeName)
                End Try
            Next
        Catch e As Exception
        End Try
    End Sub
#End Region

End Class
