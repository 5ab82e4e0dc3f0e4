' Stand-in for the web servers BrisaLor asks: the country service, the pages that tell a visitor
' its address and country, web pages listing ip:port proxies (the sources), and the proxy judge.
' Every answer is built from the request it gets.
Imports System.Net
Imports System.Text
Imports System.Threading

Public Class WebStandIn
    Private ReadOnly m_oListener As New HttpListener()
    Private ReadOnly m_lstProxies As List(Of String)
    Private m_thLoop As Thread
    ' When False the country service answers 503, so callers try their next source.
    Public CountryServiceUp As Boolean = True

    ''' <param name="lstProxies">The ip:port entries the source pages list.</param>
    Public Sub New(ByVal iPort As Integer, ByVal lstProxies As List(Of String))
        m_lstProxies = lstProxies
        m_oListener.Prefixes.Add("http://127.0.0.1:" & iPort & "/")
    End Sub

    Public Sub Start()
        m_oListener.Start()
        m_thLoop = New Thread(AddressOf AcceptLoop)
        m_thLoop.IsBackground = True
        m_thLoop.Start()
    End Sub

    Private Sub AcceptLoop()
        While m_oListener.IsListening
            Try
                Dim oContext As HttpListenerContext = m_oListener.GetContext()
                ThreadPool.QueueUserWorkItem(AddressOf Answer, oContext)
            Catch ex As Exception
                Exit While
            End Try
        End While
    End Sub

    ''' <summary>
    ''' A country for an address: loopback and private networks get their own names.
    ''' </summary>
    Public Shared Function CountryOf(ByVal sAddress As String) As String
        If sAddress.StartsWith("127.") Then Return "Localnet"
        If sAddress.StartsWith("10.") Or sAddress.StartsWith("192.168.") Then Return "Privatenet"
        Return "Unknown"
    End Function

    Private Sub Answer(ByVal objContext As Object)
        Dim oContext As HttpListenerContext = CType(objContext, HttpListenerContext)
        Dim oReq As HttpListenerRequest = oContext.Request
        Dim sCaller As String = oReq.RemoteEndPoint.Address.ToString()
        Dim sPath As String = oReq.Url.AbsolutePath.ToLower()
        Dim iStatus As Integer = 200
        Dim sBody As String
        Select Case True
            Case sPath = "/country"
                If CountryServiceUp Then
                    sBody = String.Join(",", New String() {"'" & sCaller & "'", "'" & Dns.GetHostName() & "'", "'" & CountryOf(sCaller).Substring(0, 2).ToUpper() & "'",
                                                            "'none'", "'none'", "'" & CountryOf(sCaller) & "'", "'BrisaLor stand-in'"})
                Else
                    iStatus = 503
                    sBody = "service down"
                End If
            Case sPath.StartsWith("/address")
                sBody = "<html><body><p>Your address is " & sCaller & ".</p><p>Your country is " & CountryOf(sCaller) & " .</p></body></html>"
            Case sPath.StartsWith("/sources/")
                sBody = SourcePage(sPath.Substring("/sources/".Length))
                If sBody Is Nothing Then
                    iStatus = 404
                    sBody = "not found"
                End If
            Case sPath = "/judge"
                ' Seven parts: the headers that show a proxy, the Connection header, and the caller.
                sBody = String.Join("|", New String() {oReq.Headers("X-Forwarded-For"), oReq.Headers("Via"), oReq.Headers("Client-IP"),
                                                       oReq.Headers("Forwarded"), oReq.Headers("X-Real-IP"), oReq.Headers("Connection"), sCaller})
            Case Else
                sBody = "<html><body><p>BrisaLor stand-in: " & sPath & "</p></body></html>"
        End Select
        Dim abyt As Byte() = Encoding.UTF8.GetBytes(sBody)
        Try
            oContext.Response.StatusCode = iStatus
            oContext.Response.ContentType = "text/html; charset=utf-8"
            oContext.Response.ContentLength64 = abyt.Length
            oContext.Response.OutputStream.Write(abyt, 0, abyt.Length)
            oContext.Response.Close()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The source pages: list1 lists the first two proxies and links to its second page, which
    ''' lists the third, and to list2, which lists the last one. Other names are not found.
    ''' </summary>
    Private Function SourcePage(ByVal sName As String) As String
        Dim sList As String
        Dim sLink As String = String.Empty
        Select Case sName
            Case "list1.onion"
                sList = m_lstProxies(0) & vbLf & m_lstProxies(1)
                sLink = "<a href=""list1-2.onion"">page 2</a> <a href=""list2.onion"">more</a>"
            Case "list1-2.onion"
                sList = m_lstProxies(2)
            Case "list2.onion"
                sList = m_lstProxies(3)
            Case Else
                Return Nothing
        End Select
        Return "<html><body><h1>Free proxies</h1>" & vbLf & "<pre>" & vbLf & sList & vbLf & "</pre>" & vbLf & sLink & vbLf & "</body></html>"
    End Function
End Class
