Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent() Handles Me.FormClosing, MyBase.Load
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
        Me.SSreadTXT = New System.Windows.Forms.ToolStripStatusLabel
        Me.SSreadPrimaryProxy = New System.Windows.Forms.ToolStripStatusLabel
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
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SSreadTXT, Me.SSreadPrimaryProxy})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 488)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(834, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.Stretch = False
        Me.StatusStrip1.TabIndex = 53
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'SSreadTXT
        '
        Me.SSreadTXT.AutoSize = False
        Me.SSreadTXT.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.SSreadTXT.Name = "SSreadTXT"
        Me.SSreadTXT.Size = New System.Drawing.Size(100, 17)
        Me.SSreadTXT.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SSreadPrimaryProxy
        '
        Me.SSreadPrimaryProxy.AutoSize = False
        Me.SSreadPrimaryProxy.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        Me.SSreadPrimaryProxy.Name = "SSreadPrimaryProxy"
        Me.SSreadPrimaryProxy.Size = New System.Drawing.Size(150, 17)
        Me.SSreadPrimaryProxy.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(834, 510)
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
    Friend WithEvents SSreadTXT As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents SSreadPrimaryProxy As System.Windows.Forms.ToolStripStatusLabel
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

End Class
