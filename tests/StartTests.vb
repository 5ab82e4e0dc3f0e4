Public Class StartTests
    <Fact>
    Public Sub MainWindowOpensAndStaysShownWithItsPages()
        Dim oForm As Form = StartApp()
        Threading.Thread.Sleep(3000)
        Assert.True(OnUi(oForm, Function() oForm.Visible))
        Dim oSources As TabControl = CType(Ctl(oForm, "tabMainTab"), TabControl)
        Assert.Equal(3, OnUi(oForm, Function() oSources.TabPages.Count))
        Dim oMain As TabControl = CType(Ctl(oForm, "tabMain"), TabControl)
        Assert.False(OnUi(oForm, Function() oMain.TabPages.Contains(CType(Ctl(oForm, "tabProxyFind"), TabPage))))
        CloseApp(oForm)
    End Sub
End Class
