' Runs the proxy-checking side of the main window. On load it reads the settings file and builds
' the grids, and RunSingleGUI or StartSingleGUI then start the worker threads. Each client slot
' thread launches a helper program and passes it this window's handle; the helper reports back
' through message 74, which DefWndProc parses into that slot's arrays before signalling the slot's
' event. Checker threads take proxies waiting in lstProxy, fetch the judge page through each one
' and sort it by the headers returned. bStopThreads and typClientState decide when the threads
' quit, and StopProgram aborts whatever is still alive on close.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Web

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Per-slot text of the helper's last report, up to the strDoubleEnter marker. It is indexed by
    ''' the slot number the helper sends as its code and is sized in RunSingleGUI.
    ''' </summary>
    Private lastStartupReportText As String()
    ''' <summary>
    ''' Per-slot rest of the report, from the strDoubleEnter marker on (marker included). It is only
    ''' written when the marker is present, so it can hold an older report's tail.
    ''' </summary>
    Private lastStartupReportTextLower As String()
    ''' <summary>
    ''' Per-slot status code parsed from the start of the helper's report. StartOneWorkingClient
    ''' only shows the report when this equals ResponseCode.OK.
    ''' </summary>
    Private lastServerDWN As ResponseCode()
    ''' <summary>
    ''' Buffer reused for each incoming record; its runtime type tells GetLParam which structure to
    ''' unmarshal the message's LParam into.
    ''' </summary>
    Private processedStructureForInterface As mySocketStructure

    ''' <summary>
    ''' Handles message 74 itself and passes every other message to the base class. The record's
    ''' lCodeDWN picks one of three paths: a fatal status from -6 to -2, the interface reply, or a
    ''' per-slot report. Reports are parsed as a number, then the code separator, then text.
    ''' </summary>
    Protected Overrides Sub DefWndProc(ByRef m As System.Windows.Forms.Message)
        Select Case m.Msg
            Case 74
                Dim t As Type = processedStructureForInterface.GetType()
                Dim cntrStep As Integer = 0
                Dim lCode As Integer
                Dim idxEnter As Integer
                ' Copies the record out of the sender's memory before any field is read. Every
                ' later step works on this copy.
                processedStructureForInterface = m.GetLParam(t)
                lCode = CInt(processedStructureForInterface.lCodeDWN)
                ' Position of the first separator. It must be greater than zero for a report to be
                ' parsed, so a buffer that starts with the separator or has none is ignored.
                cntrStep = processedStructureForInterface.sBuffer.IndexOf(strCodeSeparator)
                If lCode <= -2 And lCode >= -6 Then
                    Select Case lCode
                        Case -2
                            ' Only shows a notice; the program keeps running.
                            MsgBox(strCorruptedFile, MsgBoxStyle.OkOnly, strAppName)
                            Exit Sub
                        Case -3
                            ' Offers the update page and keeps running either way.
                            If MsgBox(strFileNotFound & updateInfo.strDisplayURL, MsgBoxStyle.Information Or MsgBoxStyle.YesNo, strAppName) = MsgBoxResult.Yes Then
                                Process.Start(updateInfo.strUpdateURL)
                            End If
                            Exit Sub
                        Case -4
                            ' Stops the worker states before the dialog, so that checker loops
                            ' park while the user answers.
                            SignalThreadsToStopProcessing()
                            If MsgBox(strNewUpdateAvailable & updateInfo.strDisplayURL, MsgBoxStyle.YesNo Or MsgBoxStyle.Information, strAppName) = MsgBoxResult.Yes Then
                                Process.Start(updateInfo.strUpdateURL)
                                ' Gives the browser time to start before End closes this process.
                                Thread.Sleep(5000)
                            End If
                            End
                        Case -5
                            MsgBox(strVersionErrorProxy, MsgBoxStyle.Critical, strAppName)
                            End
                        ' Shows the key error and offers to delete the data file beside the
                        ' program. A failed delete is swallowed, and the program ends whatever the
                        ' answer.
                        Case -6
                            MsgBox(strWrongKey & Hex(-2147479519) & strAsk4NewKey, MsgBoxStyle.Critical, strAppName)
                            If MsgBox(strClearDatFile, MsgBoxStyle.YesNo, strAppName) = MsgBoxResult.Yes AndAlso File.Exists(Application.StartupPath & datFileName) Then
                                Try
                                    File.Delete(Application.StartupPath & datFileName)
                                    MsgBox(strClearDonePleaseRestart, MsgBoxStyle.Information, strAppName)
                                Catch ex As Exception
                                End Try
                            End If
                            End
                        Case Else
                            Exit Sub
                    End Select
                End If
                ' Code 1001 is the interface reply. Any other code is used as an index into the
                ' per-client arrays, so it must lie between 0 and iNumberOfRadifier - 1. A
                ' bad index, or arrays not yet created, throws inside the Try and the record is
                ' dropped.
                If lCode = iCallbackId Then
                    ' A separator at index 0 or missing means there is no code to parse, so the
                    ' interface reply is dropped and its waiting event is never set.
                    If cntrStep > 0 Then
                        Try
                            ' Example: if the separator is at index 3, characters 0 to 2 give the
                            ' HTTP code and the text starts at index 4. A code that does not parse
                            ' throws, and the reply is dropped.
                            m_httpRespCode = Convert.ToInt32(processedStructureForInterface.sBuffer.Substring(0, cntrStep).Trim())
                            cntrStep += 1
                            m_sHttpResult = processedStructureForInterface.sBuffer.Substring(cntrStep, processedStructureForInterface.sBuffer.Length - cntrStep)
                            idxEnter = m_sHttpResult.IndexOf(strDoubleEnter)
                            If idxEnter >= 0 Then
                                ' m_sRespFilePath takes the tail from the marker on, and
                                ' m_sHttpResult keeps only what comes before it.
                                m_sRespFilePath = m_sHttpResult.Substring(idxEnter, m_sHttpResult.Length - idxEnter)
                                m_sHttpResult = m_sHttpResult.Substring(0, idxEnter)
                            End If
                            ' Set only after all three fields are written, so the thread waiting
                            ' on this event reads a complete reply.
                            m_evt_AllHttpRespRec.Set()
                        Catch ex As Exception
                        End Try
                    End If
                ElseIf cntrStep > 0 Then
                    Try
                        ' When the client is Idle a report is dropped without touching the slot,
                        ' and its thread is not woken.
                        If typClientState <> ClientStateEnum.Idle Then
                            ' Same layout as the interface reply: the code before the separator,
                            ' then the text after it.
                            lastServerDWN(lCode) = Convert.ToInt32(processedStructureForInterface.sBuffer.Substring(0, cntrStep).Trim())
                            cntrStep += 1
                            lastStartupReportText(lCode) = processedStructureForInterface.sBuffer.Substring(cntrStep, processedStructureForInterface.sBuffer.Length - cntrStep)
                            idxEnter = lastStartupReportText(lCode).IndexOf(strDoubleEnter)
                            If idxEnter >= 0 Then
                                lastStartupReportTextLower(lCode) = lastStartupReportText(lCode).Substring(idxEnter, lastStartupReportText(lCode).Length - idxEnter)
                                lastStartupReportText(lCode) = lastStartupReportText(lCode).Substring(0, idxEnter)
                            End If
                            ' Wakes the slot thread blocked in StartOneWorkingClient. That thread
                            ' reads the arrays only after this point.
                            ThreadEvents(lCode).Set()
                        End If
                    Catch ex As Exception
                    End Try
                End If
            Case Else
                MyBase.DefWndProc(m)
        End Select
    End Sub

    ''' <summary>
    ''' Answering No cancels the close. Any other answer stores the settings and aborts the threads
    ''' before the window goes away.
    ''' </summary>
    Private Sub MainForm_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MsgBox(strAppCloseAsk, vbInformation Or MsgBoxStyle.YesNo, strAppName) = MsgBoxResult.No Then
            eventArgs.Cancel = True
            Exit Sub
        End If
        StopProgram()
    End Sub

    Private Sub Form_Initialize_Renamed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The handle is given to each helper on its command line, so helpers know which window to
        ' send their reports to.
        lngHandle = CInt(Me.Handle)
        strAppName = Application.ProductName
        strCoreName = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
        strVersion = Application.ProductVersion
        ' A licence file beside the program selects the Release client and hides the debug tab;
        ' without it the Debug client and its tab are shown.
        If File.Exists(Application.StartupPath & licFileName) Then
            appSettings.byteClientType = ClientTypeEnum.Release
            tabMainDebug.Visible = False
        Else
            appSettings.byteClientType = ClientTypeEnum.Debug
            tabMainDebug.Visible = True
        End If
        ' A numeric command line is read as a process id, and only for the Release client.
        ' Otherwise intCommandLinePID keeps its value.
        If Command.Trim() <> String.Empty AndAlso IsNumeric(Command.Trim()) AndAlso appSettings.byteClientType = ClientTypeEnum.Release Then
            intCommandLinePID = Convert.ToInt32(Command())
        End If
        ' These pages are removed from their tab controls, so they do not appear until some code
        ' adds them back.
        tabMain.TabPages.Remove(tabProxyFind)
        tabMain.TabPages.Remove(tabProxyCheck)
        tabDebug.TabPages.Remove(tabProxiesInfo)
        tabDebug.TabPages.Remove(tabSocketInfo)
        tabDebug.TabPages.Remove(tabGeoStuff)
        tabDebug.TabPages.Remove(tabRawAttributes)
        ' LoadSettings also calls SetCheckboxes and RefreshLists, so the settings and grid columns
        ' have to be in place before the sort list below is built.
        LoadSettings()
        DoEnableControlsProxySource(False, False, False, False, False)
        mainSplitter.Width = Me.Width - menuExportImport.Width
        FillSortByComboBox()
    End Sub

    ''' <summary>
    ''' Mirrors the expert-mode flag and the saved search flags onto the controls. Expert mode shows
    ''' the per-type checkboxes and grid columns, and hides the search-next button and label.
    ''' </summary>
    Private Sub SetCheckboxes()
        chkHttp.Visible = bExpertMode
        chkHttpsConnect.Visible = bExpertMode
        chkHttpsSSL.Visible = bExpertMode
        chkSOCKS4.Visible = bExpertMode
        chkSOCKS4A.Visible = bExpertMode
        chkSOCKS5.Visible = bExpertMode

        chkHttp.Checked = bSearchHTTP
        chkHttpsConnect.Checked = bSearchHTTPSConnect
        chkHttpsSSL.Checked = bSearchHTTPSSSL
        chkSOCKS4.Checked = bSearchSOCKS4
        chkSOCKS4A.Checked = bSearchSOCKS4A
        chkSOCKS5.Checked = bSearchSOCKS5

        btnSearchNext.Visible = Not bExpertMode
        lblSearchAfter.Visible = Not bExpertMode

        dtgProxies.Columns(strHTTP).Visible = bExpertMode
        dtgProxies.Columns(strHTTPS).Visible = bExpertMode
        dtgProxies.Columns(strSOCKS4).Visible = bExpertMode
        dtgProxies.Columns(strSOCKS5).Visible = bExpertMode

        chkSearchAfterHidden.Checked = bSearchAfterHidden
        RefreshLists()
    End Sub

    ''' <summary>
    ''' Rebuilds the info grid from scratch. UpdateProxiesInfoRow finds rows by the label in their
    ''' first cell, so a counter only shows when its row was added here; outside expert mode the
    ''' four counter rows are absent and their updates change nothing.
    ''' </summary>
    Private Sub RefreshLists()
        SyncLock oLockListProxyExport
            dtgProxiesInfo.Rows.Clear()
            dtgProxiesInfo.Rows.Add(strNeedToFind, strSearch)
            dtgProxiesInfo.Rows.Add(strProxyList, lstProxy.Count)
            If bExpertMode Then
                dtgProxiesInfo.Rows.Add(strSearchHTTP, intHTTPSearch)
                dtgProxiesInfo.Rows.Add(strSearchHTTPSConnect, intHTTPSConnectSearch)
                dtgProxiesInfo.Rows.Add(strSearchHTTPSSSL, intHTTPSSSLSearch)
                dtgProxiesInfo.Rows.Add(strSearchSOCKS4, intSOCKS4Search)
            End If
            If dtgProxiesInfo.CurrentRow IsNot Nothing Then dtgProxiesInfo.CurrentRow.Selected = False
        End SyncLock
    End Sub

    ''' <summary>
    ''' Builds lstFind from the comma-separated strSortBy and fills the sort grid from it. Entries
    ''' starting with the invalid marker are skipped, duplicates are kept once, and the list stops
    ''' at 20 entries.
    ''' </summary>
    Private Sub FillSortByComboBox()
        Dim strFind As String() = strSortBy.Split(CChar(","))
        Dim strFindString As String
        Dim oneFind As clsFind
        Dim oneFindPair As KeyValuePair(Of String, clsFind)
        SyncLock lockListFind
            lstFind.Clear()
        End SyncLock
        For Each strFindString In strFind
            ' The marker test trims the entry, but the dictionary key does not. " a" and "a"
            ' therefore count as two different entries.
            If Not strFindString.Trim.StartsWith(strFindIsInvalidMarker) Then
                SyncLock lockListFind
                    If Not lstFind.ContainsKey(strFindString) Then
                        oneFind = New clsFind
                        oneFind.strSortByValue = strFindString
                        oneFind.strSortByName = RSAEncodeString(oneFind.strSortByValue)
                        oneFind.strListDisplay = oneFind.strSortByValue
                        lstFind.Add(oneFind.strSortByValue, oneFind)
                    End If
                End SyncLock
            End If
            ' Checked after each entry, so lstFind holds at most 20. For example, 25 valid entries
            ' leave the last five unused.
            If lstFind.Count >= 20 Then Exit For
        Next strFindString

        dtgSortBy.Rows.Clear()
        SyncLock lockSortByRows
            For Each oneFindPair In lstFind
                ' Columns are the encoded name, the display text, two zero counters and the hidden
                ' status.
                dtgSortBy.Rows.Add(oneFindPair.Value.strSortByName, oneFindPair.Value.strListDisplay, 0, strStatusHidden, 0)
            Next oneFindPair
            If dtgSortBy.CurrentRow IsNot Nothing Then dtgSortBy.CurrentRow.Selected = False
        End SyncLock

    End Sub

    ''' <summary>
    ''' Calls from worker threads are marshalled onto the UI thread. Only Working and Searching move
    ''' to a stopping state. The form is hidden, because the caller ends the program next.
    ''' </summary>
    Private Sub SignalThreadsToStopProcessing()
        ' Invoke waits until the UI thread has run the method, so the state change is in place
        ' when the caller goes on to end the program.
        If Me.InvokeRequired Then
            Me.Invoke(New voidDelegate(AddressOf SignalThreadsToStopProcessing))
        Else
            Me.Visible = False
            If typClientState = ClientStateEnum.Working Then
                typClientState = ClientStateEnum.StoppingWork
            ElseIf typClientState = ClientStateEnum.Searching Then
                typClientState = ClientStateEnum.StoppingSearch
            End If
        End If
    End Sub

    Private Sub StartNewClient()
        ' Starts the helper with this window's handle and the client arguments, minimized and
        ' without focus. Shell returns without waiting for the helper.
        Shell(Application.StartupPath & exeFileName & CStr(lngHandle) & strClientArgs, AppWinStyle.MinimizedNoFocus, False, -1)
    End Sub

    ''' <summary>
    ''' Runs only the checker threads over the proxies already in lstProxy and blocks until they
    ''' finish. Outside expert mode no threads start, and it goes straight to re-enabling the
    ''' controls.
    ''' </summary>
    Private Sub StartSingleGUI()
        ThreadChecker = New Thread(0 To iNumberOfChecker - 1) {}

        If bExpertMode Then
            ' Set before the checkers start, so each one exits as soon as it finds nothing left
            ' waiting to be checked.
            bStopThreads = True

            Dim intCurrentThread As Integer = 0
            For intCurrentThread = 0 To iNumberOfChecker - 1
                ThreadChecker(intCurrentThread) = New Thread(AddressOf StartGUINowSub)
                ThreadChecker(intCurrentThread).IsBackground = True
                ThreadChecker(intCurrentThread).Start(intCurrentThread)
            Next intCurrentThread

            For intCurrentThread = 0 To iNumberOfChecker - 1
                ThreadChecker(intCurrentThread).Join()
            Next intCurrentThread
        End If

        Call DoEnableControls(False, True, True, False)
        Call DoEnableControlsSearchInternet(True, True, True, True)
        Call DoEnableControlsProxySource(True, True, True, False, True)
        Call DoStatusText(strTerminatedAllChecks)

        MsgBox(strTerminatedAllChecks)
    End Sub

    ''' <summary>
    ''' Starts one client thread per slot and, in expert mode, the checker threads, then blocks
    ''' until all of them finish and re-enables the controls.
    ''' </summary>
    Private Sub RunSingleGUI()
        ' All per-slot arrays are created before any slot thread starts, because DefWndProc may
        ' write into them as soon as a helper reports.
        ThreadRadify = New Thread(0 To iNumberOfRadifier - 1) {}
        ThreadEvents = New AutoResetEvent(0 To iNumberOfRadifier - 1) {}
        lastStartupReportText = New String(0 To iNumberOfRadifier - 1) {}
        lastStartupReportTextLower = New String(0 To iNumberOfRadifier - 1) {}
        lastServerDWN = New ResponseCode(0 To iNumberOfRadifier - 1) {}

        ThreadChecker = New Thread(0 To iNumberOfChecker - 1) {}

        Dim intCurrentThread As Integer = 0
        For intCurrentThread = 0 To iNumberOfRadifier - 1
            ' A slot's event and report fields are reset before its thread starts, so a wait never
            ' sees an earlier run's report.
            ThreadEvents(intCurrentThread) = New AutoResetEvent(False)
            lastStartupReportText(intCurrentThread) = String.Empty
            lastStartupReportTextLower(intCurrentThread) = String.Empty
            lastServerDWN(intCurrentThread) = ResponseCode.None

            ThreadRadify(intCurrentThread) = New Thread(AddressOf StartOneWorkingClient)
            ThreadRadify(intCurrentThread).IsBackground = True
            ThreadRadify(intCurrentThread).Start(intCurrentThread)
        Next intCurrentThread

        If bExpertMode Then
            For intCurrentThread = 0 To iNumberOfChecker - 1
                ThreadChecker(intCurrentThread) = New Thread(AddressOf StartGUINowSub)
                ThreadChecker(intCurrentThread).IsBackground = True
                ThreadChecker(intCurrentThread).Start(intCurrentThread)
            Next intCurrentThread
        End If

        ' While this is False, the checkers keep polling for new proxies even when none are
        ' waiting.
        bStopThreads = False

        For intCurrentThread = 0 To iNumberOfRadifier - 1
            ThreadRadify(intCurrentThread).Join()
        Next intCurrentThread
        ' Set after every client thread has ended, so the checkers check what is left in lstProxy
        ' and then exit.
        bStopThreads = True

        If bExpertMode Then
            For intCurrentThread = 0 To iNumberOfChecker - 1
                ThreadChecker(intCurrentThread).Join()
            Next intCurrentThread
        End If

        Call DoEnableControls(False, True, True, False)
        Call DoEnableControlsProxySource(True, True, True, False, True)
        Call DoStatusText(strTerminatedAllChecks)

        MsgBox(strTerminatedAllChecks)
    End Sub

    ''' <summary>
    ''' Checker loop for one thread. It takes the next proxy waiting in lstProxy, fetches
    ''' strCheckURL through it and classifies the proxy from the returned headers. The loop ends
    ''' when the count limit is reached, or when bStopThreads is set and nothing is left to check.
    ''' </summary>
    Private Sub StartGUINowSub(ByVal objThreadNumber As Object)
        Dim responseCode As ResponseCode
        Dim headerParts As String()
        Dim intFoundCount As Integer
        Dim httpClient As clsHttpClient
        Dim oneProxy As clsProxy = Nothing
        httpClient = New clsHttpClient
        Dim strHeaders As String = String.Empty
        Dim strResponse As String = String.Empty
        Do
            ' Every pass sleeps two seconds first, and longer while a stopping state is set.
            Thread.Sleep(2000)
            While typClientState = ClientStateEnum.StoppingWork Or typClientState = ClientStateEnum.StoppingSearch
                Thread.Sleep(2000)
            End While
            ' A limit of zero or less means no limit. Otherwise only the counters whose count flag
            ' is set are added up; for example, 3 HTTP plus 2 HTTPS-SSL against a limit of 5 ends
            ' the loop.
            If intMaxProxiesToFind > 0 Then
                intFoundCount = 0
                If bCountHTTP Then
                    intFoundCount += intHTTPSearch
                End If
                If bCountHTTPSConnect Then
                    intFoundCount += intHTTPSConnectSearch
                End If
                If bCountHTTPSSSL Then
                    intFoundCount += intHTTPSSSLSearch
                End If
                If intFoundCount >= intMaxProxiesToFind Then
                    Exit Do
                End If
            End If
            If lstProxy.Count > 0 Then
                Dim proxyPair As KeyValuePair(Of String, clsProxy)
                SyncLock lockListProxy
                    oneProxy = Nothing
                    For Each proxyPair In lstProxy
                        ' The first waiting proxy is claimed by storing it again as Checking under
                        ' the same key, inside the lock, so two checkers never take the same one.
                        If proxyPair.Value.typState = ProxyCheckState.WaitForChecking Then
                            oneProxy = proxyPair.Value
                            lstProxy.Remove(proxyPair.Key)
                            oneProxy.typState = ProxyCheckState.Checking
                            lstProxy.Add(proxyPair.Key, oneProxy)
                            ' Leaves the loop right after changing the dictionary, so the
                            ' enumerator is never advanced over a modified collection.
                            Exit For
                        End If
                    Next proxyPair
                End SyncLock
                If oneProxy Is Nothing Then
                    If Not bStopThreads Then
                        Continue Do
                    End If
                    Exit Do
                End If
                ' Fetches through ip:port with 5000 ms timeouts. The response text, responseCode
                ' and the measured time come back through the ByRef arguments.
                httpClient.GetPage(strCheckURL, oneProxy.strResponse, responseCode, False, strHeaders, System.Text.Encoding.UTF8, True, -1, False, String.Empty, oneProxy.strIP & strPortSeparator & oneProxy.strPort, 5000, 5000, oneProxy.intResponseTime)
                If responseCode = ResponseCode.OK And Not (oneProxy.strResponse = String.Empty) Then
                    ' The response is lowercased and split on strResponseSeparator, which is first
                    ' replaced with Chr(254). Only a split into exactly seven parts is classified,
                    ' and only the first six are examined.
                    strResponse = oneProxy.strResponse.ToLower().Replace(strResponseSeparator, CStr(Chr(254)))
                    headerParts = strResponse.Split(Chr(254))
                    If headerParts.Length = 7 Then
                        oneProxy.typHeaderState = ProxyHeaderState.Parsed
                        ' The tests run in order and the first match wins. Our own address in any
                        ' part makes the proxy Transparent; five empty parts plus an elite sixth
                        ' part make it Elite; the proxy's own IP, or any IP address, makes it
                        ' Anonymous; anything else is Unknown and Unparsed.
                        If headerParts(0).Trim().IndexOf(strSearch) >= 0 Or headerParts(1).Trim().IndexOf(strSearch) >= 0 Or
                           headerParts(2).Trim().IndexOf(strSearch) >= 0 Or headerParts(3).Trim().IndexOf(strSearch) >= 0 Or
                           headerParts(4).Trim().IndexOf(strSearch) >= 0 Or headerParts(5).Trim().IndexOf(strSearch) >= 0 Then
                            oneProxy.typAnonymity = ProxyAnonymity.Transparent
                            SyncLock lockHTTPSearch
                                intHTTPSearch += 1
                            End SyncLock
                            UpdateProxiesInfoRow(strSearchHTTP, CStr(intHTTPSearch))
                        ElseIf headerParts(0).Trim() = String.Empty And headerParts(1).Trim() = String.Empty And
                               headerParts(2).Trim() = String.Empty And headerParts(3).Trim() = String.Empty And
                               headerParts(4).Trim() = String.Empty And IsEliteHeader(headerParts(5).Trim()) Then
                            oneProxy.typAnonymity = ProxyAnonymity.Elite
                            SyncLock lockHTTPSSSLSearch
                                intHTTPSSSLSearch += 1
                            End SyncLock
                            UpdateProxiesInfoRow(strSearchHTTPSSSL, CStr(intHTTPSSSLSearch))
                        ElseIf headerParts(0).Trim().IndexOf(oneProxy.strIP) >= 0 Or headerParts(1).Trim().IndexOf(oneProxy.strIP) >= 0 Or
                               headerParts(2).Trim().IndexOf(oneProxy.strIP) >= 0 Or headerParts(3).Trim().IndexOf(oneProxy.strIP) >= 0 Or
                               headerParts(4).Trim().IndexOf(oneProxy.strIP) >= 0 Or headerParts(5).Trim().IndexOf(oneProxy.strIP) >= 0 Then
                            oneProxy.typAnonymity = ProxyAnonymity.Anonymous
                            SyncLock lockHTTPSConnectSearch
                                intHTTPSConnectSearch += 1
                            End SyncLock
                            UpdateProxiesInfoRow(strSearchHTTPSConnect, CStr(intHTTPSConnectSearch))
                        ElseIf IsIPAddress(headerParts(0).Trim()) Or IsIPAddress(headerParts(1).Trim()) Or
                               IsIPAddress(headerParts(2).Trim()) Or IsIPAddress(headerParts(3).Trim()) Or
                               IsIPAddress(headerParts(4).Trim()) Or IsIPAddress(headerParts(5).Trim()) Then
                            oneProxy.typAnonymity = ProxyAnonymity.Anonymous
                            SyncLock lockHTTPSConnectSearch
                                intHTTPSConnectSearch += 1
                            End SyncLock
                            UpdateProxiesInfoRow(strSearchHTTPSConnect, CStr(intHTTPSConnectSearch))
                        Else
                            oneProxy.typAnonymity = ProxyAnonymity.Unknown
                            oneProxy.typHeaderState = ProxyHeaderState.Unparsed
                        End If
                    Else
                        oneProxy.typAnonymity = ProxyAnonymity.Unknown
                        oneProxy.typHeaderState = ProxyHeaderState.Unparsed
                    End If
                Else
                    ' Any non-OK code or empty response marks the proxy Dead and counts it in the
                    ' SOCKS4 counter's row.
                    oneProxy.typAnonymity = ProxyAnonymity.Dead
                    SyncLock lockSOCKS4Search
                        intSOCKS4Search += 1
                    End SyncLock
                    UpdateProxiesInfoRow(strSearchSOCKS4, CStr(intSOCKS4Search))
                End If
                If Not (oneProxy.typAnonymity = ProxyAnonymity.Dead) And Not (oneProxy.typAnonymity = ProxyAnonymity.Unknown) Then
                    ' The speed class is set only for classified live proxies. Example: 1200 ms is
                    ' over 1000 and within 5000, so it is Medium. A negative or over-5000 time is
                    ' Slow.
                    If oneProxy.intResponseTime >= 0 And oneProxy.intResponseTime <= 1000 Then
                        oneProxy.typSpeed = ProxySpeed.Fast
                    ElseIf oneProxy.intResponseTime > 1000 And oneProxy.intResponseTime <= 5000 Then
                        oneProxy.typSpeed = ProxySpeed.Medium
                    Else
                        oneProxy.typSpeed = ProxySpeed.Slow
                    End If
                End If
                ' Stored again as Complete under ip, separator and port, so the next scan passes
                ' over it.
                SyncLock lockListProxy
                    lstProxy.Remove(oneProxy.strIP & strPortSeparator & oneProxy.strPort)
                    oneProxy.typState = ProxyCheckState.Complete
                    lstProxy.Add(oneProxy.strIP & strPortSeparator & oneProxy.strPort, oneProxy)
                End SyncLock
                ' Called outside the list lock; UpdateProxyRow takes its own locks.
                UpdateProxyRow(oneProxy)
            ElseIf bStopThreads Then
                ' Nothing was found to check, and nothing more will come.
                Exit Do
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Ends what the program started: the search, crawl, checker and helper threads. The filter
    ''' choices are kept first.
    ''' </summary>
    Private Sub StopProgram()
        ' Settings are stored before any thread is aborted.
        DoStoreSettings()
        eState = STATE.Quit
        ' Any of these threads may never have been created, so each is tested for Nothing and only
        ' live ones are aborted.
        For Each oThread As Thread In New Thread() {m_thProxy, m_thProxyHttp, m_thProx2txt}
            If oThread IsNot Nothing AndAlso oThread.IsAlive Then oThread.Abort()
        Next
        For Each oThreads As Thread() In New Thread()() {ThreadRadify, ThreadChecker}
            ' ThreadChecker can hold Nothing entries when expert mode was off, so each entry is
            ' tested as well.
            If oThreads Is Nothing Then Continue For
            For Each oThread As Thread In oThreads
                If oThread IsNot Nothing AndAlso oThread.IsAlive Then oThread.Abort()
            Next
        Next
    End Sub

    ''' <summary>
    ''' Reads the settings file beside the program into the globals and shows them.
    ''' </summary>
    Private Sub LoadSettings()
        ' Keys are matched without regard to case. A later line with the same key overwrites an
        ' earlier one.
        Dim dicSet As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Dim sFile As String = Application.StartupPath & strSettingsFile
        If File.Exists(sFile) Then
            For Each sLine As String In File.ReadAllLines(sFile)
                Dim iEq As Integer = sLine.IndexOf("="c)
                ' A line counts only if it has a non-empty key before its first "=" and does not
                ' start with "#". Example: "Fast = 800" gives key "Fast" and value "800".
                If iEq > 0 AndAlso Not sLine.TrimStart().StartsWith("#") Then dicSet(sLine.Substring(0, iEq).Trim()) = sLine.Substring(iEq + 1).Trim()
            Next
        End If
        ' Commas in the source list are turned into tabs, and a non-empty list marks the source as
        ' changed.
        strProxySourceUrls = GetSet(dicSet, "ProxySourceUrls", String.Empty).Replace(",", vbTab)
        dSettingsGlobal.bIniSourceChanged = strProxySourceUrls <> String.Empty
        ' The current global is the default when the key is missing. A present value that CInt or
        ' CBool cannot read throws out of LoadSettings.
        intSetFast = CInt(GetSet(dicSet, "Fast", intSetFast))
        intSetMedium = CInt(GetSet(dicSet, "Medium", intSetMedium))
        intSetSlow = CInt(GetSet(dicSet, "Slow", intSetSlow))
        intSetTimeOutUrl = CInt(GetSet(dicSet, "TimeOutConnect", intSetTimeOutUrl))
        intSetTimeOutRespons = CInt(GetSet(dicSet, "TimeOutReadWrite", intSetTimeOutRespons))
        intSetTimeOutSearchUrl = CInt(GetSet(dicSet, "TimeOutSearchUrl", intSetTimeOutSearchUrl))
        intSetNrLoopsActualPath = CInt(GetSet(dicSet, "NrLoopsActualPath", intSetNrLoopsActualPath))
        m_bSettings_OK = CBool(GetSet(dicSet, "CheckAnonymity", m_bSettings_OK))
        bSettingsCheckServer = CBool(GetSet(dicSet, "CheckServer", bSettingsCheckServer))
        bSettingsCheckUseRedirect = CBool(GetSet(dicSet, "UseRedirect", bSettingsCheckUseRedirect))
        bSettingsCheckCountryCode = CBool(GetSet(dicSet, "CheckCountryCode", bSettingsCheckCountryCode))
        ' Only the autostart that checks the saved list again can be chosen; an unlimited start
        ' needs a licence.
        If GetSet(dicSet, "AutoStart", "0") = CStr(START_AUTOSTART.Latest_30) Then dSettingsGlobal.eStart = START_AUTOSTART.Latest_30
        strApprox_CountryOpt_Url = GetSet(dicSet, "CountryUrl", String.Empty)
        strUrlTocCheck = GetSet(dicSet, "UrlToCheck", String.Empty)
        strUrlTocCheck02 = GetSet(dicSet, "UrlToCheck02", String.Empty)
        strUrlTocCheck03 = GetSet(dicSet, "UrlToCheck03", String.Empty)
        strAttrib_TestSearch01 = GetSet(dicSet, "TestSearch01", String.Empty)
        strAttrib_TestSearch02 = GetSet(dicSet, "TestSearch02", String.Empty)
        strAttrib_TestSearch03 = GetSet(dicSet, "TestSearch03", String.Empty)
        ' A missing key gives an empty string here, not the old value.
        strCheckURL = GetSet(dicSet, "JudgeUrl", String.Empty)
        strSearch = GetSet(dicSet, "MyAddress", String.Empty)
        updateInfo.strUpdateURL = GetSet(dicSet, "UpdateUrl", String.Empty)
        updateInfo.strDisplayURL = updateInfo.strUpdateURL
        URL_PURCHASE_ONLINE = GetSet(dicSet, "PurchaseUrl", String.Empty)
        txtFileName.Text = GetSet(dicSet, "ProxyFile", String.Empty)
        ' SetCheckboxes runs last, so the controls reflect every value read above.
        RefreshLicense()
        SetCheckboxes()
    End Sub

    Private Function GetSet(ByVal dicSet As Dictionary(Of String, String), ByVal sKey As String, ByVal sDefault As String) As String
        ' A key that is present with an empty value returns that empty value, not the default.
        If dicSet.ContainsKey(sKey) Then Return dicSet(sKey)
        Return sDefault
    End Function

    ''' <summary>
    ''' One client slot: starts its helper, waits for the helper's start report that DefWndProc puts
    ''' into the slot, then crawls the source pages in this slot.
    ''' </summary>
    Private Sub StartOneWorkingClient(ByVal objSlot As Object)
        Dim intSlot As Integer = CInt(objSlot)
        Try
            ' A failed launch is ignored. The slot then waits out the timeout and still crawls.
            StartNewClient()
        Catch ex As Exception
        End Try
        ' Waits at most intSetTimeOutUrl ms for DefWndProc to signal this slot. The report is
        ' shown only if it arrived in time with an OK code.
        If ThreadEvents(intSlot).WaitOne(intSetTimeOutUrl) AndAlso lastServerDWN(intSlot) = ResponseCode.OK Then
            DoStatusText(lastStartupReportText(intSlot))
        End If
        ' Crawling starts whether or not a report arrived.
        ThreadManager_Proc(intSlot)
    End Sub

    ''' <summary>
    ''' Marshals to the grid's thread when needed. Every row whose first cell equals strName gets
    ''' the value, and if no row matches nothing changes.
    ''' </summary>
    Private Sub UpdateProxiesInfoRow(ByVal strName As String, ByVal strValue As String)
        If dtgProxiesInfo.InvokeRequired Then
            dtgProxiesInfo.Invoke(New SetStatusCallback(AddressOf UpdateProxiesInfoRow), New Object() {strName, strValue})
        Else
            For Each oRow As DataGridViewRow In dtgProxiesInfo.Rows
                If CStr(oRow.Cells(0).Value) = strName Then oRow.Cells(1).Value = strValue
            Next
        End If
    End Sub

    ''' <summary>
    ''' Shows a checked proxy's type and speed in its row of the found list, and keeps an alive
    ''' one for saving: its speed class comes from the thresholds in the options, and a proxy
    ''' slower than the slow threshold is not kept.
    ''' </summary>
    Private Sub UpdateProxyRow(ByVal oneProxy As clsProxy)
        ' Runs on the checker's thread: the crawl holds LockListNewProxy while it waits for the
        ' window, so only the grid is updated on the window's thread.
        Dim oNewProxy As NewProxy = Nothing
        ' eType and eSpeed stay at zero unless set below. Zero in either means the proxy is not
        ' kept.
        Dim oProx As New Proxy
        SyncLock LockListNewProxy
            ' The new-proxy list uses "-" between IP and port, unlike the separator used for
            ' lstProxy and dicAlreadyChecked.
            ListNewProxy.TryGetValue(oneProxy.strIP & "-" & oneProxy.strPort, oNewProxy)
        End SyncLock
        Select Case oneProxy.typAnonymity
            Case ProxyAnonymity.Transparent
                oProx.eType = PROXY_TYPE.Transparent
            Case ProxyAnonymity.Anonymous
                oProx.eType = PROXY_TYPE.Anonymous
            Case ProxyAnonymity.Elite
                oProx.eType = PROXY_TYPE.Elite
        End Select
        ' Thresholds are checked in order. Example: with options of 500, 2000 and 8000 ms, a 1500
        ' ms proxy is Medium and a 9000 ms one gets no speed.
        If oneProxy.intResponseTime <= intSetFast Then
            oProx.eSpeed = PROXY_SPEED.Fast
        ElseIf oneProxy.intResponseTime <= intSetMedium Then
            oProx.eSpeed = PROXY_SPEED.Medium
        ElseIf oneProxy.intResponseTime <= intSetSlow Then
            oProx.eSpeed = PROXY_SPEED.Slow
        End If
        If oNewProxy IsNot Nothing Then
            ' The anonymity value is converted by its name, so VPN_MODE needs a member with the
            ' same name or Parse throws.
            oNewProxy.ProxyMode = [Enum].Parse(GetType(VPN_MODE), oneProxy.typAnonymity.ToString())
            oNewProxy.ResponseTime = oneProxy.intResponseTime
            oNewProxy.ProxyStatus = PROXY_CHECK_STATUS.Checked
            ' Example text: "Medium (1500 ms)". Dead, Unknown and too-slow proxies keep their old
            ' result text.
            If oProx.eSpeed <> 0 And oProx.eType <> 0 Then oNewProxy.ResultInfo = oProx.eSpeed.ToString() & " (" & oneProxy.intResponseTime & " ms)"
            oProx.sCountry = oNewProxy.ProxyCountry
            DoShowProxyRow(oNewProxy)
        End If
        If oProx.eType <> 0 And oProx.eSpeed <> 0 Then
            oProx.sProxy = oneProxy.strIP & strPortSeparator & oneProxy.strPort
            SyncLock AlreadyCheckedLock
                ' A later check of the same proxy overwrites the earlier entry.
                dicAlreadyChecked(oProx.sProxy) = oProx
            End SyncLock
        End If
    End Sub

    Private Sub DoShowProxyRow(ByVal newProxy As NewProxy)
        If Me.dgvShowNewIP.InvokeRequired = True Then
            ' Marshals to the window's thread when needed. Each row whose first two cells match
            ' the IP and port gets the new type, result text and status.
            Invoke(New SetProxyStatusCallback(AddressOf DoShowProxyRow), New Object() {newProxy})
        Else
            SyncLock LockDataGridViewNewProxyInfo
                For Each oRow As DataGridViewRow In dgvShowNewIP.Rows
                    If CStr(oRow.Cells(0).Value) = newProxy.IPAdress AndAlso CStr(oRow.Cells(1).Value) = newProxy.Port Then
                        oRow.Cells(4).Value = newProxy.ProxyMode.ToString()
                        oRow.Cells(5).Value = newProxy.ResultInfo
                        oRow.Cells(6).Value = newProxy.ProxyStatus.ToString()
                    End If
                Next
            End SyncLock
        End If
    End Sub

End Class
