Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form
#Region "プロパティ"
    ''' <summary>
    ''' Sorts the Sorttype entries from lngStart to lngEnd in place, largest score first. Each
    ''' entry's stock moves together with its score. For example, scores 3, 9, 5 over indices 0 to 2
    ''' take the middle 9 as pivot, find nothing larger, and place 9 first, which gives 9, 3, 5. The
    ''' call then recurses on indices 1 to 2. Any exception is logged instead of raised, and that
    ''' can leave the range partly sorted.
    ''' </summary>
    Public Sub QuickSort(ByRef lngArray As Sorttype(), ByVal lngStart As Long, ByVal lngEnd As Long)
        Try
            Dim lngLeft As Long
            Dim lngRight As Long
            Dim sglPivot As Long
            Dim intPivot As Integer
            Dim sglWork As Long
            Dim intWork As Integer
            ' A range of one entry or none needs no work, and this also ends the recursion.
            If (lngStart >= lngEnd) Then Exit Sub
            lngLeft = lngStart
            lngRight = lngStart + 1
            ' The middle entry is the pivot. Its value is held in locals, and its slot takes the
            ' start entry, so the start slot is free for the pivot at the end.
            sglPivot = lngArray(((lngStart + lngEnd) \ 2)).score
            intPivot = lngArray(((lngStart + lngEnd) \ 2)).stock
            lngArray(((lngStart + lngEnd) \ 2)).score = lngArray(lngStart).score
            lngArray(((lngStart + lngEnd) \ 2)).stock = lngArray(lngStart).stock
            Do Until lngRight > lngEnd
                ' Only scores strictly greater than the pivot are moved left. Equal scores stay to
                ' the right of the pivot's final position.
                If (lngArray(lngRight).score > sglPivot) Then
                    lngLeft = lngLeft + 1
                    sglWork = lngArray(lngLeft).score
                    intWork = lngArray(lngLeft).stock
                    lngArray(lngLeft).score = lngArray(lngRight).score
                    lngArray(lngLeft).stock = lngArray(lngRight).stock
                    lngArray(lngRight).score = sglWork
                    lngArray(lngRight).stock = intWork
                End If
                lngRight = lngRight + 1
            Loop
            ' lngLeft is the last slot holding a larger score. Its entry is swapped into the start
            ' slot, and the pivot goes into lngLeft, its final place.
            lngArray(lngStart).score = lngArray(lngLeft).score
            lngArray(lngStart).stock = lngArray(lngLeft).stock
            lngArray(lngLeft).score = sglPivot
            lngArray(lngLeft).stock = intPivot
            QuickSort(lngArray, lngStart, lngLeft - 1)
            QuickSort(lngArray, lngLeft + 1, lngEnd)
        Catch ex As Exception
            SystemLogOut(ex.Message + " in Sort")
        End Try
    End Sub
    Sub SystemLogOut(ByVal msg As String)
        Dim logFilePath As String = Environment.GetFolderPath(
        Environment.SpecialFolder.MyDocuments) + "\ATLAS"
        Dim logFileName As String = logFilePath + "\ATLAS.log"

        'ログファイル用フォルダが存在しなければ書き込まない
        If Directory.Exists(logFilePath) = False Then
            Exit Sub
        End If

        'ログファイルの書き込み
        Dim FileNo As Integer
        ' FreeFile returns an unused file number. That number is tied to this single open, append
        ' and close sequence.
        FileNo = FreeFile()

        FileOpen(FileNo, logFileName, OpenMode.Append)
        ' The timestamp and the message are written as separate print fields on one appended line.
        PrintLine(FileNo, Now, msg)
        FileClose(FileNo)
    End Sub
    ''' <summary>
    ''' Sends one 48-byte UDP request to port 123 of the given IP address and builds a DateTime from
    ''' the reply. Any socket error, including the 5000 ms receive timeout, returns the local clock
    ''' instead. The server must be a numeric address, because it is parsed and not resolved.
    ''' </summary>
    Public Function DoSocketNTPTime(ByVal server As String) As DateTime
        Dim NTPData(47) As [Byte]        'NTP data
        Dim RecvBuff(50) As [Byte]        '受信バッファ
        Dim iAns As IPAddress            'サーバのIP
        Dim iep As IPEndPoint            '接続先
        Dim pSocket As Socket            'ソケット

        NTPData(0) = 11     '0b:00001011

        iAns = IPAddress.Parse(server)    'サーバ
        iep = New IPEndPoint(iAns, 123)
        pSocket = New Socket(AddressFamily.InterNetwork, _
                            SocketType.Dgram, ProtocolType.Udp)
        ' For UDP, Connect only fixes the default remote endpoint, so the Connected check does not
        ' prove that the server answered.
        pSocket.Connect(iep)
        If pSocket.Connected = False Then
            Return Date.Now
        End If

        pSocket.ReceiveTimeout = 5000
        Try
            pSocket.Send(NTPData) 'data Send
            pSocket.Receive(RecvBuff)            '受信
        Catch ex As SocketException
            Return Date.Now
        Finally
            pSocket.Close()                        'ソケットクローズ
        End Try

        'メモ：0x1BはNTPバージョン3
        Dim iA, iB, iC, iD As Decimal
        Dim intpart As Decimal
        Dim [rem] As Decimal

        ' Bytes 40 to 43 are combined big-endian into the whole-seconds part of the reply's
        ' transmit timestamp.
        iA = (CType(RecvBuff(40), Decimal)) * &H1000000
        iB = (CType(RecvBuff(41), Decimal)) * &H10000
        iC = (CType(RecvBuff(42), Decimal)) * &H100
        iD = (CType(RecvBuff(43), Decimal))

        intpart = iA + iB + iC + iD

        ' NTP counts seconds from 1900. Subtracting 2208988800 gives seconds from 1970, which
        ' matches the "1970/01/01" base used below.
        intpart = Decimal.Subtract(intpart, 2208988800)
        ' This splits the seconds into days, hours, minutes and seconds. For example, 90061 gives
        ' 1 day with remainder 3661, which is 1 hour, 1 minute and 1 second.
        iA = CType(CLng(intpart) \ (24 * 60 * 60), Decimal)
        [rem] = Decimal.Remainder(intpart, (24 * 60 * 60))
        iB = CType(CLng([rem]) \ (60 * 60), Decimal)
        [rem] = Decimal.Remainder([rem], (60 * 60))
        iC = CType(CLng([rem]) \ 60, Decimal)
        [rem] = Decimal.Remainder([rem], 60)                        ' 秒

        ' The date and the time are joined into one string and converted to a DateTime.
        Dim work As DateTime = _
        DateAdd("d", CDbl(iA), "1970/01/01") & "　" & iB & ":" & iC & ":" & [rem]

        ' The result is shifted by a fixed nine hours. The machine's time-zone setting is not
        ' consulted.
        work = DateAdd("h", 9, work)

        Return work
    End Function
    ''' <summary>
    ''' Maps a stock code to its Data2 slot by a linear scan of slots 1 to nStockMax, and the first
    ''' match wins. An empty or unknown code returns 0, which callers treat as not found.
    ''' </summary>
    Public Function code2stock(ByVal code As String) As Integer
        Dim result As Integer
        If code = "" Then
            code2stock = 0
            Exit Function
        End If
        result = 0
        Dim i As Integer
        For i = 1 To nStockMax
            If code = Data2(i).code Then
                result = i
                Exit For
            End If
        Next
        code2stock = result
    End Function
    ''' <summary>
    ''' Returns the price step for a price. The tests run in rising order, so the last threshold
    ''' exceeded wins. For example, 4000 gives 5, while exactly 3000 stays at 1 because each test is
    ''' strict.
    ''' </summary>
    Function PriceTick(Price As Integer) As Integer
        PriceTick = 1
        If Price > 3000 Then PriceTick = 5
        If Price > 5000 Then PriceTick = 10
        If Price > 30000 Then PriceTick = 50
        If Price > 50000 Then PriceTick = 100
        If Price > 300000 Then PriceTick = 500
        If Price > 500000 Then PriceTick = 1000
        If Price > 3000000 Then PriceTick = 5000
        If Price > 5000000 Then PriceTick = 10000
    End Function
    ''' <summary>
    ''' The Boolean from GetContainState is converted to this String return type, so callers get
    ''' "True" or "False".
    ''' </summary>
    Private Function GetClientContainState(ByVal ctrl As Control) As String
        Dim rect As Rectangle = ctrl.ClientRectangle
        'コントロールのクライアント領域の位置とサイズを取得する
        'コントロールの内側かどうか調べる
        GetClientContainState = GetContainState(ctrl, rect)
    End Function

    Private Function GetContainState(ByVal ctrl As Control, ByVal rect As Rectangle) As Boolean
        'マウスカーソルの位置をコントロールのクライアント座標に変換
        Dim cursorPos As Point = MousePosition
        ' MousePosition is in screen coordinates. It is converted to the control's client
        ' coordinates so it can be compared with ClientRectangle.
        Dim clientPos As Point = ctrl.PointToClient(cursorPos)

        'コントロールの範囲内にカーソルがあるか調べる
        GetContainState = rect.Contains(clientPos)
    End Function

    ''' <summary>
    ''' Builds per-minute price series for every registered stock from the broker's RSS add-in. One
    ''' formula per stock is written into a hidden Excel workbook, the sheet is refreshed and saved
    ''' as CSV, and the CSV is read into Price1Legs. GetOKASAN and nRSS are shared with other code
    ''' and can stop the read partway.
    ''' </summary>
    Private Sub SetOkasanRSS()
        ' Waits for OkasanRuning to clear, keeping the UI responsive with one DoEvents each
        ' second.
        While OkasanRuning = True
            Application.DoEvents()
            Threading.Thread.Sleep(1000)
        End While
        Dim folderPath As String
        folderPath = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\ATLAS"
        Dim filePath As String = folderPath + "\RSS.xlsm"
        Dim R As String
        Dim C1 As String
        Dim i As Integer
        Dim j2 As Integer
        Dim j3 As Integer
        Dim j As Integer
        Dim k As Integer
        j2 = 0
        k = 0
        Dim ps = Diagnostics.Process.GetProcessesByName("OkasanRSS2")
        Dim Id As String = String.Empty
        For Each p As Process In ps
            Id &= p.Id & Environment.NewLine
        Next
        ' If no OkasanRSS2 process is running, the whole application exits after the message.
        If Id = String.Empty Then
            MsgBox("岡三RSSを起動してください。")
            Environment.Exit(0)
        End If
        Dim MyExcel As Excel.Application = CreateObject("Excel.Application", "")
        Dim MyWorkBooks As Excel.Workbooks
        Dim MyWorkbook As Excel.Workbook
        Dim MySheet As Excel.Worksheet
        MyExcel.Visible = False
        Try
            MyWorkbooks = MyExcel.Workbooks
            MyWorkbook = MyWorkbooks.Open(filePath)
        Catch ex As Exception
            MsgBox("RSS.xlsmファイルがありません。")
            MyExcel.Quit()
            Exit Sub
        End Try


        ' Retries without limit until the first worksheet can be read.
        While True
            Try
                MySheet = MyWorkbook.Worksheets(1)
                Exit While
            Catch ex As Exception
            End Try
        End While

        For k = 1 To nStockMax
            i = k
            If i > nStockMax Then
                Exit For
            End If
            Dim C0 As Integer
            C0 = Data2(i).code
            ' This gives a lowercase column name in row 2 for each stock. For example, 1 gives
            ' "a2", 26 gives "z2", 27 gives "aa2", and 52 takes the Mod branch and gives "az2".
            If k <= 26 Then
                C1 = Chr(96 + k) & 2
            ElseIf k Mod 26 = 0 Then
                C1 = Chr(96 + Int(k / 26) - 1) & "z" & 2
            Else
                C1 = Chr(96 + Int(k / 26)) & Chr(96 + k Mod 26) & 2
            End If
            ' The formula for stock k goes into row 1, column k, and refers to the cell C1 below
            ' it. The write is retried until Excel accepts it.
            R = "=CANDLE_M(""" & C0 & """,""""," & """1"",""3"",""終値""," & C1 & ",""D"",""600"")"
            While True
                Try
                    MySheet.Cells(1, k).value = R
                    Exit While
                Catch ex As Exception

                End Try
            End While
        Next
        ' This loop runs once: both the failure path and the end of the parse leave it.
        While True
            Try
                MyWorkbook.RefreshAll()
                MyExcel.DisplayAlerts = False
                ' The fifth control of the add-in's command bar is run. A 5-second pause follows
                ' before the sheet is saved as the RSS.csv that the parser reads.
                MyExcel.CommandBars("岡三RSS2").Controls(5).Execute()
                Application.DoEvents()
                Thread.Sleep(5000)
                filePath = folderPath + "\RSS.csv"
                MyExcel.DisplayAlerts = False
                MyWorkbook.SaveAs(filePath, 6)

            Catch ex As Exception
                Exit While
            End Try


            Try
                '　ファイルをオープンして全て読み込む
                '異なる文字コードのときは第２引数を使う
                Using parser As New FileIO.TextFieldParser(filePath,
                                                           System.Text.Encoding.GetEncoding("Shift-JIS"))
                    '区切り文字を「,」に設定
                    parser.TextFieldType = FileIO.FieldType.Delimited
                    parser.SetDelimiters(",")

                    '１行ずつファイルを読み込む
                    Dim RSSLine As String()
                    RSSLine = parser.ReadFields()

                    Dim R1 As Integer
                    R1 = RSSLine.Length
                    ' The header row's field count sets slot 0 of each column to 600.
                    For k = 1 To R1
                        i = k
                        Price1Legs(i, 0) = 600
                    Next

                    '2行目からデータを1行ずつ読み込み、分割されたそれぞれの要素を出力する
                    For j = 0 To 599  '1から600

                        Application.DoEvents()
                        ' GetOKASAN can be cleared by other code or by the empty-row check below.
                        ' When it is, the sheet range is cleared and saved, Excel quits, and the
                        ' method returns before the CSV is deleted.
                        If GetOKASAN = False Then
                            MySheet.Range("A1:KN601").Clear()
                            MyExcel.DisplayAlerts = False
                            MyWorkbook.Save()
                            MyExcel.Quit()
                            Exit Sub
                        End If
                        RSSLine = parser.ReadFields()
                        ' A missing or blank-led row only adds to nRSS. After 20 blank-led rows
                        ' the user is warned and GetOKASAN is cleared, which stops the read on the
                        ' next row.
                        If RSSLine Is Nothing Then
                            nRSS = nRSS + 1
                            GoTo NEXTL
                        End If
                        If RSSLine(0) = "" Then
                            nRSS = nRSS + 1
                            If nRSS >= 20 Then
                                MsgBox("岡三RSSからデータ取得ができませんでした。登録銘柄数の削減と岡三RSSの再起動を試してください。")
                                GetOKASAN = False
                            End If
                            GoTo NEXTL
                        End If
                        For k1 = 0 To RSSLine.Length - 1
                            i = k1 + 1
                            If i > nStockMax Then Exit For
                            ' In the first data row, an empty cell for an IPO stock sets slot 0 to
                            ' 0. Any other stock counts toward j2, and only the first such stock
                            ' shows the warning.
                            If j = 0 Then
                                If RSSLine(i - 1) = "" Then
                                    If Data2(i).ipo = True Then
                                        Price1Legs(i, 0) = 0
                                        Continue For
                                    Else
                                        j2 = j2 + 1
                                    End If
                                    If j2 = 1 Then MsgBox("一部の銘柄の時系列データが読み込めませんでした。登録銘柄数の削減を推奨します。")
                                End If
                            End If

                            ' An empty value for a non-IPO stock is replaced by the Price1Legs
                            ' value 15 below the last slot index written.
                            If RSSLine(i - 1) = "" Then
                                If Data2(i).ipo = True Then
                                    Continue For
                                Else
                                    RSSLine(i - 1) = Price1Legs(i, j3 - 15)
                                End If
                            End If
                            ' Each CSV row fills 15 consecutive slots per stock. For example, row
                            ' j = 2 fills slots 31 to 45 with the same price.
                            For l = 1 To 15
                                j3 = j * 15 + l
                                Price1Legs(i, j3) = CInt(RSSLine(i - 1))
                            Next
                        Next
NEXTL:
                    Next
                End Using

            Catch ex As Exception
            End Try
            Exit While
        End While

        MyExcel.DisplayAlerts = False
        MyWorkbook.Save()
        MyWorkbook.Close()
        MyExcel.Quit()
        MySheet = Nothing
        MyWorkbook = Nothing
        MyExcel = Nothing

        ' Deletes the CSV file after Excel has released the workbook.
        File.Delete(filePath)
    End Sub
    ''' <summary>
    ''' Starts the desktop trading app at MSFolder if no window titled MSVersion exists. It then
    ''' tries up to five times, 500 ms apart, to bring that window to the front. Next it sends keys
    ''' to open the login window, types LoginID and Password into it, and finally launches RSS.exe
    ''' from the same folder.
    ''' </summary>
    Private Sub autoLogin()
        Dim i As Integer
        Dim ARGs As String
        Dim window_name As String
        Dim class_name As String
        Dim winHdl As IntPtr
        Dim txtHdl As IntPtr
        ARGs = "Market Speed - ﾛｸﾞｲﾝ"
        Dim WS As Object = CreateObject("WScript.Shell")
        Try
            ' MSFolder must be a full path that contains a backslash. Without one, InStrRev gives
            ' 0, Left gets -1 and throws, and the method reports a wrong folder.
            WS.CurrentDirectory = Strings.Left(MSFolder, InStrRev(MSFolder, "\") - 1)
        Catch ex As Exception
            MsgBox("マーケットスピードのフォルダパスが間違っています。")
            Exit Sub
        End Try

        Dim parent As Integer = 0
        Dim child As Integer = 0
        Dim childWindowName As String = Nothing

        i = FindWindowEx(parent, child, childWindowName, MSVersion)
        ' A nonzero handle means the app is already running, so no login is attempted.
        If i = 0 Then
            WS.Exec(MSFolder)
        Else
            Exit Sub
        End If
' i starts at 0 here. Each pass sleeps 500 ms and adds 1, so activation is tried at i = 1 to 5
' before the message.
NEXTL:
        Thread.Sleep(500)
        i = i + 1
        If i < 6 Then
            GoTo LOOPL
        Else
            MsgBox(MSVersion + "が見つかりません。" + vbCrLf +
                   "マーケットスピードのバージョンを確認し、自動ログイン設定のバージョンを更新してください。")
            Exit Sub
        End If
LOOPL:
        If Not (CBool(WS.AppActivate(MSVersion))) Then
            GoTo NEXTL
        End If
        Try
            SendKeys.SendWait("{F4}")
            System.Threading.Thread.Sleep(800)
            SendKeys.SendWait("{ENTER}")
            Thread.Sleep(500)
            ' The credentials are typed only when a window with the login title can be activated.
            ' RSS.exe is still launched below either way.
            If CBool(WS.AppActivate(ARGs)) = True Then
                window_name = Nothing
                class_name = ARGs
                'ログインID
                winHdl = FindWindow(window_name, class_name)
                ' The edit box is found as the window after the "ﾛｸﾞｲﾝID" static label. The same
                ' pattern is used for the password.
                txtHdl = FindWindowEx(winHdl.ToInt32(), IntPtr.Zero.ToInt32(), "Static", "ﾛｸﾞｲﾝID")
                SendChar(GetWindow(txtHdl, GW_HWNDNEXT), LoginID)
                'パスワード
                winHdl = FindWindow(window_name, class_name)
                txtHdl = FindWindowEx(winHdl.ToInt32(), IntPtr.Zero.ToInt32(), "Static", "ﾊﾟｽﾜｰﾄﾞ")
                SendChar(GetWindow(txtHdl, GW_HWNDNEXT), Password)
                Thread.Sleep(200)
                SendKeys.SendWait("{ENTER}")
                System.Threading.Thread.Sleep(700)
                SendKeys.SendWait("{F1}")
            End If
            WS.Exec(Strings.Left(MSFolder, InStrRev(MSFolder, "\") - 1) + "\RSS.exe")
        Catch ex As Exception
            MsgBox("マーケットスピードの自動ログインでエラーが発生しました。")
        End Try
    End Sub
    ''' <summary>
    ''' Types text into another window by posting one WM_CHAR per character. PostMessage returns
    ''' without waiting for the target to process it.
    ''' </summary>
    Private Sub SendChar(hwnd As IntPtr, text As String)
        Dim i As Integer
        Dim work As String
        Dim cmps As String
        ' テキストボックスに文字をセットする
        work = Replace(text, vbCrLf, Chr(1))
        ' Each CRLF was first collapsed to Chr(1), so a line break takes one position. When it is
        ' mapped back, Asc uses only its first character, so the line break is posted as a single
        ' carriage return.
        For i = 1 To Len(work)
            cmps = Replace(Mid(work, i, 1), Chr(1), vbCrLf)
            PostMessage(hwnd, WM_CHAR, Asc(cmps), 0)
        Next i
    End Sub
    Public Sub ChangeImeMode(handle As IntPtr, imeMode As ImeMode)

        ' IMEのコンテキストを取得する
        Dim imeContext As IntPtr = ImmGetContext(handle)

        ' A zero context means the window has no IME. In that case nothing is changed and nothing
        ' is released.
        If (imeContext <> New IntPtr()) Then

            ' IMEを有効にする
            ImmSetOpenStatus(imeContext, True)

            ' 設定するモードを決める
            Dim status As Integer
            Select Case imeMode
                Case imeMode.AlphaFull
                    status = IME_CMODE_FULLSHAPE Or IME_CMODE_ALPHANUMERIC
                Case imeMode.Hiragana
                    status = IME_CMODE_FULLSHAPE Or IME_CMODE_NATIVE
                Case imeMode.Katakana
                    status = IME_CMODE_FULLSHAPE Or IME_CMODE_NATIVE Or IME_CMODE_KATAKANA
                Case imeMode.KatakanaHalf
                    status = IME_CMODE_NATIVE Or IME_CMODE_KATAKANA
                ' Any other mode, including the NoControl passed before keystrokes are sent to the
                ' trading app, closes the IME instead of setting a conversion mode.
                Case Else
                    ImmSetOpenStatus(imeContext, False)
                    ImmReleaseContext(handle, imeContext)
                    Return
            End Select

            ' IMEにCONVERSIONモードを設定する
            ImmSetConversionStatus(imeContext, status, IME_SMODE_NONE)

            ' IMEのコンテキストを解放する
            ImmReleaseContext(handle, imeContext)

        End If

    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message,
                                               ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Alt+C triggers the chart button. Returning True keeps the key from further processing.
        If keyData = (Keys.Alt Or Keys.C) Then
            チャートButton.PerformClick()
            Return True
        Else
            Return MyBase.ProcessCmdKey(msg, keyData)
        End If
    End Function
#End Region
#Region "データロード"
    ''' <summary>
    ''' Returns a registration level. A stored license key equal to the last 16 characters of
    ''' MAKE_MD5(Key + MailAddress) returns 3. Otherwise the registration dialog is shown, and
    ''' afterwards the result is 0 or 1 during a trial, depending on whether a user name is stored,
    ''' and 2 when not in a trial.
    ''' </summary>
    Private Function registCheck() As Integer
        Dim Cert As Integer
        UserName = GetSetting("ATLAS", "Certify", "username", "")
        MailAddress = GetSetting("ATLAS", "Certify", "mailaddress", "")
        LicenseKey = GetSetting("ATLAS", "Certify", "licensekey", "")
        If UserName <> "" And MailAddress <> "" And
            LicenseKey <> "" Then
            Dim LicenseKey2 As String
            LicenseKey2 = MAKE_MD5(Key + MailAddress)
            Dim LicenseKey3 As String
            LicenseKey3 = Strings.Right(LicenseKey2, 16)
            If LicenseKey3 = LicenseKey Then
                Cert = 3
                registCheck = Cert
                Exit Function
            End If
        End If
        Dim register As Dialog登録infotop
        If Product = "ATLAS-I" Or Product = "ATLAS-PI" Then
            Dim registerInfo As Dialog登録infotop
            registerInfo = Dialog登録infotop
            registerInfo.TextBox1.Text = UserName
            registerInfo.TextBox2.Text = MailAddress
            registerInfo.Show()
            ' The dialog is modeless, so this loop pumps messages until its DialogResult becomes
            ' OK.
            While registerInfo.DialogResult <> Windows.Forms.DialogResult.OK
                Application.DoEvents()
            End While
            registerInfo = Nothing
            ' After registration, the ATLAS-I and ATLAS-PI products are switched to ATLAS-V.
            Product = "ATLAS-V"
        Else
            register = Dialog登録infotop
            register.TextBox1.Text = UserName
            register.TextBox2.Text = MailAddress
            register.Show()
            While register.DialogResult <> Windows.Forms.DialogResult.OK
                Application.DoEvents()
            End While
            register = Nothing
        End If
        ' Both half-width and full-width spaces are stripped from the name.
        UserName = UserName.Replace(" ", "")
        UserName = UserName.Replace("　", "")
        If Trial = True Then
            If GetSetting("ATLAS", "Certify", "username", "") = "" Then
                Cert = 0
            Else
                Cert = 1
            End If
        Else
            Cert = 2
        End If
        registCheck = Cert
    End Function

#End Region
End Class
