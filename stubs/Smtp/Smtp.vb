' Stand-in for the mail server that the program sends through (sendmail, SignalMail, SignalMail2): an
' SMTP server on this machine's loopback, port 587 (the port the code names; binding it needs root).
' It offers STARTTLS with the certificate given (PKCS#12 without a password) and takes any login, since
' the credentials in the code are placeholders. Each message it receives is written, as received, to a
' file of its own in the mail folder.
' Usage: mono Smtp.exe <mail folder> <certificate.pfx>
Module Smtp
    Private received As Integer

    Sub Main(args As String())
        Dim certificate As New X509Certificate2(args(1), "")
        Dim listener As New TcpListener(IPAddress.Loopback, 587)
        listener.Start()
        Console.WriteLine("listening on 127.0.0.1:587")
        Do
            Using client = listener.AcceptTcpClient()
                Try
                    Converse(client.GetStream(), args(0), certificate)
                Catch ex As Exception
                    ' A conversation that breaks off ends alone; the server goes on.
                    Console.WriteLine(ex.Message)
                End Try
            End Using
        Loop
    End Sub

    Private Sub Converse(network As Stream, folder As String, certificate As X509Certificate2)
        Dim stream = network
        Dim reader As New StreamReader(stream, Encoding.UTF8)
        Dim reply = Sub(text As String)
                        Dim bytes = Encoding.UTF8.GetBytes(text & vbCrLf)
                        stream.Write(bytes, 0, bytes.Length)
                        stream.Flush()
                    End Sub
        reply("220 localhost ESMTP")
        Do
            Dim line = reader.ReadLine()
            If line Is Nothing Then Return
            Dim words = line.Split(" "c)
            Select Case words(0).ToUpperInvariant()
                Case "EHLO"
                    reply("250-localhost" & vbCrLf & "250-STARTTLS" & vbCrLf & "250 AUTH LOGIN PLAIN")
                Case "HELO", "MAIL", "RCPT", "RSET", "NOOP"
                    reply("250 OK")
                Case "STARTTLS"
                    reply("220 ready to start TLS")
                    Dim tls As New SslStream(network)
                    tls.AuthenticateAsServer(certificate)
                    stream = tls
                    reader = New StreamReader(tls, Encoding.UTF8)
                Case "AUTH"
                    ' LOGIN asks for the name and the password; PLAIN takes both on the line or after it.
                    If words(1).ToUpperInvariant() = "LOGIN" Then
                        reply("334 VXNlcm5hbWU6")
                        reader.ReadLine()
                        reply("334 UGFzc3dvcmQ6")
                        reader.ReadLine()
                    ElseIf words.Length = 2 Then
                        reply("334 ")
                        reader.ReadLine()
                    End If
                    reply("235 authenticated")
                Case "DATA"
                    reply("354 end with <CRLF>.<CRLF>")
                    Dim message As New StringBuilder()
                    line = reader.ReadLine()
                    Do Until line = "."
                        ' A line that starts with a dot came with one more.
                        message.Append(If(line.StartsWith("."), line.Substring(1), line)).Append(vbCrLf)
                        line = reader.ReadLine()
                    Loop
                    received += 1
                    File.WriteAllText(Path.Combine(folder, Date.Now.ToString("yyyyMMddHHmmssfff") & "-" & received & ".eml"), message.ToString())
                    reply("250 queued")
                Case "QUIT"
                    reply("221 bye")
                    Return
                Case Else
                    reply("502 not implemented")
            End Select
        Loop
    End Sub
End Module
