' Edits the per-earning tax and exclusion options for one line of the shared gEarnLines list. Init
' loads the line's earn-type row into checkboxes, radio buttons and checked lists. Each control
' handler then writes its change back to that row and, when the line has an engine earnings line,
' to that engine line before calling gEngine.Calculate. SetLabel then updates the Yes/No text on
' the line's OptLabel. TheIndex ties the form to one line: Prev and Next move it and re-run Init,
' and closing the form clears the line's IsSelected flag.
Imports altevia.PayBreezeII.UserDataClasses.UserDataSet

Partial Friend Class EarnOpt

    ''' <summary>
    ''' Position in gEarnLines of the line being edited. Init, SetLabel, FormClosing and the
    ''' Prev/Next buttons all index gEarnLines with it, so it has to stay within 0 to Count-1.
    ''' </summary>
    Private TheIndex As Integer
    ''' <summary>
    ''' Earn-type row for the current line; every handler stores its change here and SetLabel reads
    ''' it.
    ''' </summary>
    Private mCurrentDataRow As EarnTypesDataTableRow
    ''' <summary>
    ''' Engine-side view of the current line; it can be Nothing, and then the handlers update only
    ''' the row and mostly skip recalculation.
    ''' </summary>
    Private mCurrentEngineEarnLine As TaxEngine.pbInterfaces.IEarningsLine

    Friend Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ChangeFont(Me, gCurrentFont)
        SetUpStateCheckedListBox()

        TheIndex = 0
        Dim i As Integer
        Dim X As Integer = gEarnLines.Count - 1
        For i = 0 To X
            If gEarnLines.Item(i).HasFocus Then
                TheIndex = i
                Exit For
            End If
        Next
        Init(TheIndex)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Opens on the line at the given index; the index is not range-checked before Init uses it.
    ''' </summary>
    Friend Sub New(ByVal Index As Integer)

        ' This call is required by the designer.
        InitializeComponent()
        ChangeFont(Me, gCurrentFont)
        SetUpStateCheckedListBox()

        TheIndex = Index
        Init(Index)
        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Finds the line by reference identity. If EarnLine is not in gEarnLines, Init never runs and
    ''' TheIndex keeps its default of 0 while the controls stay unloaded.
    ''' </summary>
    Friend Sub New(ByVal EarnLine As pbEarnLine)

        ' This call is required by the designer.
        InitializeComponent()
        ChangeFont(Me, gCurrentFont)
        SetUpStateCheckedListBox()

        Dim i As Integer
        Dim X As Integer = gEarnLines.Count - 1
        For i = 0 To X
            If EarnLine Is gEarnLines.Item(i) Then
                TheIndex = i
                Init(i)
                Exit For
            End If
        Next

    End Sub
    ''' <summary>
    ''' Builds one unchecked state item per state employee tax, in the same order Init and
    ''' StateCheckedListBox_ItemCheck index them. The state group is disabled when there is no state
    ''' tax object, its TaxObjId is 0, or it has no employee taxes.
    ''' </summary>
    Private Sub SetUpStateCheckedListBox()
        Dim i As Integer = 0
        StateCheckedListBox.Items.Clear()
        If gEngine.StateTaxObj Is Nothing OrElse gEngine.StateTaxObj.TaxObjId = 0 Then
            StateGroupBox.Enabled = False
        Else

            If gEngine.StateTaxObj.EmployeeTaxes.Count = 0 Then
                StateGroupBox.Enabled = False
            Else
                ' The state flat-rate option is offered only when the state has withholding tax.
                StateFlatCheckBox.Enabled = gEngine.StHasWHTax
                For i = 0 To gEngine.StateTaxObj.EmployeeTaxes.Count - 1
                    StateCheckedListBox.Items.Add(gEngine.StateTaxObj.EmployeeTaxes(i).TaxDescription.LongName, False)
                Next
            End If
        End If
    End Sub
    Private Sub Init(ByVal Index As Integer)
        Dim LRef As pbEarnLine
        LRef = gEarnLines.Item(Index)
        With LRef
            ' A line without a row gets the one for its description. If no row is found, the
            ' dialog closes without loading.
            If LRef.CurrentDataRow Is Nothing Then
                LRef.CurrentDataRow = gEarnTypes.GetRow(.DescTextBox.Text)
                If LRef.CurrentDataRow Is Nothing Then
                    Me.Close()
                    Exit Sub
                End If
            End If
            DescLabel.Text = .DescTextBox.Text
            mCurrentDataRow = LRef.CurrentDataRow
            ' Marks the line as being edited; Prev, Next and FormClosing clear the flag again.
            LRef.IsSelected = True
            mCurrentEngineEarnLine = LRef.Earnline
        End With
        LRef = Nothing
        ' Setting each control below raises its change handler, which writes the same value back
        ' to the row and may call gEngine.Calculate. Loading stays True during that and is reset
        ' before one final Calculate.
        gEngine.Loading = True
        ' Scrolls the main window's earnings panel so the edited line is visible, which matters
        ' when Prev/Next step off-screen.
        My.Forms.PayBreeze.EarningsPanel.ScrollControlIntoView(gEarnLines.Item(Index))
        With mCurrentDataRow
            ' left hand panel - Earn options
            ImputedCheckBox.Checked = .IsImputed
            Ex401kCheckBox.Checked = .X401K
            Ex125CheckBox.Checked = .X125
            Ex401CatchupCheckBox.Checked = .X401KCatchUp
            ExHSACheckBox.Checked = .XHSA
            ExCalc1CheckBox.Checked = .XCalcDed1
            ExCalc2CheckBox.Checked = .XCalcDed2
            ' right hand panel - Tax options
            ' Federal Taxes
            ExFedCheckBox.Checked = .FedNonTaxable
            FedFlatCheckBox.Checked = .FedUseFlatRate
            ' Method codes 0 to 3 select the supplemental, bonus, top-bracket or other-rate
            ' button, and that button's handler fills the rate box. Any other stored value falls
            ' back to supplemental and is rewritten as 0 in the row.
            Select Case .FedFlatRateMethod
                Case 0
                    FedSupRadioButton.Checked = True
                Case 1
                    FedBonusRadioButton.Checked = True
                Case 2
                    FedHiBracketRadioButton.Checked = True
                Case 3
                    FedOtherFlatRadioButton.Checked = True
                Case Else
                    FedSupRadioButton.Checked = True
                    .FedFlatRateMethod = 0
            End Select
            ' Pushed explicitly because CheckedChanged fires only on a real change, so moving to a
            ' line with the same flag would not run the checkbox handler.
            If Not mCurrentEngineEarnLine Is Nothing Then
                mCurrentEngineEarnLine.UseFedFlatRate = FedFlatCheckBox.Checked
            End If
            ' Federal exlude
            FedCheckedListBox.SetItemChecked(0, .FedXWH)
            FedCheckedListBox.SetItemChecked(1, .FedXSocSec)
            FedCheckedListBox.SetItemChecked(2, .FedXMediCare)
            ' State Taxes
            If gEngine.StateTaxObj.EmployeeTaxes.Count = 0 Then
                gEngine.Loading = False
                gEngine.Calculate()
                ' In this single-line If, both statements after Then run only when the condition
                ' holds.
                If Not gEarnTypes.AllowTemporaryChanges Then ImputedPanel.Enabled = False : FedGroupBox.Enabled = False
                Exit Sub
            End If
            ' i is the first list index for the "other" state taxes, and tShift maps list
            ' positions to row fields. With withholding, item 0 is withholding, so i starts at 1
            ' with no shift. Without it, tShift 1 maps item 0 to StateXOther1.
            Dim i As Integer = 0
            Dim tShift As Integer = 0
            If gEngine.StHasWHTax Then
                StateCheckedListBox.SetItemChecked(0, .StateXWH)
                i = 1
            Else
                StateFlatCheckBox.Enabled = False
                tShift = 1
            End If
            ExStateCheckBox.Checked = .StateNonTaxable
            StateFlatCheckBox.Checked = .StateUseFlatRate
            Select Case .StateFlatRateMethod
                Case 0
                    StateSupRadioButton.Checked = True
                Case 1
                    StateBonusRadioButton.Checked = True
                Case 2
                    StateHiBracketRadioButton.Checked = True
                Case 3
                    StateOtherFlatRadioButton.Checked = True
                Case Else
                    StateSupRadioButton.Checked = True
                    .StateFlatRateMethod = 0
            End Select
            If Not mCurrentEngineEarnLine Is Nothing Then
                mCurrentEngineEarnLine.UseStateFlatRate = StateFlatCheckBox.Checked
            End If
            ' State exlude
            For i = i To gEngine.StateTaxObj.EmployeeTaxes.Count - 1
                Select Case i + tShift
                    Case 1
                        StateCheckedListBox.SetItemChecked(i, .StateXOther1)
                    Case 2
                        StateCheckedListBox.SetItemChecked(i, .StateXOther2)
                    Case 3
                        StateCheckedListBox.SetItemChecked(i, .StateXOther3)
                    Case 4
                        StateCheckedListBox.SetItemChecked(i, .StateXOther4)
                End Select
            Next
        End With
        ' One recalculation after all controls hold the row's values.
        gEngine.Loading = False
        gEngine.Calculate()
        ' When temporary changes are not allowed, the loaded options are shown but cannot be
        ' edited.
        If Not gEarnTypes.AllowTemporaryChanges Then
            ImputedPanel.Enabled = False
            FedGroupBox.Enabled = False
            StateGroupBox.Enabled = False
        End If
    End Sub

    Private Sub ImputedCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImputedCheckBox.CheckedChanged
        ' Stores the flag in the row first, so SetLabel sees the new value even when there is no
        ' engine line.
        mCurrentDataRow.IsImputed = ImputedCheckBox.Checked
        If Not mCurrentEngineEarnLine Is Nothing Then
            mCurrentEngineEarnLine.IsImputed = ImputedCheckBox.Checked
            gEngine.Calculate()
        End If
        Me.SetLabel()
    End Sub

    ''' <summary>
    ''' Each exclusion checkbox handler follows this pattern: store the flag in the row, then
    ''' Exclude or IncludeOne the matching pbExclude on the engine line, recalculate, and refresh
    ''' the label.
    ''' </summary>
    Private Sub Ex401kCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ex401kCheckBox.CheckedChanged
        mCurrentDataRow.X401K = Ex401kCheckBox.Checked
        If Not mCurrentEngineEarnLine Is Nothing Then
            If Ex401kCheckBox.Checked Then
                mCurrentEngineEarnLine.Exclude(TaxEngine.pbInterfaces.pbExclude.X401K)
            Else
                mCurrentEngineEarnLine.IncludeOne(TaxEngine.pbInterfaces.pbExclude.X401K)
            End If
            gEngine.Calculate()
        End If
        Me.SetLabel()
    End Sub

    Private Sub Ex401CatchupCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ex401CatchupCheckBox.CheckedChanged
        mCurrentDataRow.X401KCatchUp = Ex401CatchupCheckBox.Checked
        If Not mCurrentEngineEarnLine Is Nothing Then
            If Ex401CatchupCheckBox.Checked Then
                mCurrentEngineEarnLine.Exclude(TaxEngine.pbInterfaces.pbExclude.X401KCatchUp)
            Else
                mCurrentEngineEarnLine.IncludeOne(TaxEngine.pbInterfaces.pbExclude.X401KCatchUp)
            End If
            gEngine.Calculate()
        End If
        Me.SetLabel()
    End Sub

    Private Sub Ex125CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ex125CheckBox.CheckedChanged
        mCurrentDataRow.X125 = Ex125CheckBox.Checked
        If Not mCurrentEngineEarnLine Is Nothing Then
            If Ex125CheckBox.Checked Then
                mCurrentEngineEarnLine.Exclude(TaxEngine.pbInterfaces.pbExclude.X125)
            Else
                mCurrentEngineEarnLine.IncludeOne(TaxEngine.pbInterfaces.pbExclude.X125)
            End If
            gEngine.Calculate()
        End If
        Me.SetLabel()
    End Sub

    Private Sub ExHSACheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExHSACheckBox.CheckedChanged
        mCurrentDataRow.XHSA = ExHSACheckBox.Checked
        If Not mCurrentEngineEarnLine Is Nothing Then
            If ExHSACheckBox.Checked Then
                mCurrentEngineEarnLine.Exclude(TaxEngine.pbInterfaces.pbExclude.XHSA)
            Else
                mCurrentEngineEarnLine.IncludeOne(TaxEngine.pbInterfaces.pbExclude.XHSA)
            End If
            gEngine.Calculate()
        End If
        Me.SetLabel()
    End Sub

    Private Sub ExCalc1CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExCalc1CheckBox.CheckedChanged
        mCurrentDataRow.XCalcDed1 = ExCalc1CheckBox.Checked
        If Not mCurrentEngineEarnLine Is Nothing Then
            If ExCalc1CheckBox.Checked Then
                mCurrentEngineEarnLine.Exclude(TaxEngine.pbInterfaces.pbExclude.XCalcDed1)
            Else
                mCurrentEngineEarnLine.IncludeOne(TaxEngine.pbInterfaces.pbExclude.XCalcDed1)
            End If
            gEngine.Calculate()
        End If
        Me.SetLabel()
    End Sub

    Private Sub ExCalc2CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExCalc2CheckBox.CheckedChanged
        mCurrentDataRow.XCalcDed2 = ExCalc2CheckBox.Checked
        If Not mCurrentEngineEarnLine Is Nothing Then
            If ExCalc2CheckBox.Checked Then
                mCurrentEngineEarnLine.Exclude(TaxEngine.pbInterfaces.pbExclude.XCalcDed2)
            Else
                mCurrentEngineEarnLine.IncludeOne(TaxEngine.pbInterfaces.pbExclude.XCalcDed2)
            End If
            gEngine.Calculate()
        End If
        Me.SetLabel()
    End Sub

    ''' <summary>
    ''' Marking the earning federally non-taxable disables and clears the individual federal
    ''' exclusions. Each item that ClearChecks unchecks raises ItemCheck, so the matching row flags
    ''' and engine exclusions are cleared too.
    ''' </summary>
    Private Sub ExFedCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExFedCheckBox.CheckedChanged
        FedExPanel.Enabled = Not ExFedCheckBox.Checked
        If Not FedExPanel.Enabled Then
            ClearChecks(FedCheckedListBox)
        End If
        mCurrentDataRow.FedNonTaxable = ExFedCheckBox.Checked
        If Not mCurrentEngineEarnLine Is Nothing Then
            mCurrentEngineEarnLine.FedNonTaxable = ExFedCheckBox.Checked
            gEngine.Calculate()
        End If
        Me.SetLabel()
    End Sub

    ''' <summary>
    ''' When the option is turned on, the engine first gets the rate box value converted from
    ''' percent (22 becomes 0.22), so the next calculation uses the rate on screen.
    ''' </summary>
    Private Sub FedFlateCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FedFlatCheckBox.CheckedChanged
        FedFlatPanel.Enabled = FedFlatCheckBox.Checked
        mCurrentDataRow.FedUseFlatRate = FedFlatCheckBox.Checked
        If Not mCurrentEngineEarnLine Is Nothing Then
            If FedFlatCheckBox.Checked Then mCurrentEngineEarnLine.FedFlatRate = FedOtherRatePbNumTextBox.DoubleValue / 100
            mCurrentEngineEarnLine.UseFedFlatRate = FedFlatCheckBox.Checked
            gEngine.Calculate()
        End If
        Me.SetLabel()
    End Sub

    ''' <summary>
    ''' Rate-method handlers act only on the button becoming checked and ignore the event from the
    ''' button losing its check. The box shows a percent, so a DeftSupRate of 0.22 displays as 22.
    ''' </summary>
    Private Sub FedSupRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FedSupRadioButton.CheckedChanged
        If FedSupRadioButton.Checked Then
            mCurrentDataRow.FedFlatRateMethod = 0
            ' Setting Text raises the box's TextChanged handler. Because the box is disabled
            ' unless "other" is chosen, that handler updates only the engine and leaves the row's
            ' custom FedFlatRate alone.
            FedOtherRatePbNumTextBox.Text = (gEngine.FedTaxObj.DeftSupRate * 100).ToString
            If Not mCurrentEngineEarnLine Is Nothing Then
                mCurrentEngineEarnLine.FedFlatRate = gEngine.FedTaxObj.DeftSupRate
                gEngine.Calculate()
            End If
        End If
    End Sub

    Private Sub FedBonusRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FedBonusRadioButton.CheckedChanged
        If FedBonusRadioButton.Checked Then
            mCurrentDataRow.FedFlatRateMethod = 1
            FedOtherRatePbNumTextBox.Text = (gEngine.FedTaxObj.BonusRate * 100).ToString
            If Not mCurrentEngineEarnLine Is Nothing Then
                mCurrentEngineEarnLine.FedFlatRate = gEngine.FedTaxObj.BonusRate
                gEngine.Calculate()
            End If
        End If
    End Sub

    Private Sub FedHiBracketRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FedHiBracketRadioButton.CheckedChanged
        If FedHiBracketRadioButton.Checked Then
            mCurrentDataRow.FedFlatRateMethod = 2
            ' The top-bracket rate comes from the first federal employee tax's selected
            ' definition.
            FedOtherRatePbNumTextBox.Text = (gEngine.FedTaxObj.EmployeeTaxes(0).SelectedDefinition.TaxTables.RateForTopBracket * 100).ToString
            If Not mCurrentEngineEarnLine Is Nothing Then
                mCurrentEngineEarnLine.FedFlatRate = gEngine.FedTaxObj.EmployeeTaxes(0).SelectedDefinition.TaxTables.RateForTopBracket
                gEngine.Calculate()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The rate box can be edited only under "other", and it reloads the row's saved custom rate.
    ''' The engine update below also runs when this button loses its check, using whatever the box
    ''' holds at that moment.
    ''' </summary>
    Private Sub FedOtherFlatRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FedOtherFlatRadioButton.CheckedChanged
        FedOtherRatePbNumTextBox.Enabled = FedOtherFlatRadioButton.Checked
        If FedOtherFlatRadioButton.Checked Then
            mCurrentDataRow.FedFlatRateMethod = 3
            FedOtherRatePbNumTextBox.Text = (mCurrentDataRow.FedFlatRate * 100).ToString
            FedOtherRatePbNumTextBox.Focus()
        End If
        If Not mCurrentEngineEarnLine Is Nothing Then
            mCurrentEngineEarnLine.FedFlatRate = FedOtherRatePbNumTextBox.DoubleValue / 100
            gEngine.Calculate()
        End If
    End Sub

    ''' <summary>
    ''' The row's FedFlatRate is saved only while the box is enabled, so preset rates from the other
    ''' buttons never overwrite the stored custom rate. The engine always gets the rate on screen.
    ''' </summary>
    Private Sub FedOtherRatePbNumTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FedOtherRatePbNumTextBox.TextChanged
        If FedOtherRatePbNumTextBox.Enabled Then
            mCurrentDataRow.FedFlatRate = FedOtherRatePbNumTextBox.DoubleValue / 100
        End If
        If Not mCurrentEngineEarnLine Is Nothing Then
            mCurrentEngineEarnLine.FedFlatRate = FedOtherRatePbNumTextBox.DoubleValue / 100
            gEngine.Calculate()
        End If
    End Sub

    ''' <summary>
    ''' ItemCheck fires before the check state changes, so e.NewValue gives the new value.
    ''' Recalculation happens once after the Select.
    ''' </summary>
    Private Sub FedCheckedListBox_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles FedCheckedListBox.ItemCheck
        Select Case e.Index
            Case 0
                If e.NewValue = CheckState.Checked Then
                    mCurrentDataRow.FedXWH = True
                Else
                    mCurrentDataRow.FedXWH = False
                End If
                If Not mCurrentEngineEarnLine Is Nothing Then
                    If mCurrentDataRow.FedXWH Then
                        mCurrentEngineEarnLine.Exclude(TaxEngine.pbInterfaces.pbExclude.FedXWH)
                    Else
                        mCurrentEngineEarnLine.IncludeOne(TaxEngine.pbInterfaces.pbExclude.FedXWH)
                    End If
                End If
            Case 1
                If e.NewValue = CheckState.Checked Then
                    mCurrentDataRow.FedXSocSec = True
                Else
                    mCurrentDataRow.FedXSocSec = False
                End If
                If Not mCurrentEngineEarnLine Is Nothing Then
                    If mCurrentDataRow.FedXSocSec Then
                        mCurrentEngineEarnLine.Exclude(TaxEngine.pbInterfaces.pbExclude.FedXSocSec)
                    Else
                        mCurrentEngineEarnLine.IncludeOne(TaxEngine.pbInterfaces.pbExclude.FedXSocSec)
                    End If
                End If
            Case 2
                If e.NewValue = CheckState.Checked Then
                    mCurrentDataRow.FedXMediCare = True
                Else
                    mCurrentDataRow.FedXMediCare = False
                End If
                If Not mCurrentEngineEarnLine Is Nothing Then
                    If mCurrentDataRow.FedXMediCare Then
                        mCurrentEngineEarnLine.Exclude(TaxEngine.pbInterfaces.pbExclude.FedXMediCare)
                    Else
                        mCurrentEngineEarnLine.IncludeOne(TaxEngine.pbInterfaces.pbExclude.FedXMediCare)
                    End If
                End If
        End Select
        If Not mCurrentEngineEarnLine Is Nothing Then
            gEngine.Calculate()
        End If
        Me.SetLabel()
    End Sub

    ''' <summary>
    ''' State counterpart of ExFedCheckBox_CheckedChanged: non-taxable disables the exclusion panel,
    ''' and unchecking each item resets its row flag through ItemCheck.
    ''' </summary>
    Private Sub ExStateCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExStateCheckBox.CheckedChanged
        StateExPanel.Enabled = Not ExStateCheckBox.Checked
        If Not StateExPanel.Enabled Then
            ClearChecks(StateCheckedListBox)
        End If
        mCurrentDataRow.StateNonTaxable = ExStateCheckBox.Checked
        If Not mCurrentEngineEarnLine Is Nothing Then
            mCurrentEngineEarnLine.StateNonTaxable = ExStateCheckBox.Checked
            gEngine.Calculate()
        End If
        Me.SetLabel()
    End Sub

    ''' <summary>
    ''' When the option is turned on, the engine takes the rate box percent as a fraction before the
    ''' flag is set.
    ''' </summary>
    Private Sub StateFlatCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StateFlatCheckBox.CheckedChanged
        StateFlatPanel.Enabled = StateFlatCheckBox.Checked
        mCurrentDataRow.StateUseFlatRate = StateFlatCheckBox.Checked
        If Not mCurrentEngineEarnLine Is Nothing Then
            If StateFlatCheckBox.Checked Then mCurrentEngineEarnLine.StateFlatRate = StateOtherRatePbNumTextBox.DoubleValue / 100
            mCurrentEngineEarnLine.UseStateFlatRate = StateFlatCheckBox.Checked
            gEngine.Calculate()
        End If
        Me.SetLabel()
    End Sub

    ''' <summary>
    ''' Same pattern as the federal rate buttons, using the state tax object's rates.
    ''' </summary>
    Private Sub StateSupRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StateSupRadioButton.CheckedChanged
        If StateSupRadioButton.Checked Then
            mCurrentDataRow.StateFlatRateMethod = 0
            StateOtherRatePbNumTextBox.Text = (gEngine.StateTaxObj.DeftSupRate * 100).ToString
            If Not mCurrentEngineEarnLine Is Nothing Then
                mCurrentEngineEarnLine.StateFlatRate = gEngine.StateTaxObj.DeftSupRate
                gEngine.Calculate()
            End If
        End If
    End Sub

    Private Sub StateBonusRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StateBonusRadioButton.CheckedChanged
        If StateBonusRadioButton.Checked Then
            mCurrentDataRow.StateFlatRateMethod = 1
            StateOtherRatePbNumTextBox.Text = (gEngine.StateTaxObj.BonusRate * 100).ToString
            If Not mCurrentEngineEarnLine Is Nothing Then
                mCurrentEngineEarnLine.StateFlatRate = gEngine.StateTaxObj.BonusRate
                gEngine.Calculate()
            End If
        End If
    End Sub

    Private Sub StateHiBracketRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StateHiBracketRadioButton.CheckedChanged
        If StateHiBracketRadioButton.Checked Then
            mCurrentDataRow.StateFlatRateMethod = 2
            ' The top-bracket rate comes from the first state employee tax's selected definition.
            StateOtherRatePbNumTextBox.Text = (gEngine.StateTaxObj.EmployeeTaxes(0).SelectedDefinition.TaxTables.RateForTopBracket * 100).ToString
            If Not mCurrentEngineEarnLine Is Nothing Then
                mCurrentEngineEarnLine.StateFlatRate = gEngine.StateTaxObj.EmployeeTaxes(0).SelectedDefinition.TaxTables.RateForTopBracket
                gEngine.Calculate()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the federal version, this one does not move focus to the rate box.
    ''' </summary>
    Private Sub StateOtherFlatRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StateOtherFlatRadioButton.CheckedChanged
        StateOtherRatePbNumTextBox.Enabled = StateOtherFlatRadioButton.Checked
        If StateOtherFlatRadioButton.Checked Then
            mCurrentDataRow.StateFlatRateMethod = 3
            StateOtherRatePbNumTextBox.Text = (mCurrentDataRow.StateFlatRate * 100).ToString
        End If
        If Not mCurrentEngineEarnLine Is Nothing Then
            mCurrentEngineEarnLine.StateFlatRate = StateOtherRatePbNumTextBox.DoubleValue / 100
            gEngine.Calculate()
        End If
    End Sub

    ''' <summary>
    ''' Same saving rule as the federal box, but Calculate runs here even when there is no engine
    ''' line.
    ''' </summary>
    Private Sub StateOtherRatePbNumTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StateOtherRatePbNumTextBox.TextChanged
        If StateOtherRatePbNumTextBox.Enabled Then
            mCurrentDataRow.StateFlatRate = StateOtherRatePbNumTextBox.DoubleValue / 100
        End If
        If Not mCurrentEngineEarnLine Is Nothing Then
            mCurrentEngineEarnLine.StateFlatRate = StateOtherRatePbNumTextBox.DoubleValue / 100
        End If
        gEngine.Calculate()
    End Sub

    ''' <summary>
    ''' Maps the list position to a row field. Without state withholding the list starts at the
    ''' other taxes, so the index is shifted by one. For example, item 1 becomes case 2, which is
    ''' StateXOther2.
    ''' </summary>
    Private Sub StateCheckedListBox_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles StateCheckedListBox.ItemCheck
        Dim i As Integer = e.Index
        If Not gEngine.StHasWHTax Then
            i += 1
        End If
        Select Case i
            Case 0
                If e.NewValue = CheckState.Checked Then
                    mCurrentDataRow.StateXWH = True
                Else
                    mCurrentDataRow.StateXWH = False
                End If
                If Not mCurrentEngineEarnLine Is Nothing Then
                    If mCurrentDataRow.StateXWH Then
                        mCurrentEngineEarnLine.Exclude(TaxEngine.pbInterfaces.pbExclude.StateXWH)
                    Else
                        mCurrentEngineEarnLine.IncludeOne(TaxEngine.pbInterfaces.pbExclude.StateXWH)
                    End If
                End If
            Case 1
                If e.NewValue = CheckState.Checked Then
                    mCurrentDataRow.StateXOther1 = True
                Else
                    mCurrentDataRow.StateXOther1 = False
                End If
                If Not mCurrentEngineEarnLine Is Nothing Then
                    If mCurrentDataRow.StateXOther1 Then
                        mCurrentEngineEarnLine.Exclude(TaxEngine.pbInterfaces.pbExclude.StateXOther1)
                    Else
                        mCurrentEngineEarnLine.IncludeOne(TaxEngine.pbInterfaces.pbExclude.StateXOther1)
                    End If
                End If
            Case 2
                If e.NewValue = CheckState.Checked Then
                    mCurrentDataRow.StateXOther2 = True
                Else
                    mCurrentDataRow.StateXOther2 = False
                End If
                If Not mCurrentEngineEarnLine Is Nothing Then
                    If mCurrentDataRow.StateXOther2 Then
                        mCurrentEngineEarnLine.Exclude(TaxEngine.pbInterfaces.pbExclude.StateXOther2)
                    Else
                        mCurrentEngineEarnLine.IncludeOne(TaxEngine.pbInterfaces.pbExclude.StateXOther2)
                    End If
                End If
            Case 3
                If e.NewValue = CheckState.Checked Then
                    mCurrentDataRow.StateXOther3 = True
                Else
                    mCurrentDataRow.StateXOther3 = False
                End If
                If Not mCurrentEngineEarnLine Is Nothing Then
                    If mCurrentDataRow.StateXOther3 Then
                        mCurrentEngineEarnLine.Exclude(TaxEngine.pbInterfaces.pbExclude.StateXOther3)
                    Else
                        mCurrentEngineEarnLine.IncludeOne(TaxEngine.pbInterfaces.pbExclude.StateXOther3)
                    End If
                End If
            Case 4
                If e.NewValue = CheckState.Checked Then
                    mCurrentDataRow.StateXOther4 = True
                Else
                    mCurrentDataRow.StateXOther4 = False
                End If
                If Not mCurrentEngineEarnLine Is Nothing Then
                    If mCurrentDataRow.StateXOther4 Then
                        mCurrentEngineEarnLine.Exclude(TaxEngine.pbInterfaces.pbExclude.StateXOther4)
                    Else
                        mCurrentEngineEarnLine.IncludeOne(TaxEngine.pbInterfaces.pbExclude.StateXOther4)
                    End If
                End If
        End Select
        If Not mCurrentEngineEarnLine Is Nothing Then
            ' Recalculation is skipped while the list control itself is disabled.
            If StateCheckedListBox.Enabled Then
                gEngine.Calculate()
            End If
        End If
        Me.SetLabel()
    End Sub

    Private Sub EarnOpt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Releases the selection mark set by Init for whichever line is current when the form
        ' closes.
        gEarnLines.Item(TheIndex).IsSelected = False
    End Sub

    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        ' Recalculates once more so totals reflect the final options before the form goes away.
        gEngine.Calculate()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clamped at 0, so Prev on the first line simply reloads that line.
    ''' </summary>
    Private Sub PrevButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrevButton.Click
        gEarnLines.Item(TheIndex).IsSelected = False
        TheIndex -= 1
        If TheIndex < 0 Then
            TheIndex = 0
        End If
        Init(TheIndex)
    End Sub

    ''' <summary>
    ''' Clamped at the last index, so Next on the last line reloads that line.
    ''' </summary>
    Private Sub NextButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NextButton.Click
        gEarnLines.Item(TheIndex).IsSelected = False
        TheIndex += 1
        If TheIndex > gEarnLines.Count - 1 Then
            TheIndex = gEarnLines.Count - 1
        End If
        Init(TheIndex)
    End Sub

    ''' <summary>
    ''' Unchecks every item one by one. Each change raises the list's ItemCheck handler, which
    ''' updates the row and the engine line.
    ''' </summary>
    Private Sub ClearChecks(ByRef TheCheckedList As CheckedListBox)
        Dim i As Integer
        Dim tUpper As Integer = TheCheckedList.Items.Count - 1
        For i = 0 To tUpper
            TheCheckedList.SetItemChecked(i, False)
        Next
    End Sub

    ''' <summary>
    ''' Shows Yes or No on the edited line's option label, depending on what gEarnTypes.HasFlags
    ''' returns for the row; every handler that changes a flag calls it.
    ''' </summary>
    Private Sub SetLabel()
        If gEarnTypes.HasFlags(mCurrentDataRow) Then
            gEarnLines.Item(TheIndex).OptLabel.Text = "Yes"
        Else
            gEarnLines.Item(TheIndex).OptLabel.Text = "No"
        End If
    End Sub
End Class
