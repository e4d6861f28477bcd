' Copies the form's stored alert and signal settings into the popup-settings dialog's controls and
' then shows that dialog without waiting for it. A single click handler does the work. It fills
' each CondTable row's name, HTML color, enable flag, three converted condition names and three
' thresholds. It also fills the two mail alerts and the signal-file switch. When Product contains
' ATLAS-P, it further fills the MA, MaZ, STC, MACD, volume, stop and multi-row settings. Each
' NumericUpDown gets its range before its value, because assigning a value outside
' Minimum..Maximum throws. The dialog is shown modeless, so this handler returns at once and
' writes nothing back to the settings.
Imports System.IO.Ports
Imports System.Runtime.InteropServices.Marshal
Imports System.Net.Mail
Imports System.Collections.Concurrent
Imports NDde.Client
Imports System.Security
Imports System.Collections.Generic

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on each click of the menu item and rewrites the shown fields from the stored settings.
    ''' Row layout: CondTable(0) supplies only an enable flag, rows 1 to 10 use one-decimal
    ''' thresholds and rows 11 to 16 use two decimals. Rows 17 to 32 are filled by a loop over named
    ''' controls, and only when the ATLAS-P branch runs.
    ''' </summary>
    Public Sub ポップアップ設定ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ポップアップ設定ToolStripMenuItem.Click

        With Dialogポップアップ設定
            ' Row 0 contributes only its enable flag to this dialog; no name, color, condition or
            ' threshold of it is written here.
            .CheckBox0.Checked = CondTable(0).enable
            '取得完了銘柄数↓return +tick値
            .NumericUpDown0.Maximum = 50
            .NumericUpDown0.Minimum = 0
            ' Minimum and Maximum are set before Value, so a stored SkehaiRange from 0 to 50 is
            ' accepted; a value outside that range would make this assignment throw
            ' ArgumentOutOfRangeException.
            .NumericUpDown0.Value = SkehaiRange
            .NumericUpDown0.Increment = 1

            ' Rows 1 to 9 map to TextBoxN and CheckBoxN with the same N, and their three
            ' conditions to ComboBox and NumericUpDown numbers 3N-2 to 3N; for row 4 that gives
            ' ComboBox10 to 12 and NumericUpDown10 to 12.
            .TextBox1.Text = CondTable(1).name
            ' The stored color string is parsed as an HTML color, so both a hex form such as
            ' #FF0000 and a known color name give the name box its text color.
            .TextBox1.ForeColor = ColorTranslator.FromHtml(CondTable(1).color)
            .CheckBox1.Checked = CondTable(1).enable
            ' Each stored condition name passes through ConvCondName before it becomes the combo
            ' text; rows 9 and 10 later compare that converted text, not the stored name, with
            ' STC.
            .ComboBox1.Text = ConvCondName(CondTable(1).condName1)
            .ComboBox2.Text = ConvCondName(CondTable(1).condName2)
            .ComboBox3.Text = ConvCondName(CondTable(1).condName3)
            ' DecimalPlaces and the -10 to 10 range come before Value: a stored threshold of 2.5
            ' is accepted and shown as 2.5, while 12 would throw on assignment. Increment 0.1
            ' makes each arrow click move the value by one shown decimal.
            .NumericUpDown1.DecimalPlaces = 1
            .NumericUpDown1.Maximum = 10
            .NumericUpDown1.Minimum = -10
            .NumericUpDown1.Value = CondTable(1).condValue1
            .NumericUpDown1.Increment = 0.1
            .NumericUpDown2.DecimalPlaces = 1
            .NumericUpDown2.Maximum = 10
            .NumericUpDown2.Minimum = -10
            .NumericUpDown2.Value = CondTable(1).condValue2
            .NumericUpDown2.Increment = 0.1
            .NumericUpDown3.DecimalPlaces = 1
            .NumericUpDown3.Maximum = 10
            .NumericUpDown3.Minimum = -10
            .NumericUpDown3.Value = CondTable(1).condValue3
            .NumericUpDown3.Increment = 0.1

            ' Row 2 repeats the row 1 pattern with combo and spinner numbers 4 to 6.
            .TextBox2.Text = CondTable(2).name
            .TextBox2.ForeColor = ColorTranslator.FromHtml(CondTable(2).color)
            .CheckBox2.Checked = CondTable(2).enable
            .ComboBox4.Text = ConvCondName(CondTable(2).condName1)
            .ComboBox5.Text = ConvCondName(CondTable(2).condName2)
            .ComboBox6.Text = ConvCondName(CondTable(2).condName3)
            .NumericUpDown4.DecimalPlaces = 1
            .NumericUpDown4.Maximum = 10
            .NumericUpDown4.Minimum = -10
            .NumericUpDown4.Value = CondTable(2).condValue1
            .NumericUpDown4.Increment = 0.1
            .NumericUpDown5.DecimalPlaces = 1
            .NumericUpDown5.Maximum = 10
            .NumericUpDown5.Minimum = -10
            .NumericUpDown5.Value = CondTable(2).condValue2
            .NumericUpDown5.Increment = 0.1
            .NumericUpDown6.DecimalPlaces = 1
            .NumericUpDown6.Maximum = 10
            .NumericUpDown6.Minimum = -10
            .NumericUpDown6.Value = CondTable(2).condValue3
            .NumericUpDown6.Increment = 0.1


            ' Row 3 uses combo and spinner numbers 7 to 9.
            .TextBox3.Text = CondTable(3).name
            .TextBox3.ForeColor = ColorTranslator.FromHtml(CondTable(3).color)
            .CheckBox3.Checked = CondTable(3).enable
            .ComboBox7.Text = ConvCondName(CondTable(3).condName1)
            .ComboBox8.Text = ConvCondName(CondTable(3).condName2)
            .ComboBox9.Text = ConvCondName(CondTable(3).condName3)
            .NumericUpDown7.DecimalPlaces = 1
            .NumericUpDown7.Maximum = 10
            .NumericUpDown7.Minimum = -10
            .NumericUpDown7.Value = CondTable(3).condValue1
            .NumericUpDown7.Increment = 0.1
            .NumericUpDown8.DecimalPlaces = 1
            .NumericUpDown8.Maximum = 10
            .NumericUpDown8.Minimum = -10
            .NumericUpDown8.Value = CondTable(3).condValue2
            .NumericUpDown8.Increment = 0.1
            .NumericUpDown9.DecimalPlaces = 1
            .NumericUpDown9.Maximum = 10
            .NumericUpDown9.Minimum = -10
            .NumericUpDown9.Value = CondTable(3).condValue3
            .NumericUpDown9.Increment = 0.1

            ' Row 4 uses combo and spinner numbers 10 to 12.
            .TextBox4.Text = CondTable(4).name
            .TextBox4.ForeColor = ColorTranslator.FromHtml(CondTable(4).color)
            .CheckBox4.Checked = CondTable(4).enable
            .ComboBox10.Text = ConvCondName(CondTable(4).condName1)
            .ComboBox11.Text = ConvCondName(CondTable(4).condName2)
            .ComboBox12.Text = ConvCondName(CondTable(4).condName3)
            .NumericUpDown10.DecimalPlaces = 1
            .NumericUpDown10.Maximum = 10
            .NumericUpDown10.Minimum = -10
            .NumericUpDown10.Value = CondTable(4).condValue1
            .NumericUpDown10.Increment = 0.1
            .NumericUpDown11.DecimalPlaces = 1
            .NumericUpDown11.Maximum = 10
            .NumericUpDown11.Minimum = -10
            .NumericUpDown11.Value = CondTable(4).condValue2
            .NumericUpDown11.Increment = 0.1
            .NumericUpDown12.DecimalPlaces = 1
            .NumericUpDown12.Maximum = 10
            .NumericUpDown12.Minimum = -10
            .NumericUpDown12.Value = CondTable(4).condValue3
            .NumericUpDown12.Increment = 0.1


            ' Row 5 uses combo and spinner numbers 13 to 15.
            .TextBox5.Text = CondTable(5).name
            .TextBox5.ForeColor = ColorTranslator.FromHtml(CondTable(5).color)
            .CheckBox5.Checked = CondTable(5).enable
            .ComboBox13.Text = ConvCondName(CondTable(5).condName1)
            .ComboBox14.Text = ConvCondName(CondTable(5).condName2)
            .ComboBox15.Text = ConvCondName(CondTable(5).condName3)
            .NumericUpDown13.DecimalPlaces = 1
            .NumericUpDown13.Maximum = 10
            .NumericUpDown13.Minimum = -10
            .NumericUpDown13.Value = CondTable(5).condValue1
            .NumericUpDown13.Increment = 0.1
            .NumericUpDown14.DecimalPlaces = 1
            .NumericUpDown14.Maximum = 10
            .NumericUpDown14.Minimum = -10
            .NumericUpDown14.Value = CondTable(5).condValue2
            .NumericUpDown14.Increment = 0.1
            .NumericUpDown15.DecimalPlaces = 1
            .NumericUpDown15.Maximum = 10
            .NumericUpDown15.Minimum = -10
            .NumericUpDown15.Value = CondTable(5).condValue3
            .NumericUpDown15.Increment = 0.1


            ' Row 6 uses combo and spinner numbers 16 to 18.
            .TextBox6.Text = CondTable(6).name
            .TextBox6.ForeColor = ColorTranslator.FromHtml(CondTable(6).color)
            .CheckBox6.Checked = CondTable(6).enable
            .ComboBox16.Text = ConvCondName(CondTable(6).condName1)
            .ComboBox17.Text = ConvCondName(CondTable(6).condName2)
            .ComboBox18.Text = ConvCondName(CondTable(6).condName3)
            .NumericUpDown16.DecimalPlaces = 1
            .NumericUpDown16.Maximum = 10
            .NumericUpDown16.Minimum = -10
            .NumericUpDown16.Value = CondTable(6).condValue1
            .NumericUpDown16.Increment = 0.1
            .NumericUpDown17.DecimalPlaces = 1
            .NumericUpDown17.Maximum = 10
            .NumericUpDown17.Minimum = -10
            .NumericUpDown17.Value = CondTable(6).condValue2
            .NumericUpDown17.Increment = 0.1
            .NumericUpDown18.DecimalPlaces = 1
            .NumericUpDown18.Maximum = 10
            .NumericUpDown18.Minimum = -10
            .NumericUpDown18.Value = CondTable(6).condValue3
            .NumericUpDown18.Increment = 0.1


            ' Row 7 uses combo and spinner numbers 19 to 21.
            .TextBox7.Text = CondTable(7).name
            .TextBox7.ForeColor = ColorTranslator.FromHtml(CondTable(7).color)
            .CheckBox7.Checked = CondTable(7).enable
            .ComboBox19.Text = ConvCondName(CondTable(7).condName1)
            .ComboBox20.Text = ConvCondName(CondTable(7).condName2)
            .ComboBox21.Text = ConvCondName(CondTable(7).condName3)
            .NumericUpDown19.DecimalPlaces = 1
            .NumericUpDown19.Maximum = 10
            .NumericUpDown19.Minimum = -10
            .NumericUpDown19.Value = CondTable(7).condValue1
            .NumericUpDown19.Increment = 0.1
            .NumericUpDown20.DecimalPlaces = 1
            .NumericUpDown20.Maximum = 10
            .NumericUpDown20.Minimum = -10
            .NumericUpDown20.Value = CondTable(7).condValue2
            .NumericUpDown20.Increment = 0.1
            .NumericUpDown21.DecimalPlaces = 1
            .NumericUpDown21.Maximum = 10
            .NumericUpDown21.Minimum = -10
            .NumericUpDown21.Value = CondTable(7).condValue3
            .NumericUpDown21.Increment = 0.1

            ' Row 8 uses combo and spinner numbers 22 to 24, the last row whose spinners always
            ' get the fixed -10 to 10 range.
            .TextBox8.Text = CondTable(8).name
            .TextBox8.ForeColor = ColorTranslator.FromHtml(CondTable(8).color)
            .CheckBox8.Checked = CondTable(8).enable
            .ComboBox22.Text = ConvCondName(CondTable(8).condName1)
            .ComboBox23.Text = ConvCondName(CondTable(8).condName2)
            .ComboBox24.Text = ConvCondName(CondTable(8).condName3)
            .NumericUpDown22.DecimalPlaces = 1
            .NumericUpDown22.Maximum = 10
            .NumericUpDown22.Minimum = -10
            .NumericUpDown22.Value = CondTable(8).condValue1
            .NumericUpDown22.Increment = 0.1
            .NumericUpDown23.DecimalPlaces = 1
            .NumericUpDown23.Maximum = 10
            .NumericUpDown23.Minimum = -10
            .NumericUpDown23.Value = CondTable(8).condValue2
            .NumericUpDown23.Increment = 0.1
            .NumericUpDown24.DecimalPlaces = 1
            .NumericUpDown24.Maximum = 10
            .NumericUpDown24.Minimum = -10
            .NumericUpDown24.Value = CondTable(8).condValue3
            .NumericUpDown24.Increment = 0.1


            ' Row 9 fills its combos before its spinners because each spinner's range below is
            ' chosen from the converted condition name just written.
            .TextBox9.Text = CondTable(9).name
            .TextBox9.ForeColor = ColorTranslator.FromHtml(CondTable(9).color)
            .CheckBox9.Checked = CondTable(9).enable
            .ComboBox25.Text = ConvCondName(CondTable(9).condName1)
            .ComboBox26.Text = ConvCondName(CondTable(9).condName2)
            .ComboBox27.Text = ConvCondName(CondTable(9).condName3)
            ' When the first condition reads STC, the spinner becomes a whole-number 0 to 100
            ' field with step 1, so a stored 80 fits. Any other name keeps the one-decimal -10 to
            ' 10 range, where 80 would throw.
            If .ComboBox25.Text = "STC" Then
                ' Both branches set all four properties, so the spinner's format does not depend
                ' on what it held before this call.
                .NumericUpDown25.DecimalPlaces = 0
                .NumericUpDown25.Maximum = 100
                .NumericUpDown25.Minimum = 0
                .NumericUpDown25.Value = CondTable(9).condValue1
                .NumericUpDown25.Increment = 1
            Else
                .NumericUpDown25.DecimalPlaces = 1
                .NumericUpDown25.Maximum = 10
                .NumericUpDown25.Minimum = -10
                .NumericUpDown25.Value = CondTable(9).condValue1
                .NumericUpDown25.Increment = 0.1
            End If
            ' The second and third conditions are checked on their own, so one row may mix an STC
            ' spinner with ordinary ones.
            If .ComboBox26.Text = "STC" Then
                .NumericUpDown26.DecimalPlaces = 0
                .NumericUpDown26.Maximum = 100
                .NumericUpDown26.Minimum = 0
                .NumericUpDown26.Value = CondTable(9).condValue2
                .NumericUpDown26.Increment = 1
            Else
                .NumericUpDown26.DecimalPlaces = 1
                .NumericUpDown26.Maximum = 10
                .NumericUpDown26.Minimum = -10
                .NumericUpDown26.Value = CondTable(9).condValue2
                .NumericUpDown26.Increment = 0.1
            End If
            ' Third condition of row 9, same STC test against ComboBox27.
            If .ComboBox27.Text = "STC" Then
                .NumericUpDown27.DecimalPlaces = 0
                .NumericUpDown27.Maximum = 100
                .NumericUpDown27.Minimum = 0
                .NumericUpDown27.Value = CondTable(9).condValue3
                .NumericUpDown27.Increment = 1
            Else
                .NumericUpDown27.DecimalPlaces = 1
                .NumericUpDown27.Maximum = 10
                .NumericUpDown27.Minimum = -10
                .NumericUpDown27.Value = CondTable(9).condValue3
                .NumericUpDown27.Increment = 0.1
            End If


            ' Row 10 breaks the numbering pattern for its name box by using TextBox0, while its
            ' check box is CheckBox10 and its combos and spinners are 28 to 30.
            .TextBox0.Text = CondTable(10).name
            .TextBox0.ForeColor = ColorTranslator.FromHtml(CondTable(10).color)
            .CheckBox10.Checked = CondTable(10).enable
            .ComboBox28.Text = ConvCondName(CondTable(10).condName1)
            .ComboBox29.Text = ConvCondName(CondTable(10).condName2)
            .ComboBox30.Text = ConvCondName(CondTable(10).condName3)
            ' Same STC rule as row 9: the range is picked from the converted text of the matching
            ' combo, here ComboBox28 for NumericUpDown28.
            If .ComboBox28.Text = "STC" Then
                .NumericUpDown28.DecimalPlaces = 0
                .NumericUpDown28.Maximum = 100
                .NumericUpDown28.Minimum = 0
                .NumericUpDown28.Value = CondTable(10).condValue1
                .NumericUpDown28.Increment = 1
            Else
                .NumericUpDown28.DecimalPlaces = 1
                .NumericUpDown28.Maximum = 10
                .NumericUpDown28.Minimum = -10
                .NumericUpDown28.Value = CondTable(10).condValue1
                .NumericUpDown28.Increment = 0.1
            End If
            If .ComboBox29.Text = "STC" Then
                .NumericUpDown29.DecimalPlaces = 0
                .NumericUpDown29.Maximum = 100
                .NumericUpDown29.Minimum = 0
                .NumericUpDown29.Value = CondTable(10).condValue2
                .NumericUpDown29.Increment = 1
            Else
                .NumericUpDown29.DecimalPlaces = 1
                .NumericUpDown29.Maximum = 10
                .NumericUpDown29.Minimum = -10
                .NumericUpDown29.Value = CondTable(10).condValue2
                .NumericUpDown29.Increment = 0.1
            End If
            ' Third condition of row 10, tested against ComboBox30.
            If .ComboBox30.Text = "STC" Then
                .NumericUpDown30.DecimalPlaces = 0
                .NumericUpDown30.Maximum = 100
                .NumericUpDown30.Minimum = 0
                .NumericUpDown30.Value = CondTable(10).condValue3
                .NumericUpDown30.Increment = 1
            Else
                .NumericUpDown30.DecimalPlaces = 1
                .NumericUpDown30.Maximum = 10
                .NumericUpDown30.Minimum = -10
                .NumericUpDown30.Value = CondTable(10).condValue3
                .NumericUpDown30.Increment = 0.1

            End If

            '♪サイン(HA)-----------------------------------------
            .NumericUpDownH1.DecimalPlaces = 2
            ' Rows 11 to 16 keep the -10 to 10 range but use two decimal places and a step of
            ' 0.05, so a stored 0.35 shows as 0.35 and one arrow click moves it to 0.40 or 0.30.
            .NumericUpDownH1.Maximum = 10
            .NumericUpDownH1.Minimum = -10
            ' Here the spinners are filled before the name, color, check box and combos, unlike
            ' rows 1 to 10. The order has no effect, because these ranges are fixed and do not
            ' depend on the combo text.
            .NumericUpDownH1.Value = CondTable(11).condValue1
            .NumericUpDownH1.Increment = 0.05
            .NumericUpDownH2.DecimalPlaces = 2
            .NumericUpDownH2.Maximum = 10
            .NumericUpDownH2.Minimum = -10
            .NumericUpDownH2.Value = CondTable(11).condValue2
            .NumericUpDownH2.Increment = 0.05
            .NumericUpDownH3.DecimalPlaces = 2
            .NumericUpDownH3.Maximum = 10
            .NumericUpDownH3.Minimum = -10
            .NumericUpDownH3.Value = CondTable(11).condValue3
            .NumericUpDownH3.Increment = 0.05
            ' Row R from 11 to 16 uses H index R-10 for its text and check box and H indexes
            ' 3(R-10)-2 to 3(R-10) for its combos and spinners; row 16 gives TextBoxH6 and
            ' ComboBoxH16 to H18.
            .TextBoxH1.Text = CondTable(11).name
            .TextBoxH1.ForeColor = ColorTranslator.FromHtml(CondTable(11).color)
            .CheckBoxH1.Checked = CondTable(11).enable
            .ComboBoxH1.Text = ConvCondName(CondTable(11).condName1)
            .ComboBoxH2.Text = ConvCondName(CondTable(11).condName2)
            .ComboBoxH3.Text = ConvCondName(CondTable(11).condName3)

            ' Row 12 uses spinners and combos H4 to H6.
            .NumericUpDownH4.DecimalPlaces = 2
            .NumericUpDownH4.Maximum = 10
            .NumericUpDownH4.Minimum = -10
            .NumericUpDownH4.Value = CondTable(12).condValue1
            .NumericUpDownH4.Increment = 0.05
            .NumericUpDownH5.DecimalPlaces = 2
            .NumericUpDownH5.Maximum = 10
            .NumericUpDownH5.Minimum = -10
            .NumericUpDownH5.Value = CondTable(12).condValue2
            .NumericUpDownH5.Increment = 0.05
            .NumericUpDownH6.DecimalPlaces = 2
            .NumericUpDownH6.Maximum = 10
            .NumericUpDownH6.Minimum = -10
            .NumericUpDownH6.Value = CondTable(12).condValue3
            .NumericUpDownH6.Increment = 0.05
            .TextBoxH2.Text = CondTable(12).name
            .TextBoxH2.ForeColor = ColorTranslator.FromHtml(CondTable(12).color)
            .CheckBoxH2.Checked = CondTable(12).enable
            .ComboBoxH4.Text = ConvCondName(CondTable(12).condName1)
            .ComboBoxH5.Text = ConvCondName(CondTable(12).condName2)
            .ComboBoxH6.Text = ConvCondName(CondTable(12).condName3)

            ' Row 13 uses spinners and combos H7 to H9.
            .NumericUpDownH7.DecimalPlaces = 2
            .NumericUpDownH7.Maximum = 10
            .NumericUpDownH7.Minimum = -10
            .NumericUpDownH7.Value = CondTable(13).condValue1
            .NumericUpDownH7.Increment = 0.05
            .NumericUpDownH8.DecimalPlaces = 2
            .NumericUpDownH8.Maximum = 10
            .NumericUpDownH8.Minimum = -10
            .NumericUpDownH8.Value = CondTable(13).condValue2
            .NumericUpDownH8.Increment = 0.05
            .NumericUpDownH9.DecimalPlaces = 2
            .NumericUpDownH9.Maximum = 10
            .NumericUpDownH9.Minimum = -10
            .NumericUpDownH9.Value = CondTable(13).condValue3
            .NumericUpDownH9.Increment = 0.05
            .TextBoxH3.Text = CondTable(13).name
            .TextBoxH3.ForeColor = ColorTranslator.FromHtml(CondTable(13).color)
            .CheckBoxH3.Checked = CondTable(13).enable
            .ComboBoxH7.Text = ConvCondName(CondTable(13).condName1)
            .ComboBoxH8.Text = ConvCondName(CondTable(13).condName2)
            .ComboBoxH9.Text = ConvCondName(CondTable(13).condName3)

            ' Row 14 uses spinners and combos H10 to H12.
            .NumericUpDownH10.DecimalPlaces = 2
            .NumericUpDownH10.Maximum = 10
            .NumericUpDownH10.Minimum = -10
            .NumericUpDownH10.Value = CondTable(14).condValue1
            .NumericUpDownH10.Increment = 0.05
            .NumericUpDownH11.DecimalPlaces = 2
            .NumericUpDownH11.Maximum = 10
            .NumericUpDownH11.Minimum = -10
            .NumericUpDownH11.Value = CondTable(14).condValue2
            .NumericUpDownH11.Increment = 0.05
            .NumericUpDownH12.DecimalPlaces = 2
            .NumericUpDownH12.Maximum = 10
            .NumericUpDownH12.Minimum = -10
            .NumericUpDownH12.Value = CondTable(14).condValue3
            .NumericUpDownH12.Increment = 0.05
            .TextBoxH4.Text = CondTable(14).name
            .TextBoxH4.ForeColor = ColorTranslator.FromHtml(CondTable(14).color)
            .CheckBoxH4.Checked = CondTable(14).enable
            .ComboBoxH10.Text = ConvCondName(CondTable(14).condName1)
            .ComboBoxH11.Text = ConvCondName(CondTable(14).condName2)
            .ComboBoxH12.Text = ConvCondName(CondTable(14).condName3)

            ' Row 15 uses spinners and combos H13 to H15.
            .NumericUpDownH13.DecimalPlaces = 2
            .NumericUpDownH13.Maximum = 10
            .NumericUpDownH13.Minimum = -10
            .NumericUpDownH13.Value = CondTable(15).condValue1
            .NumericUpDownH13.Increment = 0.05
            .NumericUpDownH14.DecimalPlaces = 2
            .NumericUpDownH14.Maximum = 10
            .NumericUpDownH14.Minimum = -10
            .NumericUpDownH14.Value = CondTable(15).condValue2
            .NumericUpDownH14.Increment = 0.05
            .NumericUpDownH15.DecimalPlaces = 2
            .NumericUpDownH15.Maximum = 10
            .NumericUpDownH15.Minimum = -10
            .NumericUpDownH15.Value = CondTable(15).condValue3
            .NumericUpDownH15.Increment = 0.05
            .TextBoxH5.Text = CondTable(15).name
            .TextBoxH5.ForeColor = ColorTranslator.FromHtml(CondTable(15).color)
            .CheckBoxH5.Checked = CondTable(15).enable
            .ComboBoxH13.Text = ConvCondName(CondTable(15).condName1)
            .ComboBoxH14.Text = ConvCondName(CondTable(15).condName2)
            .ComboBoxH15.Text = ConvCondName(CondTable(15).condName3)

            ' Row 16 uses spinners and combos H16 to H18.
            .NumericUpDownH16.DecimalPlaces = 2
            .NumericUpDownH16.Maximum = 10
            .NumericUpDownH16.Minimum = -10
            .NumericUpDownH16.Value = CondTable(16).condValue1
            .NumericUpDownH16.Increment = 0.05
            .NumericUpDownH17.DecimalPlaces = 2
            .NumericUpDownH17.Maximum = 10
            .NumericUpDownH17.Minimum = -10
            .NumericUpDownH17.Value = CondTable(16).condValue2
            .NumericUpDownH17.Increment = 0.05
            .NumericUpDownH18.DecimalPlaces = 2
            .NumericUpDownH18.Maximum = 10
            .NumericUpDownH18.Minimum = -10
            .NumericUpDownH18.Value = CondTable(16).condValue3
            .NumericUpDownH18.Increment = 0.05
            .TextBoxH6.Text = CondTable(16).name
            .TextBoxH6.ForeColor = ColorTranslator.FromHtml(CondTable(16).color)
            .CheckBoxH6.Checked = CondTable(16).enable
            .ComboBoxH16.Text = ConvCondName(CondTable(16).condName1)
            .ComboBoxH17.Text = ConvCondName(CondTable(16).condName2)
            .ComboBoxH18.Text = ConvCondName(CondTable(16).condName3)

            ' First mail alert: AlertNotify ticks the check box and AlertAddress fills the address
            ' box.
            .CheckBox11.Checked = AlertNotify
            .TextBox11.Text = AlertAddress
            ' MailSendType picks one of four radio buttons whose numbers are not in order: 0 is
            ' RadioButton1, 1 is RadioButton2, 2 is RadioButton3 and 3 is RadioButton9. Any other
            ' value checks none of them here, leaving the group as it was.
            If (MailSendType = 0) Then
                .RadioButton1.Checked = True
            ElseIf (MailSendType = 1) Then
                .RadioButton2.Checked = True
            ElseIf (MailSendType = 2) Then
                .RadioButton3.Checked = True
            ElseIf (MailSendType = 3) Then
                .RadioButton9.Checked = True

            End If
            '2通目---------------------------------------------------------
            .CheckBox20.Checked = AlertNotify2
            .TextBox20.Text = AlertAddress2
            ' The second alert uses the same 0 to 3 codes on RadioButton8, 7, 6 and 10 in that
            ' order, so a stored 0 checks RadioButton8.
            If (MailSendType2 = 0) Then
                .RadioButton8.Checked = True
            ElseIf (MailSendType2 = 1) Then
                .RadioButton7.Checked = True
            ElseIf (MailSendType2 = 2) Then
                .RadioButton6.Checked = True
            ElseIf (MailSendType2 = 3) Then
                .RadioButton10.Checked = True

            End If


            ' Written for every product, outside the ATLAS-P branch.
            .CheckBox27.Checked = SignalWrite  'signal.txt書き込みon/off

            ' InStr gives the 1-based position of ATLAS-P in Product, or 0 when it is absent. So a
            ' product string containing it anywhere takes this branch; otherwise three pages are
            ' removed instead of filled.
            If (InStr(Product, "ATLAS-P") <> 0) Then
                'Maシグナル
                .CheckBox12.Checked = MaTable(1).enable
                .TextBox12.Text = MaTable(1).signalName
                ' changeType goes straight into the combo text without ConvCondName, unlike the
                ' CondTable rows.
                .ComboBox32.Text = MaTable(1).changeType
                .NumericUpDown32.DecimalPlaces = 1
                .NumericUpDown32.Maximum = 10
                .NumericUpDown32.Minimum = 0
                .NumericUpDown32.Value = MaTable(1).maGapRate
                .NumericUpDown32.Increment = 0.1
                .NumericUpDown42.DecimalPlaces = 1
                .NumericUpDown42.Maximum = 10
                .NumericUpDown42.Minimum = 0
                .NumericUpDown42.Value = MaTable(1).changeRage
                .NumericUpDown42.Increment = 0.1
                .CheckBox13.Checked = MaTable(2).enable
                .TextBox13.Text = MaTable(2).signalName
                .ComboBox33.Text = MaTable(2).changeType
                '---
                .NumericUpDown33.DecimalPlaces = 1
                ' Maximum is lowered to 0 and Minimum to -10 before Value, so a stored -1.5 is
                ' accepted.
                .NumericUpDown33.Maximum = 0
                .NumericUpDown33.Minimum = -10
                .NumericUpDown33.Value = MaTable(2).maGapRate
                .NumericUpDown33.Increment = 0.1
                .NumericUpDown43.DecimalPlaces = 1
                .NumericUpDown43.Maximum = 0
                .NumericUpDown43.Minimum = -10
                .NumericUpDown43.Value = MaTable(2).changeRage
                .NumericUpDown43.Increment = 0.1

                .CheckBox14.Checked = MaTable(3).enable
                .TextBox14.Text = MaTable(3).signalName
                .ComboBox34.Text = MaTable(3).changeType
                .NumericUpDown34.DecimalPlaces = 1
                .NumericUpDown34.Maximum = 10
                .NumericUpDown34.Minimum = 0
                .NumericUpDown34.Value = MaTable(3).maGapRate
                .NumericUpDown34.Increment = 0.1
                .NumericUpDown44.DecimalPlaces = 1
                .NumericUpDown44.Maximum = 10
                .NumericUpDown44.Minimum = 0
                .NumericUpDown44.Value = MaTable(3).changeRage
                .NumericUpDown44.Increment = 0.1
                '---
                .CheckBox15.Checked = MaTable(4).enable
                .TextBox15.Text = MaTable(4).signalName
                .ComboBox35.Text = MaTable(4).changeType
                .NumericUpDown35.DecimalPlaces = 1
                .NumericUpDown35.Maximum = 0
                .NumericUpDown35.Minimum = -10
                .NumericUpDown35.Value = MaTable(4).maGapRate
                .NumericUpDown35.Increment = 0.1

                .NumericUpDown45.DecimalPlaces = 1
                .NumericUpDown45.Maximum = 0
                .NumericUpDown45.Minimum = -10
                .NumericUpDown45.Value = MaTable(4).changeRage
                .NumericUpDown45.Increment = 0.1

                '価格信号-----------------------------------------------------------
                If (PriceType = 0) Then
                    ' PriceType 0 checks RadioButton4 and 1 checks RadioButton5; any other value
                    ' leaves both as they were.
                    .RadioButton4.Checked = True
                ElseIf (PriceType = 1) Then
                    .RadioButton5.Checked = True
                End If
                '
                'Ｍaシグナル-----------------------------------------------------
                .CheckBox16.Checked = MaZTable(1).enable
                ' MaZTable repeats the MaTable layout into controls 36 to 39 and 46 to 49: entries
                ' 1 and 3 range 0 to 10, entries 2 and 4 range -10 to 0.
                .TextBox16.Text = MaZTable(1).signalName
                .ComboBox36.Text = MaZTable(1).changeType
                .NumericUpDown36.DecimalPlaces = 1
                .NumericUpDown36.Maximum = 10
                .NumericUpDown36.Minimum = 0
                .NumericUpDown36.Value = MaZTable(1).maGapRate
                .NumericUpDown36.Increment = 0.1

                .NumericUpDown46.DecimalPlaces = 1
                .NumericUpDown46.Maximum = 10
                .NumericUpDown46.Minimum = 0
                .NumericUpDown46.Value = MaZTable(1).changeRage
                .NumericUpDown46.Increment = 0.1

                .CheckBox17.Checked = MaZTable(2).enable
                .TextBox17.Text = MaZTable(2).signalName
                .ComboBox37.Text = MaZTable(2).changeType
                '---
                .NumericUpDown37.DecimalPlaces = 1
                .NumericUpDown37.Maximum = 0
                .NumericUpDown37.Minimum = -10
                .NumericUpDown37.Value = MaZTable(2).maGapRate
                .NumericUpDown37.Increment = 0.1
                .NumericUpDown47.DecimalPlaces = 1
                .NumericUpDown47.Maximum = 0
                .NumericUpDown47.Minimum = -10
                .NumericUpDown47.Value = MaZTable(2).changeRage
                .NumericUpDown47.Increment = 0.1

                ' Entry 3 returns to the non-negative 0 to 10 range.
                .CheckBox18.Checked = MaZTable(3).enable
                .TextBox18.Text = MaZTable(3).signalName
                .ComboBox38.Text = MaZTable(3).changeType
                '--
                .NumericUpDown38.DecimalPlaces = 1
                .NumericUpDown38.Maximum = 10
                .NumericUpDown38.Minimum = 0
                .NumericUpDown38.Value = MaZTable(3).maGapRate
                .NumericUpDown38.Increment = 0.1
                .NumericUpDown48.DecimalPlaces = 1
                .NumericUpDown48.Maximum = 10
                .NumericUpDown48.Minimum = 0
                .NumericUpDown48.Value = MaZTable(3).changeRage
                .NumericUpDown48.Increment = 0.1

                .CheckBox19.Checked = MaZTable(4).enable
                .TextBox19.Text = MaZTable(4).signalName
                .ComboBox39.Text = MaZTable(4).changeType
                '---
                .NumericUpDown39.DecimalPlaces = 1
                .NumericUpDown39.Maximum = 0
                .NumericUpDown39.Minimum = -10
                .NumericUpDown39.Value = MaZTable(4).maGapRate
                .NumericUpDown39.Increment = 0.1
                .NumericUpDown49.DecimalPlaces = 1
                .NumericUpDown49.Maximum = 0
                .NumericUpDown49.Minimum = -10
                .NumericUpDown49.Value = MaZTable(4).changeRage
                .NumericUpDown49.Increment = 0.1

                'STC(★未使用)

                .CheckBox21.Checked = STCupEnable
                ' The up percent is capped at 25 while the down percent may reach 100, both whole
                ' numbers. The up and down change values take opposite signs, 0 to 10 and -10 to
                ' 0.
                .CheckBox22.Checked = STCdownEnable
                .NumericUpDown40.DecimalPlaces = 0
                .NumericUpDown40.Maximum = 25
                .NumericUpDown40.Minimum = 0
                .NumericUpDown40.Value = STCupPercent
                .NumericUpDown40.Increment = 1
                .NumericUpDown41.DecimalPlaces = 0
                .NumericUpDown41.Maximum = 100
                .NumericUpDown41.Minimum = 0
                .NumericUpDown41.Value = STCdownPercent
                .NumericUpDown41.Increment = 1
                .NumericUpDown50.DecimalPlaces = 1
                .NumericUpDown50.Maximum = 10
                .NumericUpDown50.Minimum = 0
                .NumericUpDown50.Value = STCupChangeS
                .NumericUpDown50.Increment = 0.1
                .NumericUpDown51.DecimalPlaces = 1
                .NumericUpDown51.Maximum = 0
                .NumericUpDown51.Minimum = -10
                .NumericUpDown51.Value = STCdownChangeS
                .NumericUpDown51.Increment = 0.1

                ' MACD reversal and MACD thresholds follow the same sign split: up values 0 to 10,
                ' down values -10 to 0, one decimal each.
                .CheckBox23.Checked = MACDREVupEnable
                .CheckBox24.Checked = MACDREVdownEnable
                .CheckBox25.Checked = MACDupEnable
                .CheckBox26.Checked = MACDdownEnable
                .NumericUpDown52.DecimalPlaces = 1
                .NumericUpDown52.Maximum = 10
                .NumericUpDown52.Minimum = 0
                .NumericUpDown52.Value = MACDREVupChange
                .NumericUpDown52.Increment = 0.1
                .NumericUpDown53.DecimalPlaces = 1
                .NumericUpDown53.Maximum = 0
                .NumericUpDown53.Minimum = -10
                .NumericUpDown53.Value = MACDREVdownChange
                .NumericUpDown53.Increment = 0.1
                .NumericUpDown54.DecimalPlaces = 1
                .NumericUpDown54.Maximum = 10
                .NumericUpDown54.Minimum = 0
                .NumericUpDown54.Value = MACDupChange
                .NumericUpDown54.Increment = 0.1
                .NumericUpDown55.DecimalPlaces = 1
                .NumericUpDown55.Maximum = 0
                .NumericUpDown55.Minimum = -10
                .NumericUpDown55.Value = MACDdownChange
                .NumericUpDown55.Increment = 0.1

                ' RapidVolumeTimes goes into a plain text box, so no range limit applies to it
                ' here, unlike the spinner fields.
                .CheckBox29.Checked = RapidVolumeEnable
                .TextBoxVol.Text = RapidVolumeTimes
                .CheckBox28.Checked = StopHEnable    '2021/02/26:追加
                ' StopH and StopL are whole numbers from 0 to 20, each with its own enable check
                ' box.
                .NumericUpDown56.DecimalPlaces = 0
                .NumericUpDown56.Maximum = 20
                .NumericUpDown56.Minimum = 0
                .NumericUpDown56.Value = StopH
                .NumericUpDown56.Increment = 1

                .CheckBox30.Checked = StopLEnable    '2021/02/26:追加
                .NumericUpDown57.DecimalPlaces = 0
                .NumericUpDown57.Maximum = 20
                .NumericUpDown57.Minimum = 0
                .NumericUpDown57.Value = StopL
                .NumericUpDown57.Increment = 1

                'マルチ通貨設定
                For i As Integer = 17 To 32
                    ' For rows 17 to 32, j = i - 16 numbers the name and check box from 1 to 16,
                    ' and k = (i - 17) * 3 is the offset of the three combos and spinners. i = 17
                    ' gives j = 1, k = 0 and controls 1 to 3; i = 32 gives j = 16, k = 45 and
                    ' controls 46 to 48.
                    Dim j As Integer = 0
                    Dim k As Integer = 0
                    j = i - 16
                    k = (i - 17) * 3
                    ' The string indexer of Controls returns a direct child by name and Nothing
                    ' when none matches. So each TextBoxM and ComboBoxM name built here must exist
                    ' in TableLayoutPanel13, or the property access fails.
                    .TableLayoutPanel13.Controls("TextBoxM" & j).Text = CondTable(i).name
                    .TableLayoutPanel13.Controls("TextBoxM" & j).ForeColor = ColorTranslator.FromHtml(CondTable(i).color)
                    ' In VB, + binds tighter than &, so "ComboBoxM" & k + 1 yields ComboBoxM1 for
                    ' k = 0, not a string with 0 and 1 appended.
                    .TableLayoutPanel13.Controls("ComboBoxM" & k + 1).Text = ConvCondName(CondTable(i).condName1)
                    .TableLayoutPanel13.Controls("ComboBoxM" & k + 2).Text = ConvCondName(CondTable(i).condName2)
                    .TableLayoutPanel13.Controls("ComboBoxM" & k + 3).Text = ConvCondName(CondTable(i).condName3)
                    ' The check box and spinners are found by scanning each child of the panel
                    ' instead of by key. Each child's name is compared with the check box name and
                    ' the three spinner names. CType casts the match, so a control with one of
                    ' these names must be of that type.
                    For Each Conts As Control In .TableLayoutPanel13.Controls

                        If (Conts.Name = "CheckBoxM" & j) Then
                            CType(Conts, CheckBox).Checked = CondTable(i).enable

                        ElseIf (Conts.Name = "NumericUpDownM" & k + 1) Then
                            ' Each matching spinner gets the one-decimal -10 to 10 range before
                            ' its value, as in rows 1 to 8.
                            CType(Conts, NumericUpDown).DecimalPlaces = 1
                            CType(Conts, NumericUpDown).Maximum = 10
                            CType(Conts, NumericUpDown).Minimum = -10
                            CType(Conts, NumericUpDown).Value = CondTable(i).condValue1
                            CType(Conts, NumericUpDown).Increment = 0.1

                        ElseIf (Conts.Name = "NumericUpDownM" & k + 2) Then
                            CType(Conts, NumericUpDown).DecimalPlaces = 1
                            CType(Conts, NumericUpDown).Maximum = 10
                            CType(Conts, NumericUpDown).Minimum = -10
                            CType(Conts, NumericUpDown).Value = CondTable(i).condValue2
                            CType(Conts, NumericUpDown).Increment = 0.1

                        ElseIf (Conts.Name = "NumericUpDownM" & k + 3) Then
                            CType(Conts, NumericUpDown).DecimalPlaces = 1
                            CType(Conts, NumericUpDown).Maximum = 10
                            CType(Conts, NumericUpDown).Minimum = -10
                            CType(Conts, NumericUpDown).Value = CondTable(i).condValue3
                            CType(Conts, NumericUpDown).Increment = 0.1
                        End If
                    Next

                Next

                'マルチ通貨追加設定
                .TextBox21.Text = MA1Hon
                ' MA1Hon, MA5AHon and MA5BHon fill plain text boxes with no range limit.
                .TextBox22.Text = MA5AHon
                .TextBox23.Text = MA5BHon
                '初回表示

                .TabControl1.SelectedTab = .TabPage5
                '高出来高警告
                .NumericUpDownD1.DecimalPlaces = 1
                ' All six volume spinners get a one-decimal 0 to 10 range here, before their
                ' values are assigned further down, which is the order Value needs.
                .NumericUpDownD1.Maximum = 10
                .NumericUpDownD1.Minimum = 0
                .NumericUpDownD1.Increment = 0.1
                .NumericUpDownD2.DecimalPlaces = 1
                .NumericUpDownD2.Maximum = 10
                .NumericUpDownD2.Minimum = 0
                .NumericUpDownD2.Increment = 0.1
                .NumericUpDownD3.DecimalPlaces = 1
                .NumericUpDownD3.Maximum = 10
                .NumericUpDownD3.Minimum = 0
                .NumericUpDownD3.Increment = 0.1
                .NumericUpDownD01.DecimalPlaces = 1
                .NumericUpDownD01.Maximum = 10
                .NumericUpDownD01.Minimum = 0
                .NumericUpDownD01.Increment = 0.1
                .NumericUpDownD02.DecimalPlaces = 1
                .NumericUpDownD02.Maximum = 10
                .NumericUpDownD02.Minimum = 0
                .NumericUpDownD02.Increment = 0.1
                .NumericUpDownD03.DecimalPlaces = 1
                .NumericUpDownD03.Maximum = 10
                .NumericUpDownD03.Minimum = 0
                .NumericUpDownD03.Increment = 0.1
                ' Volume index 0 has a check box and name box but no spinner filled from
                ' VolumeTimes(0). The D01 to D03 spinners take the separate VolumeTimes1 to
                ' VolumeTimes3 values instead.
                .CheckBoxD1.Checked = VolumeEnable(1)
                .CheckBoxD2.Checked = VolumeEnable(2)
                .CheckBoxD3.Checked = VolumeEnable(3)
                .CheckBoxD0.Checked = VolumeEnable(0)
                .TextBoxD1.Text = VolumeName(1)
                .TextBoxD2.Text = VolumeName(2)
                .TextBoxD3.Text = VolumeName(3)
                .TextBoxD0.Text = VolumeName(0)
                ' The volume name boxes get a fixed purple text color instead of a stored one.
                .TextBoxD1.ForeColor = ColorTranslator.FromHtml("Purple")
                .TextBoxD2.ForeColor = ColorTranslator.FromHtml("Purple")
                .TextBoxD3.ForeColor = ColorTranslator.FromHtml("Purple")
                .TextBoxD0.ForeColor = ColorTranslator.FromHtml("Purple")
                .NumericUpDownD1.Value = VolumeTimes(1)
                .NumericUpDownD2.Value = VolumeTimes(2)
                .NumericUpDownD3.Value = VolumeTimes(3)
                .NumericUpDownD01.Value = VolumeTimes1
                .NumericUpDownD02.Value = VolumeTimes2
                .NumericUpDownD03.Value = VolumeTimes3

            Else
                ' The pages at indexes 1, 2 and 3 are removed by name, and index 0 stays. A page
                ' already removed, when the dialog is opened again while open, is left alone.
                Dialogポップアップ設定.TabControl1.TabPages.Remove(Dialogポップアップ設定.TabPage2)
                Dialogポップアップ設定.TabControl1.TabPages.Remove(Dialogポップアップ設定.TabPage3)
                Dialogポップアップ設定.TabControl1.TabPages.Remove(Dialogポップアップ設定.TabPage4)
            End If
            'ポップアップ設定ダイアログ表示
            .Show()
        End With
    End Sub


End Class
