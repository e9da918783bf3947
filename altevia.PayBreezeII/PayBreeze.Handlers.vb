' Event handlers for the main window, all working on the shared engine in mEngine. DoSetup turns a
' tax's UI prompts into input controls, links dependent prompts and hooks the AEIC callbacks. The
' deduction, gross-up and lock handlers either change engine fields and call Calculate, or patch
' the totals shown on screen directly. CalcComplete refreshes the bindings after every
' calculation. The settings handlers copy each changed dialog page into My.MySettings and the
' engine while the engine's Loading flag is set, then recalculate. Option Compare Text makes every
' string = below case-insensitive, so "n" matches "N" and "yes" matches "Yes".
Option Compare Text

Imports System.IO
Imports altevia.TaxEngine.Wrapper
Imports altevia.TaxEngine.pbInterfaces

Partial Public Class PayBreeze
    Inherits BaseWin
    ''' <summary>
    ''' Builds one control per prompt in t.TaxDescription.UIPrompts, choosing the class by P.Type,
    ''' and adds it to Panel. It then links controls whose prompts depend on each other and sets
    ''' their first visibility. Last, it hooks the AEIC callbacks onto the last control built.
    ''' TaxIndex is stamped on every control so its handlers know which tax it belongs to.
    ''' </summary>
    Private Sub DoSetup(ByVal Panel As FlowLayoutPanel, _
                        t As ITax, ByVal DemoStatus As String, _
                        ByVal TaxIndex As Integer)
        Dim Prompts As New List(Of IPrompt)
        Dim AllC As New List(Of pbUIUserControl)
        'Note: A consumer of altevia_IPrompt, altevia_IAllowance, altevia_IAmount Or altevia_IBox is expected to check the value
        'of a property in iPrompt, namly PromptType (of type altevia_PromptType) to determine the actual type.
        'Once the actual type is determined the consumer may choose to cast to the required type Or simply
        'call the appropriate method.
        Dim Ctl As pbUIUserControl = Nothing
        For Each P As IPrompt In t.TaxDescription.UIPrompts
            Select Case P.Type
                Case pbPromptType.Picklist
                    Ctl = New pbPickListSelector(mEngine, P, t, Me.Font)
                    AddHandler DirectCast(Ctl, pbPickListSelector).OnNeedArrowKeys, AddressOf OnArrowKeysNeeded
                    AddHandler DirectCast(Ctl, pbPickListSelector).OnDontNeedArrowKeys, AddressOf OnArrowKeysNotNeeded
                    Panel.Controls.Add(Ctl)
                    ' In demo mode the picklist is preset to the item whose Code equals
                    ' DemoStatus, and then locked. If no item matches, the current selection
                    ' stays, but the control is still disabled.
                    If IsDemo Then
                        With DirectCast(Ctl, pbPickListSelector)
                            For Each o As Object In .StatusComboBox.Items
                                If DirectCast(o, ICodeDescPair).Code = DemoStatus Then
                                    .StatusComboBox.SelectedItem = o
                                    Exit For
                                End If
                            Next
                            .Enabled = False
                        End With
                    End If
                Case pbPromptType.AllowanceBooleanLine, pbPromptType.AllowanceAmount, pbPromptType.AllowanceSelectLine
                    ' Allowance prompts whose SubType is AllowanceAmount or AllowanceAmount2 get a
                    ' plain amount box. Every other allowance prompt gets the allowance control,
                    ' and only that control gets the arrow-key handlers.
                    Ctl = If(P.SubType = pbPromptSubType.AllowanceAmount OrElse P.SubType = pbPromptSubType.AllowanceAmount2, _
                      New pbAmount(mEngine, P, t, Me.Font), New pbAllowances(mEngine, P, t, Me.Font))
                    If TypeOf Ctl Is pbAllowances Then
                        AddHandler DirectCast(Ctl, pbAllowances).OnNeedArrowKeys, AddressOf OnArrowKeysNeeded
                        AddHandler DirectCast(Ctl, pbAllowances).OnDontNeedArrowKeys, AddressOf OnArrowKeysNotNeeded
                    End If
                    Panel.Controls.Add(Ctl)
                Case pbPromptType.Amount
                    Ctl = New pbAmount(mEngine, P, t, Me.Font)
                    Panel.Controls.Add(Ctl)
                Case pbPromptType.PostTaxAmount
                    'Memo TX: done in earnings panel
                    Ctl = New pbAmount(mEngine, P, t, Me.Font)
                    Panel.Controls.Add(Ctl)
                Case pbPromptType.YesNo
                    Ctl = New pbYesNo(mEngine, P, t, Me.Font)
                    Panel.Controls.Add(Ctl)
                Case pbPromptType.SelectLine
                    Ctl = New pbPickListSelector(mEngine, P, t, Me.Font)
                    AddHandler DirectCast(Ctl, pbPickListSelector).OnNeedArrowKeys, AddressOf OnArrowKeysNeeded
                    AddHandler DirectCast(Ctl, pbPickListSelector).OnDontNeedArrowKeys, AddressOf OnArrowKeysNotNeeded
                    Panel.Controls.Add(Ctl)
                Case pbPromptType.Calc1, pbPromptType.Calc2
                    Ctl = New pbPickListSelector(mEngine, P, t, Me.Font)
                    AddHandler DirectCast(Ctl, pbPickListSelector).OnNeedArrowKeys, AddressOf OnArrowKeysNeeded
                    AddHandler DirectCast(Ctl, pbPickListSelector).OnDontNeedArrowKeys, AddressOf OnArrowKeysNotNeeded
                    Panel.Controls.Add(Ctl)
                Case pbPromptType.UpdownLine
                    Ctl = New pbUpDown(mEngine, P, t, Me.Font)
                    AddHandler DirectCast(Ctl, pbUpDown).OnNeedArrowKeys, AddressOf OnArrowKeysNeeded
                    AddHandler DirectCast(Ctl, pbUpDown).OnDontNeedArrowKeys, AddressOf OnArrowKeysNotNeeded
                    Panel.Controls.Add(Ctl)
                Case pbPromptType.Text, pbPromptType.Box
                    Ctl = New pbAmount(mEngine, P, t, Me.Font)
                    Panel.Controls.Add(Ctl)
            End Select
            ' Every control reports focus changes through SetPrompt and ClearPrompt, whatever type
            ' the Select Case created.
            AddHandler Ctl.OnpbEnter, AddressOf SetPrompt
            AddHandler Ctl.OnpbLeave, AddressOf ClearPrompt
            Ctl.TaxIndex = TaxIndex
            AllC.Add(Ctl)
        Next  'Panel Setup
        ' Checks every ordered pair of controls, n squared checks in all. B depends on A when B's
        ' DependentsOnPrompt is the very same object as A's Prompt; Is compares references, not
        ' values. A keeps a list of its dependents, while B keeps only one parent, so with several
        ' matches the last A in AllC wins.
        If AllC.Count > 0 Then
            For Each A As pbUIUserControl In AllC
                For Each B As pbUIUserControl In AllC
                    If B.Prompt.DependentsOnPrompt IsNot Nothing AndAlso _
                        A.Prompt Is B.Prompt.DependentsOnPrompt Then
                        A.DependsOnMe.Add(B)
                        B.IDependOn = A
                    End If
                Next
            Next
            ' Visibility is set only after every link exists, so each control can see its
            ' IDependOn parent when it decides.
            For Each B As pbUIUserControl In AllC
                B.SetVisibility()
            Next
        End If
        'Special Set Up for State AEIC
        If t.TaxDescription.ShortName = "Fed AEIC" Then
            ' Ctl still holds the last control created in the loop, so the callback lands on the
            ' tax's final prompt control.
            Ctl.SpecialCallBack = AddressOf OnFedAEICChange
        ElseIf t.TaxDescription.TaxType = pbTaxType.State Then
            ' For any state tax, the last control is remembered in mStateAEICControl so that
            ' OnFedAEICChange can later enable, disable or reset it.
            Ctl.SpecialCallBack = AddressOf OnStateAEICChange
            mStateAEICControl = Ctl
            ' When the first prompt value of federal employee tax 1 reads "N", the state control
            ' starts disabled. This is the same state OnFedAEICChange sets for a federal "N".
            If mEngine.FedTaxObj.EmployeeTaxes(1).PromptValues(0).ToString = "N" Then
                Ctl.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs after each engine calculation. ResetBindings(False) pushes the new values to the bound
    ''' controls without re-reading the schema.
    ''' </summary>
    Private Sub TheEngine_CalcComplete() Handles mEngine.CalcCompleted
        ' A Static local keeps its value across calls. The low-income message therefore appears
        ' once when the state becomes true, not on every recalculation.
        Static mShownLowIncome As Boolean = False
        mEngineBindingSource.ResetBindings(False)
        If mEngine.StHasLowIncomeExemption Then
            ' The message is shown only when there are earnings, state withholding is above zero,
            ' and the state tax object reports the amount as below the exemption. If any of these
            ' is false, the shown message is withdrawn and its timer stopped.
            If mEngine.Earnings.TotalEarnings > 0 AndAlso _
             mEngine.StWH > 0 AndAlso mEngine.StateTaxObj.AmtBelowExemption Then
                If Not mShownLowIncome Then
                    mShownLowIncome = True
                    LowIncomeToolStripStatusLabel.Text = mEngine.StateTaxObj.AmtBelowExemptionMsg
                    LowIncomeToolStripStatusLabel.Visible = True
                    LowIncomeTimer.Start()
                End If
            Else
                If mShownLowIncome Then
                    mShownLowIncome = False
                    LowIncomeToolStripStatusLabel.Text = ""
                    LowIncomeToolStripStatusLabel.Visible = False
                    LowIncomeTimer.Stop()
                End If
            End If
        Else
            ' For a state without a low-income exemption the flag is reset, so a later state that
            ' has one can show its message again.
            mShownLowIncome = False
        End If
    End Sub
    ''' <summary>
    ''' Applies the change as a delta: the old value is taken out of OtherAfterTaxDeds and the new
    ''' value added. For example, 25 to 40 raises the total by 15.
    ''' </summary>
    Private Sub OnDedChanging(ByVal OldValue As Double, ByVal NewValue As Double)
        mEngine.OtherAfterTaxDeds -= OldValue
        mEngine.OtherAfterTaxDeds += NewValue
        ' With net pay locked, gross must be solved again to keep net fixed, so a full Calculate
        ' is needed.
        If mEngine.NetPayLocked Then  'deductions affect net pay
            mEngine.Calculate()
        Else
            'Update the Total Ded and net result with knowing what it will be
            Dim TotalDed As Double = mEngine.OtherAfterTaxDeds + mEngine.CalcDed1Amt + mEngine.CalcDed2Amt
            TotDedPbROResults.ValueTextBox.Text = Format(TotalDed, "C")
            Dim NP As Double = NetPayPbRWResults.ResultValue
            NP += OldValue
            NP -= NewValue
            NetPayPbRWResults.BackDoor(NP)
        End If
    End Sub
    ''' <summary>
    ''' Sets the first calculated-deduction rate, recalculates, and shows the resulting engine
    ''' amount as currency in the first calc-deduction line. OnCalcDed2Changing does the same for
    ''' the second line.
    ''' </summary>
    Private Sub OnCalcDed1Changing(ByVal Rate As Double)
        Dim oldCalcDed1Amt As Double = mEngine.CalcDed1Amt
        mEngine.CalcDed1Rate = Rate
        mEngine.Calculate()
        gCalcDedLines(0).AmtPbNumTextBox.Text = Format(mEngine.CalcDed1Amt, "C")
    End Sub
    Private Sub OnCalcDed2Changing(ByVal Rate As Double)
        Dim oldCalcDed2Amt As Double = mEngine.CalcDed2Amt
        mEngine.CalcDed2Rate = Rate
        mEngine.Calculate()
        gCalcDedLines(1).AmtPbNumTextBox.Text = Format(mEngine.CalcDed2Amt, "C")
    End Sub
    ''' <summary>
    ''' Works like the unlocked branch of OnDedChanging, but starts from the total currently
    ''' displayed and never touches the engine. For example, a total of $100 going from 10 to 15
    ''' shows $105, and net $900 becomes $895.
    ''' </summary>
    Private Sub CalcDedChanging(ByVal OldAmt As Double, ByVal NewAmt As Double)
        Dim TotalDed As Double = TotDedPbROResults.ValueTextBox.DoubleValue
        TotalDed -= OldAmt
        TotalDed += NewAmt
        TotDedPbROResults.ValueTextBox.Text = Format(TotalDed, "C")
        Dim NP As Double = NetPayPbRWResults.ResultValue
        NP += OldAmt
        NP -= NewAmt
        NetPayPbRWResults.BackDoor(NP)
    End Sub
    ''' <summary>
    ''' Editing the description of the gross-up line releases it. The line's flag, the engine's
    ''' GrossUpLine and mGrossUpLine are all set to -1. A line that is not the gross-up line is left
    ''' alone.
    ''' </summary>
    Private Sub OnGrossUpLineDescChanging(ByVal TheLine As pbEarnLine)
        If TheLine.GrossUpLine = False Then
        Else
            TheLine.GrossUpLine = False
            mEngine.Earnings.GrossUpLine = -1
            mGrossUpLine = -1
        End If
    End Sub
    ''' <summary>
    ''' Finds an on-screen earnings line to show the engine's gross-up earning line. mGrossUpLine is
    ''' the position in gEarnLines, and -1 means none.
    ''' </summary>
    Private Sub OnGrossUpLineAssigned()
        If mGrossUpLine = mEngine.Earnings.GrossUpLine Then Return  'don't waste any time already assigned
        Dim LineNum As Integer  'total lines of pay assigned
        ' The previously marked screen line loses its flag before a new one is chosen, so at most
        ' one line shows the gross-up marker.
        If mGrossUpLine <> -1 Then
            'This means that the last line used for gross up moved down (out of non-accesible line
            '... since last time here)
            gEarnLines(mGrossUpLine).GrossUpLine = False
            mGrossUpLine = -1
        End If
        ' When the engine has no gross-up line, nothing is shown and mGrossUpLine stays -1.
        If mEngine.Earnings.GrossUpLine = -1 Then Return    'leave early - no gross up line
        '   define the Gross Up line 
        '*******************************************************
        Dim VisibleLines As Double
        Dim Counter As Integer = 0
        Dim Ht As Double
        ' Each pass tries one rule, in order. Pass 0 looks for a line already bound to the
        ' gross-up earning line. Pass 1 takes the first unbound line. Pass 2 takes a line with
        ' empty description and empty or $0.00 gross. Pass 3 ignores the description. Pass 4 warns
        ' and gives up. LineNum counts screen lines up to the match.
        Do
            LineNum = 0
            Select Case Counter
                Case 0
                    With mEngine.Earnings
                        For Each TheLine As pbEarnLine In gEarnLines
                            ' Is compares object identity, so only a screen line bound to the same
                            ' earning object counts as a match.
                            If TheLine.Earnline Is .EarningLines(.GrossUpLine) Then
                                ' The description comes from the GrossUpLineDesc setting, which
                                ' VisitedSetCompany writes.
                                TheLine.DescTextBox.Text = My.MySettings.Default.GrossUpLineDesc
                                mGrossUpLine = LineNum
                                ' mGrossUpLineList records each assignment. Nothing in these
                                ' handlers removes entries from it.
                                mGrossUpLineList.Add(LineNum)
                                TheLine.GrossUpLine = True
                                Exit For
                            Else
                                LineNum += 1
                            End If
                        Next
                    End With
                Case 1
                    With mEngine.Earnings
                        For Each TheLine As pbEarnLine In gEarnLines
                            If TheLine.Earnline Is Nothing Then
                                TheLine.DescTextBox.Text = My.MySettings.Default.GrossUpLineDesc
                                mGrossUpLine = LineNum
                                mGrossUpLineList.Add(LineNum)
                                TheLine.Earnline = .EarningLines(.GrossUpLine)
                                TheLine.GrossUpLine = True
                                Exit For
                            Else
                                LineNum += 1
                            End If
                        Next
                    End With
                Case 2
                    With mEngine.Earnings
                        For Each TheLine As pbEarnLine In gEarnLines
                            If TheLine.DescTextBox.Text = "" AndAlso _
                             (TheLine.GrossTextBox.Text = "$0.00" OrElse _
                              TheLine.GrossTextBox.Text = "") Then
                                With mEngine.Earnings
                                    ' A blank candidate that is still bound is not reused.
                                    ' Instead, the engine's gross-up earning line (TL) is removed,
                                    ' the candidate unbound, gross-up cleared, net pay locked, and
                                    ' the engine recalculated before returning.
                                    If TheLine.Earnline IsNot Nothing Then
                                        Dim TL As IEarningsLine = .EarningLines(mEngine.Earnings.GrossUpLine)
                                        TheLine.Earnline = Nothing
                                        .RemoveLine(TL)
                                        .GrossUpLine = -1
                                        mEngine.NetPayLocked = True
                                        mEngine.Calculate()
                                        Return
                                    Else
                                        TheLine.DescTextBox.Text = My.MySettings.Default.GrossUpLineDesc
                                        TheLine.Earnline = .EarningLines(.GrossUpLine)
                                        mGrossUpLine = LineNum
                                        mGrossUpLineList.Add(LineNum)
                                        TheLine.GrossUpLine = True
                                        Exit For
                                    End If
                                End With
                            Else
                                LineNum += 1
                            End If
                        Next
                    End With
                Case 3
                    With mEngine.Earnings
                        For Each TheLine As pbEarnLine In gEarnLines
                            ' Pass 3 applies the same rule as pass 2, but accepts any description
                            ' as long as gross is empty or $0.00.
                            If TheLine.GrossTextBox.Text = "$0.00" OrElse _
                             TheLine.GrossTextBox.Text = "" Then
                                If TheLine.Earnline IsNot Nothing Then
                                    Dim TL As IEarningsLine = mEngine.Earnings.EarningLines(mEngine.Earnings.GrossUpLine)
                                    TheLine.Earnline = Nothing
                                    mEngine.Earnings.RemoveLine(TL)
                                    mEngine.Earnings.GrossUpLine = -1
                                    mEngine.NetPayLocked = True
                                    mEngine.Calculate()
                                    Return
                                Else
                                    TheLine.DescTextBox.Text = My.MySettings.Default.GrossUpLineDesc
                                    TheLine.Earnline = .EarningLines(.GrossUpLine)
                                    mGrossUpLine = LineNum
                                    mGrossUpLineList.Add(LineNum)
                                    TheLine.GrossUpLine = True
                                    Exit For
                                End If
                            Else
                                LineNum += 1
                            End If
                        Next
                    End With
                Case 4
                    'Ask the user to open a line in pay
                    '.... so we can define the gross up line
                    GiveWarn(pbWarn.pbNoGrossUpLineAvailable)
                    mEngine.NetPayLocked = False
                    Return
            End Select
            Counter += 1
            If mGrossUpLine <> -1 Then
                'Ensure Gross Up Line is visible
                'NOTE: This is a difficult concept to comprehend and appreciate!
                Ht = pbGlobal.gEarnLines(0).Height
                VisibleLines = EarningsPanel.Height / Ht
                Dim LastVisibleLineNum As Integer = CInt(VisibleLines) - 1
                With EarningsPanel.VerticalScroll
                    Dim cnt As Integer = .Maximum - .Minimum
                    cnt \= 20
                    cnt *= (mGrossUpLine - LastVisibleLineNum)
                    cnt = Math.Max(cnt, .Minimum)
                    cnt = Math.Min(cnt, .Maximum)
                    .Value = cnt
                End With
            End If
        Loop Until mGrossUpLine <> -1
    End Sub
    ''' <summary>
    ''' Clears the screen marker when net pay is unlocked. The engine's gross-up line is not changed
    ''' here.
    ''' </summary>
    Private Sub OnNetPayUnlocked(ByVal TheLine As Integer)
        If mGrossUpLine = -1 Then Return
        gEarnLines(mGrossUpLine).GrossUpLine = False
        mGrossUpLine = -1
    End Sub
    ''' <summary>
    ''' When a lockable result control gains focus, the toolbar button and menu item offer Lock or
    ''' Un-Lock to match its current state. The control is remembered in mLockableControl until it
    ''' loses focus.
    ''' </summary>
    Private Sub OnLockableControlEntered(ByVal ctl As pbRWResults)
        If ctl.Locked = True Then
            LockToolStripButton.Text = "Un-Lock"
            FreezeToolStripMenuItem.Text = "Un-Freeze"
        Else
            LockToolStripButton.Text = "Lock"
            FreezeToolStripMenuItem.Text = "Freeze"
        End If
        LockToolStripButton.Enabled = True
        FreezeToolStripMenuItem.Enabled = True
        mLockableControl = ctl
    End Sub
    ''' <summary>
    ''' On leave, both commands are disabled and the remembered control is dropped, so no lock
    ''' action can target a control that has lost focus.
    ''' </summary>
    Private Sub OnLockableControlLeft(ByVal ctl As pbRWResults)
        LockToolStripButton.Text = ""
        LockToolStripButton.Enabled = False
        FreezeToolStripMenuItem.Enabled = False
        mLockableControl = Nothing
    End Sub
    ''' <summary>
    ''' The results viewer is modal, so it can be disposed as soon as ShowDialog returns.
    ''' </summary>
    Private Sub OnDisplayResults(ByVal TheResults As String())
        Dim R As New TaxTableViewer(TheResults)
        R.ShowDialog()
        R.Dispose()
    End Sub
    ''' <summary>
    ''' The tax table viewer is modeless and stays open after Show returns, so it is not disposed
    ''' here.
    ''' </summary>
    Private Sub OnDisplayTaxTable(ByVal TheTaxTable As String())
        Dim T As New TaxTableViewer(TheTaxTable)
        T.Show()
    End Sub
    ''' <summary>
    ''' Each handler has two overloads, one with no arguments and one with (sender, EventArgs), so
    ''' events of either delegate shape can bind. CvtArrows is cleared while a control needs the
    ''' arrow keys and restored by ResetCvtArrows afterwards.
    ''' </summary>
    Private Sub OnArrowKeysNeeded()
        CvtArrows = False
    End Sub
    Private Sub OnArrowKeysNeeded(sender As Object, e As EventArgs)
        CvtArrows = False
    End Sub
    Private Sub OnArrowKeysNotNeeded()
        ResetCvtArrows()
    End Sub
    Private Sub OnArrowKeysNotNeeded(sender As Object, e As EventArgs)
        ResetCvtArrows()
    End Sub
    ''' <summary>
    ''' Runs when the federal AEIC picklist changes. Code "N" hides the federal AEIC result and
    ''' disables and resets the state AEIC control. Any other code shows the result and enables the
    ''' control. mStateAEICControl is Nothing until a state tax has been set up, hence the checks.
    ''' </summary>
    Private Sub OnFedAEICChange(ByVal Sender As Object, ByVal value As Object)
        'Fed aeic value is 'N', 'S' or 'M'
        'If it is 'N' then there is no federal aeic and
        '... the State aeic option is not displayed
        Dim V As String = DirectCast(value, ICodeDescPair).Code
        If V = "N" Then    'AEIC = None
            FedAEICPbRWResults.Visible = False
            If mStateAEICControl IsNot Nothing Then
                mStateAEICControl.Enabled = False
                mStateAEICControl.Reset()
            End If
        Else
            FedAEICPbRWResults.Visible = True
            If mStateAEICControl IsNot Nothing Then mStateAEICControl.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' The state AEIC control can be a yes/no control that passes the string "Yes", or a picklist
    ''' whose codes "N" and "0" mean none. A sender of any other type leaves the state AEIC result's
    ''' visibility unchanged.
    ''' </summary>
    Private Sub OnStateAEICChange(ByVal Sender As Object, ByVal value As Object)
        If TypeOf Sender Is pbYesNo Then
            Dim V As String = DirectCast(value, String)
            If V = "Yes" Then
                StAEICPbRWResults.Visible = True
            Else
                StAEICPbRWResults.Visible = False
            End If
        ElseIf TypeOf Sender Is pbPickListSelector Then
            Dim V As String = DirectCast(value, ICodeDescPair).Code
            If V = "N" OrElse V = "0" Then    'AEIC = None
                StAEICPbRWResults.Visible = False
            Else
                StAEICPbRWResults.Visible = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Only dialog pages the user visited return non-Nothing and are applied, in this order:
    ''' screen, company, rounding, reset, output. The engine's Loading flag is held True while they
    ''' are applied, then cleared before one final Calculate. The dialog is disposed whatever result
    ''' it returns.
    ''' </summary>
    Private Sub SettingsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SettingsToolStripMenuItem.Click
        Dim S As New SettingsDialog
        If S.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            mEngine.Loading = True
            If S.SetScreen IsNot Nothing Then VisitedSetScreen(S.SetScreen)
            If S.SetCompany IsNot Nothing Then VisitedSetCompany(S.SetCompany)
            If S.SetRounding IsNot Nothing Then VisitedSetRounding(S.SetRounding)
            If S.SetReset IsNot Nothing Then VisitedSetReset(S.SetReset)
            If S.SetOutput IsNot Nothing Then VisitedOutput(S.SetOutput)
            mEngine.Loading = False
            mEngine.Calculate()
        End If
        S.Dispose()
    End Sub
    Private Sub VisitedSetScreen(ByVal ScreenSetting As pbSetScreen)
        Dim FntSize As Integer = CInt(ScreenSetting.FontNumericUpDown.Value)
        ' The font-size spinner starts at 6, so size 6 maps to index 0 of gRealFntSizes and size
        ' 10 to index 4.
        Dim NewSize As Single = gRealFntSizes(FntSize - 6)  'First font number in list is 6
        Dim NewStyle As FontStyle = FontStyle.Regular
        My.MySettings.Default.Apply401kLimits = ScreenSetting.ApplyLimitsCheckBox.Checked
        mEngine.Apply401kLimits = ScreenSetting.ApplyLimitsCheckBox.Checked
        ' The window stays hidden while fonts and panels are rebuilt, and is shown again at the
        ' end of this method.
        Me.Hide()
        If ScreenSetting.BoldRadioButton.Checked = True Then NewStyle = FontStyle.Bold
        If NewSize <> Me.Font.Size OrElse NewStyle <> Me.Font.Style Then
            'Font has changed
            Dim NewFont As Font
            ' When the choice matches the saved default font, that saved Font object is reused
            ' rather than a new one created.
            If NewSize = My.MySettings.Default.DeftFont.Size AndAlso _
               NewStyle = My.MySettings.Default.DeftFont.Style Then
                NewFont = My.MySettings.Default.DeftFont
            Else
                NewFont = New Font(Me.Font.FontFamily, NewSize, NewStyle)
            End If
            'Adjust Fed UI for new font
            FedFlowLayoutPanel.Controls.Clear()
            StateFlowLayoutPanel.Controls.Clear()
            ChangeFont(Me, NewFont)
            Dim OldFontSize As Single = My.MySettings.Default.CurFont.Size
            My.MySettings.Default.CurFont = NewFont
            gCurrentFont = NewFont
            ConfigureFedSetup()
            'NOTE: Calling ConfigureFedSetup will also call ConfigureStateAEIC
            '      because of the FedDepChanged event
            'Adjust State UI for new font
            Dim ITOInfo As ITaxObjInfo = DirectCast(StateComboBox.SelectedItem, ITaxObjInfo)
            ConfigureStateResults(ITOInfo)
            'Resize Window if necessary
            If NewFont.Size = OldFontSize Then
                Size = My.MySettings.Default.CurSize
            End If
        End If
        ' The spinner value is halved with integer division, so 6 and 7 both give 3 pre-tax lines.
        ' The lines are rebuilt only when the count changes.
        Dim PTLinesCount As Integer = CInt(ScreenSetting.PreTaxNumericUpDown.Value) \ 2
        If My.MySettings.Default.PreTaxLineCount <> PTLinesCount Then
            ConfigurePreTax(PTLinesCount)
            My.MySettings.Default.PreTaxLineCount = PTLinesCount
        End If
        ' Calculated deductions take their rates from the percentage boxes divided by 100, so 5
        ' becomes 0.05. Turning the feature off sets both rates to zero, and the group box is
        ' hidden.
        If ScreenSetting.AllowCalcedDedCheckBox.Checked Then
            CalcDedGroupBox.Visible = True
            mEngine.CalcDed1Rate = gCalcDedLines(0).RatePbNumTextBox.DoubleValue / 100
            mEngine.CalcDed2Rate = gCalcDedLines(1).RatePbNumTextBox.DoubleValue / 100
            My.MySettings.Default.UsingCalcDeductions = True
        Else
            CalcDedGroupBox.Visible = False
            mEngine.CalcDed1Rate = 0
            mEngine.CalcDed2Rate = 0
            My.MySettings.Default.UsingCalcDeductions = False
        End If
        Me.Show()
    End Sub
    ''' <summary>
    ''' Copies the company page into the shared payer record gPayer, and saves the gross-up
    ''' description used by OnGrossUpLineAssigned.
    ''' </summary>
    Private Sub VisitedSetCompany(ByVal CompanySettings As pbSetCompany)
        With CompanySettings
            My.MySettings.Default.GrossUpLineDesc = .GrossUpTextBox.Text
            gPayer.Name = .NameTextBox.Text
            gPayer.Addr1 = .Addr1TextBox.Text
            gPayer.Addr2 = .Addr2TextBox.Text
            gPayer.City = .CityTextBox.Text
            gPayer.State = .StateTextBox.Text
            gPayer.Zip = .ZipMaskedTextBox.Text
        End With
    End Sub
    ''' <summary>
    ''' Copies each checkbox on the reset page into its matching setting; the engine is not touched.
    ''' </summary>
    Private Sub VisitedSetReset(ByVal ResetSettings As pbSetReset)
        My.MySettings.Default.ResetOnPrint = ResetSettings.ResetOnPrintCheckBox.Checked
        My.MySettings.Default.EarnDescClear = ResetSettings.EarnDescCheckBox.Checked
        My.MySettings.Default.EarnHrsClear = ResetSettings.EarnHrsCheckBox.Checked
        My.MySettings.Default.EarnRateClear = ResetSettings.EarnRateCheckBox.Checked
        My.MySettings.Default.DedDescClear = ResetSettings.DedDescCheckBox.Checked
        My.MySettings.Default.DedAmtClear = ResetSettings.DedAmtCheckBox.Checked
        My.MySettings.Default.FedRestore = ResetSettings.FedCheckBox.Checked
        My.MySettings.Default.StateRestore = ResetSettings.StateCheckBox.Checked
    End Sub
    ''' <summary>
    ''' Saves the output mode, file mode and copy count, then relabels both earnings-statement menu
    ''' items to name the current target.
    ''' </summary>
    Private Sub VisitedOutput(ByVal OutputSetting As pbSetOutput)
        My.MySettings.Default.OutputMode = CInt(OutputSetting.OutPutMode)
        My.MySettings.Default.FileMode = CInt(OutputSetting.FileMode)
        My.MySettings.Default.CopyCount = CInt(OutputSetting.CopiesNumericUpDown.Value)
        Select Case OutputSetting.OutPutMode
            Case pbGlobal.OutputOptions.pbPrinterOnly
                EarningsStatementToolStripMenuItem.Text = "Earnings Statement"
                ' When switching to printer only, any open output file is closed, and mOutFileNum
                ' goes back to 0, which here means no file is open.
                If mOutFileNum <> 0 Then
                    FileClose(mOutFileNum)
                    mOutFileNum = 0
                End If
            Case pbGlobal.OutputOptions.pbFileOnly
                EarningsStatementToolStripMenuItem.Text = "File"
            Case pbGlobal.OutputOptions.pbBoth
                EarningsStatementToolStripMenuItem.Text = "Earnings Statement/File"
        End Select
        PrintEarningsStatementToolStripMenuItem.Text = EarningsStatementToolStripMenuItem.Text
    End Sub
    ''' <summary>
    ''' First turns rounding off for every valid state, then on for each checked one. RoundedStates
    ''' becomes a comma-terminated list such as "CA,NY,". The federal flag comes from the
    ''' gValidStates entry keyed "XX".
    ''' </summary>
    Private Sub VisitedSetRounding(ByVal RoundSettings As pbSetRounding)
        My.MySettings.Default.RoundedStates = ""
        For Each ITO As ITaxObjInfo In gValidStates.Values
            ITO.RoundingApplies = False
        Next
        If RoundSettings.StatesCheckedListBox.CheckedItems.Count > 0 Then
            'Turn on States Rounding
            For Each S As Object In RoundSettings.StatesCheckedListBox.CheckedItems
                Dim pair As pbSetRounding.Tuple = DirectCast(S, pbSetRounding.Tuple)
                My.MySettings.Default.RoundedStates &= pair.Abr & ","
                gValidStates(pair.Abr).RoundingApplies = True
            Next
        End If
        'Set Fed's Use Whole Dollar setting
        '... in mEngine.Constraints
        mEngine.FedUseWholeDollarRounding = gValidStates("XX").RoundingApplies
        'Set State's Use Whole Dollar setting
        '... in mEngine.Constraints
        If mEngine.StateTaxObj IsNot Nothing Then
            mEngine.StUseWholeDollarRounding = gValidStates(GetStAbr(mEngine.StateTaxObj.TaxObjId)).RoundingApplies
        End If
        ' Recalculates here, even though SettingsToolStripMenuItem_Click calls this while Loading
        ' is set and calls Calculate again afterwards.
        mEngine.Calculate()
    End Sub
End Class
