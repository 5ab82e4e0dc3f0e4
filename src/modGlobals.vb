Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' The program's globals: texts, file names, settings, shared lists and their locks. Every
''' address is a setting read from the settings file by LoadSettings.
''' </summary>
Public Module modGlobals

#Region "Program and files"
    ''' <summary>
    ''' strAppName is a field, so unlike the constants below that hold the same text, it can be
    ''' changed while the program runs.
    ''' </summary>
    Public strAppName As String = "BrisaLor"
    Public strCoreName As String = String.Empty
    Public strVersion As String = String.Empty
    Public Const strFC As String = "BrisaLor"
    Public Const strAppVersion As String = "1.0"
    Public Const g_szAppTitle As String = "BrisaLor"
    Public Const g_sProgramName As String = "BrisaLor"
    Public Const AppName As String = "BrisaLor"
    Public Const ProductTitle As String = "BrisaLor"
    ''' <summary>
    ''' Each file name starts with a backslash, so it can follow a folder path that has no trailing
    ''' separator, e.g. a folder "C:\App" plus this gives "C:\App\BrisaLor.ini".
    ''' </summary>
    Public Const strSettingsFile As String = "\BrisaLor.ini"
    Public Const strSourcesFile As String = "\ProxySources.txt"
    Public Const strAutoPilotFile As String = "\AutoPilot.txt"
    Public Const strApprox_Index_File As String = "\BrisaLor.idx"
    Public Const licFileName As String = "\BrisaLor.lic"
    Public Const datFileName As String = "\BrisaLor.dat"
    Public Const strPeriodicLicenseFile As String = "\PeriodicLicense.dat"
    Public Const strExtension_TXT As String = ".txt"
    Public lngHandle As Integer
    Public intCommandLinePID As Integer
    ''' <summary>
    ''' Both objects exist from module load on; appSettings.byteClientType starts as Release, the
    ''' zero member of ClientTypeEnum.
    ''' </summary>
    Public appSettings As New clsAppSettings
    Public updateInfo As New clsUpdateInfo
#End Region

#Region "Helper programs"
    ' The helpers answer through WM_COPYDATA; the command lines are built by the callers.
    Public Const exeFileName As String = "\BrisaLorClient.exe "
    ''' <summary>
    ''' Starts with a space so it can follow a program path directly; exeFileName and
    ''' strApproximator_Exe already end in a space, while CheckerID does not.
    ''' </summary>
    Public Const strClientArgs As String = " /client"
    Public Const CheckerID As String = "\BrisaLorChecker.exe"
    Public Const strApproximator_Exe As String = "\BrisaLorApprox.exe "
    Public Const iCallbackId As Integer = 1001
    Public Const strAttrib_CmdEncoding As String = " /encoding:"
    Public Const strAttrib_Cookies_Yes As String = "Yes"
    ''' <summary>
    ''' An attribute is its prefix followed by its value, so " /cookies:" and strAttrib_Cookies_Yes
    ''' give " /cookies:Yes".
    ''' </summary>
    Public Const strAttrib_CmdCookies As String = " /cookies:"
    ''' <summary>
    ''' Same text as strResponseSeparator, so a reply can be split on either and give the same
    ''' parts.
    ''' </summary>
    Public Const strCodeSeparator As String = "|"
    Public Const strDoubleEnter As String = vbCrLf & vbCrLf
    Public Const iNumberOfChecker As Integer = 2
    Public Const iNumberOfRadifier As Integer = 1
    Public b_AutoDeleteProxy As Boolean = True
#End Region

#Region "Messages"
    Public Const strAppCloseAsk As String = "Do you really want to close BrisaLor?"
    Public Const strCorruptedFile As String = "A helper reports a corrupted file."
    Public Const strFileNotFound As String = "A file the helper needs is missing. Open the download page? "
    Public Const strNewUpdateAvailable As String = "A new version is available. Open the download page? "
    Public Const strVersionErrorProxy As String = "The helper does not fit this version."
    Public Const strWrongKey As String = "Wrong key, code "
    Public Const strAsk4NewKey As String = ". Please ask for a new key."
    Public Const strClearDatFile As String = "Delete the data file?"
    Public Const strClearDonePleaseRestart As String = "The data file is deleted. Please start the program again."
    Public Const strTerminatedAllChecks As String = "All checks are finished."
    Public Const strApprox_Required_File As String = "The proxy sources file ProxySources.txt must lie beside the program."
    Public Const strAttrib_TestFinish01 As String = "The proxies are saved in "
    Public Const strAttrib_TestFinish02 As String = "."
    Public Const strAttrib_TestFailed01 As String = "The proxies could not be saved in "
    ''' <summary>
    ''' A command prefix: the path of the saved file goes right after its trailing space.
    ''' </summary>
    Public Const strAttrib_OpenProxiesFile As String = "xmessage -file "
    Public Const strAttrib_AllAliveInTextFile As String = "The alive proxies are on the clipboard."
    Public Const strAttrib_ErrAliveInTextFile As String = "The alive proxies could not be put on the clipboard."
    Public Const strAttrib_SelPathFile As String = "The trial time is over. Between "
    ''' <summary>
    ''' A .NET date format: 24-hour hours and minutes with leading zeros, so 2:05 pm shows as 14:05.
    ''' </summary>
    Public Const strAttrib_ToString02 As String = "HH:mm"
    Public Const strAttrib_And As String = " and "
    ''' <summary>
    ''' Reads as a sentence when a count is put between it and strAttrib_TestFinish03, e.g. " each
    ''' saved list holds at most " &amp; 500 &amp; " proxies.".
    ''' </summary>
    Public Const strApprox_On_Path As String = " each saved list holds at most "
    Public Const strAttrib_TestFinish03 As String = " proxies."
    Public Const strAttrib_TestFinish04 As String = " "
    Public Const strAttrib_TitleExpired As String = " - trial expired"
    Public Const strAttrib_Waehrend_Arbeitszeit As String = " - trial, working hours "
    Public Const strAttrib_Nach_Arbeitszeit As String = ""
    Public Const strAttrib_TitleUnlimited As String = " - unlimited"
    Public Const strAttrib_TitleInvalid As String = " - invalid trial record"
    Public Const strApprox_Index_File_Not_Found As String = " - trial record not found"
    ''' <summary>
    ''' Limit01 and Limit02 each take a count and then strAttrib_Limit03, giving e.g. "Trial: at
    ''' most 100 proxies per saved list.".
    ''' </summary>
    Public Const strAttrib_Limit01 As String = "Limited: at most "
    Public Const strAttrib_Limit02 As String = "Trial: at most "
    Public Const strAttrib_Limit03 As String = " proxies per saved list."
#End Region

#Region "Settings"
    ' Set by the options dialog and the filters; LoadSettings and DoStoreSettings keep them.
    Public dSettingsGlobal As New clsSettingsGlobal
    Public strProxySourceUrls As String = String.Empty
    Public g_csDefaultProxyListUrls As String = String.Empty
    Public intSetFast As Integer = 1000
    Public intSetMedium As Integer = 3000
    Public intSetSlow As Integer = 5000
    Public intSetTimeOutUrl As Integer = 5000
    Public intSetTimeOutRespons As Integer = 5000
    Public intSetTimeOutSearchUrl As Integer = 20000
    Public intSetNrLoopsActualPath As Integer = -1
    Public m_bSettings_OK As Boolean = True
    Public bSettingsCheckServer As Boolean = False
    Public bSettingsCheckUseRedirect As Boolean = True
    Public bSettingsCheckCountryCode As Boolean = False
    Public bProxyLevelTransparent As Boolean = True
    Public bProxyLevelAnonymous As Boolean = True
    Public bProxyLevelElite As Boolean = True
    Public bProxySpeedFast As Boolean = True
    Public bProxySpeedMedium As Boolean = True
    Public bProxySpeedSlow As Boolean = True
    Public bExpertMode As Boolean = True
    Public bSearchHTTP As Boolean = True
    Public bSearchHTTPSConnect As Boolean = False
    Public bSearchHTTPSSSL As Boolean = False
    Public bSearchSOCKS4 As Boolean = False
    Public bSearchSOCKS4A As Boolean = False
    Public bSearchSOCKS5 As Boolean = False
    Public bSearchAfterHidden As Boolean = False
    Public CanRemoveTrust As Boolean = False
    Public g_iWorkerConnectionTimeout As Integer = 30
    Public g_iWorkerConnectionRetry As Integer = 1
    Public g_iWorkerMaxConcurrent As Integer = 50
    Public g_bJudgeEnabled As Boolean = False
    Public g_iJudgeConnectionTimeout As Integer = 10
    Public g_iJudgeConnectionRetry As Integer = 1
    Public g_iJudgeMaxConcurrent As Integer = 10
    Public g_iProxyCount As Integer = -1
    Public intMaxProxiesToFind As Integer = -1
    Public bCountHTTP As Boolean = True
    Public bCountHTTPSConnect As Boolean = True
    Public bCountHTTPSSSL As Boolean = True
    Public Const strUrlPrefix02 As String = "http"
    ''' <summary>
    ''' Split on commas this gives five entries; the last one begins with strFindIsInvalidMarker, so
    ''' it carries that mark in the list.
    ''' </summary>
    Public Const strSortBy As String = "Speed,Anonymity,Country,Port,#Check time"
    Public Const strFindIsInvalidMarker As String = "#"
    Public Const strStatusHidden As String = "hidden"
    ' Addresses, all read from the settings file.
    Public strApprox_CountryOpt_Url As String = String.Empty
    Public strUrlTocCheck As String = String.Empty
    Public strUrlTocCheck02 As String = String.Empty
    Public strUrlTocCheck03 As String = String.Empty
    Public strAttrib_TestSearch01 As String = String.Empty
    Public strAttrib_TestSearch02 As String = String.Empty
    Public strAttrib_TestSearch03 As String = String.Empty
    Public strCheckURL As String = String.Empty
    Public strSearch As String = String.Empty
    Public URL_PURCHASE_ONLINE As String = String.Empty

    ''' <summary>
    ''' The options dialog shows the saved source list one address per line; it is kept tab
    ''' separated in strProxySourceUrls.
    ''' </summary>
    Public ReadOnly Property g_sProxySourceUrls As String
        Get
            ' Only tabs are swapped, so "a<TAB>b" reads as "a,b"; an address that already holds a
            ' comma can no longer be told apart from two addresses.
            Return strProxySourceUrls.Replace(vbTab, ",")
        End Get
    End Property
#End Region

#Region "State"
    ''' <summary>
    ''' The one stored search state; typClientState, CurrentModeUse and g_eScrapingState are all
    ''' views computed from it.
    ''' </summary>
    Public eState As STATE = STATE.Stop
    Public sActualCountry As String = String.Empty
    Public eLastProxCheckCount As Integer = 0
    Public GlbPrxlstDmd As ProxyListDemand = ProxyListDemand.NoDemand

    ''' <summary>
    ''' The search state as the checker threads read it: the STATE and ClientStateEnum members
    ''' share their values, so pausing a search is a stopping state for them.
    ''' </summary>
    Public Property typClientState As ClientStateEnum
        Get
            ' The STATE value is handed over by number: Stop 0 is Idle, Start_Internet 1 is
            ' Searching, Pause_Internet 2 is StoppingSearch, Start_LocalSources 3 is Working, and
            ' Pause_LocalSources 4 is StoppingWork; setting a ClientStateEnum stores its number in
            ' eState the same way.
            Return eState
        End Get
        Set(ByVal value As ClientStateEnum)
            eState = value
        End Set
    End Property

    ''' <summary>
    ''' The search state as the crawl threads read it.
    ''' </summary>
    Public Property CurrentModeUse As ModeUse
        Get
            ' Both pause states, internet and local, map to the same PAUSE; Or evaluates both
            ' comparisons, which does no harm here.
            If eState = STATE.Pause_Internet Or eState = STATE.Pause_LocalSources Then
                Return ModeUse.PAUSE
            ElseIf eState = STATE.Stop Then
                Return ModeUse.STOP
            End If
            Return ModeUse.RUN
        End Get
        Set(ByVal value As ModeUse)
            ' Only STOP has an effect; setting RUN or PAUSE leaves eState as it was, so a search
            ' can be stopped through this property but not started or paused.
            If value = ModeUse.STOP Then eState = STATE.Stop
        End Set
    End Property

    Public ReadOnly Property g_eScrapingState As eScrapingState
        Get
            ' Every state other than Stop, the pauses included, reads as Scraping.
            If eState = STATE.Stop Then Return eScrapingState.Ready
            Return eScrapingState.Scraping
        End Get
    End Property
#End Region

#Region "Lists and locks"
    ''' <summary>
    ''' Dictionary does no locking of its own, so threads that share these lists must hold a lock
    ''' object from below while they read or write; which lock guards which list is decided where
    ''' the lists are used.
    ''' </summary>
    Public ClientList As New Dictionary(Of String, ClientInfo)
    Public FinishCheck As New Dictionary(Of String, ClientInfo)
    Public ListNewProxy As New Dictionary(Of String, NewProxy)
    Public lstProxy As New Dictionary(Of String, clsProxy)
    Public lstFind As New Dictionary(Of String, clsFind)
    Public dicAlreadyChecked As New Dictionary(Of String, Proxy)
    Public Quick_ConfData As New Dictionary(Of String, FreeNet_Translator)
    ''' <summary>
    ''' These are plain objects used only as SyncLock targets; their identity is all that matters,
    ''' so they must never be replaced while a thread may hold one.
    ''' </summary>
    Public LockClientInfo As New Object
    Public LockFinishCheck As New Object
    Public LockListNewProxy As New Object
    Public LockDataGridViewStatus As New Object
    Public LockDataGridViewNewProxyInfo As New Object
    Public LockDataGridViewClientInfo As New Object
    Public LockTongChecker As New Object
    Public LockTongRadifier As New Object
    Public LockTongDeleter As New Object
    Public LockTongFindIP As New Object
    Public lockListProxy As New Object
    Public lockListFind As New Object
    Public lockSortByRows As New Object
    Public oLockListProxyExport As New Object
    Public lockHTTPSearch As New Object
    Public lockHTTPSSSLSearch As New Object
    Public lockHTTPSConnectSearch As New Object
    Public lockSOCKS4Search As New Object
    Public AlreadyCheckedLock As New Object
    Public GlobalLock As New Object
    Public SyncList As New Object
    ''' <summary>
    ''' Plain Integers with no synchronisation of their own; changing them from several threads
    ''' needs a lock or Interlocked, or increments can be lost.
    ''' </summary>
    Public iTongChecker As Integer
    Public iTongRadifier As Integer
    Public iTongDeleter As Integer
    Public iTongFindIP As Integer
    Public bStopThreads As Boolean = True
#End Region

#Region "Checker tallies"
    ' The tallies count transparent (HTTP), anonymous (HTTPS connect), elite (HTTPS SSL) and
    ' dead (SOCKS4) proxies; the texts name their rows in the debug lists.
    Public intHTTPSearch As Integer
    Public intHTTPSConnectSearch As Integer
    Public intHTTPSSSLSearch As Integer
    Public intSOCKS4Search As Integer
    Public Const strNeedToFind As String = "Need to find"
    Public Const strProxyList As String = "Proxy list"
    Public Const strSearchHTTP As String = "Transparent"
    Public Const strSearchHTTPSConnect As String = "Anonymous"
    Public Const strSearchHTTPSSSL As String = "Elite"
    Public Const strSearchSOCKS4 As String = "Dead"
    Public Const strHTTP As String = "HTTP"
    Public Const strHTTPS As String = "HTTPS"
    Public Const strSOCKS4 As String = "SOCKS4"
    Public Const strSOCKS5 As String = "SOCKS5"
    Public Const strPortSeparator As String = ":"
    ''' <summary>
    ''' Splitting a judge reply on this gives its parts; index 5 is the sixth part, the Connection
    ''' header that IsEliteHeader tests.
    ''' </summary>
    Public Const strResponseSeparator As String = "|"
#End Region

#Region "Licence"
    Public myLicense As New clsLicense
    Public g_PeriodicLic As New clsPeriodicLicense
    Public g_clsUserAccount As New clsUserAccount
    Public g_nInvalidKeyCount As Integer = 0
    Public g_nTrialDay As Integer = 10
#End Region

    ''' <summary>
    ''' Created only on the first call to RSAEncodeString, with a new random 1024-bit key pair that
    ''' lives only in this process's memory.
    ''' </summary>
    Private m_rsa As RSACryptoServiceProvider
    Private m_rnd As New Random()

    ''' <summary>
    ''' Encodes a text with the program's RSA key (PKCS#1 padding), Base64 written. There is no
    ''' decoder: the names only have to be distinct and unreadable.
    ''' </summary>
    Public Function RSAEncodeString(ByVal sText As String) As String
        ' m_rnd serves as the single lock for both the lazy creation of m_rsa and the shared
        ' Random, so two threads cannot create two keys.
        SyncLock m_rnd
            If m_rsa Is Nothing Then m_rsa = New RSACryptoServiceProvider(1024)
            ' Passing False selects PKCS#1 v1.5 padding, which is random, so the same text encodes
            ' to a different string on each call; a 1024-bit key takes at most 128 − 11 = 117
            ' UTF-8 bytes (more throws), and the 128 output bytes become 172 Base64 characters.
            Return Convert.ToBase64String(m_rsa.Encrypt(Encoding.UTF8.GetBytes(sText), False))
        End SyncLock
    End Function

    ''' <summary>
    ''' A random whole number from iMin to iMax, both included.
    ''' </summary>
    Public Function GetRnd(ByVal iMin As Integer, ByVal iMax As Integer) As Integer
        SyncLock m_rnd
            ' Random.Next excludes its upper bound, hence the + 1: GetRnd(1, 6) gives 1 to 6.
            ' GetRnd(5, 4) gives 5, GetRnd(5, 3) throws, and iMax = Integer.MaxValue overflows the
            ' addition.
            Return m_rnd.Next(iMin, iMax + 1)
        End SyncLock
    End Function

    ''' <summary>
    ''' The host part of a source address: pages of one host are crawled one at a time.
    ''' </summary>
    Public Function GetProxyHide(ByVal sUrl As String) As String
        Try
            Return New Uri(sUrl).Host.ToLower()
        Catch ex As Exception
            ' A relative or malformed address fails to parse, so the whole string, lower-cased,
            ' becomes the key.
            Return sUrl.ToLower()
        End Try
    End Function

    ''' <summary>
    ''' A country answer is usable when it is one to 40 letters, spaces or dashes.
    ''' </summary>
    Public Function IsCountryText(ByVal sText As String) As Boolean
        ' Trimmed first, then the text must begin with a letter, followed by 0 to 39 letters,
        ' spaces or dashes: "United Kingdom" passes, while "GB2" and "-Land" fail.
        Return System.Text.RegularExpressions.Regex.IsMatch(sText.Trim(), "^[\p{L}][\p{L} \-]{0,39}$")
    End Function

    Public Function IsIPAddress(ByVal sText As String) As Boolean
        Return System.Text.RegularExpressions.Regex.IsMatch(sText, "^(\d{1,3})\.(\d{1,3})\.(\d{1,3})\.(\d{1,3})$")
    End Function

    ''' <summary>
    ''' The sixth part of the judge's reply is the Connection header that reached it: a plain
    ''' keep-alive or close (or none) shows no sign of a proxy.
    ''' </summary>
    Public Function IsEliteHeader(ByVal sHeader As String) As Boolean
        ' The comparison is exact and case-sensitive, so "Keep-Alive" fails the test; a header
        ' that is Nothing counts as empty, because VB compares Nothing equal to "".
        Return sHeader = String.Empty Or sHeader = "keep-alive" Or sHeader = "close"
    End Function

    ''' <summary>
    ''' Unpacks a gzip body that the HTTP client handed on byte for byte, and decodes it as UTF-8.
    ''' </summary>
    Public Sub DoUnzipIfByteArray(ByRef sBody As String)
        ' 1F 8B are the two gzip magic bytes; any other body, including one shorter than two
        ' characters, is left untouched.
        If sBody.Length < 2 OrElse sBody(0) <> ChrW(&H1F) OrElse sBody(1) <> ChrW(&H8B) Then Exit Sub
        ' Code page 28591 (Latin-1) maps characters 0 to 255 to the same byte values, so the body
        ' turns back into the bytes it was built from.
        Dim abyt As Byte() = Encoding.GetEncoding(28591).GetBytes(sBody)
        ' If the stream is corrupt, ReadToEnd throws before the assignment runs, so sBody keeps
        ' its packed text and the exception reaches the caller.
        Using msIn As New IO.MemoryStream(abyt), gz As New IO.Compression.GZipStream(msIn, IO.Compression.CompressionMode.Decompress), rdr As New IO.StreamReader(gz, Encoding.UTF8)
            sBody = rdr.ReadToEnd()
        End Using
    End Sub

End Module

Public Module LNG
    ''' <summary>
    ''' The labels pair up with the button states: the button that stops a search reads "Pause" and
    ''' resumes with "Continue".
    ''' </summary>
    Public Const btnStart As String = "Start"
    Public Const btnStop As String = "Pause"
    Public Const btnContinue As String = "Continue"
    Public Const msgSefLocalSources As String = "Please add at least one local source."
    Public Const msgSefSet As String = "The local search needs the anonymity check: switch it on in the options."
    Public Const msgFileNotFound As String = "The proxy sources file was not found."
    Public Const msgMustBeTextfile As String = "Please choose a file name ending in .txt."
    Public Const msgSelectMinimumOneProxitype As String = "Please choose at least one proxy type."
    Public Const msgSelectMinimumOneSpeed As String = "Please choose at least one speed."
    Public Const ststUpdatingProxies As String = "Loading the proxy sources ..."
    Public Const ststFinish As String = "Sources loaded, detecting the country ..."
    Public Const ststCountryCodes As String = "Country"
    Public Const ststReady As String = "Ready"
    Public Const ststModeInternet As String = "Mode: internet sources"
    Public Const ststModeLocalSources As String = "Mode: local sources"
    Public Const ststModeCheckProxysource As String = "Mode: check proxy source"
End Module

Public Module strMitarbeiter
    ''' <summary>
    ''' The file dialog filter format is description|pattern; further pairs would be added after
    ''' another "|".
    ''' </summary>
    Public Const dlgFilterTextDateien As String = "Text files (*.txt)|*.txt"
End Module

#Region "Enums"
''' <summary>
''' These numbers line up with ClientStateEnum through typClientState, so renumbering one enum
''' without the other changes what the checker threads see.
''' </summary>
Public Enum STATE
    [Stop] = 0
    Start_Internet = 1
    Pause_Internet = 2
    Start_LocalSources = 3
    Pause_LocalSources = 4
    Quit = 5
End Enum

Public Enum ClientStateEnum
    Idle = 0
    Searching = 1
    StoppingSearch = 2
    Working = 3
    StoppingWork = 4
End Enum

Public Enum ModeUse
    RUN
    PAUSE
    [STOP]
End Enum

''' <summary>
''' Stored as a byte in clsAppSettings.byteClientType.
''' </summary>
Public Enum ClientTypeEnum As Byte
    Release
    Debug
End Enum

''' <summary>
''' 200 is the HTTP status code for a successful answer; None = 0 stands for a missing answer.
''' </summary>
Public Enum ResponseCode
    None = 0
    OK = 200
End Enum

Public Enum HTTP_RESP_CODE
    HTTP_RESP_CODE_200_OK = 200
End Enum

Public Enum CHECKER_STATUS
    HaveIP = 200
End Enum

Public Enum RETURN_STATUS
    Success
    Failed
End Enum

Public Enum RETVAL
    Ok
    EX_SYSTEM_REQ_BY_USER_UNABLE
    EX_UNKNOWN
End Enum

Public Enum ProxyCheckState
    WaitForChecking
    Checking
    Complete
End Enum

Public Enum ProxyHeaderState
    Unparsed
    Parsed
End Enum

''' <summary>
''' Values 1 to 3 match PROXY_TYPE's Transparent, Anonymous and Elite, but Dead is 4 here, where
''' PROXY_TYPE has Distorting.
''' </summary>
Public Enum ProxyAnonymity
    Unknown
    Transparent
    Anonymous
    Elite
    Dead
End Enum

''' <summary>
''' Counting starts at 1, so clsProxy.typSpeed, which is declared without a value, holds 0 until it
''' is set, and 0 is not a member of this enum.
''' </summary>
Public Enum ProxySpeed
    Fast = 1
    Medium
    Slow
End Enum

''' <summary>
''' Distorting comes before Elite here, so casting by number to PROXY_TYPE goes wrong:
''' VPN_MODE.Elite (4) becomes PROXY_TYPE.Distorting (4).
''' </summary>
Public Enum VPN_MODE
    Unknown
    Transparent
    Anonymous
    Distorting
    Elite
    Dead
End Enum

Public Enum PROXY_CHECK_STATUS
    WaitForChecking
    Checked
End Enum

''' <summary>
''' New ClientInfo rows start as Unprocessed, the zero member.
''' </summary>
Public Enum CHECK_STATUS
    Unprocessed
    Processing
    Processed
    PageNotFound
End Enum

Public Enum TERMDO
    Work_Alive_Proxies
    Find_Alive_Notingly
End Enum

Public Enum START_AUTOSTART
    Do_Nothing
    Latest_1000
    Latest_30
End Enum

Public Enum AUTOPILOT_MODE
    Repaired_Proxis_On_Timer
End Enum

''' <summary>
''' Also starts at 1, so Proxy.eType and Proxy.eSpeed hold 0, which is no member of either enum,
''' until they are assigned.
''' </summary>
Public Enum PROXY_TYPE
    Transparent = 1
    Anonymous
    Elite
    Distorting
End Enum

Public Enum PROXY_SPEED
    Fast = 1
    Medium
    Slow
End Enum

Public Enum PxySts
    WaitForChecking
End Enum

Public Enum PxyPt
    Unknown
End Enum

Public Enum ProxyListDemand
    NoDemand
End Enum

Public Enum ConnectionStatus
    Idle
End Enum

Public Enum LicenseStatus
    TrialLimited
    PeriodicLicense
End Enum

Public Enum LicenseError
    LIC_ERR_SUCCESS
    LIC_ERR_KEY_EXPIRED
    LIC_ERR_KEY_INVALID
End Enum

Public Enum eUserAccountType
    Free
    Paid
End Enum

Public Enum eUserEdition
    Standard
    Pro
End Enum

Public Enum eScrapingState
    Ready
    Scraping
End Enum
#End Region

#Region "Delegates"
Public Delegate Sub voidDelegate()
Public Delegate Sub SetStatusCallback(ByVal strName As String, ByVal strValue As String)
Public Delegate Sub SetRequestCallback2(ByVal newProxy As NewProxy)
Public Delegate Sub SetProxyStatusCallback(ByVal newProxy As NewProxy)
Public Delegate Sub SetUpdateInfoCallback(ByVal newProxy As ClientInfo)
Public Delegate Sub SetUpdateInfoCallback2(ByVal newProxy As ClientInfo, ByVal intLevel As Integer)
Public Delegate Sub SetUpdateInfoCallback3(ByVal newProxy As ClientInfo, ByVal status As CHECK_STATUS)
''' <summary>
''' The four Booleans are passed by position only, so callers that swap two of them still compile
''' but switch the wrong controls.
''' </summary>
Public Delegate Sub InvokeDoEnableControls(ByVal bFinder As Boolean, ByVal bOption As Boolean, ByVal bClear As Boolean, ByVal bUpdate As Boolean)
Public Delegate Sub InvokeDoEnableControlsSearchInternet(ByVal bAdd As Boolean, ByVal bRemove As Boolean, ByVal bEdit As Boolean, ByVal bSave As Boolean)
Public Delegate Sub InvokeDoEnableControlsProxySource(ByVal bGroup As Boolean, ByVal bSelectFile As Boolean, ByVal bOpenFile As Boolean, ByVal bNewer As Boolean, ByVal bClipboard As Boolean)
Public Delegate Sub InvokeDoStatusText(ByVal szText As String)
Public Delegate Sub InvokeDoModeText()
Public Delegate Function InvokeDoGetText() As String
#End Region
