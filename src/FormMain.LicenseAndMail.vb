Imports System.Data.OleDb
Imports System.Runtime.InteropServices
Imports System.Net
Imports System.Text
Imports System.Security.Cryptography
Imports System.Net.Mail
Imports System.Threading

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Numeric codes 1 to 3 for the L, M and S rise rates. Signal texts print the same three rates
    ''' from Data2(stock).changeL, changeM and changeS.
    ''' </summary>
    Const L上昇率 As Integer = 1
    Const M上昇率 As Integer = 2
    Const S上昇率 As Integer = 3

    ''' <summary>
    ''' Trial decides the wording of sendmail. When it is set, the trial subject is used and the
    ''' trial marker is appended to the product line of the body. Load also switches the title and
    ''' the About box on it.
    ''' </summary>
    Public Trial As Boolean
    ''' <summary>
    ''' TryPeriod receives the expiry text that the trial server returns in authoraizationT. Load
    ''' shows it in the About box.
    ''' </summary>
    Dim TryPeriod As String
    ''' <summary>
    ''' UserName and MailAddress go to the server as query parameters and into the notice mail. On a
    ''' successful registration they are stored in the registry under Certify. LicenseKey is stored
    ''' and mailed, but it is never sent in the request.
    ''' </summary>
    Public UserName As String
    Public MailAddress As String
    Public LicenseKey As String

    ''' <summary>
    ''' ServerURL answers product checks with the bare word OK or NG. ServerURLtry answers trial
    ''' checks with an expiry date text, or with text containing EXPIRED or INVALID. Both receive
    ''' the same four escaped parameters.
    ''' </summary>
    Dim ServerURL As String
    Dim ServerURLtry As String
    ''' <summary>
    ''' md5 must hold a hasher before MAKE_MD5 runs, because that method calls ComputeHash on it
    ''' directly.
    ''' </summary>
    Dim md5 As MD5CryptoServiceProvider

    ''' <summary>
    ''' Checks a product license and returns 1 when the body is exactly OK, -1 for NG or any other
    ''' body, and -2 after two exceptions. With regist True, a success also stores the user data,
    ''' mails the notice and confirms to the user. An NG during registration re-prompts through
    ''' registCheck and asks again. The loop therefore ends only on OK, on NG outside registration,
    ''' on an unexpected body, or on the second exception.
    ''' </summary>
    Public Function authoraizationP(maddr As String, regist As Boolean) As Integer

        ' エラーの場合１回だけリトライする
        Dim ErrCount As Boolean = False

        Do

            Try

                ' リクエストの設定と取得
                Dim req As WebRequest = HttpWebRequest.Create(ServerURL & "?username=" & Uri.EscapeDataString(If(UserName, "")) & "&mailaddress=" & Uri.EscapeDataString(If(MailAddress, "")) & "&maddr=" & Uri.EscapeDataString(If(maddr, "")) & "&product=" & Uri.EscapeDataString(If(Product, "")))
                Dim res As HttpWebResponse = CType(req.GetResponse(), HttpWebResponse)

                ' レスポンスストリームを取得
                Dim st As IO.Stream = res.GetResponseStream()

                ' ストリームを読み取るStreamReaderを作成
                Dim sr As New IO.StreamReader(st, System.Text.Encoding.GetEncoding("SJIS"))

                ' ストリームを読み取る
                Dim resBody As String = sr.ReadToEnd()

                ' StreamReader/ストリーム/レスポンスを閉じる
                sr.Close()
                st.Close()
                res.Close()

                ' The whole body is compared, so a trailing newline or any extra text from the
                ' server falls to Case Else and yields -1.
                Select Case resBody
                    Case "OK"

                        ' 認証OKの場合

                        authoraizationP = 1

                        ' レジストリへユーザー情報を登録
                        If regist = True Then

                            ' SaveSetting and sendmail run inside the Try, so a failure there,
                            ' such as an unreachable SMTP host, counts like a network error. The
                            ' first one repeats the request, the saving and the mail; a second one
                            ' returns -2.
                            SaveSetting("ATLAS", "Certify", "username", UserName)
                            SaveSetting("ATLAS", "Certify", "mailaddress", MailAddress)
                            SaveSetting("ATLAS", "Certify", "licensekey", LicenseKey)

                            ' メール送信
                            sendmail(UserName, MailAddress, maddr, "NEW")

                            MessageBox.Show("ライセンス登録が完了しました。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Information)

                        End If

                    Case "NG"

                        ' ライセンス認証失敗

                        authoraizationP = -1

                        If regist = True Then

                            ' ライセンス登録から呼び出された場合

                            MessageBox.Show("登録内容が不正です。正しいお名前とメールアドレスを入力してください。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            ' After the warning, UserName is emptied and registCheck gathers new
                            ' entries, and the loop repeats with whatever it leaves in the fields.
                            ' ErrCount is not reset, so an exception from an earlier round still
                            ' counts toward the -2 limit.
                            UserName = ""
                            registCheck()

                            ' 再入力された内容で再認証する
                            Continue Do

                        End If

                    Case Else

                        authoraizationP = -1

                End Select

                Exit Do

            Catch ex As Exception

                ' Every exception is logged. The first one sets ErrCount and falls through to Loop
                ' for one more attempt; the second ends with -2.
                SystemLogOut(ex.Message)

                If ErrCount = True Then

                    ' エラー2回目は終了
                    authoraizationP = -2
                    Exit Do

                End If

                ErrCount = True

            End Try

        Loop

    End Function

    ''' <summary>
    ''' Checks a trial registration. The reply is accepted when it contains neither EXPIRED nor
    ''' INVALID, is not empty, and does not sort below today's date text. An accepted reply gives 1
    ''' and is kept in TryPeriod. EXPIRED or an earlier date gives -3, other replies give -1, and
    ''' two exceptions in a row give -2.
    ''' </summary>
    Public Function authoraizationT(maddr As String, regist As Boolean) As Integer

        ' エラーの場合１回だけリトライする
        Dim ErrCount As Boolean = False

        ' hizuke holds the first ten characters of the current date-time text, which is just the
        ' date under a format such as yyyy/MM/dd. The later <= and > tests compare it with the
        ' body as strings, character by character. They order dates correctly only when both sides
        ' use the same fixed-width format.
        Dim hizuke As Object = Strings.Left(Date.Now, 10)

        Do

            Try

                ' リクエストの設定と取得
                Dim req As WebRequest = HttpWebRequest.Create(ServerURLtry & "?username=" & Uri.EscapeDataString(If(UserName, "")) & "&mailaddress=" & Uri.EscapeDataString(If(MailAddress, "")) & "&maddr=" & Uri.EscapeDataString(If(maddr, "")) & "&product=" & Uri.EscapeDataString(If(Product, "")))
                Dim res As HttpWebResponse = CType(req.GetResponse(), HttpWebResponse)

                ' レスポンスストリームを取得
                Dim st As IO.Stream = res.GetResponseStream()

                ' ストリームを読み取るStreamReaderを作成
                Dim sr As New IO.StreamReader(st, System.Text.Encoding.GetEncoding("SJIS"))

                ' ストリームを読み取る
                Dim resBody As String = sr.ReadToEnd()

                ' StreamReader/ストリーム/レスポンスを閉じる
                sr.Close()
                st.Close()
                res.Close()

                ' A body equal to hizuke passes <=, so the trial is still accepted on its last
                ' day. A date one day earlier sorts lower and reaches the -3 branch.
                If InStr(resBody, "EXPIRED") = 0 AndAlso InStr(resBody, "INVALID") = 0 AndAlso hizuke <= resBody AndAlso resBody <> "" Then

                    ' 使用期限内の場合

                    TryPeriod = resBody

                    authoraizationT = 1

                    ' Unlike the product path, trial registration stores only the name and mail
                    ' address, and a failure does not re-prompt but returns at once.
                    If regist Then

                        ' レジストリへユーザー情報を登録

                        SaveSetting("ATLAS", "Certify", "username", UserName)
                        SaveSetting("ATLAS", "Certify", "mailaddress", MailAddress)

                        ' メール送信
                        sendmail(UserName, MailAddress, maddr, "NEW")

                        MessageBox.Show("ユーザ登録が完了しました。", "確認", MessageBoxButtons.OK, MessageBoxIcon.Information)

                    End If

                ElseIf resBody = "EXPIRED" Or hizuke > resBody Then

                    authoraizationT = -3

                Else

                    ' ライセンス認証失敗

                    authoraizationT = -1

                End If

                Exit Do

            Catch ex As Exception

                SystemLogOut(ex.Message)

                If ErrCount = True Then

                    ' エラー2回目は終了
                    authoraizationT = -2
                    Exit Do

                End If

                ErrCount = True

            End Try

        Loop

    End Function

    ''' <summary>
    ''' Builds the registration notice and sends it to the fixed support mailbox. regist selects the
    ''' product subject: NEW for a first registration, UP for a version change; any other value
    ''' leaves the subject empty. When Trial is set, the trial subject replaces both. Exceptions
    ''' from Send are not caught here.
    ''' </summary>
    Private Sub sendmail(username As String, mailaddress As String, maddr As String, regist As String)

        'MailMessageオブジェクトを作成する

        Dim subject As String = ""
        Dim body As String = ""
        Dim t As String = ""

        If Trial Then
            subject = "ATLAS体験版 ユーザー登録のお知らせ"
            t = "体験版"
        Else

            If regist = "NEW" Then
                subject = "ATLAS製品版 ライセンス登録のお知らせ"
            ElseIf regist = "UP" Then
                subject = "ATLAS製品版 バージョンアップ登録のお知らせ"
            End If

        End If

        ' Today is printed in the current culture's date format. t is empty for product licenses
        ' and holds the trial marker otherwise. LicenseKey is read from the field, not from a
        ' parameter.
        body = "★ ATLAS ★のユーザー登録がありました。" & vbCrLf & vbCrLf &
               "【登録日】 " & Today & vbCrLf &
               "【プロダクト】 " & Product & t & vbCrLf &
               "【お名前】 " & username & vbCrLf &
               "【メールアドレス】 " & mailaddress & vbCrLf &
               "【MAC】 " & maddr & vbCrLf &
               "【バージョン】 " & My.Application.Info.Version.ToString & vbCrLf &
               "【ライセンスキー】" & LicenseKey

        Dim msg As MailMessage = New MailMessage("notice@sender.example", "admin@support.example", subject, body)
        msg.From = New MailAddress("notice@sender.example", "SignalNotice")

        'SmtpClientオブジェクトを作成する
        Dim sc As SmtpClient = New SmtpClient()
        sc.Host = My.Settings.SmtpServer
        ' Port 587 with EnableSsl makes SmtpClient upgrade the connection with STARTTLS. Timeout
        ' is in milliseconds, so a stalled server makes Send throw after ten seconds.
        sc.Port = 587
        sc.DeliveryMethod = SmtpDeliveryMethod.Network
        sc.Credentials = New System.Net.NetworkCredential("notice@sender.example", "YOUR_SMTP_PASSWORD")
        sc.EnableSsl = True
        sc.Timeout = 10000

        'メールを送信する
        sc.Send(msg)

        'リソースを解放する
        sc.Dispose()

    End Sub

    ''' <summary>
    ''' シグナルデータ削除
    ''' </summary>
    Public Sub SignalDataDelete()

        ' Deletes every file directly inside the signal-data folder under My Documents and leaves
        ' subfolders alone. Directory.GetFiles throws when the folder is missing, so the folder
        ' must exist when Load calls this at startup.
        Dim sFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\ATLAS\シグナルデータ"

        For Each tFile In System.IO.Directory.GetFiles(sFolder)
            ' ファイルの削除
            System.IO.File.Delete(tFile)
        Next

    End Sub


    ''' <summary>
    ''' シグナルデータ保存
    ''' </summary>
    Public Sub SignalDataWrite(stock As Integer, AlertName As String)

        ' Writes one text file per signal. The file lists the arrival time, the signal name, the
        ' stock, its current price, and its rates rounded to two decimals.
        Dim sFolder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\ATLAS\シグナルデータ"

        Dim w As Object = Format(Now, "MM/dd HH:mm")

        Dim d As DateTime
        d = System.DateTime.Now

        ' The file name carries the time down to milliseconds, so two signals within the same
        ' second still get separate files.
        Dim f As String = System.DateTime.Now.ToString("yyyyMMddHHmmssfff")

        ' Any exception is dropped by the empty Catch, so a missing folder or a bad stock index
        ' just means no file is written.
        Try

            Dim filename As String = sFolder & "\シグナル_" & f & ".txt"

            Dim MAC As String = "【到達日時】 " & w & vbCrLf &
                "【シグナル名】 " & AlertName & vbCrLf &
                "【銘柄コード・銘柄名】 " & Data2(stock).codeName & vbCrLf &
                "【現在値】 " & Data(stock, time).price & vbCrLf &
                "【L上昇率】 " & Format(Data2(stock).changeL, "0.00") & "%" & vbCrLf &
                "【M上昇率】 " & Format(Data2(stock).changeM, "0.00") & "%" & vbCrLf &
                "【S上昇率】 " & Format(Data2(stock).changeS, "0.00") & "%" & vbCrLf &
                "【板比率】  " & Format(Data2(stock).kehaiRate, "0.00") & "%" & vbCrLf &
                "【総板率】  " & Format(Data2(stock).skehaiRate, "0.00") & "%"

            ' FreeFile hands out an unused number for the legacy VB file functions.
            ' OpenMode.Output creates or overwrites the file, and PrintLine ends the text with a
            ' line break.
            Dim fNo As Integer = FreeFile()                             ' 空いているファイル番号の取得
            FileOpen(fNo, filename, OpenMode.Output)                    ' FileNoを開く
            PrintLine(fNo, MAC)                                         ' ファイルにシグナル内容を書き込み
            FileClose(fNo)                                              ' FileNoを閉じる

        Catch ex As Exception


        End Try

    End Sub

    ''' <summary>
    ''' シグナルメール送信
    ''' </summary>
    Public Sub SignalMail(stock As Integer, AlertName As String, toAddress As String)

        ' Sends the same fields as SignalDataWrite, plus a heading and a footer, to toAddress. No
        ' Timeout is set, so SmtpClient's default applies, and send errors reach the caller.
        Dim w As Object = Format(Now, "MM/dd HH:mm")

        Dim subject As String
        subject = "ATLAS通知: " & AlertName & " " & Data2(stock).codeName
        Dim body As String
        body = "お客様が登録されたポップアップシグナル/アラートが設定条件に達しました。" & vbCrLf &
               vbCrLf &
                "【到達日時】 " & w & vbCrLf &
                "【シグナル名】 " & AlertName & vbCrLf &
                "【銘柄コード・銘柄名】 " & Data2(stock).codeName & vbCrLf &
                "【現在値】 " & Data(stock, time).price & vbCrLf &
                "【L上昇率】 " & Format(Data2(stock).changeL, "0.00") & "%" & vbCrLf &
                "【M上昇率】 " & Format(Data2(stock).changeM, "0.00") & "%" & vbCrLf &
                "【S上昇率】 " & Format(Data2(stock).changeS, "0.00") & "%" & vbCrLf &
                "【板比率】  " & Format(Data2(stock).kehaiRate, "0.00") & "%" & vbCrLf &
                "【総板率】  " & Format(Data2(stock).skehaiRate, "0.00") & "%" & vbCrLf &
                vbCrLf &
                "━━━━━━━━━━━━" & vbCrLf &
                "シグナル通知サービス" & vbCrLf

        'MailMessageオブジェクトを作成する
        Dim msg As MailMessage = New MailMessage("notice@sender.example", toAddress, subject, body)
        msg.From = New MailAddress("notice@sender.example", "SignalNotice")

        'SmtpClientオブジェクトを作成する
        Dim sc As SmtpClient = New SmtpClient()
        sc.Host = My.Settings.SmtpServer
        sc.Port = 587
        sc.EnableSsl = True
        sc.DeliveryMethod = SmtpDeliveryMethod.Network
        sc.Credentials = New System.Net.NetworkCredential("notice@sender.example", "YOUR_SMTP_PASSWORD")

        'メールを送信する
        sc.Send(msg)

        'リソースを解放する
        sc.Dispose()

    End Sub

    ''' <summary>
    ''' シグナルメール送信。件名にシグナル内容をいれる
    ''' </summary>
    Public Sub SignalMail2(stock As Integer, AlertName As String, toAddress As String)

        ' Puts the stock and alert name into the subject and repeats them in a two-line body with
        ' the time. SMTP settings match SignalMail.
        Dim w As Object = Format(Now, "MM/dd HH:mm")

        Dim subject As String
        subject = Data2(stock).codeName & "　" & AlertName
        Dim body As String
        body = Data2(stock).codeName & "　" & AlertName & vbCrLf &
               "　" & w & vbCrLf

        'MailMessageオブジェクトを作成する
        Dim msg As MailMessage = New MailMessage("notice@sender.example", toAddress, subject, body)
        msg.From = New MailAddress("notice@sender.example", "SignalNotice")

        'SmtpClientオブジェクトを作成する
        Dim sc As SmtpClient = New SmtpClient()
        sc.Host = My.Settings.SmtpServer
        sc.Port = 587
        sc.EnableSsl = True
        sc.DeliveryMethod = SmtpDeliveryMethod.Network
        sc.Credentials = New System.Net.NetworkCredential("notice@sender.example", "YOUR_SMTP_PASSWORD")

        'メールを送信する
        sc.Send(msg)

        'リソースを解放する
        sc.Dispose()

    End Sub

    ''' <summary>
    ''' MAC取得(2015,1,12)
    ''' </summary>
    Public Function GetMac() As String

        ' 　ネットワークカードのプロパティ情報を取得し格納する配列を作成 　 
        Dim ary As Net.NetworkInformation.NetworkInterface() =
       Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()

        ' 　MACアドレスを受け取る変数 　
        Dim mac As String = Nothing

        ' 　ネットワーク接続しているカードのアドレスを取得　 
        For Each card As Net.NetworkInformation.NetworkInterface In ary

            ' アクティブでケーブル接続しているもの
            If (card.OperationalStatus = Net.NetworkInformation.OperationalStatus.Up) Then
                ' ループバック/トンネルを除外
                If (card.NetworkInterfaceType = Net.NetworkInformation.
               NetworkInterfaceType.Loopback) OrElse
                (card.NetworkInterfaceType = Net.NetworkInformation.
               NetworkInterfaceType.Tunnel) Then
                Else
                    ' MACアドレスを構成
                    mac = card.GetPhysicalAddress.ToString

                End If
            End If
        Next

        ' mac is overwritten on each pass, so the address of the last interface that is up and not
        ' loopback or tunnel wins, in the order GetAllNetworkInterfaces returns.
        ' PhysicalAddress.ToString gives hex digits without separators. When no interface
        ' qualifies, the result is Nothing, and Load then exits.
        Return mac

    End Function

    ''' <summary>
    ''' MD5暗号化
    ''' </summary>
    Public Function MAKE_MD5(src_txt As String)

        Dim md5_res As String = vbNullString
        Dim dst_bytes As Byte()

        ' The bytes come from Encoding.Default, the system ANSI code page, not UTF-8, so the same
        ' text can hash differently under other code pages.
        Dim src_utf8_bytes As Byte() = System.Text.Encoding.Default.GetBytes(src_txt)
        dst_bytes = md5.ComputeHash(src_utf8_bytes)

        ' Each of the 16 hash bytes is turned into its decimal text, which Hex converts back
        ' without padding. Byte 10 gives "A" and byte 171 gives "AB", so the result can be shorter
        ' than 32 characters.
        For Each M5 As Byte In dst_bytes
            md5_res += Hex(M5.ToString())
        Next

        MAKE_MD5 = md5_res

    End Function

    ''' <summary>
    ''' The forms are set to Normal first so that Width and Height are read as normal bounds, not
    ''' minimized or maximized ones. The main width is stored only with TechExec or the two basic
    ''' product codes; Load forces the width of premium without TechExec anyway.
    ''' </summary>
    Private Sub FormMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        Me.WindowState = FormWindowState.Normal
        Dialogシグナル履歴.WindowState = FormWindowState.Normal
        Dialogポップアップ.WindowState = FormWindowState.Normal

        If TechExec = True Or Product = "ATLAS" Or Product = "ATLAS-V" Then
            SaveSetting("ATLAS", "Main", "Width", Me.Width)
        End If
        SaveSetting("ATLAS", "Main", "Height", Me.Height)

        If Dialogシグナル履歴.WindowState <> FormWindowState.Minimized Then
            SaveSetting("ATLAS", "SHS", "Width", Dialogシグナル履歴.Width)
            SaveSetting("ATLAS", "SHS", "Height", Dialogシグナル履歴.Height)
        End If

        If Dialogポップアップ.WindowState <> FormWindowState.Minimized Then
            SaveSetting("ATLAS", "PUS", "Width", Dialogポップアップ.Width)
            SaveSetting("ATLAS", "PUS", "Height", Dialogポップアップ.Height)
        End If

        ' Columns 8 to 10 are always saved. Columns 11 to 14 are saved only with TechExec,
        ' matching the Load defaults for MA10Size, MA5Size, MA5MSize and StcSize.
        SaveSetting("ATLAS", "List", "ItaSize", ListView1.Columns(8).Width)
        SaveSetting("ATLAS", "List", "SitaSize", ListView1.Columns(9).Width)
        SaveSetting("ATLAS", "List", "ScoreSize", ListView1.Columns(10).Width)
        If TechExec = True Then
            SaveSetting("ATLAS", "List", "MA10Size", ListView1.Columns(11).Width)
            SaveSetting("ATLAS", "List", "MA5Size", ListView1.Columns(12).Width)
            SaveSetting("ATLAS", "List", "MA5MSize", ListView1.Columns(13).Width)
            SaveSetting("ATLAS", "List", "StcSize", ListView1.Columns(14).Width)
        End If
        SaveSetting("ATLAS", "Main", "Split", SplitContainer1.SplitterDistance)

        DeleteStocks()

        ' NowTime is fixed-width "HH:mm:ss" text, so string order works as time order: "14:59:59"
        ' < "15:00:10" holds, "15:01:00" < "15:00:10" does not. InStr > 0 accepts every code
        ' containing the premium prefix.
        If (GetATLAS = True) And (InStr(Product, "ATLAS-P") > 0) And (NowTime < "15:00:10") Then
            DataOut()
        End If

    End Sub

    ''' <summary>
    ''' Writes one CSV per stock into the price-data folder, named by stock code. Nothing is written
    ''' when the folder is missing or time is below 15. The first line holds NowTime followed by
    ''' comma-separated prices, and the second line holds how many prices follow NowTime.
    ''' </summary>
    Private Sub DataOut()

        Dim stock, i, no, fNo As Integer
        Dim forder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\ATLAS\株価データ\"

        If System.IO.Directory.Exists(forder) = False Or time < 15 Then Exit Sub

        ' An exception ends the whole loop, so stocks after the failing one get no file.
        Try

            For stock = 1 To nStockMax

                Dim datarow As Integer = 0

                no = Data2(stock).code
                Dim DataFile As String = forder & no & ".csv"
                fNo = FreeFile()
                FileOpen(fNo, DataFile, OpenMode.Output) ' FileNoを開く

                Print(fNo, NowTime) ' FileNoファイルへ書き込む

                ' Prices are sampled every 15th slot backward: time 45 visits i = 45, 30 and 15. A
                ' price of 1 or less counts as empty. It is replaced by the previous close zenjtsu
                ' only when that is above 1 and toujitsuReg is off; otherwise the slot is skipped
                ' and datarow stays.
                For i = time To 1 Step -15

                    If Data(stock, i).price <= 1 Then
                        If Data2(stock).zenjtsu > 1 And Not Data2(stock).toujitsuReg Then

                            Print(fNo, ",") ' FileNoファイルへ書き込む
                            Print(fNo, Data2(stock).zenjtsu) ' FileNoファイルへ書き込む
                            datarow += 1

                        End If
                    Else

                        Print(fNo, ",") ' FileNoファイルへ書き込む
                        Print(fNo, Data(stock, i).price) ' FileNoファイルへ書き込む
                        datarow += 1

                    End If

                Next i

                ' Stored Price1Legs values follow from index 15 up. The loop stops at the first
                ' zero or once 600 values in total, today's included, have been written, so values
                ' after a zero are never reached.
                For i = 15 To 10000 Step 15
                    If Price1Legs(stock, i) <> 0 And datarow < 600 Then
                        Print(fNo, ",") ' FileNoファイルへ書き込む
                        Print(fNo, Price1Legs(stock, i)) ' FileNoファイルへ書き込む
                        datarow += 1
                    Else
                        Exit For
                    End If
                Next

                PrintLine(fNo)
                PrintLine(fNo, datarow)
                FileClose(fNo)                                   ' FileNoを閉じる

            Next


        Catch ex As Exception

        End Try

    End Sub

End Class
