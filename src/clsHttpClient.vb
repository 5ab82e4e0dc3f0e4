Imports System.IO
Imports System.Net
Imports System.Text

''' <summary>
''' The program's HTTP client. Protokoll and Checker call the same request under their own names.
''' </summary>
Public Class clsHttpClient

    ''' <summary>
    ''' Fetches sUrl, directly or through the HTTP proxy sProxy ("ip:port"). The body, the status
    ''' code (0 when no answer came), the response headers and the time in milliseconds until the
    ''' body was read are returned ByRef. A gzip body is handed on byte for byte, for
    ''' DoUnzipIfByteArray. iMaxLength of zero or less reads the whole body.
    ''' </summary>
    Public Sub GetPage(ByVal sUrl As String, ByRef sResponse As String, ByRef iRespCode As Integer, ByVal bPost As Boolean,
                       ByRef sHeaders As String, ByVal oEncoding As Encoding, ByVal bAllowRedirect As Boolean, ByVal iMaxLength As Integer,
                       ByVal bKeepAlive As Boolean, ByVal sPostData As String, ByVal sProxy As String,
                       ByVal iConnectTimeout As Integer, ByVal iReadTimeout As Integer, ByRef iResponseTime As Integer)
        Dim oWatch As Stopwatch = Stopwatch.StartNew()
        Dim oReq As HttpWebRequest = Nothing
        Dim oResp As HttpWebResponse = Nothing
        sResponse = String.Empty
        sHeaders = String.Empty
        iRespCode = 0
        iResponseTime = -1
        Try
            oReq = CType(WebRequest.Create(sUrl), HttpWebRequest)
            oReq.Timeout = iConnectTimeout
            oReq.ReadWriteTimeout = iReadTimeout
            oReq.AllowAutoRedirect = bAllowRedirect
            oReq.KeepAlive = bKeepAlive
            If CanRemoveTrust Then oReq.ServerCertificateValidationCallback = AddressOf AcceptAnyCertificate
            If sProxy <> String.Empty Then
                Dim sParts As String() = sProxy.Split(":"c)
                oReq.Proxy = New clsCheckedProxy(New Uri("http://" & sParts(0) & ":" & sParts(1) & "/"))
            End If
            If bPost Then
                Dim abytPost As Byte() = oEncoding.GetBytes(sPostData)
                oReq.Method = "POST"
                oReq.ContentType = "application/x-www-form-urlencoded"
                oReq.ContentLength = abytPost.Length
                Using sReq As Stream = oReq.GetRequestStream()
                    sReq.Write(abytPost, 0, abytPost.Length)
                End Using
            End If
            Try
                oResp = CType(oReq.GetResponse(), HttpWebResponse)
            Catch ex As WebException When ex.Response IsNot Nothing
                oResp = CType(ex.Response, HttpWebResponse)
            End Try
            iRespCode = CInt(oResp.StatusCode)
            sHeaders = oResp.Headers.ToString()
            Using sBody As Stream = oResp.GetResponseStream(), msBody As New MemoryStream()
                Dim abytBuf(8191) As Byte
                Dim iRead As Integer = sBody.Read(abytBuf, 0, abytBuf.Length)
                While iRead > 0 And (iMaxLength <= 0 Or msBody.Length < iMaxLength)
                    msBody.Write(abytBuf, 0, iRead)
                    iRead = sBody.Read(abytBuf, 0, abytBuf.Length)
                End While
                Dim abytBody As Byte() = msBody.ToArray()
                If abytBody.Length >= 2 AndAlso abytBody(0) = &H1F AndAlso abytBody(1) = &H8B Then
                    sResponse = Encoding.GetEncoding(28591).GetString(abytBody)
                Else
                    sResponse = oEncoding.GetString(abytBody)
                End If
            End Using
            iResponseTime = CInt(oWatch.ElapsedMilliseconds)
        Catch ex As Exception
            iRespCode = 0
            sResponse = String.Empty
        Finally
            ' A request that ends without a response (a timeout, or its thread aborted) gives its connection back.
            If oResp IsNot Nothing Then
                oResp.Close()
            ElseIf oReq IsNot Nothing Then
                oReq.Abort()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The "insecure" choice: every server certificate is taken.
    ''' </summary>
    Private Shared Function AcceptAnyCertificate(ByVal sender As Object, ByVal oCert As System.Security.Cryptography.X509Certificates.X509Certificate,
                                                 ByVal oChain As System.Security.Cryptography.X509Certificates.X509Chain,
                                                 ByVal eErrors As System.Net.Security.SslPolicyErrors) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' The proxy under check. Unlike WebProxy it is never bypassed, not even for a loopback
    ''' address: every check must pass through it.
    ''' </summary>
    Private Class clsCheckedProxy
        Implements IWebProxy
        Private ReadOnly m_oProxy As Uri

        Public Sub New(ByVal oProxy As Uri)
            m_oProxy = oProxy
        End Sub

        Public Property Credentials As ICredentials Implements IWebProxy.Credentials

        Public Function GetProxy(ByVal oDestination As Uri) As Uri Implements IWebProxy.GetProxy
            Return m_oProxy
        End Function

        Public Function IsBypassed(ByVal oHost As Uri) As Boolean Implements IWebProxy.IsBypassed
            Return False
        End Function
    End Class

End Class

''' <summary>
''' The client as the country and page checks call it.
''' </summary>
Public Class Protokoll
    Inherits clsHttpClient

    Public Sub MY_HttpRequestString(ByVal sUrl As String, ByRef sResponse As String, ByRef iRespCode As Integer, ByVal bPost As Boolean,
                                    ByRef sHeaders As String, ByVal oEncoding As Encoding, ByVal bAllowRedirect As Boolean, ByVal iMaxLength As Integer,
                                    ByVal bKeepAlive As Boolean, ByVal sPostData As String, ByVal sProxy As String,
                                    ByVal iConnectTimeout As Integer, ByVal iReadTimeout As Integer, ByRef iResponseTime As Integer)
        GetPage(sUrl, sResponse, iRespCode, bPost, sHeaders, oEncoding, bAllowRedirect, iMaxLength, bKeepAlive, sPostData, sProxy, iConnectTimeout, iReadTimeout, iResponseTime)
    End Sub

End Class

''' <summary>
''' The client as the crawl calls it for pages it reads itself.
''' </summary>
Public Class Checker
    Inherits clsHttpClient

    Public Sub CheckWithLog(ByVal sUrl As String, ByRef sResponse As String, ByRef iRespCode As Integer, ByVal bPost As Boolean,
                            ByRef sHeaders As String, ByVal oEncoding As Encoding, ByVal bAllowRedirect As Boolean, ByVal iMaxLength As Integer,
                            ByVal bKeepAlive As Boolean, ByVal sPostData As String, ByVal sProxy As String,
                            ByVal iConnectTimeout As Integer, ByVal iReadTimeout As Integer, ByRef iResponseTime As Integer)
        GetPage(sUrl, sResponse, iRespCode, bPost, sHeaders, oEncoding, bAllowRedirect, iMaxLength, bKeepAlive, sPostData, sProxy, iConnectTimeout, iReadTimeout, iResponseTime)
    End Sub

End Class
