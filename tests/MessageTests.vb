Imports System.Runtime.InteropServices
Imports System.Threading
Imports BrisaLor

''' <summary>
''' Feeds WM_COPYDATA records into the main form's window procedure, as a helper process would. The
''' tests check that a waiting search and a waiting client wake with the record's code and text.
''' They also check that negative codes show their notices and that refusing the close question
''' keeps the window open.
''' </summary>
Public Class MessageTests
    Inherits UiTest
    ''' <summary>
    ''' Sends a helper's WM_COPYDATA record (code, text) to the form's window procedure.
    ''' </summary>
    Private Shared Sub Deliver(ByVal oForm As Form, ByVal iCode As Integer, ByVal sText As String)
        ' cbData counts the text plus one for the terminating character.
        Dim oRecord As New mySocketStructure With {.lCodeDWN = New IntPtr(iCode), .cbData = sText.Length + 1, .sBuffer = sText}
        Dim pRecord As IntPtr = Marshal.AllocHGlobal(Marshal.SizeOf(oRecord))
        Marshal.StructureToPtr(oRecord, pRecord, False)
        ' Message 74 carries the record pointer in LParam; BeginInvoke runs WndProc on the form's
        ' thread while the caller goes on.
        oForm.BeginInvoke(New Action(Sub() CallMember(oForm, "WndProc", Message.Create(oForm.Handle, 74, IntPtr.Zero, pRecord))))
    End Sub

    <Fact>
    Public Sub RecordsWakeTheirWaitersWithCodeAndText()
        Dim oForm As Form = StartApp()
        Dim eResult As RETVAL = RETVAL.EX_UNKNOWN
        sActualCountry = String.Empty
        Dim thCmd As New Thread(Sub() eResult = CType(CallMember(oForm, "DoSearchByCmd", "http://example/", "your country is"), RETVAL))
        thCmd.Start()
        ' Gives DoSearchByCmd a second to start waiting before the record arrives.
        Thread.Sleep(1000)
        ' Code 1001 with status 200; in the body, the line holding the search phrase yields the
        ' text after its tab as the country.
        Deliver(oForm, 1001, "200|done" & strDoubleEnter & "first line" & vbCr & "your country is" & vbTab & "Helperland")
        Assert.True(thCmd.Join(30000))
        Assert.Equal(RETVAL.Ok, eResult)
        Assert.Equal("Helperland", sActualCountry)

        ' A record for slot 0 wakes the client waiting in slot 0.
        SetMember(oForm, "ThreadEvents", New AutoResetEvent() {New AutoResetEvent(False)})
        ' One-element arrays make slot 0 the only client slot.
        SetMember(oForm, "lastStartupReportText", New String() {String.Empty})
        SetMember(oForm, "lastStartupReportTextLower", New String() {String.Empty})
        SetMember(oForm, "lastServerDWN", New ResponseCode() {ResponseCode.None})
        ' A long URL timeout and a started state let the client wait for the record; both are put
        ' back after it returns.
        intSetTimeOutUrl = 20000
        eState = STATE.Start_Internet
        Dim thClient As New Thread(Sub() CallMember(oForm, "StartOneWorkingClient", 0))
        thClient.Start()
        Thread.Sleep(1000)
        Deliver(oForm, 0, "200|helper ready" & strDoubleEnter & "details")
        Assert.True(thClient.Join(30000))
        eState = STATE.Stop
        intSetTimeOutUrl = 5000
        ' The status shows the text between "200|" and strDoubleEnter; the rest, separator
        ' included, is kept as the report.
        Assert.Equal("helper ready", OnUi(oForm, Function() CType(Ctl(oForm, "StatusStrip1"), StatusStrip).Items(0).Text))
        Assert.Equal(strDoubleEnter & "details", CType(Member(oForm, "lastStartupReportTextLower"), String())(0))
        CloseApp(oForm)
    End Sub

    <Fact>
    Public Sub NoticesAreShownAndANoKeepsTheWindow()
        Dim oForm As Form = StartApp()
        ' Code -2 shows the corrupted-file notice, and -3 shows the file-not-found notice followed
        ' by the update URL.
        Deliver(oForm, -2, "1|x")
        Assert.Equal(strCorruptedFile, Answer("OK"))
        Deliver(oForm, -3, "1|x")
        Assert.Equal(strFileNotFound & updateInfo.strDisplayURL, Answer("No"))

        oForm.BeginInvoke(New Action(AddressOf oForm.Close))
        ' Answering No to the close question must leave the form shown a second later.
        Assert.Equal(strAppCloseAsk, Answer("No"))
        Thread.Sleep(1000)
        Assert.True(OnUi(oForm, Function() oForm.Visible))
        CloseApp(oForm)
    End Sub
End Class
