' Drives a securities trading web site inside WebBrowser1 to log in and place stock orders without
' manual form filling. Loading the form reads two local stock-code lists, opens the login page,
' waits for it and submits User_id and Pass. After that, every page load reaches
' WebBrowser1_DocumentCompleted, which reads the bold heading in frame 2 and acts on it: it fills
' in the order held in ORDER, confirms it with TradePass after an OK prompt, or clicks back to the
' menu. Callers set ORDER and start a flow with OrderDayNew, OrderDayPay or OrderGenbutsu. The
' CHECK and EXEC flags carry state between page loads, so an input or confirmation page that comes
' back is reported as an error.
Imports System.Text.RegularExpressions
Imports System.Text
Imports Microsoft.VisualBasic.FileIO

Public Class Form2

    Private Declare Function UrlMkSetSessionOption Lib "urlmon.dll" (ByVal dwOption As Integer, ByVal str As String, ByVal nLength As Integer, ByVal dwReserved As Integer) As Integer


    ''' <summary>
    ''' Credentials read by login and the confirmation step. Load calls login, so User_id and Pass
    ''' must be set before the form is shown.
    ''' </summary>
    Public User_id, Pass, TradePass As String

    ''' <summary>
    ''' The pending order, filled in by callers before a flow starts. The page handler reads it
    ''' whenever an order input or stock search page loads.
    ''' </summary>
    Public ORDER As ordertype

    ''' <summary>
    ''' Code is typed into the stock search box and also compared with the four-digit codes on the
    ''' position list. BuySell selects the buy or sell radio only when it is exactly "Buy" or
    ''' "Sell". Narisahi fills the price box for 指値 and checks the market-order radio for 成行. With
    ''' any other value, neither is touched. Cond is the element id of the radio button to check.
    ''' </summary>
    Public Structure ordertype
        Public Code As Integer
        Public BuySell, Narisahi As String
        Public Price As Single
        Public Number As Integer
        Public Cond As String

    End Structure

    Public Structure positiontype
        Public tsuka As String
        Public buysell As String
        Public buyselltype As String
        Public number As String
        Public day As String
        Public THN As Integer
        Public rate As Double
        Public valuation As String '評価額
        Public exec As Boolean
        Public order As Boolean  '新たに注文する
        Public retreat As Boolean '指定価格で撤退
        Public ts, losscut As Boolean
        Public lossvalue, benevalue As Integer '決済損益
        Public min10Low, min10high As Single '10分足の安値・高値
    End Structure

    Public Structure sonekitype
        Public number As String
        Public buyselltype As String
        Public lossvalue, benevalue As Integer '決済損益
    End Structure

    Public Structure premiumtype
        Public code As Integer
        Public charge As Single
    End Structure

    ''' <summary>
    ''' With VB upper bounds, this array has 201 slots (0 to 200). GetPremiumList fills only the
    ''' code field, packed from index 0.
    ''' </summary>
    Public Premium(200) As premiumtype
    ''' <summary>
    ''' Holds 1001 slots. GetSellList packs the codes from index 0, and unused slots stay 0.
    ''' </summary>
    Public SellList(1000) As Integer

    Const MaxTHN As Integer = 10

    ''' <summary>
    ''' CHECK becomes True once an input page is submitted, and the confirmation page clears it.
    ''' EXEC becomes True once the confirmation is submitted, and the accepted page clears it. If
    ''' the same page loads again while its flag is still set, the handler treats it as a rejected
    ''' submission.
    ''' </summary>
    Private EXEC, CHECK As Boolean
    ''' <summary>
    ''' Overwritten with ORDER.Cond each time an input page is filled, so it records the last
    ''' execution condition that was sent.
    ''' </summary>
    Public ExecCond As String = "execCondCD_0"

    Private Const 株式取引 = 1

    Private Const 現物買 = 1

    Private Const 一日信用 = 2
    Private Const 一日信用注文照会 = 0
    Private Const 一日信用新規 = 1
    Private Const 一日信用返済 = 2

    ''' <summary>
    ''' The lists are loaded before navigating because the busy-wait below blocks Load until the
    ''' login page is ready.
    ''' </summary>
    Public Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        GetSellList()
        GetPremiumList()
        Dim str As String
        str = "https://www.deal.matsui.co.jp/ITS/login/MemberLogin.jsp"
        WebBrowser1.Navigate(str)

        ' Pumps messages until the page finishes loading. DocumentCompleted fires inside this loop
        ' for the login page. That page has no frames and is not the login-submission URL, so the
        ' handler exits without acting.
        While (WebBrowser1.IsBusy Or WebBrowser1.ReadyState <> WebBrowserReadyState.Complete)
            Application.DoEvents()
        End While
        Call login()

    End Sub

    ''' <summary>
    ''' Finds the login button first, writes the user id and password into the first elements named
    ''' clientCD and passwd, then clicks. The page that results arrives through DocumentCompleted.
    ''' </summary>
    Public Sub login()
        Dim clientCD, passwd As String
        clientCD = "clientCD"
        passwd = "passwd"

        Application.DoEvents()

        Dim hE As HtmlElement
        hE = WebBrowser1.Document.GetElementById("btn_opn_login")

        WebBrowser1.Document.All.GetElementsByName(clientCD)(0).InnerText = User_id
        WebBrowser1.Document.All.GetElementsByName(passwd)(0).InnerText = Pass

        hE.DomElement.Click()

    End Sub

    ''' <summary>
    ''' Works as a state machine keyed on x, the text of the first B element in frame 2. Several
    ''' branches can run in one call, because each If is tested in turn. Frames(0).Links(2) serves
    ''' as the way back to the starting menu after a notice, a cancel, an error or an accepted
    ''' order.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Try
            Application.DoEvents()

            Dim x As String

            ' A frame finishing its load raises this event with a URL that differs from the
            ' browser's own. Such loads go on only for the stock purchase or PTS margin frames,
            ' and only when the heading exists.
            If e.Url <> CType(sender, WebBrowser).Url Then
                If Me.WebBrowser1.Document.Window.Frames(2).Document.GetElementsByTagName("B").Count = 0 Then Exit Sub
                x = Me.WebBrowser1.Document.Window.Frames(2).Document.GetElementsByTagName("B")(0).InnerText
                If InStr(CType(sender, WebBrowser).Url.ToString, "FraStkBuy", CompareMethod.Binary) = 0 And InStr(CType(sender, WebBrowser).Url.ToString, "FraPtsStkMrg", CompareMethod.Binary) = 0 Then Exit Sub
                If x = "ご注文を受付けました" And x <> "株式買付注文入力" And x <> "一日信用返済注文入力" And x <> "一日信用新規注文入力" And x <> "一日信用注文条件確認" And x <> "注文条件確認" Then Exit Sub
            End If

            ' Without frames, the page is not the trading screen. If it is the login-submission
            ' URL, the login failed, and the account dialog opens with the values stored under the
            ' ATLAS registry settings.
            If WebBrowser1.Document.Window.Frames.Count > 0 Then
                x = WebBrowser1.Document.Window.Frames(2).Document.GetElementsByTagName("B")(0).InnerText
            Else
                If e.Url.ToString = "https://www.deal.matsui.co.jp/servlet/ITS/login/MemberLoginEnter" Then
                    MsgBox("ログインエラーが発生しました。証券口座設定をお確かめください。" + vbNewLine + "また、ブラウザより松井証券にログインし承諾確認がないかお確かめください。")

                    With Dialog証券口座
                        .TextBox1.Text = GetSetting("ATLAS", "account", "userid")
                        .TextBox2.Text = GetSetting("ATLAS", "account", "pass")
                        .TextBox3.Text = GetSetting("ATLAS", "account", "tradepass")
                        .Show()
                    End With
                End If
                Exit Sub
            End If

            If x = "お知らせ" Then
                WebBrowser1.Document.Window.Frames(0).Document.Links(2).InvokeMember("CLICK")
            End If

            If x = "一日信用注文照会" Then
                WebBrowser1.Document.Window.Frames(0).Document.GetElementById("auotLogoutFlg_2").SetAttribute("checked", "true")
            End If

            If x = "一日信用新規＜銘柄検索＞" Or x = "現物買＜銘柄検索＞" Then
                ' ORDER.Code is converted implicitly to text for the search box. The second input
                ' is then clicked to run the search.
                WebBrowser1.Document.Window.Frames(2).Document.GetElementsByTagName("input")(0).InnerText = ORDER.Code
                WebBrowser1.Document.Window.Frames(2).Document.GetElementsByTagName("input")(1).InvokeMember("Click")
            End If

            If x = "一日信用注文条件確認" Or x = "注文条件確認" Then
                CHECK = False

                If EXEC Then
                    MsgBox("注文実行エラーです。")
                    EXEC = False
                    WebBrowser1.Document.Window.Frames(0).Document.Links(2).InvokeMember("CLICK")
                    Exit Sub
                End If

                ' The trading password goes into pinNo before the prompt. A Cancel returns to the
                ' menu without submitting, and CHECK has already been cleared either way.
                WebBrowser1.Document.Window.Frames(2).Document.GetElementById("pinNo").InnerText = TradePass

                If MessageBox.Show(Dialogクイック注文, "注文を執行します。よろしいですか？", x, MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = DialogResult.OK Then
                    EXEC = True
                    WebBrowser1.Document.Window.Frames(2).Document.GetElementsByTagName("input")(1).InvokeMember("Click")
                    Dialogクイック注文.Hide()
                Else
                    WebBrowser1.Document.Window.Frames(0).Document.Links(2).InvokeMember("CLICK")
                End If
            End If


            If x = "一日信用新規注文入力" Or x = "株式買付注文入力" Then

                If CHECK Then
                    MsgBox("注文条件にエラーがあります。")
                    CHECK = False
                    WebBrowser1.Document.Window.Frames(0).Document.Links(2).InvokeMember("CLICK")
                    Exit Sub
                End If

                With ORDER

                    ' Only the day-margin page has buy and sell radios. A missing buy radio means
                    ' trading is halted, and a missing sell radio means the stock cannot be sold
                    ' short there. Either case returns through Frames(1).Links(0).
                    If x = "一日信用新規注文入力" Then
                        If WebBrowser1.Document.Window.Frames(2).Document.GetElementById("tradeKbn_723") Is Nothing Then
                            MsgBox("取引停止銘柄のためご注文できません。")
                            WebBrowser1.Document.Window.Frames(1).Document.Links(0).InvokeMember("CLICK")
                            Exit Sub
                        End If
                        If .BuySell = "Buy" Then
                            WebBrowser1.Document.Window.Frames(2).Document.GetElementById("tradeKbn_723").SetAttribute("checked", "true")
                        ElseIf .BuySell = "Sell" Then
                            If WebBrowser1.Document.Window.Frames(2).Document.GetElementById("tradeKbn_721") Is Nothing Then
                                MsgBox("一日信用新規売対象外銘柄です。")
                                WebBrowser1.Document.Window.Frames(1).Document.Links(0).InvokeMember("CLICK")
                                Exit Sub
                            End If
                            WebBrowser1.Document.Window.Frames(2).Document.GetElementById("tradeKbn_721").SetAttribute("checked", "true")
                        End If
                    End If

                    WebBrowser1.Document.Window.Frames(2).Document.All.GetElementsByName("orderNominal")(0).InnerText = .Number

                    If .Narisahi = "指値" Then
                        WebBrowser1.Document.Window.Frames(2).Document.All.GetElementsByName("orderPrc")(0).InnerText = .Price
                    Else
                        '注文方法(成行、指値)
                        If .Narisahi = "成行" Then WebBrowser1.Document.Window.Frames(2).Document.GetElementById("orderNari_1").SetAttribute("checked", "true")
                    End If


                    '取引条件(即時)
                    WebBrowser1.Document.Window.Frames(2).Document.GetElementById(.Cond).SetAttribute("checked", "true")

                    ExecCond = .Cond

                End With

                ' Set just before the submit click, so that a reload of this input page, instead
                ' of the confirmation page, counts as an error.
                CHECK = True
                WebBrowser1.Document.Window.Frames(2).Document.All.GetElementsByName("tyukakuButton")(0).InvokeMember("Click")

            End If

            If x = "ご注文を受付けました" Then
                EXEC = False
                WebBrowser1.Document.Window.Frames(0).Document.Links(2).InvokeMember("CLICK")
                Exit Sub

            End If

            If x = "一日信用返済＜建玉一覧＞" Then
                ' Waits 50 ms on the UI thread before reading the position list HTML.
                Threading.Thread.Sleep(50)

                Dim T As Integer
                T = TategyokuList()

                ' A result of 0 means no listed position matches ORDER.Code, so the order is
                ' abandoned.
                If T = 0 Then
                    MsgBox("保有建玉がありません。")
                    WebBrowser1.Document.Window.Frames(1).Document.Links(0).InvokeMember("CLICK")
                    Exit Sub
                End If

                ' Turns the match number into a link index by taking odd indices only: match 1
                ' maps to Links(1), and match 3 maps to Links(5).
                T = T * 2 - 1
                WebBrowser1.Document.Window.Frames(2).Document.Links(T).InvokeMember("CLICK")

            End If


            If x = "一日信用返済注文入力" Then

                If CHECK Then
                    MsgBox("注文条件にエラーがあります。")
                    CHECK = False
                    WebBrowser1.Document.Window.Frames(0).Document.Links(2).InvokeMember("CLICK")
                    Exit Sub
                End If

                With ORDER

                    ' Sets the quantity by position, in the sixth INPUT element of frame 2, rather
                    ' than by name as on the new-order page.
                    WebBrowser1.Document.Window.Frames(2).Document.GetElementsByTagName("INPUT")(5).InnerText = .Number

                    If .Narisahi = "指値" Then
                        WebBrowser1.Document.Window.Frames(2).Document.All.GetElementsByName("orderPrc")(0).InnerText = .Price
                    Else
                        '注文方法(成行、指値)
                        If .Narisahi = "成行" Then WebBrowser1.Document.Window.Frames(2).Document.GetElementById("orderNari_1").SetAttribute("checked", "true")
                    End If

                    '取引条件(即時)
                    WebBrowser1.Document.Window.Frames(2).Document.GetElementById(.Cond).SetAttribute("checked", "true")

                    ExecCond = .Cond

                End With

                CHECK = True

                Threading.Thread.Sleep(50)

                ' The repayment page is submitted through the element named cert instead of
                ' tyukakuButton.
                WebBrowser1.Document.Window.Frames(2).Document.All.GetElementsByName("cert")(0).InvokeMember("Click")

            End If

            If x = "注文照会" Then
                ' Clicks the same menu link as OrderDayNew, so the inquiry page leads straight
                ' into a new day-margin order.
                WebBrowser1.Document.Window.Frames(1).Document.Links(1).InvokeMember("CLICK")

            End If

        Catch ex As Exception
            ' Any failure, such as a missing frame, element or link, is only written to the
            ' console. The browser then stays on the current page.
            Console.WriteLine("DocumentCompエラー: " & ex.Message)
        End Try

    End Sub

    Sub OrderDayNew()
        WebBrowser1.Document.Window.Frames(1).Document.Links(1).InvokeMember("CLICK")
    End Sub

    Sub OrderDayPay()
        WebBrowser1.Document.Window.Frames(1).Document.Links(2).InvokeMember("CLICK")
    End Sub

    Sub OrderGenbutsu()
        WebBrowser1.Document.Window.Frames(0).Document.Links(1).InvokeMember("CLICK")
    End Sub

    ''' <summary>
    ''' Scans frame 2 for position rows, capturing the four digits after a bracketed character in
    ''' each. Returns the 1-based position of the first row whose code equals ORDER.Code, or 0 if
    ''' none does. For example, if the codes read 7203 and 6758 and ORDER.Code is 6758, the result
    ''' is 2.
    ''' </summary>
    Private Function TategyokuList() As Integer
        Dim source As String

        source = WebBrowser1.Document.Window.Frames(2).Document.Body.OuterHtml
        Dim pattern As String
        pattern = "<FONT color=#211799><B>.*?</B><BR>\[.\](\d{4})</FONT></A></TD>"

        Dim result As Regex
        result = New Regex(pattern, RegexOptions.Singleline)
        Dim match As Match
        match = result.Match(source)

        Dim no As Integer
        TategyokuList = 0
        no = 0
        While match.Success
            no = no + 1
            If match.Groups(1).Value = ORDER.Code Then
                TategyokuList = no
                Exit Function
            End If
            match = match.NextMatch()
        End While
    End Function

    Private Sub GetPremiumList()
        Dim i As Integer
        Dim path As String
        path = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\ATLAS" + "\p_margin_list.txt"

        If System.IO.File.Exists(path) = False Then Exit Sub

        'TextFieldParserオブジェクトの作成（ファイルを開く）
        Try
            ' Reads the file as Shift-JIS, splits lines on tabs and skips the header line. Only
            ' the first field of each row is used.
            Using parser As New TextFieldParser(path, Encoding.GetEncoding("Shift-JIS"))
                '区切り文字をタブとしたフィールドとして読み込む設定
                parser.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
                parser.SetDelimiters(vbTab)

                '1行読み飛ばす。
                parser.ReadFields()

                '順に必要なデータを取り出していく
                '最後の行まで読み込む。
                While parser.EndOfData = False
                    'フィールドを読み込む。
                    Dim fields As String() = parser.ReadFields()

                    ' A non-numeric row is reported and skipped without advancing i, so the stored
                    ' codes stay contiguous.
                    If Not IsNumeric(fields(0)) Then
                        MsgBox("プレミアム空売り銘柄コードの形式が正しくありません。")
                    Else
                        Premium(i).code = fields(0)

                        i = i + 1
                    End If
                End While
            End Using


        Catch ex As Exception 'エラー時の処理
            ' Indexes beyond 200 also end up here, and codes already stored remain.
            System.Windows.Forms.MessageBox.Show("プレミアム空売り銘柄ファイルの読み込みでエラーが発生しました。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    Private Sub GetSellList()
        Dim i As Integer
        Dim path As String
        path = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\ATLAS" + "\g_margin_list.csv"

        If System.IO.File.Exists(path) = False Then Exit Sub

        'TextFieldParserオブジェクトの作成（ファイルを開く）
        Try
            ' Same parsing as GetPremiumList, but the fields are comma-separated. Only the first
            ' field is stored, as an integer, in SellList.
            Using parser As New TextFieldParser(path, Encoding.GetEncoding("Shift-JIS"))
                '区切り文字を「,」としたフィールドとして読み込む設定
                parser.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
                parser.SetDelimiters(",")

                '1行読み飛ばす。
                parser.ReadFields()

                '順に必要なデータを取り出していく
                '最後の行まで読み込む。
                While parser.EndOfData = False
                    'フィールドを読み込む。
                    Dim fields As String() = parser.ReadFields()

                    If Not IsNumeric(fields(0)) Then
                        MsgBox("一日信用売り取扱い銘柄コードの形式が正しくありません。")
                    Else
                        SellList(i) = fields(0)

                        i = i + 1
                    End If

                End While
            End Using


        Catch ex As Exception 'エラー時の処理
            ' Codes stored before the error remain in SellList.
            System.Windows.Forms.MessageBox.Show("一日信用売り銘柄ファイルの読み込みでエラーが発生しました。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End Try

    End Sub

    ''' <summary>
    ''' Clicks the index-th anchor in the top-level document. When the page has no anchors, it only
    ''' logs a message.
    ''' </summary>
    Public Sub KessaiOrder(ByVal index As Integer)

        Dim elements As HtmlElementCollection = WebBrowser1.Document.GetElementsByTagName("A")

        If elements.Count <> 0 Then
            elements(index).InvokeMember("click")
        Else
            Console.WriteLine("ページが見つかりません。")
        End If

    End Sub
    ''' <summary>
    ''' The parameters are untyped, so the collection is accessed late-bound. The loop returns the
    ''' first element whose InnerText equals key, or Nothing when none matches.
    ''' </summary>
    Public Function findHTMLElementByInnerText(ByVal anHTMLCollection, ByVal key) As HtmlElement
        Dim H As Integer
        Dim Hele As HtmlElement
        For H = 0 To anHTMLCollection.Count - 1
            Hele = anHTMLCollection.item(H)
            If Hele.InnerText = key Then
                findHTMLElementByInnerText = Hele
                Exit Function
            End If
        Next

        findHTMLElementByInnerText = Nothing

    End Function

    ''' <summary>
    ''' Compares each element's alt attribute with key, in collection order. The first match is
    ''' kept, and the result stays Nothing otherwise.
    ''' </summary>
    Public Function findHTMLElementByALT(ByVal anHTMLCollection, ByVal key) As HtmlElement
        Dim H As Integer
        Dim Hele As HtmlElement
        findHTMLElementByALT = Nothing
        For H = 0 To anHTMLCollection.Count - 1
            Hele = anHTMLCollection.item(H)
            If Hele.GetAttribute("alt") = key Then
                findHTMLElementByALT = Hele
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Works like findHTMLElementByALT but compares the value attribute, returning the first
    ''' matching element or Nothing.
    ''' </summary>
    Public Function findHTMLElementByValue(ByVal anHTMLCollection, ByVal key) As HtmlElement
        Dim H As Integer
        Dim Hele As HtmlElement
        findHTMLElementByValue = Nothing
        For H = 0 To anHTMLCollection.Count - 1
            Hele = anHTMLCollection.item(H)
            If Hele.GetAttribute("value") = key Then
                findHTMLElementByValue = Hele
                Exit For
            End If
        Next

    End Function

End Class
