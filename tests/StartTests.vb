' Job 1: the start and the licence registration.
Public Class StartTests

    ' Runs the program's start in a child process that answers the registration form with the tries.
    Friend Shared Function Start(ParamArray tries As String()) As (Code As Integer, Output As String())
        Dim info As New ProcessStartInfo("mono", """" & GetType(StartTests).Assembly.Location & """ " & String.Join(" ", tries.Select(Function(t) """" & t & """"))) With {
            .UseShellExecute = False, .RedirectStandardOutput = True}
        ' A first start: no settings stored yet.
        info.EnvironmentVariables("HOME") = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        Using child = Process.Start(info)
            Dim output = child.StandardOutput.ReadToEnd()
            Assert.True(child.WaitForExit(60000))
            Return (child.ExitCode, output.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries))
        End Using
    End Function

    <Fact>
    Public Sub RegistrationChecksEveryFieldAndThreeWrongKeysEndTheProgram()
        Dim run = Start("||||",
                        "山田太郎|yamada@example|yamada@example|x",
                        "山田太郎|yamada@example.jp|yamada@example.com|x",
                        New String("山"c, 21) & "|yamada@example.jp|yamada@example.jp|x",
                        "山田太郎|yamada@example.jp|yamada@example.jp|0123456789abcdef",
                        "山田太郎|yamada@example.jp|yamada@example.jp|fedcba9876543210",
                        "山田太郎|yamada@example.jp|yamada@example.jp|00000000000000000")
        Assert.Equal(0, run.Code)
        Assert.Equal({"空白では登録できません。", "メールアドレスが不正です。", "確認用メールアドレスが一致しません。",
                      "お名前の文字数が制限を越えました。", "ライセンスキーが間違っています。", "ライセンスキーが間違っています。",
                      "ライセンスキーが間違っています。", "ライセンスキーをお確かめの上再度ご登録お願いします。"}, run.Output)
    End Sub

    ' The start asks the time server of the NtpServer setting (its stand-in here) and reads the answer,
    ' which the program turns from UTC into Japan's time.
    <Fact>
    Public Sub TheTimeServerGivesTheDateAndTime()
        Using server = Launch("Ntp.exe")
            Try
                Dim main = Fresh()
                Dim time = Ui.Read(Function() main.DoSocketNTPTime(rakutenRSS.My.MySettings.Default.NtpServer))
                Assert.InRange(time, Date.UtcNow.AddHours(9).AddMinutes(-1), Date.UtcNow.AddHours(9).AddMinutes(1))
                ' A server that doesn't answer leaves this machine's clock.
                time = Ui.Read(Function() main.DoSocketNTPTime("127.0.0.2"))
                Assert.InRange(time, Date.Now.AddMinutes(-1), Date.Now.AddMinutes(1))
            Finally
                server.Kill()
            End Try
        End Using
    End Sub
End Class
