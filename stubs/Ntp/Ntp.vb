' Stand-in for the time server that the start asks (DoSocketNTPTime): an NTP server on this machine's
' loopback, UDP port 123 (the port the code names; binding it needs root). Each request gets a
' 48-byte reply whose receive and transmit timestamps are this machine's clock.
' Usage: mono Ntp.exe
Module Ntp
    Sub Main()
        Dim server As New UdpClient(New IPEndPoint(IPAddress.Loopback, 123))
        Console.WriteLine("listening on udp 127.0.0.1:123")
        Do
            Dim client As IPEndPoint = Nothing
            Dim request = server.Receive(client)
            If request.Length < 48 Then Continue Do
            Dim reply(47) As Byte
            ' The request's version, mode 4 (server), stratum 1.
            reply(0) = CByte((request(0) And &H38) Or 4)
            reply(1) = 1
            ' Originate: the request's transmit timestamp.
            Array.Copy(request, 40, reply, 24, 8)
            Dim clock = Stamp(Date.UtcNow)
            Array.Copy(clock, 0, reply, 32, 8)
            Array.Copy(clock, 0, reply, 40, 8)
            server.Send(reply, reply.Length, client)
        Loop
    End Sub

    ' Seconds since 1900-01-01 UTC, then the fraction of a second, both big-endian.
    Private Function Stamp(time As Date) As Byte()
        Dim ticks = (time - New Date(1900, 1, 1, 0, 0, 0, DateTimeKind.Utc)).Ticks
        Dim seconds = CUInt(ticks \ TimeSpan.TicksPerSecond)
        Dim fraction = CUInt((ticks Mod TimeSpan.TicksPerSecond) * 4294967296L \ TimeSpan.TicksPerSecond)
        Dim bytes = BitConverter.GetBytes(seconds).Reverse().Concat(BitConverter.GetBytes(fraction).Reverse())
        Return bytes.ToArray()
    End Function
End Module
