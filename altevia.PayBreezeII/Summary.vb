' Builds a running payroll summary from the global tax engine and the on-screen earning and
' deduction lines. The constructor takes the first snapshot of federal and state employee taxes,
' nonzero pre-tax plans, nonzero earnings and nonzero deductions. Each later Accumulate call adds
' the current values of the same sources onto those rows and bumps Count, so a caller can divide
' totals by Count to get averages. Taxes are paired by list position, pre-tax plans by description
' and type, and earnings and deductions by a description key. Option Compare Text makes the string
' equality tests here case-insensitive, but the dictionary lookups keep the default case-sensitive
' key comparison.
Option Compare Text
Imports Microsoft.VisualBasic.Constants
Friend Class Summary

    ''' <summary>
    ''' One summary row for a tax or a deduction; deduction rows fill only Desc and Amt, leaving
    ''' Type and Rate at their defaults.
    ''' </summary>
    Friend Class Amts
        Public Desc As String
        Public Amt As Double
        Public Type As Altevia.TaxEngine.pbInterfaces.pbTaxType
        ''' <summary>
        ''' Percent value set only when the row is created; Accumulate never updates it.
        ''' </summary>
        Public Rate As Double
    End Class

    ''' <summary>
    ''' Pre-tax plan total; Accumulate tells rows apart by the pair of Desc and Type, not by Desc
    ''' alone.
    ''' </summary>
    Friend Class PreTaxAmts
        Public Desc As String
        Public Amt As Double
        Public Type As Altevia.TaxEngine.pbInterfaces.pbPreTaxType
    End Class

    ''' <summary>
    ''' Number of snapshots folded into the totals: 1 after construction, plus one for each
    ''' Accumulate call.
    ''' </summary>
    Private mCount As Integer = 0

    Private mFedAmts As New List(Of Amts)
    Private mStateAmts As New List(Of Amts)
    Private mPreTaxAmts As New List(Of PreTaxAmts)

    ''' <summary>
    ''' Keyed by the trimmed description or the "Earn Line n" fallback, so lines with the same text
    ''' merge into one row.
    ''' </summary>
    Private mEarnAmts As New Dictionary(Of String, EarnAmts)
    ''' <summary>
    ''' Returns a new list on each call, but its items are the same EarnAmts objects held here, so
    ''' changing an item changes the summary.
    ''' </summary>
    Public ReadOnly Property EarnList() As List(Of EarnAmts)
        Get
            Dim x As New List(Of EarnAmts)
            x.AddRange(mEarnAmts.Values)
            Return x
        End Get
    End Property

    ''' <summary>
    ''' Shared by calculated and plain deduction lines; the key is the untrimmed description text,
    ''' so "Dues" and "Dues " stay separate rows.
    ''' </summary>
    Private mDedAmts As New Dictionary(Of String, Amts)
    Public ReadOnly Property DedList() As List(Of Amts)
        Get
            Dim x As New List(Of Amts)
            x.AddRange(mDedAmts.Values)
            Return x
        End Get
    End Property

    ''' <summary>
    ''' Returns the internal list itself, so adding or removing rows here would upset the index
    ''' pairing that Accumulate relies on.
    ''' </summary>
    Public ReadOnly Property FedTaxes() As List(Of Amts)
        Get
            Return mFedAmts
        End Get
    End Property

    Public ReadOnly Property StateTaxes() As List(Of Amts)
        Get
            Return mStateAmts
        End Get
    End Property

    Public ReadOnly Property PreTaxList() As List(Of PreTaxAmts)
        Get
            Return mPreTaxAmts
        End Get
    End Property

    ''' <summary>
    ''' Reads the engine and screen state once, so pbGlobal.gEngine and the global line collections
    ''' must already be filled before construction.
    ''' </summary>
    Public Sub New()
        mCount = 1 'we add 1 for the average
        Dim i As Integer
        Dim Desc As String

        ' Every employee tax is kept, even one of zero, so row positions line up with the engine's
        ' list in Accumulate.
        For Each Tax As Altevia.TaxEngine.pbInterfaces.ITax In pbGlobal.gEngine.FedTaxObj.EmployeeTaxes
            'now add the amounts to the accumulated amounts
            Dim newAmt As New Amts
            newAmt.Desc = Tax.TaxDescription.LongName
            newAmt.Amt = Tax.Tax
            newAmt.Type = Tax.TaxDescription.TaxType
            ' For rate types 2 and 3 the rate comes from the last row of the first tax table;
            ' other types store 0.
            If (Tax.SelectedDefinition.TaxRateType = 2 OrElse Tax.SelectedDefinition.TaxRateType = 3) Then
                ' TaxRate times 100, so a last-row rate of 0.05 is stored as 5.
                newAmt.Rate = Tax.SelectedDefinition.TaxTables.Item(0).Item(Tax.SelectedDefinition.TaxTables.Item(0).Count - 1).TaxRate * 100
            Else
                newAmt.Rate = 0
            End If
            mFedAmts.Add(newAmt)
        Next Tax

        For Each Tax As Altevia.TaxEngine.pbInterfaces.ITax In pbGlobal.gEngine.StateTaxObj.EmployeeTaxes
            'now add the amounts to the accumulated amounts
            Dim newAmt As New Amts
            newAmt.Desc = Tax.TaxDescription.LongName
            newAmt.Amt = Tax.Tax
            newAmt.Type = Tax.TaxDescription.TaxType
            If (Tax.SelectedDefinition.TaxRateType = 2 OrElse Tax.SelectedDefinition.TaxRateType = 3) Then
                ' For this tax object the rate comes from the state picklist controls instead of
                ' the tax table; if the first picklist code is not "L", the rate stays at its
                ' default of 0.
                If (pbGlobal.gEngine.StateTaxObj.TaxObjId = 3) Then  'if its picklist based, then the rate needs to be adjusted here.
                    Dim tPickList As pbPickListSelector
                    Dim tS As String

                    ' Relies on the state panel holding picklists at positions 0 and 1 and, for
                    ' the "O" choice, an amount control at position 2; CType throws if a control
                    ' of another type sits there.
                    tPickList = CType(PayBreeze.StateFlowLayoutPanel.Controls.Item(0), pbPickListSelector)
                    tS = CType(tPickList.StatusComboBox.SelectedItem, Altevia.TaxEngine.pbInterfaces.ICodeDescPair).Code

                    ' Under Option Compare Text this also matches "l".
                    If tS = "L" Then
                        tPickList = CType(PayBreeze.StateFlowLayoutPanel.Controls.Item(1), pbPickListSelector)
                        tS = CType(tPickList.StatusComboBox.SelectedItem, Altevia.TaxEngine.pbInterfaces.ICodeDescPair).Code
                        If tS = "O" Then  'Other
                            Dim tCP As pbAmount = CType(PayBreeze.StateFlowLayoutPanel.Controls.Item(2), pbAmount)
                            newAmt.Rate = tCP.AmtPbNumTextBox.DoubleValue
                        Else
                            ' Val reads the leading number of the code, so a code of "3.5" gives
                            ' 3.5 and a code with no leading digits gives 0.
                            newAmt.Rate = Val(tS)
                        End If
                    End If
                Else
                    newAmt.Rate = Tax.SelectedDefinition.TaxTables.Item(0).Item(Tax.SelectedDefinition.TaxTables.Item(0).Count - 1).TaxRate * 100
                End If
            Else
                newAmt.Rate = 0
            End If
            mStateAmts.Add(newAmt)
        Next Tax

        ' Only plans with a nonzero amount are recorded, and nothing is merged here, so two such
        ' plans with the same description and type become two rows.
        For Each PreTax As Altevia.TaxEngine.pbInterfaces.IPreTaxPlan In pbGlobal.gEngine.PreTaxPlans
            If PreTax.Amount <> 0 Then
                Dim newAmt As New PreTaxAmts
                newAmt.Desc = PreTax.Description
                newAmt.Amt = PreTax.Amount
                newAmt.Type = PreTax.Type
                mPreTaxAmts.Add(newAmt)
            End If
        Next PreTax

        i = 0
        ' i counts every earning line, including skipped ones, so the fallback name reflects the
        ' line's 1-based position in gEarnLines.
        For Each myEarn As pbEarnLine In pbGlobal.gEarnLines
            i = i + 1
            If Not myEarn.Earnline Is Nothing Then
                If Not myEarn.Earnline.Amount = 0 Then
                    Desc = Trim(myEarn.DescTextBox.Text)


                    If Desc = "" Then Desc = ("Earn Line " & i.ToString)
                    ' Merging compares against the row's running totals, and the rate test wins
                    ' over the hours test. For example, with a stored rate of 20 and 10 hours, a
                    ' line at rate 20 with 5 hours gives 15 hours at rate 20. A line at rate 25
                    ' with 10 hours gives rate 45 at 10 hours.
                    If mEarnAmts.ContainsKey(Desc) Then 'First look in the dictionary based on description
                        Dim Currentvalues As EarnAmts = mEarnAmts(Desc)
                        If Currentvalues.Rate = myEarn.RatePbNumTextBox.DoubleValue Then  'If rates match add the hrs
                            Currentvalues.Hrs += myEarn.HoursPbNumTextBox.DoubleValue
                        ElseIf Currentvalues.Hrs = myEarn.HoursPbNumTextBox.DoubleValue Then 'if hours match add the rate
                            Currentvalues.Rate += myEarn.RatePbNumTextBox.DoubleValue
                        Else 'If neither hours or rate is equal add the hours and rate for an average
                            Currentvalues.Hrs += myEarn.HoursPbNumTextBox.DoubleValue
                            Currentvalues.Rate += myEarn.RatePbNumTextBox.DoubleValue
                        End If
                        Currentvalues.Amt += myEarn.Earnline.Amount 'Always add the amount
                    Else
                        Dim NewEarn As New EarnAmts
                        NewEarn.Desc = Desc
                        NewEarn.Amt = myEarn.Earnline.Amount
                        NewEarn.Hrs = myEarn.HoursPbNumTextBox.DoubleValue
                        NewEarn.Rate = myEarn.RatePbNumTextBox.DoubleValue
                        ' Imputed is taken only from the first line under a given description;
                        ' later merged lines do not change it.
                        NewEarn.Imputed = myEarn.Earnline.IsImputed
                        mEarnAmts.Add(NewEarn.Desc, NewEarn)
                    End If
                End If
            End If
        Next

        For Each CalcDed As pbCalcDed In pbGlobal.gCalcDedLines
            ' Zero amounts are skipped, so a deduction gets a row only once it has a nonzero
            ' value.
            If CalcDed.AmtPbNumTextBox.DoubleValue <> 0 Then
                'calculate the amount
                If mDedAmts.ContainsKey(CalcDed.DescTextBox.Text) Then
                    ' Amts is a class, so the With block changes the object stored in the
                    ' dictionary directly.
                    With mDedAmts(CalcDed.DescTextBox.Text)
                        .Amt += CalcDed.AmtPbNumTextBox.DoubleValue
                    End With
                Else
                    Dim NewDed As New Amts
                    NewDed.Desc = CalcDed.DescTextBox.Text
                    NewDed.Amt = CalcDed.AmtPbNumTextBox.DoubleValue

                    mDedAmts.Add(NewDed.Desc, NewDed)
                End If
            End If
        Next

        ' Plain deductions go into the same dictionary as calculated ones, so a plain line and a
        ' calculated line with the same description text share one row.
        For Each Ded As pbDed In pbGlobal.gDedLines
            If Ded.AmtPbNumTextBox.DoubleValue <> 0 Then
                'calculate the amount
                If mDedAmts.ContainsKey(Ded.DescTextBox.Text) Then
                    With mDedAmts(Ded.DescTextBox.Text)
                        .Amt += Ded.AmtPbNumTextBox.DoubleValue
                    End With
                Else
                    Dim NewDed As New Amts
                    NewDed.Desc = Ded.DescTextBox.Text
                    NewDed.Amt = Ded.AmtPbNumTextBox.DoubleValue

                    mDedAmts.Add(NewDed.Desc, NewDed)
                End If
            End If
        Next Ded

    End Sub

    ''' <summary>
    ''' Divisor for averages: after construction and n Accumulate calls this returns n + 1.
    ''' </summary>
    Public ReadOnly Property Count() As Integer
        Get
            Return mCount
        End Get
    End Property

    ''' <summary>
    ''' Adds the current engine and screen values to the running totals. It must run against the
    ''' same engine as the constructor, so the tax lists keep the order and length seen then.
    ''' </summary>
    Public Sub Accumulate()
        mCount += 1

        Dim i As Integer
        Dim Desc As String

        ' Pairs rows by index only. Taxes beyond the original count are ignored, and the engine
        ' list must have at least as many entries as mFedAmts.
        With pbGlobal.gEngine.FedTaxObj.EmployeeTaxes
            'now accumulate the amounts
            For i = 0 To mFedAmts.Count - 1
                'these are in their order of creation - so the indexes match
                mFedAmts(i).Amt += .Item(i).Tax
            Next i
        End With

        ' Uses the same index pairing for state taxes; rates saved by the constructor, including
        ' the picklist-based ones, are not re-read.
        With pbGlobal.gEngine.StateTaxObj.EmployeeTaxes
            'now accumulate the amounts
            For i = 0 To mStateAmts.Count - 1
                'these are in their order of creation - so the indexes match
                mStateAmts(i).Amt += .Item(i).Tax
            Next i
        End With

        Dim AddedPreTax As Boolean
        ' Unlike the constructor, each nonzero plan is added to the first existing row with the
        ' same description and type. It is appended as a new row only when no such row exists.
        With pbGlobal.gEngine.PreTaxPlans
            For i = 0 To .Count - 1
                If Not .Item(i).Amount = 0 Then
                    AddedPreTax = False
                    For j As Integer = 0 To mPreTaxAmts.Count - 1
                        ' The description test is case-insensitive under Option Compare Text,
                        ' while Type must match exactly.
                        If mPreTaxAmts(j).Desc = .Item(i).Description AndAlso mPreTaxAmts(j).Type = .Item(i).Type Then
                            mPreTaxAmts(j).Amt += .Item(i).Amount
                            AddedPreTax = True
                            Exit For
                        End If
                    Next
                    If Not AddedPreTax Then
                        Dim NewPreTax As New PreTaxAmts
                        NewPreTax.Desc = .Item(i).Description
                        NewPreTax.Amt = .Item(i).Amount
                        NewPreTax.Type = .Item(i).Type
                        mPreTaxAmts.Add(NewPreTax)
                    End If
                End If
            Next i
        End With

        i = 0
        ' Uses the same earnings merge as the constructor, so names, fallback numbering and the
        ' rate-then-hours rule stay identical across snapshots.
        For Each myEarn As pbEarnLine In pbGlobal.gEarnLines
            i = i + 1
            If Not myEarn.Earnline Is Nothing Then
                If Not myEarn.Earnline.Amount = 0 Then
                    Desc = Trim(myEarn.DescTextBox.Text)

                    If Desc = "" Then Desc = ("Earn Line " & i.ToString)
                    If mEarnAmts.ContainsKey(Desc) Then
                        Dim Currentvalues As EarnAmts = mEarnAmts(Desc)
                        If Currentvalues.Rate = myEarn.RatePbNumTextBox.DoubleValue Then  'If rates match add the hrs
                            Currentvalues.Hrs += myEarn.HoursPbNumTextBox.DoubleValue
                        ElseIf Currentvalues.Hrs = myEarn.HoursPbNumTextBox.DoubleValue Then 'if hours match add the rate
                            Currentvalues.Rate += myEarn.RatePbNumTextBox.DoubleValue
                        Else 'If neither hours or rate is equal add the hours and rate for an average
                            Currentvalues.Hrs += myEarn.HoursPbNumTextBox.DoubleValue
                            Currentvalues.Rate += myEarn.RatePbNumTextBox.DoubleValue
                        End If
                        Currentvalues.Amt += myEarn.Earnline.Amount 'Always add the amount
                    Else
                        Dim NewEarn As New EarnAmts
                        NewEarn.Desc = Desc
                        NewEarn.Amt = myEarn.Earnline.Amount
                        NewEarn.Rate = myEarn.RatePbNumTextBox.DoubleValue
                        NewEarn.Hrs = myEarn.HoursPbNumTextBox.DoubleValue
                        NewEarn.Imputed = myEarn.Earnline.IsImputed
                        mEarnAmts.Add(NewEarn.Desc, NewEarn)
                    End If
                End If
            End If
        Next

        ' Uses the same deduction merge as the constructor; a description first seen now starts a
        ' new row holding only this snapshot's amount.
        For Each CalcDed As pbCalcDed In pbGlobal.gCalcDedLines
            If CalcDed.AmtPbNumTextBox.DoubleValue <> 0 Then
                'calculate the amount
                If mDedAmts.ContainsKey(CalcDed.DescTextBox.Text) Then
                    With mDedAmts(CalcDed.DescTextBox.Text)
                        .Amt += CalcDed.AmtPbNumTextBox.DoubleValue
                    End With
                Else
                    Dim NewDed As New Amts
                    NewDed.Desc = CalcDed.DescTextBox.Text
                    NewDed.Amt = CalcDed.AmtPbNumTextBox.DoubleValue

                    mDedAmts.Add(NewDed.Desc, NewDed)
                End If
            End If
        Next

        For Each Ded As pbDed In pbGlobal.gDedLines
            If Ded.AmtPbNumTextBox.DoubleValue <> 0 Then
                'calculate the amount
                If mDedAmts.ContainsKey(Ded.DescTextBox.Text) Then
                    With mDedAmts(Ded.DescTextBox.Text)
                        .Amt += Ded.AmtPbNumTextBox.DoubleValue
                    End With
                Else
                    Dim NewDed As New Amts
                    NewDed.Desc = Ded.DescTextBox.Text
                    NewDed.Amt = Ded.AmtPbNumTextBox.DoubleValue

                    mDedAmts.Add(NewDed.Desc, NewDed)
                End If
            End If
        Next Ded

    End Sub

    ''' <summary>
    ''' One earnings row. Hrs and Rate hold running sums whose meaning depends on which merge branch
    ''' ran, while Amt is always the plain total.
    ''' </summary>
    Friend Class EarnAmts
        Public Desc As String
        Public Amt As Double
        Public Hrs As Double
        Public Rate As Double
        Public Imputed As Boolean
    End Class

End Class
