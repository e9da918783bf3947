Option Compare Text

Imports altevia.TaxEngine.pbInterfaces
Imports altevia.TaxEngine.Wrapper


''' <summary>
''' This cotrol is the parent class (base class) of ALL the 17 subclasses (sibling contol) that
''' have been desiged to replace the master control template 
''' <code>pbUIUserControlTemplate</code>
''' This class will be tightly couple to the <code>detailTaxControl</code> and will serve the packagw identifier <code>IPrompt</code>
''' as implemented in <see cref="pbPromptAbs"/> and because it is to be binded with a property of the tax object, it will implement the
''' <see cref="Altevia.TaxEngine.pbInterfaces.ITax"/> interface.
''' <list type="number">
'''   <item>The <code>Description()</code> method will be overridden by descendants.<see cref="Description"/></item>
'''   <item>The <code>Value()</code> method will be overridden by descendants.<see cref="Value"/></item>
'''   <item>The <code>SpecialCallBack</code> will used by the designer to communicate with the host (parent).The child may need to have access to the parent or the grandparent
'''     of the hosting <code>detailTaxControl</code></item>
''' </list>
''' </summary>
''' <remarks>
''' <para><code>userControls</code> inherit from the base-packaged identifier interface <code>IPrompt</code>
''' which is exposed via <see cref="Altevia.TaxEngine.Wrapper.TaxWrapper.GetCodeObjByHdrAndKey"/></para>
''' <para>When this userControl, called instance is INITIALIZED it checks the <see cref="Altevia.TaxEngine.pbInterfaces.ITaxObject"/>.<see cref="Altevia.TaxEngine.pbInterfaces.ITax"/>.IsRelavantPrompt method
''' which determines which prompt is relavant for the employee's situation or configuraion.  If it passes the test it will become visible and enabled </para>.
''' </remarks>
''' <example> To use the pbUIUserControlTemplate:
''' <code>this is a code sinppet
''' </code>
''' </example>
Public Class pbUIUserControl
    Inherits System.Windows.Forms.UserControl
    Protected mBinding As Binding
    Protected mProp As String

    'Test 001 Tax control must support succinct Tax Engine Object (mEngine)
    Protected mEngine As TaxWrapper

    Protected mPrompt As IPrompt
    Protected mTax As ITax
    ''' <summary>
    ''' AddDependentControl does not skip duplicates, so a control added twice is re-evaluated twice
    ''' on every cascade.
    ''' </summary>
    Protected mDependsOnMe As List(Of pbUIUserControl) = New List(Of pbUIUserControl)
    Protected mIDependOn As pbUIUserControl
    'Test 002 call back delegate
    Protected MyCallBack As SpecialCallB = Nothing

    Protected PromptString As String = ""
    Protected LinkString As String = ""
    Public MaxWidth As Integer = 0 'Set by Prompt() method of detailcontrol


    Public Event OnpbEnter(ByVal p As String, ByVal l As String, ByVal Priority As Integer)
    Public Event OnpbLeave()

    Property SpecialCallBack() As SpecialCallB
        Get
            Return MyCallBack
        End Get
        Set(ByVal value As SpecialCallB)
            MyCallBack = value
        End Set
    End Property

    Public Delegate Sub SpecialCallB(ByVal Sender As Object, ByVal Value As Object)

    ''' <summary>
    ''' This is used to display prompting inforamiton to the user,such as MSG# Or Code desription
    '''  so it is overridable to the prompting can be tailored effecintly for each subclass
    '''  Example:
    '''        Name: IDRadioButton
    '''        Desription: Allowances
    ''' </summary>
    ''' <returns>Es. 'Allowances'</returns>
    ''' <remarks></remarks>
    Public Overridable Function Description() As String
        Return mPrompt.Desc
    End Function

    ''' <summary>
    ''' Every concrete control (descendant or subclass) will ultimately have to have access 
    ''' to the Value() property of the TaxObject (and actually threw the controller. Because
    ''' during initialization, there is no need to cast one as the other from the Controller,
    ''' one extra method is not needed.  Instread the Table-Less dtd result is avaliable.
    ''' Because it is so much faster and avoid typeMisMatch erros, this class/subclass
    ''' can have direct access to the result because when 
    '''       1. it is initialilizaing.
    '''       2. either from a the controller to to the userform
    '''       3. from the userform to the Tax object BOTH work directlry or theough the mediam of the
    '''          control
    '''          the mediam will be the 
    ''' </remarks>
    Public Property TaxIndex() As Integer
        Get
            Return mTaxIndex
        End Get
        Set(ByVal value As Integer)
            mTaxIndex = value
        End Set
    End Property
    ''' <summary>
    ''' The getter and setter cast Me to the subclass implied by mPrompt.Type, so each prompt type
    ''' must be hosted by the matching subclass or the cast throws InvalidCastException. Prompt must
    ''' be set before this is read or written.
    ''' </summary>
    Public Overridable Property Value() As String
        Get
            'Must implement IPrompt Type
            Select Case mPrompt.Type
                Case pbPromptType.AllowanceSelectLine, pbPromptType.AllowanceBooleanLine, pbPromptType.AllowanceAmount
                    If mPrompt.SubType = pbPromptSubType.Currency Then
                        ' Currency values are shown with grouping and two decimals, for example
                        ' 1234.5 becomes "1,234.50".
                        Return Format(CType(Me, pbAmount).AmtPbNumTextBox.DoubleValue, "#,##0.00")
                    Else
                        Return CType(Me, pbAllowances).AllowNumericUpDown.Value.ToString
                    End If
                Case pbPromptType.Number
                    Return CType(Me, pbUpDown).AllowNumericUpDown.Value.ToString
                Case pbPromptType.CurrencyAmt, pbPromptType.CurrencyAmtYTD, pbPromptType.Goal
                    Return Format(CType(Me, pbAmount).AmtPbNumTextBox.DoubleValue, "#,##0.00")
                Case pbPromptType.Percent
                    ' Percent keeps up to five decimals, so 0.125 reads back as "0.125" and 7 as
                    ' "7.00".
                    Return Format(CType(Me, pbAmount).AmtPbNumTextBox.DoubleValue, "#,##0.00###")
                Case pbPromptType.YesNo
                    If CType(Me, pbYesNo).YesRadioButton.Checked Then
                        Return "Yes"
                    Else
                        Return "No"
                    End If
                Case pbPromptType.CodeDesc, pbPromptType.ExemptExcld
                    ' This returns the pair's Desc, not its Code, and needs an item to be
                    ' selected.
                    Return CType(CType(Me, pbPickListSelector).StatusComboBox.SelectedItem, Altevia.TaxEngine.pbInterfaces.ICodeDescPair).Desc
                Case pbPromptType.InDep
                    Return CType(Me, pbPickListSelector).StatusComboBox.GetItemText(CType(Me, pbPickListSelector).StatusComboBox.SelectedItem)
                Case Else
                    ' Prompt types not listed above read back as "?".
                    Return "?"
            End Select
        End Get
        Set(ByVal value As String)
            Select Case mPrompt.Type
                Case pbPromptType.AllowanceSelectLine, pbPromptType.AllowanceBooleanLine, pbPromptType.AllowanceAmount
                    If mPrompt.SubType = pbPromptSubType.Currency Then
                        CType(Me, pbAmount).AmtPbNumTextBox.Text = value

                    Else
                        ' Val reads only the leading number, so "3 allowances" gives 3 and
                        ' non-numeric text gives 0. A result outside the NumericUpDown's Minimum
                        ' to Maximum range throws ArgumentOutOfRangeException.
                        CType(Me, pbAllowances).AllowNumericUpDown.Value = CDec(Val(value))
                    End If
                Case pbPromptType.Number
                    CType(Me, pbUpDown).AllowNumericUpDown.Value = CDec(Val(value))
                Case pbPromptType.CurrencyAmt, pbPromptType.CurrencyAmtYTD, pbPromptType.Goal
                    CType(Me, pbAmount).AmtPbNumTextBox.Text = value
                Case pbPromptType.Percent
                    CType(Me, pbAmount).AmtPbNumTextBox.Text = value
                Case pbPromptType.YesNo
                    ' Under Option Compare Text this match ignores case, so "yes" also checks Yes.
                    ' Any other text checks No.
                    If value = "Yes" Then
                        CType(Me, pbYesNo).YesRadioButton.Checked = True
                    Else
                        CType(Me, pbYesNo).YesRadioButton.Checked = False
                    End If
                Case pbPromptType.CodeDesc, pbPromptType.ExemptExcld
                    With CType(Me, pbPickListSelector).StatusComboBox
                        ' FindString does a prefix match that ignores case. When nothing matches
                        ' it returns -1, which clears the selection.
                        .SelectedIndex = .FindString(value)
                    End With
                Case pbPromptType.InDep
                    With CType(Me, pbPickListSelector).StatusComboBox
                        .SelectedIndex = .FindString(value)
                    End With
            End Select
        End Set
    End Property

    Private mTaxIndex As Integer = 0
    ''' <summary>
    ''' Puts the control back to mPrompt.DeftValue. Prompt types not listed here, such as
    ''' CurrencyAmt and Number, are left as they are.
    ''' </summary>
    Public Overridable Sub Reset()
        Select Case mPrompt.Type
            Case pbPromptType.AllowanceSelectLine, pbPromptType.AllowanceBooleanLine, pbPromptType.AllowanceAmount
                If mPrompt.SubType = pbPromptSubType.Currency Then
                    CType(Me, pbAmount).AmtPbNumTextBox.Text = ""
                Else
                    CType(Me, pbAllowances).AllowNumericUpDown.Value = CDec(CType(Me, pbAllowances).AllowNumericUpDown.Minimum)
                End If
            Case pbPromptType.CurrencyAmtYTD, pbPromptType.Percent, pbPromptType.Goal
                Dim str As String = ""
                Select Case mPrompt.ValueType
                    Case pbPromptValueType.Currency
                        ' CDbl parses with the current culture.
                        Dim deft As Double = CDbl(mPrompt.DeftValue)  'Convert.ToDouble takes the worst case senario, so buli8tin types are probably best
                        If deft <> 0.0 Then
                            ' A nonzero default is shown in the culture's currency format, with
                            ' its symbol. Zero is shown as plain "0.00".
                            str = Format(deft, "C")
                        Else
                            str = "0.00"
                        End If
                    Case pbPromptValueType.DoublePrecision
                        Dim deft As Double = CDbl(mPrompt.DeftValue)
                        str = deft.ToString
                    Case pbPromptValueType.Integer
                        Dim deft As Integer = CInt(mPrompt.DeftValue)
                        str = deft.ToString
                    Case pbPromptValueType.Rate
                        Dim deft As Double = CDbl(mPrompt.DeftValue)  'Convert.ToDouble takes the worst case senario, so bulit-in types are probably best
                        If deft <> 0.0 Then
                            'deft is a percent
                            str = Format(deft * 100, "#0.00####")
                        Else
                            str = "0.00"
                        End If
                End Select
                CType(Me, pbAmount).AmtPbNumTextBox.Text = str
            Case pbPromptType.YesNo
                ' DirectCast needs DeftValue to be a boxed Boolean here. A string such as "True"
                ' throws.
                CType(Me, pbYesNo).YesRadioButton.Checked = DirectCast(mPrompt.DeftValue, Boolean)
            Case pbPromptType.CodeDesc, pbPromptType.ExemptExcld
                Dim comboBox As ComboBox = CType(Me, pbPickListSelector).StatusComboBox

                ' The loop does not stop at the first match, so the last item whose Code matches
                ' is selected. With no match, the current selection stays.
                For Each tmpItem As Object In comboBox.Items
                    If CType(tmpItem, ICodeDescPair).Code = DirectCast(mPrompt.DeftValue, String) Then
                        comboBox.SelectedItem = tmpItem
                    End If
                Next
            Case pbPromptType.InDep
                Dim comboBox As ComboBox = CType(Me, pbPickListSelector).StatusComboBox
                ' FindStringExact returns -1 when no item matches, and setting -1 clears the
                ' selection.
                Dim strtxt As Integer = comboBox.FindStringExact(DirectCast(mPrompt.DeftValue, String))
                comboBox.SelectedIndex = strtxt
        End Select
    End Sub

    Public Overridable ReadOnly Property DependsOnMe() As List(Of pbUIUserControl)
        Get
            Return mDependsOnMe
        End Get
    End Property


    ''' <summary>
    ''' If this control is loading a dependent prompt then ID radio button it dependent on
    ''' </summary>
    ''' <value>Typically the ID RadioButton</value>
    ''' <returns>Typically the IDRadioButton</returns>
    ''' remarks>This Must be preserved</remarks>
    Public Overridable Property IDependOn() As pbUIUserControl
        Get
            Return mIDependOn
        End Get
        Set(ByVal value As pbUIUserControl)
            mIDependOn = value
        End Set
    End Property

    Public Overridable Property Prompt() As IPrompt
        Get
            Return mPrompt
        End Get
        Set(ByVal value As IPrompt)
            mPrompt = value
        End Set
    End Property

    'AddDependentControl() method is called exclusively by the detailControl's LoadReadAheadPackage() method
    ' to insure the method SetVisiblity() can hide and un-hide any dependent control
    Public Overridable Sub AddDependentControl(ByVal TheControl As pbUIUserControl)
        ' The list is read by HideMe and UnhideMe, so a control added here is re-evaluated
        ' whenever this one changes visibility.
        mDependsOnMe.Add(TheControl)
    End Sub


    ''' <summary>
    ''' Sets this control's font and then walks every nested child recursively, so containers inside
    ''' containers also get the font.
    ''' </summary>
    Protected Overridable Sub ChangeFont(ByVal cont As System.Windows.Forms.Control.ControlCollection, ByVal fnt As Font)
        Me.Font = fnt
        'Whith all userControls the control collection is empty
        'Span all of the children desendent controls that can receive a font
        For Each ctro As Control In cont
            ctro.Font = fnt
            If ctro.HasChildren Then
                ChangeFont(ctro.Controls, fnt)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Visibility cascades through DependsOnMe by way of HideMe and UnhideMe. The dependency links
    ''' must not form a cycle, or this recursion never ends.
    ''' </summary>
    Public Overridable Sub SetVisibility()
        'Base class removes itself from the display immediately - for all but one subclass the change is instantaneous
        'Subclasses may elect to be phased out by bluring inward
        'hiding from inside to outside with
        'it then can be replaced with more appropriate control or deleted from appearence
        'Note: if inward direction is chosen the, for phased down, the internal controls
        'When this control becomes invisible it should setvisibility of all of its dependents

        If IDependOn IsNot Nothing Then
            ' Visible reads False while any ancestor container is hidden. Before the form is
            ' shown, every dependent prompt therefore hides itself.
            If Not IDependOn.Visible Then
                HideMe()
                Return
            End If
        End If
        ' A PromptWhen value not listed here leaves Visible unchanged and does not cascade to
        ' dependents.
        Select Case mPrompt.PromptWhen
            Case pbPromptWhen.Always
                UnhideMe()
            Case pbPromptWhen.Never
                HideMe()
            Case pbPromptWhen.If_Equals

                Dim i As Integer = 0
                ' The answer checked is the value held at the index of the prompt this one depends
                ' on. Values compare as strings under Option Compare Text, so case is ignored.
                i = mPrompt.DependentsOnPrompt.MyIndex
                For Each tmp1 As Object In mPrompt.DependentsOnValuesArray

                    'Compare as strings
                    If tmp1.ToString = mTax.PromptValues(i).ToString Then
                        UnhideMe()
                        Return
                    End If
                Next
                HideMe()
            Case pbPromptWhen.If_Not_Equal

                Dim i As Integer = 0
                i = mPrompt.DependentsOnPrompt.MyIndex
                For Each tmp1 As Object In mPrompt.DependentsOnValuesArray
                    'Negative compare on strings
                    If tmp1.ToString = mTax.PromptValues(i).ToString Then
                        HideMe()
                        Return
                    End If
                Next
                UnhideMe()

        End Select
    End Sub

    ''' <summary>
    ''' Please note that calls to SetVisiblity() are already built into each subclass control that needs
    ''' to be alterered.  Thest calls insure that all subclasse controls to hide themselves and alternate 
    ''' subclass can be shown to replace them.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub HideMe()
        ' Visible is set before the cascade so that dependents reading IDependOn.Visible see the
        ' new state.
        Me.Visible = False
        'Set visiblity of all depentents
        For Each tmp As pbUIUserControl In DependsOnMe
            tmp.SetVisibility()
        Next

    End Sub
    Private Sub UnhideMe()
        ' As in HideMe, the state is set before dependents are re-evaluated.
        Me.Visible = True
        'Set visiblity of all depentents
        For Each tmp As pbUIUserControl In DependsOnMe
            tmp.SetVisibility()
        Next
    End Sub

    Private Sub pbUIUserControl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyClass.Enter
        Dim TaxTypeName As String = ""
        Dim tax As ITaxObject = Nothing
        Dim priority As Integer = 0
        ' The tax object is chosen by the parent container's Name, so the control must sit
        ' directly in one of these two panels. Under any other parent, no event is raised. A null
        ' Parent throws.
        If Me.Parent.Name = "FedFlowLayoutPanel" Then
            tax = mEngine.FedTaxObj
            TaxTypeName = "Federal"
            LinkString = mEngine.FedW4Name & ":" & mEngine.FedW4Link
        ElseIf Me.Parent.Name = "StateFlowLayoutPanel" Then
            tax = mEngine.StateTaxObj
            TaxTypeName = pbGlobal.gEngine.StateTaxObj.TaxObjName
            LinkString = mEngine.StateW4Name & ":" & mEngine.StateW4Link
        End If
        ' Returning here raises no OnpbEnter, so whatever help text was shown before stays on
        ' screen.
        If tax Is Nothing Then Return


        With mPrompt
            ' A non-empty Tip takes precedence over all the generated text below.
            If .Tip IsNot Nothing AndAlso .Tip <> "" Then
                PromptString = .Tip
            Else
                Select Case .Type
                    Case pbPromptType.CurrencyAmtYTD
                        If TaxTypeName <> "Federal" AndAlso mEngine.StateTaxObj IsNot Nothing AndAlso mEngine.StateTaxObj.HasLowIncomeExemption Then
                            PromptString = "Enter added W/H"
                        Else
                            PromptString = "Enter any additional " & TaxTypeName & " withholding requested by employee."
                        End If
                    Case pbPromptType.AllowanceSelectLine, pbPromptType.AllowanceBooleanLine, pbPromptType.AllowanceAmount
                        If .ValueType = pbPromptValueType.Currency Then
                            PromptString = "Enter employee " + mPrompt.Desc & "." 'Desc can be used instead - Description() method
                            Exit Select
                        End If
                        ' Missing bounds default to 0 and 999, which gives, for example, "Enter #
                        ' of employee Allowances (0-999)." DirectCast needs the bounds to be boxed
                        ' Integers.
                        Dim l_bound As Integer = 0I, u_bound As Integer = 999I 'Converting to interger should never cause problem
                        If Not (.LowerBound Is Nothing) Then l_bound = DirectCast(Prompt.LowerBound, Integer)
                        If Not (.UpperBound Is Nothing) Then u_bound = DirectCast(Prompt.UpperBound, Integer)
                        PromptString = "Enter # of employee " + mPrompt.Desc & " (" & l_bound.ToString & "-" & u_bound.ToString & ")."
                    Case pbPromptType.CodeDesc
                        PromptString = "Select employee filing status."
                    Case pbPromptType.CurrencyAmt
                        Dim sStr As String = ""
                        Dim dRate As Double = 0D
                        ' Federal starts at priority 8, while state reaches 8 only when its bonus
                        ' tip is non-empty.
                        If TaxTypeName = "Federal" Then
                            priority = 8
                            sStr = mEngine.FedTaxObj.BonusRateTip
                            dRate = mEngine.FedTaxObj.DeftSupRate

                        Else
                            sStr = mEngine.StateTaxObj.BonusRateTip
                            dRate = mEngine.StateTaxObj.DeftSupRate
                            If sStr <> "" Then
                                priority = 8
                            End If
                        End If
                        ' An empty tip always drops the priority to 0. If a default rate exists
                        ' and the tip is empty, PromptString ends up empty.
                        If sStr = "" Then
                            priority = 0
                            If dRate = 0.0 Then
                                sStr = "Use appropiate rate from tax tables or use aggregate method."
                            End If
                        End If
                        PromptString = sStr
                    Case pbPromptType.Goal
                        PromptString = "Enter " & mTax.TaxDescription.LongName & " amount."
                    Case pbPromptType.Percent
                        PromptString = "Enter " & mTax.TaxDescription.LongName & " rate."
                End Select
            End If
        End With

        ' PromptString is a field. A prompt type with no case above and no Tip re-sends the text
        ' from the previous Enter.
        RaiseEvent OnpbEnter(PromptString, LinkString, priority)

    End Sub
    Private Sub pbUIUserControl_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyClass.Leave
        RaiseEvent OnpbLeave()
    End Sub


End Class
