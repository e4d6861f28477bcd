' The world a test runs the program in: a fresh FormMain default instance, a DDE server file that
' stands for the broker's RSS quote server, and the program's folder in My Documents.
Friend Module World
    Public ReadOnly Atlas As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "ATLAS")
    Private serverFile As String

    ' Starts the test with a new FormMain; its fields are set as the start leaves them outside the
    ' trading session's opening (no web pages asked).
    Public Function Fresh() As FormMain
        Directory.CreateDirectory(Atlas)
        For Each name In {"Allportfolio.txt", "Supervision.txt", "DeleteList.txt"}
            File.Delete(Path.Combine(Atlas, name))
        Next
        Return Ui.Read(Function()
                           Ui.Forms.FormMain = Nothing
                           Ui.Forms.Dialogシグナル履歴 = Nothing
                           Ui.Forms.Dialogポップアップ = Nothing
                           Dim main = Ui.Forms.FormMain
                           Dim handle = main.Handle
                           main.TechExec = False
                           main.NowTime = "10:00:00"
                           Return main
                       End Function)
    End Function

    ' Plays the RSS quote server: each line is topic|item|value.
    Public Sub Serve(ParamArray values As String())
        Dim folder = Path.Combine(Path.GetTempPath(), "rss-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        serverFile = Path.Combine(folder, "RSS.txt")
        Environment.SetEnvironmentVariable("DDE_SERVER_DIR", folder)
        WriteServer(values)
    End Sub

    Public Sub WriteServer(ParamArray values As String())
        File.WriteAllLines(serverFile, values.Select(Function(v) v.Replace("|", vbTab)))
    End Sub

    ' Starts a stand-in (mono <arguments>) and waits for the line that says it listens.
    Public Function Launch(arguments As String) As Process
        Dim server = Process.Start(New ProcessStartInfo("mono", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        server.StandardOutput.ReadLine()
        Return server
    End Function

    ' Starts the web stand-in on a free loopback port, with daily prices for the codes given
    ' (code|date,open,high,low,close,volume;...) or the IPO listings (ipo|code,listing date;...),
    ' and points the program's settings at it.
    Public Function StartSites(ParamArray prices As String()) As Process
        Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        For Each stock In prices
            File.WriteAllLines(Path.Combine(folder, stock.Split("|"c)(0) & ".csv"), stock.Split("|"c)(1).Split(";"c))
        Next
        Dim probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, Net.IPEndPoint).Port
        probe.Stop()
        Dim server = Launch($"Sites.exe {port} ""{folder}""")
        Dim address = $"http://127.0.0.1:{port}"
        rakutenRSS.My.MySettings.Default("FinanceSite") = address
        rakutenRSS.My.MySettings.Default("IpoSite") = address
        rakutenRSS.My.MySettings.Default("ServerURL") = address & "/license"
        rakutenRSS.My.MySettings.Default("ServerURLtry") = address & "/trial"
        Return server
    End Function

    ' Starts the mail stand-in with the certificate that .ci/run makes and trusts (SMTP_CERTIFICATE);
    ' Mails reads what it received.
    Private mailFolder As String

    Public Function StartSmtp() As Process
        mailFolder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))).FullName
        Return Launch($"Smtp.exe ""{mailFolder}"" ""{Environment.GetEnvironmentVariable("SMTP_CERTIFICATE")}""")
    End Function

    Public Function Mails() As MimeKit.MimeMessage()
        Return Directory.GetFiles(mailFolder).OrderBy(Function(f) f).Select(Function(f) MimeKit.MimeMessage.Load(f)).ToArray()
    End Function

    ' A watch list file as the program writes it, in the system's code page.
    Public Function Portfolio(ParamArray lines As String()) As String
        Dim file = Path.Combine(Atlas, "Allportfolio.txt")
        IO.File.WriteAllLines(file, lines)
        Return file
    End Function
End Module
