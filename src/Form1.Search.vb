' Runs the proxy search and everything around it in the main window: starting, pausing and
' resuming the search over internet or local sources, applying the options, detecting the user's
' own country, and saving or copying the checked proxies. Background threads do the crawling, the
' country lookup and the autostart. Every control update they need goes through the Do... helpers,
' which use Me.Invoke to run on the UI thread when called from another thread. The search state
' lives in eState, and the options in shared fields that DoStoreSettings writes to the settings
' file. m_bSettings_OK, the anonymity-check flag, decides whether saving and copying filter by
' type and speed.
Imports System.IO
Imports System.Text
Imports System.Threading
Imports System.Web

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region "Proxy Searching"

#Region "c'tor and globals"

    ''' <summary>
    ''' The worker thread of the current internet or local search. A new thread replaces it on each
    ''' start from the Stop state.
    ''' </summary>
    Private m_thProxy As Thread
    Private m_thProxyHttp As Thread
    ''' <summary>
    ''' The autostart thread that reloads the saved list when the form is shown.
    ''' </summary>
    Private m_thProx2txt As Thread
    ''' <summary>
    ''' Signalled when the helper process started by DoSearchByCmd has delivered its reply. It is
    ''' recreated on every call, so an earlier signal cannot end a new wait.
    ''' </summary>
    Private m_evt_AllHttpRespRec As AutoResetEvent

    ''' <summary>
    ''' These three fields receive the helper's reply. DoSearchByCmd clears them before each launch
    ''' and reads them once the wait ends.
    ''' </summary>
    Private m_sHttpResult As String
    Private m_sRespFilePath As String

    Private m_httpRespCode As HTTP_RESP_CODE
    Private m_ofrmOption As frmOptions

#End Region

#Region "Event Handlers - Buttons"

    ''' <summary>
    ''' Drives the Start/Stop button as a small state machine. From Stop it starts a search for the
    ''' selected tab. In Start_* it moves to Pause_*, and in Pause_* it moves back to Start_*.
    ''' Pausing and resuming change only eState, the caption and the enabled controls; the worker
    ''' thread is not stopped here.
    ''' </summary>
    Private Sub DoBtnFinderClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Select Case eState
            Case STATE.Stop

                ' Tab 0 is the internet search and tab 1 the local-source search. On any other tab
                ' a click in the Stop state does nothing.
                If Me.tabMainTab.SelectedIndex = 0 Then

                    ' With no internet sources listed, the click is ignored without a message,
                    ' unlike the local case below.
                    If Me.dgInternetSources.Rows.Count = 0 Then
                        Exit Sub
                    End If

                    ' eState is set before the thread starts, so a second click at once finds
                    ' Start_Internet and pauses instead of launching a second worker.
                    eState = STATE.Start_Internet
                    m_thProxy = New Thread(AddressOf Do_Proxy_Search_Internet)
                    ' As a background thread, the worker does not keep the process alive when the
                    ' form closes.
                    m_thProxy.IsBackground = True
                    m_thProxy.Start()
                    Me.btnFinder.Text = LNG.btnStop
                    DoEnableControls(True, False, False, False)
                    DoEnableControlsSearchInternet(False, False, False, False)
                    DoEnableControlsProxySource(False, False, False, False, False)


                ElseIf Me.tabMainTab.SelectedIndex = 1 Then

                    If Me.dgLocalSources.Rows.Count = 0 Then
                        MsgBox(LNG.msgSefLocalSources, MsgBoxStyle.Information, strFC)
                        Exit Sub
                    End If

                    ' The local search needs the anonymity check on. m_bSettings_OK is False
                    ' whenever it is off or the Find_Alive_Notingly mode has forced it off.
                    If m_bSettings_OK = False Then
                        MsgBox(LNG.msgSefSet, MsgBoxStyle.Information, strFC)
                        Exit Sub
                    End If


                    eState = STATE.Start_LocalSources
                    m_thProxy = New Thread(AddressOf Do_Proxy_Search_Local)
                    m_thProxy.IsBackground = True
                    m_thProxy.Start()
                    Me.btnFinder.Text = LNG.btnStop
                    DoEnableControls(True, False, False, False)
                    DoEnableControlsSearchInternet(False, False, False, False)
                    DoEnableControlsProxySource(False, False, False, False, False)

                End If

            Case STATE.Start_Internet
                ' While paused, the options, clear button and proxy-source group open up, so
                ' results can be saved or copied mid-search.
                eState = STATE.Pause_Internet
                Me.btnFinder.Text = LNG.btnContinue
                DoEnableControls(True, True, True, False)
                DoEnableControlsSearchInternet(False, False, False, False)
                DoEnableControlsProxySource(True, True, True, False, True)

            Case STATE.Pause_Internet
                eState = STATE.Start_Internet
                Me.btnFinder.Text = LNG.btnStop
                DoEnableControls(True, False, False, False)
                DoEnableControlsSearchInternet(False, False, False, False)
                DoEnableControlsProxySource(False, False, False, False, False)

            Case STATE.Start_LocalSources
                eState = STATE.Pause_LocalSources
                Me.btnFinder.Text = LNG.btnContinue
                DoEnableControls(True, True, True, False)
                DoEnableControlsSearchInternet(False, False, False, False)
                DoEnableControlsProxySource(True, True, True, False, True)


            Case STATE.Pause_LocalSources
                eState = STATE.Start_LocalSources
                Me.btnFinder.Text = LNG.btnStop
                DoEnableControls(True, False, False, False)
                DoEnableControlsSearchInternet(False, False, False, False)
                DoEnableControlsProxySource(False, False, False, False, False)



            Case STATE.Quit
                ' wird wohl nicht ausgeführt da Button JETZT deaktiviert
        End Select
    End Sub

    ''' <summary>
    ''' Each DoEnableControls* helper re-calls itself through a delegate on the UI thread when
    ''' InvokeRequired is true. Me.Invoke waits until that call has finished, so the controls are
    ''' already updated when the worker continues.
    ''' </summary>
    Private Sub DoEnableControls(ByVal bFinder As Boolean, ByVal bOption As Boolean, ByVal bClear As Boolean, ByVal bUpdate As Boolean)
        If btnFinder.InvokeRequired = True Then

            Dim d As New InvokeDoEnableControls(AddressOf DoEnableControls)
            Me.Invoke(d, New Object() {bFinder, bOption, bClear, bUpdate})

        Else
            btnFinder.Enabled = bFinder
            btnOption.Enabled = bOption
            btnClear.Enabled = bClear
            btnUpdate.Enabled = bUpdate
        End If
    End Sub

    Private Sub DoEnableControlsSearchInternet(ByVal bAdd As Boolean, ByVal bRemove As Boolean, ByVal bEdit As Boolean, ByVal bSave As Boolean)
        If grpProxySource.InvokeRequired = True Then

            Dim d As New InvokeDoEnableControlsSearchInternet(AddressOf DoEnableControlsSearchInternet)
            Me.Invoke(d, New Object() {bAdd, bRemove, bEdit, bSave})

        Else
            btnAddInternetSource.Enabled = bAdd
            btnRemoveInternetSource.Enabled = bRemove
            btnSaveInternetSources.Enabled = bSave
        End If
    End Sub

    Private Sub DoEnableControlsProxySource(ByVal bGroup As Boolean, ByVal bSelectFile As Boolean, ByVal bOpenFile As Boolean, ByVal bNewer As Boolean, ByVal bClipboard As Boolean)
        If grpProxySource.InvokeRequired = True Then

            Dim d As New InvokeDoEnableControlsProxySource(AddressOf DoEnableControlsProxySource)
            Me.Invoke(d, New Object() {bGroup, bSelectFile, bOpenFile, bNewer, bClipboard})

        Else
            grpProxySource.Enabled = bGroup
            btnSelectOutputFile.Enabled = bSelectFile
            btnLoadProxiesFromFile.Enabled = bOpenFile
            btnProxies3NewerSelectedFile.Enabled = bNewer
            btnProxiesAlive2Clipboard.Enabled = bClipboard
        End If
    End Sub

    ''' <summary>
    ''' Shorthand that enables the whole proxy-source group and all five of its buttons.
    ''' </summary>
    Private Sub DoEnableControlsProxySource()
        DoEnableControlsProxySource(True, True, True, True, True)
    End Sub

    ''' <summary>
    ''' Shows the options dialog and, only when it was confirmed with OK, copies its values into the
    ''' shared settings. Then it rebuilds the source grids and writes the settings file.
    ''' </summary>
    Private Sub DoBtnOptionClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The dialog is created once and reused, so its boxes keep what was last entered between
        ' openings.
        If m_ofrmOption Is Nothing Then
            m_ofrmOption = New frmOptions()
        End If

        m_ofrmOption.ShowDialog()

        Dim _strArray() As String

        If m_ofrmOption.m_bOkay Then

            Dim _dictUrls As Dictionary(Of String, String) = New Dictionary(Of String, String)()

            Dim _sUrl As String = m_ofrmOption.txtProxySourceUrls.Text.Trim()

            ' Turns every CRLF into LF before the LFs become tabs below.
            Do
                _sUrl = _sUrl.Replace(vbCrLf, vbLf)

            Loop While _sUrl.IndexOf(vbCrLf) >= 0

            ' A line break becomes a tab, the separator strProxySourceUrls uses. The list is then
            ' split at commas.
            _sUrl = _sUrl.Replace(vbLf, vbTab)

            _strArray = _sUrl.Split(","c)


            For Each _str As String In _strArray
                _str = _str.Trim()

                If _str = String.Empty Then
                    Continue For
                Else
                    If _
                        _str.StartsWith(vbFormFeed & vbFormFeed & vbTab) = False And
                        _str.ToLower().StartsWith(strUrlPrefix02) = False Then

                        _str = "http://" & _str

                    End If

                    If _dictUrls.ContainsKey(_str) = False Then
                        _dictUrls.Add(_str, _str)
                    End If

                End If


            Next


            _sUrl = String.Empty
            Dim _kvp As KeyValuePair(Of String, String)

            ' The kept entries are joined again with tabs. An empty result leaves
            ' strProxySourceUrls empty and the internet grid with no rows.
            For Each _kvp In _dictUrls
                If _sUrl = String.Empty Then
                    _sUrl = _kvp.Key.Trim()
                Else
                    _sUrl = _sUrl & vbTab & _kvp.Key.Trim()
                End If
            Next

            strProxySourceUrls = _sUrl

            ' Rebuilds both source grids from the new list and the sources file.
            DoReadProxySourcesFile()

            ' These boxes must hold numbers; one that holds anything else keeps its earlier value.
            If IsNumeric(m_ofrmOption.txtFast.Text) Then intSetFast = CInt(m_ofrmOption.txtFast.Text)
            If IsNumeric(m_ofrmOption.txtMedium.Text) Then intSetMedium = CInt(m_ofrmOption.txtMedium.Text)
            If IsNumeric(m_ofrmOption.txtSlow.Text) Then intSetSlow = CInt(m_ofrmOption.txtSlow.Text)

            m_bSettings_OK = m_ofrmOption.cbCheckAnonimity.Checked

            If IsNumeric(m_ofrmOption.txtTimeOutConnect.Text) Then intSetTimeOutUrl = CInt(m_ofrmOption.txtTimeOutConnect.Text)
            If IsNumeric(m_ofrmOption.txtTimeOutReadWrite.Text) Then intSetTimeOutRespons = CInt(m_ofrmOption.txtTimeOutReadWrite.Text)
            If IsNumeric(m_ofrmOption.txtTimeOutSearchUrl.Text) Then intSetTimeOutSearchUrl = CInt(m_ofrmOption.txtTimeOutSearchUrl.Text)

            ' Reading each url once is stored as -1. Otherwise a numeric count replaces the old
            ' value, and a non-numeric one leaves it unchanged.
            If m_ofrmOption.rdbReadUrlOnce.Checked = True Then
                intSetNrLoopsActualPath = -1
            ElseIf IsNumeric(m_ofrmOption.txtNrLoopsActualPath.Text) Then
                intSetNrLoopsActualPath = CInt(m_ofrmOption.txtNrLoopsActualPath.Text)
            End If

            If dSettingsGlobal.eTerminationHandler = TERMDO.Find_Alive_Notingly Then
                ' automatischer worker eingestellt, also kein prüfen auf anonymität beim speichern der proxis
                ' wäre zwar möglich, macht aber keinen sinn

                m_bSettings_OK = False

            End If

            ' Unlike the number boxes, these check boxes are copied unconditionally.
            bSettingsCheckServer = m_ofrmOption.cbCheckServer.Checked
            bSettingsCheckUseRedirect = m_ofrmOption.cbUseRedirect.Checked
            bSettingsCheckCountryCode = m_ofrmOption.cbCheckCountryCode.Checked

            DoStoreSettings()
            ' Re-enables every proxy-source control, whatever the search state.
            DoEnableControlsProxySource()
        End If

    End Sub

    ''' <summary>
    ''' Puts a text in the status bar, cut to its first 255 characters. A 300-character message
    ''' shows characters 0 to 254, and a 254-character one is shown whole. Callable from any thread.
    ''' </summary>
    Public Sub DoStatusText(ByVal szText As String)
        If StatusStrip1.InvokeRequired = True Then

            Dim d As New InvokeDoStatusText(AddressOf DoStatusText)
            Me.Invoke(d, New Object() {szText})

        Else
            ' Label writes from here and DoModeText take GlobalLock, so they do not overlap other
            ' code that holds the same lock.
            SyncLock GlobalLock
                If szText.Length >= 255 Then
                    lblStatusText.Text = szText.Substring(0, 255)
                Else
                    lblStatusText.Text = szText
                End If
            End SyncLock

        End If
    End Sub

    ''' <summary>
    ''' Shows the mode that matches the selected tab. With any other tab selected, the label keeps
    ''' its text.
    ''' </summary>
    Public Sub DoModeText()

        If StatusStrip1.InvokeRequired = True Then
            Me.Invoke(New InvokeDoModeText(AddressOf DoModeText))
        Else

            SyncLock GlobalLock
                If Me.tabMainTab.SelectedTab Is Me.tabInternetSource Then
                    Me.lblMode.Text = LNG.ststModeInternet
                ElseIf Me.tabMainTab.SelectedTab Is Me.tabLocalSource Then
                    Me.lblMode.Text = LNG.ststModeLocalSources
                ElseIf Me.tabMainTab.SelectedTab Is Me.tabCheckProxysource Then
                    Me.lblMode.Text = LNG.ststModeCheckProxysource
                End If
            End SyncLock

        End If
    End Sub
#End Region


#Region " Form events and stuff"


    ''' <summary>
    ''' Runs once when the form first appears. It loads the sources, sets the title and limit state,
    ''' may start the autostart reload, counts the recent saved list, and starts the country lookup.
    ''' All three threads run in the background, so the form stays responsive.
    ''' </summary>
    Private Sub DoFrm1Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        DoStatusText(LNG.ststUpdatingProxies)
        ' Lets the status text paint before the synchronous file loading below.
        Application.DoEvents()

        ' Without the sources file the program cannot run. The window is hidden, both messages are
        ' shown, and End stops the whole process.
        If DoLoadProxySourcesFile(dSettingsGlobal.bIniSourceChanged) <> RETVAL.Ok Then
            Me.Visible = False
            MsgBox(LNG.msgFileNotFound, MsgBoxStyle.Exclamation, strFC)
            MsgBox(strApprox_Required_File, MsgBoxStyle.Exclamation, strFC)
            End
        End If

        ' Has to run before the next check, because it can switch eTerminationHandler to
        ' Find_Alive_Notingly.
        Call DoSetWindowText()

        If dSettingsGlobal.eTerminationHandler = TERMDO.Find_Alive_Notingly Then
            m_bSettings_OK = False
        End If

        If dSettingsGlobal.eStart <> START_AUTOSTART.Do_Nothing Then

            ' Both flags on: the found list is emptied first and the check starts once the file is
            ' read.
            Dim _bstart(1) As Boolean
            _bstart(0) = True
            _bstart(1) = True

            m_thProx2txt = New Thread(AddressOf DoLoadProxysFile)
            m_thProx2txt.IsBackground = True
            m_thProx2txt.Start(_bstart)

        End If

        DoEnableControlsProxySource()

        ' Counts the saved list on its own thread, so the file read does not hold up showing the
        ' form.
        Dim _th As New Thread(AddressOf DoReadListNewerThan2MinutesCount)
        _th.IsBackground = True
        _th.Start()

        DoStatusText(LNG.ststFinish)


        ' The country lookup can take tens of seconds over its fallbacks, so it runs on its own
        ' thread and reports back through the Invoke helpers.
        m_thProxyHttp = New Thread(AddressOf Do_Proxies_Check_Urls_Http)
        m_thProxyHttp.IsBackground = True
        m_thProxyHttp.Start()


    End Sub

#End Region


#Region "Proxy Check Urls Http"

    ''' <summary>
    ''' Fetches a page that echoes the caller's address and reads the country that follows it. The
    ''' page is decoded and flattened to one space-separated line, the address sActualProxy is found
    ''' case-insensitively, and the word after it becomes sActualCountry. It returns Ok only when
    ''' IsCountryText accepts that word; any other status, a missing address or a rejected word
    ''' gives EX_UNKNOWN.
    ''' </summary>
    Private Function DoRequestUrl(ByVal sUrlTocCheck As String, ByVal sActualProxy As String) As RETVAL
        Dim _httpRespCode As HTTP_RESP_CODE
        Dim _sRespBody As String = String.Empty
        Dim _sDefaultEncoding As String = String.Empty

        Dim _p As New Protokoll()

        ' The body and the status code come back through the ByRef arguments _sRespBody and
        ' _httpRespCode.
        Call _p.MY_HttpRequestString(sUrlTocCheck, _sRespBody, _httpRespCode, False, _sDefaultEncoding, Encoding.UTF8, True, -1,
                                     False, String.Empty, String.Empty, 20000, 60 * 1000, 0 _
            )

        If _httpRespCode = HTTP_RESP_CODE.HTTP_RESP_CODE_200_OK Then

            DoUnzipIfByteArray(_sRespBody)

            ' Entities are decoded and line breaks and tabs become spaces, so the address and the
            ' country can be split at single spaces.
            Dim sDecodedBody As String = HttpUtility.HtmlDecode(_sRespBody)
            sDecodedBody = sDecodedBody.Replace(vbLf, " ") _
                .Replace(ControlChars.Cr, " "c) _
                .Replace(ControlChars.Lf, " "c) _
                .Replace(ControlChars.Tab, " "c)

            ' Runs until no pair of form feeds is left, each pair becoming one space.
            Do
                If sDecodedBody.IndexOf(vbFormFeed & vbFormFeed) < 0 Then
                    Exit Do
                End If

                sDecodedBody = sDecodedBody.Replace(vbFormFeed & vbFormFeed, " ")
            Loop

            ' Both sides are lower-cased, so an address in any case matches.
            Dim _i As Integer = sDecodedBody.ToLower.IndexOf(sActualProxy.ToLower)

            If _i >= 0 Then

                _i = _i + (sActualProxy.Length + 1)
                ' The country ends at a space, or at the end of the body if no space follows.
                Dim _j As Integer = sDecodedBody.ToLower.IndexOf(" ", _i)
                If _j < 0 Then _j = sDecodedBody.Length
                ' sActualCountry is set here before it is validated, so a rejected word stays in
                ' the shared field.
                sActualCountry = sDecodedBody.Substring(_i, _j - _i).Trim()

                If IsCountryText(sActualCountry) = True Then
                    Return RETVAL.Ok
                End If

            End If
        End If

        Return RETVAL.EX_UNKNOWN

    End Function

    ''' <summary>
    ''' Last-resort lookup through an external helper program started with Shell. The command line
    ''' carries the callback id, the fixed code 1001, the url and the encoding and cookie
    ''' attributes. The reply comes back asynchronously in the m_ fields, and the event ends the
    ''' wait. On a 200 status, each CR-separated line of the reply text is searched for sActualTest,
    ''' and the text after the next tab is taken as the country.
    ''' </summary>
    Private Function DoSearchByCmd(ByVal sUrl As String, ByVal sActualTest As String) As RETVAL
        Dim _sCmd As String = sUrl

        Dim _sCmdRet As String = String.Empty
        Dim _sCmdErr As String = String.Empty
        Dim _sDefaultEncoding As String = "Default"
        Dim _bUseCookies As Boolean = False
        Dim _sCookies As String = "Default"
        Dim _httpRespCode As HTTP_RESP_CODE

        ' Resets the status to the enum's default value, so a missing reply cannot pass the 200
        ' test with an earlier call's code.
        m_httpRespCode = Nothing

        m_evt_AllHttpRespRec = New AutoResetEvent(False)
        m_sHttpResult = String.Empty
        m_sRespFilePath = String.Empty

        ' With Wait set to False, Shell returns at once with the process ID. The response arrives
        ' only through the fields that the wait below reads.
        ' A helper that cannot be started leaves the reply empty, and the wait below times out.
        Dim _iExitCode As Integer
        Try
            _iExitCode = Shell(Application.StartupPath & strApproximator_Exe & _
                iCallbackId & " " & 1001 & " " & _
                _sCmd & strAttrib_CmdEncoding & _sDefaultEncoding & " " & _
                IIf(_bUseCookies, strAttrib_Cookies_Yes, "Default") & _
                strAttrib_CmdCookies & _sCookies, _
                AppWinStyle.MinimizedNoFocus, False)
        Catch ex As Exception
        End Try

        ' wait for the response, but at most until timeout
        m_evt_AllHttpRespRec.WaitOne(30 * 1000)
        ' Read after the wait, whether it ended on the signal or on the 30-second timeout. After a
        ' timeout these hold whatever was delivered by then, usually the empty values set above.
        _sCmdRet = m_sHttpResult
        _sCmdErr = m_sRespFilePath
        _httpRespCode = m_httpRespCode

        If _httpRespCode = HTTP_RESP_CODE.HTTP_RESP_CODE_200_OK Then

            Dim _sArray As String()
            ' This text, not m_sHttpResult, is what gets searched line by line.
            _sArray = _sCmdErr.Split(CChar(vbCr))

            Dim _sLine As String
            Dim _n As Integer

            For Each _sLine In _sArray

                _n = _sLine.ToLower.IndexOf(sActualTest.ToLower)
                If _n >= 0 Then

                    ' The country is what follows the first tab after the match. If no tab
                    ' follows, IndexOf gives -1, _n becomes 0 and the whole line is taken.
                    _n = _sLine.IndexOf(vbTab, _n)
                    _n = _n + 1

                    sActualCountry = _sLine.Substring(_n, _sLine.Length - _n).Trim()

                    If IsCountryText(sActualCountry) = True Then
                        Return RETVAL.Ok
                    End If

                End If

            Next

        End If

        Return RETVAL.EX_UNKNOWN

    End Function

    ''' <summary>
    ''' Asks the country service at strApprox_CountryOpt_Url for a comma-separated record. The body
    ''' is lower-cased and quote marks become tabs. The record must have exactly 7 fields, and the
    ''' sixth (index 5) becomes sActualCountry without the IsCountryText check the other lookups
    ''' apply. Any other status or field count gives EX_UNKNOWN.
    ''' </summary>
    Private Function DoRequestCheckCountryNrCountry() As RETVAL

        Dim _sArray As String()
        Dim _httpRespCode As HTTP_RESP_CODE
        Dim _sRespBody As String = String.Empty
        Dim _sDefaultEncoding As String = String.Empty

        Dim _p As New Protokoll()

        Call _p.MY_HttpRequestString(strApprox_CountryOpt_Url, _sRespBody, _httpRespCode, False, _sDefaultEncoding, Encoding.UTF8, True, -1,
                                     False, String.Empty, String.Empty, 5000, 5000, 0 _
            )

        If _httpRespCode = HTTP_RESP_CODE.HTTP_RESP_CODE_200_OK Then

            _sRespBody = _sRespBody.ToLower().Replace("'", vbTab)

            _sArray = _sRespBody.Split(","c)

            If _sArray.Length = 7 Then

                sActualCountry = _sArray(5)
                Return RETVAL.Ok

            End If
        End If

        Return RETVAL.EX_UNKNOWN

    End Function

    ''' <summary>
    ''' Entry point of the country-lookup thread. Each fallback runs only when the one before it
    ''' failed, and the helper-process lookups are last.
    ''' </summary>
    Private Sub Do_Proxies_Check_Urls_Http()

        ' try one source after the other until one of them answers
        If DoRequestCheckCountryNrCountry() <> RETVAL.Ok Then
            If DoRequestUrl(strUrlTocCheck, strAttrib_TestSearch01) <> RETVAL.Ok Then
                If DoRequestUrl(strUrlTocCheck02, strAttrib_TestSearch02) <> RETVAL.Ok Then
                    If DoSearchByCmd(strUrlTocCheck, strAttrib_TestSearch01) <> RETVAL.Ok Then
                        Call DoSearchByCmd(strUrlTocCheck03, strAttrib_TestSearch03)
                    End If
                End If
            End If
        End If

        ' The attempts above can write sActualCountry even when IsCountryText rejects it, so a
        ' value here does not prove any attempt returned Ok. When it stays empty, the controls
        ' keep their earlier state.
        If sActualCountry <> String.Empty Then

            ' Shows the country and, through DoEnableControls, enables the start, clear and update
            ' buttons and disables the options button, then sets the ready and mode texts.
            Call DoSetUserInfo(LNG.ststCountryCodes, sActualCountry)
            Call DoEnableControls(True, False, True, True)
            Call DoStatusText(LNG.ststReady)
            Call DoModeText()

        End If

    End Sub

#End Region

#Region "Store proxy's to file"

    ''' <summary>
    ''' Writes the checked proxies to the text file named in txtFileName, one
    ''' "address&lt;TAB&gt;country" line each. When the anonymity check is on, only the selected
    ''' types and speeds are written. The number of lines is capped by the autostart and termination
    ''' modes. Called by the save-file button and by choosing an output file.
    ''' </summary>
    Private Sub Do_Store_Proxies_Into_File(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim _intAddAt As Integer
        Dim _intProxyCount As Integer

        ' Upper bound for written lines. Integer.MaxValue means no cap.
        Dim _oProxList As Integer = Integer.MaxValue

        Dim _alResulArry As ArrayList = New ArrayList()
        Dim _kvp As KeyValuePair(Of String, Proxy)
        Dim _oProx As Proxy
        Dim sw As StreamWriter = Nothing

        ' The name must end in the text extension. Case and surrounding spaces are ignored.
        If Me.txtFileName.Text.Trim().ToLower().EndsWith(strExtension_TXT) = False Then
            MsgBox(LNG.msgMustBeTextfile, MsgBoxStyle.OkOnly, strFC)
            Exit Sub
        End If

        ' Type and speed need at least one choice each, but only when the filters below will
        ' apply.
        If m_bSettings_OK = True Then

            If rdbProxyLevelTransparent.Checked = False And _
            rdbProxyLevelAnonymous.Checked = False And _
            rdbProxyLevelElite.Checked = False _
            Then
                MsgBox(LNG.msgSelectMinimumOneProxitype, MsgBoxStyle.OkOnly, strFC)
                Exit Sub
            End If

            If rdbProxySpeedFast.Checked = False And _
                rdbProxySpeedMedium.Checked = False And _
                rdbProxySpeedSlow.Checked = False _
            Then
                MsgBox(LNG.msgSelectMinimumOneSpeed, MsgBoxStyle.OkOnly, strFC)
                Exit Sub
            End If


        End If


        ' Caps: 30 lines whenever Find_Alive_Notingly is set, or when eStart is neither Do_Nothing
        ' nor Latest_1000. Otherwise 100 for Do_Nothing and no cap for Latest_1000.
        If dSettingsGlobal.eStart = START_AUTOSTART.Do_Nothing Then
            If dSettingsGlobal.eTerminationHandler = TERMDO.Find_Alive_Notingly Then
                _oProxList = 30
            Else
                _oProxList = 100
            End If
        ElseIf dSettingsGlobal.eStart = START_AUTOSTART.Latest_1000 Then
            If dSettingsGlobal.eTerminationHandler = TERMDO.Find_Alive_Notingly Then
                _oProxList = 30
            Else
                _oProxList = Integer.MaxValue
            End If
        Else
            _oProxList = 30
        End If

        Try

            ' The entries are copied under AlreadyCheckedLock so the checkers can keep adding
            ' while the file is written outside the lock.
            SyncLock AlreadyCheckedLock
                If Me.rdbSortingRandom.Checked Then
                    For Each _kvp In dicAlreadyChecked
                        If _alResulArry.Count > 0 Then
                            ' Each entry goes in at a random position among those already
                            ' collected or after them all, which shuffles the output.
                            _intAddAt = GetRnd(0, _alResulArry.Count)
                        Else
                            _intAddAt = 0
                        End If
                        _alResulArry.Insert(_intAddAt, _kvp.Value)

                    Next
                Else
                    For Each _kvp In dicAlreadyChecked
                        _alResulArry.Add(_kvp.Value)
                    Next

                End If

            End SyncLock


            sw = File.CreateText(Me.txtFileName.Text)

            For Each _oProx In _alResulArry

                ' Without the anonymity check every entry is written, with no type or speed test.
                If m_bSettings_OK Then

                    ' Distorting proxies and unknown types are always skipped here, whatever the
                    ' radio buttons show.
                    Select Case _oProx.eType

                        Case PROXY_TYPE.Transparent

                            If Me.rdbProxyLevelTransparent.Checked = False Then
                                Continue For
                            End If

                        Case PROXY_TYPE.Anonymous

                            If Me.rdbProxyLevelAnonymous.Checked = False Then
                                Continue For
                            End If

                        Case PROXY_TYPE.Elite

                            If Me.rdbProxyLevelElite.Checked = False Then
                                Continue For
                            End If

                        Case PROXY_TYPE.Distorting
                            Continue For

                        Case Else
                            ' never used
                            Continue For

                    End Select

                    Select Case _oProx.eSpeed

                        Case PROXY_SPEED.Fast

                            If Me.rdbProxySpeedFast.Checked = False Then
                                Continue For
                            End If

                        Case PROXY_SPEED.Medium

                            If Me.rdbProxySpeedMedium.Checked = False Then
                                Continue For
                            End If

                        Case PROXY_SPEED.Slow

                            If Me.rdbProxySpeedSlow.Checked = False Then
                                Continue For
                            End If

                        Case Else
                            ' never used
                            Continue For

                    End Select
                End If

                sw.WriteLine(_oProx.sProxy & vbTab & _oProx.sCountry)

                _intProxyCount = _intProxyCount + 1
                ' Only written lines count, so skipped entries do not use up the cap. With a cap
                ' of 30 the file ends after its 30th line.
                If _intProxyCount >= _oProxList Then Exit For

            Next

            ' The writer is closed only after every line is written, so the file is complete
            ' before the success message.
            sw.Close()
            sw.Dispose()

            MsgBox(strAttrib_TestFinish01 & Me.txtFileName.Text & strAttrib_TestFinish02, MsgBoxStyle.OkOnly, Nothing)

            Call DoEnableControlsProxySource(True, True, True, True, True)

        Catch ex As Exception
            ' Closes a writer left open by a failure, so the file is not held after the error
            ' message.
            If sw IsNot Nothing Then sw.Close()
            MsgBox(strAttrib_TestFailed01 & Me.txtFileName.Text & strAttrib_TestFinish02, MsgBoxStyle.OkOnly, Nothing)
            Call DoEnableControlsProxySource(True, True, True, True, True)
        End Try


    End Sub

#End Region


#Region "Open merged file"

    ''' <summary>
    ''' Asks for an output file and saves to it at once.
    ''' </summary>
    Private Sub Do_Btn_Select_Output_File_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.dlgSaveProxyFile.Filter = strMitarbeiter.dlgFilterTextDateien
        ' Cleared before showing, so a cancelled dialog leaves it empty and nothing is saved.
        Me.dlgSaveProxyFile.FileName = String.Empty
        Me.dlgSaveProxyFile.InitialDirectory = Application.StartupPath

        Me.dlgSaveProxyFile.ShowDialog()

        If Me.dlgSaveProxyFile.FileName <> String.Empty Then
            Me.txtFileName.Text = Me.dlgSaveProxyFile.FileName
            Call Do_Store_Proxies_Into_File(Nothing, Nothing)
        End If

    End Sub

#End Region


#Region "Open store file"

    ''' <summary>
    ''' Opens the saved list through the command in strAttrib_OpenProxiesFile. A missing file, or a
    ''' failing launch, does nothing.
    ''' </summary>
    Private Sub Do_btnLoadProxiesFromFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            If File.Exists(Me.txtFileName.Text) = True Then
                Shell(strAttrib_OpenProxiesFile & Me.txtFileName.Text, AppWinStyle.NormalFocus, False, -1)
            End If
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region "Check for Updates"

    ''' <summary>
    ''' Sets the window title and the limit label from the result of AUT_Read_Time_And_Since, and
    ''' switches to Find_Alive_Notingly where the result calls for it.
    ''' </summary>
    Private Sub DoSetWindowText()

        Dim _eRet As RETVAL = dSettingsGlobal.AUT_Read_Time_And_Since()

        If _eRet = RETVAL.EX_SYSTEM_REQ_BY_USER_UNABLE Then

            ' on first run
            ' From here on the 30-proxy cap applies, and anonymity filtering is forced off on the
            ' next options save or start. Set before the limit label, which is drawn from it.
            dSettingsGlobal.eTerminationHandler = TERMDO.Find_Alive_Notingly

            ' Shows the 30-proxy limit text, because the mode was just set.
            Call DoShowLimitInfo(True)

            MsgBox(strAttrib_SelPathFile & dSettingsGlobal.eWorkingTime.ToString(strAttrib_ToString02) & _
                strAttrib_And & dSettingsGlobal.eAfterWorkingTime.ToString(strAttrib_ToString02) & _
                strApprox_On_Path & 30 & strAttrib_TestFinish03, MsgBoxStyle.Exclamation, strFC)

            Me.Text = strFC & strAttrib_TestFinish04 & strAppVersion & strAttrib_TitleExpired

        ElseIf _eRet = RETVAL.Ok Then

            ' With Ok, Do_Nothing shows the limit label and the two times in the title.
            ' Latest_1000 shows the unlimited title and, unless Find_Alive_Notingly is already
            ' set, the extended tab and the local-source tab. Any other eStart changes neither
            ' title nor label.
            If dSettingsGlobal.eStart = START_AUTOSTART.Do_Nothing Then

                Call DoShowLimitInfo(True)

                Me.Text = strFC & strAttrib_TestFinish04 & strAppVersion & strAttrib_Waehrend_Arbeitszeit & _
                    dSettingsGlobal.eWorkingTime.ToString(strAttrib_ToString02) & strAttrib_And & _
                    dSettingsGlobal.eAfterWorkingTime.ToString(strAttrib_ToString02) & strAttrib_Nach_Arbeitszeit

            ElseIf dSettingsGlobal.eStart = START_AUTOSTART.Latest_1000 Then

                Me.Text = strFC & strAttrib_TestFinish04 & strAppVersion & strAttrib_TitleUnlimited

                Call DoShowLimitInfo(False)

            End If

        Else

            ' Any other result marks the title invalid or names the missing index file, then
            ' forces Find_Alive_Notingly.
            If File.Exists(Application.StartupPath & strApprox_Index_File) Then
                Me.Text = strFC & strAttrib_TestFinish04 & strAppVersion & strAttrib_TitleInvalid
            Else
                Me.Text = strFC & strAttrib_TestFinish04 & strAppVersion & strApprox_Index_File_Not_Found
            End If

            dSettingsGlobal.eTerminationHandler = TERMDO.Find_Alive_Notingly

            Call DoShowLimitInfo(False)

        End If

    End Sub

    ''' <summary>
    ''' Chooses the limit text, and unlocks the extra tabs only when the label is hidden. bShow True
    ''' shows 30 in Find_Alive_Notingly, else 100. With bShow False, Find_Alive_Notingly still shows
    ''' 30. Only the remaining case clears the text and adds the extended and local-source tabs.
    ''' </summary>
    Private Sub DoShowLimitInfo(ByVal bShow As Boolean)

        If bShow Then

            lblLimitInfo.Visible = True

            If dSettingsGlobal.eTerminationHandler = TERMDO.Find_Alive_Notingly Then
                lblLimitInfo.Text = strAttrib_Limit01 & 30 & strAttrib_Limit03
            Else
                lblLimitInfo.Text = strAttrib_Limit02 & 100 & strAttrib_Limit03
            End If

        ElseIf dSettingsGlobal.eTerminationHandler = TERMDO.Find_Alive_Notingly Then

            lblLimitInfo.Visible = True
            lblLimitInfo.Text = strAttrib_Limit01 & 30 & strAttrib_Limit03

        Else

            lblLimitInfo.Text = String.Empty

            ' Each tab is added only when missing, so repeated calls do not add it twice. The
            ' local-source tab goes back at index 1, the tab DoBtnFinderClick treats as the local
            ' search.
            If Not tabSubTab.TabPages.Contains(tabPageExtended) Then
                tabSubTab.TabPages.Add(tabPageExtended)
            End If

            If Not tabMainTab.TabPages.Contains(tabLocalSource) Then
                tabMainTab.TabPages.Insert(1, tabLocalSource)
            End If

        End If

        ' The button for the newer saved list appears only when the last count found recent
        ' proxies.
        If eLastProxCheckCount > 0 Then
            btnProxies3NewerSelectedFile.Visible = True
        Else
            btnProxies3NewerSelectedFile.Visible = False
        End If

    End Sub


#End Region

#Region "Copy 2 clipboard"

    ''' <summary>
    ''' Copies the addresses of the checked proxies, one per line with LF between them, to the
    ''' clipboard. It does this only in Work_Alive_Proxies mode and uses the same type and speed
    ''' filter as saving, without any cap.
    ''' </summary>
    Private Sub Do_btnProxiesAlive2Clipboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim _oProx As Proxy
        Dim _kvp As KeyValuePair(Of String, Proxy)

        If dSettingsGlobal.eTerminationHandler = TERMDO.Work_Alive_Proxies Then

            Dim sBuffer As String = String.Empty

            Try

                SyncLock AlreadyCheckedLock
                For Each _kvp In dicAlreadyChecked

                    _oProx = _kvp.Value

                    ' Same filter as in Do_Store_Proxies_Into_File. Change both together.
                    If m_bSettings_OK = True Then

                        Select Case _oProx.eType

                            Case PROXY_TYPE.Transparent

                                If Me.rdbProxyLevelTransparent.Checked = False Then
                                    Continue For
                                End If

                            Case PROXY_TYPE.Anonymous

                                If Me.rdbProxyLevelAnonymous.Checked = False Then
                                    Continue For
                                End If

                            Case PROXY_TYPE.Elite

                                If Me.rdbProxyLevelElite.Checked = False Then
                                    Continue For
                                End If

                            Case PROXY_TYPE.Distorting
                                Continue For

                            Case Else
                                ' never used
                                Continue For

                        End Select

                        Select Case _oProx.eSpeed

                            Case PROXY_SPEED.Fast

                                If Me.rdbProxySpeedFast.Checked = False Then
                                    Continue For
                                End If

                            Case PROXY_SPEED.Medium

                                If Me.rdbProxySpeedMedium.Checked = False Then
                                    Continue For
                                End If

                            Case PROXY_SPEED.Slow

                                If Me.rdbProxySpeedSlow.Checked = False Then
                                    Continue For
                                End If

                            Case Else
                                ' never used
                                Continue For

                        End Select

                    End If

                    If sBuffer = String.Empty Then
                        ' The dictionary key is copied, not sProxy from the Proxy value.
                        sBuffer = _kvp.Key
                    Else
                        sBuffer &= vbLf & _kvp.Key
                    End If


                Next
                End SyncLock


                ' If nothing passed the filter, the clipboard is left untouched and no message
                ' appears.
                If sBuffer <> String.Empty Then

                    Clipboard.Clear()
                    Clipboard.SetText(sBuffer)
                    MsgBox(strAttrib_AllAliveInTextFile, MsgBoxStyle.OkOnly, strFC)

                End If

            Catch ex As Exception
                MsgBox(strAttrib_ErrAliveInTextFile, MsgBoxStyle.OkOnly, strFC)
            End Try

        End If

    End Sub

#End Region

#Region "onlyTransparentAnonymesElites"

    ''' <summary>
    ''' These handlers copy each radio button into its shared flag, so other code can read the
    ''' choice without touching the control.
    ''' </summary>
    Private Sub Do_txtOnlyTransparent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bProxyLevelTransparent = Me.rdbProxyLevelTransparent.Checked
    End Sub

    Private Sub Do_txtOnlyAnonymous_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bProxyLevelAnonymous = Me.rdbProxyLevelAnonymous.Checked
    End Sub

    Private Sub Do_txtOnlyElite_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bProxyLevelElite = Me.rdbProxyLevelElite.Checked
    End Sub

    Private Sub Do_rbOnlySpeedSlow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bProxySpeedSlow = Me.rdbProxySpeedSlow.Checked
    End Sub

    Private Sub Do_rbOnlySpeedMedium_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bProxySpeedMedium = Me.rdbProxySpeedMedium.Checked
    End Sub

    Private Sub Do_rbOnlySpeedFast_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        bProxySpeedFast = Me.rdbProxySpeedFast.Checked
    End Sub

    ''' <summary>
    ''' Hands the recent saved list to the autopilot and ends this program. This happens only when
    ''' the file exists and its recent count is above zero.
    ''' </summary>
    Private Sub Do_btnProxies3NewerSelectedFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If File.Exists(Me.txtFileName.Text.Trim()) = True Then
            If eLastProxCheckCount > 0 Then
                Call DoShutDownAutoPilot(AUTOPILOT_MODE.Repaired_Proxis_On_Timer, eLastProxCheckCount, Me.txtFileName.Text.Trim())

                ' Processes pending messages a few times before End stops the process at once.
                Application.DoEvents()
                Application.DoEvents()
                Application.DoEvents()

                End
            End If
        End If
    End Sub

#End Region

#End Region

#Region "Search, settings and sources"

    ''' <summary>
    ''' Crawls the internet sources in the client slots and checks the proxies found, while the
    ''' crawl goes on, in the checker threads.
    ''' </summary>
    Private Sub Do_Proxy_Search_Internet()
        ' Records this worker in the shared ThreadManager field before the search starts.
        ThreadManager = Thread.CurrentThread
        ' Preparation touches grids, so it runs on the UI thread. Invoke waits for it before the
        ' crawl starts.
        Me.Invoke(New voidDelegate(AddressOf DoPrepareSearchInternet))
        RunSingleGUI()
        DoEndSearch()
    End Sub

    ''' <summary>
    ''' Checks the proxies of the local source files.
    ''' </summary>
    Private Sub Do_Proxy_Search_Local()
        ' Local counterpart of the internet search: it reads every listed file first, then runs
        ' the check, and finally sets the state back to Stop.
        ThreadManager = Thread.CurrentThread
        Dim _lstFiles As New List(Of String)
        Me.Invoke(New voidDelegate(AddressOf DoPrepareSearch))
        For Each _oRow As DataGridViewRow In Me.dgLocalSources.Rows
            ' Each grid entry is taken relative to the program folder. Path.Combine keeps an entry
            ' that is already a full path as it is.
            _lstFiles.Add(Path.Combine(Application.StartupPath, CStr(_oRow.Cells(0).Value)))
        Next
        DoFindProxiesInFiles(_lstFiles)
        StartSingleGUI()
        DoEndSearch()
    End Sub

    ''' <summary>
    ''' Empties the check list and tallies of an earlier search and shows the found total. Runs on
    ''' the UI thread.
    ''' </summary>
    Private Sub DoPrepareSearch()
        SyncLock lockListProxy
            lstProxy.Clear()
        End SyncLock
        intHTTPSearch = 0
        intHTTPSConnectSearch = 0
        intHTTPSSSLSearch = 0
        intSOCKS4Search = 0
        ' The total row is added only to an empty status grid. Later searches leave the first row
        ' and do not refresh its count here.
        If Me.dgvShowStatus.Rows.Count = 0 Then Me.dgvShowStatus.Rows.Add("Total: ", ListNewProxy.Count)
    End Sub

    ''' <summary>
    ''' Lists each internet source as a page to crawl, with its row. Runs on the UI thread.
    ''' </summary>
    Private Sub DoPrepareSearchInternet()
        DoPrepareSearch()
        SyncLock LockClientInfo
            For Each _oRow As DataGridViewRow In Me.dgInternetSources.Rows
                Dim _oClient As New ClientInfo
                _oClient.ProxyUrl = CStr(_oRow.Cells(0).Value).Trim()
                _oClient.ProxyHide = _oClient.ProxyUrl
                _oClient.ProxyHideStr = GetProxyHide(_oClient.ProxyUrl)
                ' ClientList is not emptied here, so a url already listed, from this grid or an
                ' earlier search, is skipped and keeps its earlier row.
                If ClientList.ContainsKey(_oClient.ProxyUrl) Then Continue For
                ClientList.Add(_oClient.ProxyUrl, _oClient)
                Me.dgvShowClient.Rows.Add(_oClient.ProxyHideStr, _oClient.ProxyUrl, 0, CHECK_STATUS.Unprocessed.ToString(), 0)
            Next
        End SyncLock
    End Sub

    ''' <summary>
    ''' Reads the ip:port entries of each file into the found list and the check list.
    ''' </summary>
    Private Sub DoFindProxiesInFiles(ByVal lstFiles As List(Of String))
        For Each _sFile As String In lstFiles
            Dim _oClient As New ClientInfo
            _oClient.ProxyUrl = _sFile
            _oClient.ProxyHide = _sFile
            Try
                ' A file that cannot be read shows its error in the status bar, and the loop goes
                ' on with the next file.
                FindIPAddressPath(_oClient, File.ReadAllText(_sFile))
            Catch ex As Exception
                DoStatusText(ex.Message)
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Puts the search state back to Stop and the button back to Start, on the UI thread. It does
    ''' not change which controls are enabled.
    ''' </summary>
    Private Sub DoEndSearch()
        If btnFinder.InvokeRequired = True Then
            Me.Invoke(New voidDelegate(AddressOf DoEndSearch))
        Else
            eState = STATE.Stop
            Me.btnFinder.Text = LNG.btnStart
        End If
    End Sub

    ''' <summary>
    ''' Writes the options, the saved list's name and the addresses back into the settings file.
    ''' </summary>
    Private Sub DoStoreSettings()
        Dim _sLines As New List(Of String)
        _sLines.Add("# BrisaLor settings: the options and every address the program calls.")
        ' When the list equals the default sources, with their commas turned into tabs, an empty
        ' value is written; otherwise g_sProxySourceUrls is written.
        _sLines.Add("ProxySourceUrls=" & IIf(strProxySourceUrls = g_csDefaultProxyListUrls.Replace(",", vbTab), String.Empty, g_sProxySourceUrls))
        _sLines.Add("Fast=" & intSetFast)
        _sLines.Add("Medium=" & intSetMedium)
        _sLines.Add("Slow=" & intSetSlow)
        _sLines.Add("TimeOutConnect=" & intSetTimeOutUrl)
        _sLines.Add("TimeOutReadWrite=" & intSetTimeOutRespons)
        _sLines.Add("TimeOutSearchUrl=" & intSetTimeOutSearchUrl)
        _sLines.Add("NrLoopsActualPath=" & intSetNrLoopsActualPath)
        _sLines.Add("CheckAnonymity=" & m_bSettings_OK)
        _sLines.Add("CheckServer=" & bSettingsCheckServer)
        _sLines.Add("UseRedirect=" & bSettingsCheckUseRedirect)
        _sLines.Add("CheckCountryCode=" & bSettingsCheckCountryCode)
        _sLines.Add("AutoStart=" & CInt(dSettingsGlobal.eStart))
        _sLines.Add("ProxyFile=" & Me.txtFileName.Text.Trim())
        _sLines.Add("CountryUrl=" & strApprox_CountryOpt_Url)
        _sLines.Add("UrlToCheck=" & strUrlTocCheck)
        _sLines.Add("UrlToCheck02=" & strUrlTocCheck02)
        _sLines.Add("UrlToCheck03=" & strUrlTocCheck03)
        _sLines.Add("TestSearch01=" & strAttrib_TestSearch01)
        _sLines.Add("TestSearch02=" & strAttrib_TestSearch02)
        _sLines.Add("TestSearch03=" & strAttrib_TestSearch03)
        _sLines.Add("JudgeUrl=" & strCheckURL)
        _sLines.Add("MyAddress=" & strSearch)
        _sLines.Add("UpdateUrl=" & updateInfo.strUpdateURL)
        _sLines.Add("PurchaseUrl=" & URL_PURCHASE_ONLINE)
        Try
            ' The file is rewritten whole. A write failure only shows in the status bar, and the
            ' settings stay in memory.
            File.WriteAllLines(Application.StartupPath & strSettingsFile, _sLines.ToArray())
        Catch ex As Exception
            DoStatusText(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the sources file: its addresses are the default internet sources, which stand unless
    ''' the settings hold the user's own list (bIniSourceChanged). EX_UNKNOWN when it is missing.
    ''' </summary>
    Private Function DoLoadProxySourcesFile(ByVal bIniSourceChanged As Boolean) As RETVAL
        Dim _sFile As String = Application.StartupPath & strSourcesFile
        If File.Exists(_sFile) = False Then
            Return RETVAL.EX_UNKNOWN
        End If
        Dim _lstUrls As New List(Of String)
        ' Only lines starting with strUrlPrefix02, compared case-insensitively, count as
        ' addresses. DoReadProxySourcesFile takes every other non-comment line as a local file.
        For Each _sLine As String In File.ReadAllLines(_sFile)
            If _sLine.Trim().ToLower().StartsWith(strUrlPrefix02) Then _lstUrls.Add(_sLine.Trim())
        Next
        ' The defaults are kept comma-separated, while strProxySourceUrls uses tabs.
        ' DoStoreSettings compares the two after swapping the separators.
        g_csDefaultProxyListUrls = String.Join(",", _lstUrls.ToArray())
        If bIniSourceChanged = False Then
            strProxySourceUrls = String.Join(vbTab, _lstUrls.ToArray())
        End If
        DoReadProxySourcesFile()
        Return RETVAL.Ok
    End Function

    ''' <summary>
    ''' Lists the internet sources (strProxySourceUrls) and the local source files named in the
    ''' sources file (its lines that are not addresses or # comments).
    ''' </summary>
    Private Sub DoReadProxySourcesFile()
        Dim _sFile As String = Application.StartupPath & strSourcesFile
        Me.dgInternetSources.Rows.Clear()
        Me.dgLocalSources.Rows.Clear()
        ' The grid rows come from strProxySourceUrls, not from the file, so options changes show
        ' even though the file stays unchanged.
        For Each _sUrl As String In strProxySourceUrls.Split(CChar(vbTab))
            If _sUrl.Trim() <> String.Empty Then Me.dgInternetSources.Rows.Add(_sUrl.Trim())
        Next
        If File.Exists(_sFile) Then
            For Each _sLine As String In File.ReadAllLines(_sFile)
                _sLine = _sLine.Trim()
                If _sLine <> String.Empty And _sLine.StartsWith("#") = False And _sLine.ToLower().StartsWith(strUrlPrefix02) = False Then
                    Me.dgLocalSources.Rows.Add(_sLine)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The autostart: checks the proxies of the saved list again. bArgs(0) empties the found list
    ''' first, bArgs(1) starts the check.
    ''' </summary>
    Private Sub DoLoadProxysFile(ByVal objArgs As Object)
        ' Expects a two-element Boolean array, as built in DoFrm1Shown. If the saved list is
        ' missing, nothing is cleared or started.
        Dim _bArgs As Boolean() = CType(objArgs, Boolean())
        Dim _sFile As String = DoGetProxyFileName()
        If File.Exists(_sFile) = False Then Exit Sub
        If _bArgs(0) Then
            SyncLock LockListNewProxy
                ListNewProxy.Clear()
            End SyncLock
        End If
        ' Resets the check list on the UI thread before the file is read, so only this file's
        ' entries are checked.
        Me.Invoke(New voidDelegate(AddressOf DoPrepareSearch))
        DoFindProxiesInFiles(New List(Of String)(New String() {_sFile}))
        If _bArgs(1) Then StartSingleGUI()
    End Sub

    ''' <summary>
    ''' Counts the proxies of the saved list when it was written in the last two minutes; the hand
    ''' over to the autopilot is offered only then.
    ''' </summary>
    Private Sub DoReadListNewerThan2MinutesCount()
        Dim _sFile As String = DoGetProxyFileName()
        Dim _iCount As Integer = 0
        ' Only a list written within the last two minutes counts. A file written 90 seconds ago is
        ' counted, one written three minutes ago gives 0. Each non-blank line counts as one proxy.
        If File.Exists(_sFile) AndAlso File.GetLastWriteTime(_sFile) > Now.AddMinutes(-2) Then
            For Each _sLine As String In File.ReadAllLines(_sFile)
                If _sLine.Trim() <> String.Empty Then _iCount += 1
            Next
        End If
        eLastProxCheckCount = _iCount
        DoShowNewerButton()
    End Sub

    ''' <summary>
    ''' Reads the file name box from any thread, through Invoke when needed, and returns the trimmed
    ''' text.
    ''' </summary>
    Private Function DoGetProxyFileName() As String
        If Me.txtFileName.InvokeRequired = True Then
            Return CStr(Me.Invoke(New InvokeDoGetText(AddressOf DoGetProxyFileName)))
        Else
            Return Me.txtFileName.Text.Trim()
        End If
    End Function

    Private Sub DoShowNewerButton()
        If Me.btnProxies3NewerSelectedFile.InvokeRequired = True Then
            Me.Invoke(New voidDelegate(AddressOf DoShowNewerButton))
        Else
            Me.btnProxies3NewerSelectedFile.Visible = eLastProxCheckCount > 0
        End If
    End Sub

    Private Sub DoSetUserInfo(ByVal sName As String, ByVal sValue As String)
        If Me.Label1.InvokeRequired Then
            Me.Invoke(New SetTextPairDelegate(AddressOf DoSetUserInfo), New Object() {sName, sValue})
        Else
            ' The value is trimmed, so spaces around a lookup result do not show.
            Me.Label1.Text = sName & ": " & sValue.Trim()
        End If
    End Sub

    ''' <summary>
    ''' Hands the list to the autopilot: the record beside the program names the mode, the number
    ''' of newer proxies and the list file, for the autopilot to take over when this program ends.
    ''' </summary>
    Private Sub DoShutDownAutoPilot(ByVal eMode As AUTOPILOT_MODE, ByVal iCount As Integer, ByVal sFile As String)
        ' The time is written in the invariant culture, so its format does not depend on the
        ' user's regional settings.
        File.WriteAllLines(Application.StartupPath & strAutoPilotFile, New String() {
            "Mode=" & eMode.ToString(), "Count=" & iCount, "File=" & sFile,
            "Time=" & Now.ToString("yyyy-MM-dd HH:mm:ss", System.Globalization.CultureInfo.InvariantCulture)})
    End Sub

#End Region

End Class
