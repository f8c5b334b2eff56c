' Stand-in for ObvaRel's web service, started as a program: mono ServeurWeb.exe PORT [FILE]
' listens on 127.0.0.1:PORT until it is stopped. FILE keeps the registered site addresses of
' secure_json.php from one start to the next.
Module Programme

    Sub Main(args As String())
        Dim serveur As New Serveur(CInt(args(0)), If(args.Length > 1, args(1), Nothing))
        Console.WriteLine("ServeurWeb : http://127.0.0.1:" & args(0) & "/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module
