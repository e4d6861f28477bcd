''' <summary>
''' Edits the signal conditions and alert options held on FormMain and saves each one under the
''' ATLAS application settings. The constructor fills every condition combo with the names from
''' FormMain.ConvCondName. OK reads each signal row through RowControls, turns combo texts back into
''' numbers with CondNumber, stores them in FormMain.CondTable and saves one section per row.
''' Controls are looked up by built names through Find, so designer names must follow the patterns
''' built here.
''' </summary>
Public Class Dialogポップアップ設定

    Public Sub New()
        InitializeComponent()
        ' Every condition combo offers the names ConvCondName gives, the empty one (0) first.
        Dim names = Enumerable.Range(0, 21).Select(Function(n) CObj(FormMain.ConvCondName(n))).ToArray()
        ' The names are added in order 0 to 20, so each item's position equals its condition
        ' number.
        For i = 1 To 32
            ' Skip(2).Take(3) picks the three condition combos out of the eight controls in each
            ' row.
            For Each combo As ComboBox In RowControls(i).Skip(2).Take(3)
                combo.Items.AddRange(names)
            Next
        Next
    End Sub

    ' The controls of signal row i, as ポップアップ設定ToolStripMenuItem_Click fills them: name, check box,
    ' three condition combos and three spinners.
    Private Function RowControls(i As Integer) As Control()
        ' box and n form the name prefix and number. Rows 1–9 use plain names, rows 11–16 the H
        ' set and rows 17–32 the M set.
        Dim box As String = "", n As Integer = i
        ' Row 10 does not fit the pattern, so its controls are listed explicitly.
        If i = 10 Then
            Return {TextBox0, CheckBox10, ComboBox28, ComboBox29, ComboBox30, NumericUpDown28, NumericUpDown29, NumericUpDown30}
        ElseIf i > 16 Then
            box = "M"
            n = i - 16
        ElseIf i > 10 Then
            box = "H"
            n = i - 10
        End If
        ' Row n owns combos and spinners 3n−2 to 3n. Example: row 12 is H2, which gives TextBoxH2,
        ' CheckBoxH2, ComboBoxH4 to H6 and NumericUpDownH4 to H6.
        Dim names As String() = {"TextBox" & box & n, "CheckBox" & box & n,
            "ComboBox" & box & (3 * n - 2), "ComboBox" & box & (3 * n - 1), "ComboBox" & box & (3 * n),
            "NumericUpDown" & box & (3 * n - 2), "NumericUpDown" & box & (3 * n - 1), "NumericUpDown" & box & (3 * n)}
        ' The order is name, check box, three combos, three spinners, and OK_Button_Click reads
        ' them by indexes 0 to 7.
        Return names.Select(AddressOf Find).ToArray()
    End Function

    ' The number whose name ConvCondName gives; 0 for the empty entry.
    Private Function CondNumber(name As String) As Integer
        ' Only numbers 1 to 20 are searched, and the first match wins. Text that matches none of
        ' them, such as an empty choice, gives 0, which calculate treats as an unused condition.
        For n = 1 To 20
            If FormMain.ConvCondName(n) = name Then Return n
        Next
        Return 0
    End Function

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' In editions without the technical tables the menu handler has removed their pages.
        Dim technical As Boolean = TabControl1.TabPages.Contains(TabPage2)
        With FormMain
            ' Entry 0 keeps only its enable flag, and its spinner goes to SkehaiRange instead.
            .CondTable(0).enable = CheckBox0.Checked
            .SkehaiRange = NumericUpDown0.Value
            SaveSetting("ATLAS", "signal0", "enable", .CondTable(0).enable)
            SaveSetting("ATLAS", "signal0", "condValue", .SkehaiRange)
            ' Without the technical pages only rows 1 to 16 are read and saved, and rows 17 to 32
            ' keep their current values.
            For i = 1 To If(technical, 32, 16)
                Dim row = RowControls(i)
                .CondTable(i).name = row(0).Text
                .CondTable(i).enable = CType(row(1), CheckBox).Checked
                .CondTable(i).condName1 = CondNumber(row(2).Text)
                .CondTable(i).condName2 = CondNumber(row(3).Text)
                .CondTable(i).condName3 = CondNumber(row(4).Text)
                .CondTable(i).condValue1 = CType(row(5), NumericUpDown).Value
                .CondTable(i).condValue2 = CType(row(6), NumericUpDown).Value
                .CondTable(i).condValue3 = CType(row(7), NumericUpDown).Value
                Dim section As String = "signal" & i
                SaveSetting("ATLAS", section, "name", .CondTable(i).name)
                ' color is not edited here; it is saved back unchanged, with Nothing written as an
                ' empty string.
                SaveSetting("ATLAS", section, "color", If(.CondTable(i).color, ""))
                SaveSetting("ATLAS", section, "condName1", .CondTable(i).condName1)
                SaveSetting("ATLAS", section, "condValue1", .CondTable(i).condValue1)
                SaveSetting("ATLAS", section, "condName2", .CondTable(i).condName2)
                SaveSetting("ATLAS", section, "condValue2", .CondTable(i).condValue2)
                SaveSetting("ATLAS", section, "condName3", .CondTable(i).condName3)
                SaveSetting("ATLAS", section, "condValue3", .CondTable(i).condValue3)
                SaveSetting("ATLAS", section, "enable", .CondTable(i).enable)
            Next

            .AlertNotify = CheckBox11.Checked
            .AlertAddress = TextBox11.Text
            ' The value is the position of the first checked button, 0 to 3, or -1 when none is
            ' checked. Example: RadioButton3 checked gives 2.
            .MailSendType = Array.IndexOf({RadioButton1.Checked, RadioButton2.Checked, RadioButton3.Checked, RadioButton9.Checked}, True)
            .AlertNotify2 = CheckBox20.Checked
            .AlertAddress2 = TextBox20.Text
            .MailSendType2 = Array.IndexOf({RadioButton8.Checked, RadioButton7.Checked, RadioButton6.Checked, RadioButton10.Checked}, True)
            .SignalWrite = CheckBox27.Checked
            SaveSetting("ATLAS", "AertMail", "enable", .AlertNotify)
            SaveSetting("ATLAS", "AertMail", "address", .AlertAddress)
            SaveSetting("ATLAS", "AertMail", "mailsendtype", .MailSendType)
            SaveSetting("ATLAS", "AertMail", "enable2", .AlertNotify2)
            SaveSetting("ATLAS", "AertMail", "address2", .AlertAddress2)
            SaveSetting("ATLAS", "AertMail", "mailsendtype2", .MailSendType2)
            SaveSetting("ATLAS", "AertMail", "signalwrite", .SignalWrite)

            ' Everything below reads controls on the technical pages, so it runs only when those
            ' pages are present.
            If technical Then
                For n = 1 To 4
                    ' MA rows use control numbers 12 to 15 and MAZ rows use 16 to 19. Example:
                    ' MAZ2 reads CheckBox17, TextBox17, ComboBox37, NumericUpDown37 and
                    ' NumericUpDown47.
                    SaveMA("MA" & n, .MaTable(n), 11 + n)
                    SaveMA("MAZ" & n, .MaZTable(n), 15 + n)
                Next
                .PriceType = If(RadioButton5.Checked, 1, 0)
                SaveSetting("ATLAS", "MAZ", "priceType", .PriceType)

                .STCupEnable = CheckBox21.Checked
                .STCdownEnable = CheckBox22.Checked
                .STCupPercent = NumericUpDown40.Value
                .STCdownPercent = NumericUpDown41.Value
                .STCupChangeS = NumericUpDown50.Value
                .STCdownChangeS = NumericUpDown51.Value
                SaveSetting("ATLAS", "STC", "upEnable", .STCupEnable)
                SaveSetting("ATLAS", "STC", "downEnable", .STCdownEnable)
                SaveSetting("ATLAS", "STC", "upPercent", .STCupPercent)
                SaveSetting("ATLAS", "STC", "downPercent", .STCdownPercent)
                SaveSetting("ATLAS", "STC", "upChangeS", .STCupChangeS)
                SaveSetting("ATLAS", "STC", "downChangeS", .STCdownChangeS)

                ' These MACD settings update FormMain only and are not saved.
                .MACDREVupEnable = CheckBox23.Checked
                .MACDREVdownEnable = CheckBox24.Checked
                .MACDupEnable = CheckBox25.Checked
                .MACDdownEnable = CheckBox26.Checked
                .MACDREVupChange = NumericUpDown52.Value
                .MACDREVdownChange = NumericUpDown53.Value
                .MACDupChange = NumericUpDown54.Value
                .MACDdownChange = NumericUpDown55.Value

                .RapidVolumeEnable = CheckBox29.Checked
                ' CSng throws on text that is not a number; the settings above are then already
                ' saved and the lines below do not run.
                .RapidVolumeTimes = CSng(TextBoxVol.Text)
                SaveSetting("ATLAS", "VOLUME", "RapidVolumeEnable", .RapidVolumeEnable)
                SaveSetting("ATLAS", "VOLUME", "RapidVolumeTimes", .RapidVolumeTimes)

                .StopHEnable = CheckBox28.Checked
                .StopH = NumericUpDown56.Value
                .StopLEnable = CheckBox30.Checked
                .StopL = NumericUpDown57.Value
                SaveSetting("ATLAS", "signalHL", "StopHEnable", .StopHEnable)
                SaveSetting("ATLAS", "signalHL", "StopH", .StopH)
                SaveSetting("ATLAS", "signalHL", "StopLEnable", .StopLEnable)
                SaveSetting("ATLAS", "signalHL", "StopL", .StopL)

                ' CInt rounds decimal text to a whole number and throws on text that is not a
                ' number. These are the sample counts calculate uses for its one-minute average
                ' and its two five-minute averages.
                .MA1Hon = CInt(TextBox21.Text)
                .MA5AHon = CInt(TextBox22.Text)
                .MA5BHon = CInt(TextBox23.Text)
                SaveSetting("ATLAS", "MAHON", "1", .MA1Hon)
                SaveSetting("ATLAS", "MAHON", "5A", .MA5AHon)
                SaveSetting("ATLAS", "MAHON", "5B", .MA5BHon)

                ' Entries 0 to 3 read CheckBoxD and TextBoxD with the same number. Only entries 1
                ' to 3 also have a NumericUpDownD multiplier.
                For n = 0 To 3
                    .VolumeEnable(n) = CType(Find("CheckBoxD" & n), CheckBox).Checked
                    .VolumeName(n) = Find("TextBoxD" & n).Text
                    SaveSetting("ATLAS", "VOLUME", "VolumeEnable" & n, .VolumeEnable(n))
                    SaveSetting("ATLAS", "VOLUME", "VolumeName" & n, .VolumeName(n))
                    If n > 0 Then
                        .VolumeTimes(n) = CType(Find("NumericUpDownD" & n), NumericUpDown).Value
                        SaveSetting("ATLAS", "VOLUME", "VolumeTimes" & n, .VolumeTimes(n))
                    End If
                Next
                ' The combined signal for entry 0 uses these three multipliers, one for each
                ' cycle.
                .VolumeTimes1 = NumericUpDownD01.Value
                .VolumeTimes2 = NumericUpDownD02.Value
                .VolumeTimes3 = NumericUpDownD03.Value
                SaveSetting("ATLAS", "VOLUME", "VolumeTimes01", .VolumeTimes1)
                SaveSetting("ATLAS", "VOLUME", "VolumeTimes02", .VolumeTimes2)
                SaveSetting("ATLAS", "VOLUME", "VolumeTimes03", .VolumeTimes3)
            End If
        End With
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ' An MA row: CheckBox and TextBox c, ComboBox and NumericUpDown c + 20 (the gap), NumericUpDown c + 30 (the change).
    Private Sub SaveMA(section As String, ByRef table As FormMain.MA, c As Integer)
        ' The writes go through ByRef, so they land in the element that was passed in, .MaTable(n)
        ' or .MaZTable(n).
        table.enable = CType(Find("CheckBox" & c), CheckBox).Checked
        table.signalName = Find("TextBox" & c).Text
        ' Example: c = 12 reads NumericUpDown32 for the gap and NumericUpDown42 for the change.
        table.maGapRate = CType(Find("NumericUpDown" & (c + 20)), NumericUpDown).Value
        table.changeRage = CType(Find("NumericUpDown" & (c + 30)), NumericUpDown).Value
        table.changeType = Find("ComboBox" & (c + 20)).Text
        SaveSetting("ATLAS", section, "enable", table.enable)
        SaveSetting("ATLAS", section, "name", table.signalName)
        SaveSetting("ATLAS", section, "maGapRate", table.maGapRate)
        SaveSetting("ATLAS", section, "changeRage", table.changeRage)
        SaveSetting("ATLAS", section, "changeType", table.changeType)
    End Sub

    Private Function Find(name As String) As Control
        ' The search covers all nested containers. When no control matches, the empty array makes
        ' the (0) index throw.
        Return Controls.Find(name, True)(0)
    End Function

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
