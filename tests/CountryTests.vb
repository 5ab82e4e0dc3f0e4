Imports BrisaLor

Public Class CountryTests
    Inherits UiTest
    <Fact>
    Public Sub CountryComesFromTheServiceAndTheProgramIsReady()
        sActualCountry = String.Empty
        Dim oForm As Form = StartApp()
        Assert.True(WaitFor(Function() OnUi(oForm, Function() CType(Ctl(oForm, "StatusStrip1"), StatusStrip).Items(0).Text) = "Ready", 60000))
        Assert.Equal("Country: localnet", OnUi(oForm, Function() Ctl(oForm, "Label1").Text))
        Assert.True(OnUi(oForm, Function() Ctl(oForm, "btnFinder").Enabled))

        ' When the country service fails, the next source, an address page, is read.
        Stubs.Web.CountryServiceUp = False
        sActualCountry = String.Empty
        CallMember(oForm, "Do_Proxies_Check_Urls_Http")
        Assert.Equal("Localnet", sActualCountry)
        ' A first answer that ends right after its country is read to its end, and the next source is asked.
        strUrlTocCheck = "http://127.0.0.1:" & Port & "/localnet"
        strAttrib_TestSearch01 = "stand-in:"
        sActualCountry = String.Empty
        CallMember(oForm, "Do_Proxies_Check_Urls_Http")
        Assert.Equal("Localnet", sActualCountry)
        CloseApp(oForm)
    End Sub
End Class
