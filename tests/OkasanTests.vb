Imports System.Reflection

' Job 29: one-minute closes from the Okasan RSS through Excel (their stand-ins).
Public Class OkasanTests

    ''' <summary>
    ''' SetOkasanRSS is private, so it is invoked by reflection inside Ui.Run, which returns the
    ''' message-box texts it raised.
    ''' </summary>
    Private Shared Function SetOkasanRSS(main As FormMain) As List(Of String)
        Return Ui.Run(Sub() GetType(FormMain).GetMethod("SetOkasanRSS", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(main, Nothing))
    End Function

    ' Mono names another process after its runtime's file: OkasanRSS2 runs on a copy named so.
    Private Shared Function StartOkasanRSS2() As Process
        ' A new GUID folder for each start keeps File.Copy from meeting a copy left by an earlier
        ' start.
        Dim runtime = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"), "OkasanRSS2")
        Directory.CreateDirectory(Path.GetDirectoryName(runtime))
        File.Copy("/usr/bin/mono-sgen", runtime)
        Return Process.Start(New ProcessStartInfo(runtime, "OkasanRSS2.exe") With {.UseShellExecute = False})
    End Function

    <Fact>
    Public Sub SixHundredClosesAStockReachPrice1Legs()
        Dim main = Fresh()
        Dim candles = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        ' The folder is passed through OKASAN_RSS_DIR; each file holds one code's closes, one per
        ' line.
        Environment.SetEnvironmentVariable("OKASAN_RSS_DIR", candles)
        File.WriteAllLines(Path.Combine(candles, "7203.txt"), Enumerable.Range(0, 600).Select(Function(i) CStr(2510 - i)))
        File.WriteAllLines(Path.Combine(candles, "6758.txt"), Enumerable.Range(0, 650).Select(Function(i) CStr(13000 + i)))
        ' A stock listed today has closes for part of the 600 minutes only.
        File.WriteAllLines(Path.Combine(candles, "9984.txt"), Enumerable.Range(0, 300).Select(Function(i) CStr(9000 + i)))
        File.WriteAllText(Path.Combine(Atlas, "RSS.xlsm"), "")
        Dim list = Portfolio("7203.T ,トヨタ自動車", "9984.T ,ソフトバンク", "6758.T ,ソニー")
        Using okasan = StartOkasanRSS2()
            Try
                Ui.Run(Sub()
                           main.nStockMax = main.Read_Portfolio(list)
                           main.Data2(2).ipo = True
                           main.GetOKASAN = True
                       End Sub)
                Assert.Empty(SetOkasanRSS(main))
            Finally
                okasan.Kill()
            End Try
        End Using
        Dim legs = CType(GetType(FormMain).GetField("Price1Legs", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main), Integer(,))
        ' Fifteen slots a minute: minute 0 fills slots 1 to 15 with 2510, minute 1 starts at slot
        ' 16 with 2509, and the 600th minute, 2510 − 599 = 1911, ends at slot 9000. Slot 0 holds
        ' the count of 600.
        Assert.Equal({600, 2510, 2510, 2509, 1911}, {legs(1, 0), legs(1, 1), legs(1, 15), legs(1, 16), legs(1, 9000)})
        ' 9984's 300 closes end at slot 4500 (300 × 15) with 9000 + 299, yet its count is still
        ' 600.
        Assert.Equal({600, 9299}, {legs(2, 0), legs(2, 4500)})
        ' Of 6758's 650 closes only the first 600 are used, so slot 9000 holds 13000 + 599.
        Assert.Equal({600, 13000, 13599}, {legs(3, 0), legs(3, 15), legs(3, 9000)})
        Assert.False(File.Exists(Path.Combine(Atlas, "RSS.csv")))

        File.Delete(Path.Combine(Atlas, "RSS.xlsm"))
        Using okasan = StartOkasanRSS2()
            Try
                ' Without RSS.xlsm the call reports the missing file as its only message.
                Assert.Equal({"RSS.xlsmファイルがありません。"}, SetOkasanRSS(main))
            Finally
                okasan.Kill()
            End Try
        End Using
    End Sub
End Class
