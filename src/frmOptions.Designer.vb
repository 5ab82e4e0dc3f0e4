<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.lstProxyBypass = New System.Windows.Forms.ListBox()
        Me.chkTargetProxyElite = New System.Windows.Forms.CheckBox()
        Me.chkTargetProxyAnonymous = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtProxyCount = New System.Windows.Forms.TextBox()
        Me.chkTargetProxyTransparent = New System.Windows.Forms.CheckBox()
        Me.optProxyCount = New System.Windows.Forms.RadioButton()
        Me.optScrapeAll = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkJudgeEnabled = New System.Windows.Forms.CheckBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmdJudgeRestoreDefault = New System.Windows.Forms.Button()
        Me.cboJudgeMaxConcurrent = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboJudgeConnectionRetry = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboJudgeConnectionTimeout = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblExportFileLiteModeMsg = New System.Windows.Forms.Label()
        Me.cmdWorkerRestoreDefault = New System.Windows.Forms.Button()
        Me.cboWorkerMaxConcurrent = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cboWorkerConnectionRetry = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboWorkerConnectionTimeout = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtFast = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtMedium = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtSlow = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtTimeOutConnect = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtTimeOutReadWrite = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtTimeOutSearchUrl = New System.Windows.Forms.TextBox()
        Me.cbCheckAnonimity = New System.Windows.Forms.CheckBox()
        Me.cbCheckServer = New System.Windows.Forms.CheckBox()
        Me.cbUseRedirect = New System.Windows.Forms.CheckBox()
        Me.cbCheckCountryCode = New System.Windows.Forms.CheckBox()
        Me.rdbReadUrlOnce = New System.Windows.Forms.RadioButton()
        Me.rdbReadUrlLoops = New System.Windows.Forms.RadioButton()
        Me.txtNrLoopsActualPath = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdDefaultProxySourceUrls = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtProxySourceUrls = New System.Windows.Forms.TextBox()
        Me.cmdOkay = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.tabMain.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.TabPage2)
        Me.tabMain.Controls.Add(Me.TabPage1)
        Me.tabMain.Controls.Add(Me.TabPage3)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.ItemSize = New System.Drawing.Size(90, 30)
        Me.tabMain.Location = New System.Drawing.Point(0, 0)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(758, 451)
        Me.tabMain.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 34)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(750, 413)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Proxy Check"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Controls.Add(Me.Button1)
        Me.GroupBox4.Controls.Add(Me.TextBox1)
        Me.GroupBox4.Controls.Add(Me.lstProxyBypass)
        Me.GroupBox4.Controls.Add(Me.chkTargetProxyElite)
        Me.GroupBox4.Controls.Add(Me.chkTargetProxyAnonymous)
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.Controls.Add(Me.txtProxyCount)
        Me.GroupBox4.Controls.Add(Me.chkTargetProxyTransparent)
        Me.GroupBox4.Controls.Add(Me.optProxyCount)
        Me.GroupBox4.Controls.Add(Me.optScrapeAll)
        Me.GroupBox4.Location = New System.Drawing.Point(378, 7)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(364, 400)
        Me.GroupBox4.TabIndex = 3
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Target"
        Me.GroupBox4.Visible = False
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(284, 360)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(67, 25)
        Me.Button2.TabIndex = 10
        Me.Button2.Text = "Remove"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(232, 360)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(46, 25)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Add"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(209, 328)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(142, 26)
        Me.TextBox1.TabIndex = 8
        Me.TextBox1.Text = ""
        '
        'lstProxyBypass
        '
        Me.lstProxyBypass.FormattingEnabled = True
        Me.lstProxyBypass.ItemHeight = 18
        Me.lstProxyBypass.Location = New System.Drawing.Point(209, 174)
        Me.lstProxyBypass.Name = "lstProxyBypass"
        Me.lstProxyBypass.Size = New System.Drawing.Size(142, 130)
        Me.lstProxyBypass.TabIndex = 7
        '
        'chkTargetProxyElite
        '
        Me.chkTargetProxyElite.AutoSize = True
        Me.chkTargetProxyElite.Location = New System.Drawing.Point(286, 107)
        Me.chkTargetProxyElite.Name = "chkTargetProxyElite"
        Me.chkTargetProxyElite.Size = New System.Drawing.Size(58, 22)
        Me.chkTargetProxyElite.TabIndex = 6
        Me.chkTargetProxyElite.Text = "Non-Transparent"
        Me.chkTargetProxyElite.UseVisualStyleBackColor = True
        '
        'chkTargetProxyAnonymous
        '
        Me.chkTargetProxyAnonymous.AutoSize = True
        Me.chkTargetProxyAnonymous.Location = New System.Drawing.Point(172, 107)
        Me.chkTargetProxyAnonymous.Name = "chkTargetProxyAnonymous"
        Me.chkTargetProxyAnonymous.Size = New System.Drawing.Size(108, 22)
        Me.chkTargetProxyAnonymous.TabIndex = 5
        Me.chkTargetProxyAnonymous.Text = "Anonymous"
        Me.chkTargetProxyAnonymous.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(239, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 18)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "Stop Scraping"
        '
        'txtProxyCount
        '
        Me.txtProxyCount.Location = New System.Drawing.Point(172, 68)
        Me.txtProxyCount.Name = "txtProxyCount"
        Me.txtProxyCount.Size = New System.Drawing.Size(58, 26)
        Me.txtProxyCount.TabIndex = 3
        '
        'chkTargetProxyTransparent
        '
        Me.chkTargetProxyTransparent.AutoSize = True
        Me.chkTargetProxyTransparent.Location = New System.Drawing.Point(43, 107)
        Me.chkTargetProxyTransparent.Name = "chkTargetProxyTransparent"
        Me.chkTargetProxyTransparent.Size = New System.Drawing.Size(110, 22)
        Me.chkTargetProxyTransparent.TabIndex = 2
        Me.chkTargetProxyTransparent.Text = "Transparent"
        Me.chkTargetProxyTransparent.UseVisualStyleBackColor = True
        '
        'optProxyCount
        '
        Me.optProxyCount.AutoSize = True
        Me.optProxyCount.Location = New System.Drawing.Point(24, 69)
        Me.optProxyCount.Name = "optProxyCount"
        Me.optProxyCount.Size = New System.Drawing.Size(142, 22)
        Me.optProxyCount.TabIndex = 1
        Me.optProxyCount.TabStop = True
        Me.optProxyCount.Text = "Scrape Until N Proxies Found"
        Me.optProxyCount.UseVisualStyleBackColor = True
        '
        'optScrapeAll
        '
        Me.optScrapeAll.AutoSize = True
        Me.optScrapeAll.Location = New System.Drawing.Point(24, 34)
        Me.optScrapeAll.Name = "optScrapeAll"
        Me.optScrapeAll.Size = New System.Drawing.Size(188, 22)
        Me.optScrapeAll.TabIndex = 0
        Me.optScrapeAll.TabStop = True
        Me.optScrapeAll.Text = "Scraper All"
        Me.optScrapeAll.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.chkJudgeEnabled)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.cmdJudgeRestoreDefault)
        Me.GroupBox3.Controls.Add(Me.cboJudgeMaxConcurrent)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.cboJudgeConnectionRetry)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.cboJudgeConnectionTimeout)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 191)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(360, 216)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Proxy Judge"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(117, 25)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(104, 18)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Enable Judge"
        '
        'chkJudgeEnabled
        '
        Me.chkJudgeEnabled.AutoSize = True
        Me.chkJudgeEnabled.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkJudgeEnabled.Checked = True
        Me.chkJudgeEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkJudgeEnabled.Location = New System.Drawing.Point(239, 29)
        Me.chkJudgeEnabled.Name = "chkJudgeEnabled"
        Me.chkJudgeEnabled.Size = New System.Drawing.Size(15, 14)
        Me.chkJudgeEnabled.TabIndex = 16
        Me.chkJudgeEnabled.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Green
        Me.Label9.Location = New System.Drawing.Point(89, 189)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(265, 21)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Recommended by BrisaLor team."
        '
        'cmdJudgeRestoreDefault
        '
        Me.cmdJudgeRestoreDefault.Location = New System.Drawing.Point(6, 181)
        Me.cmdJudgeRestoreDefault.Name = "cmdJudgeRestoreDefault"
        Me.cmdJudgeRestoreDefault.Size = New System.Drawing.Size(77, 29)
        Me.cmdJudgeRestoreDefault.TabIndex = 6
        Me.cmdJudgeRestoreDefault.Text = "Default"
        Me.cmdJudgeRestoreDefault.UseVisualStyleBackColor = True
        '
        'cboJudgeMaxConcurrent
        '
        Me.cboJudgeMaxConcurrent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJudgeMaxConcurrent.FormattingEnabled = True
        Me.cboJudgeMaxConcurrent.Location = New System.Drawing.Point(239, 129)
        Me.cboJudgeMaxConcurrent.Name = "cboJudgeMaxConcurrent"
        Me.cboJudgeMaxConcurrent.Size = New System.Drawing.Size(76, 26)
        Me.cboJudgeMaxConcurrent.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 132)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 18)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Max Concurrent"
        '
        'cboJudgeConnectionRetry
        '
        Me.cboJudgeConnectionRetry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJudgeConnectionRetry.FormattingEnabled = True
        Me.cboJudgeConnectionRetry.Location = New System.Drawing.Point(239, 98)
        Me.cboJudgeConnectionRetry.Name = "cboJudgeConnectionRetry"
        Me.cboJudgeConnectionRetry.Size = New System.Drawing.Size(76, 26)
        Me.cboJudgeConnectionRetry.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(177, 100)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(44, 18)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Retry"
        '
        'cboJudgeConnectionTimeout
        '
        Me.cboJudgeConnectionTimeout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboJudgeConnectionTimeout.FormattingEnabled = True
        Me.cboJudgeConnectionTimeout.Location = New System.Drawing.Point(239, 65)
        Me.cboJudgeConnectionTimeout.Name = "cboJudgeConnectionTimeout"
        Me.cboJudgeConnectionTimeout.Size = New System.Drawing.Size(76, 26)
        Me.cboJudgeConnectionTimeout.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(40, 65)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(181, 18)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Connection Timeout"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblExportFileLiteModeMsg)
        Me.GroupBox2.Controls.Add(Me.cmdWorkerRestoreDefault)
        Me.GroupBox2.Controls.Add(Me.cboWorkerMaxConcurrent)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cboWorkerConnectionRetry)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.cboWorkerConnectionTimeout)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(360, 178)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Proxy Worker"
        '
        'lblExportFileLiteModeMsg
        '
        Me.lblExportFileLiteModeMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExportFileLiteModeMsg.ForeColor = System.Drawing.Color.Green
        Me.lblExportFileLiteModeMsg.Location = New System.Drawing.Point(89, 151)
        Me.lblExportFileLiteModeMsg.Name = "lblExportFileLiteModeMsg"
        Me.lblExportFileLiteModeMsg.Size = New System.Drawing.Size(265, 21)
        Me.lblExportFileLiteModeMsg.TabIndex = 14
        Me.lblExportFileLiteModeMsg.Text = "Recommended by BrisaLor team."
        '
        'cmdWorkerRestoreDefault
        '
        Me.cmdWorkerRestoreDefault.Location = New System.Drawing.Point(6, 143)
        Me.cmdWorkerRestoreDefault.Name = "cmdWorkerRestoreDefault"
        Me.cmdWorkerRestoreDefault.Size = New System.Drawing.Size(77, 29)
        Me.cmdWorkerRestoreDefault.TabIndex = 6
        Me.cmdWorkerRestoreDefault.Text = "Default"
        Me.cmdWorkerRestoreDefault.UseVisualStyleBackColor = True
        '
        'cboWorkerMaxConcurrent
        '
        Me.cboWorkerMaxConcurrent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWorkerMaxConcurrent.FormattingEnabled = True
        Me.cboWorkerMaxConcurrent.Location = New System.Drawing.Point(239, 101)
        Me.cboWorkerMaxConcurrent.Name = "cboWorkerMaxConcurrent"
        Me.cboWorkerMaxConcurrent.Size = New System.Drawing.Size(76, 26)
        Me.cboWorkerMaxConcurrent.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 104)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(200, 18)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Max Concurrent"
        '
        'cboWorkerConnectionRetry
        '
        Me.cboWorkerConnectionRetry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWorkerConnectionRetry.FormattingEnabled = True
        Me.cboWorkerConnectionRetry.Location = New System.Drawing.Point(239, 69)
        Me.cboWorkerConnectionRetry.Name = "cboWorkerConnectionRetry"
        Me.cboWorkerConnectionRetry.Size = New System.Drawing.Size(76, 26)
        Me.cboWorkerConnectionRetry.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(177, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Retry"
        '
        'cboWorkerConnectionTimeout
        '
        Me.cboWorkerConnectionTimeout.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboWorkerConnectionTimeout.FormattingEnabled = True
        Me.cboWorkerConnectionTimeout.Location = New System.Drawing.Point(239, 37)
        Me.cboWorkerConnectionTimeout.Name = "cboWorkerConnectionTimeout"
        Me.cboWorkerConnectionTimeout.Size = New System.Drawing.Size(76, 26)
        Me.cboWorkerConnectionTimeout.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(40, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(181, 18)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Connection Timeout"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label11)
        Me.TabPage3.Controls.Add(Me.txtFast)
        Me.TabPage3.Controls.Add(Me.Label12)
        Me.TabPage3.Controls.Add(Me.txtMedium)
        Me.TabPage3.Controls.Add(Me.Label13)
        Me.TabPage3.Controls.Add(Me.txtSlow)
        Me.TabPage3.Controls.Add(Me.Label14)
        Me.TabPage3.Controls.Add(Me.txtTimeOutConnect)
        Me.TabPage3.Controls.Add(Me.Label15)
        Me.TabPage3.Controls.Add(Me.txtTimeOutReadWrite)
        Me.TabPage3.Controls.Add(Me.Label16)
        Me.TabPage3.Controls.Add(Me.txtTimeOutSearchUrl)
        Me.TabPage3.Controls.Add(Me.cbCheckAnonimity)
        Me.TabPage3.Controls.Add(Me.cbCheckServer)
        Me.TabPage3.Controls.Add(Me.cbUseRedirect)
        Me.TabPage3.Controls.Add(Me.cbCheckCountryCode)
        Me.TabPage3.Controls.Add(Me.rdbReadUrlOnce)
        Me.TabPage3.Controls.Add(Me.rdbReadUrlLoops)
        Me.TabPage3.Controls.Add(Me.txtNrLoopsActualPath)
        Me.TabPage3.Controls.Add(Me.Label17)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(750, 413)
        Me.TabPage3.Text = "Checker"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.Label11.Location = New System.Drawing.Point(15, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(230, 24)
        Me.Label11.Text = "Fast up to (ms)"
        Me.txtFast.Location = New System.Drawing.Point(250, 18)
        Me.txtFast.Name = "txtFast"
        Me.txtFast.Size = New System.Drawing.Size(100, 26)
        Me.Label12.Location = New System.Drawing.Point(15, 61)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(230, 24)
        Me.Label12.Text = "Medium up to (ms)"
        Me.txtMedium.Location = New System.Drawing.Point(250, 58)
        Me.txtMedium.Name = "txtMedium"
        Me.txtMedium.Size = New System.Drawing.Size(100, 26)
        Me.Label13.Location = New System.Drawing.Point(15, 101)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(230, 24)
        Me.Label13.Text = "Slow up to (ms)"
        Me.txtSlow.Location = New System.Drawing.Point(250, 98)
        Me.txtSlow.Name = "txtSlow"
        Me.txtSlow.Size = New System.Drawing.Size(100, 26)
        Me.Label14.Location = New System.Drawing.Point(15, 141)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(230, 24)
        Me.Label14.Text = "Connect time-out (ms)"
        Me.txtTimeOutConnect.Location = New System.Drawing.Point(250, 138)
        Me.txtTimeOutConnect.Name = "txtTimeOutConnect"
        Me.txtTimeOutConnect.Size = New System.Drawing.Size(100, 26)
        Me.Label15.Location = New System.Drawing.Point(15, 181)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(230, 24)
        Me.Label15.Text = "Read/write time-out (ms)"
        Me.txtTimeOutReadWrite.Location = New System.Drawing.Point(250, 178)
        Me.txtTimeOutReadWrite.Name = "txtTimeOutReadWrite"
        Me.txtTimeOutReadWrite.Size = New System.Drawing.Size(100, 26)
        Me.Label16.Location = New System.Drawing.Point(15, 221)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(230, 24)
        Me.Label16.Text = "Search page time-out (ms)"
        Me.txtTimeOutSearchUrl.Location = New System.Drawing.Point(250, 218)
        Me.txtTimeOutSearchUrl.Name = "txtTimeOutSearchUrl"
        Me.txtTimeOutSearchUrl.Size = New System.Drawing.Size(100, 26)
        Me.cbCheckAnonimity.Location = New System.Drawing.Point(420, 18)
        Me.cbCheckAnonimity.Name = "cbCheckAnonimity"
        Me.cbCheckAnonimity.Size = New System.Drawing.Size(300, 26)
        Me.cbCheckAnonimity.Text = "Check anonymity"
        Me.cbCheckServer.Location = New System.Drawing.Point(420, 58)
        Me.cbCheckServer.Name = "cbCheckServer"
        Me.cbCheckServer.Size = New System.Drawing.Size(300, 26)
        Me.cbCheckServer.Text = "Check the server"
        Me.cbUseRedirect.Location = New System.Drawing.Point(420, 98)
        Me.cbUseRedirect.Name = "cbUseRedirect"
        Me.cbUseRedirect.Size = New System.Drawing.Size(300, 26)
        Me.cbUseRedirect.Text = "Follow redirects"
        Me.cbCheckCountryCode.Location = New System.Drawing.Point(420, 138)
        Me.cbCheckCountryCode.Name = "cbCheckCountryCode"
        Me.cbCheckCountryCode.Size = New System.Drawing.Size(300, 26)
        Me.cbCheckCountryCode.Text = "Check the country code"
        Me.rdbReadUrlOnce.Location = New System.Drawing.Point(15, 258)
        Me.rdbReadUrlOnce.Name = "rdbReadUrlOnce"
        Me.rdbReadUrlOnce.Size = New System.Drawing.Size(230, 26)
        Me.rdbReadUrlOnce.Text = "Read each address once"
        Me.rdbReadUrlLoops.Location = New System.Drawing.Point(15, 294)
        Me.rdbReadUrlLoops.Name = "rdbReadUrlLoops"
        Me.rdbReadUrlLoops.Size = New System.Drawing.Size(180, 26)
        Me.rdbReadUrlLoops.Text = "Read each address"
        Me.txtNrLoopsActualPath.Location = New System.Drawing.Point(200, 294)
        Me.txtNrLoopsActualPath.Name = "txtNrLoopsActualPath"
        Me.txtNrLoopsActualPath.Size = New System.Drawing.Size(60, 26)
        Me.txtNrLoopsActualPath.Text = "1"
        Me.Label17.Location = New System.Drawing.Point(265, 297)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 24)
        Me.Label17.Text = "times"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 34)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(750, 413)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Source"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdDefaultProxySourceUrls)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtProxySourceUrls)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(744, 404)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Proxy List Source Urls"
        '
        'cmdDefaultProxySourceUrls
        '
        Me.cmdDefaultProxySourceUrls.Location = New System.Drawing.Point(649, 363)
        Me.cmdDefaultProxySourceUrls.Name = "cmdDefaultProxySourceUrls"
        Me.cmdDefaultProxySourceUrls.Size = New System.Drawing.Size(77, 29)
        Me.cmdDefaultProxySourceUrls.TabIndex = 7
        Me.cmdDefaultProxySourceUrls.Text = "Default"
        Me.cmdDefaultProxySourceUrls.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Green
        Me.Label1.Location = New System.Drawing.Point(13, 328)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(614, 70)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'txtProxySourceUrls
        '
        Me.txtProxySourceUrls.Location = New System.Drawing.Point(16, 29)
        Me.txtProxySourceUrls.Multiline = True
        Me.txtProxySourceUrls.Name = "txtProxySourceUrls"
        Me.txtProxySourceUrls.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtProxySourceUrls.Size = New System.Drawing.Size(710, 293)
        Me.txtProxySourceUrls.TabIndex = 0
        Me.txtProxySourceUrls.WordWrap = False
        '
        'cmdOkay
        '
        Me.cmdOkay.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOkay.Location = New System.Drawing.Point(534, 457)
        Me.cmdOkay.Name = "cmdOkay"
        Me.cmdOkay.Size = New System.Drawing.Size(89, 35)
        Me.cmdOkay.TabIndex = 1
        Me.cmdOkay.Text = "Save"
        Me.cmdOkay.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(644, 457)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(89, 35)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(758, 499)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOkay)
        Me.Controls.Add(Me.tabMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options"
        Me.tabMain.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdOkay As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents txtProxySourceUrls As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboWorkerMaxConcurrent As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboWorkerConnectionRetry As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboWorkerConnectionTimeout As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdJudgeRestoreDefault As System.Windows.Forms.Button
    Friend WithEvents cboJudgeMaxConcurrent As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboJudgeConnectionRetry As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboJudgeConnectionTimeout As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdWorkerRestoreDefault As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents optProxyCount As System.Windows.Forms.RadioButton
    Friend WithEvents optScrapeAll As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtProxyCount As System.Windows.Forms.TextBox
    Friend WithEvents chkTargetProxyTransparent As System.Windows.Forms.CheckBox
    Friend WithEvents chkTargetProxyElite As System.Windows.Forms.CheckBox
    Friend WithEvents chkTargetProxyAnonymous As System.Windows.Forms.CheckBox
    Friend WithEvents cmdDefaultProxySourceUrls As System.Windows.Forms.Button
    Friend WithEvents lblExportFileLiteModeMsg As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkJudgeEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents lstProxyBypass As System.Windows.Forms.ListBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtFast As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtMedium As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtSlow As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtTimeOutConnect As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtTimeOutReadWrite As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtTimeOutSearchUrl As System.Windows.Forms.TextBox
    Friend WithEvents cbCheckAnonimity As System.Windows.Forms.CheckBox
    Friend WithEvents cbCheckServer As System.Windows.Forms.CheckBox
    Friend WithEvents cbUseRedirect As System.Windows.Forms.CheckBox
    Friend WithEvents cbCheckCountryCode As System.Windows.Forms.CheckBox
    Friend WithEvents rdbReadUrlOnce As System.Windows.Forms.RadioButton
    Friend WithEvents rdbReadUrlLoops As System.Windows.Forms.RadioButton
    Friend WithEvents txtNrLoopsActualPath As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class
