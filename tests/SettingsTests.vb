Imports BrisaLor

''' <summary>
''' Drives the options dialog and program start-up against the settings files. The tests cover what
''' the free account may not switch on, restoring worker defaults, and validating and saving source
''' URLs and speed bounds. They also cover what a restart, an autostart entry in the ini file and
''' the trial record in BrisaLor.idx do. Saved values are checked after CloseApp and a second
''' StartApp, with the globals first set to other values.
''' </summary>
Public Class SettingsTests
    Inherits UiTest
    <Fact>
    Public Sub OptionsAreCheckedSavedAndShownAgainAfterARestart()
        Dim oForm As Form = StartReady()
        ' Queued, so the test thread can poll for frmOptions while the click handler runs.
        oForm.BeginInvoke(New Action(Sub() CallMember(oForm, "DoBtnOptionClick", Nothing, EventArgs.Empty)))
        Dim oOptions As Form = Nothing
        Assert.True(WaitFor(Function()
                                oOptions = OpenForm("frmOptions")
                                Return oOptions IsNot Nothing
                            End Function, 30000))
        ' The free account cannot switch the judge on.
        oOptions.BeginInvoke(New Action(Sub() CType(Ctl(oOptions, "chkJudgeEnabled"), CheckBox).Checked = True))
        Assert.Equal("Sorry FREE edition does not support proxy judging.", Answer("OK"))
        ' The handler unticks the box after the message returns.
        Assert.True(WaitFor(Function() Not OnUi(oOptions, Function() CType(Ctl(oOptions, "chkJudgeEnabled"), CheckBox).Checked), 15000))
        ' Default puts back the worker values the program starts with.
        OnUi(oOptions, Sub()
                           ' Non-default values give the restore something to change.
                           Ctl(oOptions, "cboWorkerConnectionTimeout").Text = "100"
                           Ctl(oOptions, "cboWorkerMaxConcurrent").Text = "500"
                       End Sub)
        Click(oOptions, "cmdWorkerRestoreDefault")
        Assert.Equal("Do you want to restore default option?", Answer("Yes"))
        ' The handler sets the boxes after the question returns.
        Dim fWorker As Func(Of String) = Function() OnUi(oOptions, Function() Ctl(oOptions, "cboWorkerConnectionTimeout").Text & " " & Ctl(oOptions, "cboWorkerConnectionRetry").Text & " " & Ctl(oOptions, "cboWorkerMaxConcurrent").Text)
        ' The restored timeout, retry and concurrency are 30, 1 and 50.
        WaitFor(Function() fWorker() = "30 1 50", 15000)
        Assert.Equal("30 1 50", fWorker())
        ' A comment line and a bare scheme are refused with a message.
        OnUi(oOptions, Sub() Ctl(oOptions, "txtProxySourceUrls").Text = "# none" & vbCrLf & "http://")
        Click(oOptions, "cmdOkay")
        Assert.StartsWith("Invalid ProxySourceUrl option", Answer("OK"))
        OnUi(oOptions, Sub()
                           Ctl(oOptions, "txtProxySourceUrls").Text = "http://127.0.0.1:" & Port & "/sources/list2.onion," & vbCrLf & "127.0.0.1:" & Port & "/sources/list1.onion"
                           Ctl(oOptions, "txtFast").Text = "800"
                           Ctl(oOptions, "txtMedium").Text = String.Empty
                           Ctl(oOptions, "txtSlow").Text = "4000"
                       End Sub)
        Click(oOptions, "cmdOkay")
        Assert.True(WaitFor(Function() DialogClosed(oOptions), 30000))
        ' Two saved URLs give two source rows.
        Assert.Equal(2, OnUi(oForm, Function() CType(Ctl(oForm, "dgInternetSources"), DataGridView).Rows.Count))
        CloseApp(oForm)

        ' A restart reads the settings file again.
        strProxySourceUrls = String.Empty
        ' Values unlike the saved ones, so 800 and 4000 below can only come from the settings
        ' file.
        intSetFast = 1000
        intSetSlow = 5000
        oForm = StartApp(False)
        Assert.Equal(800, intSetFast)
        ' The emptied box kept its value; the boxes after it were still saved.
        Assert.Equal(3000, intSetMedium)
        Assert.Equal(4000, intSetSlow)
        Assert.Equal("http://127.0.0.1:" & Port & "/sources/list2.onion," & "http://127.0.0.1:" & Port & "/sources/list1.onion", g_sProxySourceUrls)
        Assert.Equal("http://127.0.0.1:" & Port & "/sources/list1.onion", OnUi(oForm, Function() CStr(CType(Ctl(oForm, "dgInternetSources"), DataGridView).Rows(1).Cells(0).Value)))
        CloseApp(oForm)
    End Sub

    <Fact>
    Public Sub AutostartChecksTheSavedListAgain()
        FreshFiles()
        Dim sList As String = Path.Combine(Dir, "autostart.txt")
        File.WriteAllText(sList, "127.0.0.2:" & (Port + 1) & vbTab & "Localnet" & vbLf)
        Dim sIni As String = Path.Combine(Dir, "BrisaLor.ini")
        ' AutoStart=2, with ProxyFile pointing at the one-line list, makes start-up check that
        ' list by itself.
        File.WriteAllText(sIni, File.ReadAllText(sIni).Replace("AutoStart=0", "AutoStart=2").Replace("ProxyFile=", "ProxyFile=" & sList))
        Dim oForm As Form = StartApp(False)
        Assert.Equal(strTerminatedAllChecks, Answer("OK", 30000))
        SyncLock lockListProxy
            ' The entry is keyed ip:port and comes out transparent.
            Assert.Equal(ProxyAnonymity.Transparent, lstProxy("127.0.0.2:" & (Port + 1)).typAnonymity)
        End SyncLock
        CloseApp(oForm)
    End Sub

    <Fact>
    Public Sub AnExpiredOrBrokenTrialRecordCapsTheSavedListAtThirty()
        Dim sRecord As String = Path.Combine(Dir, "BrisaLor.idx")
        FreshFiles()
        ' A start date eleven days back, with the working hours 07:30 and 16:00.
        File.WriteAllLines(sRecord, New String() {Date.Today.AddDays(-11).ToString("yyyy-MM-dd"), "07:30", "16:00"})
        Dim sMessage As String = Nothing
        ' Started before StartApp, so the start-up message can be answered even before StartApp
        ' returns.
        Dim thAnswer As New Threading.Thread(Sub() sMessage = Answer("OK"))
        thAnswer.Start()
        Dim oForm As Form = StartApp(False)
        Assert.True(thAnswer.Join(60000))
        ' The message quotes the hours from the record and the cap of 30.
        Assert.Equal("The trial time is over. Between 07:30 and 16:00 each saved list holds at most 30 proxies.", sMessage)
        Assert.Equal("BrisaLor 1.0 - trial expired", OnUi(oForm, Function() oForm.Text))
        Assert.Equal("Limited: at most 30 proxies per saved list.", OnUi(oForm, Function() Ctl(oForm, "lblLimitInfo").Text))
        CloseApp(oForm)

        FreshFiles()
        ' Unreadable content gives a different title but the same cap of 30.
        File.WriteAllText(sRecord, "not a record")
        oForm = StartApp(False)
        Assert.Equal("BrisaLor 1.0 - invalid trial record", OnUi(oForm, Function() oForm.Text))
        Assert.Equal("Limited: at most 30 proxies per saved list.", OnUi(oForm, Function() Ctl(oForm, "lblLimitInfo").Text))
        CloseApp(oForm)
        ' Removed, so later tests start without this record.
        File.Delete(sRecord)
    End Sub
End Class
