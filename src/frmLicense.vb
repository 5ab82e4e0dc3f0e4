''' <summary>
''' A dialog that shows this machine's encoded identifier and the state of the periodic license held
''' in the shared g_PeriodicLic object. From it the user can copy the identifier, open the purchase
''' page, install or delete a key, and open the guide folder. Callers fill the identifier and
''' description through SetPcId and SetLicenseDesc. Installing a key validates it and, on success,
''' saves it, switches the form to its installed state through SyncToPeriodicLicense and starts
''' CloseApp. Deleting a key reverses that state and resets the trial day count.
''' </summary>
Public Class frmLicense
#Region "Delete unused tabPage"
    Private Sub frmLicense_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Only the exact two-tab layout is trimmed. With any other tab count, the tabs stay as
        ' designed.
        If tabMain.TabPages.Count = 2 Then
            tabMain.TabPages.RemoveAt(1)
        End If
    End Sub
#End Region
#Region "Public method"
    Public Sub SetPcId(ByVal szPcIdEnc As String)
        txtPcIdEnc.Text = szPcIdEnc
    End Sub
    Public Sub SetLicenseDesc(ByVal szText As String)
        Me.txtLicenseDesc.Text = szText
    End Sub
#End Region
#Region "Cmd link to site purchase"
    Private Sub cmdPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPurchase.Click
        ' An empty purchase URL makes the button do nothing instead of passing an empty string to
        ' Process.Start.
        If URL_PURCHASE_ONLINE = String.Empty Then Exit Sub
        System.Diagnostics.Process.Start(URL_PURCHASE_ONLINE)
    End Sub
#End Region
#Region "Copy PCid to clipboard"
    Private Sub cmdCopyPcId_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCopyPcId.Click
        Dim szPcId As String = txtPcIdEnc.Text.Trim
        Try
            ' Any clipboard error is swallowed, so a failed copy shows no message.
            Clipboard.Clear()
            Clipboard.SetText(szPcId)
        Catch ex As Exception

        End Try
    End Sub
#End Region
#Region "Install License key"
    Private Sub cmdInstallKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdInstallKey.Click
        If Me.txtLicenseKey.Text.Trim = String.Empty Then Exit Sub
        ' A first-run date with a year of 1 or less, such as Date.MinValue, refuses installation
        ' before any license state is changed.
        If g_PeriodicLic.DateFirstRun.Year <= 1 Then
            MsgBox("BT_RENEW_LICENSE_CAUSES_CONFLICT", MsgBoxStyle.OkOnly, g_szAppTitle)
            Exit Sub
        End If
        g_PeriodicLic.ResumePeriodicLicenseInfo()
        g_PeriodicLic.licenseKey = Me.txtLicenseKey.Text.Trim   'must finish before valid license key
        Dim bCloseArgs() As Boolean
        Dim thCloseApp As Threading.Thread
        Dim nValidateRet As LicenseError = g_PeriodicLic.ValidateLicenseKey()
        ' For an expired key, the install and expiry dates are shown as dd/MM/yyyy and then both
        ' are reset to Date.MinValue. Nothing is saved, and the form stays open.
        If nValidateRet = LicenseError.LIC_ERR_KEY_EXPIRED Then
            MsgBox("BT_LICENSE_IS_EXPIRED" & g_PeriodicLic.DateInstalled.ToString("dd/MM/yyyy") & _
                   " - " & g_PeriodicLic.DateExpired.ToString("dd/MM/yyyy") & _
                   "BT_PLEASE_PURCHASE_NEW_LICENSE", MsgBoxStyle.OkOnly, g_szAppTitle)
            g_PeriodicLic.DateInstalled = Date.MinValue 'invalid date
            g_PeriodicLic.DateExpired = Date.MinValue 'invalid date

        ElseIf nValidateRet = LicenseError.LIC_ERR_SUCCESS Then
            ' The license is saved and the form switched to its installed state before CloseApp
            ' starts on a background thread with the arguments (False, True). The dialog then
            ' closes.
            g_PeriodicLic.SaveLicenseInfo()
            SyncToPeriodicLicense()

            MsgBox("BT_LICENSE_INSTALLED", MsgBoxStyle.OkOnly, g_szAppTitle)
            bCloseArgs = New Boolean(1) {}
            bCloseArgs(0) = False
            bCloseArgs(1) = True
            thCloseApp = New Threading.Thread(AddressOf CloseApp)
            thCloseApp.IsBackground = True
            thCloseApp.Start(bCloseArgs)
            Me.Close()
        Else
            ' Each failure lengthens the wait by 2 seconds, so the third invalid key in a session
            ' waits 6 seconds before its message. This handler never resets the counter.
            BrisaLor.g_nInvalidKeyCount = BrisaLor.g_nInvalidKeyCount + 1
            Threading.Thread.Sleep(2000 * BrisaLor.g_nInvalidKeyCount)
            MsgBox("BT_INVALID_LICENSE_KEY", MsgBoxStyle.OkOnly, g_szAppTitle)
            Me.Close()
        End If
    End Sub
#End Region
#Region "Delete license"
    Private Sub cmdLicDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLicDelete.Click
        If (MsgBox("BT_REQUEST_DELETE_PERIODIC_LIC", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, g_szAppTitle) = MsgBoxResult.Yes) Then
            g_PeriodicLic.ResumePeriodicLicenseInfo()
            ' If deleting the file fails, the error is ignored, and the form still reports the
            ' license as deleted.
            If IO.File.Exists(Application.StartupPath & "\PeriodicLicense.dat") Then
                Try
                    IO.File.Delete(Application.StartupPath & "\PeriodicLicense.dat")
                Catch ex As Exception

                End Try
            End If
            Me.txtLicenseDesc.Text = "BT_LICENSE_NOT_INSTALLED"
            Me.txtLicenseKey.ReadOnly = False
            Me.txtLicenseKey.Clear()
            Me.cmdInstallKey.Visible = True
            Me.cmdLicDelete.Visible = False
            MsgBox("BT_LICENSE_DELETED_TRIAL_REACTIVE", MsgBoxStyle.Information, g_szAppTitle)
            g_nTrialDay = 10
        End If
    End Sub
#End Region
#Region "Sync to periodic license"
    Public Sub SyncToPeriodicLicense()
        Me.txtLicenseDesc.Text = "BT_LICENSE_IS_IN_USED"
        ' The key box shows the license key followed by hashValue in hexadecimal. For example, a
        ' hash of 255 appends "FF".
        Me.txtLicenseKey.Text = g_PeriodicLic.licenseKey & Hex(g_PeriodicLic.hashValue)
        Me.txtLicenseKey.ReadOnly = True
        Me.cmdInstallKey.Visible = False
        Me.cmdLicDelete.Visible = True

    End Sub
#End Region
#Region "Help"
    Private Sub cmdHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdHelp.Click
        ' If the Guide folder does not exist, the click does nothing. If it does, the folder path
        ' is handed to Process.Start.
        If IO.Directory.Exists(Application.StartupPath & "\Guide") Then
            Dim pi As New System.Diagnostics.ProcessStartInfo

            pi.FileName = Application.StartupPath & "\Guide"

            pi.WindowStyle = ProcessWindowStyle.Normal

            System.Diagnostics.Process.Start(pi)
        End If
    End Sub
#End Region
End Class
