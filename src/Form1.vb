Imports System.Threading

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers be bound to these fields with Handles clauses. Rebinding a
    ''' field to a new control moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents sfdMain As System.Windows.Forms.SaveFileDialog
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents cmdOptions As System.Windows.Forms.Button
    Friend WithEvents dgvProxyPage As System.Windows.Forms.DataGridView
    Friend WithEvents dgvProxyList As System.Windows.Forms.DataGridView
    Friend WithEvents cmdStart As System.Windows.Forms.Button
    Friend WithEvents cmdLicense As System.Windows.Forms.Button
    Friend WithEvents stsMain As System.Windows.Forms.StatusStrip
    Friend WithEvents slbMain As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents slbMode As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dgvSysParam As System.Windows.Forms.DataGridView
    Friend WithEvents colSysParamName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSysParamValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents tpgScraper As System.Windows.Forms.TabPage
    Friend WithEvents tpgChecker As System.Windows.Forms.TabPage
    Friend WithEvents tpgScheduler As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdHelp As System.Windows.Forms.Button
    Friend WithEvents tpgExport As System.Windows.Forms.TabPage
    Friend WithEvents gpExportProxySpeed As System.Windows.Forms.GroupBox
    Friend WithEvents chkExportFast As System.Windows.Forms.CheckBox
    Friend WithEvents chkExportMedium As System.Windows.Forms.CheckBox
    Friend WithEvents chkExportSlow As System.Windows.Forms.CheckBox
    Friend WithEvents gpExportProxyType As System.Windows.Forms.GroupBox
    Friend WithEvents chkExportElite As System.Windows.Forms.CheckBox
    Friend WithEvents chkExportAnonymous As System.Windows.Forms.CheckBox
    Friend WithEvents chkExportTransparent As System.Windows.Forms.CheckBox
    Friend WithEvents tabExport As System.Windows.Forms.TabControl
    Friend WithEvents tpgExportFile As System.Windows.Forms.TabPage
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents cmdExportFilePath As System.Windows.Forms.Button
    Friend WithEvents txtExportFilePath As System.Windows.Forms.TextBox
    Friend WithEvents cmdExportFilePathSave As System.Windows.Forms.Button
    Friend WithEvents tpgExportEmail As System.Windows.Forms.TabPage
    Friend WithEvents tpgExportFTP As System.Windows.Forms.TabPage
    Friend WithEvents tpgExportWinSysProxy As System.Windows.Forms.TabPage
    Friend WithEvents cmdExportFilePathView As System.Windows.Forms.Button
    Friend WithEvents tpgClipboard As System.Windows.Forms.TabPage
    Friend WithEvents cmdExportClipboardCopy As System.Windows.Forms.Button
    Friend WithEvents lblExportFileLiteModeMsg As System.Windows.Forms.Label
    Friend WithEvents chkExportFileShuffle As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents cmdUpdatePathToHost As System.Windows.Forms.Button
    Friend WithEvents lblExportProxyType As System.Windows.Forms.Label
    Friend WithEvents lblExportProxySpeed As System.Windows.Forms.Label
    Friend WithEvents cmdCheckerFilePath As System.Windows.Forms.Button
    Friend WithEvents txtCheckerFilePath As System.Windows.Forms.TextBox
    Friend WithEvents lblProxyListFormat As System.Windows.Forms.Label
    Friend WithEvents ofdMain As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmdCheckerFileClear As System.Windows.Forms.Button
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
    ''' Thread fields hold Nothing until a thread is assigned, so check for Nothing before joining
    ''' or aborting them.
    ''' </summary>
    Private mainThread As Thread
    Private scraperThreads As Thread()
    Private checkerThreads As Thread()
    Private schedulerThread As Thread
    Private exportThread As Thread
    ''' <summary>
    ''' Each AutoResetEvent goes back to unsignaled after it releases a single waiting thread, so
    ''' every Set wakes at most one waiter.
    ''' </summary>
    Private workerSignals As AutoResetEvent()
    Private mainSignal As AutoResetEvent
    Private proxySourceUrls As String()
    Private proxyLines As String()
    Private exportFilePath As String
    Private checkerFilePath As String
    Private proxyPages As Core.ProxyPage()
    Private currentProxyPage As Core.ProxyPage
    Private proxyChecker As Core.ProxyChecker
    Private optionsForm As frmOptions
    Private licenseForm As frmLicense

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this designer code by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form still releases its window handle and
        ' controls, even if disposing the components throws.
        Try
            ' When disposing is False, the call comes from the finalizer, where other managed
            ' objects may already be finalized, so they are left alone. The components container
            ' may be Nothing if no component that needs disposing was added to the form.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This must run on both the explicit and the finalizer path, so it sits outside the
            ' disposing check.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
