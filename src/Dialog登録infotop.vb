Imports System.Text.RegularExpressions

Public Class Dialog登録infotop
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Static keeps the failed-key count across clicks on this dialog instance; only a wrong
        ' key adds to it.
        Static 鍵チェック回数 As Integer

        '空白チェック
        If TextBox1.Text = "" Or TextBox2.Text = "" Then
            MessageBox.Show("空白では登録できません。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        'メールアドレスチェック
        If Not Regex.IsMatch(TextBox2.Text, "^[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,4}$", RegexOptions.IgnoreCase) Then
            MessageBox.Show("メールアドレスが不正です。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        'メールアドレス一致チェック
        If TextBox2.Text <> MyTextBox1.Text Then
            MessageBox.Show("確認用メールアドレスが一致しません。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        '文字数チェック
        If System.Text.Encoding.GetEncoding("Shift_JIS").GetByteCount(TextBox1.Text) > 40 Then
            ' Shift_JIS stores kanji as two bytes, so twenty kanji already reach the 40-byte
            ' limit.
            MessageBox.Show("お名前の文字数が制限を越えました。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        'キーチェック
        If Microsoft.VisualBasic.Right(FormMain.MAKE_MD5(FormMain.Key + TextBox2.Text), 16) <> TextBox4.Text Then
            ' The key must equal the last 16 characters of FormMain.MAKE_MD5 of FormMain.Key
            ' followed by the entered address, so each address has its own key.
            MessageBox.Show("ライセンスキーが間違っています。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            鍵チェック回数 += 1
            ' On the third wrong key the whole process ends instead of leaving the dialog open.
            If 鍵チェック回数 >= 3 Then
                MessageBox.Show("ライセンスキーをお確かめの上再度ご登録お願いします。", "警告", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Environment.Exit(0)
            End If

        Else
            ' These values reach FormMain only after every check has passed.
            FormMain.UserName = TextBox1.Text
            FormMain.MailAddress = TextBox2.Text
            FormMain.LicenseKey = TextBox4.Text

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        ' Cancelling ends the whole process, not just this dialog.
        Environment.Exit(0)
    End Sub


End Class
