Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts BrisaLor as its start-up does, on a UI thread of its own, with the stand-ins on loopback,
''' and reaches into the form and the program's globals.
''' </summary>
Public Module Ui
    Public Const Port As Integer = 28080
    Public ReadOnly Dir As String = Application.StartupPath
    Private ReadOnly AnyMember As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static
    Private m_oStubs As BrisaLorStubs.StubServers

    Public ReadOnly Property Stubs As BrisaLorStubs.StubServers
        Get
            If m_oStubs Is Nothing Then
                m_oStubs = New BrisaLorStubs.StubServers(Port)
                m_oStubs.Start()
            End If
            Return m_oStubs
        End Get
    End Property

    ''' <summary>
    ''' The shipped settings and sources, pointed at the test stand-ins; no trial or licence record.
    ''' </summary>
    Public Sub FreshFiles()
        Dim sSrc As String = Path.Combine(Dir, "..", "..", "..", "..", "src")
        For Each sName As String In New String() {"BrisaLor.ini", "ProxySources.txt"}
            File.WriteAllText(Path.Combine(Dir, sName), File.ReadAllText(Path.Combine(sSrc, sName)).Replace(":18080", ":" & Port))
        Next
        For Each sName As String In New String() {"BrisaLor.idx", "PeriodicLicense.dat", "AutoPilot.txt"}
            File.Delete(Path.Combine(Dir, sName))
        Next
        Stubs.Web.CountryServiceUp = True
    End Sub

    Private m_oUiThread As Control

    ''' <summary>
    ''' One UI thread for every test's form: the drawing library is used from one thread only.
    ''' </summary>
    Private ReadOnly Property UiThread As Control
        Get
            If m_oUiThread Is Nothing Then
                Dim evtReady As New ManualResetEvent(False)
                Dim th As New Thread(Sub()
                                         m_oUiThread = New Control()
                                         m_oUiThread.CreateControl()
                                         evtReady.Set()
                                         Application.Run()
                                     End Sub)
                th.SetApartmentState(ApartmentState.STA)
                th.IsBackground = True
                th.Start()
                evtReady.WaitOne()
            End If
            Return m_oUiThread
        End Get
    End Property

    ''' <summary>
    ''' Creates the main form through My.MyApplication and shows it, as the start-up does.
    ''' </summary>
    Public Function StartApp(Optional ByVal bFreshFiles As Boolean = True) As Form
        If bFreshFiles Then FreshFiles()
        ' A new process starts stopped, with empty lists.
        BrisaLor.eState = BrisaLor.STATE.Stop
        BrisaLor.ListNewProxy.Clear()
        BrisaLor.lstProxy.Clear()
        BrisaLor.dicAlreadyChecked.Clear()
        BrisaLor.ClientList.Clear()
        BrisaLor.dSettingsGlobal = New BrisaLor.clsSettingsGlobal
        Dim evtShown As New ManualResetEvent(False)
        Dim oForm As Form = OnUi(UiThread, Function()
                                               Dim tApp As Type = GetType(BrisaLor.Form1).Assembly.GetType("BrisaLor.My.MyApplication")
                                               Dim oApp As Object = Activator.CreateInstance(tApp, True)
                                               tApp.GetMethod("OnCreateMainForm", AnyMember).Invoke(oApp, Nothing)
                                               Dim oMain As Form = CType(tApp.GetProperty("MainForm", AnyMember).GetValue(oApp), Form)
                                               AddHandler oMain.Shown, Sub() evtShown.Set()
                                               oMain.Show()
                                               Return oMain
                                           End Function)
        Assert.True(evtShown.WaitOne(60000), "the main window was not shown")
        Return oForm
    End Function

    ''' <summary>
    ''' Starts the program and waits until it has found the country and shows Ready.
    ''' </summary>
    Public Function StartReady() As Form
        Dim oForm As Form = StartApp()
        Assert.True(WaitFor(Function() OnUi(oForm, Function() CType(Ctl(oForm, "StatusStrip1"), StatusStrip).Items(0).Text) = BrisaLor.LNG.ststReady, 60000))
        Return oForm
    End Function

    ''' <summary>
    ''' Closes the form, answering Yes to the question.
    ''' </summary>
    Public Sub CloseApp(ByVal oForm As Form)
        oForm.BeginInvoke(New Action(AddressOf oForm.Close))
        Answer("Yes")
        WaitFor(Function() Not oForm.Visible OrElse oForm.IsDisposed, 10000)
    End Sub

    Public Function OnUi(Of T)(ByVal oControl As Control, ByVal f As Func(Of T)) As T
        Return CType(oControl.Invoke(f), T)
    End Function

    Public Sub OnUi(ByVal oControl As Control, ByVal a As Action)
        oControl.Invoke(a)
    End Sub

    Public Function Member(ByVal o As Object, ByVal sName As String) As Object
        Dim t As Type = If(TypeOf o Is Type, CType(o, Type), o.GetType())
        Dim oTarget As Object = If(TypeOf o Is Type, Nothing, o)
        Dim fi As FieldInfo = t.GetField(sName, AnyMember)
        If fi IsNot Nothing Then Return fi.GetValue(oTarget)
        Return t.GetProperty(sName, AnyMember).GetValue(oTarget)
    End Function

    Public Sub SetMember(ByVal o As Object, ByVal sName As String, ByVal oValue As Object)
        Dim t As Type = If(TypeOf o Is Type, CType(o, Type), o.GetType())
        Dim oTarget As Object = If(TypeOf o Is Type, Nothing, o)
        Dim fi As FieldInfo = t.GetField(sName, AnyMember)
        If fi IsNot Nothing Then
            fi.SetValue(oTarget, oValue)
        Else
            t.GetProperty(sName, AnyMember).SetValue(oTarget, oValue)
        End If
    End Sub

    ''' <summary>
    ''' Calls a private method of the form (or of a type) on the calling thread.
    ''' </summary>
    Public Function CallMember(ByVal o As Object, ByVal sName As String, ParamArray args As Object()) As Object
        Dim t As Type = If(TypeOf o Is Type, CType(o, Type), o.GetType())
        Dim mi As MethodInfo = t.GetMethods(AnyMember).First(Function(m) m.Name = sName AndAlso m.GetParameters().Length = args.Length)
        Return mi.Invoke(If(TypeOf o Is Type, Nothing, o), args)
    End Function

    Public Function Ctl(ByVal oForm As Form, ByVal sName As String) As Control
        Return CType(Member(oForm, sName), Control)
    End Function

    Public Sub Click(ByVal oForm As Form, ByVal sButton As String)
        Dim oButton As Button = CType(Ctl(oForm, sButton), Button)
        oForm.BeginInvoke(New Action(AddressOf oButton.PerformClick))
    End Sub

    Public Function WaitFor(ByVal f As Func(Of Boolean), ByVal iMs As Integer) As Boolean
        Dim sw As Stopwatch = Stopwatch.StartNew()
        While sw.ElapsedMilliseconds < iMs
            If f() Then Return True
            Thread.Sleep(100)
        End While
        Return f()
    End Function

    ''' <summary>
    ''' The shown forms, oldest first; read again when a form comes or goes while the list is read.
    ''' </summary>
    Private Function ShownForms() As Form()
        Do
            Try
                Return Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToArray()
            Catch ex As InvalidOperationException
            End Try
        Loop
    End Function

    Public Function OpenForm(ByVal sTypeName As String) As Form
        Return ShownForms().FirstOrDefault(Function(f) f.GetType().Name = sTypeName)
    End Function

    ''' <summary>
    ''' A dialog is closed once it is hidden and its ShowDialog has returned: until then a click on
    ''' the main window is handled inside the dialog's modal loop.
    ''' </summary>
    Public Function DialogClosed(ByVal oDialog As Form) As Boolean
        Return Not oDialog.Visible AndAlso Not oDialog.Modal
    End Function

    ''' <summary>
    ''' Closes what a failed test left shown, newest first (message boxes, dialogs, then the main
    ''' window with a Yes to its question), so that the next test can start.
    ''' </summary>
    Public Sub CloseShownForms()
        Dim aShown As Form() = ShownForms()
        While aShown.Length > 0
            Dim oNewest As Form = aShown.Last()
            If TypeOf oNewest Is BrisaLor.Form1 Then
                CloseApp(oNewest)
            Else
                oNewest.BeginInvoke(New Action(AddressOf oNewest.Close))
                WaitFor(Function() Not oNewest.Visible, 10000)
            End If
            aShown = ShownForms()
            If aShown.LastOrDefault() Is oNewest Then Throw New InvalidOperationException(oNewest.Text & " does not close")
        End While
    End Sub

    ''' <summary>
    ''' Waits for a message box, presses the button with the given text and returns the box's text
    ''' (Nothing when none came).
    ''' </summary>
    Public Function Answer(ByVal sButton As String, Optional ByVal iWaitMs As Integer = 60000) As String
        Dim oBox As Form = Nothing
        If Not WaitFor(Function()
                           oBox = OpenForm("MessageBoxForm")
                           Return oBox IsNot Nothing
                       End Function, iWaitMs) Then Return Nothing
        Dim sText As String = CStr(Member(oBox, "msgbox_text"))
        oBox.Invoke(New Action(Sub()
                                   For Each oButton As Control In oBox.Controls
                                       If oButton.Text = sButton Then CType(oButton, Button).PerformClick()
                                   Next
                               End Sub))
        WaitFor(Function() Not oBox.Visible, 5000)
        Return sText
    End Function
End Module

''' <summary>
''' Each test class inherits this: xUnit disposes the class after each test, passed or failed.
''' </summary>
Public MustInherit Class UiTest
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseShownForms()
    End Sub
End Class
