' Stand-in for the Okasan RSS program that the Excel add-in talks to: SetOkasanRSS only asks that a
' process named OkasanRSS2 runs. Mono names another process after its runtime's file, so it runs on a
' copy of the runtime named so, until it is stopped:
'   cp /usr/bin/mono-sgen OkasanRSS2 && ./OkasanRSS2 OkasanRSS2.exe &
Module OkasanRSS2
    Sub Main()
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
