' Builds the main form's stock signal lists and sends the sound, mail and log alerts for a
' signalled stock. RedrawList fills the shared sort array with one metric per stock and sorts it
' with QuickSort. It then fills ListView1 and ListView2 through ListViewItemAdd, which formats one
' row of columns and colours for any of four list views chosen by an id. PopSort ranks stocks by
' kehairitu and adds "特買" or "特売" rows to the popup list. In its default path, RedrawList then
' shows or hides that popup. JudgeSignalMail reads the settings fields declared here to decide
' what to play, mail and write for one stock. The Data, Data2 and sort tables are used from index
' 1 to nStockMax.
Imports System.IO.Ports
Imports NDde.Client
Imports System.Runtime.InteropServices
Imports System.Math
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Scratch array shared by PopSort and RedrawList. Entries 1..nStockMax hold a stock index and
    ''' its sort key, so the array needs at least nStockMax + 1 elements.
    ''' </summary>
    Private sort() As Sorttype
    ''' <summary>
    ''' When True, RedrawList puts marked stocks at the top of ListView1 and skips them in its
    ''' ranked ListView1 passes, so they are not listed twice there.
    ''' </summary>
    Private SortMark As Boolean
    ''' <summary>
    ''' A count of price ticks. PopSort multiplies it by PriceTick of the current price to get the
    ''' distance kkehai or ukehai must reach.
    ''' </summary>
    Public SkehaiRange As Integer
    ''' <summary>
    ''' While True, the popup stays hidden. Each default RedrawList pass lowers ClosePopCnt, and the
    ''' pass after it reaches 0 clears this flag. For example, a count of 2 keeps the popup hidden
    ''' for three passes.
    ''' </summary>
    Public ClosePop As Boolean
    Public ClosePopCnt As Integer
    ''' <summary>
    ''' Set the first time the popup is shown while SoundCheck is on, and cleared whenever the popup
    ''' is hidden.
    ''' </summary>
    Public SoundON As Boolean
    ''' <summary>
    ''' PopSort returns at once when Zaraba = 1 and CondTable(0).enable is False.
    ''' </summary>
    Public CondTable() As Condition
    ''' <summary>
    ''' First mail channel. MailSendType 1 mails only marked stocks. Type 2 mails only signals
    ''' starting with "①". Type 3 uses SignalMail2 for unmarked stocks only. Any other value always
    ''' mails.
    ''' </summary>
    Public AlertNotify As Boolean
    Public AlertAddress As String
    Public MailSendType As Integer
    ''' <summary>
    ''' Second mail channel. It follows the same MailSendType rules, using MailSendType2 and
    ''' AlertAddress2.
    ''' </summary>
    Public AlertNotify2 As Boolean

    Public AlertAddress2 As String
    Public MailSendType2 As Integer
    Public SoundCheck As Boolean
    ''' <summary>
    ''' Enables SignalDataWrite. It filters by MailSendType 1 and 2 like mail does, but type 3 falls
    ''' to the unconditional write.
    ''' </summary>
    Public SignalWrite As Boolean
    ''' <summary>
    ''' Compared with score * 100, the same scale as the score column. For example, a limit of 40
    ''' filters out scores below 0.4.
    ''' </summary>
    Public ScoreLimit As Single
    Public ScoreLimitEnable As Boolean
    ''' <summary>
    ''' Colour thresholds for kehaiRate and skehaiRate: values at or above ItaBorder are red, and
    ''' values below ItaBorder2 are blue.
    ''' </summary>
    Public ItaBorder As Single
    Public ItaBorder2 As Single
    ''' <summary>
    ''' Symmetric colour threshold for changeL, changeM and changeS: at or above it is red, at or
    ''' below its negative is blue.
    ''' </summary>
    Public JoshoBorder As Single
    ''' <summary>
    ''' Selects notify2.wav instead of notify.wav in JudgeSignalMail.
    ''' </summary>
    Private VSignalOn As Boolean
    ''' <summary>
    ''' ListViewItemAdd colours the score column by vola only when this string contains a specific
    ''' product tag and TechExec is on.
    ''' </summary>
    Public Product As String


    ''' <summary>
    ''' Runs up to three outputs for stock i, in this order: first-address mail, signal write,
    ''' second-address mail. Each block repeats the same score filter, and that filter exits the
    ''' whole Sub, so a filtered stock also skips every later block. SendMail is left at the value
    ''' set by the last branch taken.
    ''' </summary>
    Private Sub JudgeSignalMail(i As Integer, signal As String)

        If VSignalOn = True Then
            SoundFile = Application.StartupPath & "\notify2.wav"
        Else
            SoundFile = Application.StartupPath & "\notify.wav"
        End If
        If SoundCheck = True Then
            ' A missing wav file is skipped without error. Audio.Play returns without waiting for
            ' the sound to finish.
            If My.Computer.FileSystem.FileExists(SoundFile) Then My.Computer.Audio.Play(SoundFile)
        End If
        If AlertNotify = False Then
            ' With mail off, SendMail is still set so the stock is flagged as handled.
            Data2(i).SendMail = 20
        Else
            ' Exits when all of these hold: the score limit is on, score * 100 is below
            ' ScoreLimit, neither ALARMU nor ALARMD is set, the stock is unmarked, and its stored
            ' signal has no "①". For example, with ScoreLimit 50 and score 0.42, 42 < 50, so the
            ' Sub exits. This test reads Data2(i).signal, while send type 2 tests the signal
            ' argument.
            If ScoreLimitEnable = True And Data2(i).score * 100 < ScoreLimit And Data2(i).ALARMU = 0 And Data2(i).ALARMD = 0 And Data2(i).mark = False And InStr(Data2(i).signal, "①") = 0 Then Exit Sub
            ' An empty address skips the mail but does not exit, so the write and second-channel
            ' blocks still run.
            If AlertAddress <> "" Then
                Data2(i).SendMail = 30
                If MailSendType = 1 Then
                    If Data2(i).mark = True Then SignalMail(i, signal, AlertAddress)
                ElseIf MailSendType = 2 Then
                    ' InStr returning 1 means the signal starts with "①"; containing it further
                    ' along does not qualify.
                    If InStr(signal, "①") = 1 Then SignalMail(i, signal, AlertAddress)
                ElseIf MailSendType = 3 Then
                    ' With type 3, marked stocks are not mailed at all and keep SendMail 30.
                    If Data2(i).mark = False Then
                        Data2(i).SendMail = 450
                        Call SignalMail2(i, signal, AlertAddress)
                    End If
                Else
                    SignalMail(i, signal, AlertAddress)
                End If
            End If
        End If
        If SignalWrite = True Then
            If ScoreLimitEnable = True And Data2(i).score * 100 < ScoreLimit And Data2(i).ALARMU = 0 And Data2(i).ALARMD = 0 And Data2(i).mark = False And InStr(Data2(i).signal, "①") = 0 Then Exit Sub
            ' Overwrites any 30 or 450 set by the first mail block.
            Data2(i).SendMail = 20
            If MailSendType = 1 Then
                If Data2(i).mark = True Then SignalDataWrite(i, signal)
            ElseIf MailSendType = 2 Then
                If InStr(signal, "①") = 1 Then SignalDataWrite(i, signal)
            Else
                SignalDataWrite(i, signal)
            End If
        End If
        ' Runs only if neither filter above has exited. It mirrors the first channel with its own
        ' send type.
        If AlertNotify2 = True Then
            If ScoreLimitEnable = True And Data2(i).score * 100 < ScoreLimit And Data2(i).ALARMU = 0 And Data2(i).ALARMD = 0 And Data2(i).mark = False And InStr(Data2(i).signal, "①") = 0 Then Exit Sub
            If AlertAddress2 <> "" Then
                Data2(i).SendMail = 30
                If MailSendType2 = 1 Then
                    If Data2(i).mark = True Then SignalMail(i, signal, AlertAddress2)
                ElseIf MailSendType2 = 2 Then
                    If InStr(signal, "①") = 1 Then SignalMail(i, signal, AlertAddress2)
                ElseIf MailSendType2 = 3 Then
                    If Data2(i).mark = False Then
                        Data2(i).SendMail = 450
                        Call SignalMail2(i, signal, AlertAddress2)
                    End If
                Else
                    SignalMail(i, signal, AlertAddress2)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sorts stocks by kehairitu. For each stock not hidden, it flags "特買" when kkehai is at or
    ''' above price + range, or "特売" when ukehai is at or below price - range. For example, if
    ''' PriceTick gives 5 and SkehaiRange is 3, range is 15, so price 1000 with kkehai 1015 becomes
    ''' "特買". Popup rows are added in sorted order.
    ''' </summary>
    Sub PopSort()
        Dim i As Integer, n As Integer
        If Zaraba = 1 And CondTable(0).enable = False Then Exit Sub
        Try
            For i = 1 To nStockMax
                sort(i).stock = i
                ' A non-numeric kehairitu is reset to 0 in Data2 itself, so every stock gets a
                ' defined sort key.
                If IsNumeric(Data2(i).kehairitu) = False Then Data2(i).kehairitu = 0
                sort(i).score = Data2(i).kehairitu * 100
            Next i
            QuickSort(sort, 1, nStockMax)
            For i = 1 To nStockMax
                n = sort(i).stock
                If Data2(n).SpecialHide = False Then
                    Dim range As Integer = PriceTick(Data(n, time).price) * SkehaiRange
                    ' A zero kkehai or ukehai counts as absent and never triggers a signal.
                    If Data2(n).kkehai <> 0 And Data2(n).kkehai >= Data(n, time).price + range Then
                        Data2(n).signal = "特買"
                        Call ListViewItemAdd("特買", "red", 3, n)
                    ElseIf Data2(n).ukehai <> 0 And Data2(n).ukehai <= Data(n, time).price - range Then
                        Data2(n).signal = "特売"
                        Call ListViewItemAdd("特売", "blue", 3, n)
                    End If
                End If
            Next i
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Clears both lists, builds one sort key per stock according to SortClass, sorts, and fills
    ''' the lists by the branch for that SortClass. Marked stocks are added first, during the key
    ''' loop.
    ''' </summary>
    Sub RedrawList()
        ListView1.Items.Clear()
        ListView2.Items.Clear()
        Dim i As Integer, n As Integer
        Try
            For i = 1 To nStockMax
                If SortMark = True And Data2(i).mark = True Then
                    ' Passing i as the signal text makes the row's first column a running number.
                    Call ListViewItemAdd(i, "", 1, i)
                End If
                sort(i).stock = i
                If SortClass = 10 Then
                    sort(i).score = Data2(i).score * 100
                ElseIf SortClass = 9 Then
                    sort(i).score = Data2(i).skehaiRate * 100
                ElseIf SortClass = 8 Then
                    sort(i).score = Data2(i).kehaiRate * 100
                ElseIf SortClass = 7 Then
                    sort(i).score = Data2(i).changeS * 100
                ElseIf SortClass = 6 Then
                    sort(i).score = Data2(i).changeM * 100
                ElseIf SortClass = 5 Then
                    sort(i).score = Data2(i).changeL * 100
                ElseIf SortClass = 2 Then
                    ' Uses the code itself as the key, so codes must convert to a number.
                    sort(i).score = Data2(i).code
                ElseIf SortClass = 11 Then
                    ' Key is the absolute deviation from MA10 in percent, times 100. For example,
                    ' price 1050 against MA10 1000 gives rate 5 and key 500. The sign is dropped
                    ' for ranking and recomputed below to pick the list.
                    Dim rate As Single = (Data(i, time).price - Data2(i).MA10) / Data2(i).MA10 * 100
                    sort(i).score = Abs(rate * 100)
                ElseIf SortClass = 12 Then
                    Dim rate As Single = (Data(i, time).price - Data2(i).MA5) / Data2(i).MA5 * 100
                    sort(i).score = Abs(rate * 100)
                ElseIf SortClass = 14 Then
                    sort(i).score = Data2(i).STC_D * 100
                End If

            Next i
        Catch ex As Exception
            Dim price As Integer = Data(i, time).price
            MsgBox("ソート準備エラー:" & Data2(i).codeName & "," & Data2(i).MA10 & "," & Data2(i).MA5)
            Exit Sub
        End Try
        QuickSort(sort, 1, nStockMax)
        ' This branch ignores the sort order and lists by stock index: MACDHud or MACDH equal to 1
        ' goes to ListView1, and 2 goes to ListView2.
        If TechExec = True And SortClass = 3 Then
            For i = 1 To nStockMax
                If Data2(i).MACDHud = 1 Or Data2(i).MACDH = 1 Then
                    Call ListViewItemAdd(i, "", 1, i)
                ElseIf Data2(i).MACDHud = 2 Or Data2(i).MACDH = 2 Then
                    Call ListViewItemAdd(i, "", 2, i)
                End If
            Next i
        ElseIf SortClass = 11 Then
            For i = 1 To nStockMax
                ' Walks the sorted array from its last entry backwards. Positive deviation goes to
                ' ListView1 and the rest to ListView2, so both lists share one ordering.
                n = sort(nStockMax + 1 - i).stock
                If SortMark = True And Data2(n).mark = True Then
                Else
                    Dim rate As Single = (Data(n, time).price - Data2(n).MA10) / Data2(n).MA10 * 100
                    If rate > 0 Then
                        Call ListViewItemAdd(i, "", 1, n)
                    Else
                        Call ListViewItemAdd(i, "", 2, n)
                    End If
                End If
            Next i
        ElseIf SortClass = 12 Then
            For i = 1 To nStockMax
                n = sort(nStockMax + 1 - i).stock
                If SortMark = True And Data2(n).mark = True Then
                Else
                    Dim rate As Single = (Data(n, time).price - Data2(n).MA5) / Data2(n).MA5 * 100
                    If rate > 0 Then
                        Call ListViewItemAdd(i, "", 1, n)
                    Else
                        Call ListViewItemAdd(i, "", 2, n)
                    End If
                End If
            Next i
        ElseIf SortClass = 2 Or SortClass = 14 Then
            ' Each step adds the i-th entry from the front to ListView2 and the i-th from the back
            ' to ListView1. Both lists therefore hold every stock, in opposite orders, and marked
            ' stocks are skipped only on the ListView1 side.
            For i = 1 To nStockMax
                n = sort(i).stock
                Call ListViewItemAdd(i, "", 2, n)
                n = sort(nStockMax + 1 - i).stock
                If SortMark = True And Data2(n).mark = True Then
                Else
                    Call ListViewItemAdd(i, "", 1, n)
                End If
            Next i
        Else
            ' Each list can get at most 31 rows, because an add is allowed while its counter is
            ' still 0 or more. The loop ends once both counters are at or below 0, or the stocks
            ' run out.
            Dim Cnt1 As Integer = 30, Cnt2 As Integer = 30
            i = 1
            Do Until (Cnt1 <= 0 And Cnt2 <= 0) Or i > nStockMax
                n = sort(i).stock
                ' Skips deleted stocks, stocks without a name, and marked stocks when SortMark is
                ' on. In these cases only i advances.
                If Data2(n).delete = True Or Data2(n).codeName = "" Or (SortMark = True And Data2(n).mark = True) Then

                    i = i + 1
                ElseIf SortClass = 10 Then
                    If TechExec = True Then
                        ' And binds tighter than Or, so each continued line is a separate
                        ' alternative that carries its own counter check.
                        If Cnt1 >= 0 And Data2(n).MACDud = 1 And Data2(n).STC <> 2 And Data2(n).changeL > -6 And _
                            InStr(Data2(n).signal, "下抜") = 0 And Data2(n).MACDHud <> 2 Or _
                                Cnt1 >= 0 And Data2(n).changeL >= 3 And Data2(n).changeM >= 0 And Zaraba = 1 Or _
                                    Cnt1 >= 0 And Data2(n).MACDud = 0 And Data2(n).kehaiRate > 1 Or _
                                    Cnt1 >= 0 And (Data2(n).MACDH = 1 Or Data2(n).MACDHud = 1) Or _
                                    Cnt1 >= 0 And Data2(n).STC = 1 Or _
                                    Cnt1 >= 0 And Data2(n).color = "red" Then
                            Call ListViewItemAdd(i, "", 1, n)
                            Cnt1 = Cnt1 - 1
                            i = i + 1
                        Else
                            If Cnt2 >= 0 And Data2(n).MACDud = 2 And Data2(n).MACDHud <> 1 Or _
                                Cnt1 >= 0 And Data2(n).changeL >= 3 And Data2(n).changeM >= 0 And Zaraba = 1 Or _
                                    Cnt2 >= 0 And Data2(n).MACDud = 0 And Data2(n).kehaiRate < -1 Or _
                                    Cnt2 >= 0 And (Data2(n).MACDH = 2 Or Data2(n).MACDHud = 2) Or _
                                    Cnt2 >= 0 And Data2(n).STC = 2 Or _
                                    Cnt2 >= 0 And Data2(n).color = "blue" Then
                                Call ListViewItemAdd(i, "", 2, n)
                                Cnt2 = Cnt2 - 1
                            End If
                            i = i + 1
                            ' Reached for such a stock only after Cnt1 has dropped below 0, since
                            ' the test above takes it while Cnt1 >= 0. The row is not counted
                            ' against Cnt1, and i advances a second time.
                            If Data2(n).MACDHud = 1 Or Data2(n).MACDH = 1 Then
                                Call ListViewItemAdd(i, "", 1, n)
                                i = i + 1
                            End If
                        End If
                    Else
                        ' Without TechExec, only the first alternative requires Zaraba = 1.
                        If Cnt1 >= 0 And Data2(n).kehaiRate >= 1 And Data2(n).changeS >= 0 And Data2(n).changeM >= 0 And Zaraba = 1 Or _
                        Cnt1 >= 0 And Data2(n).kehaiRate > -2 And Data2(n).changeM > 0.9 And Data2(n).changeS >= -0.1 And Data2(n).score > 0.4 Or _
                        Cnt1 >= 0 And Data2(n).kehaiRate > 2.3 Or _
                        Cnt1 >= 0 And Data2(n).kehaiRate > -2 And Data2(n).changeM >= 1 Then
                            Call ListViewItemAdd(i, "", 1, n)
                            Cnt1 = Cnt1 - 1
                            i = i + 1
                        Else
                            ' The second alternative sends any stock with score above 0.4 that
                            ' failed the buy tests to ListView2.
                            If Cnt2 >= 0 And Data2(n).kehaiRate < -1 And Data2(n).changeS <= 0 Or _
                                Cnt2 >= 0 And Data2(n).score > 0.4 Or _
                                Cnt2 >= 0 And Data2(n).kehaiRate < 2 And Data2(n).changeM < -0.9 And Data2(n).changeS <= 0 And Data2(n).changeM <= -0 And Zaraba = 1 Or _
                                Cnt2 >= 0 And Data2(n).kehaiRate < -2.3 Then
                                Call ListViewItemAdd(i, "", 2, n)
                                Cnt2 = Cnt2 - 1
                            End If
                            i = i + 1
                        End If
                    End If
                ElseIf SortClass = 9 Or SortClass = 8 Or SortClass = 7 Or SortClass = 6 Or SortClass = 5 Then
                    If Cnt1 >= 0 Then
                        Call ListViewItemAdd(i, "", 1, n)
                        Cnt1 = Cnt1 - 1
                    End If
                    ' The back entry skips the deleted, nameless and marked filter that was
                    ' applied to the front entry.
                    n = sort(nStockMax + 1 - i).stock
                    If Cnt2 >= 0 Then
                        Call ListViewItemAdd(i, "", 2, n)
                        Cnt2 = Cnt2 - 1
                    End If
                    i = i + 1
                Else
                    ' Other SortClass values only advance i, leaving both lists empty, but the
                    ' popup step below still runs.
                    i = i + 1
                End If
            Loop
            ' Shows the popup only when it is not suppressed and PopSort has left rows in
            ' ListView3. Otherwise it hides the popup and counts down the suppression.
            If ClosePop = False And Dialogポップアップ.ListView3.Items.Count <> 0 Then
                Dialogポップアップ.Show()
                If SoundCheck = True And SoundON = False Then SoundON = True
            Else
                Dialogポップアップ.Hide()
                SoundON = False
                If ClosePop = True Then
                    If ClosePopCnt > 0 Then
                        ClosePopCnt -= 1
                    Else
                        ClosePop = False
                    End If
                End If

            End If
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Builds one row and adds it to the view picked by lid: 1 and 2 are the main lists, 3 is the
    ''' popup, and 4 is the history, where the row is inserted at the top and its first column shows
    ''' the current time. Later code colours sub-items by fixed index, so the order of the Add calls
    ''' sets the column layout. Columns 11 and 12 hold popup prices and kehairitu for lid 3, and
    ''' average deviations otherwise.
    ''' </summary>
    Public Sub ListViewItemAdd(signal As String, col As String, lid As Integer, stock As Integer)
        Dim Ltime As String = Format(Now, "HH:mm")
        Dim lv As System.Windows.Forms.ListView = Nothing
        If lid = 1 Then
            lv = ListView1
        ElseIf lid = 2 Then
            lv = ListView2
        ElseIf lid = 3 Then
            lv = Dialogポップアップ.ListView3
        ElseIf lid = 4 Then
            lv = Dialogシグナル履歴.ListView1
        Else
            Exit Sub
        End If
        Dim item As New System.Windows.Forms.ListViewItem
        ' Must be False, or the per-column ForeColor and BackColor settings below are ignored.
        item.UseItemStyleForSubItems = False
        Try
            If lid = 4 Then
                item.Text = Ltime
            Else
                item.Text = signal
            End If
            If lid <> 3 And lid <> 4 Then
                ' Marked stocks get a star coloured by Data2.color when count is above 0, and
                ' orange otherwise.
                If Data2(stock).mark = True Then
                    item.SubItems.Add("★")
                    If Data2(stock).count > 0 Then
                        item.SubItems(1).ForeColor = System.Drawing.ColorTranslator.FromHtml(Data2(stock).color)
                    Else
                        item.SubItems(1).ForeColor = System.Drawing.ColorTranslator.FromHtml("Orange")
                    End If
                Else
                    If Data2(stock).count > 0 Then
                        If TechExec = True And Data2(stock).color = "red" Then
                            item.SubItems.Add("▲")
                        ElseIf TechExec = True And Data2(stock).color = "blue" Then
                            item.SubItems.Add("▼")
                        Else
                            item.SubItems.Add("❋")
                        End If
                        item.SubItems(1).ForeColor = System.Drawing.ColorTranslator.FromHtml(Data2(stock).color)
                    ElseIf Data2(stock).delete Then
                        item.SubItems.Add("×")
                    Else
                        item.SubItems.Add("")
                    End If
                End If
            Else  'lidが3 or 4　Dialogポップアップ　または　Dialogシグナル履歴
                ' Same filter as JudgeSignalMail, but also letting through signals containing "特"
                ' or "ストップ". A filtered row is returned before it is added.
                If ScoreLimitEnable = True And Data2(stock).score * 100 < ScoreLimit And Data2(stock).ALARMU = 0 And Data2(stock).ALARMD = 0 And InStr(Data2(stock).signal, "特") = 0 And InStr(Data2(stock).signal, "ストップ") = 0 And Data2(stock).mark = False And InStr(Data2(stock).signal, "①") = 0 Then Exit Sub
                item.SubItems.Add(signal)
                item.SubItems(1).ForeColor = System.Drawing.ColorTranslator.FromHtml(col)
            End If

            item.SubItems.Add(Data2(stock).code)
            ' The ♪ prefix marks alarm stocks everywhere except the history.
            If lid <> 4 And (Data2(stock).ALARMU <> 0 Or Data2(stock).ALARMD <> 0) Then
                item.SubItems.Add("♪" & Data2(stock).name)
            Else
                item.SubItems.Add(Data2(stock).name)
            End If
            If TaishakuON = True Then
                If Data2(stock).taishaku = True Then
                    item.SubItems(3).ForeColor = System.Drawing.Color.Blue
                End If
            End If
            If (lid = 3 Or lid = 4) And Data2(stock).mark = True Then
                item.SubItems(3).Font = New Font("Arial", 9, FontStyle.Bold)
            End If

            item.SubItems.Add(Format(Data(stock, time).price, "#,###"))

            item.SubItems.Add(Format(Data2(stock).changeL, "0.00"))
            If Data2(stock).changeL >= JoshoBorder Then
                item.SubItems(5).ForeColor = System.Drawing.Color.Red
            ElseIf Data2(stock).changeL <= -JoshoBorder Then
                item.SubItems(5).ForeColor = System.Drawing.Color.Blue
            Else
                item.SubItems(5).ForeColor = System.Drawing.Color.Black
            End If
            ' Zero is always black, even when JoshoBorder is 0 and the test above would give red.
            If Data2(stock).changeL = 0 Then
                item.SubItems(5).ForeColor = System.Drawing.Color.Black
            End If

            item.SubItems.Add(Format(Data2(stock).changeM, "0.00"))
            If Data2(stock).changeM >= JoshoBorder Then
                item.SubItems(6).ForeColor = System.Drawing.Color.Red
            ElseIf Data2(stock).changeM <= -JoshoBorder Then
                item.SubItems(6).ForeColor = System.Drawing.Color.Blue
            Else
                item.SubItems(6).ForeColor = System.Drawing.Color.Black
            End If
            If Data2(stock).changeM = 0 Then
                item.SubItems(6).ForeColor = System.Drawing.Color.Black
            End If
            item.SubItems.Add(Format(Data2(stock).changeS, "0.00"))
            If Data2(stock).changeS >= JoshoBorder Then
                item.SubItems(7).ForeColor = System.Drawing.Color.Red
            ElseIf Data2(stock).changeS <= -JoshoBorder Then
                item.SubItems(7).ForeColor = System.Drawing.Color.Blue
            Else
                item.SubItems(7).ForeColor = System.Drawing.Color.Black
            End If
            If Data2(stock).changeS = 0 Then
                item.SubItems(7).ForeColor = System.Drawing.Color.Black
            End If
            ' The changeS cell background marks RapidVolumeON.
            If Data2(stock).RapidVolumeON = True Then
                item.SubItems(7).BackColor = Drawing.Color.Pink
            Else
                item.SubItems(7).BackColor = Drawing.Color.WhiteSmoke
            End If

            item.SubItems.Add(Format(Data2(stock).kehaiRate, "0.00"))
            If Data2(stock).kehaiRate >= ItaBorder Then
                item.SubItems(8).ForeColor = System.Drawing.Color.Red
            ElseIf Data2(stock).kehaiRate < ItaBorder2 Then
                item.SubItems(8).ForeColor = System.Drawing.Color.Blue
            Else
                item.SubItems(8).ForeColor = System.Drawing.Color.Black
            End If
            If Data2(stock).skehaiRate = 0 Then     '値幅制限などで片方が無い場合　順ザヤでないようにするため
                item.SubItems.Add("- ")
            Else
                item.SubItems.Add(Format(Data2(stock).skehaiRate, "0.00"))
            End If
            ' A zero skehaiRate shown as "- " is still coloured by its value 0 against the
            ' borders.
            If Data2(stock).skehaiRate >= ItaBorder Then
                item.SubItems(9).ForeColor = System.Drawing.Color.Red
            ElseIf Data2(stock).skehaiRate < ItaBorder2 Then
                item.SubItems(9).ForeColor = System.Drawing.Color.Blue
            Else
                item.SubItems(9).ForeColor = System.Drawing.Color.Black
            End If
            If TechExec = True Then
                If Data2(stock).MACDHud = 1 Then
                    item.SubItems(3).BackColor = Drawing.Color.Pink
                ElseIf Data2(stock).MACDHud = 2 Then
                    item.SubItems(3).BackColor = Drawing.Color.Cyan
                End If
                ' MACDH is applied after MACDHud, so it overrides MACDHud's colour. In the
                ' history, a nonzero MACD_5M overrides both.
                If Data2(stock).MACDH = 1 Then
                    item.SubItems(3).BackColor = Drawing.Color.Red
                ElseIf Data2(stock).MACDH = 2 Then
                    item.SubItems(3).BackColor = Drawing.Color.DodgerBlue
                End If
                If lid = 4 Then
                    If Data2(stock).MACD_5M > 0 Then
                        item.SubItems(3).BackColor = Drawing.Color.Pink
                    ElseIf Data2(stock).MACD_5M < 0 Then
                        item.SubItems(3).BackColor = Drawing.Color.Cyan

                    End If
                End If
            End If

            item.SubItems.Add(Format(Data2(stock).score * 100, "0.0"))
            If InStr(Product, "ATLAS-P") <> 0 And TechExec = True Then
                ' Vola bands: below 2 blue, below 3 DodgerBlue, below 6 black, below 9 light red,
                ' and red above that.
                If Data2(stock).vola < 2 Then
                    item.SubItems(10).ForeColor = System.Drawing.Color.Blue
                ElseIf Data2(stock).vola < 3 Then
                    item.SubItems(10).ForeColor = System.Drawing.Color.DodgerBlue
                ElseIf Data2(stock).vola < 6 Then
                    item.SubItems(10).ForeColor = System.Drawing.Color.Black
                ElseIf Data2(stock).vola < 9 Then
                    item.SubItems(10).ForeColor = System.Drawing.ColorTranslator.FromHtml("#FF8080")
                Else
                    item.SubItems(10).ForeColor = System.Drawing.Color.Red
                End If
            End If

            If lid = 3 Then
                ' The popup price shows ukehai for "特売" and kkehai otherwise.
                If Data2(stock).signal = "特買" Then
                    item.SubItems.Add(Format(Data2(stock).kkehai, "#,###"))
                ElseIf Data2(stock).signal = "特売" Then
                    item.SubItems.Add(Format(Data2(stock).ukehai, "#,###"))
                Else
                    item.SubItems.Add(Format(Data2(stock).kkehai, "#,###"))
                End If

                item.SubItems.Add(Format(Data2(stock).kehairitu, "0.00"))
                If Data2(stock).kehairitu > 0 Then
                    item.SubItems(12).ForeColor = System.Drawing.Color.Red
                ElseIf Data2(stock).kehairitu < 0 Then
                    item.SubItems(12).ForeColor = System.Drawing.Color.Blue
                Else
                    item.SubItems(12).ForeColor = System.Drawing.Color.Black
                End If
            End If

            If lid <> 3 Then
                If TechExec = True Then
                    Dim rate As Single = (Data(stock, time).price - Data2(stock).MA10) / Data2(stock).MA10 * 100
                    ' A deviation of exactly 100.0, such as price 2000 against MA10 1000, is shown
                    ' as "--" and coloured black.
                    If rate = 100.0 Then
                        item.SubItems.Add("--")
                        rate = 0
                    Else
                        item.SubItems.Add(Format(rate, "0.00"))
                    End If
                    If rate > 0 Then
                        item.SubItems(11).ForeColor = System.Drawing.Color.Red
                    ElseIf rate < 0 Then
                        item.SubItems(11).ForeColor = System.Drawing.Color.Blue
                    Else
                        item.SubItems(11).ForeColor = System.Drawing.Color.Black
                    End If
                    ' MA10ud codes 1 to 4 choose a background colour; any other value leaves the
                    ' default.
                    If Data2(stock).MA10ud = 1 Then
                        item.SubItems(11).BackColor = Drawing.Color.Pink
                    End If
                    If Data2(stock).MA10ud = 2 Then
                        item.SubItems(11).BackColor = Drawing.Color.Cyan
                    End If
                    If Data2(stock).MA10ud = 3 Then
                        item.SubItems(11).BackColor = System.Drawing.ColorTranslator.FromHtml("#FF8080")
                    End If
                    If Data2(stock).MA10ud = 4 Then
                        item.SubItems(11).BackColor = System.Drawing.Color.DodgerBlue
                    End If

                    rate = (Data(stock, time).price - Data2(stock).MA5) / Data2(stock).MA5 * 100
                    item.SubItems.Add(Format(rate, "0.00"))
                    If rate > 0 Then
                        item.SubItems(12).ForeColor = System.Drawing.Color.Red
                    ElseIf rate < 0 Then
                        item.SubItems(12).ForeColor = System.Drawing.Color.Blue
                    Else
                        item.SubItems(12).ForeColor = System.Drawing.Color.Black
                    End If
                    If Data2(stock).MA5ud = 1 Then
                        item.SubItems(12).BackColor = Drawing.Color.Pink
                    End If
                    If Data2(stock).MA5ud = 2 Then
                        item.SubItems(12).BackColor = Drawing.Color.Cyan
                    End If
                    If Data2(stock).MA5ud = 3 Then
                        item.SubItems(12).BackColor = System.Drawing.ColorTranslator.FromHtml("#FF8080")
                    End If
                    If Data2(stock).MA5ud = 4 Then
                        item.SubItems(12).BackColor = System.Drawing.Color.DodgerBlue
                    End If

                    item.SubItems.Add(Format(Data2(stock).MA5rate, "0.00"))
                    If Data2(stock).MA5rate > 0 Then
                        item.SubItems(13).ForeColor = System.Drawing.Color.Red
                    ElseIf Data2(stock).MA5rate < 0 Then
                        item.SubItems(13).ForeColor = System.Drawing.Color.Blue
                    Else
                        item.SubItems(13).ForeColor = System.Drawing.Color.Black
                    End If

                    item.SubItems.Add(Format(Data2(stock).STC_D, "0.0"))
                    If Data2(stock).STC_D >= 75 Then
                        item.SubItems(14).ForeColor = System.Drawing.Color.Red
                    ElseIf Data2(stock).STC_D <= 25 Then
                        item.SubItems(14).ForeColor = System.Drawing.Color.Blue
                    Else
                        item.SubItems(14).ForeColor = System.Drawing.Color.Black
                    End If
                    If Data2(stock).STC = 1 Then
                        item.SubItems(14).BackColor = Drawing.Color.Pink
                    ElseIf Data2(stock).STC = 2 Then
                        item.SubItems(14).BackColor = Drawing.Color.Cyan
                    End If

                End If
            End If

            ' While PopSortStop is on, popup rows are built but never added, so the popup keeps
            ' its current contents.
            If lid = 3 And PopSortStop = True Then
                Exit Sub
            End If

            If lid = 4 Then
                ' History rows are inserted at the top, so the newest row comes first.
                lv.Items.Insert(0, item)
            Else
                lv.Items.Add(item)
            End If
        Catch ex As Exception

        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Returns True as soon as any stock from 1 to nStockMax has its delete flag set, and False
    ''' when none does.
    ''' </summary>
    Private Function checkDelete() As Boolean
        Dim i As Integer
        For i = 1 To nStockMax
            If Data2(i).delete = True Then
                Return True
            End If
        Next i
        Return False
    End Function


End Class
