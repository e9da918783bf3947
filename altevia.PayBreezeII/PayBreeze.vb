' Declares the designer-managed half of the PayBreeze form, which inherits from BaseWin: the
' menus, tool strip, status strip, panels, combo boxes, result controls, timers, dialogs and print
' document that make up the window, plus the component container and how it is disposed. Every
' control field is declared WithEvents, so handler methods elsewhere in the partial class can
' attach to them with Handles clauses. The private fields at the end hold a bitmap, a Graphics
' object and several Single values at form level, so they keep their values between calls on the
' same form instance. Option Compare Text makes string comparisons written in this file
' case-insensitive.
Option Compare Text

Imports System.Drawing.Printing
Imports Forms = System.Windows.Forms
Imports Wrapper = Altevia.TaxEngine.Wrapper

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PayBreeze
    Inherits BaseWin


#Region " Windows Form Designer generated code "

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally guarantees MyBase.Dispose runs even if disposing the component container
        ' throws, so BaseWin's own cleanup is never skipped.
        Try
            ' Components are released only on an explicit Dispose (disposing True), not during
            ' finalization, when other managed objects may already be gone. The Nothing check
            ' covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call comes last so BaseWin tears down only after this form's own components
            ' are released.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, methods of this class can bind to these controls' events through Handles
    ''' clauses. Assigning a new control to one of these fields moves those bindings to the new
    ''' instance.
    ''' </summary>
    Friend WithEvents pbMainMenuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents MainTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents InputAreaPanel As System.Windows.Forms.Panel
    Friend WithEvents pbStatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents SetupTableLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FedStSetupPanel As System.Windows.Forms.Panel
    Friend WithEvents ResultsPanel As System.Windows.Forms.Panel
    Friend WithEvents CalcToolStripTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents CalcToolStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintFormFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CaptureFormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ActionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EarningsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintEarningsStatementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripSplitButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents MemAddToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MemDisplayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmployeeInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FreezeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteValueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EarningsStatementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintFormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ResetFormToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ResetToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PasteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EmployeeToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MemAddToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MemDisplayToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LockToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PeriodPanel As System.Windows.Forms.Panel
    Friend WithEvents PeriodComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents PeriodLabel As System.Windows.Forms.Label
    Friend WithEvents YTDPanel As System.Windows.Forms.Panel
    Friend WithEvents StPanel As System.Windows.Forms.Panel
    Friend WithEvents StateComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StateLabel As System.Windows.Forms.Label
    ''' <summary>
    ''' Declared as pbROResults, a different type from the pbRWResults fields further down.
    ''' </summary>
    Friend WithEvents TotDedPbROResults As pbROResults

    Friend WithEvents RetirementToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents W4ToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator14 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so handlers for this timer and
    ''' LowIncomeTimer can touch controls directly without marshalling.
    ''' </summary>
    Friend WithEvents StatusTimer As System.Windows.Forms.Timer
    Friend WithEvents PBHelpProvider As System.Windows.Forms.HelpProvider

    Friend WithEvents ContentsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteEarningsTypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteDeductionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The save dialog and InFileDialog are kept as fields rather than created per use, so
    ''' properties such as FileName persist between uses on this form.
    ''' </summary>
    Friend WithEvents FileOutSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents AboutPayBreezeIIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StAEICPbRWResults As pbRWResults
    Friend WithEvents StWHPbRWResults As pbRWResults
    Friend WithEvents SkipToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents InFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SkipToolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EarningStatementPageSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LowIncomeToolStripStatusLabel As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LowIncomeTimer As System.Windows.Forms.Timer
    ''' <summary>
    ''' A PrintDocument raises PrintPage once per page after Print is called. Because the field is
    ''' declared WithEvents, a handler in this class can draw each page.
    ''' </summary>
    Friend WithEvents SummaryEarnStatementPrintDocument As System.Drawing.Printing.PrintDocument
    Friend WithEvents RevisionHistoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteAllEarningsTypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteAllDeductionTypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DumpTaxTablesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FedGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents FedFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel


#Region "Variables"
    ''' <summary>
    ''' Holds one pbRWResults reference at form level. It is declared without WithEvents, so its
    ''' events cannot be bound with Handles clauses.
    ''' </summary>
    Private mLockableControl As pbRWResults
#Region "local tx variables from Locality Tax UC"

#End Region
    ''' <summary>
    ''' Typed as the pbUIUserControl base class, so any control deriving from it can be stored here.
    ''' Like the field above, it is declared without WithEvents.
    ''' </summary>
    Private mStateAEICControl As pbUIUserControl

#End Region


#End Region

    ''' <summary>
    ''' Form-level drawing state: this Bitmap, the Graphics object and the Single fields below live
    ''' as long as the form instance does. A value set in one method is therefore still available in
    ''' another, and it stays there until something overwrites it.
    ''' </summary>
    Private memoryImage As Bitmap
    Private g As Graphics
    Private lm As Single
    Private w As Single
    Private x As Single
    Private y As Single
    Private lineH As Single

End Class
