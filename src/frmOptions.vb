''' <summary>
''' Shows the program's global scraping, proxy-judge and checker settings in an options dialog, and
''' checks the user's edits when Okay is pressed. Load fills the drop-down lists, with some choices
''' depending on the account type, and copies the globals into the controls. Shown then sets
''' m_bEnableCheckboxEvent, so that later judge-checkbox changes run the account checks and
''' confirmations. The two option buttons and the judge checkbox enable or disable the controls that
''' depend on them. Okay sets m_bOkay to True only after every check passes, while Cancel and Load
''' leave it False, and both buttons close the form.
''' </summary>
Public Class frmOptions

    ''' <summary>
    ''' This is True only after cmdOkay_Click has passed all its checks. cmdCancel_Click and
    ''' frmOptions_Load reset it to False, so a form closed any other way reads as not accepted.
    ''' </summary>
    Public m_bOkay As Boolean = False
    ''' <summary>
    ''' This stays False through Load, so the Checked assignment there does not run the Free-edition
    ''' refusal or the disable confirmation in chkJudgeEnabled_CheckedChanged. Shown turns it on
    ''' once the initial values are in place.
    ''' </summary>
    Public m_bEnableCheckboxEvent As Boolean = False

    Private Sub cmdOkay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOkay.Click

        If txtProxySourceUrls.Text.Trim = String.Empty Then
            MsgBox("Invalid ProxySourceUrl option. See Proxy List URL Source for more info.", MsgBoxStyle.OkOnly, g_sProgramName)
            Return
        End If

        If optProxyCount.Checked AndAlso txtProxyCount.Text.Trim = String.Empty Then
            MsgBox("Please specify how many proxies you want to find before I stop scraping proxies.", MsgBoxStyle.OkOnly, g_sProgramName)
            txtProxyCount.Focus()
            Return
        End If

        If optProxyCount.Checked AndAlso (chkTargetProxyTransparent.Checked = False And chkTargetProxyAnonymous.Checked = False And chkTargetProxyElite.Checked = False) Then
            MsgBox("Please specify what type of proxies do you want to find before I stop scraping proxies.", MsgBoxStyle.OkOnly, g_sProgramName)
            Return
        End If

        Try
            Dim bValidUrls As Boolean = False
            Dim sUrls As String = txtProxySourceUrls.Text.Trim

            ' Do...Loop While runs at least once and repeats until no blank line is left. For
            ' example, three consecutive CRLFs become one, so each source sits on its own line
            ' before the split.
            Do
                sUrls = sUrls.Replace(vbCrLf & vbCrLf, vbCrLf)
            Loop While sUrls.IndexOf(vbCrLf & vbCrLf) >= 0

            ' The lines are turned into commas to match the comma-separated form used by
            ' g_sProxySourceUrls and the default list.
            sUrls = sUrls.Replace(vbCrLf, ",")
            Dim sSplitUrls() As String = sUrls.Split(","c)

            ' Despite its name, bValidUrls starts True and stays True only when no usable entry is
            ' found. A True value therefore triggers the error below.
            bValidUrls = True
            For Each sUrl As String In sSplitUrls
                sUrl = sUrl.Trim.Replace("http:", String.Empty).Replace("/", String.Empty).Replace("\", String.Empty)
                ' Entries starting with "#" act as comments, so a list holding only commented-out
                ' lines is rejected the same way as an empty one.
                If sUrl <> String.Empty And sUrl.StartsWith("#") = False Then
                    bValidUrls = False
                    Exit For
                End If
            Next

            If bValidUrls = True Then
                MsgBox("Invalid ProxySourceUrl option. See Proxy List URL Source for more info.", MsgBoxStyle.OkOnly, g_sProgramName)
                Return
            End If

        Catch ex As Exception

        End Try

        m_bOkay = True
        Me.Close()

    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        m_bOkay = False
        Me.Close()
    End Sub

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.cboWorkerConnectionTimeout.Items.Clear()
        Me.cboWorkerConnectionTimeout.Items.Add("10")
        Me.cboWorkerConnectionTimeout.Items.Add("30")
        Me.cboWorkerConnectionTimeout.Items.Add("50")
        Me.cboWorkerConnectionTimeout.Items.Add("100")
        Me.cboWorkerConnectionTimeout.Items.Add("200")
        Me.cboWorkerConnectionTimeout.Items.Add("500")
        Me.cboWorkerConnectionTimeout.Items.Add("800")
        Me.cboWorkerConnectionTimeout.Items.Add("1000")

        Me.cboWorkerConnectionRetry.Items.Clear()
        Me.cboWorkerConnectionRetry.Items.Add("800")
        Me.cboWorkerConnectionRetry.Items.Add("500")
        Me.cboWorkerConnectionRetry.Items.Add("100")
        Me.cboWorkerConnectionRetry.Items.Add("50")
        Me.cboWorkerConnectionRetry.Items.Add("10")
        Me.cboWorkerConnectionRetry.Items.Add("1")

        Me.cboWorkerMaxConcurrent.Items.Clear()
        Me.cboWorkerMaxConcurrent.Items.Add("500")
        Me.cboWorkerMaxConcurrent.Items.Add("100")
        Me.cboWorkerMaxConcurrent.Items.Add("50")
        ' Free accounts are not offered the 10 option for worker concurrency. The restore default
        ' of 50 is offered to every account.
        If g_clsUserAccount.AccountType <> eUserAccountType.Free Then
            Me.cboWorkerMaxConcurrent.Items.Add("10")
        End If

        Me.cboJudgeConnectionTimeout.Items.Clear()
        Me.cboJudgeConnectionTimeout.Items.Add("1")
        Me.cboJudgeConnectionTimeout.Items.Add("10")
        Me.cboJudgeConnectionTimeout.Items.Add("3")
        Me.cboJudgeConnectionTimeout.Items.Add("30")

        Me.cboJudgeConnectionRetry.Items.Clear()
        Me.cboJudgeConnectionRetry.Items.Add("800")
        Me.cboJudgeConnectionRetry.Items.Add("500")
        Me.cboJudgeConnectionRetry.Items.Add("100")
        Me.cboJudgeConnectionRetry.Items.Add("50")
        Me.cboJudgeConnectionRetry.Items.Add("10")
        Me.cboJudgeConnectionRetry.Items.Add("1")

        Me.cboJudgeMaxConcurrent.Items.Clear()
        Me.cboJudgeMaxConcurrent.Items.Add("10")
        ' Non-Free accounts get a second choice of 30 for judge concurrency, while Free accounts
        ' only see 10.
        If g_clsUserAccount.AccountType <> eUserAccountType.Free Then
            If g_clsUserAccount.Edition = eUserEdition.Pro Then
                Me.cboJudgeMaxConcurrent.Items.Add("30")
            Else
                Me.cboJudgeMaxConcurrent.Items.Add("30")
            End If
        End If

        Me.txtProxySourceUrls.Text = g_sProxySourceUrls.Replace(",", vbCrLf)
        ' The integer globals are converted to text implicitly when assigned to Text.
        Me.cboWorkerConnectionTimeout.Text = g_iWorkerConnectionTimeout
        Me.cboWorkerConnectionRetry.Text = g_iWorkerConnectionRetry
        Me.cboWorkerMaxConcurrent.Text = g_iWorkerMaxConcurrent
        Me.chkJudgeEnabled.Checked = g_bJudgeEnabled
        Me.cboJudgeConnectionTimeout.Text = g_iJudgeConnectionTimeout
        Me.cboJudgeConnectionTimeout.Enabled = g_bJudgeEnabled
        Me.cboJudgeConnectionRetry.Text = g_iJudgeConnectionRetry
        Me.cboJudgeConnectionRetry.Enabled = g_bJudgeEnabled
        Me.cboJudgeMaxConcurrent.Text = g_iJudgeMaxConcurrent

        ' If no saved judge concurrency came through as text, the box falls back to 10, which is
        ' offered to every account.
        If Me.cboJudgeMaxConcurrent.Text = String.Empty Then
            Me.cboJudgeMaxConcurrent.Text = "10" 'default
        End If

        Me.cboJudgeMaxConcurrent.Enabled = g_bJudgeEnabled

        ' A count of -1 means scrape without a limit. Any other value selects the count option,
        ' and its CheckedChanged handler enables the count box and the proxy-type checkboxes.
        If g_iProxyCount = -1 Then
            Me.optScrapeAll.Checked = True
        Else
            Me.optProxyCount.Checked = True
            Me.txtProxyCount.Text = g_iProxyCount
        End If

        ' The checker page shows the saved values that the main form reads back on Save.
        Me.txtFast.Text = intSetFast
        Me.txtMedium.Text = intSetMedium
        Me.txtSlow.Text = intSetSlow
        Me.txtTimeOutConnect.Text = intSetTimeOutUrl
        Me.txtTimeOutReadWrite.Text = intSetTimeOutRespons
        Me.txtTimeOutSearchUrl.Text = intSetTimeOutSearchUrl
        ' A value of -1 for intSetNrLoopsActualPath selects reading once. Any other value selects
        ' the loop option and puts the loop count in its box.
        Me.rdbReadUrlOnce.Checked = (intSetNrLoopsActualPath = -1)
        Me.rdbReadUrlLoops.Checked = (intSetNrLoopsActualPath <> -1)
        If intSetNrLoopsActualPath <> -1 Then Me.txtNrLoopsActualPath.Text = intSetNrLoopsActualPath
        Me.cbCheckAnonimity.Checked = m_bSettings_OK
        Me.cbCheckServer.Checked = bSettingsCheckServer
        Me.cbUseRedirect.Checked = bSettingsCheckUseRedirect
        Me.cbCheckCountryCode.Checked = bSettingsCheckCountryCode
        m_bOkay = False

    End Sub

    ''' <summary>
    ''' Both option buttons share this handler. The count box and the three proxy-type checkboxes
    ''' are usable only in count mode, which matches the checks cmdOkay makes in that mode.
    ''' </summary>
    Private Sub optCheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optProxyCount.CheckedChanged, optScrapeAll.CheckedChanged
        Me.txtProxyCount.Enabled = Me.optProxyCount.Checked
        Me.chkTargetProxyTransparent.Enabled = Me.optProxyCount.Checked
        Me.chkTargetProxyAnonymous.Enabled = Me.optProxyCount.Checked
        Me.chkTargetProxyElite.Enabled = Me.optProxyCount.Checked
    End Sub

    Private Sub txtProxyCount_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProxyCount.KeyPress
        Dim strValidEntries As String = "0123456789"
        ' Only digits and backspace (character code 8) are let through. Every other typed key is
        ' swallowed by setting Handled.
        If (strValidEntries.IndexOf(e.KeyChar) = -1 And Asc(e.KeyChar) <> 8) Then
            e.Handled = True
        End If
    End Sub

    Private Sub cmdWorkerRestoreDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWorkerRestoreDefault.Click

        If MsgBox("Do you want to restore default option?", MsgBoxStyle.YesNo, g_sProgramName) = MsgBoxResult.Yes Then
            Me.cboWorkerConnectionTimeout.Text = 30
            Me.cboWorkerConnectionRetry.Text = 1
            Me.cboWorkerMaxConcurrent.Text = 50
        End If

    End Sub

    Private Sub cmdJudgeRestoreDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdJudgeRestoreDefault.Click

        If MsgBox("Do you want to restore default option?", MsgBoxStyle.YesNo, g_sProgramName) = MsgBoxResult.Yes Then
            ' On a Free account this assignment fires chkJudgeEnabled_CheckedChanged, which shows
            ' the refusal, unchecks the box and disables the judge combos again. The three values
            ' below are still written into the disabled combos.
            Me.chkJudgeEnabled.Checked = True
            Me.cboJudgeConnectionTimeout.Text = 10
            Me.cboJudgeConnectionRetry.Text = 1
            Me.cboJudgeMaxConcurrent.Text = 10
        End If

    End Sub

    Private Sub cmdDefaultProxySourceUrls_CLick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDefaultProxySourceUrls.Click

        If MsgBox("Do you want to restore default option?", MsgBoxStyle.YesNo, g_sProgramName) = MsgBoxResult.Yes Then

            ' The stored default list is comma-separated, so each source is shown on its own line
            ' for editing. cmdOkay turns the lines back into commas.
            Me.txtProxySourceUrls.Text = g_csDefaultProxyListUrls.Replace(",", vbCrLf)

        End If

    End Sub

    Private Sub frmOptions_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        Me.tabMain.SelectedIndex = 0

        Me.m_bEnableCheckboxEvent = True

        ' While scraping is not Ready, Okay is disabled, so only Cancel can close the dialog and
        ' m_bOkay stays False.
        If g_eScrapingState <> eScrapingState.Ready Then
            Me.cmdOkay.Enabled = False
            MsgBox("You can't modify proxy source urls when program is not in Ready state.", MsgBoxStyle.OkOnly)
        Else
            Me.cmdOkay.Enabled = True
        End If

    End Sub

    Private Sub chkJudgeEnabled_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkJudgeEnabled.CheckedChanged

        If Me.m_bEnableCheckboxEvent = True Then
            If g_clsUserAccount.AccountType = eUserAccountType.Free Then
                If Me.chkJudgeEnabled.Checked Then
                    MsgBox("Sorry FREE edition does not support proxy judging.", MsgBoxStyle.Information, g_sProgramName)
                    ' Unchecking here fires this handler again with Checked False. That nested
                    ' call skips the prompt and disables the three judge combos before this
                    ' Return.
                    Me.chkJudgeEnabled.Checked = False
                    Return
                End If

            Else
                If Me.chkJudgeEnabled.Checked = False Then

                    If MsgBox("Are you sure you want to disable proxy judging thus deactivating the use of Proxy Judge (all connections are anonymous)?", MsgBoxStyle.YesNo Or MsgBoxStyle.Information, g_sProgramName) = MsgBoxResult.No Then
                        ' Re-checking here fires this handler again. Because Checked is True, the
                        ' nested call skips the prompt and re-enables the combos, so the state
                        ' stays consistent after the Return.
                        Me.chkJudgeEnabled.Checked = True
                        Return
                    End If

                End If
            End If

            ' This is reached when a change is allowed. The judge timeout, retry and concurrency
            ' combos then follow the checkbox.
            Me.cboJudgeConnectionTimeout.Enabled = Me.chkJudgeEnabled.Checked
            Me.cboJudgeConnectionRetry.Enabled = Me.chkJudgeEnabled.Checked
            Me.cboJudgeMaxConcurrent.Enabled = Me.chkJudgeEnabled.Checked

        End If

    End Sub

End Class
