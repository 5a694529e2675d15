' Declares the fields of a partial Windows Forms class that also implements ITerminator: controls
' for ARS010 and ARS020 date ranges, two quick-lookup groups, a status context menu and a
' background worker, plus three integer constants, quick-entry state and sixteen Boolean add,
' change, delete and inspect flags. Because the class is Partial, these fields belong to the same
' single type as every other Partial frmMain declaration in the project.
Imports TELTANORSystem.DBA
Imports TELTANORSystem.DBA.AR
Imports TELTANORSystem.DBA.FMS
Imports TELTANORSystem.DBO
Imports TELTANORSystem.DBO.AR
Imports TELTANORSystem.DBO.FMS
Imports TELTANORSystem.DBO.GLAR
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Reports.CrystalReports
Imports TELTANORSystem.TELTANORNetBase.Terminator
Imports TELTANORSystem.TELTANORNetBase.Globals
Imports TELTANORSystem.TELTANORNetBase.FRMControlArrays
Imports TELTANORSystem.TELTANORNetDatabases.IDataBases
Imports TELTANORSystem.GUI
Imports TELTANORSystem.Reports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits Form
    Implements TELTANORSystem.TELTANORNetBase.ITerminator

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend WithEvents lets any Handles clause in the class bind to these controls' events, and
    ''' when one of these fields is reassigned, those handlers move to the new object.
    ''' </summary>
    Friend WithEvents Label44 As Label
    Friend WithEvents Label45 As Label
    Friend WithEvents TeltanorTextBox16 As TELTANORTextBox
    Friend WithEvents RadioButton5 As RadioButton
    Friend WithEvents RadioButton6 As RadioButton
    Friend WithEvents TeltanorTextBox17 As TELTANORTextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents TeltanorTextBox18 As TELTANORTextBox
    Friend WithEvents GroupBox11 As GroupBox
    Friend WithEvents TeltanorDateTimePicker7 As TELTANORDateTimePicker2
    Friend WithEvents Label47 As Label
    Friend WithEvents TeltanorDateTimePicker8 As TELTANORDateTimePicker2
    Friend WithEvents Label48 As Label
    Friend WithEvents TeltanorTextBox19 As TELTANORTextBox
    Friend WithEvents TeltanorTextBox20 As TELTANORTextBox
    Friend WithEvents Label49 As Label
    Friend WithEvents TeltanorTextBox21 As TELTANORTextBox
    Friend WithEvents TeltanorTextBox22 As TELTANORTextBox
    Friend WithEvents TeltanorComboBox1 As TELTANORComboBox
    Friend WithEvents TeltanorTextBox23 As TELTANORTextBox
    Friend WithEvents TeltanorTextBox24 As TELTANORTextBox
    ''' <summary>
    ''' Each ARS010 and ARS020 range is held in two separate pickers, a From and a To, for both the
    ''' plain dates and the audit dates; nothing in these declarations keeps From at or before To.
    ''' </summary>
    Friend WithEvents ARS010qdteFromDate As TELTANORDateTimePicker2
    Friend WithEvents ARS010qdteToDate As TELTANORDateTimePicker2
    Friend WithEvents ARS010qdteToAuditDate As TELTANORDateTimePicker2
    Friend WithEvents ARS010qdteFromAuditDate As TELTANORDateTimePicker2
    Friend WithEvents ARS020qdteToDate As TELTANORDateTimePicker2
    Friend WithEvents ARS020qdteFromDate As TELTANORDateTimePicker2
    Friend WithEvents ARS020qdteFromAuditDate As TELTANORDateTimePicker2
    Friend WithEvents ARS020qdteToAuditDate As TELTANORDateTimePicker2
    ''' <summary>
    ''' A BackgroundWorker's DoWork handler runs off the UI thread, so form controls should be
    ''' touched only in its ProgressChanged or RunWorkerCompleted handlers.
    ''' </summary>
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents grpQuickARS01 As GroupBox
    Friend WithEvents optQuickXR01 As RadioButton
    Friend WithEvents btnQuickARS01 As Button
    Friend WithEvents optQuickAR01 As RadioButton
    Friend WithEvents Label51 As Label
    Friend WithEvents qtbQuickARS01 As TELTANORTextBox
    Friend WithEvents grpQuickARS02 As GroupBox
    Friend WithEvents optQuickAR02 As RadioButton
    Friend WithEvents optQuickXR02 As RadioButton
    Friend WithEvents btnQuickARS02 As Button
    Friend WithEvents Label52 As Label
    Friend WithEvents qtbQuickARS02 As TELTANORTextBox
    Friend WithEvents Label53 As Label
    Friend WithEvents Label54 As Label
    Friend WithEvents tslAccountLookupActive As ToolStripStatusLabel
    Friend WithEvents Label55 As Label
    Friend WithEvents Label56 As Label
    Friend WithEvents cmsStatus As ContextMenuStrip
    Friend WithEvents cmsStatus_Copy As ToolStripMenuItem
    Friend WithEvents cmsStatus_Clear As ToolStripMenuItem

    ''' <summary>
    ''' The three constants hold 0, 1 and 2, one value each; giving two of them the same value would
    ''' make them indistinguishable in any comparison.
    ''' </summary>
    Private Const TAB_ARS010 As Integer = 0
    Private Const TAB_ARS020 As Integer = 1
    Private Const TAB_NAME As Integer = 2

    'variables
    Private strObjFormat As String
    ''' <summary>
    ''' Until assigned, both Booleans are False and both Strings are Nothing rather than an empty
    ''' string, so any read before the first assignment sees those defaults.
    ''' </summary>
    Private QuickChange As Boolean
    Private QuickSearch As Boolean
    Private QuickType As String
    Private QuickNum As String

    ''' <summary>
    ''' There are sixteen flags, one for each of add, change, delete and inspect on each of ARS010,
    ''' ARS011, ARS020 and ARS021; every one starts False until code sets it.
    ''' </summary>
    Private _canAddARS010 As Boolean
    Private _canAddARS011 As Boolean
    Private _canAddARS020 As Boolean
    Private _canAddARS021 As Boolean
    Private _canChangeARS010 As Boolean
    Private _canChangeARS011 As Boolean
    Private _canChangeARS020 As Boolean
    Private _canChangeARS021 As Boolean
    Private _canDeleteARS010 As Boolean
    Private _canDeleteARS011 As Boolean
    Private _canDeleteARS020 As Boolean
    Private _canDeleteARS021 As Boolean
    Private _canInspectARS010 As Boolean
    Private _canInspectARS011 As Boolean
    Private _canInspectARS020 As Boolean
    Private _canInspectARS021 As Boolean

End Class
