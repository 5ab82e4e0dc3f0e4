Imports BrisaLor

''' <summary>
''' Fills the checked-proxy dictionary with known entries, then drives the save, copy, viewer and
''' autopilot paths of the main form. The save and copy checks look at what the type and speed
''' filter boxes let through and how many lines come out. The filter boxes are turned back on and
''' the dictionary is cleared at the end, so later tests start from the defaults.
''' </summary>
Public Class SaveTests
    Inherits UiTest
    ''' <summary>
    ''' Entries are keyed by the address string, so keeping the same address twice replaces the
    ''' first entry; every entry gets the country Localnet.
    ''' </summary>
    Private Shared Sub Keep(ByVal sProxy As String, ByVal eType As PROXY_TYPE, ByVal eSpeed As PROXY_SPEED)
        dicAlreadyChecked(sProxy) = New Proxy With {.sProxy = sProxy, .sCountry = "Localnet", .eType = eType, .eSpeed = eSpeed}
    End Sub

    Private Shared Sub SetChecked(ByVal oForm As Form, ByVal sBox As String, ByVal bChecked As Boolean)
        OnUi(oForm, Sub() CType(Ctl(oForm, sBox), CheckBox).Checked = bChecked)
    End Sub

    <Fact>
    Public Sub SaveAndCopyKeepOnlyTheChosenTypesAndSpeedsWithinTheCap()
        Dim oForm As Form = StartApp()
        dicAlreadyChecked.Clear()
        Keep("10.0.0.1:80", PROXY_TYPE.Transparent, PROXY_SPEED.Fast)
        Keep("10.0.0.2:80", PROXY_TYPE.Anonymous, PROXY_SPEED.Slow)
        Keep("10.0.0.3:80", PROXY_TYPE.Elite, PROXY_SPEED.Medium)
        ' Forty more elite, fast entries push the passing set past the save cap.
        For i As Integer = 1 To 40
            Keep("10.0.1." & i & ":80", PROXY_TYPE.Elite, PROXY_SPEED.Fast)
        Next
        m_bSettings_OK = True
        SetChecked(oForm, "rdbProxyLevelTransparent", False)
        SetChecked(oForm, "rdbProxySpeedSlow", False)
        ' The filter boxes keep their choices in the globals.
        Assert.False(bProxyLevelTransparent)
        Assert.False(bProxySpeedSlow)
        Assert.True(bProxyLevelElite)

        Dim sFile As String = Path.Combine(Dir, "saved.txt")
        ' A .csv name is refused with a message before anything is written.
        OnUi(oForm, Sub() Ctl(oForm, "txtFileName").Text = Path.ChangeExtension(sFile, ".csv"))
        oForm.BeginInvoke(New Action(Sub() CallMember(oForm, "Do_Store_Proxies_Into_File", Nothing, Nothing)))
        Assert.Equal(LNG.msgMustBeTextfile, Answer("OK"))

        OnUi(oForm, Sub() Ctl(oForm, "txtFileName").Text = sFile)
        dSettingsGlobal.eTerminationHandler = TERMDO.Find_Alive_Notingly
        oForm.BeginInvoke(New Action(Sub() CallMember(oForm, "Do_Store_Proxies_Into_File", Nothing, Nothing)))
        Assert.Equal(strAttrib_TestFinish01 & sFile & strAttrib_TestFinish02, Answer("OK"))
        Dim sLines As String() = File.ReadAllLines(sFile)
        ' 41 entries pass, but only 30 lines are written; each line is the address, a tab and the
        ' country, and the medium elite entry comes first.
        Assert.Equal(30, sLines.Length)
        Assert.Equal("10.0.0.3:80" & vbTab & "Localnet", sLines(0))
        Assert.DoesNotContain(sLines, Function(l) l.StartsWith("10.0.0.1:") Or l.StartsWith("10.0.0.2:"))

        ' Shuffled, the first checked proxy is not always put last, so the cap does not always drop it.
        SetChecked(oForm, "rdbProxyLevelTransparent", True)
        SetChecked(oForm, "rdbSortingRandom", True)
        Dim bFirstSaved As Boolean = False
        For iSave As Integer = 1 To 10
            oForm.BeginInvoke(New Action(Sub() CallMember(oForm, "Do_Store_Proxies_Into_File", Nothing, Nothing)))
            Answer("OK")
            bFirstSaved = bFirstSaved Or File.ReadAllLines(sFile).Contains("10.0.0.1:80" & vbTab & "Localnet")
        Next
        Assert.True(bFirstSaved)
        SetChecked(oForm, "rdbSortingRandom", False)
        SetChecked(oForm, "rdbProxyLevelTransparent", False)

        ' The copy takes the same filters, but no cap, and only while proxies are worked on.
        oForm.BeginInvoke(New Action(Sub() CallMember(oForm, "Do_btnProxiesAlive2Clipboard_Click", Nothing, Nothing)))
        ' While the handler is still Find_Alive_Notingly, the copy shows no message within 2 s.
        Assert.Null(Answer("OK", 2000))
        dSettingsGlobal.eTerminationHandler = TERMDO.Work_Alive_Proxies
        oForm.BeginInvoke(New Action(Sub() CallMember(oForm, "Do_btnProxiesAlive2Clipboard_Click", Nothing, Nothing)))
        Assert.Equal(strAttrib_AllAliveInTextFile, Answer("OK"))
        Dim sCopied As String() = OnUi(oForm, Function() Clipboard.GetText()).Split(CChar(vbLf))
        Assert.Equal(41, sCopied.Length)
        Assert.Equal("10.0.0.3:80", sCopied(0))

        ' Choosing no type at all is refused.
        SetChecked(oForm, "rdbProxyLevelAnonymous", False)
        ' Transparent is already off, so clearing these two leaves no type chosen.
        SetChecked(oForm, "rdbProxyLevelElite", False)
        oForm.BeginInvoke(New Action(Sub() CallMember(oForm, "Do_Store_Proxies_Into_File", Nothing, Nothing)))
        Assert.Equal(LNG.msgSelectMinimumOneProxitype, Answer("OK"))
        ' Turns back on every box the test cleared.
        For Each sBox As String In New String() {"rdbProxyLevelTransparent", "rdbProxyLevelAnonymous", "rdbProxyLevelElite", "rdbProxySpeedSlow"}
            SetChecked(oForm, sBox, True)
        Next
        dicAlreadyChecked.Clear()
        CloseApp(oForm)
    End Sub

    <Fact>
    Public Sub SavedListOpensInTheViewer()
        Dim oForm As Form = StartApp()
        Dim sFile As String = Path.Combine(Dir, "viewed.txt")
        File.WriteAllText(sFile, "10.0.0.1:80" & vbTab & "Localnet" & vbLf)
        OnUi(oForm, Sub() Ctl(oForm, "txtFileName").Text = sFile)
        ' Loading a saved list opens it in a separate process found by the name xmessage, which
        ' the test kills afterwards.
        Click(oForm, "btnLoadProxiesFromFile")
        Dim oViewer As Process = Nothing
        Assert.True(WaitFor(Function()
                                oViewer = Process.GetProcessesByName("xmessage").FirstOrDefault()
                                Return oViewer IsNot Nothing
                            End Function, 30000))
        oViewer.Kill()
        CloseApp(oForm)
    End Sub

    <Fact>
    Public Sub NewerListIsCountedAndHandedToTheAutopilot()
        Dim oForm As Form = StartApp()
        Dim sFile As String = Path.Combine(Dir, "newer.txt")
        File.WriteAllLines(sFile, New String() {"10.0.0.1:80" & vbTab, "10.0.0.2:80" & vbTab, ""})
        OnUi(oForm, Sub() Ctl(oForm, "txtFileName").Text = sFile)
        ' Three minutes old lies outside the two-minute window, so nothing is counted.
        File.SetLastWriteTime(sFile, Now.AddMinutes(-3))
        CallMember(oForm, "DoReadListNewerThan2MinutesCount")
        Assert.Equal(0, eLastProxCheckCount)
        File.SetLastWriteTime(sFile, Now)
        CallMember(oForm, "DoReadListNewerThan2MinutesCount")
        ' The two address lines count; the empty third line does not.
        Assert.Equal(2, eLastProxCheckCount)
        Assert.True(OnUi(oForm, Function() Ctl(oForm, "btnProxies3NewerSelectedFile").Visible))
        ' The autopilot file starts with the mode, the count and the file, in that order.
        CallMember(oForm, "DoShutDownAutoPilot", AUTOPILOT_MODE.Repaired_Proxis_On_Timer, eLastProxCheckCount, sFile)
        Assert.Equal(New String() {"Mode=Repaired_Proxis_On_Timer", "Count=2", "File=" & sFile},
                     File.ReadAllLines(Path.Combine(Dir, "AutoPilot.txt")).Take(3).ToArray())
        ' eLastProxCheckCount is shared, so it is reset for later tests.
        eLastProxCheckCount = 0
        CloseApp(oForm)
    End Sub
End Class
