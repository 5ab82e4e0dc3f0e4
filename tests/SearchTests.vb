Imports BrisaLor

''' <summary>
''' Runs the internet and local searches of the main form against local addresses on Port and the
''' ports after it. The tests cover pause and continue, clearing, classification into anonymity
''' types and speeds, and the refusals when settings or sources are missing. One test calls
''' clsHttpClient directly, without the form. Found proxies are read from the shared collections,
''' and TypeOf_ reads lstProxy under lockListProxy.
''' </summary>
Public Class SearchTests
    Inherits UiTest
    ''' <summary>
    ''' Reads under lockListProxy so the lookup is serialized with other code that takes the lock;
    ''' First throws when no entry has the IP, which fails the test.
    ''' </summary>
    Private Shared Function TypeOf_(ByVal sIP As String) As ProxyAnonymity
        SyncLock lockListProxy
            Return lstProxy.Values.First(Function(p) p.strIP = sIP).typAnonymity
        End SyncLock
    End Function

    <Fact>
    Public Sub InternetSearchFindsTheStandInProxiesAndClassifiesEach()
        Dim oForm As Form = StartReady()
        Click(oForm, "btnFinder")
        ' Pause holds the crawl and the checks; Continue lets them go on.
        Assert.True(WaitFor(Function() ListNewProxy.Count >= 1, 30000))
        Click(oForm, "btnFinder")
        Assert.True(WaitFor(Function() CurrentModeUse = ModeUse.PAUSE, 15000))
        Assert.Equal(ClientStateEnum.StoppingSearch, typClientState)
        Dim iFound As Integer = ListNewProxy.Count
        ' A find count unchanged after six seconds shows that the pause holds.
        Threading.Thread.Sleep(6000)
        Assert.Equal(iFound, ListNewProxy.Count)
        Assert.Equal(LNG.btnContinue, OnUi(oForm, Function() Ctl(oForm, "btnFinder").Text))
        Click(oForm, "btnFinder")
        ' The third click continues the search, and the run must finish within 90 s.
        Assert.Equal(strTerminatedAllChecks, Answer("OK", 90000))
        Assert.True(WaitFor(Function() eState = STATE.Stop, 15000))
        ' Four proxies are found; the dead one is left out of dicAlreadyChecked, which therefore
        ' holds three.
        Assert.Equal(4, ListNewProxy.Count)
        Assert.Equal(ProxyAnonymity.Transparent, TypeOf_("127.0.0.2"))
        Assert.Equal(ProxyAnonymity.Anonymous, TypeOf_("127.0.0.3"))
        Assert.Equal(ProxyAnonymity.Elite, TypeOf_("127.0.0.4"))
        Assert.Equal(ProxyAnonymity.Dead, TypeOf_("127.0.0.5"))
        Assert.Equal(3, dicAlreadyChecked.Count)
        ' Keys are ip:port; the three live proxies listen on Port+1 to Port+3 and come out fast,
        ' medium and slow in that order.
        Assert.Equal(PROXY_SPEED.Fast, dicAlreadyChecked("127.0.0.2:" & (Port + 1)).eSpeed)
        Assert.Equal(PROXY_SPEED.Medium, dicAlreadyChecked("127.0.0.3:" & (Port + 2)).eSpeed)
        Assert.Equal(PROXY_SPEED.Slow, dicAlreadyChecked("127.0.0.4:" & (Port + 3)).eSpeed)
        ' The third grid row must show Elite in its fifth column.
        Assert.Equal("Elite", OnUi(oForm, Function() CStr(CType(Ctl(oForm, "dgvShowNewIP"), DataGridView).Rows(2).Cells(4).Value)))
        ' A source address ending in .onion/ reads the slashes of its page as port separators.
        Dim aArgs As Object() = {0, "http://127.0.0.1:" & Port & "/pages/x.onion/", String.Empty, String.Empty, CHECKER_STATUS.HaveIP, False}
        ' aArgs is kept in a variable so that the value GetIPProxy writes into its fourth element
        ' can be read after the call.
        Assert.Equal(RETURN_STATUS.Success, CallMember(oForm, "GetIPProxy", aArgs))
        Assert.Contains("stand-in: :pages:x.onion:", CStr(aArgs(3)))
        CloseApp(oForm)
    End Sub

    <Fact>
    Public Sub ClearStopsARunningSearchAndEmptiesItAll()
        Dim oForm As Form = StartReady()
        Click(oForm, "btnFinder")
        ' Waits until at least one proxy has been checked, so Clear has something to empty.
        Assert.True(WaitFor(Function() dicAlreadyChecked.Count >= 1, 30000))
        ' Clear is offered while the search is paused.
        Click(oForm, "btnFinder")
        Assert.True(WaitFor(Function() OnUi(oForm, Function() Ctl(oForm, "btnClear").Enabled), 15000))
        Click(oForm, "btnClear")
        ' Clear asks a question first, and Yes stops the search.
        Assert.Equal("Bạn muốn dừng chương trình?", Answer("Yes"))
        Assert.True(WaitFor(Function() ListNewProxy.Count = 0 And lstProxy.Count = 0 And dicAlreadyChecked.Count = 0, 15000))
        Assert.Equal(STATE.Stop, eState)
        ' The crawl and the checks are stopped: nothing comes back.
        Threading.Thread.Sleep(8000)
        Assert.Equal(0, ListNewProxy.Count + lstProxy.Count + dicAlreadyChecked.Count)
        Assert.Equal(0, OnUi(oForm, Function() CType(Ctl(oForm, "dgvShowNewIP"), DataGridView).Rows.Count))
        Assert.Equal(0, OnUi(oForm, Function() CType(Ctl(oForm, "dgvShowClient"), DataGridView).Rows.Count))
        ' No completion message follows a clear.
        Assert.Null(Answer("OK", 1000))
        Assert.True(OnUi(oForm, Function() Ctl(oForm, "btnFinder").Enabled))
        CloseApp(oForm)
    End Sub

    <Fact>
    Public Sub ARequestAbortedWhileItWaitsGivesItsProxyConnectionBack()
        Dim sJudge As String = "http://127.0.0.1:" & Port & "/judge"
        ' Proxies(2) answers late, so each request below is still waiting when its thread is
        ' aborted after one second.
        Dim sProxy As String = Stubs.Proxies(2).Address & ":" & Stubs.Proxies(2).Port
        Dim sResp As String = String.Empty, sHeaders As String = String.Empty, iCode As Integer, iTime As Integer
        ' The elite stand-in answers 3.5 s late; Clear aborts the checker thread while it waits.
        For i As Integer = 1 To 2
            Dim th As New Threading.Thread(Sub() Call New clsHttpClient().GetPage(sJudge, sResp, iCode, False, sHeaders, Text.Encoding.UTF8, True, -1, False, String.Empty, sProxy, 5000, 5000, iTime))
            th.Start()
            Threading.Thread.Sleep(1000)
            ' Aborting twice in a row ends both requests mid-wait.
            th.Abort()
            th.Join()
        Next
        ' A third request through the same proxy, not aborted, must still get code 200 and a reply
        ' of seven |-separated fields.
        Call New clsHttpClient().GetPage(sJudge, sResp, iCode, False, sHeaders, Text.Encoding.UTF8, True, -1, False, String.Empty, sProxy, 5000, 5000, iTime)
        Assert.Equal(200, iCode)
        Assert.Equal(7, sResp.Split("|"c).Length)
    End Sub

    <Fact>
    Public Sub LocalSearchChecksTheLocalFilesAndRefusesWithoutThem()
        Dim oForm As Form = StartReady()
        Dim oGrid As DataGridView = CType(Ctl(oForm, "dgLocalSources"), DataGridView)
        ' Index 1 of the source tabs is the local-sources page; DoModeText then shows that mode in
        ' the second status item.
        OnUi(oForm, Sub() CType(Ctl(oForm, "tabMainTab"), TabControl).SelectedIndex = 1)
        CallMember(oForm, "DoModeText")
        Assert.Equal(LNG.ststModeLocalSources, OnUi(oForm, Function() CType(Ctl(oForm, "StatusStrip1"), StatusStrip).Items(1).Text))
        ' Settings that are not OK make Start refuse with msgSefSet.
        m_bSettings_OK = False
        Click(oForm, "btnFinder")
        Assert.Equal(LNG.msgSefSet, Answer("OK"))
        m_bSettings_OK = True
        Dim sFile As String = Path.Combine(Dir, "LocalProxies.txt")
        ' A list without proxies ends the check too.
        File.WriteAllText(sFile, "no proxies here" & vbLf)
        Click(oForm, "btnFinder")
        Assert.Equal(strTerminatedAllChecks, Answer("OK", 30000))
        Assert.True(WaitFor(Function() eState = STATE.Stop, 15000))
        ' The button is enabled again by hand before the next start.
        OnUi(oForm, Sub() Ctl(oForm, "btnFinder").Enabled = True)
        ' The port may also stand later in the line.
        File.WriteAllText(sFile, "127.0.0.2:" & (Port + 1) & vbCrLf & "127.0.0.3 HTTP " & (Port + 2) & vbCrLf & "127.0.0.4 " & (Port + 3) & vbCrLf)
        ' The three lines, with the port after a colon, after "HTTP " and after a space, must each
        ' be found and classified.
        Click(oForm, "btnFinder")
        Assert.Equal(strTerminatedAllChecks, Answer("OK", 60000))
        Assert.Equal(ProxyAnonymity.Transparent, TypeOf_("127.0.0.2"))
        Assert.Equal(ProxyAnonymity.Anonymous, TypeOf_("127.0.0.3"))
        Assert.Equal(ProxyAnonymity.Elite, TypeOf_("127.0.0.4"))
        ' Emptying the local-sources grid makes the next start refuse with msgSefLocalSources once
        ' the button shows Start again.
        OnUi(oForm, Sub() oGrid.Rows.Clear())
        Assert.True(WaitFor(Function() OnUi(oForm, Function() Ctl(oForm, "btnFinder").Text) = LNG.btnStart, 15000))
        OnUi(oForm, Sub() Ctl(oForm, "btnFinder").Enabled = True)
        Click(oForm, "btnFinder")
        Assert.Equal(LNG.msgSefLocalSources, Answer("OK"))
        CloseApp(oForm)
    End Sub
End Class
