' Declares the main proxy window: the designer-built controls for the scraper, config, scheduler
' and export tabs, and fields for background threads and the wait handles that coordinate them.
' The constructor builds the controls first and then attaches the click, check-change and tab
' handlers by hand. Dispose releases the designer's component container and then the base form.
' The Threading import supplies the Thread and AutoResetEvent types used by the worker fields.
Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets these fields take Handles clauses, but the handlers below are attached with
    ''' AddHandler. That binds them to the control instance, not to the field, so assigning a new
    ''' control to a field would leave the new one without a handler.
    ''' </summary>
    Friend WithEvents dlgSaveProxyFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnOption As System.Windows.Forms.Button
    Friend WithEvents dgvShowClient As System.Windows.Forms.DataGridView
    Friend WithEvents dtgConfProxies As System.Windows.Forms.DataGridView
    Friend WithEvents btnFinder As System.Windows.Forms.Button
    Friend WithEvents cmdaddlicense As System.Windows.Forms.Button
    Friend WithEvents stsMain As System.Windows.Forms.StatusStrip
    Friend WithEvents slbMain As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents slbMode As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dgvShowStatus As System.Windows.Forms.DataGridView
    Friend WithEvents colSysParamName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSysParamValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tpgScraper As System.Windows.Forms.TabPage
    Friend WithEvents tpageconfig As System.Windows.Forms.TabPage
    Friend WithEvents tpgScheduler As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdHomepage As System.Windows.Forms.Button
    Friend WithEvents tpgExport As System.Windows.Forms.TabPage
    Friend WithEvents gpExportProxySpeed As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These speed filters are CheckBox controls despite the rdb prefix, so any number of them can
    ''' be checked at once rather than only one.
    ''' </summary>
    Friend WithEvents rdbProxySpeedFast As System.Windows.Forms.CheckBox
    Friend WithEvents rdbProxySpeedMedium As System.Windows.Forms.CheckBox
    Friend WithEvents rdbProxySpeedSlow As System.Windows.Forms.CheckBox
    Friend WithEvents gpExportProxyType As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The level filters are CheckBox controls too, so transparent, anonymous and elite can be
    ''' combined freely.
    ''' </summary>
    Friend WithEvents rdbProxyLevelElite As System.Windows.Forms.CheckBox
    Friend WithEvents rdbProxyLevelAnonymous As System.Windows.Forms.CheckBox
    Friend WithEvents rdbProxyLevelTransparent As System.Windows.Forms.CheckBox
    Friend WithEvents tabExport As System.Windows.Forms.TabControl
    Friend WithEvents tpgExportFile As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents btnSelectOutputFile As System.Windows.Forms.Button
    Friend WithEvents txtFileName As System.Windows.Forms.TextBox
    Friend WithEvents cmdExportFilePathSave As System.Windows.Forms.Button
    Friend WithEvents tpgExportEmail As System.Windows.Forms.TabPage
    Friend WithEvents tpgExportFTP As System.Windows.Forms.TabPage
    Friend WithEvents tpgExportWinSysProxy As System.Windows.Forms.TabPage
    Friend WithEvents btnLoadProxiesFromFile As System.Windows.Forms.Button
    Friend WithEvents tpgClipboard As System.Windows.Forms.TabPage
    Friend WithEvents btnProxiesAlive2Clipboard As System.Windows.Forms.Button
    Friend WithEvents lblLimitInfo As System.Windows.Forms.Label
    Friend WithEvents rdbSortingRandom As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents btnProxies3NewerSelectedFile As System.Windows.Forms.Button
    Friend WithEvents lblExportProxyType As System.Windows.Forms.Label
    Friend WithEvents lblExportProxySpeed As System.Windows.Forms.Label
    Friend WithEvents cmdbrwsConf As System.Windows.Forms.Button
    Friend WithEvents txtConfFile As System.Windows.Forms.TextBox
    Friend WithEvents lblProxyListFormat As System.Windows.Forms.Label
    Friend WithEvents ofdMain As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdDeleteProxy As System.Windows.Forms.Button
    Friend WithEvents colDomain As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUrlProxySource As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colChildPageCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProxySourceStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProxyCount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colIpAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUsername As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPassword As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAnonymity As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCountry As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCheckTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSpeed As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' The threads are kept in fields so other handlers can reach them after the method that
    ''' started them returns.
    ''' </summary>
    Private mainThread As Thread
    Private scraperThreads As Thread()
    Private checkerThreads As Thread()
    Private schedulerThread As Thread
    Private exportThread As Thread
    ''' <summary>
    ''' An AutoResetEvent lets exactly one waiting thread through per Set and then resets itself, so
    ''' a signal is consumed once and is not seen twice. Having one event per worker lets each
    ''' worker be woken separately from the single main signal.
    ''' </summary>
    Private workerSignals As AutoResetEvent()
    Private mainSignal As AutoResetEvent
    ''' <summary>
    ''' Both arrays stay Nothing until assigned, so code reading them must allow for Nothing as well
    ''' as for a zero-length array.
    ''' </summary>
    Private proxySourceUrls As String()
    Private proxyLines As String()
    Private exportFilePath As String
    Private checkerFilePath As String
    Private proxyPages As ClientInfo()
    Private currentProxyPage As ClientInfo
    Private proxyChecker As Checker
    Private optionsForm As frmOptions
    Private licenseForm As frmLicense

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor and Dispose as if they
    ''' were not user code.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        ' The handlers of the program's own buttons, boxes and lists.
        AddHandler btnFinder.Click, AddressOf DoBtnFinderClick
        ' InitializeComponent has to run before these lines because it creates the controls.
        ' AddHandler on a control that is still Nothing throws a NullReferenceException.
        AddHandler btnOption.Click, AddressOf DoBtnOptionClick
        ' btnClear's click runs StopCheckProxy, whatever the button's name suggests.
        AddHandler btnClear.Click, AddressOf StopCheckProxy
        AddHandler btnSelectOutputFile.Click, AddressOf Do_Btn_Select_Output_File_Click
        AddHandler btnLoadProxiesFromFile.Click, AddressOf Do_btnLoadProxiesFromFile_Click
        AddHandler btnProxiesAlive2Clipboard.Click, AddressOf Do_btnProxiesAlive2Clipboard_Click
        AddHandler btnProxies3NewerSelectedFile.Click, AddressOf Do_btnProxies3NewerSelectedFile_Click
        ' The three level boxes and the three speed boxes below each get their own CheckedChanged
        ' handler. Each handler therefore runs for both checking and unchecking its box.
        AddHandler rdbProxyLevelTransparent.CheckedChanged, AddressOf Do_txtOnlyTransparent_CheckedChanged
        AddHandler rdbProxyLevelAnonymous.CheckedChanged, AddressOf Do_txtOnlyAnonymous_CheckedChanged
        AddHandler rdbProxyLevelElite.CheckedChanged, AddressOf Do_txtOnlyElite_CheckedChanged
        AddHandler rdbProxySpeedSlow.CheckedChanged, AddressOf Do_rbOnlySpeedSlow_CheckedChanged
        AddHandler rdbProxySpeedMedium.CheckedChanged, AddressOf Do_rbOnlySpeedMedium_CheckedChanged
        AddHandler rdbProxySpeedFast.CheckedChanged, AddressOf Do_rbOnlySpeedFast_CheckedChanged
        AddHandler cmdHomepage.Click, AddressOf cmdHomepage_Click
        AddHandler chkinsecure.CheckedChanged, AddressOf chkinsecure_CheckedChanged
        AddHandler cmdbrwsConf.Click, AddressOf cmdbrwsConf_Click
        ' Selected is raised after the new tab has already been chosen, so TabControl1_Selecting
        ' runs after the change despite its name and cannot cancel it.
        AddHandler TabControl1.Selected, AddressOf TabControl1_Selecting
        AddHandler cmdaddlicense.Click, AddressOf cmdaddlicense_Click
        AddHandler cmdDeleteProxy.Click, AddressOf cmdDeleteProxy_Click
    End Sub

    ''' <summary>
    ''' Dispose(True) comes from an explicit Dispose call or from the form closing. False means
    ''' finalization, when managed objects must not be touched.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the container throws.
        Try
            ' components can be Nothing, so it is only disposed when it exists and only on the
            ' disposing path.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call frees the window handle and child controls and is needed on both
            ' paths.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
