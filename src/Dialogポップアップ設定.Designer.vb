<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Dialogポップアップ設定
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.CheckBox0 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown0 = New System.Windows.Forms.NumericUpDown()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox9 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.ComboBox10 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox11 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox12 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown12 = New System.Windows.Forms.NumericUpDown()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.ComboBox13 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown13 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox14 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown14 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox15 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown15 = New System.Windows.Forms.NumericUpDown()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.ComboBox16 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown16 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox17 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown17 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown18 = New System.Windows.Forms.NumericUpDown()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown19 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown20 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown21 = New System.Windows.Forms.NumericUpDown()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown22 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown23 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox24 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown24 = New System.Windows.Forms.NumericUpDown()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.ComboBox25 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown25 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox26 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown26 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox27 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown27 = New System.Windows.Forms.NumericUpDown()
        Me.TextBox0 = New System.Windows.Forms.TextBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.ComboBox28 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown28 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox29 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown29 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox30 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown30 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton9 = New System.Windows.Forms.RadioButton()
        Me.CheckBox20 = New System.Windows.Forms.CheckBox()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton8 = New System.Windows.Forms.RadioButton()
        Me.RadioButton7 = New System.Windows.Forms.RadioButton()
        Me.RadioButton6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton10 = New System.Windows.Forms.RadioButton()
        Me.CheckBox27 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.NumericUpDown32 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox32 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown42 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.NumericUpDown33 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox33 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown43 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.NumericUpDown34 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox34 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown44 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.NumericUpDown35 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox35 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown45 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.NumericUpDown36 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox36 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown46 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.NumericUpDown37 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox37 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown47 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox18 = New System.Windows.Forms.CheckBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.NumericUpDown38 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox38 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown48 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox19 = New System.Windows.Forms.CheckBox()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.NumericUpDown39 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBox39 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDown49 = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me.RadioButton5 = New System.Windows.Forms.RadioButton()
        Me.CheckBox21 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown40 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown50 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox22 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown41 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown51 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox23 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown52 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox24 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown53 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox25 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown54 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox26 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown55 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox28 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown56 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox30 = New System.Windows.Forms.CheckBox()
        Me.NumericUpDown57 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBox29 = New System.Windows.Forms.CheckBox()
        Me.TextBoxVol = New System.Windows.Forms.TextBox()
        Me.CheckBoxD0 = New System.Windows.Forms.CheckBox()
        Me.TextBoxD0 = New System.Windows.Forms.TextBox()
        Me.NumericUpDownD01 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownD02 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownD03 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBoxD1 = New System.Windows.Forms.CheckBox()
        Me.TextBoxD1 = New System.Windows.Forms.TextBox()
        Me.NumericUpDownD1 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBoxD2 = New System.Windows.Forms.CheckBox()
        Me.TextBoxD2 = New System.Windows.Forms.TextBox()
        Me.NumericUpDownD2 = New System.Windows.Forms.NumericUpDown()
        Me.CheckBoxD3 = New System.Windows.Forms.CheckBox()
        Me.TextBoxD3 = New System.Windows.Forms.TextBox()
        Me.NumericUpDownD3 = New System.Windows.Forms.NumericUpDown()
        Me.TableLayoutPanel13 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBoxM1 = New System.Windows.Forms.TextBox()
        Me.CheckBoxM1 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxM1 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM1 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM2 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM2 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM3 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM3 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxM2 = New System.Windows.Forms.TextBox()
        Me.CheckBoxM2 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxM4 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM4 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM5 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM5 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM6 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM6 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxM3 = New System.Windows.Forms.TextBox()
        Me.CheckBoxM3 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxM7 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM7 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM8 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM8 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM9 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM9 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxM4 = New System.Windows.Forms.TextBox()
        Me.CheckBoxM4 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxM10 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM10 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM11 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM11 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM12 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM12 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxM5 = New System.Windows.Forms.TextBox()
        Me.CheckBoxM5 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxM13 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM13 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM14 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM14 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM15 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM15 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxM6 = New System.Windows.Forms.TextBox()
        Me.CheckBoxM6 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxM16 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM16 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM17 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM17 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM18 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM18 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxM7 = New System.Windows.Forms.TextBox()
        Me.CheckBoxM7 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxM19 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM19 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM20 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM20 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM21 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM21 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxM8 = New System.Windows.Forms.TextBox()
        Me.CheckBoxM8 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxM22 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM22 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM23 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM23 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM24 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM24 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxM9 = New System.Windows.Forms.TextBox()
        Me.CheckBoxM9 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxM25 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM25 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM26 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM26 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM27 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM27 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxM10 = New System.Windows.Forms.TextBox()
        Me.CheckBoxM10 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxM28 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM28 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM29 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM29 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM30 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM30 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxM11 = New System.Windows.Forms.TextBox()
        Me.CheckBoxM11 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxM31 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM31 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM32 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM32 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM33 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM33 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxM12 = New System.Windows.Forms.TextBox()
        Me.CheckBoxM12 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxM34 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM34 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM35 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM35 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM36 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM36 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxM13 = New System.Windows.Forms.TextBox()
        Me.CheckBoxM13 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxM37 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM37 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM38 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM38 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM39 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM39 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxM14 = New System.Windows.Forms.TextBox()
        Me.CheckBoxM14 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxM40 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM40 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM41 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM41 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM42 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM42 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxM15 = New System.Windows.Forms.TextBox()
        Me.CheckBoxM15 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxM43 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM43 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM44 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM44 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM45 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM45 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxM16 = New System.Windows.Forms.TextBox()
        Me.CheckBoxM16 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxM46 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM46 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM47 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM47 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxM48 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownM48 = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.TextBoxH1 = New System.Windows.Forms.TextBox()
        Me.CheckBoxH1 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxH1 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownH1 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxH2 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownH2 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxH3 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownH3 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxH2 = New System.Windows.Forms.TextBox()
        Me.CheckBoxH2 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxH4 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownH4 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxH5 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownH5 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxH6 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownH6 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxH3 = New System.Windows.Forms.TextBox()
        Me.CheckBoxH3 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxH7 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownH7 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxH8 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownH8 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxH9 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownH9 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxH4 = New System.Windows.Forms.TextBox()
        Me.CheckBoxH4 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxH10 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownH10 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxH11 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownH11 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxH12 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownH12 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxH5 = New System.Windows.Forms.TextBox()
        Me.CheckBoxH5 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxH13 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownH13 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxH14 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownH14 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxH15 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownH15 = New System.Windows.Forms.NumericUpDown()
        Me.TextBoxH6 = New System.Windows.Forms.TextBox()
        Me.CheckBoxH6 = New System.Windows.Forms.CheckBox()
        Me.ComboBoxH16 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownH16 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxH17 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownH17 = New System.Windows.Forms.NumericUpDown()
        Me.ComboBoxH18 = New System.Windows.Forms.ComboBox()
        Me.NumericUpDownH18 = New System.Windows.Forms.NumericUpDown()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me.NumericUpDown0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown30, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NumericUpDown32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown49, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.NumericUpDown40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown51, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown53, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown57, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownD01, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownD02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownD03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownD1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownD2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownD3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel13.SuspendLayout()
        CType(Me.NumericUpDownM1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownM48, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownH1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownH2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownH3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownH4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownH5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownH6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownH7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownH8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownH9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownH10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownH11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownH12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownH13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownH14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownH15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownH16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownH17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownH18, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(8, 8)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Size = New System.Drawing.Size(800, 560)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.CheckBox0)
        Me.TabPage1.Controls.Add(Me.NumericUpDown0)
        Me.TabPage1.Controls.Add(Me.TextBox1)
        Me.TabPage1.Controls.Add(Me.CheckBox1)
        Me.TabPage1.Controls.Add(Me.ComboBox1)
        Me.TabPage1.Controls.Add(Me.NumericUpDown1)
        Me.TabPage1.Controls.Add(Me.ComboBox2)
        Me.TabPage1.Controls.Add(Me.NumericUpDown2)
        Me.TabPage1.Controls.Add(Me.ComboBox3)
        Me.TabPage1.Controls.Add(Me.NumericUpDown3)
        Me.TabPage1.Controls.Add(Me.TextBox2)
        Me.TabPage1.Controls.Add(Me.CheckBox2)
        Me.TabPage1.Controls.Add(Me.ComboBox4)
        Me.TabPage1.Controls.Add(Me.NumericUpDown4)
        Me.TabPage1.Controls.Add(Me.ComboBox5)
        Me.TabPage1.Controls.Add(Me.NumericUpDown5)
        Me.TabPage1.Controls.Add(Me.ComboBox6)
        Me.TabPage1.Controls.Add(Me.NumericUpDown6)
        Me.TabPage1.Controls.Add(Me.TextBox3)
        Me.TabPage1.Controls.Add(Me.CheckBox3)
        Me.TabPage1.Controls.Add(Me.ComboBox7)
        Me.TabPage1.Controls.Add(Me.NumericUpDown7)
        Me.TabPage1.Controls.Add(Me.ComboBox8)
        Me.TabPage1.Controls.Add(Me.NumericUpDown8)
        Me.TabPage1.Controls.Add(Me.ComboBox9)
        Me.TabPage1.Controls.Add(Me.NumericUpDown9)
        Me.TabPage1.Controls.Add(Me.TextBox4)
        Me.TabPage1.Controls.Add(Me.CheckBox4)
        Me.TabPage1.Controls.Add(Me.ComboBox10)
        Me.TabPage1.Controls.Add(Me.NumericUpDown10)
        Me.TabPage1.Controls.Add(Me.ComboBox11)
        Me.TabPage1.Controls.Add(Me.NumericUpDown11)
        Me.TabPage1.Controls.Add(Me.ComboBox12)
        Me.TabPage1.Controls.Add(Me.NumericUpDown12)
        Me.TabPage1.Controls.Add(Me.TextBox5)
        Me.TabPage1.Controls.Add(Me.CheckBox5)
        Me.TabPage1.Controls.Add(Me.ComboBox13)
        Me.TabPage1.Controls.Add(Me.NumericUpDown13)
        Me.TabPage1.Controls.Add(Me.ComboBox14)
        Me.TabPage1.Controls.Add(Me.NumericUpDown14)
        Me.TabPage1.Controls.Add(Me.ComboBox15)
        Me.TabPage1.Controls.Add(Me.NumericUpDown15)
        Me.TabPage1.Controls.Add(Me.TextBox6)
        Me.TabPage1.Controls.Add(Me.CheckBox6)
        Me.TabPage1.Controls.Add(Me.ComboBox16)
        Me.TabPage1.Controls.Add(Me.NumericUpDown16)
        Me.TabPage1.Controls.Add(Me.ComboBox17)
        Me.TabPage1.Controls.Add(Me.NumericUpDown17)
        Me.TabPage1.Controls.Add(Me.ComboBox18)
        Me.TabPage1.Controls.Add(Me.NumericUpDown18)
        Me.TabPage1.Controls.Add(Me.TextBox7)
        Me.TabPage1.Controls.Add(Me.CheckBox7)
        Me.TabPage1.Controls.Add(Me.ComboBox19)
        Me.TabPage1.Controls.Add(Me.NumericUpDown19)
        Me.TabPage1.Controls.Add(Me.ComboBox20)
        Me.TabPage1.Controls.Add(Me.NumericUpDown20)
        Me.TabPage1.Controls.Add(Me.ComboBox21)
        Me.TabPage1.Controls.Add(Me.NumericUpDown21)
        Me.TabPage1.Controls.Add(Me.TextBox8)
        Me.TabPage1.Controls.Add(Me.CheckBox8)
        Me.TabPage1.Controls.Add(Me.ComboBox22)
        Me.TabPage1.Controls.Add(Me.NumericUpDown22)
        Me.TabPage1.Controls.Add(Me.ComboBox23)
        Me.TabPage1.Controls.Add(Me.NumericUpDown23)
        Me.TabPage1.Controls.Add(Me.ComboBox24)
        Me.TabPage1.Controls.Add(Me.NumericUpDown24)
        Me.TabPage1.Controls.Add(Me.TextBox9)
        Me.TabPage1.Controls.Add(Me.CheckBox9)
        Me.TabPage1.Controls.Add(Me.ComboBox25)
        Me.TabPage1.Controls.Add(Me.NumericUpDown25)
        Me.TabPage1.Controls.Add(Me.ComboBox26)
        Me.TabPage1.Controls.Add(Me.NumericUpDown26)
        Me.TabPage1.Controls.Add(Me.ComboBox27)
        Me.TabPage1.Controls.Add(Me.NumericUpDown27)
        Me.TabPage1.Controls.Add(Me.TextBox0)
        Me.TabPage1.Controls.Add(Me.CheckBox10)
        Me.TabPage1.Controls.Add(Me.ComboBox28)
        Me.TabPage1.Controls.Add(Me.NumericUpDown28)
        Me.TabPage1.Controls.Add(Me.ComboBox29)
        Me.TabPage1.Controls.Add(Me.NumericUpDown29)
        Me.TabPage1.Controls.Add(Me.ComboBox30)
        Me.TabPage1.Controls.Add(Me.NumericUpDown30)
        Me.TabPage1.Controls.Add(Me.CheckBox11)
        Me.TabPage1.Controls.Add(Me.TextBox11)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.CheckBox20)
        Me.TabPage1.Controls.Add(Me.TextBox20)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.CheckBox27)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(792, 534)
        Me.TabPage1.Text = "値動きシグナル"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CheckBox12)
        Me.TabPage2.Controls.Add(Me.TextBox12)
        Me.TabPage2.Controls.Add(Me.NumericUpDown32)
        Me.TabPage2.Controls.Add(Me.ComboBox32)
        Me.TabPage2.Controls.Add(Me.NumericUpDown42)
        Me.TabPage2.Controls.Add(Me.CheckBox13)
        Me.TabPage2.Controls.Add(Me.TextBox13)
        Me.TabPage2.Controls.Add(Me.NumericUpDown33)
        Me.TabPage2.Controls.Add(Me.ComboBox33)
        Me.TabPage2.Controls.Add(Me.NumericUpDown43)
        Me.TabPage2.Controls.Add(Me.CheckBox14)
        Me.TabPage2.Controls.Add(Me.TextBox14)
        Me.TabPage2.Controls.Add(Me.NumericUpDown34)
        Me.TabPage2.Controls.Add(Me.ComboBox34)
        Me.TabPage2.Controls.Add(Me.NumericUpDown44)
        Me.TabPage2.Controls.Add(Me.CheckBox15)
        Me.TabPage2.Controls.Add(Me.TextBox15)
        Me.TabPage2.Controls.Add(Me.NumericUpDown35)
        Me.TabPage2.Controls.Add(Me.ComboBox35)
        Me.TabPage2.Controls.Add(Me.NumericUpDown45)
        Me.TabPage2.Controls.Add(Me.CheckBox16)
        Me.TabPage2.Controls.Add(Me.TextBox16)
        Me.TabPage2.Controls.Add(Me.NumericUpDown36)
        Me.TabPage2.Controls.Add(Me.ComboBox36)
        Me.TabPage2.Controls.Add(Me.NumericUpDown46)
        Me.TabPage2.Controls.Add(Me.CheckBox17)
        Me.TabPage2.Controls.Add(Me.TextBox17)
        Me.TabPage2.Controls.Add(Me.NumericUpDown37)
        Me.TabPage2.Controls.Add(Me.ComboBox37)
        Me.TabPage2.Controls.Add(Me.NumericUpDown47)
        Me.TabPage2.Controls.Add(Me.CheckBox18)
        Me.TabPage2.Controls.Add(Me.TextBox18)
        Me.TabPage2.Controls.Add(Me.NumericUpDown38)
        Me.TabPage2.Controls.Add(Me.ComboBox38)
        Me.TabPage2.Controls.Add(Me.NumericUpDown48)
        Me.TabPage2.Controls.Add(Me.CheckBox19)
        Me.TabPage2.Controls.Add(Me.TextBox19)
        Me.TabPage2.Controls.Add(Me.NumericUpDown39)
        Me.TabPage2.Controls.Add(Me.ComboBox39)
        Me.TabPage2.Controls.Add(Me.NumericUpDown49)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(792, 534)
        Me.TabPage2.Text = "MAシグナル"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.CheckBox21)
        Me.TabPage3.Controls.Add(Me.NumericUpDown40)
        Me.TabPage3.Controls.Add(Me.NumericUpDown50)
        Me.TabPage3.Controls.Add(Me.CheckBox22)
        Me.TabPage3.Controls.Add(Me.NumericUpDown41)
        Me.TabPage3.Controls.Add(Me.NumericUpDown51)
        Me.TabPage3.Controls.Add(Me.CheckBox23)
        Me.TabPage3.Controls.Add(Me.NumericUpDown52)
        Me.TabPage3.Controls.Add(Me.CheckBox24)
        Me.TabPage3.Controls.Add(Me.NumericUpDown53)
        Me.TabPage3.Controls.Add(Me.CheckBox25)
        Me.TabPage3.Controls.Add(Me.NumericUpDown54)
        Me.TabPage3.Controls.Add(Me.CheckBox26)
        Me.TabPage3.Controls.Add(Me.NumericUpDown55)
        Me.TabPage3.Controls.Add(Me.CheckBox28)
        Me.TabPage3.Controls.Add(Me.NumericUpDown56)
        Me.TabPage3.Controls.Add(Me.CheckBox30)
        Me.TabPage3.Controls.Add(Me.NumericUpDown57)
        Me.TabPage3.Controls.Add(Me.CheckBox29)
        Me.TabPage3.Controls.Add(Me.TextBoxVol)
        Me.TabPage3.Controls.Add(Me.CheckBoxD0)
        Me.TabPage3.Controls.Add(Me.TextBoxD0)
        Me.TabPage3.Controls.Add(Me.NumericUpDownD01)
        Me.TabPage3.Controls.Add(Me.NumericUpDownD02)
        Me.TabPage3.Controls.Add(Me.NumericUpDownD03)
        Me.TabPage3.Controls.Add(Me.CheckBoxD1)
        Me.TabPage3.Controls.Add(Me.TextBoxD1)
        Me.TabPage3.Controls.Add(Me.NumericUpDownD1)
        Me.TabPage3.Controls.Add(Me.CheckBoxD2)
        Me.TabPage3.Controls.Add(Me.TextBoxD2)
        Me.TabPage3.Controls.Add(Me.NumericUpDownD2)
        Me.TabPage3.Controls.Add(Me.CheckBoxD3)
        Me.TabPage3.Controls.Add(Me.TextBoxD3)
        Me.TabPage3.Controls.Add(Me.NumericUpDownD3)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(792, 534)
        Me.TabPage3.Text = "STC・MACD・出来高"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.TableLayoutPanel13)
        Me.TabPage4.Controls.Add(Me.Label1)
        Me.TabPage4.Controls.Add(Me.TextBox21)
        Me.TabPage4.Controls.Add(Me.Label2)
        Me.TabPage4.Controls.Add(Me.TextBox22)
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.TextBox23)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(792, 534)
        Me.TabPage4.Text = "マルチシグナル"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.TextBoxH1)
        Me.TabPage5.Controls.Add(Me.CheckBoxH1)
        Me.TabPage5.Controls.Add(Me.ComboBoxH1)
        Me.TabPage5.Controls.Add(Me.NumericUpDownH1)
        Me.TabPage5.Controls.Add(Me.ComboBoxH2)
        Me.TabPage5.Controls.Add(Me.NumericUpDownH2)
        Me.TabPage5.Controls.Add(Me.ComboBoxH3)
        Me.TabPage5.Controls.Add(Me.NumericUpDownH3)
        Me.TabPage5.Controls.Add(Me.TextBoxH2)
        Me.TabPage5.Controls.Add(Me.CheckBoxH2)
        Me.TabPage5.Controls.Add(Me.ComboBoxH4)
        Me.TabPage5.Controls.Add(Me.NumericUpDownH4)
        Me.TabPage5.Controls.Add(Me.ComboBoxH5)
        Me.TabPage5.Controls.Add(Me.NumericUpDownH5)
        Me.TabPage5.Controls.Add(Me.ComboBoxH6)
        Me.TabPage5.Controls.Add(Me.NumericUpDownH6)
        Me.TabPage5.Controls.Add(Me.TextBoxH3)
        Me.TabPage5.Controls.Add(Me.CheckBoxH3)
        Me.TabPage5.Controls.Add(Me.ComboBoxH7)
        Me.TabPage5.Controls.Add(Me.NumericUpDownH7)
        Me.TabPage5.Controls.Add(Me.ComboBoxH8)
        Me.TabPage5.Controls.Add(Me.NumericUpDownH8)
        Me.TabPage5.Controls.Add(Me.ComboBoxH9)
        Me.TabPage5.Controls.Add(Me.NumericUpDownH9)
        Me.TabPage5.Controls.Add(Me.TextBoxH4)
        Me.TabPage5.Controls.Add(Me.CheckBoxH4)
        Me.TabPage5.Controls.Add(Me.ComboBoxH10)
        Me.TabPage5.Controls.Add(Me.NumericUpDownH10)
        Me.TabPage5.Controls.Add(Me.ComboBoxH11)
        Me.TabPage5.Controls.Add(Me.NumericUpDownH11)
        Me.TabPage5.Controls.Add(Me.ComboBoxH12)
        Me.TabPage5.Controls.Add(Me.NumericUpDownH12)
        Me.TabPage5.Controls.Add(Me.TextBoxH5)
        Me.TabPage5.Controls.Add(Me.CheckBoxH5)
        Me.TabPage5.Controls.Add(Me.ComboBoxH13)
        Me.TabPage5.Controls.Add(Me.NumericUpDownH13)
        Me.TabPage5.Controls.Add(Me.ComboBoxH14)
        Me.TabPage5.Controls.Add(Me.NumericUpDownH14)
        Me.TabPage5.Controls.Add(Me.ComboBoxH15)
        Me.TabPage5.Controls.Add(Me.NumericUpDownH15)
        Me.TabPage5.Controls.Add(Me.TextBoxH6)
        Me.TabPage5.Controls.Add(Me.CheckBoxH6)
        Me.TabPage5.Controls.Add(Me.ComboBoxH16)
        Me.TabPage5.Controls.Add(Me.NumericUpDownH16)
        Me.TabPage5.Controls.Add(Me.ComboBoxH17)
        Me.TabPage5.Controls.Add(Me.NumericUpDownH17)
        Me.TabPage5.Controls.Add(Me.ComboBoxH18)
        Me.TabPage5.Controls.Add(Me.NumericUpDownH18)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(792, 534)
        Me.TabPage5.Text = "♪サイン"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'CheckBox0
        '
        Me.CheckBox0.AutoSize = True
        Me.CheckBox0.Location = New System.Drawing.Point(130, 10)
        Me.CheckBox0.Name = "CheckBox0"
        Me.CheckBox0.TabIndex = 6
        Me.CheckBox0.Text = "有効"
        '
        'NumericUpDown0
        '
        Me.NumericUpDown0.Location = New System.Drawing.Point(300, 8)
        Me.NumericUpDown0.Name = "NumericUpDown0"
        Me.NumericUpDown0.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown0.TabIndex = 7
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(10, 35)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(110, 19)
        Me.TextBox1.TabIndex = 8
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(130, 37)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.TabIndex = 9
        Me.CheckBox1.Text = "有効"
        '
        'ComboBox1
        '
        Me.ComboBox1.Location = New System.Drawing.Point(185, 35)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox1.TabIndex = 10
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(300, 35)
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown1.TabIndex = 11
        '
        'ComboBox2
        '
        Me.ComboBox2.Location = New System.Drawing.Point(385, 35)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox2.TabIndex = 12
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(500, 35)
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown2.TabIndex = 13
        '
        'ComboBox3
        '
        Me.ComboBox3.Location = New System.Drawing.Point(585, 35)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox3.TabIndex = 14
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.Location = New System.Drawing.Point(700, 35)
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown3.TabIndex = 15
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(10, 62)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(110, 19)
        Me.TextBox2.TabIndex = 16
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(130, 64)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.TabIndex = 17
        Me.CheckBox2.Text = "有効"
        '
        'ComboBox4
        '
        Me.ComboBox4.Location = New System.Drawing.Point(185, 62)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox4.TabIndex = 18
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.Location = New System.Drawing.Point(300, 62)
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown4.TabIndex = 19
        '
        'ComboBox5
        '
        Me.ComboBox5.Location = New System.Drawing.Point(385, 62)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox5.TabIndex = 20
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.Location = New System.Drawing.Point(500, 62)
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown5.TabIndex = 21
        '
        'ComboBox6
        '
        Me.ComboBox6.Location = New System.Drawing.Point(585, 62)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox6.TabIndex = 22
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.Location = New System.Drawing.Point(700, 62)
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown6.TabIndex = 23
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(10, 89)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(110, 19)
        Me.TextBox3.TabIndex = 24
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(130, 91)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.TabIndex = 25
        Me.CheckBox3.Text = "有効"
        '
        'ComboBox7
        '
        Me.ComboBox7.Location = New System.Drawing.Point(185, 89)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox7.TabIndex = 26
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.Location = New System.Drawing.Point(300, 89)
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown7.TabIndex = 27
        '
        'ComboBox8
        '
        Me.ComboBox8.Location = New System.Drawing.Point(385, 89)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox8.TabIndex = 28
        '
        'NumericUpDown8
        '
        Me.NumericUpDown8.Location = New System.Drawing.Point(500, 89)
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown8.TabIndex = 29
        '
        'ComboBox9
        '
        Me.ComboBox9.Location = New System.Drawing.Point(585, 89)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox9.TabIndex = 30
        '
        'NumericUpDown9
        '
        Me.NumericUpDown9.Location = New System.Drawing.Point(700, 89)
        Me.NumericUpDown9.Name = "NumericUpDown9"
        Me.NumericUpDown9.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown9.TabIndex = 31
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(10, 116)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(110, 19)
        Me.TextBox4.TabIndex = 32
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(130, 118)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.TabIndex = 33
        Me.CheckBox4.Text = "有効"
        '
        'ComboBox10
        '
        Me.ComboBox10.Location = New System.Drawing.Point(185, 116)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox10.TabIndex = 34
        '
        'NumericUpDown10
        '
        Me.NumericUpDown10.Location = New System.Drawing.Point(300, 116)
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown10.TabIndex = 35
        '
        'ComboBox11
        '
        Me.ComboBox11.Location = New System.Drawing.Point(385, 116)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox11.TabIndex = 36
        '
        'NumericUpDown11
        '
        Me.NumericUpDown11.Location = New System.Drawing.Point(500, 116)
        Me.NumericUpDown11.Name = "NumericUpDown11"
        Me.NumericUpDown11.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown11.TabIndex = 37
        '
        'ComboBox12
        '
        Me.ComboBox12.Location = New System.Drawing.Point(585, 116)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox12.TabIndex = 38
        '
        'NumericUpDown12
        '
        Me.NumericUpDown12.Location = New System.Drawing.Point(700, 116)
        Me.NumericUpDown12.Name = "NumericUpDown12"
        Me.NumericUpDown12.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown12.TabIndex = 39
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(10, 143)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(110, 19)
        Me.TextBox5.TabIndex = 40
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(130, 145)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.TabIndex = 41
        Me.CheckBox5.Text = "有効"
        '
        'ComboBox13
        '
        Me.ComboBox13.Location = New System.Drawing.Point(185, 143)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox13.TabIndex = 42
        '
        'NumericUpDown13
        '
        Me.NumericUpDown13.Location = New System.Drawing.Point(300, 143)
        Me.NumericUpDown13.Name = "NumericUpDown13"
        Me.NumericUpDown13.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown13.TabIndex = 43
        '
        'ComboBox14
        '
        Me.ComboBox14.Location = New System.Drawing.Point(385, 143)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox14.TabIndex = 44
        '
        'NumericUpDown14
        '
        Me.NumericUpDown14.Location = New System.Drawing.Point(500, 143)
        Me.NumericUpDown14.Name = "NumericUpDown14"
        Me.NumericUpDown14.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown14.TabIndex = 45
        '
        'ComboBox15
        '
        Me.ComboBox15.Location = New System.Drawing.Point(585, 143)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox15.TabIndex = 46
        '
        'NumericUpDown15
        '
        Me.NumericUpDown15.Location = New System.Drawing.Point(700, 143)
        Me.NumericUpDown15.Name = "NumericUpDown15"
        Me.NumericUpDown15.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown15.TabIndex = 47
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(10, 170)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(110, 19)
        Me.TextBox6.TabIndex = 48
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(130, 172)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.TabIndex = 49
        Me.CheckBox6.Text = "有効"
        '
        'ComboBox16
        '
        Me.ComboBox16.Location = New System.Drawing.Point(185, 170)
        Me.ComboBox16.Name = "ComboBox16"
        Me.ComboBox16.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox16.TabIndex = 50
        '
        'NumericUpDown16
        '
        Me.NumericUpDown16.Location = New System.Drawing.Point(300, 170)
        Me.NumericUpDown16.Name = "NumericUpDown16"
        Me.NumericUpDown16.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown16.TabIndex = 51
        '
        'ComboBox17
        '
        Me.ComboBox17.Location = New System.Drawing.Point(385, 170)
        Me.ComboBox17.Name = "ComboBox17"
        Me.ComboBox17.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox17.TabIndex = 52
        '
        'NumericUpDown17
        '
        Me.NumericUpDown17.Location = New System.Drawing.Point(500, 170)
        Me.NumericUpDown17.Name = "NumericUpDown17"
        Me.NumericUpDown17.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown17.TabIndex = 53
        '
        'ComboBox18
        '
        Me.ComboBox18.Location = New System.Drawing.Point(585, 170)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox18.TabIndex = 54
        '
        'NumericUpDown18
        '
        Me.NumericUpDown18.Location = New System.Drawing.Point(700, 170)
        Me.NumericUpDown18.Name = "NumericUpDown18"
        Me.NumericUpDown18.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown18.TabIndex = 55
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(10, 197)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(110, 19)
        Me.TextBox7.TabIndex = 56
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(130, 199)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.TabIndex = 57
        Me.CheckBox7.Text = "有効"
        '
        'ComboBox19
        '
        Me.ComboBox19.Location = New System.Drawing.Point(185, 197)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox19.TabIndex = 58
        '
        'NumericUpDown19
        '
        Me.NumericUpDown19.Location = New System.Drawing.Point(300, 197)
        Me.NumericUpDown19.Name = "NumericUpDown19"
        Me.NumericUpDown19.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown19.TabIndex = 59
        '
        'ComboBox20
        '
        Me.ComboBox20.Location = New System.Drawing.Point(385, 197)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox20.TabIndex = 60
        '
        'NumericUpDown20
        '
        Me.NumericUpDown20.Location = New System.Drawing.Point(500, 197)
        Me.NumericUpDown20.Name = "NumericUpDown20"
        Me.NumericUpDown20.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown20.TabIndex = 61
        '
        'ComboBox21
        '
        Me.ComboBox21.Location = New System.Drawing.Point(585, 197)
        Me.ComboBox21.Name = "ComboBox21"
        Me.ComboBox21.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox21.TabIndex = 62
        '
        'NumericUpDown21
        '
        Me.NumericUpDown21.Location = New System.Drawing.Point(700, 197)
        Me.NumericUpDown21.Name = "NumericUpDown21"
        Me.NumericUpDown21.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown21.TabIndex = 63
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(10, 224)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(110, 19)
        Me.TextBox8.TabIndex = 64
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(130, 226)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.TabIndex = 65
        Me.CheckBox8.Text = "有効"
        '
        'ComboBox22
        '
        Me.ComboBox22.Location = New System.Drawing.Point(185, 224)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox22.TabIndex = 66
        '
        'NumericUpDown22
        '
        Me.NumericUpDown22.Location = New System.Drawing.Point(300, 224)
        Me.NumericUpDown22.Name = "NumericUpDown22"
        Me.NumericUpDown22.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown22.TabIndex = 67
        '
        'ComboBox23
        '
        Me.ComboBox23.Location = New System.Drawing.Point(385, 224)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox23.TabIndex = 68
        '
        'NumericUpDown23
        '
        Me.NumericUpDown23.Location = New System.Drawing.Point(500, 224)
        Me.NumericUpDown23.Name = "NumericUpDown23"
        Me.NumericUpDown23.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown23.TabIndex = 69
        '
        'ComboBox24
        '
        Me.ComboBox24.Location = New System.Drawing.Point(585, 224)
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox24.TabIndex = 70
        '
        'NumericUpDown24
        '
        Me.NumericUpDown24.Location = New System.Drawing.Point(700, 224)
        Me.NumericUpDown24.Name = "NumericUpDown24"
        Me.NumericUpDown24.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown24.TabIndex = 71
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(10, 251)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(110, 19)
        Me.TextBox9.TabIndex = 72
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(130, 253)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.TabIndex = 73
        Me.CheckBox9.Text = "有効"
        '
        'ComboBox25
        '
        Me.ComboBox25.Location = New System.Drawing.Point(185, 251)
        Me.ComboBox25.Name = "ComboBox25"
        Me.ComboBox25.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox25.TabIndex = 74
        '
        'NumericUpDown25
        '
        Me.NumericUpDown25.Location = New System.Drawing.Point(300, 251)
        Me.NumericUpDown25.Name = "NumericUpDown25"
        Me.NumericUpDown25.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown25.TabIndex = 75
        '
        'ComboBox26
        '
        Me.ComboBox26.Location = New System.Drawing.Point(385, 251)
        Me.ComboBox26.Name = "ComboBox26"
        Me.ComboBox26.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox26.TabIndex = 76
        '
        'NumericUpDown26
        '
        Me.NumericUpDown26.Location = New System.Drawing.Point(500, 251)
        Me.NumericUpDown26.Name = "NumericUpDown26"
        Me.NumericUpDown26.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown26.TabIndex = 77
        '
        'ComboBox27
        '
        Me.ComboBox27.Location = New System.Drawing.Point(585, 251)
        Me.ComboBox27.Name = "ComboBox27"
        Me.ComboBox27.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox27.TabIndex = 78
        '
        'NumericUpDown27
        '
        Me.NumericUpDown27.Location = New System.Drawing.Point(700, 251)
        Me.NumericUpDown27.Name = "NumericUpDown27"
        Me.NumericUpDown27.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown27.TabIndex = 79
        '
        'TextBox0
        '
        Me.TextBox0.Location = New System.Drawing.Point(10, 278)
        Me.TextBox0.Name = "TextBox0"
        Me.TextBox0.Size = New System.Drawing.Size(110, 19)
        Me.TextBox0.TabIndex = 80
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(130, 280)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.TabIndex = 81
        Me.CheckBox10.Text = "有効"
        '
        'ComboBox28
        '
        Me.ComboBox28.Location = New System.Drawing.Point(185, 278)
        Me.ComboBox28.Name = "ComboBox28"
        Me.ComboBox28.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox28.TabIndex = 82
        '
        'NumericUpDown28
        '
        Me.NumericUpDown28.Location = New System.Drawing.Point(300, 278)
        Me.NumericUpDown28.Name = "NumericUpDown28"
        Me.NumericUpDown28.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown28.TabIndex = 83
        '
        'ComboBox29
        '
        Me.ComboBox29.Location = New System.Drawing.Point(385, 278)
        Me.ComboBox29.Name = "ComboBox29"
        Me.ComboBox29.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox29.TabIndex = 84
        '
        'NumericUpDown29
        '
        Me.NumericUpDown29.Location = New System.Drawing.Point(500, 278)
        Me.NumericUpDown29.Name = "NumericUpDown29"
        Me.NumericUpDown29.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown29.TabIndex = 85
        '
        'ComboBox30
        '
        Me.ComboBox30.Location = New System.Drawing.Point(585, 278)
        Me.ComboBox30.Name = "ComboBox30"
        Me.ComboBox30.Size = New System.Drawing.Size(110, 20)
        Me.ComboBox30.TabIndex = 86
        '
        'NumericUpDown30
        '
        Me.NumericUpDown30.Location = New System.Drawing.Point(700, 278)
        Me.NumericUpDown30.Name = "NumericUpDown30"
        Me.NumericUpDown30.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown30.TabIndex = 87
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(10, 318)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.TabIndex = 88
        Me.CheckBox11.Text = "通知メール1"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(110, 315)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(200, 19)
        Me.TextBox11.TabIndex = 89
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.RadioButton3)
        Me.GroupBox1.Controls.Add(Me.RadioButton9)
        Me.GroupBox1.Location = New System.Drawing.Point(320, 305)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(460, 45)
        Me.GroupBox1.TabIndex = 90
        Me.GroupBox1.Text = "送信形式"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(10, 18)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabIndex = 91
        Me.RadioButton1.Text = "形式1"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(120, 18)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.TabIndex = 92
        Me.RadioButton2.Text = "形式2"
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(230, 18)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.TabIndex = 93
        Me.RadioButton3.Text = "形式3"
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Location = New System.Drawing.Point(340, 18)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.TabIndex = 94
        Me.RadioButton9.Text = "形式4"
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
        Me.CheckBox20.Location = New System.Drawing.Point(10, 378)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.TabIndex = 95
        Me.CheckBox20.Text = "通知メール2"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(110, 375)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(200, 19)
        Me.TextBox20.TabIndex = 96
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton8)
        Me.GroupBox2.Controls.Add(Me.RadioButton7)
        Me.GroupBox2.Controls.Add(Me.RadioButton6)
        Me.GroupBox2.Controls.Add(Me.RadioButton10)
        Me.GroupBox2.Location = New System.Drawing.Point(320, 365)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(460, 45)
        Me.GroupBox2.TabIndex = 97
        Me.GroupBox2.Text = "送信形式"
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(10, 18)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.TabIndex = 98
        Me.RadioButton8.Text = "形式1"
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(120, 18)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.TabIndex = 99
        Me.RadioButton7.Text = "形式2"
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Location = New System.Drawing.Point(230, 18)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.TabIndex = 100
        Me.RadioButton6.Text = "形式3"
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(340, 18)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.TabIndex = 101
        Me.RadioButton10.Text = "形式4"
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.Location = New System.Drawing.Point(10, 440)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.TabIndex = 102
        Me.CheckBox27.Text = "シグナルをファイルに書き出す"
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(10, 10)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.TabIndex = 103
        Me.CheckBox12.Text = "有効"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(60, 8)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(110, 19)
        Me.TextBox12.TabIndex = 104
        '
        'NumericUpDown32
        '
        Me.NumericUpDown32.Location = New System.Drawing.Point(180, 8)
        Me.NumericUpDown32.Name = "NumericUpDown32"
        Me.NumericUpDown32.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown32.TabIndex = 105
        '
        'ComboBox32
        '
        Me.ComboBox32.Location = New System.Drawing.Point(260, 8)
        Me.ComboBox32.Name = "ComboBox32"
        Me.ComboBox32.Size = New System.Drawing.Size(90, 20)
        Me.ComboBox32.TabIndex = 106
        Me.ComboBox32.Items.AddRange(New Object() {"L上昇率", "M上昇率", "S上昇率"})
        '
        'NumericUpDown42
        '
        Me.NumericUpDown42.Location = New System.Drawing.Point(360, 8)
        Me.NumericUpDown42.Name = "NumericUpDown42"
        Me.NumericUpDown42.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown42.TabIndex = 107
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(10, 37)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.TabIndex = 108
        Me.CheckBox13.Text = "有効"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(60, 35)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(110, 19)
        Me.TextBox13.TabIndex = 109
        '
        'NumericUpDown33
        '
        Me.NumericUpDown33.Location = New System.Drawing.Point(180, 35)
        Me.NumericUpDown33.Name = "NumericUpDown33"
        Me.NumericUpDown33.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown33.TabIndex = 110
        '
        'ComboBox33
        '
        Me.ComboBox33.Location = New System.Drawing.Point(260, 35)
        Me.ComboBox33.Name = "ComboBox33"
        Me.ComboBox33.Size = New System.Drawing.Size(90, 20)
        Me.ComboBox33.TabIndex = 111
        Me.ComboBox33.Items.AddRange(New Object() {"L上昇率", "M上昇率", "S上昇率"})
        '
        'NumericUpDown43
        '
        Me.NumericUpDown43.Location = New System.Drawing.Point(360, 35)
        Me.NumericUpDown43.Name = "NumericUpDown43"
        Me.NumericUpDown43.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown43.TabIndex = 112
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(10, 64)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.TabIndex = 113
        Me.CheckBox14.Text = "有効"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(60, 62)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(110, 19)
        Me.TextBox14.TabIndex = 114
        '
        'NumericUpDown34
        '
        Me.NumericUpDown34.Location = New System.Drawing.Point(180, 62)
        Me.NumericUpDown34.Name = "NumericUpDown34"
        Me.NumericUpDown34.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown34.TabIndex = 115
        '
        'ComboBox34
        '
        Me.ComboBox34.Location = New System.Drawing.Point(260, 62)
        Me.ComboBox34.Name = "ComboBox34"
        Me.ComboBox34.Size = New System.Drawing.Size(90, 20)
        Me.ComboBox34.TabIndex = 116
        Me.ComboBox34.Items.AddRange(New Object() {"L上昇率", "M上昇率", "S上昇率"})
        '
        'NumericUpDown44
        '
        Me.NumericUpDown44.Location = New System.Drawing.Point(360, 62)
        Me.NumericUpDown44.Name = "NumericUpDown44"
        Me.NumericUpDown44.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown44.TabIndex = 117
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(10, 91)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.TabIndex = 118
        Me.CheckBox15.Text = "有効"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(60, 89)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(110, 19)
        Me.TextBox15.TabIndex = 119
        '
        'NumericUpDown35
        '
        Me.NumericUpDown35.Location = New System.Drawing.Point(180, 89)
        Me.NumericUpDown35.Name = "NumericUpDown35"
        Me.NumericUpDown35.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown35.TabIndex = 120
        '
        'ComboBox35
        '
        Me.ComboBox35.Location = New System.Drawing.Point(260, 89)
        Me.ComboBox35.Name = "ComboBox35"
        Me.ComboBox35.Size = New System.Drawing.Size(90, 20)
        Me.ComboBox35.TabIndex = 121
        Me.ComboBox35.Items.AddRange(New Object() {"L上昇率", "M上昇率", "S上昇率"})
        '
        'NumericUpDown45
        '
        Me.NumericUpDown45.Location = New System.Drawing.Point(360, 89)
        Me.NumericUpDown45.Name = "NumericUpDown45"
        Me.NumericUpDown45.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown45.TabIndex = 122
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Location = New System.Drawing.Point(10, 140)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.TabIndex = 123
        Me.CheckBox16.Text = "有効"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(60, 138)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(110, 19)
        Me.TextBox16.TabIndex = 124
        '
        'NumericUpDown36
        '
        Me.NumericUpDown36.Location = New System.Drawing.Point(180, 138)
        Me.NumericUpDown36.Name = "NumericUpDown36"
        Me.NumericUpDown36.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown36.TabIndex = 125
        '
        'ComboBox36
        '
        Me.ComboBox36.Location = New System.Drawing.Point(260, 138)
        Me.ComboBox36.Name = "ComboBox36"
        Me.ComboBox36.Size = New System.Drawing.Size(90, 20)
        Me.ComboBox36.TabIndex = 126
        Me.ComboBox36.Items.AddRange(New Object() {"L上昇率", "M上昇率", "S上昇率"})
        '
        'NumericUpDown46
        '
        Me.NumericUpDown46.Location = New System.Drawing.Point(360, 138)
        Me.NumericUpDown46.Name = "NumericUpDown46"
        Me.NumericUpDown46.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown46.TabIndex = 127
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Location = New System.Drawing.Point(10, 167)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.TabIndex = 128
        Me.CheckBox17.Text = "有効"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(60, 165)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(110, 19)
        Me.TextBox17.TabIndex = 129
        '
        'NumericUpDown37
        '
        Me.NumericUpDown37.Location = New System.Drawing.Point(180, 165)
        Me.NumericUpDown37.Name = "NumericUpDown37"
        Me.NumericUpDown37.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown37.TabIndex = 130
        '
        'ComboBox37
        '
        Me.ComboBox37.Location = New System.Drawing.Point(260, 165)
        Me.ComboBox37.Name = "ComboBox37"
        Me.ComboBox37.Size = New System.Drawing.Size(90, 20)
        Me.ComboBox37.TabIndex = 131
        Me.ComboBox37.Items.AddRange(New Object() {"L上昇率", "M上昇率", "S上昇率"})
        '
        'NumericUpDown47
        '
        Me.NumericUpDown47.Location = New System.Drawing.Point(360, 165)
        Me.NumericUpDown47.Name = "NumericUpDown47"
        Me.NumericUpDown47.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown47.TabIndex = 132
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Location = New System.Drawing.Point(10, 194)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.TabIndex = 133
        Me.CheckBox18.Text = "有効"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(60, 192)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(110, 19)
        Me.TextBox18.TabIndex = 134
        '
        'NumericUpDown38
        '
        Me.NumericUpDown38.Location = New System.Drawing.Point(180, 192)
        Me.NumericUpDown38.Name = "NumericUpDown38"
        Me.NumericUpDown38.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown38.TabIndex = 135
        '
        'ComboBox38
        '
        Me.ComboBox38.Location = New System.Drawing.Point(260, 192)
        Me.ComboBox38.Name = "ComboBox38"
        Me.ComboBox38.Size = New System.Drawing.Size(90, 20)
        Me.ComboBox38.TabIndex = 136
        Me.ComboBox38.Items.AddRange(New Object() {"L上昇率", "M上昇率", "S上昇率"})
        '
        'NumericUpDown48
        '
        Me.NumericUpDown48.Location = New System.Drawing.Point(360, 192)
        Me.NumericUpDown48.Name = "NumericUpDown48"
        Me.NumericUpDown48.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown48.TabIndex = 137
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Location = New System.Drawing.Point(10, 221)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.TabIndex = 138
        Me.CheckBox19.Text = "有効"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(60, 219)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(110, 19)
        Me.TextBox19.TabIndex = 139
        '
        'NumericUpDown39
        '
        Me.NumericUpDown39.Location = New System.Drawing.Point(180, 219)
        Me.NumericUpDown39.Name = "NumericUpDown39"
        Me.NumericUpDown39.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown39.TabIndex = 140
        '
        'ComboBox39
        '
        Me.ComboBox39.Location = New System.Drawing.Point(260, 219)
        Me.ComboBox39.Name = "ComboBox39"
        Me.ComboBox39.Size = New System.Drawing.Size(90, 20)
        Me.ComboBox39.TabIndex = 141
        Me.ComboBox39.Items.AddRange(New Object() {"L上昇率", "M上昇率", "S上昇率"})
        '
        'NumericUpDown49
        '
        Me.NumericUpDown49.Location = New System.Drawing.Point(360, 219)
        Me.NumericUpDown49.Name = "NumericUpDown49"
        Me.NumericUpDown49.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown49.TabIndex = 142
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.RadioButton4)
        Me.GroupBox3.Controls.Add(Me.RadioButton5)
        Me.GroupBox3.Location = New System.Drawing.Point(10, 250)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(300, 45)
        Me.GroupBox3.TabIndex = 143
        Me.GroupBox3.Text = "当日MAの価格"
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Location = New System.Drawing.Point(10, 18)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.TabIndex = 144
        Me.RadioButton4.Text = "始値"
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(150, 18)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.TabIndex = 145
        Me.RadioButton5.Text = "前日終値"
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Location = New System.Drawing.Point(10, 10)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.TabIndex = 146
        Me.CheckBox21.Text = "STC▲"
        '
        'NumericUpDown40
        '
        Me.NumericUpDown40.Location = New System.Drawing.Point(150, 8)
        Me.NumericUpDown40.Name = "NumericUpDown40"
        Me.NumericUpDown40.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown40.TabIndex = 147
        '
        'NumericUpDown50
        '
        Me.NumericUpDown50.Location = New System.Drawing.Point(230, 8)
        Me.NumericUpDown50.Name = "NumericUpDown50"
        Me.NumericUpDown50.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown50.TabIndex = 148
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Location = New System.Drawing.Point(10, 37)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.TabIndex = 149
        Me.CheckBox22.Text = "STC▼"
        '
        'NumericUpDown41
        '
        Me.NumericUpDown41.Location = New System.Drawing.Point(150, 35)
        Me.NumericUpDown41.Name = "NumericUpDown41"
        Me.NumericUpDown41.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown41.TabIndex = 150
        '
        'NumericUpDown51
        '
        Me.NumericUpDown51.Location = New System.Drawing.Point(230, 35)
        Me.NumericUpDown51.Name = "NumericUpDown51"
        Me.NumericUpDown51.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown51.TabIndex = 151
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Location = New System.Drawing.Point(10, 64)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.TabIndex = 152
        Me.CheckBox23.Text = "MACD REV▲"
        '
        'NumericUpDown52
        '
        Me.NumericUpDown52.Location = New System.Drawing.Point(150, 62)
        Me.NumericUpDown52.Name = "NumericUpDown52"
        Me.NumericUpDown52.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown52.TabIndex = 153
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Location = New System.Drawing.Point(10, 91)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.TabIndex = 154
        Me.CheckBox24.Text = "MACD REV▼"
        '
        'NumericUpDown53
        '
        Me.NumericUpDown53.Location = New System.Drawing.Point(150, 89)
        Me.NumericUpDown53.Name = "NumericUpDown53"
        Me.NumericUpDown53.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown53.TabIndex = 155
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.Location = New System.Drawing.Point(10, 118)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.TabIndex = 156
        Me.CheckBox25.Text = "MACD▲"
        '
        'NumericUpDown54
        '
        Me.NumericUpDown54.Location = New System.Drawing.Point(150, 116)
        Me.NumericUpDown54.Name = "NumericUpDown54"
        Me.NumericUpDown54.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown54.TabIndex = 157
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.Location = New System.Drawing.Point(10, 145)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.TabIndex = 158
        Me.CheckBox26.Text = "MACD▼"
        '
        'NumericUpDown55
        '
        Me.NumericUpDown55.Location = New System.Drawing.Point(150, 143)
        Me.NumericUpDown55.Name = "NumericUpDown55"
        Me.NumericUpDown55.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown55.TabIndex = 159
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.Location = New System.Drawing.Point(10, 172)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.TabIndex = 160
        Me.CheckBox28.Text = "ストップ高接近"
        '
        'NumericUpDown56
        '
        Me.NumericUpDown56.Location = New System.Drawing.Point(150, 170)
        Me.NumericUpDown56.Name = "NumericUpDown56"
        Me.NumericUpDown56.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown56.TabIndex = 161
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.Location = New System.Drawing.Point(10, 199)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.TabIndex = 162
        Me.CheckBox30.Text = "ストップ安接近"
        '
        'NumericUpDown57
        '
        Me.NumericUpDown57.Location = New System.Drawing.Point(150, 197)
        Me.NumericUpDown57.Name = "NumericUpDown57"
        Me.NumericUpDown57.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDown57.TabIndex = 163
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.Location = New System.Drawing.Point(10, 226)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.TabIndex = 164
        Me.CheckBox29.Text = "急出来高"
        '
        'TextBoxVol
        '
        Me.TextBoxVol.Location = New System.Drawing.Point(150, 224)
        Me.TextBoxVol.Name = "TextBoxVol"
        Me.TextBoxVol.Size = New System.Drawing.Size(70, 19)
        Me.TextBoxVol.TabIndex = 165
        '
        'CheckBoxD0
        '
        Me.CheckBoxD0.AutoSize = True
        Me.CheckBoxD0.Location = New System.Drawing.Point(10, 260)
        Me.CheckBoxD0.Name = "CheckBoxD0"
        Me.CheckBoxD0.TabIndex = 166
        Me.CheckBoxD0.Text = "有効"
        '
        'TextBoxD0
        '
        Me.TextBoxD0.Location = New System.Drawing.Point(60, 258)
        Me.TextBoxD0.Name = "TextBoxD0"
        Me.TextBoxD0.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxD0.TabIndex = 167
        '
        'NumericUpDownD01
        '
        Me.NumericUpDownD01.Location = New System.Drawing.Point(180, 258)
        Me.NumericUpDownD01.Name = "NumericUpDownD01"
        Me.NumericUpDownD01.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownD01.TabIndex = 168
        '
        'NumericUpDownD02
        '
        Me.NumericUpDownD02.Location = New System.Drawing.Point(260, 258)
        Me.NumericUpDownD02.Name = "NumericUpDownD02"
        Me.NumericUpDownD02.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownD02.TabIndex = 169
        '
        'NumericUpDownD03
        '
        Me.NumericUpDownD03.Location = New System.Drawing.Point(340, 258)
        Me.NumericUpDownD03.Name = "NumericUpDownD03"
        Me.NumericUpDownD03.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownD03.TabIndex = 170
        '
        'CheckBoxD1
        '
        Me.CheckBoxD1.AutoSize = True
        Me.CheckBoxD1.Location = New System.Drawing.Point(10, 287)
        Me.CheckBoxD1.Name = "CheckBoxD1"
        Me.CheckBoxD1.TabIndex = 171
        Me.CheckBoxD1.Text = "有効"
        '
        'TextBoxD1
        '
        Me.TextBoxD1.Location = New System.Drawing.Point(60, 285)
        Me.TextBoxD1.Name = "TextBoxD1"
        Me.TextBoxD1.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxD1.TabIndex = 172
        '
        'NumericUpDownD1
        '
        Me.NumericUpDownD1.Location = New System.Drawing.Point(180, 285)
        Me.NumericUpDownD1.Name = "NumericUpDownD1"
        Me.NumericUpDownD1.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownD1.TabIndex = 173
        '
        'CheckBoxD2
        '
        Me.CheckBoxD2.AutoSize = True
        Me.CheckBoxD2.Location = New System.Drawing.Point(10, 314)
        Me.CheckBoxD2.Name = "CheckBoxD2"
        Me.CheckBoxD2.TabIndex = 174
        Me.CheckBoxD2.Text = "有効"
        '
        'TextBoxD2
        '
        Me.TextBoxD2.Location = New System.Drawing.Point(60, 312)
        Me.TextBoxD2.Name = "TextBoxD2"
        Me.TextBoxD2.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxD2.TabIndex = 175
        '
        'NumericUpDownD2
        '
        Me.NumericUpDownD2.Location = New System.Drawing.Point(180, 312)
        Me.NumericUpDownD2.Name = "NumericUpDownD2"
        Me.NumericUpDownD2.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownD2.TabIndex = 176
        '
        'CheckBoxD3
        '
        Me.CheckBoxD3.AutoSize = True
        Me.CheckBoxD3.Location = New System.Drawing.Point(10, 341)
        Me.CheckBoxD3.Name = "CheckBoxD3"
        Me.CheckBoxD3.TabIndex = 177
        Me.CheckBoxD3.Text = "有効"
        '
        'TextBoxD3
        '
        Me.TextBoxD3.Location = New System.Drawing.Point(60, 339)
        Me.TextBoxD3.Name = "TextBoxD3"
        Me.TextBoxD3.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxD3.TabIndex = 178
        '
        'NumericUpDownD3
        '
        Me.NumericUpDownD3.Location = New System.Drawing.Point(180, 339)
        Me.NumericUpDownD3.Name = "NumericUpDownD3"
        Me.NumericUpDownD3.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownD3.TabIndex = 179
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.Controls.Add(Me.TextBoxM1)
        Me.TableLayoutPanel13.Controls.Add(Me.CheckBoxM1)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM1)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM1)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM2)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM2)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM3)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM3)
        Me.TableLayoutPanel13.Controls.Add(Me.TextBoxM2)
        Me.TableLayoutPanel13.Controls.Add(Me.CheckBoxM2)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM4)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM4)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM5)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM5)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM6)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM6)
        Me.TableLayoutPanel13.Controls.Add(Me.TextBoxM3)
        Me.TableLayoutPanel13.Controls.Add(Me.CheckBoxM3)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM7)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM7)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM8)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM8)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM9)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM9)
        Me.TableLayoutPanel13.Controls.Add(Me.TextBoxM4)
        Me.TableLayoutPanel13.Controls.Add(Me.CheckBoxM4)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM10)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM10)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM11)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM11)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM12)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM12)
        Me.TableLayoutPanel13.Controls.Add(Me.TextBoxM5)
        Me.TableLayoutPanel13.Controls.Add(Me.CheckBoxM5)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM13)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM13)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM14)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM14)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM15)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM15)
        Me.TableLayoutPanel13.Controls.Add(Me.TextBoxM6)
        Me.TableLayoutPanel13.Controls.Add(Me.CheckBoxM6)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM16)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM16)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM17)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM17)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM18)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM18)
        Me.TableLayoutPanel13.Controls.Add(Me.TextBoxM7)
        Me.TableLayoutPanel13.Controls.Add(Me.CheckBoxM7)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM19)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM19)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM20)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM20)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM21)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM21)
        Me.TableLayoutPanel13.Controls.Add(Me.TextBoxM8)
        Me.TableLayoutPanel13.Controls.Add(Me.CheckBoxM8)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM22)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM22)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM23)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM23)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM24)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM24)
        Me.TableLayoutPanel13.Controls.Add(Me.TextBoxM9)
        Me.TableLayoutPanel13.Controls.Add(Me.CheckBoxM9)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM25)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM25)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM26)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM26)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM27)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM27)
        Me.TableLayoutPanel13.Controls.Add(Me.TextBoxM10)
        Me.TableLayoutPanel13.Controls.Add(Me.CheckBoxM10)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM28)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM28)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM29)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM29)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM30)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM30)
        Me.TableLayoutPanel13.Controls.Add(Me.TextBoxM11)
        Me.TableLayoutPanel13.Controls.Add(Me.CheckBoxM11)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM31)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM31)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM32)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM32)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM33)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM33)
        Me.TableLayoutPanel13.Controls.Add(Me.TextBoxM12)
        Me.TableLayoutPanel13.Controls.Add(Me.CheckBoxM12)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM34)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM34)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM35)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM35)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM36)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM36)
        Me.TableLayoutPanel13.Controls.Add(Me.TextBoxM13)
        Me.TableLayoutPanel13.Controls.Add(Me.CheckBoxM13)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM37)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM37)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM38)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM38)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM39)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM39)
        Me.TableLayoutPanel13.Controls.Add(Me.TextBoxM14)
        Me.TableLayoutPanel13.Controls.Add(Me.CheckBoxM14)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM40)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM40)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM41)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM41)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM42)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM42)
        Me.TableLayoutPanel13.Controls.Add(Me.TextBoxM15)
        Me.TableLayoutPanel13.Controls.Add(Me.CheckBoxM15)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM43)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM43)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM44)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM44)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM45)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM45)
        Me.TableLayoutPanel13.Controls.Add(Me.TextBoxM16)
        Me.TableLayoutPanel13.Controls.Add(Me.CheckBoxM16)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM46)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM46)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM47)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM47)
        Me.TableLayoutPanel13.Controls.Add(Me.ComboBoxM48)
        Me.TableLayoutPanel13.Controls.Add(Me.NumericUpDownM48)
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(5, 5)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(780, 470)
        Me.TableLayoutPanel13.TabIndex = 180
        Me.TableLayoutPanel13.ColumnCount = 8
        Me.TableLayoutPanel13.RowCount = 16
        Me.TableLayoutPanel13.AutoScroll = True
        '
        'TextBoxM1
        '
        Me.TextBoxM1.Name = "TextBoxM1"
        Me.TextBoxM1.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxM1.TabIndex = 181
        '
        'CheckBoxM1
        '
        Me.CheckBoxM1.AutoSize = True
        Me.CheckBoxM1.Name = "CheckBoxM1"
        Me.CheckBoxM1.TabIndex = 182
        Me.CheckBoxM1.Text = "有効"
        '
        'ComboBoxM1
        '
        Me.ComboBoxM1.Name = "ComboBoxM1"
        Me.ComboBoxM1.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM1.TabIndex = 183
        '
        'NumericUpDownM1
        '
        Me.NumericUpDownM1.Name = "NumericUpDownM1"
        Me.NumericUpDownM1.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM1.TabIndex = 184
        '
        'ComboBoxM2
        '
        Me.ComboBoxM2.Name = "ComboBoxM2"
        Me.ComboBoxM2.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM2.TabIndex = 185
        '
        'NumericUpDownM2
        '
        Me.NumericUpDownM2.Name = "NumericUpDownM2"
        Me.NumericUpDownM2.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM2.TabIndex = 186
        '
        'ComboBoxM3
        '
        Me.ComboBoxM3.Name = "ComboBoxM3"
        Me.ComboBoxM3.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM3.TabIndex = 187
        '
        'NumericUpDownM3
        '
        Me.NumericUpDownM3.Name = "NumericUpDownM3"
        Me.NumericUpDownM3.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM3.TabIndex = 188
        '
        'TextBoxM2
        '
        Me.TextBoxM2.Name = "TextBoxM2"
        Me.TextBoxM2.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxM2.TabIndex = 189
        '
        'CheckBoxM2
        '
        Me.CheckBoxM2.AutoSize = True
        Me.CheckBoxM2.Name = "CheckBoxM2"
        Me.CheckBoxM2.TabIndex = 190
        Me.CheckBoxM2.Text = "有効"
        '
        'ComboBoxM4
        '
        Me.ComboBoxM4.Name = "ComboBoxM4"
        Me.ComboBoxM4.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM4.TabIndex = 191
        '
        'NumericUpDownM4
        '
        Me.NumericUpDownM4.Name = "NumericUpDownM4"
        Me.NumericUpDownM4.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM4.TabIndex = 192
        '
        'ComboBoxM5
        '
        Me.ComboBoxM5.Name = "ComboBoxM5"
        Me.ComboBoxM5.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM5.TabIndex = 193
        '
        'NumericUpDownM5
        '
        Me.NumericUpDownM5.Name = "NumericUpDownM5"
        Me.NumericUpDownM5.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM5.TabIndex = 194
        '
        'ComboBoxM6
        '
        Me.ComboBoxM6.Name = "ComboBoxM6"
        Me.ComboBoxM6.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM6.TabIndex = 195
        '
        'NumericUpDownM6
        '
        Me.NumericUpDownM6.Name = "NumericUpDownM6"
        Me.NumericUpDownM6.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM6.TabIndex = 196
        '
        'TextBoxM3
        '
        Me.TextBoxM3.Name = "TextBoxM3"
        Me.TextBoxM3.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxM3.TabIndex = 197
        '
        'CheckBoxM3
        '
        Me.CheckBoxM3.AutoSize = True
        Me.CheckBoxM3.Name = "CheckBoxM3"
        Me.CheckBoxM3.TabIndex = 198
        Me.CheckBoxM3.Text = "有効"
        '
        'ComboBoxM7
        '
        Me.ComboBoxM7.Name = "ComboBoxM7"
        Me.ComboBoxM7.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM7.TabIndex = 199
        '
        'NumericUpDownM7
        '
        Me.NumericUpDownM7.Name = "NumericUpDownM7"
        Me.NumericUpDownM7.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM7.TabIndex = 200
        '
        'ComboBoxM8
        '
        Me.ComboBoxM8.Name = "ComboBoxM8"
        Me.ComboBoxM8.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM8.TabIndex = 201
        '
        'NumericUpDownM8
        '
        Me.NumericUpDownM8.Name = "NumericUpDownM8"
        Me.NumericUpDownM8.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM8.TabIndex = 202
        '
        'ComboBoxM9
        '
        Me.ComboBoxM9.Name = "ComboBoxM9"
        Me.ComboBoxM9.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM9.TabIndex = 203
        '
        'NumericUpDownM9
        '
        Me.NumericUpDownM9.Name = "NumericUpDownM9"
        Me.NumericUpDownM9.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM9.TabIndex = 204
        '
        'TextBoxM4
        '
        Me.TextBoxM4.Name = "TextBoxM4"
        Me.TextBoxM4.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxM4.TabIndex = 205
        '
        'CheckBoxM4
        '
        Me.CheckBoxM4.AutoSize = True
        Me.CheckBoxM4.Name = "CheckBoxM4"
        Me.CheckBoxM4.TabIndex = 206
        Me.CheckBoxM4.Text = "有効"
        '
        'ComboBoxM10
        '
        Me.ComboBoxM10.Name = "ComboBoxM10"
        Me.ComboBoxM10.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM10.TabIndex = 207
        '
        'NumericUpDownM10
        '
        Me.NumericUpDownM10.Name = "NumericUpDownM10"
        Me.NumericUpDownM10.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM10.TabIndex = 208
        '
        'ComboBoxM11
        '
        Me.ComboBoxM11.Name = "ComboBoxM11"
        Me.ComboBoxM11.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM11.TabIndex = 209
        '
        'NumericUpDownM11
        '
        Me.NumericUpDownM11.Name = "NumericUpDownM11"
        Me.NumericUpDownM11.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM11.TabIndex = 210
        '
        'ComboBoxM12
        '
        Me.ComboBoxM12.Name = "ComboBoxM12"
        Me.ComboBoxM12.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM12.TabIndex = 211
        '
        'NumericUpDownM12
        '
        Me.NumericUpDownM12.Name = "NumericUpDownM12"
        Me.NumericUpDownM12.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM12.TabIndex = 212
        '
        'TextBoxM5
        '
        Me.TextBoxM5.Name = "TextBoxM5"
        Me.TextBoxM5.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxM5.TabIndex = 213
        '
        'CheckBoxM5
        '
        Me.CheckBoxM5.AutoSize = True
        Me.CheckBoxM5.Name = "CheckBoxM5"
        Me.CheckBoxM5.TabIndex = 214
        Me.CheckBoxM5.Text = "有効"
        '
        'ComboBoxM13
        '
        Me.ComboBoxM13.Name = "ComboBoxM13"
        Me.ComboBoxM13.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM13.TabIndex = 215
        '
        'NumericUpDownM13
        '
        Me.NumericUpDownM13.Name = "NumericUpDownM13"
        Me.NumericUpDownM13.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM13.TabIndex = 216
        '
        'ComboBoxM14
        '
        Me.ComboBoxM14.Name = "ComboBoxM14"
        Me.ComboBoxM14.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM14.TabIndex = 217
        '
        'NumericUpDownM14
        '
        Me.NumericUpDownM14.Name = "NumericUpDownM14"
        Me.NumericUpDownM14.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM14.TabIndex = 218
        '
        'ComboBoxM15
        '
        Me.ComboBoxM15.Name = "ComboBoxM15"
        Me.ComboBoxM15.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM15.TabIndex = 219
        '
        'NumericUpDownM15
        '
        Me.NumericUpDownM15.Name = "NumericUpDownM15"
        Me.NumericUpDownM15.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM15.TabIndex = 220
        '
        'TextBoxM6
        '
        Me.TextBoxM6.Name = "TextBoxM6"
        Me.TextBoxM6.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxM6.TabIndex = 221
        '
        'CheckBoxM6
        '
        Me.CheckBoxM6.AutoSize = True
        Me.CheckBoxM6.Name = "CheckBoxM6"
        Me.CheckBoxM6.TabIndex = 222
        Me.CheckBoxM6.Text = "有効"
        '
        'ComboBoxM16
        '
        Me.ComboBoxM16.Name = "ComboBoxM16"
        Me.ComboBoxM16.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM16.TabIndex = 223
        '
        'NumericUpDownM16
        '
        Me.NumericUpDownM16.Name = "NumericUpDownM16"
        Me.NumericUpDownM16.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM16.TabIndex = 224
        '
        'ComboBoxM17
        '
        Me.ComboBoxM17.Name = "ComboBoxM17"
        Me.ComboBoxM17.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM17.TabIndex = 225
        '
        'NumericUpDownM17
        '
        Me.NumericUpDownM17.Name = "NumericUpDownM17"
        Me.NumericUpDownM17.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM17.TabIndex = 226
        '
        'ComboBoxM18
        '
        Me.ComboBoxM18.Name = "ComboBoxM18"
        Me.ComboBoxM18.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM18.TabIndex = 227
        '
        'NumericUpDownM18
        '
        Me.NumericUpDownM18.Name = "NumericUpDownM18"
        Me.NumericUpDownM18.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM18.TabIndex = 228
        '
        'TextBoxM7
        '
        Me.TextBoxM7.Name = "TextBoxM7"
        Me.TextBoxM7.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxM7.TabIndex = 229
        '
        'CheckBoxM7
        '
        Me.CheckBoxM7.AutoSize = True
        Me.CheckBoxM7.Name = "CheckBoxM7"
        Me.CheckBoxM7.TabIndex = 230
        Me.CheckBoxM7.Text = "有効"
        '
        'ComboBoxM19
        '
        Me.ComboBoxM19.Name = "ComboBoxM19"
        Me.ComboBoxM19.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM19.TabIndex = 231
        '
        'NumericUpDownM19
        '
        Me.NumericUpDownM19.Name = "NumericUpDownM19"
        Me.NumericUpDownM19.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM19.TabIndex = 232
        '
        'ComboBoxM20
        '
        Me.ComboBoxM20.Name = "ComboBoxM20"
        Me.ComboBoxM20.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM20.TabIndex = 233
        '
        'NumericUpDownM20
        '
        Me.NumericUpDownM20.Name = "NumericUpDownM20"
        Me.NumericUpDownM20.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM20.TabIndex = 234
        '
        'ComboBoxM21
        '
        Me.ComboBoxM21.Name = "ComboBoxM21"
        Me.ComboBoxM21.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM21.TabIndex = 235
        '
        'NumericUpDownM21
        '
        Me.NumericUpDownM21.Name = "NumericUpDownM21"
        Me.NumericUpDownM21.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM21.TabIndex = 236
        '
        'TextBoxM8
        '
        Me.TextBoxM8.Name = "TextBoxM8"
        Me.TextBoxM8.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxM8.TabIndex = 237
        '
        'CheckBoxM8
        '
        Me.CheckBoxM8.AutoSize = True
        Me.CheckBoxM8.Name = "CheckBoxM8"
        Me.CheckBoxM8.TabIndex = 238
        Me.CheckBoxM8.Text = "有効"
        '
        'ComboBoxM22
        '
        Me.ComboBoxM22.Name = "ComboBoxM22"
        Me.ComboBoxM22.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM22.TabIndex = 239
        '
        'NumericUpDownM22
        '
        Me.NumericUpDownM22.Name = "NumericUpDownM22"
        Me.NumericUpDownM22.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM22.TabIndex = 240
        '
        'ComboBoxM23
        '
        Me.ComboBoxM23.Name = "ComboBoxM23"
        Me.ComboBoxM23.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM23.TabIndex = 241
        '
        'NumericUpDownM23
        '
        Me.NumericUpDownM23.Name = "NumericUpDownM23"
        Me.NumericUpDownM23.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM23.TabIndex = 242
        '
        'ComboBoxM24
        '
        Me.ComboBoxM24.Name = "ComboBoxM24"
        Me.ComboBoxM24.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM24.TabIndex = 243
        '
        'NumericUpDownM24
        '
        Me.NumericUpDownM24.Name = "NumericUpDownM24"
        Me.NumericUpDownM24.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM24.TabIndex = 244
        '
        'TextBoxM9
        '
        Me.TextBoxM9.Name = "TextBoxM9"
        Me.TextBoxM9.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxM9.TabIndex = 245
        '
        'CheckBoxM9
        '
        Me.CheckBoxM9.AutoSize = True
        Me.CheckBoxM9.Name = "CheckBoxM9"
        Me.CheckBoxM9.TabIndex = 246
        Me.CheckBoxM9.Text = "有効"
        '
        'ComboBoxM25
        '
        Me.ComboBoxM25.Name = "ComboBoxM25"
        Me.ComboBoxM25.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM25.TabIndex = 247
        '
        'NumericUpDownM25
        '
        Me.NumericUpDownM25.Name = "NumericUpDownM25"
        Me.NumericUpDownM25.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM25.TabIndex = 248
        '
        'ComboBoxM26
        '
        Me.ComboBoxM26.Name = "ComboBoxM26"
        Me.ComboBoxM26.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM26.TabIndex = 249
        '
        'NumericUpDownM26
        '
        Me.NumericUpDownM26.Name = "NumericUpDownM26"
        Me.NumericUpDownM26.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM26.TabIndex = 250
        '
        'ComboBoxM27
        '
        Me.ComboBoxM27.Name = "ComboBoxM27"
        Me.ComboBoxM27.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM27.TabIndex = 251
        '
        'NumericUpDownM27
        '
        Me.NumericUpDownM27.Name = "NumericUpDownM27"
        Me.NumericUpDownM27.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM27.TabIndex = 252
        '
        'TextBoxM10
        '
        Me.TextBoxM10.Name = "TextBoxM10"
        Me.TextBoxM10.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxM10.TabIndex = 253
        '
        'CheckBoxM10
        '
        Me.CheckBoxM10.AutoSize = True
        Me.CheckBoxM10.Name = "CheckBoxM10"
        Me.CheckBoxM10.TabIndex = 254
        Me.CheckBoxM10.Text = "有効"
        '
        'ComboBoxM28
        '
        Me.ComboBoxM28.Name = "ComboBoxM28"
        Me.ComboBoxM28.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM28.TabIndex = 255
        '
        'NumericUpDownM28
        '
        Me.NumericUpDownM28.Name = "NumericUpDownM28"
        Me.NumericUpDownM28.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM28.TabIndex = 256
        '
        'ComboBoxM29
        '
        Me.ComboBoxM29.Name = "ComboBoxM29"
        Me.ComboBoxM29.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM29.TabIndex = 257
        '
        'NumericUpDownM29
        '
        Me.NumericUpDownM29.Name = "NumericUpDownM29"
        Me.NumericUpDownM29.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM29.TabIndex = 258
        '
        'ComboBoxM30
        '
        Me.ComboBoxM30.Name = "ComboBoxM30"
        Me.ComboBoxM30.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM30.TabIndex = 259
        '
        'NumericUpDownM30
        '
        Me.NumericUpDownM30.Name = "NumericUpDownM30"
        Me.NumericUpDownM30.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM30.TabIndex = 260
        '
        'TextBoxM11
        '
        Me.TextBoxM11.Name = "TextBoxM11"
        Me.TextBoxM11.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxM11.TabIndex = 261
        '
        'CheckBoxM11
        '
        Me.CheckBoxM11.AutoSize = True
        Me.CheckBoxM11.Name = "CheckBoxM11"
        Me.CheckBoxM11.TabIndex = 262
        Me.CheckBoxM11.Text = "有効"
        '
        'ComboBoxM31
        '
        Me.ComboBoxM31.Name = "ComboBoxM31"
        Me.ComboBoxM31.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM31.TabIndex = 263
        '
        'NumericUpDownM31
        '
        Me.NumericUpDownM31.Name = "NumericUpDownM31"
        Me.NumericUpDownM31.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM31.TabIndex = 264
        '
        'ComboBoxM32
        '
        Me.ComboBoxM32.Name = "ComboBoxM32"
        Me.ComboBoxM32.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM32.TabIndex = 265
        '
        'NumericUpDownM32
        '
        Me.NumericUpDownM32.Name = "NumericUpDownM32"
        Me.NumericUpDownM32.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM32.TabIndex = 266
        '
        'ComboBoxM33
        '
        Me.ComboBoxM33.Name = "ComboBoxM33"
        Me.ComboBoxM33.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM33.TabIndex = 267
        '
        'NumericUpDownM33
        '
        Me.NumericUpDownM33.Name = "NumericUpDownM33"
        Me.NumericUpDownM33.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM33.TabIndex = 268
        '
        'TextBoxM12
        '
        Me.TextBoxM12.Name = "TextBoxM12"
        Me.TextBoxM12.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxM12.TabIndex = 269
        '
        'CheckBoxM12
        '
        Me.CheckBoxM12.AutoSize = True
        Me.CheckBoxM12.Name = "CheckBoxM12"
        Me.CheckBoxM12.TabIndex = 270
        Me.CheckBoxM12.Text = "有効"
        '
        'ComboBoxM34
        '
        Me.ComboBoxM34.Name = "ComboBoxM34"
        Me.ComboBoxM34.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM34.TabIndex = 271
        '
        'NumericUpDownM34
        '
        Me.NumericUpDownM34.Name = "NumericUpDownM34"
        Me.NumericUpDownM34.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM34.TabIndex = 272
        '
        'ComboBoxM35
        '
        Me.ComboBoxM35.Name = "ComboBoxM35"
        Me.ComboBoxM35.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM35.TabIndex = 273
        '
        'NumericUpDownM35
        '
        Me.NumericUpDownM35.Name = "NumericUpDownM35"
        Me.NumericUpDownM35.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM35.TabIndex = 274
        '
        'ComboBoxM36
        '
        Me.ComboBoxM36.Name = "ComboBoxM36"
        Me.ComboBoxM36.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM36.TabIndex = 275
        '
        'NumericUpDownM36
        '
        Me.NumericUpDownM36.Name = "NumericUpDownM36"
        Me.NumericUpDownM36.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM36.TabIndex = 276
        '
        'TextBoxM13
        '
        Me.TextBoxM13.Name = "TextBoxM13"
        Me.TextBoxM13.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxM13.TabIndex = 277
        '
        'CheckBoxM13
        '
        Me.CheckBoxM13.AutoSize = True
        Me.CheckBoxM13.Name = "CheckBoxM13"
        Me.CheckBoxM13.TabIndex = 278
        Me.CheckBoxM13.Text = "有効"
        '
        'ComboBoxM37
        '
        Me.ComboBoxM37.Name = "ComboBoxM37"
        Me.ComboBoxM37.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM37.TabIndex = 279
        '
        'NumericUpDownM37
        '
        Me.NumericUpDownM37.Name = "NumericUpDownM37"
        Me.NumericUpDownM37.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM37.TabIndex = 280
        '
        'ComboBoxM38
        '
        Me.ComboBoxM38.Name = "ComboBoxM38"
        Me.ComboBoxM38.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM38.TabIndex = 281
        '
        'NumericUpDownM38
        '
        Me.NumericUpDownM38.Name = "NumericUpDownM38"
        Me.NumericUpDownM38.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM38.TabIndex = 282
        '
        'ComboBoxM39
        '
        Me.ComboBoxM39.Name = "ComboBoxM39"
        Me.ComboBoxM39.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM39.TabIndex = 283
        '
        'NumericUpDownM39
        '
        Me.NumericUpDownM39.Name = "NumericUpDownM39"
        Me.NumericUpDownM39.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM39.TabIndex = 284
        '
        'TextBoxM14
        '
        Me.TextBoxM14.Name = "TextBoxM14"
        Me.TextBoxM14.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxM14.TabIndex = 285
        '
        'CheckBoxM14
        '
        Me.CheckBoxM14.AutoSize = True
        Me.CheckBoxM14.Name = "CheckBoxM14"
        Me.CheckBoxM14.TabIndex = 286
        Me.CheckBoxM14.Text = "有効"
        '
        'ComboBoxM40
        '
        Me.ComboBoxM40.Name = "ComboBoxM40"
        Me.ComboBoxM40.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM40.TabIndex = 287
        '
        'NumericUpDownM40
        '
        Me.NumericUpDownM40.Name = "NumericUpDownM40"
        Me.NumericUpDownM40.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM40.TabIndex = 288
        '
        'ComboBoxM41
        '
        Me.ComboBoxM41.Name = "ComboBoxM41"
        Me.ComboBoxM41.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM41.TabIndex = 289
        '
        'NumericUpDownM41
        '
        Me.NumericUpDownM41.Name = "NumericUpDownM41"
        Me.NumericUpDownM41.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM41.TabIndex = 290
        '
        'ComboBoxM42
        '
        Me.ComboBoxM42.Name = "ComboBoxM42"
        Me.ComboBoxM42.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM42.TabIndex = 291
        '
        'NumericUpDownM42
        '
        Me.NumericUpDownM42.Name = "NumericUpDownM42"
        Me.NumericUpDownM42.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM42.TabIndex = 292
        '
        'TextBoxM15
        '
        Me.TextBoxM15.Name = "TextBoxM15"
        Me.TextBoxM15.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxM15.TabIndex = 293
        '
        'CheckBoxM15
        '
        Me.CheckBoxM15.AutoSize = True
        Me.CheckBoxM15.Name = "CheckBoxM15"
        Me.CheckBoxM15.TabIndex = 294
        Me.CheckBoxM15.Text = "有効"
        '
        'ComboBoxM43
        '
        Me.ComboBoxM43.Name = "ComboBoxM43"
        Me.ComboBoxM43.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM43.TabIndex = 295
        '
        'NumericUpDownM43
        '
        Me.NumericUpDownM43.Name = "NumericUpDownM43"
        Me.NumericUpDownM43.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM43.TabIndex = 296
        '
        'ComboBoxM44
        '
        Me.ComboBoxM44.Name = "ComboBoxM44"
        Me.ComboBoxM44.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM44.TabIndex = 297
        '
        'NumericUpDownM44
        '
        Me.NumericUpDownM44.Name = "NumericUpDownM44"
        Me.NumericUpDownM44.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM44.TabIndex = 298
        '
        'ComboBoxM45
        '
        Me.ComboBoxM45.Name = "ComboBoxM45"
        Me.ComboBoxM45.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM45.TabIndex = 299
        '
        'NumericUpDownM45
        '
        Me.NumericUpDownM45.Name = "NumericUpDownM45"
        Me.NumericUpDownM45.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM45.TabIndex = 300
        '
        'TextBoxM16
        '
        Me.TextBoxM16.Name = "TextBoxM16"
        Me.TextBoxM16.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxM16.TabIndex = 301
        '
        'CheckBoxM16
        '
        Me.CheckBoxM16.AutoSize = True
        Me.CheckBoxM16.Name = "CheckBoxM16"
        Me.CheckBoxM16.TabIndex = 302
        Me.CheckBoxM16.Text = "有効"
        '
        'ComboBoxM46
        '
        Me.ComboBoxM46.Name = "ComboBoxM46"
        Me.ComboBoxM46.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM46.TabIndex = 303
        '
        'NumericUpDownM46
        '
        Me.NumericUpDownM46.Name = "NumericUpDownM46"
        Me.NumericUpDownM46.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM46.TabIndex = 304
        '
        'ComboBoxM47
        '
        Me.ComboBoxM47.Name = "ComboBoxM47"
        Me.ComboBoxM47.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM47.TabIndex = 305
        '
        'NumericUpDownM47
        '
        Me.NumericUpDownM47.Name = "NumericUpDownM47"
        Me.NumericUpDownM47.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM47.TabIndex = 306
        '
        'ComboBoxM48
        '
        Me.ComboBoxM48.Name = "ComboBoxM48"
        Me.ComboBoxM48.Size = New System.Drawing.Size(100, 20)
        Me.ComboBoxM48.TabIndex = 307
        '
        'NumericUpDownM48
        '
        Me.NumericUpDownM48.Name = "NumericUpDownM48"
        Me.NumericUpDownM48.Size = New System.Drawing.Size(65, 19)
        Me.NumericUpDownM48.TabIndex = 308
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 485)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 309
        Me.Label1.Text = "MA1分足(本)"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(100, 482)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(60, 19)
        Me.TextBox21.TabIndex = 310
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(210, 485)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 311
        Me.Label2.Text = "MA5分足A(本)"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(300, 482)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(60, 19)
        Me.TextBox22.TabIndex = 312
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(410, 485)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 313
        Me.Label3.Text = "MA5分足B(本)"
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(500, 482)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(60, 19)
        Me.TextBox23.TabIndex = 314
        '
        'TextBoxH1
        '
        Me.TextBoxH1.Location = New System.Drawing.Point(10, 8)
        Me.TextBoxH1.Name = "TextBoxH1"
        Me.TextBoxH1.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxH1.TabIndex = 315
        '
        'CheckBoxH1
        '
        Me.CheckBoxH1.AutoSize = True
        Me.CheckBoxH1.Location = New System.Drawing.Point(130, 10)
        Me.CheckBoxH1.Name = "CheckBoxH1"
        Me.CheckBoxH1.TabIndex = 316
        Me.CheckBoxH1.Text = "有効"
        '
        'ComboBoxH1
        '
        Me.ComboBoxH1.Location = New System.Drawing.Point(185, 8)
        Me.ComboBoxH1.Name = "ComboBoxH1"
        Me.ComboBoxH1.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxH1.TabIndex = 317
        '
        'NumericUpDownH1
        '
        Me.NumericUpDownH1.Location = New System.Drawing.Point(300, 8)
        Me.NumericUpDownH1.Name = "NumericUpDownH1"
        Me.NumericUpDownH1.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownH1.TabIndex = 318
        '
        'ComboBoxH2
        '
        Me.ComboBoxH2.Location = New System.Drawing.Point(385, 8)
        Me.ComboBoxH2.Name = "ComboBoxH2"
        Me.ComboBoxH2.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxH2.TabIndex = 319
        '
        'NumericUpDownH2
        '
        Me.NumericUpDownH2.Location = New System.Drawing.Point(500, 8)
        Me.NumericUpDownH2.Name = "NumericUpDownH2"
        Me.NumericUpDownH2.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownH2.TabIndex = 320
        '
        'ComboBoxH3
        '
        Me.ComboBoxH3.Location = New System.Drawing.Point(585, 8)
        Me.ComboBoxH3.Name = "ComboBoxH3"
        Me.ComboBoxH3.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxH3.TabIndex = 321
        '
        'NumericUpDownH3
        '
        Me.NumericUpDownH3.Location = New System.Drawing.Point(700, 8)
        Me.NumericUpDownH3.Name = "NumericUpDownH3"
        Me.NumericUpDownH3.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownH3.TabIndex = 322
        '
        'TextBoxH2
        '
        Me.TextBoxH2.Location = New System.Drawing.Point(10, 35)
        Me.TextBoxH2.Name = "TextBoxH2"
        Me.TextBoxH2.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxH2.TabIndex = 323
        '
        'CheckBoxH2
        '
        Me.CheckBoxH2.AutoSize = True
        Me.CheckBoxH2.Location = New System.Drawing.Point(130, 37)
        Me.CheckBoxH2.Name = "CheckBoxH2"
        Me.CheckBoxH2.TabIndex = 324
        Me.CheckBoxH2.Text = "有効"
        '
        'ComboBoxH4
        '
        Me.ComboBoxH4.Location = New System.Drawing.Point(185, 35)
        Me.ComboBoxH4.Name = "ComboBoxH4"
        Me.ComboBoxH4.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxH4.TabIndex = 325
        '
        'NumericUpDownH4
        '
        Me.NumericUpDownH4.Location = New System.Drawing.Point(300, 35)
        Me.NumericUpDownH4.Name = "NumericUpDownH4"
        Me.NumericUpDownH4.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownH4.TabIndex = 326
        '
        'ComboBoxH5
        '
        Me.ComboBoxH5.Location = New System.Drawing.Point(385, 35)
        Me.ComboBoxH5.Name = "ComboBoxH5"
        Me.ComboBoxH5.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxH5.TabIndex = 327
        '
        'NumericUpDownH5
        '
        Me.NumericUpDownH5.Location = New System.Drawing.Point(500, 35)
        Me.NumericUpDownH5.Name = "NumericUpDownH5"
        Me.NumericUpDownH5.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownH5.TabIndex = 328
        '
        'ComboBoxH6
        '
        Me.ComboBoxH6.Location = New System.Drawing.Point(585, 35)
        Me.ComboBoxH6.Name = "ComboBoxH6"
        Me.ComboBoxH6.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxH6.TabIndex = 329
        '
        'NumericUpDownH6
        '
        Me.NumericUpDownH6.Location = New System.Drawing.Point(700, 35)
        Me.NumericUpDownH6.Name = "NumericUpDownH6"
        Me.NumericUpDownH6.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownH6.TabIndex = 330
        '
        'TextBoxH3
        '
        Me.TextBoxH3.Location = New System.Drawing.Point(10, 62)
        Me.TextBoxH3.Name = "TextBoxH3"
        Me.TextBoxH3.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxH3.TabIndex = 331
        '
        'CheckBoxH3
        '
        Me.CheckBoxH3.AutoSize = True
        Me.CheckBoxH3.Location = New System.Drawing.Point(130, 64)
        Me.CheckBoxH3.Name = "CheckBoxH3"
        Me.CheckBoxH3.TabIndex = 332
        Me.CheckBoxH3.Text = "有効"
        '
        'ComboBoxH7
        '
        Me.ComboBoxH7.Location = New System.Drawing.Point(185, 62)
        Me.ComboBoxH7.Name = "ComboBoxH7"
        Me.ComboBoxH7.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxH7.TabIndex = 333
        '
        'NumericUpDownH7
        '
        Me.NumericUpDownH7.Location = New System.Drawing.Point(300, 62)
        Me.NumericUpDownH7.Name = "NumericUpDownH7"
        Me.NumericUpDownH7.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownH7.TabIndex = 334
        '
        'ComboBoxH8
        '
        Me.ComboBoxH8.Location = New System.Drawing.Point(385, 62)
        Me.ComboBoxH8.Name = "ComboBoxH8"
        Me.ComboBoxH8.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxH8.TabIndex = 335
        '
        'NumericUpDownH8
        '
        Me.NumericUpDownH8.Location = New System.Drawing.Point(500, 62)
        Me.NumericUpDownH8.Name = "NumericUpDownH8"
        Me.NumericUpDownH8.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownH8.TabIndex = 336
        '
        'ComboBoxH9
        '
        Me.ComboBoxH9.Location = New System.Drawing.Point(585, 62)
        Me.ComboBoxH9.Name = "ComboBoxH9"
        Me.ComboBoxH9.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxH9.TabIndex = 337
        '
        'NumericUpDownH9
        '
        Me.NumericUpDownH9.Location = New System.Drawing.Point(700, 62)
        Me.NumericUpDownH9.Name = "NumericUpDownH9"
        Me.NumericUpDownH9.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownH9.TabIndex = 338
        '
        'TextBoxH4
        '
        Me.TextBoxH4.Location = New System.Drawing.Point(10, 89)
        Me.TextBoxH4.Name = "TextBoxH4"
        Me.TextBoxH4.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxH4.TabIndex = 339
        '
        'CheckBoxH4
        '
        Me.CheckBoxH4.AutoSize = True
        Me.CheckBoxH4.Location = New System.Drawing.Point(130, 91)
        Me.CheckBoxH4.Name = "CheckBoxH4"
        Me.CheckBoxH4.TabIndex = 340
        Me.CheckBoxH4.Text = "有効"
        '
        'ComboBoxH10
        '
        Me.ComboBoxH10.Location = New System.Drawing.Point(185, 89)
        Me.ComboBoxH10.Name = "ComboBoxH10"
        Me.ComboBoxH10.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxH10.TabIndex = 341
        '
        'NumericUpDownH10
        '
        Me.NumericUpDownH10.Location = New System.Drawing.Point(300, 89)
        Me.NumericUpDownH10.Name = "NumericUpDownH10"
        Me.NumericUpDownH10.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownH10.TabIndex = 342
        '
        'ComboBoxH11
        '
        Me.ComboBoxH11.Location = New System.Drawing.Point(385, 89)
        Me.ComboBoxH11.Name = "ComboBoxH11"
        Me.ComboBoxH11.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxH11.TabIndex = 343
        '
        'NumericUpDownH11
        '
        Me.NumericUpDownH11.Location = New System.Drawing.Point(500, 89)
        Me.NumericUpDownH11.Name = "NumericUpDownH11"
        Me.NumericUpDownH11.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownH11.TabIndex = 344
        '
        'ComboBoxH12
        '
        Me.ComboBoxH12.Location = New System.Drawing.Point(585, 89)
        Me.ComboBoxH12.Name = "ComboBoxH12"
        Me.ComboBoxH12.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxH12.TabIndex = 345
        '
        'NumericUpDownH12
        '
        Me.NumericUpDownH12.Location = New System.Drawing.Point(700, 89)
        Me.NumericUpDownH12.Name = "NumericUpDownH12"
        Me.NumericUpDownH12.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownH12.TabIndex = 346
        '
        'TextBoxH5
        '
        Me.TextBoxH5.Location = New System.Drawing.Point(10, 116)
        Me.TextBoxH5.Name = "TextBoxH5"
        Me.TextBoxH5.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxH5.TabIndex = 347
        '
        'CheckBoxH5
        '
        Me.CheckBoxH5.AutoSize = True
        Me.CheckBoxH5.Location = New System.Drawing.Point(130, 118)
        Me.CheckBoxH5.Name = "CheckBoxH5"
        Me.CheckBoxH5.TabIndex = 348
        Me.CheckBoxH5.Text = "有効"
        '
        'ComboBoxH13
        '
        Me.ComboBoxH13.Location = New System.Drawing.Point(185, 116)
        Me.ComboBoxH13.Name = "ComboBoxH13"
        Me.ComboBoxH13.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxH13.TabIndex = 349
        '
        'NumericUpDownH13
        '
        Me.NumericUpDownH13.Location = New System.Drawing.Point(300, 116)
        Me.NumericUpDownH13.Name = "NumericUpDownH13"
        Me.NumericUpDownH13.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownH13.TabIndex = 350
        '
        'ComboBoxH14
        '
        Me.ComboBoxH14.Location = New System.Drawing.Point(385, 116)
        Me.ComboBoxH14.Name = "ComboBoxH14"
        Me.ComboBoxH14.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxH14.TabIndex = 351
        '
        'NumericUpDownH14
        '
        Me.NumericUpDownH14.Location = New System.Drawing.Point(500, 116)
        Me.NumericUpDownH14.Name = "NumericUpDownH14"
        Me.NumericUpDownH14.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownH14.TabIndex = 352
        '
        'ComboBoxH15
        '
        Me.ComboBoxH15.Location = New System.Drawing.Point(585, 116)
        Me.ComboBoxH15.Name = "ComboBoxH15"
        Me.ComboBoxH15.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxH15.TabIndex = 353
        '
        'NumericUpDownH15
        '
        Me.NumericUpDownH15.Location = New System.Drawing.Point(700, 116)
        Me.NumericUpDownH15.Name = "NumericUpDownH15"
        Me.NumericUpDownH15.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownH15.TabIndex = 354
        '
        'TextBoxH6
        '
        Me.TextBoxH6.Location = New System.Drawing.Point(10, 143)
        Me.TextBoxH6.Name = "TextBoxH6"
        Me.TextBoxH6.Size = New System.Drawing.Size(110, 19)
        Me.TextBoxH6.TabIndex = 355
        '
        'CheckBoxH6
        '
        Me.CheckBoxH6.AutoSize = True
        Me.CheckBoxH6.Location = New System.Drawing.Point(130, 145)
        Me.CheckBoxH6.Name = "CheckBoxH6"
        Me.CheckBoxH6.TabIndex = 356
        Me.CheckBoxH6.Text = "有効"
        '
        'ComboBoxH16
        '
        Me.ComboBoxH16.Location = New System.Drawing.Point(185, 143)
        Me.ComboBoxH16.Name = "ComboBoxH16"
        Me.ComboBoxH16.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxH16.TabIndex = 357
        '
        'NumericUpDownH16
        '
        Me.NumericUpDownH16.Location = New System.Drawing.Point(300, 143)
        Me.NumericUpDownH16.Name = "NumericUpDownH16"
        Me.NumericUpDownH16.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownH16.TabIndex = 358
        '
        'ComboBoxH17
        '
        Me.ComboBoxH17.Location = New System.Drawing.Point(385, 143)
        Me.ComboBoxH17.Name = "ComboBoxH17"
        Me.ComboBoxH17.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxH17.TabIndex = 359
        '
        'NumericUpDownH17
        '
        Me.NumericUpDownH17.Location = New System.Drawing.Point(500, 143)
        Me.NumericUpDownH17.Name = "NumericUpDownH17"
        Me.NumericUpDownH17.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownH17.TabIndex = 360
        '
        'ComboBoxH18
        '
        Me.ComboBoxH18.Location = New System.Drawing.Point(585, 143)
        Me.ComboBoxH18.Name = "ComboBoxH18"
        Me.ComboBoxH18.Size = New System.Drawing.Size(110, 20)
        Me.ComboBoxH18.TabIndex = 361
        '
        'NumericUpDownH18
        '
        Me.NumericUpDownH18.Location = New System.Drawing.Point(700, 143)
        Me.NumericUpDownH18.Name = "NumericUpDownH18"
        Me.NumericUpDownH18.Size = New System.Drawing.Size(70, 19)
        Me.NumericUpDownH18.TabIndex = 362
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(660, 575)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 363
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Location = New System.Drawing.Point(735, 575)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 364
        Me.Cancel_Button.Text = "キャンセル"
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'Dialogポップアップ設定
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(816, 610)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.Cancel_Button)
        Me.AcceptButton = Me.OK_Button
        Me.CancelButton = Me.Cancel_Button
        Me.Name = "Dialogポップアップ設定"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ポップアップ設定"
        Me.TabControl1.ResumeLayout(False)
        Me.TabControl1.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        CType(Me.NumericUpDown0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown30, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NumericUpDown32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown49, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.NumericUpDown40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown51, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown53, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown57, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownD01, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownD02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownD03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownD1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownD2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownD3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        CType(Me.NumericUpDownM1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownM48, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownH1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownH2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownH3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownH4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownH5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownH6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownH7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownH8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownH9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownH10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownH11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownH12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownH13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownH14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownH15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownH16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownH17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownH18, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage5 As TabPage
    Friend WithEvents CheckBox0 As CheckBox
    Friend WithEvents NumericUpDown0 As NumericUpDown
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents NumericUpDown1 As NumericUpDown
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents NumericUpDown2 As NumericUpDown
    Friend WithEvents ComboBox3 As ComboBox
    Friend WithEvents NumericUpDown3 As NumericUpDown
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents ComboBox4 As ComboBox
    Friend WithEvents NumericUpDown4 As NumericUpDown
    Friend WithEvents ComboBox5 As ComboBox
    Friend WithEvents NumericUpDown5 As NumericUpDown
    Friend WithEvents ComboBox6 As ComboBox
    Friend WithEvents NumericUpDown6 As NumericUpDown
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents CheckBox3 As CheckBox
    Friend WithEvents ComboBox7 As ComboBox
    Friend WithEvents NumericUpDown7 As NumericUpDown
    Friend WithEvents ComboBox8 As ComboBox
    Friend WithEvents NumericUpDown8 As NumericUpDown
    Friend WithEvents ComboBox9 As ComboBox
    Friend WithEvents NumericUpDown9 As NumericUpDown
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents CheckBox4 As CheckBox
    Friend WithEvents ComboBox10 As ComboBox
    Friend WithEvents NumericUpDown10 As NumericUpDown
    Friend WithEvents ComboBox11 As ComboBox
    Friend WithEvents NumericUpDown11 As NumericUpDown
    Friend WithEvents ComboBox12 As ComboBox
    Friend WithEvents NumericUpDown12 As NumericUpDown
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents CheckBox5 As CheckBox
    Friend WithEvents ComboBox13 As ComboBox
    Friend WithEvents NumericUpDown13 As NumericUpDown
    Friend WithEvents ComboBox14 As ComboBox
    Friend WithEvents NumericUpDown14 As NumericUpDown
    Friend WithEvents ComboBox15 As ComboBox
    Friend WithEvents NumericUpDown15 As NumericUpDown
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents CheckBox6 As CheckBox
    Friend WithEvents ComboBox16 As ComboBox
    Friend WithEvents NumericUpDown16 As NumericUpDown
    Friend WithEvents ComboBox17 As ComboBox
    Friend WithEvents NumericUpDown17 As NumericUpDown
    Friend WithEvents ComboBox18 As ComboBox
    Friend WithEvents NumericUpDown18 As NumericUpDown
    Friend WithEvents TextBox7 As TextBox
    Friend WithEvents CheckBox7 As CheckBox
    Friend WithEvents ComboBox19 As ComboBox
    Friend WithEvents NumericUpDown19 As NumericUpDown
    Friend WithEvents ComboBox20 As ComboBox
    Friend WithEvents NumericUpDown20 As NumericUpDown
    Friend WithEvents ComboBox21 As ComboBox
    Friend WithEvents NumericUpDown21 As NumericUpDown
    Friend WithEvents TextBox8 As TextBox
    Friend WithEvents CheckBox8 As CheckBox
    Friend WithEvents ComboBox22 As ComboBox
    Friend WithEvents NumericUpDown22 As NumericUpDown
    Friend WithEvents ComboBox23 As ComboBox
    Friend WithEvents NumericUpDown23 As NumericUpDown
    Friend WithEvents ComboBox24 As ComboBox
    Friend WithEvents NumericUpDown24 As NumericUpDown
    Friend WithEvents TextBox9 As TextBox
    Friend WithEvents CheckBox9 As CheckBox
    Friend WithEvents ComboBox25 As ComboBox
    Friend WithEvents NumericUpDown25 As NumericUpDown
    Friend WithEvents ComboBox26 As ComboBox
    Friend WithEvents NumericUpDown26 As NumericUpDown
    Friend WithEvents ComboBox27 As ComboBox
    Friend WithEvents NumericUpDown27 As NumericUpDown
    Friend WithEvents TextBox0 As TextBox
    Friend WithEvents CheckBox10 As CheckBox
    Friend WithEvents ComboBox28 As ComboBox
    Friend WithEvents NumericUpDown28 As NumericUpDown
    Friend WithEvents ComboBox29 As ComboBox
    Friend WithEvents NumericUpDown29 As NumericUpDown
    Friend WithEvents ComboBox30 As ComboBox
    Friend WithEvents NumericUpDown30 As NumericUpDown
    Friend WithEvents CheckBox11 As CheckBox
    Friend WithEvents TextBox11 As TextBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents RadioButton1 As RadioButton
    Friend WithEvents RadioButton2 As RadioButton
    Friend WithEvents RadioButton3 As RadioButton
    Friend WithEvents RadioButton9 As RadioButton
    Friend WithEvents CheckBox20 As CheckBox
    Friend WithEvents TextBox20 As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents RadioButton8 As RadioButton
    Friend WithEvents RadioButton7 As RadioButton
    Friend WithEvents RadioButton6 As RadioButton
    Friend WithEvents RadioButton10 As RadioButton
    Friend WithEvents CheckBox27 As CheckBox
    Friend WithEvents CheckBox12 As CheckBox
    Friend WithEvents TextBox12 As TextBox
    Friend WithEvents NumericUpDown32 As NumericUpDown
    Friend WithEvents ComboBox32 As ComboBox
    Friend WithEvents NumericUpDown42 As NumericUpDown
    Friend WithEvents CheckBox13 As CheckBox
    Friend WithEvents TextBox13 As TextBox
    Friend WithEvents NumericUpDown33 As NumericUpDown
    Friend WithEvents ComboBox33 As ComboBox
    Friend WithEvents NumericUpDown43 As NumericUpDown
    Friend WithEvents CheckBox14 As CheckBox
    Friend WithEvents TextBox14 As TextBox
    Friend WithEvents NumericUpDown34 As NumericUpDown
    Friend WithEvents ComboBox34 As ComboBox
    Friend WithEvents NumericUpDown44 As NumericUpDown
    Friend WithEvents CheckBox15 As CheckBox
    Friend WithEvents TextBox15 As TextBox
    Friend WithEvents NumericUpDown35 As NumericUpDown
    Friend WithEvents ComboBox35 As ComboBox
    Friend WithEvents NumericUpDown45 As NumericUpDown
    Friend WithEvents CheckBox16 As CheckBox
    Friend WithEvents TextBox16 As TextBox
    Friend WithEvents NumericUpDown36 As NumericUpDown
    Friend WithEvents ComboBox36 As ComboBox
    Friend WithEvents NumericUpDown46 As NumericUpDown
    Friend WithEvents CheckBox17 As CheckBox
    Friend WithEvents TextBox17 As TextBox
    Friend WithEvents NumericUpDown37 As NumericUpDown
    Friend WithEvents ComboBox37 As ComboBox
    Friend WithEvents NumericUpDown47 As NumericUpDown
    Friend WithEvents CheckBox18 As CheckBox
    Friend WithEvents TextBox18 As TextBox
    Friend WithEvents NumericUpDown38 As NumericUpDown
    Friend WithEvents ComboBox38 As ComboBox
    Friend WithEvents NumericUpDown48 As NumericUpDown
    Friend WithEvents CheckBox19 As CheckBox
    Friend WithEvents TextBox19 As TextBox
    Friend WithEvents NumericUpDown39 As NumericUpDown
    Friend WithEvents ComboBox39 As ComboBox
    Friend WithEvents NumericUpDown49 As NumericUpDown
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents RadioButton4 As RadioButton
    Friend WithEvents RadioButton5 As RadioButton
    Friend WithEvents CheckBox21 As CheckBox
    Friend WithEvents NumericUpDown40 As NumericUpDown
    Friend WithEvents NumericUpDown50 As NumericUpDown
    Friend WithEvents CheckBox22 As CheckBox
    Friend WithEvents NumericUpDown41 As NumericUpDown
    Friend WithEvents NumericUpDown51 As NumericUpDown
    Friend WithEvents CheckBox23 As CheckBox
    Friend WithEvents NumericUpDown52 As NumericUpDown
    Friend WithEvents CheckBox24 As CheckBox
    Friend WithEvents NumericUpDown53 As NumericUpDown
    Friend WithEvents CheckBox25 As CheckBox
    Friend WithEvents NumericUpDown54 As NumericUpDown
    Friend WithEvents CheckBox26 As CheckBox
    Friend WithEvents NumericUpDown55 As NumericUpDown
    Friend WithEvents CheckBox28 As CheckBox
    Friend WithEvents NumericUpDown56 As NumericUpDown
    Friend WithEvents CheckBox30 As CheckBox
    Friend WithEvents NumericUpDown57 As NumericUpDown
    Friend WithEvents CheckBox29 As CheckBox
    Friend WithEvents TextBoxVol As TextBox
    Friend WithEvents CheckBoxD0 As CheckBox
    Friend WithEvents TextBoxD0 As TextBox
    Friend WithEvents NumericUpDownD01 As NumericUpDown
    Friend WithEvents NumericUpDownD02 As NumericUpDown
    Friend WithEvents NumericUpDownD03 As NumericUpDown
    Friend WithEvents CheckBoxD1 As CheckBox
    Friend WithEvents TextBoxD1 As TextBox
    Friend WithEvents NumericUpDownD1 As NumericUpDown
    Friend WithEvents CheckBoxD2 As CheckBox
    Friend WithEvents TextBoxD2 As TextBox
    Friend WithEvents NumericUpDownD2 As NumericUpDown
    Friend WithEvents CheckBoxD3 As CheckBox
    Friend WithEvents TextBoxD3 As TextBox
    Friend WithEvents NumericUpDownD3 As NumericUpDown
    Friend WithEvents TableLayoutPanel13 As TableLayoutPanel
    Friend WithEvents TextBoxM1 As TextBox
    Friend WithEvents CheckBoxM1 As CheckBox
    Friend WithEvents ComboBoxM1 As ComboBox
    Friend WithEvents NumericUpDownM1 As NumericUpDown
    Friend WithEvents ComboBoxM2 As ComboBox
    Friend WithEvents NumericUpDownM2 As NumericUpDown
    Friend WithEvents ComboBoxM3 As ComboBox
    Friend WithEvents NumericUpDownM3 As NumericUpDown
    Friend WithEvents TextBoxM2 As TextBox
    Friend WithEvents CheckBoxM2 As CheckBox
    Friend WithEvents ComboBoxM4 As ComboBox
    Friend WithEvents NumericUpDownM4 As NumericUpDown
    Friend WithEvents ComboBoxM5 As ComboBox
    Friend WithEvents NumericUpDownM5 As NumericUpDown
    Friend WithEvents ComboBoxM6 As ComboBox
    Friend WithEvents NumericUpDownM6 As NumericUpDown
    Friend WithEvents TextBoxM3 As TextBox
    Friend WithEvents CheckBoxM3 As CheckBox
    Friend WithEvents ComboBoxM7 As ComboBox
    Friend WithEvents NumericUpDownM7 As NumericUpDown
    Friend WithEvents ComboBoxM8 As ComboBox
    Friend WithEvents NumericUpDownM8 As NumericUpDown
    Friend WithEvents ComboBoxM9 As ComboBox
    Friend WithEvents NumericUpDownM9 As NumericUpDown
    Friend WithEvents TextBoxM4 As TextBox
    Friend WithEvents CheckBoxM4 As CheckBox
    Friend WithEvents ComboBoxM10 As ComboBox
    Friend WithEvents NumericUpDownM10 As NumericUpDown
    Friend WithEvents ComboBoxM11 As ComboBox
    Friend WithEvents NumericUpDownM11 As NumericUpDown
    Friend WithEvents ComboBoxM12 As ComboBox
    Friend WithEvents NumericUpDownM12 As NumericUpDown
    Friend WithEvents TextBoxM5 As TextBox
    Friend WithEvents CheckBoxM5 As CheckBox
    Friend WithEvents ComboBoxM13 As ComboBox
    Friend WithEvents NumericUpDownM13 As NumericUpDown
    Friend WithEvents ComboBoxM14 As ComboBox
    Friend WithEvents NumericUpDownM14 As NumericUpDown
    Friend WithEvents ComboBoxM15 As ComboBox
    Friend WithEvents NumericUpDownM15 As NumericUpDown
    Friend WithEvents TextBoxM6 As TextBox
    Friend WithEvents CheckBoxM6 As CheckBox
    Friend WithEvents ComboBoxM16 As ComboBox
    Friend WithEvents NumericUpDownM16 As NumericUpDown
    Friend WithEvents ComboBoxM17 As ComboBox
    Friend WithEvents NumericUpDownM17 As NumericUpDown
    Friend WithEvents ComboBoxM18 As ComboBox
    Friend WithEvents NumericUpDownM18 As NumericUpDown
    Friend WithEvents TextBoxM7 As TextBox
    Friend WithEvents CheckBoxM7 As CheckBox
    Friend WithEvents ComboBoxM19 As ComboBox
    Friend WithEvents NumericUpDownM19 As NumericUpDown
    Friend WithEvents ComboBoxM20 As ComboBox
    Friend WithEvents NumericUpDownM20 As NumericUpDown
    Friend WithEvents ComboBoxM21 As ComboBox
    Friend WithEvents NumericUpDownM21 As NumericUpDown
    Friend WithEvents TextBoxM8 As TextBox
    Friend WithEvents CheckBoxM8 As CheckBox
    Friend WithEvents ComboBoxM22 As ComboBox
    Friend WithEvents NumericUpDownM22 As NumericUpDown
    Friend WithEvents ComboBoxM23 As ComboBox
    Friend WithEvents NumericUpDownM23 As NumericUpDown
    Friend WithEvents ComboBoxM24 As ComboBox
    Friend WithEvents NumericUpDownM24 As NumericUpDown
    Friend WithEvents TextBoxM9 As TextBox
    Friend WithEvents CheckBoxM9 As CheckBox
    Friend WithEvents ComboBoxM25 As ComboBox
    Friend WithEvents NumericUpDownM25 As NumericUpDown
    Friend WithEvents ComboBoxM26 As ComboBox
    Friend WithEvents NumericUpDownM26 As NumericUpDown
    Friend WithEvents ComboBoxM27 As ComboBox
    Friend WithEvents NumericUpDownM27 As NumericUpDown
    Friend WithEvents TextBoxM10 As TextBox
    Friend WithEvents CheckBoxM10 As CheckBox
    Friend WithEvents ComboBoxM28 As ComboBox
    Friend WithEvents NumericUpDownM28 As NumericUpDown
    Friend WithEvents ComboBoxM29 As ComboBox
    Friend WithEvents NumericUpDownM29 As NumericUpDown
    Friend WithEvents ComboBoxM30 As ComboBox
    Friend WithEvents NumericUpDownM30 As NumericUpDown
    Friend WithEvents TextBoxM11 As TextBox
    Friend WithEvents CheckBoxM11 As CheckBox
    Friend WithEvents ComboBoxM31 As ComboBox
    Friend WithEvents NumericUpDownM31 As NumericUpDown
    Friend WithEvents ComboBoxM32 As ComboBox
    Friend WithEvents NumericUpDownM32 As NumericUpDown
    Friend WithEvents ComboBoxM33 As ComboBox
    Friend WithEvents NumericUpDownM33 As NumericUpDown
    Friend WithEvents TextBoxM12 As TextBox
    Friend WithEvents CheckBoxM12 As CheckBox
    Friend WithEvents ComboBoxM34 As ComboBox
    Friend WithEvents NumericUpDownM34 As NumericUpDown
    Friend WithEvents ComboBoxM35 As ComboBox
    Friend WithEvents NumericUpDownM35 As NumericUpDown
    Friend WithEvents ComboBoxM36 As ComboBox
    Friend WithEvents NumericUpDownM36 As NumericUpDown
    Friend WithEvents TextBoxM13 As TextBox
    Friend WithEvents CheckBoxM13 As CheckBox
    Friend WithEvents ComboBoxM37 As ComboBox
    Friend WithEvents NumericUpDownM37 As NumericUpDown
    Friend WithEvents ComboBoxM38 As ComboBox
    Friend WithEvents NumericUpDownM38 As NumericUpDown
    Friend WithEvents ComboBoxM39 As ComboBox
    Friend WithEvents NumericUpDownM39 As NumericUpDown
    Friend WithEvents TextBoxM14 As TextBox
    Friend WithEvents CheckBoxM14 As CheckBox
    Friend WithEvents ComboBoxM40 As ComboBox
    Friend WithEvents NumericUpDownM40 As NumericUpDown
    Friend WithEvents ComboBoxM41 As ComboBox
    Friend WithEvents NumericUpDownM41 As NumericUpDown
    Friend WithEvents ComboBoxM42 As ComboBox
    Friend WithEvents NumericUpDownM42 As NumericUpDown
    Friend WithEvents TextBoxM15 As TextBox
    Friend WithEvents CheckBoxM15 As CheckBox
    Friend WithEvents ComboBoxM43 As ComboBox
    Friend WithEvents NumericUpDownM43 As NumericUpDown
    Friend WithEvents ComboBoxM44 As ComboBox
    Friend WithEvents NumericUpDownM44 As NumericUpDown
    Friend WithEvents ComboBoxM45 As ComboBox
    Friend WithEvents NumericUpDownM45 As NumericUpDown
    Friend WithEvents TextBoxM16 As TextBox
    Friend WithEvents CheckBoxM16 As CheckBox
    Friend WithEvents ComboBoxM46 As ComboBox
    Friend WithEvents NumericUpDownM46 As NumericUpDown
    Friend WithEvents ComboBoxM47 As ComboBox
    Friend WithEvents NumericUpDownM47 As NumericUpDown
    Friend WithEvents ComboBoxM48 As ComboBox
    Friend WithEvents NumericUpDownM48 As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents TextBox21 As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents TextBox22 As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents TextBox23 As TextBox
    Friend WithEvents TextBoxH1 As TextBox
    Friend WithEvents CheckBoxH1 As CheckBox
    Friend WithEvents ComboBoxH1 As ComboBox
    Friend WithEvents NumericUpDownH1 As NumericUpDown
    Friend WithEvents ComboBoxH2 As ComboBox
    Friend WithEvents NumericUpDownH2 As NumericUpDown
    Friend WithEvents ComboBoxH3 As ComboBox
    Friend WithEvents NumericUpDownH3 As NumericUpDown
    Friend WithEvents TextBoxH2 As TextBox
    Friend WithEvents CheckBoxH2 As CheckBox
    Friend WithEvents ComboBoxH4 As ComboBox
    Friend WithEvents NumericUpDownH4 As NumericUpDown
    Friend WithEvents ComboBoxH5 As ComboBox
    Friend WithEvents NumericUpDownH5 As NumericUpDown
    Friend WithEvents ComboBoxH6 As ComboBox
    Friend WithEvents NumericUpDownH6 As NumericUpDown
    Friend WithEvents TextBoxH3 As TextBox
    Friend WithEvents CheckBoxH3 As CheckBox
    Friend WithEvents ComboBoxH7 As ComboBox
    Friend WithEvents NumericUpDownH7 As NumericUpDown
    Friend WithEvents ComboBoxH8 As ComboBox
    Friend WithEvents NumericUpDownH8 As NumericUpDown
    Friend WithEvents ComboBoxH9 As ComboBox
    Friend WithEvents NumericUpDownH9 As NumericUpDown
    Friend WithEvents TextBoxH4 As TextBox
    Friend WithEvents CheckBoxH4 As CheckBox
    Friend WithEvents ComboBoxH10 As ComboBox
    Friend WithEvents NumericUpDownH10 As NumericUpDown
    Friend WithEvents ComboBoxH11 As ComboBox
    Friend WithEvents NumericUpDownH11 As NumericUpDown
    Friend WithEvents ComboBoxH12 As ComboBox
    Friend WithEvents NumericUpDownH12 As NumericUpDown
    Friend WithEvents TextBoxH5 As TextBox
    Friend WithEvents CheckBoxH5 As CheckBox
    Friend WithEvents ComboBoxH13 As ComboBox
    Friend WithEvents NumericUpDownH13 As NumericUpDown
    Friend WithEvents ComboBoxH14 As ComboBox
    Friend WithEvents NumericUpDownH14 As NumericUpDown
    Friend WithEvents ComboBoxH15 As ComboBox
    Friend WithEvents NumericUpDownH15 As NumericUpDown
    Friend WithEvents TextBoxH6 As TextBox
    Friend WithEvents CheckBoxH6 As CheckBox
    Friend WithEvents ComboBoxH16 As ComboBox
    Friend WithEvents NumericUpDownH16 As NumericUpDown
    Friend WithEvents ComboBoxH17 As ComboBox
    Friend WithEvents NumericUpDownH17 As NumericUpDown
    Friend WithEvents ComboBoxH18 As ComboBox
    Friend WithEvents NumericUpDownH18 As NumericUpDown
    Friend WithEvents OK_Button As Button
    Friend WithEvents Cancel_Button As Button
End Class
