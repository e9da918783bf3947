' An editable pbResults bound to a property of a TaxWrapper engine, which recalculates the engine
' as the user types and lets a named boolean engine property lock the value. Typed text passes
' through the Parse handler as a Double. A second, one-way binding from the lock property paints
' the box yellow or white and keeps mLocked in step with the engine. The context menu and tooltip
' show calculation descriptions, built by an extra Calculate pass with DescribeCalc on, and tax
' tables from LowLevelTax. Option Compare Text makes string comparisons with = case-insensitive
' here, such as the "NetPayLocked" test.
Option Compare Text

Public Class pbRWResults
    Inherits pbResults

#Region " E V E N T S "
    Public Event LockableControlEntered(ByVal TheControl As pbRWResults)
    Public Event LockableControlLeft(ByVal TheControl As pbRWResults)
    Public Event DisplayResults(ByVal TheResults As String())

    Public Event DisplayTaxTable(ByVal TheTaxTable As String())

#End Region

    Private mSkipChange As Boolean = False

    Protected mEngine As Altevia.TaxEngine.Wrapper.TaxWrapper

    Private mLockProp As String
    Private mLocked As Boolean
    Private mLockedBinding As Binding

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        ' NO - no binding with this method
        ValueTextBox.ContextMenuStrip = ResultsContextMenu
        ' Mono's TextBox has its own Undo/Cut/Copy menu, which would open instead of the strip.
        ValueTextBox.ContextMenu = Nothing
    End Sub

    Public Sub New(ByVal BS As BindingSource, ByVal Prop As String, ByVal LockProp As String)
        MyBase.New(BS, Prop, True)

        InitializeComponent()

        ' Parse runs on every WriteValue, so the data source is always handed a number.
        AddHandler mBinding.Parse, AddressOf OnResultsWrite

        ' DataSourceUpdateMode.Never makes this one-way: the engine's lock flag colours the box,
        ' and the colour is never written back.
        mLockedBinding = New Binding("BackColor", BS, LockProp, True, DataSourceUpdateMode.Never)
        AddHandler mLockedBinding.Format, AddressOf OnResultsLockedBindingFormat
        ValueTextBox.DataBindings.Add(mLockedBinding)

        ' DirectCast throws if the data source is not a TaxWrapper, and the engine is needed by
        ' Locked, Reset and CalcDesc.
        mEngine = DirectCast(BS.DataSource, Altevia.TaxEngine.Wrapper.TaxWrapper)

        mLockProp = LockProp

    End Sub

    Public Overloads Sub Bindit(ByVal BS As BindingSource, ByVal Prop As String, ByVal LockProp As String)
        MyBase.Bindit(BS, Prop, True)

        ' Creates the components only when they don't exist yet, so they are not built twice.
        If ResultsContextMenu Is Nothing Then InitializeComponent()

        AddHandler mBinding.Parse, AddressOf OnResultsWrite
        mEngine = DirectCast(BS.DataSource, Altevia.TaxEngine.Wrapper.TaxWrapper)

        mLockedBinding = New Binding("BackColor", BS, LockProp, True, DataSourceUpdateMode.Never)
        AddHandler mLockedBinding.Format, AddressOf OnResultsLockedBindingFormat
        ValueTextBox.DataBindings.Add(mLockedBinding)

        mLockProp = LockProp

        ValueTextBox.ContextMenuStrip = ResultsContextMenu
    End Sub

    Public Property Locked() As Boolean
        Get
            Return mLocked
        End Get
        Set(ByVal value As Boolean)

            ' Setting the current value does nothing, so no needless recalculation runs.
            If value = mLocked Then
                ' nothing to do
            Else
                mLocked = value
                ' Late-bound set of the engine property named by LockProp, which fails at run time
                ' if the engine has no such property.
                CallByName(mEngine, mLockProp, CallType.Set, value)
                mEngine.Calculate()
                ' Rereads the bound value so the box shows the result of the new calculation.
                mBinding.ReadValue()
            End If
        End Set
    End Property

    Public Overrides Sub Reset()
        mLocked = False
        ' Clears the engine's lock flag directly, without the Calculate that the Locked setter
        ' runs.
        CallByName(mEngine, mLockProp, CallType.Set, False)
        ValueTextBox.BackColor = Color.White
        BackDoor(0)
    End Sub

    Private mLowLevelTax As Altevia.TaxEngine.pbInterfaces.ITax
    Public Property LowLevelTax() As Altevia.TaxEngine.pbInterfaces.ITax
        Get
            Return mLowLevelTax
        End Get
        Set(ByVal value As Altevia.TaxEngine.pbInterfaces.ITax)
            mLowLevelTax = value
        End Set
    End Property

    Public Function CalcDesc() As String()
        ' Net pay draws on every tax, so it gets the combined federal, state and net pay
        ' description.
        If mLockProp = "NetPayLocked" Then
            Return CalcDescAll()
        Else
            ' Descriptions are only filled during a Calculate with DescribeCalc on, so the flag is
            ' set for just this one pass.
            mEngine.DescribeCalc = True
            mEngine.Calculate()
            mEngine.DescribeCalc = False
            If mLowLevelTax Is Nothing OrElse mLowLevelTax.CalcDesc Is Nothing Then Return New String() {"No Description"}
            Return LowLevelTax.CalcDesc()
        End If
    End Function

    Private Function CalcDescAll() As String()
        Dim AllDesc As New Collections.Generic.List(Of String)
        mEngine.DescribeCalc = True
        mEngine.Calculate()
        mEngine.DescribeCalc = False

        For Each Tax As Altevia.TaxEngine.pbInterfaces.ITax In mEngine.FedTaxObj.EmployeeTaxes
            If Not Tax.CalcDesc Is Nothing Then
                AllDesc.AddRange(Tax.CalcDesc)
            End If
        Next
        ' The separator follows the federal lines only if there were any, and cnt marks where the
        ' state lines start.
        If AllDesc.Count > 0 Then AllDesc.Add("---------------")
        Dim cnt As Int32 = AllDesc.Count
        For Each Tax As Altevia.TaxEngine.pbInterfaces.ITax In mEngine.StateTaxObj.EmployeeTaxes
            If Not Tax.CalcDesc Is Nothing Then
                AllDesc.AddRange(Tax.CalcDesc)
            End If
        Next
        ' With 3 federal lines and no state ones, the list holds 4 entries, cnt is 4, and no
        ' second separator is added.
        If AllDesc.Count > cnt Then AllDesc.Add("---------------")
        If AllDesc.Count = 0 Then
            AllDesc.Add("There are no tax calculation descriptions available")
        End If

        ' The net pay description is always added, even after the no-descriptions message.
        AllDesc.AddRange(mEngine.NetPayDesc)

        Return AllDesc.ToArray
    End Function

#Region " V E R S I O N   2.X   T E X T B O X   E X T E N S I O N "

    Private Sub OnResultsWrite(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs)
        ' The data source is handed a Double for any text the box shows, grouped ("1,000.00") or
        ' not. Null, blank and text that is no number yet (a lone "-") become 0.
        Dim Amount As Double
        Double.TryParse(CStr(e.Value), Globalization.NumberStyles.Any, Nothing, Amount)
        e.Value = Amount

    End Sub

    Private Sub OnResultsLockedBindingFormat(ByVal sender As Object, ByVal e As System.Windows.Forms.ConvertEventArgs)
        Dim tb As TextBox = CType(ValueTextBox, TextBox)

        ' Also syncs mLocked from the engine, so a lock set elsewhere is reflected in the menu
        ' text and the Locked property.
        If CBool(e.Value) Then
            tb.BackColor = Color.Yellow
            mLocked = True
        Else
            tb.BackColor = Color.White
            mLocked = False
        End If
        ' The binding sets BackColor, so it is handed the colour rather than the flag.
        e.Value = tb.BackColor
    End Sub

    Private Sub ValueTextBox_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValueTextBox.Enter
        ' TextChanged is only handled while the box has focus, so text put in by the binding
        ' doesn't write back or recalculate.
        AddHandler ValueTextBox.TextChanged, AddressOf ValueTextBox_TextChanged
        ' While editing, engine updates must not overwrite the text being typed.
        mBinding.ControlUpdateMode = ControlUpdateMode.Never
        RaiseEvent LockableControlEntered(Me)
    End Sub

    Private Sub ValueTextBox_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValueTextBox.Leave
        RemoveHandler ValueTextBox.TextChanged, AddressOf ValueTextBox_TextChanged
        ' Restores live updates from the engine once the user leaves.
        mBinding.ControlUpdateMode = ControlUpdateMode.OnPropertyChanged
        RaiseEvent LockableControlLeft(Me)
    End Sub

    Private Sub ValueTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If mSkipChange Then Exit Sub
        If ValueTextBox.Focused Then
            ' Each keystroke writes the parsed value and recalculates, so other bound results
            ' update as the user types.
            mBinding.WriteValue()
            mEngine.Calculate()
        End If
    End Sub

#End Region

#Region " C O N T E X T   M E N U   E V E N T S "
    Private Sub ResultsContextMenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ResultsContextMenu.Opening
        If mLocked Then
            LockToolStripMenuItem.Text = "Un-Lock"
        Else
            LockToolStripMenuItem.Text = "Lock"
        End If

        ' Without gSuperPowers both calculation and tax table items are disabled.
        If gSuperPowers = False Then
            ShowCalculationToolStripMenuItem.Enabled = False
            ShowTaxTableToolStripMenuItem.Enabled = False
        Else
            ' Is this a tax tax?
            If mLowLevelTax Is Nothing Then
                ' Either the engine has not been calculated so not yet set, or is Net Pay or Gross Totals
                ShowTaxTableToolStripMenuItem.Enabled = False
            Else
                ShowTaxTableToolStripMenuItem.Enabled = True
            End If
        End If

    End Sub

    Private Sub LockToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LockToolStripMenuItem.Click
        Locked = Not mLocked
    End Sub

    Private Sub ShowCalculationToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ShowCalculationToolStripMenuItem.Click
        RaiseEvent DisplayResults(CalcDesc)
    End Sub

    Private Sub ShowTaxTableToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ShowTaxTableToolStripMenuItem.Click
        ' Only reachable when the item is enabled, which the Opening handler allows only if
        ' mLowLevelTax is set.
        RaiseEvent DisplayTaxTable(mLowLevelTax.ViewTaxTable())
    End Sub

#End Region

#Region "V E R S I O N   2 . 1   T O O L T I P"
    Protected Overrides Sub OnBaseToolTipPopup(ByVal sender As Object, ByVal e As System.Windows.Forms.PopupEventArgs)
        ' Cancels the base popup and shows a fresh ToolTip, disposing the previous one, so delays
        ' set here don't carry over.
        e.Cancel = True
        If mToolTip IsNot Nothing Then mToolTip.Dispose()
        mToolTip = New ToolTip()
        Dim sb As New System.Text.StringBuilder
        If gSuperPowers Then
            If mProp.Contains("WH") Then mToolTip.AutoPopDelay = 10000    ' Lot to show, so make the popup be longer
            ' Checked after "WH", so a property name containing both gets 20 seconds, and
            ' String.Contains here is case-sensitive.
            If mProp.Contains("Net") Then mToolTip.AutoPopDelay = 20000    ' Lot to show, so make the popup be longer
            ' CalcDesc runs an extra engine calculation every time the tooltip pops up.
            Dim AllDesc = CalcDesc()
            For i As Int32 = 0 To AllDesc.Length - 1
                Dim desc As String = AllDesc(i)
                sb.Append(desc & vbCrLf)
            Next
        End If
        mToolTip.ToolTipTitle = "Right Click for Options"
        mToolTip.Show(sb.ToString, e.AssociatedControl)
    End Sub

#End Region




End Class
