Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

''' <summary>
''' A proxy waiting for, or done with, the judge check.
''' </summary>
Public Class clsProxy
    Public strIP As String = String.Empty
    Public strPort As String = String.Empty
    Public typState As ProxyCheckState = ProxyCheckState.WaitForChecking
    Public strResponse As String = String.Empty
    Public intResponseTime As Integer = -1
    Public typAnonymity As ProxyAnonymity = ProxyAnonymity.Unknown
    Public typHeaderState As ProxyHeaderState = ProxyHeaderState.Unparsed
    Public typSpeed As ProxySpeed
End Class

''' <summary>
''' One entry of the sort-by list.
''' </summary>
Public Class clsFind
    Public strSortByValue As String = String.Empty
    Public strSortByName As String = String.Empty
    Public strListDisplay As String = String.Empty
End Class

''' <summary>
''' A source page to crawl: ProxyHide names the source row it belongs to, ProxyHideStr its host.
''' </summary>
Public Class ClientInfo
    Public ProxyHide As String = String.Empty
    Public ProxyHideStr As String = String.Empty
    Public ProxyUrl As String = String.Empty
    Public CheckStatus As CHECK_STATUS = CHECK_STATUS.Unprocessed
    Public RadifyLevel As Integer = 0
    Public FoundCount As Integer = 0
    Public LineInfo As Integer = 0

    ''' <summary>
    ''' Adds to lstPages every page that the body links to and whose address holds sFilter,
    ''' resolved against this page's address; pages already listed are not added again.
    ''' </summary>
    Public Sub ExecuteRadifyDetail(ByVal sBody As String, ByVal sFilter As String, ByVal lstPages As ArrayList)
        Dim sLink As String
        For Each mLink As Match In Regex.Matches(sBody, "href\s*=\s*[""']([^""'#]+)[""']", RegexOptions.IgnoreCase)
            Try
                sLink = New Uri(New Uri(ProxyUrl), mLink.Groups(1).Value).ToString()
            Catch ex As Exception
                Continue For
            End Try
            If sLink.IndexOf(sFilter) >= 0 AndAlso sLink <> ProxyUrl AndAlso Not lstPages.Contains(sLink) Then
                lstPages.Add(sLink)
            End If
        Next
    End Sub
End Class

''' <summary>
''' A proxy found on a source page; its row in the found list shows it.
''' </summary>
Public Class NewProxy
    Public IPAdress As String = String.Empty
    Public Port As String = String.Empty
    Public ProxyHost As String = String.Empty
    Public ProxyCountry As String = String.Empty
    Public ClientProxy As String = String.Empty
    Public ProxyMode As VPN_MODE = VPN_MODE.Unknown
    Public ProxyStatus As PROXY_CHECK_STATUS = PROXY_CHECK_STATUS.WaitForChecking
    Public ResponseTime As Integer = 0
    Public ResultInfo As String = String.Empty
End Class

''' <summary>
''' A checked, alive proxy as saving and copying read it.
''' </summary>
Public Class Proxy
    Public sProxy As String = String.Empty
    Public sCountry As String = String.Empty
    Public eType As PROXY_TYPE
    Public eSpeed As PROXY_SPEED
End Class

''' <summary>
''' A proxy of a loaded proxy list file.
''' </summary>
Public Class FreeNet_Translator
    Public proxy_ip As String = String.Empty
    Public proxy_port As String = String.Empty
    Public proxy_username As String = String.Empty
    Public proxy_userpassword As String = String.Empty
    Public proxy_status As PxySts
    Public proxy_type As PxyPt
End Class

Public Class ProxyConnection
End Class

''' <summary>
''' The WM_COPYDATA record a helper sends: its code (dwData), the text's length and the text.
''' </summary>
<StructLayout(LayoutKind.Sequential)> _
Public Structure mySocketStructure
    Public lCodeDWN As IntPtr
    Public cbData As Integer
    <MarshalAs(UnmanagedType.LPStr)> Public sBuffer As String
End Structure

Public Class clsAppSettings
    Public byteClientType As ClientTypeEnum
End Class

Public Class clsUpdateInfo
    Public strDisplayURL As String = String.Empty
    Public strUpdateURL As String = String.Empty
End Class
