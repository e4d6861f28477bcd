' Loads the table of watched stocks that the rest of the form reads. Read_Portfolio parses a
' portfolio text file line by line into the next free slots of Data2 and Data3, storing each
' slot's name, DDE topic, previous close (zenjtsu) and daily price bounds. Names, margin class and
' closes come from the RSS DDE server through Get_value, or from a finance web page through
' Get_price, and lines that fail are appended to FailedImport.txt by printFailedImport. Read_1Legs
' and Read_5Legs copy CSV price history from the ATLAS folder under My Documents into Price1Legs
' and Price5Legs under the same slot numbers, so they need each slot's code, and for Read_5Legs
' its zenjtsu, already set. Read_Supervision marks stocks and sets their alarm fields from
' Supervision.txt.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports Microsoft.VisualBasic.FileIO
Imports NDde.Client


Partial Public Class FormMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Read_Portfolio stops once the next slot reaches 301, and the shown loops start at slot 1, so
    ''' stocks sit in slots 1 to 300.
    ''' </summary>
    Public Const MaxStocks As Integer = 301
    Public Data(,) As Datatype
    Public Data2() As Data2type
    ''' <summary>
    ''' Index of the last occupied slot: Read_Portfolio appends from nStockMax + 1, and the loops in
    ''' Read_5Legs run over 1..nStockMax.
    ''' </summary>
    Public nStockMax As Integer
    ''' <summary>
    ''' Per slot, element 0 holds the number of history columns Read_1Legs read (0 when the file is
    ''' missing), and each column value follows it, repeated 15 times, from element 1.
    ''' </summary>
    Private Price1Legs(,) As Integer
    ''' <summary>
    ''' Per slot, 1800 entries from Read_5Legs (19 CSV fields repeated 75 times, then the last field
    ''' for 375 more). An element 0 still at 0 marks a stock that was not found.
    ''' </summary>
    Private Price5Legs(,) As Integer
    ''' <summary>
    ''' Set to False whenever a history CSV is missing, malformed or fails to read.
    ''' </summary>
    Public TakedaMode As Boolean
    Public Data3() As Data3type
    ''' <summary>
    ''' Played, if the file exists, on each failed DDE lookup in Read_Portfolio.
    ''' </summary>
    Private SoundFile
    ''' <summary>
    ''' Compared as text against "HH:mm:ss" literals, which orders times correctly only with
    ''' zero-padded two-digit fields.
    ''' </summary>
    Public NowTime As String
    ''' <summary>
    ''' When True, Read_Portfolio skips the fixed-format branch and takes every line's code from its
    ''' first four-digit run, looking the name up over DDE.
    ''' </summary>
    Public DoCheck As Boolean
    ''' <summary>
    ''' When True, Read_Portfolio asks DDE for the margin class of each stock found by code alone.
    ''' </summary>
    Public TaishakuON As Boolean
    ''' <summary>
    ''' When True, each new slot gets SeqData arrays and CalcIndex, and takes its previous close
    ''' from SeqData(1) instead of a quote lookup.
    ''' </summary>
    Public TechExec As Boolean
    ''' <summary>
    ''' When True, Read_Portfolio loads each new stock's history file through Read_1Legs.
    ''' </summary>
    Public GetATLAS As Boolean

    ''' <summary>
    ''' Returns 0 when the file is missing; otherwise the index of the last occupied slot. Example:
    ''' with nStockMax 10 and three accepted lines, stock ends at 14 and 13 is returned.
    ''' </summary>
    Public Function Read_Portfolio(ByVal FileName As String) As Integer
        If System.IO.File.Exists(FileName) = False Then
            Read_Portfolio = 0
            Exit Function
        End If
        Dim code As Integer
        ' The next free slot starts after the stocks held, so later calls append after earlier
        ' entries and after stocks registered since.
        Dim stock As Integer = nStockMax + 1
        Dim i As Integer
        Dim hFile As Integer = FreeFile()

        FileOpen(hFile, FileName, OpenMode.Input)
        Dim pattern As String = "\d{4}"
        ' Matches a line that begins with four digits, any character, market letter T, O or Q,
        ' then S or whitespace, such as "1234.T ".
        Dim pattern1 As String = "^(\d{4}.[TOQ][S\s])"
        ' Four digits, any character, then I; a hit sets the ipo flag.
        Dim pattern2 As String = "\d{4}.I"
        Dim objRegex As New Regex(pattern)
        Dim objRegex1 As New Regex(pattern1, RegexOptions.Singleline)
        Dim objRegex2 As New Regex(pattern2)
        Dim m As Match
        Dim topic As String
        Dim name As String
        Dim strBuf As String
        Do Until EOF(hFile)
            If stock >= MaxStocks Then
                MsgBox("登録銘柄数が300に達しました", MsgBoxStyle.OkOnly + MsgBoxStyle.MsgBoxSetForeground)
                Exit Do
            End If
            strBuf = LineInput(hFile)
            Dim m1 As Match = objRegex1.Match(strBuf)

            ' The fixed-format branch trusts the line itself: the code is its first four
            ' characters, the name is the text after the first comma, and a trailing 貸借 gives
            ' margin status, with no DDE call.
            If DoCheck = False And m1.Success Then   '東証の場合（不動産投資法人等が含まれている）
                ' Trim drops the whitespace the pattern may include, so name becomes the topic
                ' code, such as "1234.T".
                name = Trim(m1.Groups(0).Value)
                code = CInt(Strings.Left(strBuf, 4))
                If strBuf.Length < 9 Then
                    MsgBox("銘柄コードの記述が正しくありません： " & strBuf)
                    printFailedImport(code)
                    GoTo Label20
                End If
                ' Only slots below the current one are searched, covering both stocks held before
                ' the call and lines already read; a repeated code is skipped silently.
                For i = 1 To stock - 1
                    If code = Data2(i).code Then
                        GoTo Label20
                    End If
                Next

                If Strings.Right(strBuf, 2) = "貸借" Then
                    Data2(stock).taishaku = True
                    ' The comma position from InStr is 1-based, so it serves as the 0-based start
                    ' just past the comma; the length drops 貸借 and one separator. "1234.T,Name,貸借"
                    ' (14 characters, comma at 7) gives Substring(7, 4) = "Name".
                    topic = strBuf.Substring(InStr(strBuf, ","), strBuf.Length - InStr(strBuf, ",") - 3)
                Else
                    topic = Strings.Right(strBuf, strBuf.Length - InStr(strBuf, ","))
                End If
            Else
                ' The ipo flag goes on the current slot before the code is known; if the line is
                ' then skipped, Label20 clears it again.
                m1 = objRegex2.Match(strBuf)
                If m1.Success Then
                    Data2(stock).ipo = True
                End If
                m = objRegex.Match(strBuf)
                If m.Success Then
                    Dim teststr As String = m.Groups(0).Value
                    If Strings.Left(teststr, 1) = "0" Then
                        GoTo Label20    'コードの先頭が0の場合(0,,255となるケース)
                    End If
                    code = CInt(teststr)
                Else
                    GoTo Label20
                End If
                ' A duplicate code can still set ipo on the existing slot, but never clears it.
                For i = 1 To stock - 1
                    If code = Data2(i).code Then
                        m1 = objRegex2.Match(strBuf)
                        If m1.Success Then
                            Data2(i).ipo = True
                            GoTo Label20
                        Else
                            GoTo Label20
                        End If
                    End If
                Next
                ' Every stock found this way is addressed on the .T topic, whatever market the
                ' line names.
                topic = code & ".T"
                If topic = "" Then
                    If My.Computer.FileSystem.FileExists(SoundFile) Then
                        My.Computer.Audio.Play(SoundFile)
                    End If

                    printFailedImport(code)

                    Dialog読み込み中.LabelFailImp.Visible = True

                    GoTo Label20
                End If
                ' From here on, name holds the DDE topic and topic receives the looked-up text.
                name = topic
                '信用銘柄の区別
                If TaishakuON = True Then
                    topic = Get_value(name, "信用貸借区分")
                    If topic = "ERR" Then
                        If My.Computer.FileSystem.FileExists(SoundFile) Then
                            My.Computer.Audio.Play(SoundFile)
                        End If

                        printFailedImport(code)

                        Dialog読み込み中.LabelFailImp.Visible = True
                        GoTo Label20 'タイムアウト等の一時的エラーに対応
                    End If
                    If InStr(topic, "貸借") > 0 Then
                        Data2(stock).taishaku = True
                    End If
                End If

                topic = Get_value(name, "銘柄名称")
                If topic = "ERR" Then
                    If My.Computer.FileSystem.FileExists(SoundFile) Then
                        My.Computer.Audio.Play(SoundFile)
                    End If

                    printFailedImport(code)

                    Dialog読み込み中.LabelFailImp.Visible = True
                    GoTo Label20 'タイムアウト等の一時的エラーに対応
                End If
                ' The DDE reply ends in Chr(0); everything from that character on is cut off.
                topic = topic.Substring(0, InStr(topic, Chr(0)) - 1)
            End If

            ' In both branches topic now holds the display name and name holds the topic code, so
            ' they are stored crosswise.
            Data2(stock).name = topic
            Data2(stock).topic = name
            Data3(stock).topic = name
            Data2(stock).code = code
            Data2(stock).codeName = Data2(stock).code & " " & Data2(stock).name 'PORTからタイトル付け（なお、コード重複は除く）
            If GetATLAS Then Read_1Legs(stock)
            If TechExec Then
                ' ReDim Preserve sizes the three arrays to indexes 0..10, keeping any existing
                ' values, before CalcIndex(stock) runs.
                ReDim Preserve Data2(stock).SeqData(10)
                ReDim Preserve Data2(stock).SeqDataH(10)
                ReDim Preserve Data2(stock).SeqDataL(10)
                CalcIndex(stock)
            End If

            ' The text comparison selects 06:00:01 through 09:00:00 as the pre-open window.
            If NowTime > "06:00:00" AndAlso NowTime < "09:00:01" Then
                If TechExec Then
                    ' With technical data, the close in SeqData(1) is used, a 0 there becomes 1,
                    ' and the value is also copied into SeqData(0).
                    Topic = Data2(stock).SeqData(1)
                    If Topic = 0 Then Topic = 1
                    Data2(stock).SeqData(0) = CInt(Topic)
                Else
                    ' After 08:00 the RSS server is asked for 前日終値; earlier, the close is scraped
                    ' from the finance page by Get_price.
                    If NowTime > "08:00:00" Then
                        Topic = Get_value(Data2(stock).topic, "前日終値")
                    Else
                        Topic = Get_price(Data2(stock).code)
                    End If
                End If
                ' An empty or failed ("ERR") result leaves zenjtsu as it was, 0 for a fresh slot,
                ' so both bounds below come from 0.
                If Topic <> "" And Topic <> "ERR" Then
                    Data3(stock).price = CInt(Topic)
                    Data2(stock).zenjtsu = CInt(Topic)
                    Data(stock, 0).price = CInt(Topic)
                Else
                    Data3(stock).price = 0
                End If
            Else
                If Data2(stock).SeqData IsNot Nothing Then Data2(stock).zenjtsu = Data2(stock).SeqData(1) 'APIで前日終値が取得できる場合でも、テクニカル用終値があればそれを使用
                Data3(stock).price = -1 '後場REFRESHで意味あり
            End If
            ' The upper bound is the previous close plus PriceRange, rounded up to a multiple of
            ' the tick at that price. A bound of 1305 with tick 10 gives 1305 \ 10 * 10 + 10 =
            ' 1310, while 1300 stays as it is.
            If Data2(stock).zenjtsu <> 0 Then
                Dim bound As Integer = Data2(stock).zenjtsu + PriceRange(Data2(stock).zenjtsu)
                Dim tick = PriceTick(bound)
                If bound Mod tick <> 0 Then bound = (bound \ tick) * tick + tick
                Data2(stock).upBound = bound
            Else
                Data2(stock).upBound = 0 '東証でも初値前に存在する場合(新規登録のケース：値付き)
            End If
            ' The lower bound is not rounded, and with zenjtsu 0 it is also computed from 0.
            Data2(stock).lowBound = Data2(stock).zenjtsu - PriceRange(Data2(stock).zenjtsu)
            ' The quote arrays of both Data2 and Data3 are sized to indexes 0..7.
            ReDim Preserve Data2(stock).kkehaiR(7)
            ReDim Preserve Data2(stock).ukehaiR(7)
            ReDim Preserve Data3(stock).kkehaiR(7)
            ReDim Preserve Data3(stock).ukehaiR(7)
            ' Only a fully stored line advances the slot. DoEvents keeps the form responsive
            ' during long loads.
            stock += 1
            Application.DoEvents()
Label20:
            ' A skipped line leaves its slot to the next one, so the flags it set there are cleared.
            Data2(stock).ipo = False
            Data2(stock).taishaku = False
        Loop
        FileClose(hFile)
        Read_Portfolio = stock - 1
    End Function

    ''' <summary>
    ''' Reads only the first record of ATLAS\株価データ\&lt;code&gt;.csv and ignores column 0. With 3
    ''' columns, element 0 gets 2, elements 1–15 get column 1 and elements 16–30 get column 2.
    ''' Fields convert implicitly to Integer, so a non-numeric field throws into the Catch.
    ''' </summary>
    Private Sub Read_1Legs(ByVal stock As Integer)
        Dim code As Integer
        code = Data2(stock).code
        Dim file As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\ATLAS\株価データ\" & code & ".csv"
        If System.IO.File.Exists(file) = False Then
            ' Zero columns tells later readers that no history exists for this stock.
            Price1Legs(stock, 0) = 0
            Exit Sub
        End If
        Try
            Using parser As New TextFieldParser(file, Encoding.GetEncoding("Shift-JIS"))
                parser.TextFieldType = FieldType.Delimited
                parser.SetDelimiters(",")
                ' 1行読み込む
                Dim columns As String()
                Dim leg As Integer
                Dim i As Integer
                Dim p As Integer
                columns = parser.ReadFields()
                p = 0
                Price1Legs(stock, p) = columns.Length - 1
                For leg = 1 To columns.Length - 1
                    For i = 0 To 14
                        p = p + 1
                        Price1Legs(stock, p) = columns(leg)
                    Next
                Next
            End Using
        Catch ex As Exception
            ' Any failure only warns and turns TakedaMode off; entries already written stay in
            ' place.
            MessageBox.Show(code & ".csv 過去データの読み込みでエラーが発生しました。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TakedaMode = False
        End Try

    End Sub

    ''' <summary>
    ''' Fills Price5Legs for every held stock from ATLAS\for24ma_last19.csv, and does nothing after
    ''' 15:00:00.
    ''' </summary>
    Private Sub Read_5Legs()
        Dim stock As Integer
        Dim file As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\ATLAS" & "\for24ma_last19.csv"
        If NowTime > "15:00:00" Then
            Exit Sub    '15時にチエックがかかった場合
        End If
        If System.IO.File.Exists(file) = False Then
            MsgBox("for24ma_last19.csvファイルがありません。")
            TakedaMode = False
            Exit Sub
        End If

        Try
            Using parser As New TextFieldParser(file, Encoding.GetEncoding("Shift-JIS"))

                parser.TextFieldType = FieldType.Delimited
                parser.SetDelimiters(",")
                ' 1行読み込む
                Dim columns As String()
                Dim leg As Integer
                Dim i As Integer
                Dim p As Integer
                ' The first four records are headers and are discarded.
                parser.ReadFields()
                parser.ReadFields()
                parser.ReadFields()
                parser.ReadFields()
                Do Until parser.EndOfData
                    columns = parser.ReadFields()
                    ' Only records whose first field is 1 are checked: they need exactly 25 fields
                    ' and a numeric code in field 2. A 15:00 file is accepted only up to 09:05:00,
                    ' and any other time only from 09:00:00. A failed check exits before the
                    ' fill-in loop below.
                    If columns(0) = 1 Then
                        If Not IsNumeric(columns(2)) Or columns.Length <> 25 Then
                            MsgBox("for24ma_last19ファイルの形式が正しくありません。")
                            TakedaMode = False
                            Exit Sub
                        End If
                        If (columns(1) = "15:00" And NowTime > "09:05:00") Or (columns(1) <> "15:00" And NowTime < "09:00:00") Then
                            MsgBox("for24ma_last19ファイルの時刻が正しくありません。")
                            TakedaMode = False
                            Exit Sub
                        End If
                    End If
                    ' Each record is compared with every held slot, matching the text of field 2
                    ' against the Integer code.
                    For stock = 1 To nStockMax
                        p = 0
                        If Data2(stock).code = columns(2) Then
                            ' Fields 6 to 24 give 19 values, each repeated 75 times into elements
                            ' 0–1424; field 24 then fills five more blocks of 75, elements
                            ' 1425–1799.
                            For leg = 6 To 24
                                For i = 0 To 74
                                    Price5Legs(stock, p) = columns(leg)
                                    p = p + 1
                                Next
                            Next
                            For leg = 1 To 6 - 1
                                For i = 0 To 74
                                    Price5Legs(stock, p) = columns(24)
                                    p = p + 1
                                Next
                            Next
                        End If
                    Next
                Loop
            End Using
        Catch ex As Exception
            MessageBox.Show("for24ma_last19.csvファイルの読み込みでエラーが発生しました。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            TakedaMode = False
        End Try
        ' Runs after a normal end or after the Catch. Each slot whose element 0 is still 0 is
        ' reported and filled with zenjtsu through index 1800.
        For stock = 1 To nStockMax
            If Price5Legs(stock, 0) = 0 Then
                MsgBox(Data2(stock).codeName & "をfor24ma_last19で参照出来ませんでした。")
                For i As Integer = 0 To 1800
                    Price5Legs(stock, i) = Data2(stock).zenjtsu
                Next
            End If
        Next

    End Sub
    ''' <summary>
    ''' Reads Supervision.txt, one stock per comma-separated record: code, chase, ALARMU and ALARMD.
    ''' A missing file is ignored.
    ''' </summary>
    Public Sub Read_Supervision()
        Dim file As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\ATLAS" & "\Supervision.txt"
        If System.IO.File.Exists(file) = False Then
            Exit Sub
        End If
        Try
            Using parser As New TextFieldParser(file, Encoding.GetEncoding("Shift-JIS"))
                parser.TextFieldType = FieldType.Delimited
                parser.SetDelimiters(",")
                ' 1行読み込む
                Dim columns As String()
                Do Until parser.EndOfData
                    columns = parser.ReadFields()
                    ' A non-numeric first field is reported and the record is skipped; reading
                    ' goes on.
                    If Not IsNumeric(columns(0)) Then
                        MsgBox("特別監視銘柄ファイルの形式が正しくありません。")
                    Else
                        Dim code As Integer = columns(0)
                        ' code2stock gives the slot. The mark is set before the field count is
                        ' checked, so a one-field record still marks its stock and then ends the
                        ' whole read.
                        Dim stock As Integer = code2stock(code)
                        Data2(stock).mark = True
                        If columns.Length <= 1 Then
                            MsgBox("特別監視銘柄ファイルの形式が正しくありません。")
                            Exit Sub
                        End If
                        ' Fields 1 to 3 are read without a length check, so a record with two or
                        ' three fields throws, and the Catch ends the read with a warning.
                        Data2(stock).chase = columns(1)
                        Data2(stock).ALARMU = columns(2)
                        Data2(stock).ALARMD = columns(3)
                    End If
                Loop
            End Using
        Catch ex As Exception
            MessageBox.Show("特別監視銘柄ファイルの読み込みでエラーが発生しました。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Opens a new DDE conversation with server RSS on topic and requests item param as format 1
    ''' with a 30000 ms timeout. The reply is decoded with the default encoding and keeps its
    ''' trailing null. Any failure returns "ERR".
    ''' </summary>
    Public Function Get_value(ByVal topic As String, ByVal param As String) As String
        Dim value As String = "ERR"
        ' Static, so the count of not-found errors builds up over the whole run; nothing here
        ' resets it, and the 20th error ends the program.
        Static errcount As Integer
        Application.DoEvents()
        Try
            Using client As New DdeClient("RSS", topic)
                client.Connect()
                Dim buf() As Byte = client.Request(param, 1, 30000)
                value = Encoding.Default.GetString(buf)
            End Using
        Catch ex As Exception
            ' An unreachable server stops Timer1 and exits the process at once.
            If InStr(ex.Message, "Make sure the server") > 0 Then
                Timer1.Enabled = False
                MsgBox("RSSを起動してください。")
                Environment.Exit(0)
            ElseIf InStr(ex.Message, "failed to request") > 0 Then
                SystemLogOut(ex.Message & ",  該当する銘柄が見つかりません。>" & topic)
                errcount = errcount + 1
                If errcount >= 20 Then
                    SystemLogOut("マーケットスピードが起動しているか確認してください。")
                    Timer1.Enabled = False
                    MsgBox("マーケットスピードが起動しているか確認してください。" & vbNewLine & "RSSを再起動してください。")
                    Environment.Exit(0)
                End If
            End If
            ' Every exception is logged, including the two handled above.
            SystemLogOut(ex.Message)
        End Try
        Return value
    End Function
    ''' <summary>
    ''' Downloads the detail page for code from My.Settings.FinanceSite and returns the first code
    ''' followed by a dot and O, T or Q, such as "1234.T". No match or any error returns an empty
    ''' string.
    ''' </summary>
    Public Function Check_stock(ByVal code As Integer) As String
        Dim Res As System.Net.WebResponse
        Dim strm As System.IO.Stream
        Dim sr As System.IO.StreamReader
        Dim HTML As String
        Dim pattern As String = ""
        Dim objRegex As Regex
        Dim m As Match
        Dim returnstr As String
        Dim url As String = My.Settings.FinanceSite & "/stocks/detail/?code=" & code
        Try
            Res = System.Net.WebRequest.Create(url).GetResponse
            strm = Res.GetResponseStream
            sr = New System.IO.StreamReader(strm, System.Text.Encoding.GetEncoding("UTF-8"))
            pattern = code & "\.[OTQ]"
            HTML = sr.ReadToEnd()
            Res.Close()
            objRegex = New Regex(pattern, RegexOptions.Singleline)
            m = objRegex.Match(HTML)
            If m.Success Then
                returnstr = m.Groups(0).Value
            Else
                returnstr = ""
            End If
        Catch ex As Exception
            SystemLogOut("In Check_stock 株チェックエラー")
            returnstr = ""
        End Try
        Return returnstr
    End Function
    ''' <summary>
    ''' Scrapes the same page for the text inside the strong element before the date span. A numeric
    ''' value such as "1,098" is returned unchanged, since IsNumeric accepts the comma. Text
    ''' containing 最終気配 is cut before its first "(", and text containing 前日終値 before its first
    ''' "&lt;".
    ''' </summary>
    Public Function Get_price(ByVal code As Integer) As String
        Dim Res As System.Net.WebResponse
        Dim strm As System.IO.Stream
        Dim sr As System.IO.StreamReader
        Dim HTML As String
        Dim pattern As String = ""
        Dim objRegex As Regex
        Dim m As Match
        Dim returnstr As String
        Dim url As String = My.Settings.FinanceSite & "/stocks/detail/?code=" & code
        Try
            Res = System.Net.WebRequest.Create(url).GetResponse
            strm = Res.GetResponseStream
            sr = New System.IO.StreamReader(strm, System.Text.Encoding.GetEncoding("UTF-8"))
            pattern = "<dd class=""ymuiEditLink mar0""><strong>(.*)</strong><span class=""date yjSt"">"
            '<dd class="ymuiEditLink mar0"><strong>1,098</strong><span class="date yjSt">(05/07)</span></dd>、値がない場合もある
            HTML = sr.ReadToEnd()
            Res.Close()
            objRegex = New Regex(pattern, RegexOptions.Singleline)
            m = objRegex.Match(HTML)
            ' With no match, Groups(1).Value is empty, so the chain ends in the empty result that
            ' Read_Portfolio treats as no close.
            Dim value As String = m.Groups(1).Value
            If m.Success And IsNumeric(value) Then
                returnstr = value
            ElseIf InStr(value, "最終気配") <> 0 Then
                returnstr = value.Substring(0, InStr(value, "(") - 1)
            ElseIf InStr(value, "前日終値") <> 0 Then
                returnstr = value.Substring(0, InStr(value, "<") - 1)
            Else
                returnstr = ""
            End If
        Catch ex As Exception
            SystemLogOut("In Get_price 値取得エラー")
            returnstr = ""
        End Try
        Return returnstr
    End Function

    ''' <summary>
    ''' Appends one "code,date" line to ATLAS\FailedImport.txt, using the first ten characters of
    ''' the current date-time string. It does nothing if the ATLAS folder is missing and ignores
    ''' write errors.
    ''' </summary>
    Private Sub printFailedImport(code As Integer)
        Dim hFile As Integer
        Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\ATLAS"
        Dim datestr As String = Strings.Left(Date.Now, 10)
        Dim filname As String
        Try
            If System.IO.Directory.Exists(folder) = False Then
                Exit Sub
            End If
            hFile = FreeFile()
            filname = folder & "\FailedImport.txt"
            FileOpen(hFile, filname, OpenMode.Append) 'テキストファイルのオープン
            PrintLine(hFile, code & "," & datestr)
            FileClose(hFile)
        Catch ex As Exception
            '例外処理
        End Try

    End Sub


End Class
