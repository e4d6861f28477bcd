' Job 19: the signal and popup settings dialog stores its tables.
Public Class SignalSettingsTests

    ''' <summary>
    ''' Open seeds row 1 of CondTable and the color of row 12 before the menu click opens the
    ''' dialog, so the dialog loads from these rows. The tests then see which fields OK overwrites
    ''' and which it keeps.
    ''' </summary>
    Private Shared Function Open() As FormMain
        Dim main = Fresh()
        Ui.Run(Sub()
                   With main.CondTable(1)
                       .name = "急騰"
                       .color = "red"
                       .condName1 = 3
                       .condValue1 = 1.2
                       .enable = True
                   End With
                   main.CondTable(12).color = "DeepPink"
                   main.ポップアップ設定ToolStripMenuItem.PerformClick()
               End Sub)
        Return main
    End Function

    <Fact>
    Public Sub EveryKindOfRowIsStoredAndUsed()
        ' Each control stands for one kind of row: signal rows 1, 12 and 20, the mail alert, the
        ' MA table and the volume factor. Each is checked twice, in the FormMain tables and in the
        ' settings stored under "ATLAS".
        Dim main = Open()
        Ui.Run(Sub()
                   With Ui.Forms.Dialogポップアップ設定
                       ' NumericUpDown1 holds row 1's first condition value. 2.5D arrives as
                       ' condValue1 = 2.5F and is stored as the text "2.5".
                       .NumericUpDown1.Value = 2.5D
                       ' Picking "MACD" makes row 1's second condition 6, while the untouched
                       ' third condition stays 0.
                       .ComboBox2.Text = "MACD"
                       ' TextBoxH2 and ComboBoxH4 go to row 12: "STC" becomes condName1 = 8. The
                       ' "DeepPink" color that Open set survives the OK.
                       .TextBoxH2.Text = "♪買い"
                       .ComboBoxH4.Text = "STC"
                       ' These controls are reached by name inside TableLayoutPanel13. They land
                       ' in row 20's name and condValue2.
                       .TableLayoutPanel13.Controls("TextBoxM4").Text = "M4"
                       CType(.TableLayoutPanel13.Controls("NumericUpDownM11"), NumericUpDown).Value = -1.5D
                       ' CheckBox11, TextBox11 and the two radio buttons fill AlertAddress,
                       ' MailSendType = 2 and MailSendType2 = 3. They are stored in section
                       ' "AertMail", as asserted below.
                       .CheckBox11.Checked = True
                       .TextBox11.Text = "alert@example.jp"
                       .RadioButton3.Checked = True
                       .RadioButton10.Checked = True
                       ' NumericUpDown32 goes to MaTable(1).maGapRate, and NumericUpDownD02 goes
                       ' to VolumeTimes2, stored as "VolumeTimes02" under "VOLUME".
                       .NumericUpDown32.Value = 1.5D
                       .NumericUpDownD02.Value = 4D
                       .OK_Button.PerformClick()
                   End With
               End Sub)
        With main.CondTable(1)
            Assert.Equal({3, 6, 0}, {.condName1, .condName2, .condName3})
            Assert.Equal(2.5F, .condValue1)
            ' Row 1 keeps "red" because no color control was touched.
            Assert.Equal("red", .color)
        End With
        Assert.Equal(("♪買い", 8, "DeepPink"), (main.CondTable(12).name, main.CondTable(12).condName1, main.CondTable(12).color))
        Assert.Equal(("M4", -1.5F), (main.CondTable(20).name, main.CondTable(20).condValue2))
        Assert.Equal(("alert@example.jp", 2, 3), (main.AlertAddress, main.MailSendType, main.MailSendType2))
        Assert.Equal(1.5F, main.MaTable(1).maGapRate)
        Assert.Equal(4.0F, main.VolumeTimes2)
        ' Each key is read from section "signal" plus the row number, as text: True becomes "True"
        ' and 2.5F becomes "2.5".
        Assert.Equal({"3", "2.5", "6", "red", "True"}, {"condName1", "condValue1", "condName2", "color", "enable"}.Select(Function(k) GetSetting("ATLAS", "signal1", k)))
        Assert.Equal({"♪買い", "8"}, {GetSetting("ATLAS", "signal12", "name"), GetSetting("ATLAS", "signal12", "condName1")})
        Assert.Equal("-1.5", GetSetting("ATLAS", "signal20", "condValue2"))
        Assert.Equal({"True", "2", "3"}, {GetSetting("ATLAS", "AertMail", "enable"), GetSetting("ATLAS", "AertMail", "mailsendtype"), GetSetting("ATLAS", "AertMail", "mailsendtype2")})
        Assert.Equal("1.5", GetSetting("ATLAS", "MA1", "maGapRate"))
        ' 4.0F is stored as "4", with no decimal part.
        Assert.Equal("4", GetSetting("ATLAS", "VOLUME", "VolumeTimes02"))
    End Sub

    <Fact>
    Public Sub CancelStoresNothing()
        ' Open leaves condValue1 at 1.2 in memory.
        Dim main = Open()
        ' The edition without the technical pages keeps its pages when opened again while open.
        Ui.Run(Sub()
                   main.Product = "ATLAS"
                   main.ポップアップ設定ToolStripMenuItem.PerformClick()
                   main.ポップアップ設定ToolStripMenuItem.PerformClick()
               End Sub)
        ' The page list is compared in full, so the second click while the dialog is open must
        ' leave exactly TabPage1 and TabPage5.
        Assert.Equal({"TabPage1", "TabPage5"}, Ui.Read(Function() Ui.Forms.Dialogポップアップ設定.TabControl1.TabPages.Cast(Of TabPage).Select(Function(p) p.Name).ToArray()))
        ' The default "none" lets the comparison hold whether or not an earlier test stored the
        ' key.
        Dim before = GetSetting("ATLAS", "signal1", "condValue1", "none")
        Ui.Run(Sub()
                   Ui.Forms.Dialogポップアップ設定.NumericUpDown1.Value = 7.7D
                   ' Cancel after changing the value to 7.7 must leave both the table and the
                   ' stored setting as they were.
                   Ui.Forms.Dialogポップアップ設定.Cancel_Button.PerformClick()
               End Sub)
        Assert.Equal(1.2F, main.CondTable(1).condValue1)
        Assert.Equal(before, GetSetting("ATLAS", "signal1", "condValue1", "none"))
    End Sub
End Class
