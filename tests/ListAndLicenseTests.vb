Imports BrisaLor

''' <summary>
''' Drives the running main form through the proxy list file, the licence dialog, the insecure
''' option and the homepage button. Results are read both from the form's controls and from the
''' program's shared globals. Each test starts the app, acts through clicks or members called by
''' name, and closes the app at the end. Steps that raise a dialog are queued with BeginInvoke or
''' made through Click, while the test thread answers the dialog with Answer.
''' </summary>
Public Class ListAndLicenseTests
    Inherits UiTest
    <Fact>
    Public Sub ProxyListFileIsLoadedResyncedAndDeleted()
        Dim oForm As Form = StartApp()
        Dim oGrid As DataGridView = CType(Ctl(oForm, "dtgConfProxies"), DataGridView)
        Dim sFile As String = Path.Combine(Dir, "list.txt")
        ' Six lines: one comment line, one entry with three fields and one repeat of the first
        ' entry; the others are ip:port or ip:port:user:password.
        File.WriteAllText(sFile, "1.2.3.4:80" & vbCrLf & "# a comment" & vbCrLf & "5.6.7.8:8080:user:secret" & vbCrLf &
                                 "9.9.9.9:1:2" & vbCrLf & "1.2.3.5:3128" & vbCrLf & "1.2.3.4:80" & vbCrLf)
        OnUi(oForm, Sub()
                        Ctl(oForm, "txtConfFile").Text = sFile
                        CallMember(oForm, "LoadConfFile", sFile)
                    End Sub)
        Assert.Equal(3, Quick_ConfData.Count)
        ' Entries are keyed by address and port joined with Chr(3), and the password is taken from
        ' the fourth field.
        Assert.Equal("secret", Quick_ConfData("5.6.7.8" & Chr(3) & "8080").proxy_userpassword)
        ' Right after loading, the grid holds four rows, one more than the list; showing the page
        ' again below brings it down to three.
        Assert.Equal(4, OnUi(oForm, Function() oGrid.Rows.Count))

        ' Choosing the list page shows the list again, one row a proxy.
        OnUi(oForm, Sub() CType(Ctl(oForm, "TabControl2"), TabControl).SelectedTab = CType(Ctl(oForm, "TabPage2"), TabPage))
        OnUi(oForm, Sub() CType(Ctl(oForm, "TabControl1"), TabControl).SelectedTab = CType(Ctl(oForm, "tpageconfig"), TabPage))
        Assert.Equal(3, OnUi(oForm, Function() oGrid.Rows.Count))
        ' The page's tab lies clear of the check box beside the tabs, so a click reaches it.
        Dim oTabs As TabControl = CType(Ctl(oForm, "TabControl1"), TabControl)
        ' The last tab's rectangle is relative to the tab control, so adding the control's Left
        ' moves its right edge into form coordinates before it is compared with the check box.
        Assert.True(OnUi(oForm, Function() oTabs.Left + oTabs.GetTabRect(oTabs.TabCount - 1).Right < Ctl(oForm, "CheckBox18").Left))

        ' A second file replaces the first in the list as well as in the grid.
        File.WriteAllText(sFile, "1.2.3.6:8000" & vbCrLf)
        OnUi(oForm, Sub() CallMember(oForm, "LoadConfFile", sFile))
        ' Single fails unless exactly one entry is left, so the first file's entries must be gone
        ' rather than merged.
        Assert.Equal("1.2.3.6", Quick_ConfData.Values.Single().proxy_ip)

        Click(oForm, "cmdDeleteProxy")
        ' Polls for up to 15 seconds until both the list and the grid are empty.
        Assert.True(WaitFor(Function() Quick_ConfData.Count = 0 AndAlso OnUi(oForm, Function() oGrid.Rows.Count) = 0, 15000))
        CloseApp(oForm)
    End Sub

    ''' <summary>
    ''' Clicks the licence button and polls for up to 30 seconds until frmLicense exists; the
    ''' assignment inside the lambda carries the found form out to the caller.
    ''' </summary>
    Private Shared Function OpenLicense(ByVal oForm As Form) As Form
        Click(oForm, "cmdaddlicense")
        Dim oLicense As Form = Nothing
        Assert.True(WaitFor(Function()
                                oLicense = OpenForm("frmLicense")
                                Return oLicense IsNot Nothing
                            End Function, 30000))
        Return oLicense
    End Function

    <Fact>
    Public Sub LicenceKeysAreRefusedEachLongerAndDeletingReactivatesTheTrial()
        Dim oForm As Form = StartApp()
        ' The refusal delay grows with earlier bad keys, so the count starts at zero: the first
        ' try must take at least 2 s, the second at least 4 s.
        g_nInvalidKeyCount = 0
        For iTry As Integer = 1 To 2
            Dim oLicense As Form = OpenLicense(oForm)
            ' The dialog must show the same PC id that myLicense computes.
            Assert.Equal(myLicense.GetPcId(), OnUi(oLicense, Function() Ctl(oLicense, "txtPcIdEnc").Text))
            OnUi(oLicense, Sub() Ctl(oLicense, "txtLicenseKey").Text = "AAAA-BBBB-CCCC-DDDD")
            Dim sw As Stopwatch = Stopwatch.StartNew()
            Click(oLicense, "cmdInstallKey")
            Assert.Equal("BT_INVALID_LICENSE_KEY", Answer("OK"))
            Assert.True(sw.ElapsedMilliseconds >= 2000 * iTry)
            Assert.True(WaitFor(Function() DialogClosed(oLicense), 15000))
        Next
        ' Two refused keys leave the trial limited and the account free.
        Assert.Equal(LicenseStatus.TrialLimited, myLicense.Status)
        Assert.Equal(eUserAccountType.Free, g_clsUserAccount.AccountType)

        Dim oLic As Form = OpenLicense(oForm)
        ' Set away from 10, so that the reset after deletion can be seen.
        g_nTrialDay = 3
        ' Queued on the form's thread, so the test thread stays free to answer the question and
        ' the message that follows it.
        oLic.BeginInvoke(New Action(Sub() CallMember(oLic, "cmdLicDelete_Click", Nothing, EventArgs.Empty)))
        Assert.Equal("BT_REQUEST_DELETE_PERIODIC_LIC", Answer("Yes"))
        Assert.Equal("BT_LICENSE_DELETED_TRIAL_REACTIVE", Answer("OK"))
        ' Deleting removes the licence file at once; closing the dialog writes it again, which is
        ' polled for below.
        Assert.False(File.Exists(Path.Combine(Dir, "PeriodicLicense.dat")))
        Assert.Equal("BT_LICENSE_NOT_INSTALLED", OnUi(oLic, Function() Ctl(oLic, "txtLicenseDesc").Text))
        Assert.True(WaitFor(Function() g_nTrialDay = 10, 15000))
        OnUi(oLic, Sub() oLic.Close())
        Assert.True(WaitFor(Function() File.Exists(Path.Combine(Dir, "PeriodicLicense.dat")), 15000))
        CloseApp(oForm)
    End Sub

    <Fact>
    Public Sub InsecureToggleAndMissingHomepage()
        Dim oForm As Form = StartApp()
        OnUi(oForm, Sub() CType(Ctl(oForm, "chkinsecure"), CheckBox).Checked = True)
        ' Checking the box turns CanRemoveTrust on, and unchecking it turns it off again.
        Assert.True(CanRemoveTrust)
        OnUi(oForm, Sub() CType(Ctl(oForm, "chkinsecure"), CheckBox).Checked = False)
        Assert.False(CanRemoveTrust)
        Dim sPage As String = Path.Combine(Dir, "Homepage.html")
        ' Renames the page so that the homepage button finds no file.
        File.Move(sPage, sPage & ".away")
        Click(oForm, "cmdHomepage")
        Dim sText As String = Answer("OK")
        ' Put back before the assertion, so a failing check cannot leave later tests without the
        ' page.
        File.Move(sPage & ".away", sPage)
        Assert.StartsWith("The homepage is missing: ", sText)
        CloseApp(oForm)
    End Sub
End Class
