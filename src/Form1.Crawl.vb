Imports System.Text
Imports System.Text.RegularExpressions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Các luồng cho 1 Action
    Private ThreadManager As System.Threading.Thread
    ''' <summary>
    ''' Worker threads aborted by StopCheckProxy for indexes 0 to iNumberOfRadifier - 1, so the
    ''' array must hold at least that many entries when a stop is requested.
    ''' </summary>
    Private ThreadRadify() As System.Threading.Thread
    ''' <summary>
    ''' Aborted in StopCheckProxy only when b_AutoDeleteProxy is True; otherwise these threads keep
    ''' running after a stop.
    ''' </summary>
    Private ThreadChecker() As System.Threading.Thread
    ''' <summary>
    ''' One event per worker slot: GetIPProxy waits on the entry at index LastLine for up to 70
    ''' seconds, so there must be an entry for every slot number passed to ThreadManager_Proc.
    ''' </summary>
    Private ThreadEvents() As System.Threading.AutoResetEvent

    ''' <summary>
    ''' Worker loop for one slot (e is the slot index). Each round it claims one unprocessed client
    ''' page and fetches its text with GetIPProxy. It extracts IP/port pairs with FindIPAddressPath
    ''' and, for level-0 pages only, collects further page URLs through ExecuteRadifyDetail. It then
    ''' moves the page to FinishCheck and queues the new URLs as level-1 clients. The loop ends only
    ''' when ClientList is empty at the start of a round.
    ''' </summary>
    Private Sub ThreadManager_Proc(ByVal e As Object)
        Dim LastLine As Integer = e
        Dim StrProxy As String = String.Empty
        Dim StrTime As String = String.Empty
        Dim ArrayExInfo As New ArrayList
        Dim SwCheckerFirst As Boolean = False
        Dim varIn As String = String.Empty
        Dim ClientInfoView As ClientInfo = Nothing
        Dim CheckerRet As String = String.Empty
        Dim CheckerStatus As CHECKER_STATUS

        ' Staggers the start of each slot: slot 0 begins at once, and slot 3 waits 30 seconds.
        Threading.Thread.Sleep(e * 10000)

        While True
            While CurrentModeUse = ModeUse.PAUSE
                Threading.Thread.Sleep(2000)
            End While
            SyncLock LockClientInfo
                If ClientList.Count = 0 Then
                    ' Leaves the outer loop and so ends this worker; the SyncLock is released on
                    ' the way out.
                    Exit While
                End If
TIEP:           'Lấy client đầu tiên trong danh sách có trạng thái chưa kiểm tra
                ' Per-round values are reset so nothing from the previous page leaks into this
                ' one.
                CheckerRet = String.Empty
                varIn = String.Empty
                StrProxy = String.Empty
                StrTime = String.Empty
                CheckerStatus = 0
                ArrayExInfo.Clear()
                ClientInfoView = Nothing
                ' Takes the first Unprocessed entry in enumeration order. If none is found,
                ' ClientInfoView is left on the last entry enumerated, but CheckerRet stays empty,
                ' so the round is skipped.
                For Each itemClient As KeyValuePair(Of String, ClientInfo) In ClientList
                    ClientInfoView = itemClient.Value
                    If ClientInfoView.CheckStatus = CHECK_STATUS.Unprocessed Then
                        CheckerRet = itemClient.Key
                        varIn = ClientInfoView.ProxyHideStr
                        Exit For
                    End If
                Next

                'Kiểm tra cùng 1 IP, có cái nào đang Processing hay ko?
                For Each itemClient As KeyValuePair(Of String, ClientInfo) In ClientList
                    ' Gives up the candidate when another entry with the same ProxyHideStr is
                    ' already Processing. Within a ProxyHideStr group, at most one page is claimed
                    ' at a time across all workers.
                    If itemClient.Value.ProxyHideStr = varIn Then
                        If itemClient.Value.CheckStatus = CHECK_STATUS.Processing Then
                            CheckerRet = String.Empty
                            Exit For
                        End If
                    End If
                Next

                ' The claim happens inside LockClientInfo, so two workers cannot mark the same
                ' entry Processing.
                If CheckerRet <> String.Empty Then
                    DoStatusText(CheckerRet)
                    ' Removing and re-adding under the same key stores the updated status and the
                    ' slot number in LineInfo.
                    ClientList.Remove(CheckerRet)
                    ClientInfoView.CheckStatus = CHECK_STATUS.Processing
                    ClientInfoView.LineInfo = LastLine
                    ClientList.Add(CheckerRet, ClientInfoView)
                    ' The CHECK_STATUS overload turns the client's grid row yellow.
                    DoSetRequest(ClientInfoView, CHECK_STATUS.Processing)
                End If
            End SyncLock
            ' Nothing claimable: either everything left is Processing in another worker or its
            ' group is busy. The worker polls again in 3 seconds instead of exiting.
            If CheckerRet = String.Empty Then
                Threading.Thread.Sleep(3000)
                Continue While
            End If

            If CheckerRet <> String.Empty And Not ClientInfoView Is Nothing Then
                ' The return value is not used. On an exception, StrProxy and StrTime come back
                ' empty and CheckerStatus comes back as 0, so the HaveIP branch below is skipped.
                GetIPProxy(LastLine, CheckerRet, StrProxy, StrTime, CheckerStatus, False)
                While CurrentModeUse = ModeUse.PAUSE
                    Threading.Thread.Sleep(2000)
                End While
                ' Pages without HaveIP are still marked Processed and moved to FinishCheck below,
                ' with no addresses recorded.
                If CheckerStatus = CHECKER_STATUS.HaveIP Then
                    FindIPAddressPath(ClientInfoView, StrTime)
                    ' Only seed pages (level 0) are expanded. Pages queued from them get
                    ' RadifyLevel 1, so links are followed one level deep.
                    If ClientInfoView.RadifyLevel = 0 Then
                        ClientInfoView.ExecuteRadifyDetail(StrProxy, "", ArrayExInfo)
                    End If
                End If
            End If

            ' Set before the entry is moved, so FinishCheck receives it as Processed.
            ClientInfoView.CheckStatus = CHECK_STATUS.Processed

            SyncLock LockClientInfo
                ' The finished page leaves ClientList. A duplicate key already in FinishCheck is
                ' not replaced.
                ClientList.Remove(CheckerRet)
                SyncLock LockFinishCheck
                    If Not FinishCheck.ContainsKey(CheckerRet) Then
                        FinishCheck.Add(CheckerRet, ClientInfoView)
                    End If
                End SyncLock

                ' Keeps a page from queueing itself again. ArrayList.Remove removes only the first
                ' occurrence.
                ArrayExInfo.Remove(CheckerRet)
                ' Each discovered URL inherits the parent's ProxyHide, so its work counts toward
                ' the parent's grid row. ProxyHideStr is recomputed from the URL itself for the
                ' busy-group check above.
                For Each itemClient As String In ArrayExInfo
                    Dim addClientInfoView As New ClientInfo
                    With addClientInfoView
                        .ProxyHide = ClientInfoView.ProxyHide
                        .ProxyUrl = itemClient
                        .ProxyHideStr = GetProxyHide(itemClient)
                        .CheckStatus = CHECK_STATUS.Unprocessed
                        .RadifyLevel = 1
                    End With
                    If Not ClientList.ContainsKey(itemClient) Then ClientList.Add(itemClient, addClientInfoView)
                Next

                While CurrentModeUse = ModeUse.PAUSE
                    Threading.Thread.Sleep(2000)
                End While

                ' The Integer overload adds the number of links found to the parent's row. For
                ' example, a page listing 5 links, one of them itself, adds 4, including links
                ' that were already queued.
                DoSetRequest(ClientInfoView, ArrayExInfo.Count)

                ' The parent's row turns green only when no entry sharing its ProxyHide remains in
                ' ClientList, meaning the whole seed group is done.
                SwCheckerFirst = True
                For Each itemClient As KeyValuePair(Of String, ClientInfo) In ClientList
                    If itemClient.Value.ProxyHide = ClientInfoView.ProxyHide Then
                        SwCheckerFirst = False
                        Exit For
                    End If
                Next
            End SyncLock
            If SwCheckerFirst = True Then
                DoSetRequest(ClientInfoView, CHECK_STATUS.Processed)
            End If

            Threading.Thread.Sleep(3000)
        End While
    End Sub

    ''' <summary>
    ''' Fetches the text for one page URL. Results come back through the ByRef strip, strTime and
    ''' CheckerStatus; the return value only tells Success from Failed. .onion addresses are checked
    ''' in-process with Checker. Any other address is handed to a launched process, and the results
    ''' are read from the per-slot arrays for LastLine.
    ''' </summary>
    Private Function GetIPProxy(ByVal LastLine As Integer, ByVal strProxy As String, ByRef strip As String, ByRef strTime As String, ByRef CheckerStatus As CHECKER_STATUS, ByVal ExtraOption As Boolean) As RETURN_STATUS
        Try
            Dim i As Integer = -1
            Dim StrHWND As String = ""
            Dim StrSection As String = ""
            Dim CheckerRet As CHECKER_STATUS

            While CurrentModeUse = ModeUse.PAUSE
                Threading.Thread.Sleep(2000)
            End While

            ' Every "https:" in the address becomes "http:" before either path runs.
            strProxy = strProxy.Replace("https:", "http:")
            If strProxy.ToLower.EndsWith(".onion") Or strProxy.ToLower.EndsWith(".onion/") Then
                Dim fhttp As New Checker
                Dim strOnion As String = String.Empty
                ' The fetched text lands in strip and the status in CheckerRet; the empty strOnion
                ' is passed in the same position.
                fhttp.CheckWithLog(strProxy, strip, CheckerRet, False, strOnion, Encoding.UTF8, True, -1, False, String.Empty, String.Empty, 20000, 60000, 0)
                strTime = strip
                If strProxy.ToLower.EndsWith(".onion/") Then
                    strTime = strTime.Replace("&#x09;", String.Empty)
                    strTime = strTime.Replace(","c, ":"c)
                    strTime = strTime.Replace("https:", String.Empty)
                    While True
                        If strTime.IndexOf("/") < 0 Then
                            Exit While
                        End If
                        ' Replace changes every slash at once, so the loop ends after its first
                        ' pass.
                        strTime = strTime.Replace("/", ":")
                    End While
                End If
                CheckerStatus = CheckerRet
            Else
                ' Shell is called with Wait False, so it returns at once. The results arrive only
                ' through the per-slot arrays read below.
                i = Shell(Application.StartupPath & "" & CheckerID & "" & LastLine & "" & strProxy & "" & StrSection & "" & IIf(ExtraOption, "", "") & "" & StrHWND, AppWinStyle.MinimizedNoFocus, False, -1)
                ' Blocks for at most 70 seconds for this slot's event. After a timeout, the arrays
                ' are read anyway and hold whatever the slot last received.
                ThreadEvents(LastLine).WaitOne(70000)
                strip = lastStartupReportText(LastLine)
                strTime = lastStartupReportTextLower(LastLine)
                CheckerStatus = lastServerDWN(LastLine)
            End If

            Return RETURN_STATUS.Success
        Catch ex As Exception
            ' All ByRef outputs are reset, so the caller sees no text and status 0 after any
            ' exception.
            strip = String.Empty
            strTime = String.Empty
            CheckerStatus = 0
            Return RETURN_STATUS.Failed
        End Try
    End Function

    ''' <summary>
    ''' Scans page text line by line for IP addresses with a port. A port is taken either right
    ''' after the address (separated by ":" or whitespace) or, failing that, as the first numeric
    ''' token of 80 or more later in the line. Each new address-port pair is added once to
    ''' ListNewProxy and lstProxy, credited to InputProxy, and shown in the grids.
    ''' </summary>
    Private Sub FindIPAddressPath(ByVal InputProxy As ClientInfo, ByVal strText As String)
        Dim strSplit() As String
        Dim iIndex As Integer
        Dim iLvl As Integer
        Dim iRIndex As Integer
        Dim regexMatchColl As MatchCollection
        Dim reg As Regex
        Dim strbuf As String = String.Empty
        Dim strTmp As String
        Dim strTemp As String = String.Empty
        strTmp = String.Empty
        ' Three alternatives: one to three digits, not starting with 0, at the end of a line; "00"
        ' plus one digit as a whole line; or a dotted quad at the line start whose first group is
        ' 1 to 3 digits not starting with 0.
        reg = New Regex("([1-9]\d{0,2}$)|(^00\d$)|(^[1-9]\d{1,2}\.\d{1,3}\.\d{1,3}\.\d{1,3})", RegexOptions.IgnoreCase)
        Dim Item As String
        Dim strPortSplit() As String

        ' Lines are split on CR after CRLF is collapsed. If that gives a single piece, LF-only
        ' text is tried.
        strSplit = strText.Replace(vbCrLf, vbCr).Split(ControlChars.Cr)

        If strSplit.Length <= 1 Then
            strSplit = strText.Split(ControlChars.Lf)
            If strSplit.Length <= 1 Then
                strSplit = strText.Split(ControlChars.Cr)
            End If
        End If
        For Each Item In strSplit
            While CurrentModeUse = ModeUse.PAUSE
                Threading.Thread.Sleep(2000)
            End While
            ' Removes each U+00AA U+00A0 character pair before matching.
            Item = Item.Replace(ChrW(&HAA) & ChrW(&HA0), String.Empty).Replace(ChrW(&HAA) & ChrW(&HA0), String.Empty)
            regexMatchColl = reg.Matches(Item)
            If regexMatchColl.Count > 0 Then
                For Each match In regexMatchColl
                    While CurrentModeUse = ModeUse.PAUSE
                        Threading.Thread.Sleep(2000)
                    End While
                    strbuf = match.ToString
                    ' Tabs and spaces all become CR, so every token in the line is separated by
                    ' CR. This lets the separator test below treat whitespace like ":".
                    Item = Item.Replace(ControlChars.Tab, " "c)
                    Do
                        Item = Item.Replace(" ", vbCr)
                    Loop Until Item.IndexOf(" ") < 0
                    ' Finds the first occurrence of the matched text in the line, which can be
                    ' earlier than where the regex matched it.
                    iIndex = Item.IndexOf(strbuf)
                    If iIndex >= 0 Then
                        Try
                            ' The character right after the address must be CR (former whitespace)
                            ' or ":"; any other character skips this match. A match at the very
                            ' end of the line has no next character, so Substring throws and the
                            ' empty Catch skips it.
                            strTmp = Item.Substring(iIndex + strbuf.Length, 1)
                            If strTmp = vbCr Then
                                iIndex = Item.IndexOf(vbCr, iIndex)
                            ElseIf strTmp = ":" Then
                                iIndex = Item.IndexOf(":", iIndex)
                            Else
                                Continue For
                            End If

                            ' Steps past the separator, so the port candidate starts at the next
                            ' character.
                            iIndex = iIndex + 1
                            iRIndex = Item.IndexOf(vbCr, iIndex)
                            If iRIndex >= 0 Then
                                strTemp = Item.Substring(iIndex, iRIndex - iIndex).Trim
                            Else
                                strTemp = Item.Substring(iIndex, Item.Length - iIndex).Trim
                            End If
                            If IsNumeric(strTemp) = False Then
                                Item = Item.Replace(":"c, " "c)
                                Do
                                    Item = Item.Replace(" ", vbCr)
                                Loop Until Item.IndexOf(" ") < 0

                                iIndex = Item.IndexOf(strbuf)
                                If iIndex >= 0 Then
                                    strPortSplit = Item.Split(ControlChars.Cr)
                                    ' When no token equals the address, iLvl ends at the token
                                    ' count and the search loop below does not run.
                                    For iLvl = 0 To strPortSplit.Length - 1
                                        If strPortSplit(iLvl) = strbuf Then
                                            Exit For
                                        End If
                                    Next
                                    For iRIndex = iLvl + 1 To strPortSplit.Length - 1
                                        If IsNumeric(strPortSplit(iRIndex)) Then
                                            ' The 80 floor applies only in this fallback; a port
                                            ' found directly after the address is accepted at any
                                            ' numeric value.
                                            If Convert.ToUInt32(strPortSplit(iRIndex)) >= 80 Then
                                                strTemp = strPortSplit(iRIndex)
                                                Exit For
                                            End If
                                        End If
                                    Next
                                End If
                            End If
                            If IsNumeric(strTemp) Then
                                SyncLock LockListNewProxy
                                    If ListNewProxy.ContainsKey(strbuf + "-" + strTemp) = False Then
                                        Dim objNewProxy As New NewProxy
                                        With objNewProxy
                                            .IPAdress = strbuf
                                            .Port = strTemp
                                            .ClientProxy = InputProxy.ProxyUrl
                                            .ProxyMode = VPN_MODE.Unknown
                                            .ProxyStatus = PROXY_CHECK_STATUS.WaitForChecking
                                        End With
                                        ListNewProxy.Add(strbuf + "-" + strTemp, objNewProxy)
                                        SyncLock lockListProxy
                                            ' lstProxy keys use strPortSeparator, unlike the "-"
                                            ' keys of ListNewProxy.
                                            lstProxy.Add(strbuf & strPortSeparator & strTemp, New clsProxy With {.strIP = strbuf, .strPort = strTemp})
                                        End SyncLock
                                        InputProxy.FoundCount += 1

                                        ' Adds an "In Queue" row for the pair, adds 1 to the
                                        ' parent's count through the ClientInfo overload, and
                                        ' refreshes the "Total: " status row.
                                        Me.DoSetRequest(objNewProxy)
                                        Me.DoSetRequest(InputProxy)
                                        Me.DoSetStatus("Total: ", CStr(ListNewProxy.Count))
                                    End If
                                End SyncLock
                                Application.DoEvents()
                            End If
                        Catch ex As Exception
                        End Try
                    End If
                Next
            End If
        Next
    End Sub

    ''' <summary>
    ''' Updates the value of the first status row whose first cell equals strName; an unknown name
    ''' changes nothing. Calls from other threads are re-run on the UI thread through a synchronous
    ''' Invoke.
    ''' </summary>
    Private Sub DoSetStatus(ByVal strName As String, ByVal strValue As String)
        If Me.dgvShowStatus.InvokeRequired = True Then
            Dim d As New SetStatusCallback(AddressOf DoSetStatus)
            Invoke(d, New Object() {strName, strValue})
        Else
            SyncLock LockDataGridViewStatus
                For Each Row As DataGridViewRow In Me.dgvShowStatus.Rows
                    If Row.Cells(0).Value = strName Then
                        Row.Cells(1).Value = strValue
                        Exit Sub
                    End If
                Next
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Appends one row per new pair, with an empty cell before the "In Queue" status text.
    ''' </summary>
    Private Sub DoSetRequest(ByVal newProxy As NewProxy)
        If Me.dgvShowNewIP.InvokeRequired = True Then
            Dim d As New SetRequestCallback2(AddressOf DoSetRequest)
            Invoke(d, New Object() {newProxy})
        Else
            SyncLock LockDataGridViewNewProxyInfo
                With newProxy
                    Me.dgvShowNewIP.Rows.Add(New Object() {.IPAdress, .Port, .ProxyHost, .ProxyCountry, .ProxyMode.ToString, String.Empty, "In Queue"})
                End With
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Updates the first row matching both address and port. The mode sets the text and colour:
    ''' Transparent is light blue; Anonymous and Distorting are yellow; Elite is lawn green; Dead
    ''' greys the row with a red cell; any other mode greys the row with a brown cell.
    ''' </summary>
    Private Sub DoSetProxyStatus(ByVal newProxy As NewProxy)
        If Me.dgvShowNewIP.InvokeRequired = True Then
            Dim d As New SetProxyStatusCallback(AddressOf DoSetProxyStatus)
            Invoke(d, New Object() {newProxy})
        Else
            SyncLock LockDataGridViewNewProxyInfo
                With newProxy
                    For Each Row As DataGridViewRow In Me.dgvShowNewIP.Rows
                        If Row.Cells("").Value = .IPAdress AndAlso Row.Cells("").Value = .Port Then
                            Select Case .ProxyMode
                                Case VPN_MODE.Transparent
                                    Row.Cells("").Value = ""
                                    Row.Cells("").Style.BackColor = Color.LightBlue
                                Case VPN_MODE.Anonymous
                                    Row.Cells("").Value = ""
                                    Row.Cells("").Style.BackColor = Color.Yellow
                                Case VPN_MODE.Distorting
                                    Row.Cells("").Value = ""
                                    Row.Cells("").Style.BackColor = Color.Yellow
                                Case VPN_MODE.Elite
                                    Row.Cells("").Value = ""
                                    Row.Cells("").Style.BackColor = Color.LawnGreen
                                Case VPN_MODE.Dead
                                    Row.Cells("").Value = ""
                                    Row.DefaultCellStyle.BackColor = Color.Gray
                                    Row.Cells("").Style.BackColor = Color.Red
                                Case Else
                                    Row.Cells("").Value = ""
                                    Row.DefaultCellStyle.BackColor = Color.Gray
                                    Row.Cells("").Style.BackColor = Color.Brown
                            End Select
                            ' A response time of 0 or less is shown as blank.
                            If .ResponseTime > 0 Then
                                Row.Cells("").Value = .ResponseTime
                            Else
                                Row.Cells("").Value = String.Empty
                            End If
                            Row.Cells("").Value = .ProxyStatus.ToString
                            ' ResultInfo is written only for modes other than Dead and Unknown, so
                            ' those rows keep their previous result text.
                            If .ProxyMode <> VPN_MODE.Dead And .ProxyMode <> VPN_MODE.Unknown Then
                                Row.Cells("").Value = .ResultInfo
                            End If
                            Exit For
                        End If
                    Next
                End With
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Adds 1 to the counter of the first client row whose key cell matches ProxyHide.
    ''' </summary>
    Private Sub DoSetRequest(ByVal newProxy As ClientInfo)
        If Me.dgvShowClient.InvokeRequired = True Then
            Dim d As New SetUpdateInfoCallback(AddressOf DoSetRequest)
            Invoke(d, New Object() {newProxy})
        Else
            SyncLock LockDataGridViewClientInfo
                For Each Row As DataGridViewRow In Me.dgvShowClient.Rows
                    If Row.Cells("").Value.ToString = newProxy.ProxyHide Then
                        Row.Cells("").Value = Row.Cells("").Value + 1
                        Exit For
                    End If
                Next
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Same as the overload above, but adds intLevel. ThreadManager_Proc passes the number of links
    ''' found on a page.
    ''' </summary>
    Private Sub DoSetRequest(ByVal newProxy As ClientInfo, ByVal intLevel As Integer)
        If Me.dgvShowClient.InvokeRequired = True Then
            Dim d As New SetUpdateInfoCallback2(AddressOf DoSetRequest)
            Invoke(d, New Object() {newProxy, intLevel})
        Else
            SyncLock LockDataGridViewClientInfo
                For Each Row As DataGridViewRow In Me.dgvShowClient.Rows
                    If Row.Cells("").Value.ToString = newProxy.ProxyHide Then
                        Row.Cells("").Value = Row.Cells("").Value + intLevel
                        Exit For
                    End If
                Next
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Unlike the counter overloads, this one has no Exit For, so every row matching ProxyHide gets
    ''' the status. PageNotFound changes only the text and keeps the row's current colour.
    ''' </summary>
    Private Sub DoSetRequest(ByVal newProxy As ClientInfo, ByVal status As CHECK_STATUS)
        If Me.dgvShowClient.InvokeRequired = True Then
            Dim d As New SetUpdateInfoCallback3(AddressOf DoSetRequest)
            Invoke(d, New Object() {newProxy, status})
        Else
            SyncLock LockDataGridViewClientInfo
                For Each Row As DataGridViewRow In Me.dgvShowClient.Rows
                    If Row.Cells("").Value.ToString = newProxy.ProxyHide Then
                        Select Case status
                            Case CHECK_STATUS.Unprocessed
                                Row.Cells("").Value = "Unprocessed"
                                Row.DefaultCellStyle.BackColor = Color.White
                            Case CHECK_STATUS.Processing
                                Row.Cells("").Value = "Processing"
                                Row.DefaultCellStyle.BackColor = Color.Yellow
                            Case CHECK_STATUS.Processed
                                Row.Cells("").Value = "Processed"
                                Row.DefaultCellStyle.BackColor = Color.LawnGreen
                            Case CHECK_STATUS.PageNotFound
                                Row.Cells("").Value = "PageNotFound"
                        End Select
                    End If
                Next
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' After a Yes answer, the worker threads are aborted and every shared counter and collection
    ''' is emptied, each under its own lock. The grids are then cleared and the controls reset. The
    ''' mode becomes STOP only after all of this.
    ''' </summary>
    Private Sub StopCheckProxy(ByVal sender As Object, ByVal e As System.EventArgs)
        If MsgBox("Bạn muốn dừng chương trình?", MsgBoxStyle.YesNo, AppName) = MsgBoxResult.Yes Then
            Try
                ' Abort failures are swallowed, including calling Abort on a thread that was never
                ' created.
                Me.ThreadManager.Abort()
            Catch ex As Exception
            End Try

            For i As Integer = 0 To iNumberOfRadifier - 1
                Try
                    Me.ThreadRadify(i).Abort()
                Catch ex As Exception
                End Try
            Next

            Dim iEnd As Integer
            If b_AutoDeleteProxy = True Then
                For iEnd = 0 To iNumberOfChecker - 1
                    Try
                        Me.ThreadChecker(iEnd).Abort()
                    Catch ex As Exception
                    End Try
                Next
            End If

            SyncLock LockTongChecker
                iTongChecker = 0
            End SyncLock

            SyncLock LockTongRadifier
                iTongRadifier = 0
            End SyncLock

            SyncLock LockTongDeleter
                iTongDeleter = 0
            End SyncLock

            SyncLock LockTongFindIP
                iTongFindIP = 0
            End SyncLock

            SyncLock LockFinishCheck
                FinishCheck.Clear()
            End SyncLock

            SyncLock LockClientInfo
                ClientList.Clear()
            End SyncLock

            SyncLock LockListNewProxy
                ListNewProxy.Clear()
            End SyncLock

            SyncLock lockListProxy
                lstProxy.Clear()
            End SyncLock

            SyncLock AlreadyCheckedLock
                dicAlreadyChecked.Clear()
            End SyncLock

            ClearDataGridViewClientInfo()
            ClearDataGridViewStatus()
            Me.dgvShowNewIP.Rows.Clear()
            Me.lbsTotalFoundProxy.Text = "Tổng số Proxy được tìm thấy: 0"

            Me.DoEnableControls(True, False, True, True)
            Me.DoEnableControlsSearchInternet(True, True, True, True)
            Me.DoEnableControlsProxySource(False, False, False, False, False)
            Me.btnFinder.Text = LNG.btnStart
            DoStatusText("Đã dừng chương trình!")
            ' Workers check only for PAUSE, so this value alone does not stop a running loop; the
            ' aborts above do.
            CurrentModeUse = ModeUse.STOP
        End If
    End Sub

    ''' <summary>
    ''' Takes the same lock the client-row updaters use, so a clear cannot interleave with a row
    ''' update that holds it.
    ''' </summary>
    Private Sub ClearDataGridViewClientInfo()
        SyncLock LockDataGridViewClientInfo
            Me.dgvShowClient.Rows.Clear()
        End SyncLock
    End Sub

    Private Sub ClearDataGridViewStatus()
        SyncLock LockDataGridViewStatus
            Me.dgvShowStatus.Rows.Clear()
        End SyncLock
    End Sub
End Class
