' A stand-in for the document management service, not that service: it starts Server on a
' loopback prefix and runs until it is killed.
Module Program
    Sub Main(ByVal args() As String)
        Dim prefix As String = If(args.Length > 0, args(0), "http://127.0.0.1:8080/")
        Dim server As New Server()
        server.Start(prefix)
        Console.WriteLine(prefix)
        System.Threading.Thread.Sleep(System.Threading.Timeout.Infinite)
    End Sub
End Module
