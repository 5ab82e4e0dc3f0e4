Imports BrisaLor

''' <summary>
''' Starts the program with the default files and checks the main window's start state. The trial
''' record file is created, the window is still shown after three seconds, and the tabs and source
''' grids are filled. The title and label show the trial hours and a cap of 100, and a missing
''' sources file makes the load return a value other than Ok.
''' </summary>
Public Class StartTests
    Inherits UiTest
    <Fact>
    Public Sub MainWindowOpensAndStaysShownWithItsPagesSourcesAndALimitedTitle()
        Dim oForm As Form = StartApp()
        Assert.True(File.Exists(Path.Combine(Dir, "BrisaLor.idx")))
        Threading.Thread.Sleep(3000)
        Assert.True(OnUi(oForm, Function() oForm.Visible))
        Dim oSources As TabControl = CType(Ctl(oForm, "tabMainTab"), TabControl)
        Assert.Equal(3, OnUi(oForm, Function() oSources.TabPages.Count))
        Dim oMain As TabControl = CType(Ctl(oForm, "tabMain"), TabControl)
        ' tabProxyFind exists as a control but is not among tabMain's pages.
        Assert.False(OnUi(oForm, Function() oMain.TabPages.Contains(CType(Ctl(oForm, "tabProxyFind"), TabPage))))
        Assert.Equal(2, OnUi(oForm, Function() CType(Ctl(oForm, "dgInternetSources"), DataGridView).Rows.Count))
        Assert.Equal("LocalProxies.txt", OnUi(oForm, Function() CStr(CType(Ctl(oForm, "dgLocalSources"), DataGridView).Rows(0).Cells(0).Value)))
        Assert.Equal("BrisaLor 1.0 - trial, working hours 08:00 and 17:00", OnUi(oForm, Function() oForm.Text))
        Assert.Equal("Trial: at most 100 proxies per saved list.", OnUi(oForm, Function() Ctl(oForm, "lblLimitInfo").Text))
        ' A missing sources file takes the exit path.
        File.Delete(Path.Combine(Dir, "ProxySources.txt"))
        Assert.NotEqual(RETVAL.Ok, OnUi(oForm, Function() CType(CallMember(oForm, "DoLoadProxySourcesFile", False), RETVAL)))
        CloseApp(oForm)
    End Sub
End Class
