Option Compare Text

Imports Altevia.TaxEngine.pbInterfaces

''' <summary>
''' One tax of a tax object: its description, the prompt values entered for it, the definition
''' selected and the figures of the last calculation.
''' </summary>
Public Class alteviaTax
    Implements ITax, ICloneable

    Private mTaxDescription As alteviaTaxDescription
    ''' <summary>
    ''' The array starts empty, so SetValueSize must run before any prompt value is read or set, or
    ''' the index is out of range.
    ''' </summary>
    Private mPromptValues() As Object = New Object() {}
    Private mSelectedDefinition As alteviaTaxDefinition
    Private mCalcDesc As New List(Of String)
    ''' <summary>
    ''' This is shared by AddedTax and the AddWH prompt's setter. Setting AddedTax directly does not
    ''' change the stored prompt value.
    ''' </summary>
    Private mAddedTax As Double

    Public Sub New()
    End Sub

    Public Property TaxDescription() As alteviaTaxDescription
        Get
            Return mTaxDescription
        End Get
        Set(ByVal Value As alteviaTaxDescription)
            mTaxDescription = Value
        End Set
    End Property

    Private ReadOnly Property ITax_TaxDescription() As ITaxDescription Implements ITax.TaxDescription
        Get
            Return mTaxDescription
        End Get
    End Property

    ''' <summary>
    ''' Sizes the prompt values to the upper index given.
    ''' </summary>
    Public Sub SetValueSize(ByVal UpperIndex As Integer)
        ' Preserve keeps the values at indices that remain, and shrinking drops the higher ones.
        ' UpperIndex is a bound, not a count, so pass the prompt count minus 1; -1 leaves the
        ' array empty.
        ReDim Preserve mPromptValues(UpperIndex)
    End Sub

    ''' <summary>
    ''' A status outside the status prompt's pick list is refused. The added withholding prompt
    ''' also sets AddedTax.
    ''' </summary>
    Public Property PromptValues(ByVal Index As Integer) As Object Implements ITax.PromptValues
        Get
            Return mPromptValues(Index)
        End Get
        Set(ByVal Value As Object)
            ' Value indices match the description's prompt indices (MyIndex). An index beyond the
            ' prompts fails here, before anything is stored.
            Dim P As alteviaPrompt = mTaxDescription.UIPrompts.Item(Index)
            ' Only the status prompt with a pick list is checked, and the pick list compares
            ' case-insensitively, so "s" passes for "S". Other prompts accept any value.
            If Index = mTaxDescription.MaritalIndex AndAlso P.PickList IsNot Nothing AndAlso Not P.PickList.Contains(CStr(Value)) Then
                Throw New ArgumentException("Illegal status code: " & CStr(Value))
            End If
            mPromptValues(Index) = Value
            ' The AddWH value must convert with CDbl.
            If P.Type = pbPromptType.AddWH Then mAddedTax = CDbl(Value)
        End Set
    End Property

    ''' <summary>
    ''' The code held by the status prompt.
    ''' </summary>
    Public ReadOnly Property SelectedStatus() As String
        Get
            Return CStr(mPromptValues(mTaxDescription.MaritalIndex))
        End Get
    End Property

    Public Sub SelectDefinition(ByVal Index As Integer)
        ' The lookup is by position; an out-of-range index throws and keeps the earlier selection.
        mSelectedDefinition = mTaxDescription.TaxDefinitions(Index)
    End Sub

    Public Sub SelectDefinition(ByVal Name As String)
        For Each TheDef As alteviaTaxDefinition In mTaxDescription.TaxDefinitions
            ' The first definition whose name matches wins, compared case-insensitively. When
            ' nothing matches, the earlier selection is kept.
            If TheDef.Name = Name Then mSelectedDefinition = TheDef : Exit For
        Next
    End Sub

    Public ReadOnly Property SelectedDefinition() As alteviaTaxDefinition
        Get
            Return mSelectedDefinition
        End Get
    End Property

    Private ReadOnly Property ITax_SelectedDefinition() As ITaxDefinition Implements ITax.SelectedDefinition
        Get
            Return mSelectedDefinition
        End Get
    End Property

    Public Property Tax() As Double Implements ITax.Tax
    Public Property Locked() As Boolean Implements ITax.Locked
    Public Property TaxableEarnings() As Double Implements ITax.TaxableEarnings
    Public Property YearToDateEarnings() As Double Implements ITax.YearToDateEarnings
    Public Property AddedFlatTax() As Double Implements ITax.AddedFlatTax
    Public Property DescribeCalc() As Boolean Implements ITax.DescribeCalc
    Public Property FlatRateExcludedEarnings() As Double Implements ITax.FlatRateExcludedEarnings
    Public Property WholeDollarRound() As Boolean Implements ITax.WholeDollarRound
    Public Property LowIncomeExemptionAmt() As Double

    Public Property AddedTax() As Double Implements ITax.AddedTax
        Get
            Return mAddedTax
        End Get
        Set(ByVal Value As Double)
            mAddedTax = Value
        End Set
    End Property

    ''' <summary>
    ''' -1 means no override: the tables' rate applies.
    ''' </summary>
    Public Property OverRideRate() As Double = -1 Implements ITax.OverRideRate

    Public ReadOnly Property CalcDesc() As List(Of String)
        Get
            Return mCalcDesc
        End Get
    End Property

    Private ReadOnly Property ITax_CalcDesc() As String() Implements ITax.CalcDesc
        Get
            Return mCalcDesc.ToArray
        End Get
    End Property

    ''' <summary>
    ''' Every status's table of the selected definition, or its tables when it has no status.
    ''' </summary>
    Public ReadOnly Property ViewTaxTables() As String() Implements ITax.ViewTaxTables
        Get
            ' Statuses are listed in pick-list order. Federal gives the "Single:" lines and then
            ' the "Married:" lines, both from the selected definition.
            Dim StatusList As alteviaPickList = StatusPickList()
            If StatusList Is Nothing Then Return mSelectedDefinition.TaxTables.ViewTaxTables
            Dim Lines As New List(Of String)
            For Each CD As alteviaCodeDescPair In StatusList
                Lines.AddRange(ViewTaxTable(CD.Code))
            Next
            Return Lines.ToArray
        End Get
    End Property

    ''' <summary>
    ''' The table that the status code picks; no code means the status selected now.
    ''' </summary>
    Public ReadOnly Property ViewTaxTable(Optional ByVal Index As String = "") As String() Implements ITax.ViewTaxTable
        Get
            Dim StatusList As alteviaPickList = StatusPickList()
            If StatusList Is Nothing Then Return mSelectedDefinition.TaxTables.ViewTaxTables
            ' An empty code falls back to the current status.
            If Index = "" Then Index = SelectedStatus
            ' An unknown code makes the pick list throw an ArgumentException.
            Dim CD As alteviaCodeDescPair = StatusList.Item(Index)
            Dim Lines As New List(Of String)
            Lines.Add(CD.Desc & ":")
            ' A Value of 0 skips this line, as for the federal statuses. California S shows
            ' $5,700.
            If CD.Value <> 0 Then Lines.Add(String.Format("Standard exemption {0:C}", CD.Value))
            ' Tag indexes the definition's tables, so California M and H show the same doubled
            ' table.
            Lines.AddRange(mSelectedDefinition.TaxTables(CD.Tag).ViewLines(mSelectedDefinition.TaxRateType))
            Return Lines.ToArray
        End Get
    End Property

    Private Function StatusPickList() As alteviaPickList
        ' A description with no prompts has no status. A status prompt without a pick list also
        ' returns Nothing, and both views then fall back to the plain table listing.
        If mTaxDescription.UIPrompts.Count = 0 Then Return Nothing
        Return mTaxDescription.UIPrompts.Item(mTaxDescription.MaritalIndex).PickList
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        ' The copy shares the description and selected definition with the original. The prompt
        ' values and calculation lines are copied so that changing them on the copy leaves the
        ' original alone.
        Dim c As alteviaTax = CType(MemberwiseClone(), alteviaTax)
        c.mPromptValues = CType(mPromptValues.Clone, Object())
        c.mCalcDesc = New List(Of String)(mCalcDesc)
        Return c
    End Function
End Class

''' <summary>
''' The taxes of a tax object, in calculation order.
''' </summary>
Public Class alteviaTaxes
    Implements ITaxes, ICloneable

    Private mTaxes As New List(Of alteviaTax)

    Public Sub Add(ByVal TheTax As alteviaTax)
        mTaxes.Add(TheTax)
    End Sub

    Public ReadOnly Property Count() As Integer Implements ITaxes.Count
        Get
            Return mTaxes.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Integer) As alteviaTax
        Get
            Return mTaxes(Index)
        End Get
    End Property

    Private ReadOnly Property ITaxes_Item(ByVal Index As Integer) As ITax Implements ITaxes.Item
        Get
            Return mTaxes(Index)
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mTaxes.GetEnumerator
    End Function

    ''' <summary>
    ''' Each tax is cloned, so the new collection holds no alteviaTax in common with this one.
    ''' </summary>
    Public Function Clone() As Object Implements ICloneable.Clone
        Dim c As New alteviaTaxes
        For Each TheTax As alteviaTax In mTaxes
            c.Add(CType(TheTax.Clone, alteviaTax))
        Next
        Return c
    End Function
End Class
