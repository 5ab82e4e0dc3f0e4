' Stand-in for the public HTTP proxies that BrisaLor finds and checks. Each one really relays a
' plain HTTP request to its target: a transparent one passes the client's address on, an
' anonymous one its own, an elite one nothing. A delay makes one slower than another.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Enum ProxyKind
    Transparent
    Anonymous
    Elite
End Enum

Public Class HttpProxyStandIn
    Public ReadOnly Address As String
    Public ReadOnly Port As Integer
    Private ReadOnly m_eKind As ProxyKind
    Private ReadOnly m_iDelay As Integer
    Private ReadOnly m_oListener As TcpListener

    Public Sub New(ByVal sAddress As String, ByVal iPort As Integer, ByVal eKind As ProxyKind, ByVal iDelayMs As Integer)
        Address = sAddress
        Port = iPort
        m_eKind = eKind
        m_iDelay = iDelayMs
        m_oListener = New TcpListener(IPAddress.Parse(sAddress), iPort)
    End Sub

    Public Sub Start()
        m_oListener.Start()
        Dim th As New Thread(AddressOf AcceptLoop)
        th.IsBackground = True
        th.Start()
    End Sub

    Private Sub AcceptLoop()
        While True
            Try
                Dim oClient As TcpClient = m_oListener.AcceptTcpClient()
                ThreadPool.QueueUserWorkItem(AddressOf Relay, oClient)
            Catch ex As Exception
                Exit While
            End Try
        End While
    End Sub

    Private Shared Function ReadLine(ByVal oStream As Stream) As String
        Dim sb As New StringBuilder()
        Dim b As Integer = oStream.ReadByte()
        While b >= 0 AndAlso b <> 10
            If b <> 13 Then sb.Append(ChrW(b))
            b = oStream.ReadByte()
        End While
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Reads the client's request ("GET http://host:port/path HTTP/1.1" and its headers), sends it
    ''' on from this proxy's own address with the headers its kind adds, and copies the answer back.
    ''' </summary>
    Private Sub Relay(ByVal objClient As Object)
        Dim oClient As TcpClient = CType(objClient, TcpClient)
        Try
            Using oClient
                Dim sClient As NetworkStream = oClient.GetStream()
                Dim sParts As String() = ReadLine(sClient).Split(" "c)
                Dim oTarget As New Uri(sParts(1))
                Dim lstHeaders As New List(Of String)
                Dim sHeader As String = ReadLine(sClient)
                While sHeader <> String.Empty
                    Dim sName As String = sHeader.Split(":"c)(0).Trim().ToLower()
                    If sName <> "proxy-connection" And sName <> "connection" Then lstHeaders.Add(sHeader)
                    sHeader = ReadLine(sClient)
                End While
                Dim sCaller As String = CType(oClient.Client.RemoteEndPoint, IPEndPoint).Address.ToString()
                Select Case m_eKind
                    Case ProxyKind.Transparent
                        lstHeaders.Add("X-Forwarded-For: " & sCaller)
                        lstHeaders.Add("Via: 1.1 " & Address)
                    Case ProxyKind.Anonymous
                        lstHeaders.Add("X-Forwarded-For: " & Address)
                        lstHeaders.Add("Via: 1.1 " & Address)
                End Select
                lstHeaders.Add("Connection: close")
                Thread.Sleep(m_iDelay)
                Using oServer As New TcpClient(New IPEndPoint(IPAddress.Parse(Address), 0))
                    oServer.Connect(oTarget.Host, oTarget.Port)
                    Dim sServer As NetworkStream = oServer.GetStream()
                    Dim abytReq As Byte() = Encoding.ASCII.GetBytes(sParts(0) & " " & oTarget.PathAndQuery & " " & sParts(2) & vbCrLf &
                                                                 String.Join(vbCrLf, lstHeaders.ToArray()) & vbCrLf & vbCrLf)
                    sServer.Write(abytReq, 0, abytReq.Length)
                    sServer.CopyTo(sClient)
                End Using
            End Using
        Catch ex As Exception
        End Try
    End Sub
End Class
