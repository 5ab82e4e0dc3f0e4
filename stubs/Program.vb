' Stand-in for the outside servers BrisaLor calls: starts the web stand-in (country service,
' address pages, proxy list pages, proxy judge) and the HTTP proxies, all on loopback.
Public Module Program

    ''' <summary>
    ''' Usage: BrisaLorStubs.exe [base port]. The web stand-in listens on 127.0.0.1:port, the
    ''' proxies on 127.0.0.2:port+1 (transparent), 127.0.0.3:port+2 (anonymous) and
    ''' 127.0.0.4:port+3 (elite); 127.0.0.5:port+4 is listed but nothing listens there (dead).
    ''' </summary>
    Public Sub Main(ByVal args As String())
        Dim iPort As Integer = 18080
        If args.Length > 0 Then iPort = CInt(args(0))
        Dim oStubs As New StubServers(iPort)
        oStubs.Start()
        Console.WriteLine("BrisaLor stand-ins on 127.0.0.1:" & iPort & " and proxies on ports " & (iPort + 1) & " to " & (iPort + 4) & ". Ctrl+C ends.")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module

''' <summary>
''' The web stand-in and its three proxies, started together.
''' </summary>
Public Class StubServers
    Public ReadOnly Web As WebStandIn
    Public ReadOnly Proxies As New List(Of HttpProxyStandIn)

    Public Sub New(ByVal iPort As Integer)
        Proxies.Add(New HttpProxyStandIn("127.0.0.2", iPort + 1, ProxyKind.Transparent, 0))
        Proxies.Add(New HttpProxyStandIn("127.0.0.3", iPort + 2, ProxyKind.Anonymous, 1500))
        Proxies.Add(New HttpProxyStandIn("127.0.0.4", iPort + 3, ProxyKind.Elite, 3500))
        Dim lstListed As New List(Of String)
        For Each oProxy As HttpProxyStandIn In Proxies
            lstListed.Add(oProxy.Address & ":" & oProxy.Port)
        Next
        lstListed.Add("127.0.0.5:" & (iPort + 4))
        Web = New WebStandIn(iPort, lstListed)
    End Sub

    Public Sub Start()
        Web.Start()
        For Each oProxy As HttpProxyStandIn In Proxies
            oProxy.Start()
        Next
    End Sub
End Class
