' Edits one earning type's tax and deduction exclusions through a single data row. The constructor
' first fills the state tax list from the engine's state taxes, then Init finds the row and copies
' each of its fields into the matching check box, radio button or list item. From then on each
' control's change handler writes its new value straight back into that row, so the row changes as
' the user clicks. The state list's item positions depend on whether the state has a withholding
' tax, and Init and the state ItemCheck handler must keep the same mapping. Option Compare Text
' makes string comparisons in this file case-insensitive.
Option Compare Text

Friend Class EarnMaint
    Inherits BaseWin
    ''' <summary>
    ''' The earning-type row being edited. Init sets it if it is still Nothing, and every change
    ''' handler writes into it, so a handler that fires before Init has set it has no row to write
    ''' to.
    ''' </summary>
    Private mCurrentDataRow As UserDataClasses.UserDataSet.EarnTypesDataTableRow
    Friend Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        pbGlobal.ChangeFont(Me, pbGlobal.gCurrentFont)
        ' The state list must be filled before Init runs, because Init checks its items by index
        ' and would have no items to check otherwise.
        SetUpStateCheckedListBox()
        Init()
    End Sub
    ' The option not to adjust taxable earnings for the state's other taxes.
    Private Sub SetUpStateCheckedListBox()
        Dim i As Integer = 0
        StateCheckedListBox.Items.Clear()
        ' Either exit leaves the list empty and the whole state group disabled. With no tax
        ' object, or one whose id is 0, there is nothing to list.
        If pbGlobal.gEngine.StateTaxObj Is Nothing OrElse pbGlobal.gEngine.StateTaxObj.TaxObjId = 0 Then
            'No State tax are properly set 
            StateGroupBox.Enabled = False
            Exit Sub
        End If
        If pbGlobal.gEngine.StateTaxObj.EmployeeTaxes.Count() = 0 Then
            'There are no state taxes
            StateGroupBox.Enabled = False
            Exit Sub
        End If
        ' The state flat-rate option can only be used when the state has a withholding tax.
        StateFlatCheckBox.Enabled = pbGlobal.gEngine.StHasWHTax
        StateFlatCheckBox.Enabled = pbGlobal.gEngine.StHasWHTax
        ' Adds one unchecked item per employee tax, in the engine's order. Init and
        ' StateCheckedListBox_ItemCheck map these positions to the row's StateXWH and StateXOther
        ' fields.
        For i = 0 To pbGlobal.gEngine.StateTaxObj.EmployeeTaxes.Count() - 1
            StateCheckedListBox.Items.Add(pbGlobal.gEngine.StateTaxObj.EmployeeTaxes(i).TaxDescription.LongName, False)
        Next
    End Sub
    Private Sub Init()
        If mCurrentDataRow Is Nothing Then
            ' Looks the row up by whatever text the label holds at this point. That text is then
            ' replaced with the row's own Description.
            mCurrentDataRow = pbGlobal.gEarnTypes.GetRow(DescLabel.Text)
        End If
        'Toggle Graphic Controls to match data.
        With mCurrentDataRow
            DescLabel.Text = .Description
            ' Earn types checks  bools 
            ImputedCheckBox.Checked = .IsImputed
            Ex401kCheckBox.Checked = .X401K
            Ex125CheckBox.Checked = .X125
            Ex401CatchupCheckBox.Checked = .X401KCatchUp
            ExHSACheckBox.Checked = .XHSA
            ExCalc1CheckBox.Checked = .XCalcDed1
            ExCalc2CheckBox.Checked = .XCalcDed2
            ' Add fed group to form ( can't declare radio buttons in arrays. )
            ExFedCheckBox.Checked = .FedNonTaxable
            FedFlatCheckBox.Checked = .FedUseFlatRate
            ' A stored method outside 0 to 3 falls back to the first button and is written back as
            ' 0. For example, 7 selects FedSupRadioButton and the row's FedFlatRateMethod becomes
            ' 0.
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

            ' Items 0, 1 and 2 are FedXWH, FedXSocSec and FedXMediCare.
            ' FedCheckedListBox_ItemCheck uses the same positions.
            FedCheckedListBox.SetItemChecked(0, .FedXWH)
            FedCheckedListBox.SetItemChecked(1, .FedXSocSec)
            FedCheckedListBox.SetItemChecked(2, .FedXMediCare)
            ' The state section is skipped when the state has no taxes; the Loading flag and
            ' Calculate after it still run.
            If pbGlobal.gEngine.StateTaxObj.EmployeeTaxes.Count() > 0 Then

                Dim j As Integer = 0
                ' With a withholding tax, item 0 is StateXWH and the other taxes start at item 1
                ' (j = 1). Without one, every item is an other tax, starting at item 0.
                If pbGlobal.gEngine.StHasWHTax Then
                    StateCheckedListBox.SetItemChecked(0, .StateXWH)
                    j = 1
                Else
                    StateFlatCheckBox.Enabled = False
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
                ' The expression i + 1 - j gives each item its other-tax number, counting from 1.
                ' With withholding (j = 1), item 1 gives 1 and item 2 gives 2. Without it (j = 0),
                ' item 0 gives 1. Items whose number passes 4 get no case and stay unchecked.
                For i As Integer = j To pbGlobal.gEngine.StateTaxObj.EmployeeTaxes.Count() - 1
                    ' without a withholding item the first item is other tax 1
                    Select Case i + 1 - j
                        ' Case 0 can't arise here because i starts at j, so the expression is at
                        ' least 1.
                        Case 0, 1
                            StateCheckedListBox.SetItemChecked(i, .StateXOther1)
                        Case 2
                            StateCheckedListBox.SetItemChecked(i, .StateXOther2)
                        Case 3
                            StateCheckedListBox.SetItemChecked(i, .StateXOther3)
                        Case 4
                            StateCheckedListBox.SetItemChecked(i, .StateXOther4)
                    End Select
                Next
            End If
        End With
        ' engine was ran based on unmodified defaults above when this window was invoked
        ' Accurate Defaults are now present so Calculate is run to correctly sync the Tax Cls in Engine with Earning Types obj
        pbGlobal.gEngine.Loading = False
        pbGlobal.gEngine.Calculate()
    End Sub
    ''' <summary>
    ''' Setting a control in Init also fires its handler, which writes the same value back to the
    ''' row, so loading leaves the row unchanged.
    ''' </summary>
    Private Sub ImputedCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImputedCheckBox.CheckedChanged
        mCurrentDataRow.IsImputed = ImputedCheckBox.Checked
    End Sub
    Private Sub Ex401kCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ex401kCheckBox.CheckedChanged
        mCurrentDataRow.X401K = Ex401kCheckBox.Checked
    End Sub
    Private Sub Ex401CatchupCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ex401CatchupCheckBox.CheckedChanged
        mCurrentDataRow.X401KCatchUp = Ex401CatchupCheckBox.Checked
    End Sub
    Private Sub Ex125CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ex125CheckBox.CheckedChanged
        mCurrentDataRow.X125 = Ex125CheckBox.Checked
    End Sub
    Private Sub ExHSACheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExHSACheckBox.CheckedChanged
        mCurrentDataRow.XHSA = ExHSACheckBox.Checked
    End Sub
    Private Sub ExCalc1CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExCalc1CheckBox.CheckedChanged
        mCurrentDataRow.XCalcDed1 = ExCalc1CheckBox.Checked
    End Sub
    Private Sub ExCalc2CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExCalc2CheckBox.CheckedChanged
        mCurrentDataRow.XCalcDed2 = ExCalc2CheckBox.Checked
    End Sub
    Private Sub ExFedCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExFedCheckBox.CheckedChanged
        ' Marking the earning as federally non-taxable disables the per-tax exclusions, but leaves
        ' their stored values as they were.
        FedExPanel.Enabled = Not ExFedCheckBox.Checked
        mCurrentDataRow.FedNonTaxable = ExFedCheckBox.Checked
    End Sub

    ''' <summary>
    ''' The panel of flat-rate methods can only be used while the flat-rate box is checked.
    ''' </summary>
    Private Sub FedFlateCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FedFlatCheckBox.CheckedChanged
        FedFlatPanel.Enabled = FedFlatCheckBox.Checked
        mCurrentDataRow.FedUseFlatRate = FedFlatCheckBox.Checked
    End Sub
    ''' <summary>
    ''' The Supplemental, Bonus and top-bracket choices only display their preset rate as a percent.
    ''' For example, a rate of 0.22 shows as 22. The rate box is disabled for these choices, so the
    ''' displayed value is not stored.
    ''' </summary>
    Private Sub FedSupRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FedSupRadioButton.CheckedChanged
        If FedSupRadioButton.Checked Then
            mCurrentDataRow.FedFlatRateMethod = 0
            ' update the percent text box
            FedOtherRatePbNumTextBox.Text = (pbGlobal.gEngine.FedTaxObj.DeftSupRate * 100).ToString()
        End If
    End Sub
    Private Sub FedBonusRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FedBonusRadioButton.CheckedChanged
        If FedBonusRadioButton.Checked Then
            mCurrentDataRow.FedFlatRateMethod = 1
            ' update the percent text box
            FedOtherRatePbNumTextBox.Text = (pbGlobal.gEngine.FedTaxObj.BonusRate * 100).ToString()
        End If
    End Sub
    Private Sub FedHiBracketRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FedHiBracketRadioButton.CheckedChanged
        If FedHiBracketRadioButton.Checked Then
            mCurrentDataRow.FedFlatRateMethod = 2
            ' update the percent text box
            FedOtherRatePbNumTextBox.Text = (pbGlobal.gEngine.FedTaxObj.EmployeeTaxes(0).SelectedDefinition.TaxTables.RateForTopBracket * 100).ToString()
        End If
    End Sub
    Private Sub FedOtherFlatRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FedOtherFlatRadioButton.CheckedChanged
        ' The rate box is enabled only while the Other choice is checked. Its TextChanged handler
        ' stores typed text only while the box is enabled, which keeps preset rates shown for the
        ' other choices out of FedFlatRate.
        FedOtherRatePbNumTextBox.Enabled = FedOtherFlatRadioButton.Checked
        If FedOtherFlatRadioButton.Checked Then
            mCurrentDataRow.FedFlatRateMethod = 3
            ' Shows the stored custom rate as a percent. Because the box is already enabled, this
            ' text also passes back through the TextChanged handler into FedFlatRate.
            FedOtherRatePbNumTextBox.Text = (mCurrentDataRow.FedFlatRate * 100).ToString()
            ' put focus on the rate box
            FedOtherRatePbNumTextBox.Focus()
        End If
    End Sub
    Private Sub FedOtherRatePbNumTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FedOtherRatePbNumTextBox.TextChanged
        If FedOtherRatePbNumTextBox.Enabled Then
            ' Converts the percent typed by the user back to a fraction. For example, entering 5.5
            ' stores 0.055.
            mCurrentDataRow.FedFlatRate = (FedOtherRatePbNumTextBox.DoubleValue / 100)
        End If
    End Sub
    Private Sub FedCheckedListBox_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles FedCheckedListBox.ItemCheck
        ' ItemCheck fires before the item's check state changes, so e.NewValue, not the list's
        ' current state, holds the value to store.
        Select Case e.Index
            Case 0
                If e.NewValue = CheckState.Checked Then
                    mCurrentDataRow.FedXWH = True
                Else
                    mCurrentDataRow.FedXWH = False
                End If
            Case 1
                If e.NewValue = CheckState.Checked Then
                    mCurrentDataRow.FedXSocSec = True
                Else
                    mCurrentDataRow.FedXSocSec = False
                End If
            Case 2
                If e.NewValue = CheckState.Checked Then
                    mCurrentDataRow.FedXMediCare = True
                Else
                    mCurrentDataRow.FedXMediCare = False
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Marking the earning as state non-taxable disables the per-tax state exclusions, and keeps
    ''' their stored values.
    ''' </summary>
    Private Sub ExStateCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExStateCheckBox.CheckedChanged
        StateExPanel.Enabled = Not ExStateCheckBox.Checked
        mCurrentDataRow.StateNonTaxable = ExStateCheckBox.Checked
    End Sub
    Private Sub StateFlatCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StateFlatCheckBox.CheckedChanged
        StateFlatPanel.Enabled = StateFlatCheckBox.Checked
        mCurrentDataRow.StateUseFlatRate = StateFlatCheckBox.Checked
    End Sub
    Private Sub StateSupRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StateSupRadioButton.CheckedChanged
        If StateSupRadioButton.Checked Then
            mCurrentDataRow.StateFlatRateMethod = 0
            ' update the percent text box
            StateOtherRatePbNumTextBox.Text = (pbGlobal.gEngine.StateTaxObj.DeftSupRate * 100).ToString()
        End If
    End Sub
    Private Sub StateBonusRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StateBonusRadioButton.CheckedChanged
        If StateBonusRadioButton.Checked Then
            mCurrentDataRow.StateFlatRateMethod = 1
            ' update the percent text box
            StateOtherRatePbNumTextBox.Text = (pbGlobal.gEngine.StateTaxObj.BonusRate * 100).ToString()
        End If
    End Sub
    Private Sub StateHiBracketRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StateHiBracketRadioButton.CheckedChanged
        If StateHiBracketRadioButton.Checked Then
            mCurrentDataRow.StateFlatRateMethod = 2
            ' update the percent text box
            StateOtherRatePbNumTextBox.Text = (pbGlobal.gEngine.StateTaxObj.EmployeeTaxes(0).SelectedDefinition.TaxTables.RateForTopBracket * 100).ToString()
        End If
    End Sub
    Private Sub StateOtherFlatRadioButton_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StateOtherFlatRadioButton.CheckedChanged
        ' As on the federal side, only the Other choice enables the rate box, and only an enabled
        ' box passes typed text into StateFlatRate.
        StateOtherRatePbNumTextBox.Enabled = StateOtherFlatRadioButton.Checked
        If StateOtherFlatRadioButton.Checked Then
            mCurrentDataRow.StateFlatRateMethod = 3
            StateOtherRatePbNumTextBox.Text = (mCurrentDataRow.StateFlatRate * 100).ToString()
        End If
    End Sub
    Private Sub StateOtherRatePbNumTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StateOtherRatePbNumTextBox.TextChanged
        If StateOtherRatePbNumTextBox.Enabled Then
            ' A typed percent is stored as a fraction. For example, 3 becomes 0.03.
            mCurrentDataRow.StateFlatRate = (StateOtherRatePbNumTextBox.DoubleValue / 100)
        End If
    End Sub
    Private Sub StateCheckedListBox_ItemCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles StateCheckedListBox.ItemCheck
        Dim i As Integer = e.Index
        ' Without a withholding tax the list has no withholding item, so each index moves up by
        ' one to reach the other-tax cases. Item 0 then maps to StateXOther1 instead of StateXWH,
        ' matching the layout Init used.
        If Not pbGlobal.gEngine.StHasWHTax Then
            ' need to shift the numbers up by one
            i += 1
        End If
        ' Any index that maps past 4 has no case, so its check state is not stored in the row.
        Select Case i
            Case 0
                If e.NewValue = CheckState.Checked Then
                    mCurrentDataRow.StateXWH = True
                Else
                    mCurrentDataRow.StateXWH = False
                End If
            Case 1
                If e.NewValue = CheckState.Checked Then
                    mCurrentDataRow.StateXOther1 = True
                Else
                    mCurrentDataRow.StateXOther1 = False
                End If
            Case 2
                If e.NewValue = CheckState.Checked Then
                    mCurrentDataRow.StateXOther2 = True
                Else
                    mCurrentDataRow.StateXOther2 = False
                End If
            Case 3
                If e.NewValue = CheckState.Checked Then
                    mCurrentDataRow.StateXOther3 = True
                Else
                    mCurrentDataRow.StateXOther3 = False
                End If
            Case 4
                If e.NewValue = CheckState.Checked Then
                    mCurrentDataRow.StateXOther4 = True
                Else
                    mCurrentDataRow.StateXOther4 = False
                End If
        End Select
    End Sub
    Private Sub EarnOpt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' Every change is already in the row when the form closes, because each handler writes its
    ''' value as the control changes.
    ''' </summary>
    Private Sub CloseButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseButton.Click
        Me.Close()
    End Sub

    Private Sub BindingNavigatorAddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorAddNewItem.Click

    End Sub

End Class
