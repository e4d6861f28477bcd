' Holds the main form's menu handlers and the routine that saves the stock list to text files in a
' folder under My Documents. DeleteStocks writes three files from the Data2/Data3 arrays, indexed
' 1 to nStockMax: the codes flagged for deletion, the stocks still held, and a supervision list of
' marked or alarmed stocks. The low-movement menu item only sets delete flags, which take effect
' when DeleteStocks next writes the holdings file. Other handlers fill the settings dialog from
' form state, open the online manual once PageExist confirms the page answers with a body, or show
' the about and unregister dialogs.
Imports System.IO
Imports System.Net
Imports System.Windows.Forms
Imports System.Text
Imports NDde.Client


Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These flags are copied into the settings dialog, and each Fore flag picks one button of a
    ''' radio pair.
    ''' </summary>
    Public RegIPO As Boolean
    Public ForeHontai As Boolean
    Public ForePopup As Boolean
    Public ForeSignalHis As Boolean
    ''' <summary>
    ''' Appended to the manual base address to build the page opened by the manual menu item.
    ''' </summary>
    Private MANUAL As String


    ''' <summary>
    ''' Any exception ends the save silently, so files already rewritten stay written and the later
    ''' ones are not.
    ''' </summary>
    Public Sub DeleteStocks()

        Dim i As Integer
        Dim fileName As String
        Dim path As String

        path = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\ATLAS"

        Try
            fileName = path & "\DeleteList.txt"
            ' A missing folder means nothing is saved, because the folder is never created here.
            If Not Directory.Exists(path) Then Exit Sub
            ' One file number serves all three files, which works because each file is closed
            ' before the next is opened.
            Dim fp As Integer = FreeFile()
            FileOpen(fp, fileName, OpenMode.Output)

            For i = 1 To nStockMax
                If Data2(i).delete Then PrintLine(fp, (Data2(i).codeName))
            Next

            FileClose(fp)

            '持ち株情報を保存
            fileName = path & "\Allportfolio.txt"
            If File.Exists(fileName) Then
                Dim info As New System.IO.FileInfo(fileName)

                ' Only a non-empty file is backed up, so an empty save never replaces a useful
                ' backup, and the old .bak is deleted first because Rename fails when the target
                ' exists.
                If info.Length <> 0 Then
                    File.Delete(path & "\" & "Allportfolio.bak")
                    Rename(fileName, path & "\" & "Allportfolio.bak")
                End If
            End If

            FileOpen(fp, fileName, OpenMode.Output)

            For i = 1 To nStockMax
                If Not Data2(i).delete Then
                    ' Each kept stock becomes "topic ,name", with ",貸借" added when taishaku is
                    ' set.
                    If Data2(i).taishaku Then PrintLine(fp, (Data3(i).topic & " ," & Data2(i).name & ",貸借"))
                    If Not Data2(i).taishaku Then PrintLine(fp, (Data3(i).topic & " ," & Data2(i).name))
                End If
            Next

            FileClose(fp)

            '抑止銘柄情報を保存
            If (nStockMax = 0) Then Exit Sub
            ' With zero stocks the code exits before this point, leaving Supervision.txt untouched
            ' while the two files above have already been rewritten empty.
            fileName = path & "\Supervision.txt"
            FileOpen(fp, fileName, OpenMode.Output)

            For i = 1 To nStockMax
                ' A stock is written as code, chase, ALARMU, ALARMD when it is marked, or when
                ' Product matches that value and either alarm is nonzero.
                If (Data2(i).mark Or (Product = "ATLAS-PP" And (Data2(i).ALARMU <> 0 Or Data2(i).ALARMD <> 0))) Then PrintLine(fp, (Data2(i).code & "," & Data2(i).chase & "," & Data2(i).ALARMU & "," & Data2(i).ALARMD))
            Next

            FileClose(fp)

        Catch ex As Exception

        End Try

    End Sub

    Private Sub 初期設定ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 初期設定ToolStripMenuItem.Click

        With Dialog初期設定
            .CheckBox1.Checked = DoCheck
            .ComboBoxL.Text = PeriodL
            .ComboBoxM.Text = PeriodMin
            .ComboBoxS.Text = PeriodSec
            .CheckBox2.Checked = TaishakuON
            .CheckBox3.Checked = RegIPO
            .CheckBox4.Checked = SoundCheck
            If ForeHontai Then
                .RadioButton1.Checked = True
            Else
                .RadioButton2.Checked = True
            End If
            If ForePopup Then
                .RadioButton3.Checked = True
            Else
                .RadioButton4.Checked = True
            End If

            If ForeSignalHis Then
                .RadioButton5.Checked = True
            Else
                .RadioButton6.Checked = True
            End If

            .CheckBoxScore.Checked = ScoreLimitEnable
            ' Range and step are set before Value, and a ScoreLimit outside 0 to 80 would make
            ' NumericUpDown throw.
            .NumericUpDownScore.DecimalPlaces = 1
            .NumericUpDownScore.Maximum = 80
            .NumericUpDownScore.Minimum = 0
            .NumericUpDownScore.Value = ScoreLimit
            .NumericUpDownScore.Increment = 0.5

        End With

        Dialog初期設定.Show()

    End Sub

    Private Sub 低値動きToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 低値動きToolStripMenuItem.Click
        Dim i As Integer, j As Integer, n As Integer
        Dim nDelete As Integer

        If time < 100 Then
            MsgBox("起動直後は削除できません。")
            Exit Sub
        End If

        ' The list is re-sorted before candidates are read from the end of the sort array.
        SortClass = 10
        RedrawList()

        '５％カット
        n = Math.Ceiling(nStockMax * 0.05)
        nDelete = 0

        ' Up to 20 extra entries, and never more than the stocks held, are scanned so that skipped
        ' stocks (marked, moving, scoring or already deleted) can be passed over.
        For j = 1 To Math.Min(n + 20, nStockMax)
            ' j = 1 takes the last sorted entry, then the scan moves toward the front.
            i = sort(nStockMax + 1 - j).stock
            If Not Data2(i).mark And Math.Abs(Data2(i).changeL) < 1.5 And Data2(i).score < 0.5 And Not Data2(i).delete Then
                Data2(i).delete = True
                nDelete = nDelete + 1
                If nDelete >= n Then Exit For
            End If
        Next

        ' The count can be below n when too few stocks in the scanned range meet all four
        ' conditions.
        MsgBox(nDelete & "件削除しました。")
    End Sub

    Private Sub 操作説明書ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 操作説明書ToolStripMenuItem.Click

        Dim url As String

        url = "http://www.dalsario.co.jp/file/" & MANUAL

        If PageExist(url) Then

            System.Diagnostics.Process.Start(url)

        Else

            System.Windows.Forms.MessageBox.Show("マニュアルが見つかりませんでした。", "確認",
                                                System.Windows.Forms.MessageBoxButtons.OK,
                                                System.Windows.Forms.MessageBoxIcon.Exclamation)

        End If

    End Sub

    ''' <summary>
    ''' Returns True only when a GET request returns a non-empty body, and any exception, including
    ''' an HTTP error status thrown by GetResponse, gives False.
    ''' </summary>
    Private Function PageExist(ByVal url As String) As Boolean

        Dim enc As Encoding = Encoding.UTF8
        Dim html As String = ""

        'WebRequestの作成
        Dim hwReq As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)

        Try
            'サーバーからの応答を受信してHTMLページを取得
            Dim st As Stream = hwReq.GetResponse().GetResponseStream()
            Dim sr As New StreamReader(st, enc)

            html = sr.ReadToEnd()

            'Responseを閉じる
            sr.Close()
            st.Close()

            If html = "" Then
                Return (False)
            Else
                Return (True)
            End If

        Catch ex As Exception

            Return (False)

        End Try

    End Function

    Private Sub バージョン情報ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報ToolStripMenuItem.Click
        ' Shown modally, unlike the settings and unregister dialogs, which open without blocking
        ' the form.
        AboutBox1.ShowDialog()
    End Sub

    Private Sub 登録解除ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 登録解除ToolStripMenuItem.Click
        Dialog登録解除.Show()
    End Sub

    Private Sub 終了ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了ToolStripMenuItem.Click
        Me.Close()
    End Sub

End Class
