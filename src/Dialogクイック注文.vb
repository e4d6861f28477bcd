''' <summary>
''' Quick-order dialog for a four-digit stock code: entering the code pulls the name, market, price,
''' price limits, best three bid and ask quotes and default order settings from FormMain and Form2,
''' then suggests a share count. The price and quantity boxes keep an estimated amount and a premium
''' charge up to date as either changes. OK copies the choices into Form2.ORDER and calls the Form2
''' order routine that matches the selected trade type. PremIndex and Tanni are set during the code
''' lookup, and the quantity helpers and change handlers read them afterwards.
''' </summary>
Public Class Dialogクイック注文
    ''' <summary>
    ''' Position of the entered code in Form2.Premium, or -1 when it is not listed;
    ''' TextBoxNumber_TextChanged uses it to choose the charge.
    ''' </summary>
    Dim PremIndex As Integer = -1
    ''' <summary>
    ''' Shares per trading unit, read from "単位株数" on code lookup; Culc_Suryo rounds to it and the
    ''' +/- quantity buttons step by it.
    ''' </summary>
    Dim Tanni As Integer

    Private Sub Dialogクイック注文_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Without an order session the dialog still opens and shows quotes, but OK stays disabled
        ' so no order can be sent.
        If FormMain.OrderEnable = False Then
            MsgBox("松井証券にログインしておりませんので、注文はできません。")
            OK_Button.Enabled = False
        End If
    End Sub

    Private Sub TextBoxCode_TextChanged(sender As Object, e As EventArgs) Handles TextBoxCode.TextChanged
        ' Only a complete four-character code triggers the lookup, so typing the first digits does
        ' nothing.
        If (TextBoxCode.Text.Length = 4) Then
            Dim Code, Market, kehaiP As String
            Dim num As Integer
            Dim Zenjitsu, UpBoundV, Tick, DownBoundV As Integer

            With FormMain
                ' Get_value lookups take the code with ".T" appended, while code2stock and the
                ' Premium and SellList scans use the bare code.
                Code = TextBoxCode.Text + ".T"
                '銘柄コードから銘柄を得る
                num = .code2stock(TextBoxCode.Text)
                ' code2stock returns 0 for an unknown code; clearing the box refires this handler
                ' with length 0, which does nothing.
                If num = 0 Then
                    MsgBox("指定銘柄はありません。")
                    TextBoxCode.Text = ""
                    Exit Sub
                End If
                LabelMeigara.Text = .Data2(num).name
                Market = .Get_value(Code, "市場部名称")
                LabelMarket.Text = Market

                '値段
                TextBoxPrice.Text = .Data(num, .time).price
                '株価中身がゼロの時の処理は？
                If .Data(num, .time).price = 1 Then TextBoxPrice.Text = .Get_value(Code, "最良買気配値１")

                '値幅上限下限
                Zenjitsu = .Data2(num).zenjtsu
                ' A previous close of 0 or 1 gives no basis for limits, so both are shown as "-".
                If Zenjitsu <= 1 Then
                    LabelUpBound.Text = "-"
                    LabelDownBound.Text = "-"
                Else
                    ' The upper bound is rounded up to the tick grid of the bound itself. For
                    ' example, 1303 with a tick of 5 gives (1303 \ 5) * 5 + 5 = 1305. The lower
                    ' bound is shown without rounding.
                    UpBoundV = Zenjitsu + .PriceRange(Zenjitsu)
                    Tick = .PriceTick(UpBoundV)
                    If UpBoundV Mod Tick <> 0 Then
                        UpBoundV = (UpBoundV \ Tick) * Tick + Tick
                    End If
                    LabelUpBound.Text = UpBoundV
                    DownBoundV = Zenjitsu - .PriceRange(Zenjitsu)
                    LabelDownBound.Text = DownBoundV
                End If
                ' Premium_Check runs first and records PremIndex, which the quantity refresh below
                ' needs for the charge; the credit settings that follow can then override its
                ' credit-type choice.
                Premium_Check(num)
                '信用
                If Not FormMain.TaishakuON Then
                    RBtaisyaku.Checked = False
                    RBshinyou.Checked = False
                End If
                If FormMain.Data2(num).taishaku = True Then
                    RBtaisyaku.Checked = True
                Else
                    If FormMain.TaishakuON Then RBshinyou.Checked = True
                End If

                '発注数量　貸借単位１、実績の時単位＊１０
                Tanni = .Get_value(Code, "単位株数")
                Dim Suryo As Single
                ' Target share count is BaiBaiGaku * 10000 divided by the price. With BaiBaiGaku
                ' 100 and price 1500 this is about 666.7, which Culc_Suryo turns into 700 for a
                ' 100-share unit.
                Suryo = .BaiBaiGaku * 10000 / CDbl(TextBoxPrice.Text)
                TextBoxNumber.Text = Culc_Suryo(Suryo)
                ' Called directly so the estimate and charge are refreshed even when the new
                ' quantity text equals the old one and no TextChanged event fires.
                TextBoxNumber_TextChanged(Nothing, Nothing)

                ' A code on Form2.SellList allows a new sell unless the credit type is checked;
                ' the direction then follows the sign of changeS, 0 or above choosing buy and
                ' below 0 choosing sell.
                If Sell_Check(CInt(TextBoxCode.Text)) And (Not RBshinyou.Checked) Then
                    RBdayNewSell.Enabled = True
                    RBtaisyaku.Checked = True
                    If .Data2(num).changeS >= 0 Then
                        RBdayNewBuy.Checked = True
                    Else
                        RBdayNewSell.Checked = True
                    End If
                Else
                    RBdayNewSell.Enabled = False
                    RBdayNewBuy.Checked = True
                End If

                '気配値保存
                '買気配
                kehaiP = .Get_value(Code, "最良買気配値１")
                ButtonKkehai1.Text = KehaiFormat(kehaiP)
                kehaiP = .Get_value(Code, "最良買気配値２")
                ButtonKkehai2.Text = KehaiFormat(kehaiP)
                kehaiP = .Get_value(Code, "最良買気配値３")
                ButtonKkehai3.Text = KehaiFormat(kehaiP)
                ' A quote size of 0 is shown as blank instead of 0.
                If .Data2(num).kkehaiR(0) = 0 Then
                    LabelKkehairyo1.Text = ""
                Else
                    LabelKkehairyo1.Text = .Data2(num).kkehaiR(0)
                End If
                If .Data2(num).kkehaiR(1) = 0 Then
                    LabelKkehairyo2.Text = ""
                Else
                    LabelKkehairyo2.Text = .Data2(num).kkehaiR(1)
                End If
                If .Data2(num).kkehaiR(2) = 0 Then
                    LabelKkehairyo3.Text = ""
                Else
                    LabelKkehairyo3.Text = .Data2(num).kkehaiR(2)
                End If
                '売気配
                kehaiP = .Get_value(Code, "最良売気配値１")
                ButtonUkehai1.Text = KehaiFormat(kehaiP)
                kehaiP = .Get_value(Code, "最良売気配値２")
                ButtonUkehai2.Text = KehaiFormat(kehaiP)
                kehaiP = .Get_value(Code, "最良売気配値３")
                ButtonUkehai3.Text = KehaiFormat(kehaiP)
                If .Data2(num).ukehaiR(0) = 0 Then
                    LabelUkehairyo1.Text = ""
                Else
                    LabelUkehairyo1.Text = .Data2(num).ukehaiR(0)
                End If
                If .Data2(num).ukehaiR(1) = 0 Then
                    LabelUkehairyo2.Text = ""
                Else
                    LabelUkehairyo2.Text = .Data2(num).ukehaiR(1)
                End If
                If .Data2(num).ukehaiR(2) = 0 Then
                    LabelUkehairyo3.Text = ""
                Else
                    LabelUkehairyo3.Text = .Data2(num).ukehaiR(2)
                End If

                ' Restores the execution condition last stored in Form2.ExecCond; any value other
                ' than codes 0 to 3 selects RBioc.
                With Form2
                    If .ExecCond = "execCondCD_0" Then
                        RBnashi.Checked = True
                    ElseIf .ExecCond = "execCondCD_1" Then
                        RBnarisashi.Checked = True
                    ElseIf .ExecCond = "execCondCD_2" Then
                        RByori.Checked = True
                    ElseIf .ExecCond = "execCondCD_3" Then
                        RBhike.Checked = True
                    Else
                        RBioc.Checked = True
                    End If
                End With

                ' Selecting the four digits lets the next code typed replace the current one.
                TextBoxCode.Select(0, 4)
            End With
        End If
    End Sub

    ''' <summary>
    ''' Returns an empty string for non-numeric quotes, which the quote buttons treat as no price.
    ''' Otherwise the value is parsed and formatted as a number, so "1503.5" stays 1503.5 and "1500"
    ''' stays 1500.
    ''' </summary>
    Private Function KehaiFormat(kehai As String)
        Dim w

        If IsNumeric(kehai) = False Then
            w = ""
        Else
            Dim kehaiV As Single = Single.Parse(kehai)
            Dim f As Single = Format(kehaiV, "#.0")
            'データは整数(最後の小数点以下は0.0)なら、小数点以下は０にする。
            If CSng(Strings.Right(kehaiV, 1)) = 0 Then
                f = Format(kehaiV, "0")
            End If
            w = f
        End If

        Return w
    End Function

    ''' <summary>
    ''' Rounds a share count to whole units. For 100- and 1000-share units the remainder rounds half
    ''' up, e.g. 666.7 with unit 100 gives 600 plus 100 = 700. For other unit sizes the remainder is
    ''' dropped. A result of 0 becomes one unit, so at least one unit is always suggested.
    ''' </summary>
    Private Function Culc_Suryo(num As Single)
        Dim w As Integer
        w = (num \ Tanni) * Tanni
        Dim r As Single
        r = num Mod Tanni
        If Tanni = 1000 Then
            If r >= 500 Then
                w = w + 1000
            End If
        ElseIf Tanni = 100 Then
            If r >= 50 Then
                w = w + 100
            End If
        End If
        If w = 0 Then w = Tanni
        Culc_Suryo = w
    End Function

    Private Sub Premium_Check(stock As String)
        Dim flag As Boolean

        ' Form2.Premium is scanned from the start, and the first entry with code 0 ends the list.
        PremIndex = -1
        For j = 0 To 200
            If Form2.Premium(j).code = 0 Then
                If j <> 0 Then Exit For
                Exit For
            End If
            If Form2.Premium(j).code = TextBoxCode.Text Then
                flag = True
                PremIndex = j
                Exit For
            End If
        Next
        ' A premium match is marked in red. Otherwise the choice falls through IPO, then lendable
        ' credit, then plain credit, and the premium label is reset to black.
        If flag = True Then
            RBpremium.Checked = True
            RBpremium.ForeColor = Color.Red
        Else
            If FormMain.Data2(stock).ipo = True Then
                RBipo.Checked = True
                RBpremium.ForeColor = Color.Black
            Else
                If FormMain.Data2(stock).taishaku = True Then
                    RBtaisyaku.Checked = True
                    RBpremium.ForeColor = Color.Black
                Else
                    RBshinyou.Checked = True
                    RBpremium.ForeColor = Color.Black
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Form2.SellList is read up to index 1000 and ends at its first 0 entry. It returns True only
    ''' on an exact code match; reaching the end marker, or the loop end without one, gives False.
    ''' </summary>
    Private Function Sell_Check(code As Integer) As Boolean
        For i = 0 To 1000
            If Form2.SellList(i) = 0 Then
                Sell_Check = False
                Exit Function
            End If
            If Form2.SellList(i) = code Then
                Sell_Check = True
                Exit Function
            End If
        Next
    End Function

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        ' DialogResult is set before the order is built, so the dialog reports OK even if no order
        ' routine is called below.
        Me.DialogResult = DialogResult.OK
        With Form2.ORDER
            .Code = TextBoxCode.Text
            If RBdayNewBuy.Checked Then
                .BuySell = "Buy"
            ElseIf RBdayNewSell.Checked Then
                .BuySell = "Sell"
            Else
                .BuySell = ""
            End If

            ' Price is written only for a limit order; for a market order Form2.ORDER.Price keeps
            ' whatever value it had.
            If RBsashi.Checked = True Then
                .Narisahi = "指値"
                .Price = TextBoxPrice.Text
            Else
                .Narisahi = "成行"
            End If
            .Number = CInt(TextBoxNumber.Text)
            ' Maps the radio buttons to the same execCondCD codes that the lookup reads from
            ' Form2.ExecCond, with any other choice falling to code 4.
            If RBnashi.Checked = True Then
                .Cond = "execCondCD_0"
            ElseIf RBnarisashi.Checked = True Then
                .Cond = "execCondCD_1"
            ElseIf RByori.Checked = True Then
                .Cond = "execCondCD_2"
            ElseIf RBhike.Checked = True Then
                .Cond = "execCondCD_3"
            Else
                .Cond = "execCondCD_4"
            End If
        End With
        ' Exactly one order routine is called: day new (buy or sell), day close, or cash buy. If
        ' none of these is checked, ORDER is filled but no order is sent.
        If RBdayNewBuy.Checked Or RBdayNewSell.Checked Then
            Form2.OrderDayNew()
        ElseIf RBdayPay.Checked Then
            Form2.OrderDayPay()
        ElseIf RBbuy.Checked = True Then
            Form2.OrderGenbutsu()
        End If
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Hide()
    End Sub

    Private Sub TextBoxNumber_TextChanged(sender As Object, e As EventArgs) Handles TextBoxNumber.TextChanged
        ' Skips the update while either box is empty, e.g. between clearing and retyping a value.
        If TextBoxPrice.Text = "" Or TextBoxNumber.Text = "" Then Exit Sub
        Dim Suryo As Integer
        ' Estimated amount is price times quantity, e.g. 1500 * 700 shown as 1,050,000.
        Suryo = CInt(TextBoxPrice.Text * TextBoxNumber.Text)
        LabelMeyasu.Text = Format(Suryo, "#,###")

        Dim charge As Integer
        If PremIndex = -1 Then
            charge = "0"
        Else
            ' Premium charge is the listed per-share charge times the share count; codes not in
            ' the premium list are charged 0.
            charge = Form2.Premium(PremIndex).charge * TextBoxNumber.Text
        End If
        LabelCharge.Text = charge
    End Sub

    Private Sub TextBoxPrice_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPrice.TextChanged
        ' Repeats the estimate calculation from the quantity handler, because a change of price
        ' alone also changes the amount.
        If TextBoxPrice.Text = "" Or TextBoxNumber.Text = "" Then Exit Sub
        Dim Suryo As Integer
        '数量に表示
        Suryo = CInt(TextBoxPrice.Text * TextBoxNumber.Text)
        LabelMeyasu.Text = Format(Suryo, "#,###")

        With FormMain
            If .GalvelinMode = False Then
                Dim num As Integer
                num = .code2stock(TextBoxCode.Text)
                ' Outside GalvelinMode, a price above the current price selects new sell and a
                ' price below it selects new buy. An equal price leaves the choice unchanged.
                If TextBoxPrice.Text > .Data(num, .time).price Then
                    RBdayNewSell.Checked = True
                ElseIf TextBoxPrice.Text < .Data(num, .time).price Then
                    RBdayNewBuy.Checked = True
                End If
            End If
        End With
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Adds one unit to the quantity, e.g. 700 becomes 800 for a 100-share unit.
        TextBoxNumber.Text = TextBoxNumber.Text + Tanni
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim i% = TextBoxNumber.Text
        ' Lowers the quantity only if at least one unit remains: 200 drops to 100, but 100 stays
        ' as it is.
        If i - Tanni < Tanni Then
        Else
            TextBoxNumber.Text = TextBoxNumber.Text - Tanni
        End If
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim TickV As Integer
        ' The step is the tick size for the current price, so it changes with the price band
        ' FormMain.PriceTick places the price in.
        TickV = FormMain.PriceTick(TextBoxPrice.Text)
        TextBoxPrice.Text = TextBoxPrice.Text + TickV
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim TickV As Integer
        TickV = FormMain.PriceTick(TextBoxPrice.Text)
        TextBoxPrice.Text = TextBoxPrice.Text - TickV
    End Sub

    Private Sub RBnari_CheckedChanged(sender As Object, e As EventArgs) Handles RBnari.CheckedChanged
        ' A market order carries no price, so the price box is locked while RBnari is checked.
        If RBnari.Checked = True Then
            TextBoxPrice.Enabled = False
        Else
            TextBoxPrice.Enabled = True
        End If
    End Sub

    Private Sub ButtonKkehai1_Click(sender As Object, e As EventArgs) Handles ButtonKkehai1.Click
        ' Each of the six quote buttons copies its price into the price box, which also refreshes
        ' the estimate and, outside GalvelinMode, the buy/sell choice. Blank buttons are ignored.
        If ButtonKkehai1.Text <> "" Then TextBoxPrice.Text = ButtonKkehai1.Text
    End Sub

    Private Sub ButtonKkehai2_Click(sender As Object, e As EventArgs) Handles ButtonKkehai2.Click
        If ButtonKkehai2.Text <> "" Then TextBoxPrice.Text = ButtonKkehai2.Text
    End Sub

    Private Sub ButtonKkehai3_Click(sender As Object, e As EventArgs) Handles ButtonKkehai3.Click
        If ButtonKkehai3.Text <> "" Then TextBoxPrice.Text = ButtonKkehai3.Text
    End Sub

    Private Sub ButtonUkehai1_Click(sender As Object, e As EventArgs) Handles ButtonUkehai1.Click
        If ButtonUkehai1.Text <> "" Then TextBoxPrice.Text = ButtonUkehai1.Text
    End Sub

    Private Sub ButtonUkehai2_Click(sender As Object, e As EventArgs) Handles ButtonUkehai2.Click
        If ButtonUkehai2.Text <> "" Then TextBoxPrice.Text = ButtonUkehai2.Text
    End Sub

    Private Sub ButtonUkehai3_Click(sender As Object, e As EventArgs) Handles ButtonUkehai3.Click
        If ButtonUkehai3.Text <> "" Then TextBoxPrice.Text = ButtonUkehai3.Text
    End Sub

    ''' <summary>
    ''' Reloads the current price and the three bid and ask levels for the code already entered. The
    ''' limits, quantity and order settings stay as they are. Quote sizes are shown as stored,
    ''' including 0, unlike the initial lookup, which blanks zero sizes.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Code As String
        Dim num As Integer
        Dim kehaiV As String

        With FormMain
            Code = TextBoxCode.Text + ".T"
            '銘柄コードから銘柄を得る
            num = .code2stock(TextBoxCode.Text)
            '値段（実効性なし？また必要？）
            TextBoxPrice.Text = .Data(num, .time).price

            kehaiV = .Get_value(Code, "最良買気配値１")
            ButtonKkehai1.Text = KehaiFormat(kehaiV)
            kehaiV = .Get_value(Code, "最良買気配値２")
            ButtonKkehai2.Text = KehaiFormat(kehaiV)
            kehaiV = .Get_value(Code, "最良買気配値３")
            ButtonKkehai3.Text = KehaiFormat(kehaiV)
            LabelKkehairyo1.Text = .Data2(num).kkehaiR(0)
            LabelKkehairyo2.Text = .Data2(num).kkehaiR(1)
            LabelKkehairyo3.Text = .Data2(num).kkehaiR(2)
            '売気配
            kehaiV = .Get_value(Code, "最良売気配値１")
            ButtonUkehai1.Text = KehaiFormat(kehaiV)
            kehaiV = .Get_value(Code, "最良売気配値２")
            ButtonUkehai2.Text = KehaiFormat(kehaiV)
            kehaiV = .Get_value(Code, "最良売気配値３")
            ButtonUkehai3.Text = KehaiFormat(kehaiV)
            LabelUkehairyo1.Text = .Data2(num).ukehaiR(0)
            LabelUkehairyo2.Text = .Data2(num).ukehaiR(1)
            LabelUkehairyo3.Text = .Data2(num).ukehaiR(2)
        End With
    End Sub
End Class
