' Loads a proxy list file chosen by the user, parses each line into a FreeNet_Translator, and
' keeps the entries in the Quick_ConfData dictionary and in the dtgConfProxies grid, with
' dictionary access guarded by SyncLock SyncList. The browse button leads to LoadConfFile, which
' empties both stores and then fills them; switching tabs later rebuilds the grid from the
' dictionary through ConSyncList. Grid updates marshal themselves to the UI thread with Invoke and
' the delegates declared at the end. The licence button shows a reused licence dialog, after which
' RefreshLicense recomputes licence status and account type.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Private vars"
    ''' <summary>
    ''' Created on the first licence button click and kept afterwards, so each showing starts from
    ''' whatever state the previous one left.
    ''' </summary>
    Private la As frmLicense

#End Region

#Region "Events"
#End Region

#Region "GUI Events"

#Region "Log On Tab"

    Private Sub cmdHomepage_Click(ByVal e As System.Object, _
    ByVal m As System.EventArgs)
        ' A missing file and a file that fails to start give different messages; both put the
        ' startup path between two resource strings.
        If IO.File.Exists( _
            Application.StartupPath & My.Resources.hot) = True Then
            Try
                Process.Start(Application.StartupPath & My.Resources.hot)
            Catch ex As Exception
                MsgBox( _
                    My.Resources.mylbly & Application.StartupPath & My.Resources.mylbl2, _
                    MsgBoxStyle.OkOnly, ProductTitle)
            End Try
        Else
            MsgBox( _
                My.Resources.mylbl4 & Application.StartupPath & My.Resources.mylbl2, _
                MsgBoxStyle.OkOnly, ProductTitle)
        End If
    End Sub

    Private Sub chkinsecure_CheckedChanged(ByVal e As System.Object, _
    ByVal m As System.EventArgs)
        ' Only copies the checkbox state into CanRemoveTrust; nothing in this file reads it.
        CanRemoveTrust = chkinsecure.Checked
    End Sub

    Private Sub cmdbrwsConf_Click(ByVal e As System.Object, _
    ByVal m As System.EventArgs)

        OpenFileDialog1.Filter = _
            My.Resources.proxeexml
        ' Reset first so that a cancelled dialog leaves FileName empty; the check after ShowDialog
        ' then loads nothing, since the dialog result itself is not read.
        OpenFileDialog1.FileName = String.Empty
        Try
            ' Parsed as (text = empty) = False, so the branch runs only for a non-blank path; its
            ' folder becomes the start folder when that folder exists.
            If txtConfFile.Text.Trim = String.Empty = False Then
                If Directory.Exists(Path.GetDirectoryName( _
        txtConfFile.Text.Trim)) = True Then
                    OpenFileDialog1.InitialDirectory = _
                        Path.GetDirectoryName(txtConfFile.Text.Trim)
                Else
                    OpenFileDialog1.InitialDirectory = Application.StartupPath
                End If
            Else
                OpenFileDialog1.InitialDirectory = Application.StartupPath
            End If
        Catch ex As Exception
            OpenFileDialog1.InitialDirectory = Application.StartupPath
        End Try
        OpenFileDialog1.ShowDialog()
        If OpenFileDialog1.FileName = String.Empty = False Then
            txtConfFile.Text = OpenFileDialog1.FileName
            LoadConfFile(txtConfFile.Text)
        End If
    End Sub

    Private Sub LoadConfFile(ByVal f As String)

        ' The grid and Quick_ConfData are emptied before the existence check, so a missing file
        ' leaves both empty and a second file replaces the first.
        SyncLock SyncList
            Quick_ConfData.Clear()
        End SyncLock
        dtgConfProxies.Rows.Clear()

        'Test if files exists
        If File.Exists(txtConfFile.Text.Trim) = False Then
            Exit Sub
        End If

        'Open File
        Dim rdr As TextReader = File.OpenText(txtConfFile.Text.Trim)
        ' The whole file is read and closed before parsing and split on carriage returns; line
        ' feeds left over from CRLF endings are stripped per line below.
        Dim ReadData() As String = TextReader.Synchronized( _
        rdr).ReadToEnd.Split(Chr(13))
        rdr.Close()
        rdr.Dispose()

        Dim mLine As String
        Dim mLineData() As String
        Dim Returned_NetObject As FreeNet_Translator

        For Each mLine In ReadData
            ' Line feeds and Chr(5) characters are removed anywhere in the line, not only at its
            ' ends.
            mLine = mLine.Replace(Chr(5), String.Empty).Replace( _
            Chr(10), String.Empty).Trim
            ' Blank lines and lines starting with the myasc resource fall through without effect.
            If mLine = String.Empty = True Then
            ElseIf mLine.StartsWith(My.Resources.myasc) = True Then
            Else

                ' Only 2 or 4 colon-separated fields are accepted: "host:8080" gives ip and port,
                ' "host:8080:user:pass" adds credentials, and "host:8080:user" (3 fields) is
                ' skipped.
                mLineData = mLine.Split(":"c)

                If mLineData.Length = 2 Or mLineData.Length = 4 Then
                    Returned_NetObject = New FreeNet_Translator
                    With Returned_NetObject
                        .proxy_ip = mLineData(0)
                        .proxy_port = mLineData(1)
                        If mLineData.Length = 4 Then
                            .proxy_username = mLineData(2)
                            .proxy_userpassword = mLineData(3)
                        End If
                        ' Every loaded entry starts as waiting for checking with an unknown type,
                        ' whatever the file held.
                        .proxy_status = PxySts.WaitForChecking
                        .proxy_type = PxyPt.Unknown
                    End With
                    SyncLock SyncList
                        ' The row is added before the duplicate test, so a repeated host and port
                        ' shows twice in the grid but is stored once under a key such as "host" &
                        ' Chr(3) & "8080", with the first occurrence kept.
                        AddProxyToConfGrid(Returned_NetObject)
                        If Quick_ConfData.ContainsKey(Returned_NetObject.proxy_ip & Chr(3) & Returned_NetObject.proxy_port) = _
                                                False Then

                            Quick_ConfData.Add(Returned_NetObject.proxy_ip & Chr(3) & Returned_NetObject.proxy_port, _
                                                   Returned_NetObject)
                        End If
                    End SyncLock
                Else
                    Continue For
                End If
            End If
        Next

    End Sub

    Private Sub TabControl1_Selecting( _
    ByVal e As Object, ByVal m As System.Windows.Forms.TabControlEventArgs)
        ' Refreshes only while no proxy list demand is pending; both tabs rebuild the grid and
        ' clear the selection, differing only in the first flag.
        If GlbPrxlstDmd = ProxyListDemand.NoDemand Then

            DoModeText()
            If m.TabPage Is Tpagecon Then
                ConSyncList(True, False, True, True)
            ElseIf m.TabPage Is tpageconfig Then
                ConSyncList(False, False, True, True)
            End If
        End If
    End Sub

    Private Sub cmdaddlicense_Click(ByVal e As System.Object, _
    ByVal m As System.EventArgs)

        If la Is Nothing = True Then
            la = New frmLicense
        End If

        ' The trial branch resets the description, hides delete and clears the key; the periodic
        ' branch syncs the dialog from the licence; any other status shows the dialog as it was
        ' left.
        la.SetPcId(myLicense.GetPcId())
        Select Case myLicense.Status
            Case LicenseStatus.TrialLimited
                la.txtLicenseDesc.Text = My.Resources.mylbl5
                la.cmdLicDelete.Visible = False
                la.txtLicenseKey.Clear()
            Case LicenseStatus.PeriodicLicense
                la.SyncToPeriodicLicense()
        End Select

        ' ShowDialog blocks until the dialog closes, so RefreshLicense sees whatever the dialog
        ' stored.
        la.ShowDialog()
        RefreshLicense()
    End Sub

    Private Sub cmdDeleteProxy_Click(ByVal e As System.Object, _
     ByVal m As System.EventArgs)
        SyncLock SyncList
            ' Empties the same two stores that LoadConfFile clears first; txtConfFile keeps its
            ' path.
            Quick_ConfData.Clear()
        End SyncLock
        dtgConfProxies.Rows.Clear()
    End Sub

#End Region

#End Region

#Region "Proxy list and licence"

    Private Sub AddProxyToConfGrid(ByVal proxy As FreeNet_Translator)
        ' Called off the UI thread, the method re-enters itself there through Invoke. Each row has
        ' nine cells: ip, port, username, password, type, an empty cell, status and two empty
        ' cells.
        If dtgConfProxies.InvokeRequired Then
            dtgConfProxies.Invoke(New AddConfProxyDelegate(AddressOf AddProxyToConfGrid), New Object() {proxy})
        Else
            dtgConfProxies.Rows.Add(proxy.proxy_ip, proxy.proxy_port, proxy.proxy_username, proxy.proxy_userpassword, _
                proxy.proxy_type.ToString(), String.Empty, proxy.proxy_status.ToString(), String.Empty, String.Empty)
        End If
    End Sub

    ''' <summary>
    ''' Shows the loaded proxy list again: flag3 rebuilds the grid from Quick_ConfData, flag4 leaves
    ''' no row selected. flag1 and flag2 concern the connections list, which this program keeps no
    ''' entries for.
    ''' </summary>
    Private Sub ConSyncList(ByVal flag1 As Boolean, ByVal flag2 As Boolean, ByVal flag3 As Boolean, ByVal flag4 As Boolean)
        If dtgConfProxies.InvokeRequired Then
            dtgConfProxies.Invoke(New ConSyncListDelegate(AddressOf ConSyncList), New Object() {flag1, flag2, flag3, flag4})
            ' Stops the calling thread from running the body a second time after the marshalled
            ' call.
            Exit Sub
        End If
        If flag3 Then
            SyncLock SyncList
                dtgConfProxies.Rows.Clear()
                ' Rebuilding from the dictionary drops the duplicate rows LoadConfFile showed,
                ' since each ip and port key occurs once.
                For Each _kvp As KeyValuePair(Of String, FreeNet_Translator) In Quick_ConfData
                    AddProxyToConfGrid(_kvp.Value)
                Next
            End SyncLock
        End If
        If flag4 Then dtgConfProxies.ClearSelection()
    End Sub

    ''' <summary>
    ''' Reads the periodic licence record (the first run is recorded there) and sets the licence
    ''' state and the account from it: only a key that passes the check makes a paid licence.
    ''' </summary>
    Private Sub RefreshLicense()
        ' Reloaded from storage before the check, so changes made in the licence dialog take
        ' effect.
        g_PeriodicLic.ResumePeriodicLicenseInfo()
        ' AndAlso skips validation when no key is stored; any result other than success falls to
        ' the trial branch.
        If g_PeriodicLic.licenseKey <> String.Empty AndAlso g_PeriodicLic.ValidateLicenseKey() = LicenseError.LIC_ERR_SUCCESS Then
            myLicense.Status = LicenseStatus.PeriodicLicense
            g_clsUserAccount.AccountType = eUserAccountType.Paid
        Else
            myLicense.Status = LicenseStatus.TrialLimited
            g_clsUserAccount.AccountType = eUserAccountType.Free
        End If
    End Sub

#End Region

#Region "Delegates"
    ''' <summary>
    ''' AddProxyToConfGrid and ConSyncList pass these matching signatures to Invoke to rerun
    ''' themselves on the UI thread.
    ''' </summary>
    Private Delegate Sub AddConfProxyDelegate(ByVal proxy As FreeNet_Translator)
    Private Delegate Sub UpdateConfProxyDelegate(ByVal proxy As FreeNet_Translator)
    Private Delegate Sub SetConnectionValueDelegate(ByVal connection As ProxyConnection, ByVal value As Integer)
    Private Delegate Sub SetConnectionStatusDelegate(ByVal connection As ProxyConnection, ByVal status As ConnectionStatus)
    Private Delegate Sub ConnectionDelegate(ByVal connection As ProxyConnection)
    Private Delegate Sub SetTextPairDelegate(ByVal first As String, ByVal second As String)
    Private Delegate Sub AddLogLineDelegate(ByVal index As Integer, ByVal text As String, ByVal lineColor As System.Drawing.Color, ByVal flag1 As Boolean, ByVal flag2 As Boolean)
    Private Delegate Sub ConSyncListDelegate(ByVal flag1 As Boolean, ByVal flag2 As Boolean, ByVal flag3 As Boolean, ByVal flag4 As Boolean)
    Private Delegate Sub SyncListDelegate(ByVal flag1 As Boolean, ByVal flag2 As Boolean, ByVal flag3 As Boolean, ByVal flag4 As Boolean)
    Private Delegate Sub SyncListExDelegate(ByVal flag1 As Boolean, ByVal flag2 As Boolean, ByVal flag3 As Boolean, ByVal flag4 As Boolean, ByVal flag5 As Boolean)
    Private Delegate Sub NoArgDelegate()
    Private Delegate Sub RefreshDelegate()
    Private Delegate Sub StringArgDelegate(ByVal value As String)
#End Region

End Class
