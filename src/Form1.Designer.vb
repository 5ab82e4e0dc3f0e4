Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.dgPrimaryProxies = New System.Windows.Forms.DataGridView
        Me.dgpMasterID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgpParentID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgpProxy = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgpStartDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgpStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgSecondaryProxies = New System.Windows.Forms.DataGridView
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblStatusText = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblMode = New System.Windows.Forms.ToolStripStatusLabel
        Me.dgLog = New System.Windows.Forms.DataGridView
        Me.dgsMasterID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgsProxyServer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.btnPrimaryProxiesRefresh = New System.Windows.Forms.Button
        Me.TextBox2 = New System.Windows.Forms.Label
        Me.btnPrimaryProxiesAdd = New System.Windows.Forms.Button
        Me.txtPrimaryProxies = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.CheckBox19 = New System.Windows.Forms.CheckBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.CheckBox18 = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.rbtnBind = New System.Windows.Forms.CheckBox
        Me.rbtnEnable = New System.Windows.Forms.CheckBox
        Me.chkMultiPrimaryProxy = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbSearchCriteria = New System.Windows.Forms.CheckBox
        Me.cbAdvancedRefresh = New System.Windows.Forms.CheckBox
        Me.cbHttpRefresh = New System.Windows.Forms.CheckBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Button9 = New System.Windows.Forms.Button
        Me.lblMasterID = New System.Windows.Forms.Label
        Me.Button5 = New System.Windows.Forms.Button
        Me.QueryRefresh = New System.Windows.Forms.CheckBox
        Me.btnSecondaryProxyRefresh = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.mastID = New System.Windows.Forms.TextBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.Button15 = New System.Windows.Forms.Button
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.Button13 = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.dpMID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpTitle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpBindedProxy = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpConnections = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpServerPort = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpMaxConnect = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpPortNum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpDuration = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dpPool = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.menuExportImport = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.grpProxySource = New System.Windows.Forms.GroupBox
        Me.gpExportProxyType = New System.Windows.Forms.GroupBox
        Me.rdbProxyLevelTransparent = New System.Windows.Forms.CheckBox
        Me.rdbProxyLevelAnonymous = New System.Windows.Forms.CheckBox
        Me.rdbProxyLevelElite = New System.Windows.Forms.CheckBox
        Me.gpExportProxySpeed = New System.Windows.Forms.GroupBox
        Me.rdbProxySpeedFast = New System.Windows.Forms.CheckBox
        Me.rdbProxySpeedMedium = New System.Windows.Forms.CheckBox
        Me.rdbProxySpeedSlow = New System.Windows.Forms.CheckBox
        Me.rdbSortingRandom = New System.Windows.Forms.CheckBox
        Me.tabExport = New System.Windows.Forms.TabControl
        Me.tpgExportFile = New System.Windows.Forms.TabPage
        Me.txtFileName = New System.Windows.Forms.TextBox
        Me.btnSelectOutputFile = New System.Windows.Forms.Button
        Me.btnLoadProxiesFromFile = New System.Windows.Forms.Button
        Me.btnProxies3NewerSelectedFile = New System.Windows.Forms.Button
        Me.lblLimitInfo = New System.Windows.Forms.Label
        Me.tpgClipboard = New System.Windows.Forms.TabPage
        Me.btnProxiesAlive2Clipboard = New System.Windows.Forms.Button
        Me.dlgSaveProxyFile = New System.Windows.Forms.SaveFileDialog
        Me.mainSplitter = New System.Windows.Forms.SplitContainer
        Me.tabMainTab = New System.Windows.Forms.TabControl
        Me.tabInternetSource = New System.Windows.Forms.TabPage
        Me.dgInternetSources = New System.Windows.Forms.DataGridView
        Me.btnAddInternetSource = New System.Windows.Forms.Button
        Me.btnRemoveInternetSource = New System.Windows.Forms.Button
        Me.btnSaveInternetSources = New System.Windows.Forms.Button
        Me.tabLocalSource = New System.Windows.Forms.TabPage
        Me.dgLocalSources = New System.Windows.Forms.DataGridView
        Me.tabCheckProxysource = New System.Windows.Forms.TabPage
        Me.tabSubTab = New System.Windows.Forms.TabControl
        Me.tabPageExtended = New System.Windows.Forms.TabPage
        Me.btnFinder = New System.Windows.Forms.Button
        Me.btnOption = New System.Windows.Forms.Button
        Me.btnClear = New System.Windows.Forms.Button
        Me.btnUpdate = New System.Windows.Forms.Button
        Me.cmdaddlicense = New System.Windows.Forms.Button
        Me.cmdHomepage = New System.Windows.Forms.Button
        Me.chkinsecure = New System.Windows.Forms.CheckBox
        Me.tabMain = New System.Windows.Forms.TabControl
        Me.tpgScraper = New System.Windows.Forms.TabPage
        Me.dgvShowClient = New System.Windows.Forms.DataGridView
        Me.colDomain = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUrlProxySource = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colChildPageCount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProxySourceStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProxyCount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvShowNewIP = New System.Windows.Forms.DataGridView
        Me.dgvShowStatus = New System.Windows.Forms.DataGridView
        Me.colSysParamName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSysParamValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.lbsTotalFoundProxy = New System.Windows.Forms.Label
        Me.tabProxyFind = New System.Windows.Forms.TabPage
        Me.chkHttp = New System.Windows.Forms.CheckBox
        Me.chkHttpsConnect = New System.Windows.Forms.CheckBox
        Me.chkHttpsSSL = New System.Windows.Forms.CheckBox
        Me.chkSOCKS4 = New System.Windows.Forms.CheckBox
        Me.chkSOCKS4A = New System.Windows.Forms.CheckBox
        Me.chkSOCKS5 = New System.Windows.Forms.CheckBox
        Me.chkSearchAfterHidden = New System.Windows.Forms.CheckBox
        Me.btnSearchNext = New System.Windows.Forms.Button
        Me.lblSearchAfter = New System.Windows.Forms.Label
        Me.dtgSortBy = New System.Windows.Forms.DataGridView
        Me.tabProxyCheck = New System.Windows.Forms.TabPage
        Me.dtgProxies = New System.Windows.Forms.DataGridView
        Me.tabMainDebug = New System.Windows.Forms.TabPage
        Me.tabDebug = New System.Windows.Forms.TabControl
        Me.tabProxiesInfo = New System.Windows.Forms.TabPage
        Me.dtgProxiesInfo = New System.Windows.Forms.DataGridView
        Me.tabSocketInfo = New System.Windows.Forms.TabPage
        Me.tabGeoStuff = New System.Windows.Forms.TabPage
        Me.tabRawAttributes = New System.Windows.Forms.TabPage
        Me.Tpagecon = New System.Windows.Forms.TabPage
        Me.tpageconfig = New System.Windows.Forms.TabPage
        Me.txtConfFile = New System.Windows.Forms.TextBox
        Me.cmdbrwsConf = New System.Windows.Forms.Button
        Me.cmdDeleteProxy = New System.Windows.Forms.Button
        Me.lblProxyListFormat = New System.Windows.Forms.Label
        Me.dtgConfProxies = New System.Windows.Forms.DataGridView
        Me.colIpAddress = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPort = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUsername = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPassword = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAnonymity = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCountry = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCheckTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSpeed = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgPrimaryProxies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgSecondaryProxies, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.dgLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage9.SuspendLayout()
        Me.SuspendLayout()
        '
        'SaveFileDialog1
        '
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(733, 54)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(97, 43)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Delete"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(733, 101)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(97, 43)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Connections"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'dgPrimaryProxies
        '
        Me.dgPrimaryProxies.AllowUserToAddRows = False
        Me.dgPrimaryProxies.AllowUserToDeleteRows = False
        Me.dgPrimaryProxies.AllowUserToResizeRows = False
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.Navy
        Me.dgPrimaryProxies.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgPrimaryProxies.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgPrimaryProxies.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgPrimaryProxies.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        Me.dgPrimaryProxies.ColumnHeadersHeight = 30
        Me.dgPrimaryProxies.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgPrimaryProxies.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgpMasterID, Me.dgpParentID, Me.dgpProxy, Me.dgpStartDate, Me.dgpStatus})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgPrimaryProxies.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgPrimaryProxies.Location = New System.Drawing.Point(4, 4)
        Me.dgPrimaryProxies.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgPrimaryProxies.MultiSelect = False
        Me.dgPrimaryProxies.Name = "dgPrimaryProxies"
        Me.dgPrimaryProxies.ReadOnly = True
        Me.dgPrimaryProxies.RowHeadersVisible = False
        Me.dgPrimaryProxies.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgPrimaryProxies.RowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgPrimaryProxies.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgPrimaryProxies.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgPrimaryProxies.RowTemplate.Height = 20
        Me.dgPrimaryProxies.RowTemplate.ReadOnly = True
        Me.dgPrimaryProxies.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgPrimaryProxies.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgPrimaryProxies.ShowCellErrors = False
        Me.dgPrimaryProxies.ShowEditingIcon = False
        Me.dgPrimaryProxies.ShowRowErrors = False
        Me.dgPrimaryProxies.Size = New System.Drawing.Size(710, 209)
        Me.dgPrimaryProxies.TabIndex = 6
        '
        'dgpMasterID
        '
        Me.dgpMasterID.HeaderText = "MasterID"
        Me.dgpMasterID.Name = "dgpMasterID"
        Me.dgpMasterID.ReadOnly = True
        Me.dgpMasterID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgpMasterID.Visible = False
        Me.dgpMasterID.Width = 180
        '
        'dgpParentID
        '
        Me.dgpParentID.HeaderText = "Proxy LoadMasterID"
        Me.dgpParentID.Name = "dgpParentID"
        Me.dgpParentID.ReadOnly = True
        Me.dgpParentID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dgpParentID.Width = 340
        '
        'dgpProxy
        '
        Me.dgpProxy.HeaderText = "Proxy"
        Me.dgpProxy.Name = "dgpProxy"
        Me.dgpProxy.ReadOnly = True
        Me.dgpProxy.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgpStartDate
        '
        Me.dgpStartDate.HeaderText = "Start Date"
        Me.dgpStartDate.Name = "dgpStartDate"
        Me.dgpStartDate.ReadOnly = True
        Me.dgpStartDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgpStatus
        '
        Me.dgpStatus.HeaderText = "Status"
        Me.dgpStatus.Name = "dgpStatus"
        Me.dgpStatus.ReadOnly = True
        Me.dgpStatus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgSecondaryProxies
        '
        Me.dgSecondaryProxies.AllowUserToAddRows = False
        Me.dgSecondaryProxies.AllowUserToDeleteRows = False
        Me.dgSecondaryProxies.AllowUserToResizeRows = False
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.Navy
        Me.dgSecondaryProxies.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgSecondaryProxies.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgSecondaryProxies.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgSecondaryProxies.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        Me.dgSecondaryProxies.ColumnHeadersHeight = 30
        Me.dgSecondaryProxies.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgSecondaryProxies.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dpMID, Me.dpTitle, Me.dpBindedProxy, Me.dpConnections, Me.dpServerPort, Me.dpMaxConnect, Me.dpPortNum, Me.dpDuration, Me.dpPool})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgSecondaryProxies.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgSecondaryProxies.Location = New System.Drawing.Point(5, 279)
        Me.dgSecondaryProxies.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgSecondaryProxies.MultiSelect = False
        Me.dgSecondaryProxies.Name = "dgSecondaryProxies"
        Me.dgSecondaryProxies.ReadOnly = True
        Me.dgSecondaryProxies.RowHeadersVisible = False
        Me.dgSecondaryProxies.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgSecondaryProxies.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.dgSecondaryProxies.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgSecondaryProxies.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgSecondaryProxies.RowTemplate.Height = 20
        Me.dgSecondaryProxies.RowTemplate.ReadOnly = True
        Me.dgSecondaryProxies.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgSecondaryProxies.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgSecondaryProxies.ShowCellErrors = False
        Me.dgSecondaryProxies.ShowEditingIcon = False
        Me.dgSecondaryProxies.ShowRowErrors = False
        Me.dgSecondaryProxies.Size = New System.Drawing.Size(559, 205)
        Me.dgSecondaryProxies.TabIndex = 7
        '
        'Button1
        '
        Me.Button1.Enabled = False
        Me.Button1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(733, 7)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(97, 43)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Lock"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Enabled = False
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(733, 174)
        Me.Button4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(97, 44)
        Me.Button4.TabIndex = 5
        Me.Button4.Text = "IP Block"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatusText, Me.lblMode})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 488)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(834, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.Stretch = False
        Me.StatusStrip1.TabIndex = 53
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblStatusText
        '
        Me.lblStatusText.AutoSize = False
        Me.lblStatusText.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lblStatusText.Name = "lblStatusText"
        Me.lblStatusText.Size = New System.Drawing.Size(700, 17)
        Me.lblStatusText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMode
        '
        Me.lblMode.AutoSize = False
        Me.lblMode.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.lblMode.Name = "lblMode"
        Me.lblMode.Size = New System.Drawing.Size(250, 17)
        Me.lblMode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgLog
        '
        Me.dgLog.AllowUserToAddRows = False
        Me.dgLog.AllowUserToDeleteRows = False
        Me.dgLog.AllowUserToResizeRows = False
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.Navy
        Me.dgLog.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.dgLog.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dgLog.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgLog.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Sunken]
        Me.dgLog.ColumnHeadersHeight = 30
        Me.dgLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgLog.ColumnHeadersVisible = False
        Me.dgLog.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgsMasterID, Me.dgsProxyServer})
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgLog.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgLog.Enabled = False
        Me.dgLog.Location = New System.Drawing.Point(570, 279)
        Me.dgLog.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dgLog.MultiSelect = False
        Me.dgLog.Name = "dgLog"
        Me.dgLog.ReadOnly = True
        Me.dgLog.RowHeadersVisible = False
        Me.dgLog.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgLog.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.dgLog.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgLog.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgLog.RowTemplate.Height = 30
        Me.dgLog.RowTemplate.ReadOnly = True
        Me.dgLog.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgLog.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgLog.ShowCellErrors = False
        Me.dgLog.ShowEditingIcon = False
        Me.dgLog.ShowRowErrors = False
        Me.dgLog.Size = New System.Drawing.Size(261, 205)
        Me.dgLog.TabIndex = 54
        '
        'dgsMasterID
        '
        Me.dgsMasterID.HeaderText = "Date Accessed"
        Me.dgsMasterID.Name = "dgsMasterID"
        Me.dgsMasterID.ReadOnly = True
        Me.dgsMasterID.Width = 110
        '
        'dgsProxyServer
        '
        Me.dgsProxyServer.HeaderText = "Title"
        Me.dgsProxyServer.Name = "dgsProxyServer"
        Me.dgsProxyServer.ReadOnly = True
        Me.dgsProxyServer.Width = 170
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage5)
        Me.TabControl2.Controls.Add(Me.TabPage2)
        Me.TabControl2.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl2.ItemSize = New System.Drawing.Size(70, 40)
        Me.TabControl2.Location = New System.Drawing.Point(4, 4)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(725, 268)
        Me.TabControl2.TabIndex = 55
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.dgPrimaryProxies)
        Me.TabPage3.Location = New System.Drawing.Point(4, 44)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(717, 220)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Proxy LoadMaster"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.btnPrimaryProxiesRefresh)
        Me.TabPage4.Controls.Add(Me.TextBox2)
        Me.TabPage4.Controls.Add(Me.btnPrimaryProxiesAdd)
        Me.TabPage4.Controls.Add(Me.txtPrimaryProxies)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Location = New System.Drawing.Point(4, 44)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(717, 220)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Add Proxy LoadMaster"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'btnPrimaryProxiesRefresh
        '
        Me.btnPrimaryProxiesRefresh.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrimaryProxiesRefresh.Location = New System.Drawing.Point(638, 86)
        Me.btnPrimaryProxiesRefresh.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPrimaryProxiesRefresh.Name = "btnPrimaryProxiesRefresh"
        Me.btnPrimaryProxiesRefresh.Size = New System.Drawing.Size(61, 28)
        Me.btnPrimaryProxiesRefresh.TabIndex = 53
        Me.btnPrimaryProxiesRefresh.Text = "Refresh"
        Me.btnPrimaryProxiesRefresh.UseVisualStyleBackColor = True
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TextBox2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Black
        Me.TextBox2.Location = New System.Drawing.Point(56, 86)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(521, 119)
        Me.TextBox2.TabIndex = 52
        Me.TextBox2.Text = resources.GetString("TextBox2.Text")
        '
        'btnPrimaryProxiesAdd
        '
        Me.btnPrimaryProxiesAdd.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrimaryProxiesAdd.Location = New System.Drawing.Point(638, 41)
        Me.btnPrimaryProxiesAdd.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnPrimaryProxiesAdd.Name = "btnPrimaryProxiesAdd"
        Me.btnPrimaryProxiesAdd.Size = New System.Drawing.Size(61, 28)
        Me.btnPrimaryProxiesAdd.TabIndex = 12
        Me.btnPrimaryProxiesAdd.Text = "Add"
        Me.btnPrimaryProxiesAdd.UseVisualStyleBackColor = True
        '
        'txtPrimaryProxies
        '
        Me.txtPrimaryProxies.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPrimaryProxies.Location = New System.Drawing.Point(56, 25)
        Me.txtPrimaryProxies.Multiline = True
        Me.txtPrimaryProxies.Name = "txtPrimaryProxies"
        Me.txtPrimaryProxies.Size = New System.Drawing.Size(563, 44)
        Me.txtPrimaryProxies.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 18)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Proxy"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.CheckBox19)
        Me.TabPage5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabPage5.Location = New System.Drawing.Point(4, 44)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(717, 220)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Transfer Proxy LoadMaster"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Location = New System.Drawing.Point(61, 44)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(192, 22)
        Me.CheckBox19.TabIndex = 0
        Me.CheckBox19.Text = "Transfer to Next Proxy"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.CheckBox18)
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Controls.Add(Me.TabControl1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 44)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(717, 220)
        Me.TabPage2.TabIndex = 3
        Me.TabPage2.Text = "Binding"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox18.Location = New System.Drawing.Point(506, 82)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(202, 20)
        Me.CheckBox18.TabIndex = 15
        Me.CheckBox18.Text = "Allow  Niche Refresh && Lock"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.rbtnBind)
        Me.GroupBox3.Controls.Add(Me.rbtnEnable)
        Me.GroupBox3.Controls.Add(Me.chkMultiPrimaryProxy)
        Me.GroupBox3.Location = New System.Drawing.Point(427, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(281, 67)
        Me.GroupBox3.TabIndex = 9
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Multi-Primary Proxies"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(9, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(249, 23)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Unsave Configurations!"
        Me.Label3.Visible = False
        '
        'rbtnBind
        '
        Me.rbtnBind.AutoSize = True
        Me.rbtnBind.Checked = True
        Me.rbtnBind.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rbtnBind.Location = New System.Drawing.Point(209, 32)
        Me.rbtnBind.Name = "rbtnBind"
        Me.rbtnBind.Size = New System.Drawing.Size(58, 22)
        Me.rbtnBind.TabIndex = 2
        Me.rbtnBind.Text = "Bind"
        Me.rbtnBind.UseVisualStyleBackColor = True
        '
        'rbtnEnable
        '
        Me.rbtnEnable.AutoSize = True
        Me.rbtnEnable.Checked = True
        Me.rbtnEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rbtnEnable.Location = New System.Drawing.Point(108, 32)
        Me.rbtnEnable.Name = "rbtnEnable"
        Me.rbtnEnable.Size = New System.Drawing.Size(83, 22)
        Me.rbtnEnable.TabIndex = 1
        Me.rbtnEnable.Text = "Enabled"
        Me.rbtnEnable.UseVisualStyleBackColor = True
        '
        'chkMultiPrimaryProxy
        '
        Me.chkMultiPrimaryProxy.AutoSize = True
        Me.chkMultiPrimaryProxy.Location = New System.Drawing.Point(19, 32)
        Me.chkMultiPrimaryProxy.Name = "chkMultiPrimaryProxy"
        Me.chkMultiPrimaryProxy.Size = New System.Drawing.Size(61, 22)
        Me.chkMultiPrimaryProxy.TabIndex = 0
        Me.chkMultiPrimaryProxy.Text = "Multi"
        Me.chkMultiPrimaryProxy.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cbSearchCriteria)
        Me.GroupBox2.Controls.Add(Me.cbAdvancedRefresh)
        Me.GroupBox2.Controls.Add(Me.cbHttpRefresh)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(417, 67)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Refresh Proxies"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Green
        Me.Label4.Location = New System.Drawing.Point(16, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(354, 23)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Unsave Configurations!"
        Me.Label4.Visible = False
        '
        'cbSearchCriteria
        '
        Me.cbSearchCriteria.AutoSize = True
        Me.cbSearchCriteria.Checked = True
        Me.cbSearchCriteria.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbSearchCriteria.Location = New System.Drawing.Point(312, 32)
        Me.cbSearchCriteria.Name = "cbSearchCriteria"
        Me.cbSearchCriteria.Size = New System.Drawing.Size(58, 22)
        Me.cbSearchCriteria.TabIndex = 2
        Me.cbSearchCriteria.Text = "Bing"
        Me.cbSearchCriteria.UseVisualStyleBackColor = True
        '
        'cbAdvancedRefresh
        '
        Me.cbAdvancedRefresh.AutoSize = True
        Me.cbAdvancedRefresh.Checked = True
        Me.cbAdvancedRefresh.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbAdvancedRefresh.Location = New System.Drawing.Point(170, 32)
        Me.cbAdvancedRefresh.Name = "cbAdvancedRefresh"
        Me.cbAdvancedRefresh.Size = New System.Drawing.Size(108, 22)
        Me.cbAdvancedRefresh.TabIndex = 1
        Me.cbAdvancedRefresh.Text = "Advanced"
        Me.cbAdvancedRefresh.UseVisualStyleBackColor = True
        '
        'cbHttpRefresh
        '
        Me.cbHttpRefresh.AutoSize = True
        Me.cbHttpRefresh.Location = New System.Drawing.Point(15, 32)
        Me.cbHttpRefresh.Name = "cbHttpRefresh"
        Me.cbHttpRefresh.Size = New System.Drawing.Size(110, 22)
        Me.cbHttpRefresh.TabIndex = 0
        Me.cbHttpRefresh.Text = "Iteam Static"
        Me.cbHttpRefresh.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage9)
        Me.TabControl1.Controls.Add(Me.TabPage8)
        Me.TabControl1.Controls.Add(Me.TabPage6)
        Me.TabControl1.Controls.Add(Me.TabPage7)
        Me.TabControl1.Controls.Add(Me.Tpagecon)
        Me.TabControl1.Controls.Add(Me.tpageconfig)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TabControl1.Location = New System.Drawing.Point(3, 80)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(711, 137)
        Me.TabControl1.TabIndex = 7
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button9)
        Me.TabPage1.Controls.Add(Me.lblMasterID)
        Me.TabPage1.Controls.Add(Me.Button5)
        Me.TabPage1.Controls.Add(Me.QueryRefresh)
        Me.TabPage1.Controls.Add(Me.btnSecondaryProxyRefresh)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.mastID)
        Me.TabPage1.Controls.Add(Me.Button8)
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(703, 106)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Dynamic Proxy"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(529, 67)
        Me.Button9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(168, 32)
        Me.Button9.TabIndex = 14
        Me.Button9.Text = "Clear Used Proxy"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'lblMasterID
        '
        Me.lblMasterID.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMasterID.ForeColor = System.Drawing.Color.Green
        Me.lblMasterID.Location = New System.Drawing.Point(59, 66)
        Me.lblMasterID.Name = "lblMasterID"
        Me.lblMasterID.Size = New System.Drawing.Size(462, 34)
        Me.lblMasterID.TabIndex = 13
        Me.lblMasterID.Text = "Unsave Configurations!"
        Me.lblMasterID.Visible = False
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(643, 12)
        Me.Button5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(54, 28)
        Me.Button5.TabIndex = 12
        Me.Button5.Text = "Query"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'QueryRefresh
        '
        Me.QueryRefresh.AutoSize = True
        Me.QueryRefresh.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.QueryRefresh.Location = New System.Drawing.Point(16, 50)
        Me.QueryRefresh.Name = "QueryRefresh"
        Me.QueryRefresh.Size = New System.Drawing.Size(146, 20)
        Me.QueryRefresh.TabIndex = 11
        Me.QueryRefresh.Text = "Allow Refresh Proxy"
        Me.QueryRefresh.UseVisualStyleBackColor = True
        Me.QueryRefresh.Visible = False
        '
        'btnSecondaryProxyRefresh
        '
        Me.btnSecondaryProxyRefresh.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSecondaryProxyRefresh.Location = New System.Drawing.Point(529, 12)
        Me.btnSecondaryProxyRefresh.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnSecondaryProxyRefresh.Name = "btnSecondaryProxyRefresh"
        Me.btnSecondaryProxyRefresh.Size = New System.Drawing.Size(49, 28)
        Me.btnSecondaryProxyRefresh.TabIndex = 10
        Me.btnSecondaryProxyRefresh.Text = "Next"
        Me.btnSecondaryProxyRefresh.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 18)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Proxy"
        '
        'mastID
        '
        Me.mastID.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mastID.Location = New System.Drawing.Point(59, 13)
        Me.mastID.Multiline = True
        Me.mastID.Name = "mastID"
        Me.mastID.Size = New System.Drawing.Size(462, 44)
        Me.mastID.TabIndex = 8
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(584, 12)
        Me.Button8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(53, 28)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "Reset"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Controls.Add(Me.Button15)
        Me.TabPage9.Location = New System.Drawing.Point(4, 27)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(703, 106)
        Me.TabPage9.TabIndex = 4
        Me.TabPage9.Text = "Log"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(12, 26)
        Me.Button15.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(168, 33)
        Me.Button15.TabIndex = 8
        Me.Button15.Text = "Clear Recent History"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Location = New System.Drawing.Point(4, 27)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(703, 106)
        Me.TabPage8.TabIndex = 1
        Me.TabPage8.Text = "Exception"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Location = New System.Drawing.Point(4, 27)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(703, 106)
        Me.TabPage6.TabIndex = 2
        Me.TabPage6.Text = "Log Status"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Location = New System.Drawing.Point(4, 27)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(703, 106)
        Me.TabPage7.TabIndex = 3
        Me.TabPage7.Text = "License"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(733, 222)
        Me.Button13.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(97, 50)
        Me.Button13.TabIndex = 56
        Me.Button13.Text = "Delete All"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'dpMID
        '
        Me.dpMID.HeaderText = "MasterID"
        Me.dpMID.Name = "dpMID"
        Me.dpMID.ReadOnly = True
        Me.dpMID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dpTitle
        '
        Me.dpTitle.HeaderText = "Title"
        Me.dpTitle.Name = "dpTitle"
        Me.dpTitle.ReadOnly = True
        Me.dpTitle.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dpTitle.Width = 60
        '
        'dpBindedProxy
        '
        Me.dpBindedProxy.HeaderText = "Binded Proxy"
        Me.dpBindedProxy.Name = "dpBindedProxy"
        Me.dpBindedProxy.ReadOnly = True
        Me.dpBindedProxy.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dpBindedProxy.Visible = False
        '
        'dpConnections
        '
        Me.dpConnections.HeaderText = "Connections"
        Me.dpConnections.Name = "dpConnections"
        Me.dpConnections.ReadOnly = True
        Me.dpConnections.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dpConnections.Visible = False
        '
        'dpServerPort
        '
        Me.dpServerPort.HeaderText = "Server Port"
        Me.dpServerPort.Name = "dpServerPort"
        Me.dpServerPort.ReadOnly = True
        Me.dpServerPort.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dpServerPort.Visible = False
        '
        'dpMaxConnect
        '
        Me.dpMaxConnect.HeaderText = "Max Connection"
        Me.dpMaxConnect.Name = "dpMaxConnect"
        Me.dpMaxConnect.ReadOnly = True
        Me.dpMaxConnect.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dpMaxConnect.Visible = False
        '
        'dpPortNum
        '
        Me.dpPortNum.HeaderText = "Start Date"
        Me.dpPortNum.Name = "dpPortNum"
        Me.dpPortNum.ReadOnly = True
        Me.dpPortNum.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dpPortNum.Visible = False
        '
        'dpDuration
        '
        Me.dpDuration.HeaderText = "Auto Query"
        Me.dpDuration.Name = "dpDuration"
        Me.dpDuration.ReadOnly = True
        Me.dpDuration.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dpDuration.Visible = False
        Me.dpDuration.Width = 90
        '
        'dpPool
        '
        Me.dpPool.HeaderText = "Pool"
        Me.dpPool.Name = "dpPool"
        Me.dpPool.ReadOnly = True
        Me.dpPool.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.dpPool.Visible = False
        Me.dpPool.Width = 70
        '
        'menuExportImport
        '
        Me.menuExportImport.Controls.Add(Me.tabExport)
        Me.menuExportImport.Controls.Add(Me.grpProxySource)
        Me.menuExportImport.Controls.Add(Me.Label1)
        Me.menuExportImport.Dock = System.Windows.Forms.DockStyle.Right
        Me.menuExportImport.Name = "menuExportImport"
        Me.menuExportImport.Size = New System.Drawing.Size(330, 888)
        Me.Label1.Location = New System.Drawing.Point(6, 380)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(318, 24)
        '
        'grpProxySource
        '
        Me.grpProxySource.Controls.Add(Me.gpExportProxyType)
        Me.grpProxySource.Controls.Add(Me.gpExportProxySpeed)
        Me.grpProxySource.Controls.Add(Me.rdbSortingRandom)
        Me.grpProxySource.Location = New System.Drawing.Point(3, 3)
        Me.grpProxySource.Name = "grpProxySource"
        Me.grpProxySource.Size = New System.Drawing.Size(324, 160)
        Me.grpProxySource.Text = "Checked proxies"
        '
        'gpExportProxyType
        '
        Me.gpExportProxyType.Controls.Add(Me.rdbProxyLevelTransparent)
        Me.gpExportProxyType.Controls.Add(Me.rdbProxyLevelAnonymous)
        Me.gpExportProxyType.Controls.Add(Me.rdbProxyLevelElite)
        Me.gpExportProxyType.Location = New System.Drawing.Point(6, 20)
        Me.gpExportProxyType.Name = "gpExportProxyType"
        Me.gpExportProxyType.Size = New System.Drawing.Size(150, 100)
        Me.gpExportProxyType.Text = "Type"
        Me.rdbProxyLevelTransparent.Checked = True
        Me.rdbProxyLevelTransparent.Location = New System.Drawing.Point(8, 20)
        Me.rdbProxyLevelTransparent.Name = "rdbProxyLevelTransparent"
        Me.rdbProxyLevelTransparent.Size = New System.Drawing.Size(136, 24)
        Me.rdbProxyLevelTransparent.Text = "Transparent"
        Me.rdbProxyLevelAnonymous.Checked = True
        Me.rdbProxyLevelAnonymous.Location = New System.Drawing.Point(8, 45)
        Me.rdbProxyLevelAnonymous.Name = "rdbProxyLevelAnonymous"
        Me.rdbProxyLevelAnonymous.Size = New System.Drawing.Size(136, 24)
        Me.rdbProxyLevelAnonymous.Text = "Anonymous"
        Me.rdbProxyLevelElite.Checked = True
        Me.rdbProxyLevelElite.Location = New System.Drawing.Point(8, 70)
        Me.rdbProxyLevelElite.Name = "rdbProxyLevelElite"
        Me.rdbProxyLevelElite.Size = New System.Drawing.Size(136, 24)
        Me.rdbProxyLevelElite.Text = "Elite"
        '
        'gpExportProxySpeed
        '
        Me.gpExportProxySpeed.Controls.Add(Me.rdbProxySpeedFast)
        Me.gpExportProxySpeed.Controls.Add(Me.rdbProxySpeedMedium)
        Me.gpExportProxySpeed.Controls.Add(Me.rdbProxySpeedSlow)
        Me.gpExportProxySpeed.Location = New System.Drawing.Point(166, 20)
        Me.gpExportProxySpeed.Name = "gpExportProxySpeed"
        Me.gpExportProxySpeed.Size = New System.Drawing.Size(150, 100)
        Me.gpExportProxySpeed.Text = "Speed"
        Me.rdbProxySpeedFast.Checked = True
        Me.rdbProxySpeedFast.Location = New System.Drawing.Point(8, 20)
        Me.rdbProxySpeedFast.Name = "rdbProxySpeedFast"
        Me.rdbProxySpeedFast.Size = New System.Drawing.Size(136, 24)
        Me.rdbProxySpeedFast.Text = "Fast"
        Me.rdbProxySpeedMedium.Checked = True
        Me.rdbProxySpeedMedium.Location = New System.Drawing.Point(8, 45)
        Me.rdbProxySpeedMedium.Name = "rdbProxySpeedMedium"
        Me.rdbProxySpeedMedium.Size = New System.Drawing.Size(136, 24)
        Me.rdbProxySpeedMedium.Text = "Medium"
        Me.rdbProxySpeedSlow.Checked = True
        Me.rdbProxySpeedSlow.Location = New System.Drawing.Point(8, 70)
        Me.rdbProxySpeedSlow.Name = "rdbProxySpeedSlow"
        Me.rdbProxySpeedSlow.Size = New System.Drawing.Size(136, 24)
        Me.rdbProxySpeedSlow.Text = "Slow"
        Me.rdbSortingRandom.Location = New System.Drawing.Point(14, 126)
        Me.rdbSortingRandom.Name = "rdbSortingRandom"
        Me.rdbSortingRandom.Size = New System.Drawing.Size(300, 24)
        Me.rdbSortingRandom.Text = "Shuffle the saved list"
        '
        'tabExport
        '
        Me.tabExport.Controls.Add(Me.tpgExportFile)
        Me.tabExport.Controls.Add(Me.tpgClipboard)
        Me.tabExport.Location = New System.Drawing.Point(3, 170)
        Me.tabExport.Name = "tabExport"
        Me.tabExport.Size = New System.Drawing.Size(324, 200)
        Me.tpgExportFile.Controls.Add(Me.txtFileName)
        Me.tpgExportFile.Controls.Add(Me.btnSelectOutputFile)
        Me.tpgExportFile.Controls.Add(Me.btnLoadProxiesFromFile)
        Me.tpgExportFile.Controls.Add(Me.btnProxies3NewerSelectedFile)
        Me.tpgExportFile.Controls.Add(Me.lblLimitInfo)
        Me.tpgExportFile.Name = "tpgExportFile"
        Me.tpgExportFile.Text = "File"
        Me.txtFileName.Location = New System.Drawing.Point(6, 8)
        Me.txtFileName.Name = "txtFileName"
        Me.txtFileName.Size = New System.Drawing.Size(300, 23)
        Me.btnSelectOutputFile.Location = New System.Drawing.Point(6, 38)
        Me.btnSelectOutputFile.Name = "btnSelectOutputFile"
        Me.btnSelectOutputFile.Size = New System.Drawing.Size(96, 28)
        Me.btnSelectOutputFile.Text = "Save as ..."
        Me.btnLoadProxiesFromFile.Location = New System.Drawing.Point(108, 38)
        Me.btnLoadProxiesFromFile.Name = "btnLoadProxiesFromFile"
        Me.btnLoadProxiesFromFile.Size = New System.Drawing.Size(96, 28)
        Me.btnLoadProxiesFromFile.Text = "Open"
        Me.btnProxies3NewerSelectedFile.Location = New System.Drawing.Point(210, 38)
        Me.btnProxies3NewerSelectedFile.Name = "btnProxies3NewerSelectedFile"
        Me.btnProxies3NewerSelectedFile.Size = New System.Drawing.Size(96, 28)
        Me.btnProxies3NewerSelectedFile.Text = "Autopilot"
        Me.lblLimitInfo.Location = New System.Drawing.Point(6, 74)
        Me.lblLimitInfo.Name = "lblLimitInfo"
        Me.lblLimitInfo.Size = New System.Drawing.Size(300, 44)
        Me.tpgClipboard.Controls.Add(Me.btnProxiesAlive2Clipboard)
        Me.tpgClipboard.Name = "tpgClipboard"
        Me.tpgClipboard.Text = "Clipboard"
        Me.btnProxiesAlive2Clipboard.Location = New System.Drawing.Point(6, 8)
        Me.btnProxiesAlive2Clipboard.Name = "btnProxiesAlive2Clipboard"
        Me.btnProxiesAlive2Clipboard.Size = New System.Drawing.Size(200, 28)
        Me.btnProxiesAlive2Clipboard.Text = "Copy alive proxies"
        '
        'mainSplitter
        '
        Me.mainSplitter.Location = New System.Drawing.Point(0, 488)
        Me.mainSplitter.Name = "mainSplitter"
        Me.mainSplitter.Size = New System.Drawing.Size(834, 400)
        Me.mainSplitter.SplitterDistance = 420
        Me.mainSplitter.Panel1.Controls.Add(Me.tabMainTab)
        Me.mainSplitter.Panel1.Controls.Add(Me.btnFinder)
        Me.mainSplitter.Panel1.Controls.Add(Me.btnOption)
        Me.mainSplitter.Panel1.Controls.Add(Me.btnClear)
        Me.mainSplitter.Panel1.Controls.Add(Me.btnUpdate)
        Me.mainSplitter.Panel1.Controls.Add(Me.cmdaddlicense)
        Me.mainSplitter.Panel1.Controls.Add(Me.cmdHomepage)
        Me.mainSplitter.Panel1.Controls.Add(Me.chkinsecure)
        Me.mainSplitter.Panel2.Controls.Add(Me.tabMain)
        '
        'tabMainTab
        '
        Me.tabMainTab.Controls.Add(Me.tabInternetSource)
        Me.tabMainTab.Controls.Add(Me.tabLocalSource)
        Me.tabMainTab.Controls.Add(Me.tabCheckProxysource)
        Me.tabMainTab.Location = New System.Drawing.Point(0, 0)
        Me.tabMainTab.Name = "tabMainTab"
        Me.tabMainTab.Size = New System.Drawing.Size(420, 330)
        Me.tabInternetSource.Controls.Add(Me.dgInternetSources)
        Me.tabInternetSource.Controls.Add(Me.btnAddInternetSource)
        Me.tabInternetSource.Controls.Add(Me.btnRemoveInternetSource)
        Me.tabInternetSource.Controls.Add(Me.btnSaveInternetSources)
        Me.tabInternetSource.Name = "tabInternetSource"
        Me.tabInternetSource.Text = "Internet sources"
        Me.dgInternetSources.AllowUserToAddRows = False
        Me.dgInternetSources.Columns.Add("colInternetSource", "Address")
        Me.dgInternetSources.Columns(0).Width = 380
        Me.dgInternetSources.Location = New System.Drawing.Point(3, 3)
        Me.dgInternetSources.Name = "dgInternetSources"
        Me.dgInternetSources.RowHeadersVisible = False
        Me.dgInternetSources.Size = New System.Drawing.Size(405, 255)
        Me.btnAddInternetSource.Location = New System.Drawing.Point(3, 264)
        Me.btnAddInternetSource.Name = "btnAddInternetSource"
        Me.btnAddInternetSource.Size = New System.Drawing.Size(80, 28)
        Me.btnAddInternetSource.Text = "Add"
        Me.btnRemoveInternetSource.Location = New System.Drawing.Point(88, 264)
        Me.btnRemoveInternetSource.Name = "btnRemoveInternetSource"
        Me.btnRemoveInternetSource.Size = New System.Drawing.Size(80, 28)
        Me.btnRemoveInternetSource.Text = "Remove"
        Me.btnSaveInternetSources.Location = New System.Drawing.Point(173, 264)
        Me.btnSaveInternetSources.Name = "btnSaveInternetSources"
        Me.btnSaveInternetSources.Size = New System.Drawing.Size(80, 28)
        Me.btnSaveInternetSources.Text = "Save"
        Me.tabLocalSource.Controls.Add(Me.dgLocalSources)
        Me.tabLocalSource.Name = "tabLocalSource"
        Me.tabLocalSource.Text = "Local sources"
        Me.dgLocalSources.AllowUserToAddRows = False
        Me.dgLocalSources.Columns.Add("colLocalSource", "File")
        Me.dgLocalSources.Columns(0).Width = 380
        Me.dgLocalSources.Location = New System.Drawing.Point(3, 3)
        Me.dgLocalSources.Name = "dgLocalSources"
        Me.dgLocalSources.RowHeadersVisible = False
        Me.dgLocalSources.Size = New System.Drawing.Size(405, 289)
        Me.tabCheckProxysource.Controls.Add(Me.tabSubTab)
        Me.tabCheckProxysource.Name = "tabCheckProxysource"
        Me.tabCheckProxysource.Text = "Check proxy source"
        Me.tabSubTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabSubTab.Name = "tabSubTab"
        Me.tabPageExtended.Name = "tabPageExtended"
        Me.tabPageExtended.Text = "Extended"
        '
        'btnFinder
        '
        Me.btnFinder.Location = New System.Drawing.Point(3, 334)
        Me.btnFinder.Name = "btnFinder"
        Me.btnFinder.Size = New System.Drawing.Size(96, 28)
        Me.btnFinder.Text = LNG.btnStart
        Me.btnOption.Location = New System.Drawing.Point(104, 334)
        Me.btnOption.Name = "btnOption"
        Me.btnOption.Size = New System.Drawing.Size(96, 28)
        Me.btnOption.Text = "Options"
        Me.btnClear.Location = New System.Drawing.Point(205, 334)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(96, 28)
        Me.btnClear.Text = "Clear"
        Me.btnUpdate.Location = New System.Drawing.Point(306, 334)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(96, 28)
        Me.btnUpdate.Text = "Update"
        Me.cmdaddlicense.Location = New System.Drawing.Point(3, 366)
        Me.cmdaddlicense.Name = "cmdaddlicense"
        Me.cmdaddlicense.Size = New System.Drawing.Size(96, 28)
        Me.cmdaddlicense.Text = "License"
        Me.cmdHomepage.Location = New System.Drawing.Point(104, 366)
        Me.cmdHomepage.Name = "cmdHomepage"
        Me.cmdHomepage.Size = New System.Drawing.Size(96, 28)
        Me.cmdHomepage.Text = "Homepage"
        Me.chkinsecure.Location = New System.Drawing.Point(210, 368)
        Me.chkinsecure.Name = "chkinsecure"
        Me.chkinsecure.Size = New System.Drawing.Size(190, 24)
        Me.chkinsecure.Text = "Insecure (any certificate)"
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tpgScraper)
        Me.tabMain.Controls.Add(Me.tabProxyFind)
        Me.tabMain.Controls.Add(Me.tabProxyCheck)
        Me.tabMain.Controls.Add(Me.tabMainDebug)
        Me.tabMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabMain.Name = "tabMain"
        Me.tpgScraper.Controls.Add(Me.dgvShowClient)
        Me.tpgScraper.Controls.Add(Me.dgvShowNewIP)
        Me.tpgScraper.Controls.Add(Me.dgvShowStatus)
        Me.tpgScraper.Controls.Add(Me.lbsTotalFoundProxy)
        Me.tpgScraper.Name = "tpgScraper"
        Me.tpgScraper.Text = "Search"
        '
        'dgvShowClient
        '
        Me.dgvShowClient.AllowUserToAddRows = False
        Me.dgvShowClient.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvShowClient.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDomain, Me.colUrlProxySource, Me.colChildPageCount, Me.colProxySourceStatus, Me.colProxyCount})
        Me.dgvShowClient.Location = New System.Drawing.Point(3, 3)
        Me.dgvShowClient.Name = "dgvShowClient"
        Me.dgvShowClient.ReadOnly = True
        Me.dgvShowClient.RowHeadersVisible = False
        Me.dgvShowClient.Size = New System.Drawing.Size(395, 110)
        Me.colDomain.HeaderText = "Domain"
        Me.colDomain.Name = "colDomain"
        Me.colUrlProxySource.HeaderText = "Url"
        Me.colUrlProxySource.Name = "colUrlProxySource"
        Me.colChildPageCount.HeaderText = "Child pages"
        Me.colChildPageCount.Name = "colChildPageCount"
        ' The status column has no name: the grid's updates find it by the empty name.
        Me.colProxySourceStatus.HeaderText = "Status"
        Me.colProxyCount.HeaderText = "Proxies"
        Me.colProxyCount.Name = "colProxyCount"
        '
        'dgvShowNewIP
        '
        Me.dgvShowNewIP.AllowUserToAddRows = False
        Me.dgvShowNewIP.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvShowNewIP.Columns.Add("colNewIP", "IP")
        Me.dgvShowNewIP.Columns.Add("colNewPort", "Port")
        Me.dgvShowNewIP.Columns.Add("colNewHost", "Host")
        Me.dgvShowNewIP.Columns.Add("colNewCountry", "Country")
        Me.dgvShowNewIP.Columns.Add("colNewType", "Type")
        Me.dgvShowNewIP.Columns.Add("colNewSpeed", "Speed")
        Me.dgvShowNewIP.Columns.Add(New System.Windows.Forms.DataGridViewTextBoxColumn With {.HeaderText = "Status"})
        Me.dgvShowNewIP.Location = New System.Drawing.Point(3, 116)
        Me.dgvShowNewIP.Name = "dgvShowNewIP"
        Me.dgvShowNewIP.ReadOnly = True
        Me.dgvShowNewIP.RowHeadersVisible = False
        Me.dgvShowNewIP.Size = New System.Drawing.Size(395, 180)
        '
        'dgvShowStatus
        '
        Me.dgvShowStatus.AllowUserToAddRows = False
        Me.dgvShowStatus.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSysParamName, Me.colSysParamValue})
        Me.dgvShowStatus.Location = New System.Drawing.Point(3, 300)
        Me.dgvShowStatus.Name = "dgvShowStatus"
        Me.dgvShowStatus.ReadOnly = True
        Me.dgvShowStatus.RowHeadersVisible = False
        Me.dgvShowStatus.Size = New System.Drawing.Size(205, 62)
        Me.colSysParamName.HeaderText = "Name"
        Me.colSysParamName.Name = "colSysParamName"
        Me.colSysParamValue.HeaderText = "Value"
        Me.colSysParamValue.Name = "colSysParamValue"
        Me.lbsTotalFoundProxy.Location = New System.Drawing.Point(214, 300)
        Me.lbsTotalFoundProxy.Name = "lbsTotalFoundProxy"
        Me.lbsTotalFoundProxy.Size = New System.Drawing.Size(184, 40)
        Me.lbsTotalFoundProxy.Text = "Tổng số Proxy được tìm thấy: 0"
        '
        'tabProxyFind
        '
        Me.tabProxyFind.Controls.Add(Me.chkHttp)
        Me.tabProxyFind.Controls.Add(Me.chkHttpsConnect)
        Me.tabProxyFind.Controls.Add(Me.chkHttpsSSL)
        Me.tabProxyFind.Controls.Add(Me.chkSOCKS4)
        Me.tabProxyFind.Controls.Add(Me.chkSOCKS4A)
        Me.tabProxyFind.Controls.Add(Me.chkSOCKS5)
        Me.tabProxyFind.Controls.Add(Me.chkSearchAfterHidden)
        Me.tabProxyFind.Controls.Add(Me.btnSearchNext)
        Me.tabProxyFind.Controls.Add(Me.lblSearchAfter)
        Me.tabProxyFind.Controls.Add(Me.dtgSortBy)
        Me.tabProxyFind.Name = "tabProxyFind"
        Me.tabProxyFind.Text = "Find"
        Me.chkHttp.Location = New System.Drawing.Point(6, 6)
        Me.chkHttp.Name = "chkHttp"
        Me.chkHttp.Text = strHTTP
        Me.chkHttpsConnect.Location = New System.Drawing.Point(6, 30)
        Me.chkHttpsConnect.Name = "chkHttpsConnect"
        Me.chkHttpsConnect.Text = "HTTPS connect"
        Me.chkHttpsSSL.Location = New System.Drawing.Point(6, 54)
        Me.chkHttpsSSL.Name = "chkHttpsSSL"
        Me.chkHttpsSSL.Text = "HTTPS SSL"
        Me.chkSOCKS4.Location = New System.Drawing.Point(6, 78)
        Me.chkSOCKS4.Name = "chkSOCKS4"
        Me.chkSOCKS4.Text = strSOCKS4
        Me.chkSOCKS4A.Location = New System.Drawing.Point(6, 102)
        Me.chkSOCKS4A.Name = "chkSOCKS4A"
        Me.chkSOCKS4A.Text = "SOCKS4A"
        Me.chkSOCKS5.Location = New System.Drawing.Point(6, 126)
        Me.chkSOCKS5.Name = "chkSOCKS5"
        Me.chkSOCKS5.Text = strSOCKS5
        Me.chkSearchAfterHidden.Location = New System.Drawing.Point(150, 6)
        Me.chkSearchAfterHidden.Name = "chkSearchAfterHidden"
        Me.chkSearchAfterHidden.Size = New System.Drawing.Size(240, 24)
        Me.chkSearchAfterHidden.Text = "Search hidden proxies too"
        Me.btnSearchNext.Location = New System.Drawing.Point(150, 34)
        Me.btnSearchNext.Name = "btnSearchNext"
        Me.btnSearchNext.Size = New System.Drawing.Size(96, 28)
        Me.btnSearchNext.Text = "Next"
        Me.lblSearchAfter.Location = New System.Drawing.Point(150, 66)
        Me.lblSearchAfter.Name = "lblSearchAfter"
        Me.lblSearchAfter.Size = New System.Drawing.Size(240, 24)
        Me.lblSearchAfter.Text = "Search after:"
        Me.dtgSortBy.AllowUserToAddRows = False
        Me.dtgSortBy.Columns.Add("colSortByKey", "Key")
        Me.dtgSortBy.Columns.Add("colSortBy", "Sort by")
        Me.dtgSortBy.Columns.Add("colSortByFound", "Found")
        Me.dtgSortBy.Columns.Add("colSortByStatus", "Status")
        Me.dtgSortBy.Columns.Add("colSortByChecked", "Checked")
        Me.dtgSortBy.Location = New System.Drawing.Point(6, 156)
        Me.dtgSortBy.Name = "dtgSortBy"
        Me.dtgSortBy.RowHeadersVisible = False
        Me.dtgSortBy.Size = New System.Drawing.Size(390, 180)
        Me.tabProxyCheck.Controls.Add(Me.dtgProxies)
        Me.tabProxyCheck.Name = "tabProxyCheck"
        Me.tabProxyCheck.Text = "Check"
        Me.dtgProxies.AllowUserToAddRows = False
        Me.dtgProxies.Columns.Add("colProxy", "Proxy")
        Me.dtgProxies.Columns.Add(strHTTP, strHTTP)
        Me.dtgProxies.Columns.Add(strHTTPS, strHTTPS)
        Me.dtgProxies.Columns.Add(strSOCKS4, strSOCKS4)
        Me.dtgProxies.Columns.Add(strSOCKS5, strSOCKS5)
        Me.dtgProxies.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgProxies.Name = "dtgProxies"
        Me.dtgProxies.RowHeadersVisible = False
        Me.tabMainDebug.Controls.Add(Me.tabDebug)
        Me.tabMainDebug.Name = "tabMainDebug"
        Me.tabMainDebug.Text = "Debug"
        Me.tabDebug.Controls.Add(Me.tabProxiesInfo)
        Me.tabDebug.Controls.Add(Me.tabSocketInfo)
        Me.tabDebug.Controls.Add(Me.tabGeoStuff)
        Me.tabDebug.Controls.Add(Me.tabRawAttributes)
        Me.tabDebug.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tabDebug.Name = "tabDebug"
        Me.tabProxiesInfo.Controls.Add(Me.dtgProxiesInfo)
        Me.tabProxiesInfo.Name = "tabProxiesInfo"
        Me.tabProxiesInfo.Text = "Proxies"
        Me.dtgProxiesInfo.AllowUserToAddRows = False
        Me.dtgProxiesInfo.Columns.Add("colInfoName", "Name")
        Me.dtgProxiesInfo.Columns.Add("colInfoValue", "Value")
        Me.dtgProxiesInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dtgProxiesInfo.Name = "dtgProxiesInfo"
        Me.dtgProxiesInfo.RowHeadersVisible = False
        Me.tabSocketInfo.Name = "tabSocketInfo"
        Me.tabSocketInfo.Text = "Sockets"
        Me.tabGeoStuff.Name = "tabGeoStuff"
        Me.tabGeoStuff.Text = "Geo"
        Me.tabRawAttributes.Name = "tabRawAttributes"
        Me.tabRawAttributes.Text = "Raw"
        '
        'Tpagecon
        '
        Me.Tpagecon.Name = "Tpagecon"
        Me.Tpagecon.Text = "Conn."
        '
        'tpageconfig
        '
        Me.tpageconfig.Controls.Add(Me.dtgConfProxies)
        Me.tpageconfig.Controls.Add(Me.txtConfFile)
        Me.tpageconfig.Controls.Add(Me.cmdbrwsConf)
        Me.tpageconfig.Controls.Add(Me.cmdDeleteProxy)
        Me.tpageconfig.Controls.Add(Me.lblProxyListFormat)
        Me.tpageconfig.Name = "tpageconfig"
        Me.tpageconfig.Text = "Proxies"
        Me.txtConfFile.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.txtConfFile.Location = New System.Drawing.Point(548, 3)
        Me.txtConfFile.Name = "txtConfFile"
        Me.txtConfFile.Size = New System.Drawing.Size(150, 21)
        Me.cmdbrwsConf.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmdbrwsConf.Location = New System.Drawing.Point(548, 28)
        Me.cmdbrwsConf.Name = "cmdbrwsConf"
        Me.cmdbrwsConf.Size = New System.Drawing.Size(72, 26)
        Me.cmdbrwsConf.Text = "Browse"
        Me.cmdDeleteProxy.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.cmdDeleteProxy.Location = New System.Drawing.Point(626, 28)
        Me.cmdDeleteProxy.Name = "cmdDeleteProxy"
        Me.cmdDeleteProxy.Size = New System.Drawing.Size(72, 26)
        Me.cmdDeleteProxy.Text = "Delete"
        Me.lblProxyListFormat.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblProxyListFormat.Location = New System.Drawing.Point(548, 58)
        Me.lblProxyListFormat.Name = "lblProxyListFormat"
        Me.lblProxyListFormat.Size = New System.Drawing.Size(150, 44)
        Me.lblProxyListFormat.Text = "One proxy a line: ip:port or ip:port:user:password"
        '
        'dtgConfProxies
        '
        Me.dtgConfProxies.AllowUserToAddRows = False
        Me.dtgConfProxies.ColumnHeadersHeight = 20
        Me.dtgConfProxies.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIpAddress, Me.colPort, Me.colUsername, Me.colPassword, Me.colAnonymity, Me.colCountry, Me.colStatus, Me.colCheckTime, Me.colSpeed})
        Me.dtgConfProxies.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.dtgConfProxies.Location = New System.Drawing.Point(3, 3)
        Me.dtgConfProxies.Name = "dtgConfProxies"
        Me.dtgConfProxies.ReadOnly = True
        Me.dtgConfProxies.RowHeadersVisible = False
        Me.dtgConfProxies.RowTemplate.Height = 18
        Me.dtgConfProxies.Size = New System.Drawing.Size(540, 100)
        Me.colIpAddress.HeaderText = "IP"
        Me.colIpAddress.Name = "colIpAddress"
        Me.colPort.HeaderText = "Port"
        Me.colPort.Name = "colPort"
        Me.colPort.Width = 45
        Me.colUsername.HeaderText = "User"
        Me.colUsername.Name = "colUsername"
        Me.colUsername.Width = 60
        Me.colPassword.HeaderText = "Password"
        Me.colPassword.Name = "colPassword"
        Me.colPassword.Width = 60
        Me.colAnonymity.HeaderText = "Type"
        Me.colAnonymity.Name = "colAnonymity"
        Me.colAnonymity.Width = 60
        Me.colCountry.HeaderText = "Country"
        Me.colCountry.Name = "colCountry"
        Me.colCountry.Width = 50
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colCheckTime.HeaderText = "Checked"
        Me.colCheckTime.Name = "colCheckTime"
        Me.colCheckTime.Width = 55
        Me.colSpeed.HeaderText = "Speed"
        Me.colSpeed.Name = "colSpeed"
        Me.colSpeed.Width = 45
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1164, 910)
        Me.Controls.Add(Me.mainSplitter)
        Me.Controls.Add(Me.menuExportImport)
        Me.Controls.Add(Me.Button13)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.dgLog)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.dgSecondaryProxies)
        Me.Controls.Add(Me.Button3)
        Me.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Portable Anonymous"
        CType(Me.dgPrimaryProxies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgSecondaryProxies, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.dgLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage5.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage9.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents dgPrimaryProxies As System.Windows.Forms.DataGridView
    Friend WithEvents dgpMasterID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgpParentID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgpProxy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgpStartDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgpStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgSecondaryProxies As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatusText As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblMode As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dgLog As System.Windows.Forms.DataGridView
    Friend WithEvents dgsMasterID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgsProxyServer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents btnPrimaryProxiesRefresh As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.Label
    Friend WithEvents btnPrimaryProxiesAdd As System.Windows.Forms.Button
    Friend WithEvents txtPrimaryProxies As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox19 As System.Windows.Forms.CheckBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox18 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rbtnBind As System.Windows.Forms.CheckBox
    Friend WithEvents rbtnEnable As System.Windows.Forms.CheckBox
    Friend WithEvents chkMultiPrimaryProxy As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbSearchCriteria As System.Windows.Forms.CheckBox
    Friend WithEvents cbAdvancedRefresh As System.Windows.Forms.CheckBox
    Friend WithEvents cbHttpRefresh As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents lblMasterID As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents QueryRefresh As System.Windows.Forms.CheckBox
    Friend WithEvents btnSecondaryProxyRefresh As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents mastID As System.Windows.Forms.TextBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dpMID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpBindedProxy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpConnections As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpServerPort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpMaxConnect As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpPortNum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpDuration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dpPool As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents menuExportImport As System.Windows.Forms.Panel
    Friend WithEvents grpProxySource As System.Windows.Forms.GroupBox
    Friend WithEvents mainSplitter As System.Windows.Forms.SplitContainer
    Friend WithEvents tabMainTab As System.Windows.Forms.TabControl
    Friend WithEvents tabInternetSource As System.Windows.Forms.TabPage
    Friend WithEvents dgInternetSources As System.Windows.Forms.DataGridView
    Friend WithEvents btnAddInternetSource As System.Windows.Forms.Button
    Friend WithEvents btnRemoveInternetSource As System.Windows.Forms.Button
    Friend WithEvents btnSaveInternetSources As System.Windows.Forms.Button
    Friend WithEvents tabLocalSource As System.Windows.Forms.TabPage
    Friend WithEvents dgLocalSources As System.Windows.Forms.DataGridView
    Friend WithEvents tabCheckProxysource As System.Windows.Forms.TabPage
    Friend WithEvents tabSubTab As System.Windows.Forms.TabControl
    Friend WithEvents tabPageExtended As System.Windows.Forms.TabPage
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents chkinsecure As System.Windows.Forms.CheckBox
    Friend WithEvents dgvShowNewIP As System.Windows.Forms.DataGridView
    Friend WithEvents lbsTotalFoundProxy As System.Windows.Forms.Label
    Friend WithEvents tabProxyFind As System.Windows.Forms.TabPage
    Friend WithEvents chkHttp As System.Windows.Forms.CheckBox
    Friend WithEvents chkHttpsConnect As System.Windows.Forms.CheckBox
    Friend WithEvents chkHttpsSSL As System.Windows.Forms.CheckBox
    Friend WithEvents chkSOCKS4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSOCKS4A As System.Windows.Forms.CheckBox
    Friend WithEvents chkSOCKS5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSearchAfterHidden As System.Windows.Forms.CheckBox
    Friend WithEvents btnSearchNext As System.Windows.Forms.Button
    Friend WithEvents lblSearchAfter As System.Windows.Forms.Label
    Friend WithEvents dtgSortBy As System.Windows.Forms.DataGridView
    Friend WithEvents tabProxyCheck As System.Windows.Forms.TabPage
    Friend WithEvents dtgProxies As System.Windows.Forms.DataGridView
    Friend WithEvents tabMainDebug As System.Windows.Forms.TabPage
    Friend WithEvents tabDebug As System.Windows.Forms.TabControl
    Friend WithEvents tabProxiesInfo As System.Windows.Forms.TabPage
    Friend WithEvents dtgProxiesInfo As System.Windows.Forms.DataGridView
    Friend WithEvents tabSocketInfo As System.Windows.Forms.TabPage
    Friend WithEvents tabGeoStuff As System.Windows.Forms.TabPage
    Friend WithEvents tabRawAttributes As System.Windows.Forms.TabPage
    Friend WithEvents Tpagecon As System.Windows.Forms.TabPage

End Class
