' The main window's partial form class. It declares the designer controls, the signal and alert
' settings, and Win32 window and IME imports, and its constructor sizes the shared per-stock
' tables. InitializeComponent runs first, then every table is allocated with upper bounds tied to
' MaxStocks, before any handler can touch them. Settings_SettingChanging refuses to change the
' saved client size while the window is minimized or maximized.
Partial Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The controls are declared WithEvents so that handler methods elsewhere in the class can
    ''' attach to them with Handles clauses.
    ''' </summary>
    Friend WithEvents バージョン情報ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 登録解除ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TextBoxTime As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ListView2 As ListView
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents Panel2 As Panel
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents 銘柄登録Button As Button
    Friend WithEvents 銘柄削除Button As Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents 削除 As ToolStripMenuItem
    Friend WithEvents 低値動きToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents コードをコピーToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents LabelNCng As Label
    Friend WithEvents LabelPercent As Label
    Friend WithEvents CSVToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents アラート設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents シグナル履歴ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Timer2 As Timer
    Friend WithEvents 自動ログイン設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents チャートButton As Button
    Friend WithEvents 個別シグナル履歴ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 銘柄情報ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 初期設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ポップアップ設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents クイック注文ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents 証券口座設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents リスト項目表示設定ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents データ取得設定ToolStripMenuItem As ToolStripMenuItem

    ' Signal settings that FormMain_Load reads and the popup settings dialog shows.
    Public MaTable() As MA
    ''' <summary>
    ''' Like MaTable, this gets indices 0 to 4 in New, so each table holds five MA entries.
    ''' </summary>
    Public MaZTable() As MA
    Public PriceType As Integer
    Public STCupEnable, STCdownEnable As Boolean
    Public STCupPercent, STCdownPercent, STCupChangeS, STCdownChangeS As Single
    Public MACDREVupEnable, MACDREVdownEnable, MACDupEnable, MACDdownEnable As Boolean
    Public MACDREVupChange, MACDREVdownChange, MACDupChange, MACDdownChange As Single
    Public RapidVolumeEnable As Boolean
    Public RapidVolumeTimes As Single
    Public StopHEnable, StopLEnable As Boolean
    Public StopH, StopL As Integer
    Public MA1Hon, MA5AHon, MA5BHon As Integer
    ''' <summary>
    ''' VolumeEnable, VolumeName and VolumeTimes are parallel arrays with indices 0 to 3, so one
    ''' index addresses the same volume condition in all three.
    ''' </summary>
    Public VolumeEnable() As Boolean
    Public VolumeName() As String
    Public VolumeTimes() As Single
    Public VolumeTimes1, VolumeTimes2, VolumeTimes3 As Single
    Public KehaiCondEnable, SKehaiCondEnable As Boolean
    Public KehaiCondU, KehaiCondD, SKehaiCondU, SKehaiCondD As Single
    Public YosenInsenEnable, MACDCondEnable As Boolean
    Public StarOnly As Boolean
    Public BaiBaiGaku As Integer
    Public GalvelinMode As Boolean
    Public MacAddress As String
    Public MainWidth, MainHeight As Integer
    Public nRSS As Integer
    Public OkasanRuning As Boolean
    Public Advice As Boolean
    ' The salt of the licence-key check.
    Public Key As String

    ''' <summary>
    ''' The A aliases are the ANSI entry points, so string arguments are marshalled as ANSI text.
    ''' </summary>
    Private Declare Function FindWindow Lib "user32.dll" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
    Private Declare Function FindWindowEx Lib "user32.dll" Alias "FindWindowExA" (ByVal hwndParent As Integer, ByVal hwndChildAfter As Integer, ByVal lpszClass As String, ByVal lpszWindow As String) As IntPtr
    ''' <summary>
    ''' With GW_HWNDNEXT this returns the next sibling window, which lets a caller step through
    ''' windows at the same level.
    ''' </summary>
    Private Declare Function GetWindow Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal uCmd As Integer) As IntPtr
    ''' <summary>
    ''' Combined with WM_CHAR, this queues one character to the target window and returns without
    ''' waiting for it to be processed.
    ''' </summary>
    Private Declare Function PostMessage Lib "user32.dll" Alias "PostMessageA" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' A context returned by ImmGetContext must be handed back through ImmReleaseContext on the
    ''' same window handle.
    ''' </summary>
    Private Declare Function ImmGetContext Lib "imm32.dll" (ByVal hWnd As IntPtr) As IntPtr
    Private Declare Function ImmSetOpenStatus Lib "imm32.dll" (ByVal hIMC As IntPtr, ByVal fOpen As Boolean) As Boolean
    Private Declare Function ImmReleaseContext Lib "imm32.dll" (ByVal hWnd As IntPtr, ByVal hIMC As IntPtr) As Boolean
    Private Declare Function ImmSetConversionStatus Lib "imm32.dll" (ByVal hIMC As IntPtr, ByVal fdwConversion As Integer, ByVal fdwSentence As Integer) As Boolean
    Private Const GW_HWNDNEXT As Integer = 2
    Private Const WM_CHAR As Integer = &H102
    ''' <summary>
    ''' The conversion mode flags combine with Or; for example, NATIVE Or KATAKANA Or FULLSHAPE
    ''' gives 1 + 2 + 8 = &amp;HB.
    ''' </summary>
    Private Const IME_CMODE_ALPHANUMERIC As Integer = &H0
    Private Const IME_CMODE_NATIVE As Integer = &H1
    Private Const IME_CMODE_KATAKANA As Integer = &H2
    Private Const IME_CMODE_FULLSHAPE As Integer = &H8
    Private Const IME_SMODE_NONE As Integer = &H0

    Public Sub New()
        InitializeComponent()
        ' Row 0 is the index future; stocks take rows 1 to MaxStocks - 1. A tick of Interval ms is one slot.
        ReDim Data(MaxStocks, 10000)
        ReDim Data2(MaxStocks)
        ReDim Data3(MaxStocks)
        ReDim Price1Legs(MaxStocks, 10000)
        ' This table has 1801 slots per stock, far fewer than the 10001 of Data.
        ReDim Price5Legs(MaxStocks, 1800)
        ReDim sort(MaxStocks)
        ' Indices 0 to 32 give 33 condition entries.
        ReDim CondTable(32)
        ReDim period(2)
        ReDim MaTable(4)
        ReDim MaZTable(4)
        ReDim VolumeEnable(3)
        ReDim VolumeName(3)
        ReDim VolumeTimes(3)
        list = New List(Of NDde.Client.DdeClient)
        md5 = New System.Security.Cryptography.MD5CryptoServiceProvider()
        ' The value is in milliseconds, so each time slot in Data is four seconds apart.
        Interval = 4000
        ' The lists start sorted by 値動き (score), the column RedrawList splits into buy and sell.
        SortClass = 10
        Product = "ATLAS-PU"
        Trial = False
        TechExec = True
        ' The URLs are read from application settings once, at construction.
        ServerURL = My.Settings.ServerURL
        ServerURLtry = My.Settings.ServerURLtry
        MANUAL = "ATLAS_manual.pdf"
    End Sub

    Private Sub Settings_SettingChanging(ByVal sender As Object, ByVal e As System.Configuration.SettingChangingEventArgs)
        ' Don't allow MyClientSize to be assigned...
        If Me.WindowState <> FormWindowState.Normal AndAlso (e.SettingName = "MyClientSize" Or e.SettingName = "MyClientSize") Then
            ' Cancelling leaves the setting's previous value in place.
            e.Cancel = True
        End If
    End Sub

End Class
