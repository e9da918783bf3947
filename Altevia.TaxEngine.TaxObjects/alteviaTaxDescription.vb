Option Compare Text

Imports Altevia.TaxEngine.pbInterfaces

''' <summary>
''' What a tax is: its type, names, the earnings it leaves out, its prompts and definitions.
''' </summary>
Public Class alteviaTaxDescription
    Implements ITaxDescription

    ''' <summary>
    ''' The constructor sets only the four given values; UIPrompts and TaxDefinitions already hold
    ''' empty collections, and the three index properties start at 0 until a caller sets them.
    ''' </summary>
    Public Sub New(ByVal TaxType As pbTaxType, ByVal ShortName As String, ByVal LongName As String, ByVal ExcludeCode As pbExclude)
        Me.TaxType = TaxType
        Me.ShortName = ShortName
        Me.LongName = LongName
        Me.ExcludeCode = ExcludeCode
    End Sub

    Public Property TaxType() As pbTaxType Implements ITaxDescription.TaxType
    Public Property ShortName() As String Implements ITaxDescription.ShortName
    Public Property LongName() As String Implements ITaxDescription.LongName
    Public Property ExcludeCode() As pbExclude
    ''' <summary>
    ''' These two read-only auto-properties are created once with the object, so callers fill the
    ''' collections they return but can never replace them.
    ''' </summary>
    Public ReadOnly Property UIPrompts() As New alteviaPrompts
    Public ReadOnly Property TaxDefinitions() As New alteviaTaxDefinitions
    Public Property MaritalIndex() As Integer
    Public Property AddedWhIndex() As Integer
    Public Property SupIndex() As Integer

    ''' <summary>
    ''' The interface members return the same objects as the public properties, so a caller working
    ''' through ITaxDescription sees exactly the prompts and definitions that were added through the
    ''' public members.
    ''' </summary>
    Private ReadOnly Property ITaxDescription_UIPrompts() As IPrompts Implements ITaxDescription.UIPrompts
        Get
            Return UIPrompts
        End Get
    End Property

    Private ReadOnly Property ITaxDescription_TaxDefinitions() As ITaxDefinitions Implements ITaxDescription.TaxDefinitions
        Get
            Return TaxDefinitions
        End Get
    End Property
End Class

''' <summary>
''' Descriptions are kept in the order they were added; Add accepts duplicates and Nothing without
''' any check.
''' </summary>
Public Class alteviaTaxDescriptions
    Implements IEnumerable

    Private mItems As New List(Of alteviaTaxDescription)

    Public Sub Add(ByVal Desc As alteviaTaxDescription)
        mItems.Add(Desc)
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return mItems.Count
        End Get
    End Property

    ''' <summary>
    ''' The index goes straight to the List, so an index below 0 or at or beyond Count raises
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As alteviaTaxDescription
        Get
            Return mItems(Index)
        End Get
    End Property

    ''' <summary>
    ''' This hands out the List's own enumerator, so adding a description during a For Each over
    ''' this collection makes the loop throw InvalidOperationException.
    ''' </summary>
    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mItems.GetEnumerator
    End Function
End Class

''' <summary>
''' One way of calculating a tax: its rate type and tables, the pre-tax plans it recognizes and
''' any definitions whose taxes add to its own.
''' </summary>
Public Class alteviaTaxDefinition
    Implements ITaxDefinition

    ''' <summary>
    ''' TaxTables is built by its initializer before this body runs, so the TaxRateType assignment
    ''' below can store its value in the tables.
    ''' </summary>
    Public Sub New(ByVal Name As String, ByVal TaxRateType As pbTaxRateType, ByVal PreTaxRec As alteviaPreTaxRecognizer)
        Me.Name = Name
        Me.TaxRateType = TaxRateType
        Me.PreTaxRec = PreTaxRec
    End Sub

    Public Property Name() As String Implements ITaxDefinition.Name
    Public ReadOnly Property TaxTables() As New alteviaTaxTables

    ''' <summary>
    ''' Kept by the tables, whose view lines depend on it.
    ''' </summary>
    Public Property TaxRateType() As pbTaxRateType Implements ITaxDefinition.TaxRateType
        Get
            ' There is no field behind this property: reading and writing both go through
            ' TaxTables.RateType, and ViewTaxTables later hands that value to each table's
            ' ViewLines.
            Return TaxTables.RateType
        End Get
        Set(ByVal value As pbTaxRateType)
            TaxTables.RateType = value
        End Set
    End Property
    Public Property ReqWholeDollarRound() As Boolean
    Public Property PreTaxRec() As alteviaPreTaxRecognizer
    ''' <summary>
    ''' NestedDefinitions stays Nothing until it is set, and the interface property below then
    ''' returns Nothing as well.
    ''' </summary>
    Public Property NestedDefinitions() As alteviaTaxDefinitions

    Private ReadOnly Property ITaxDefinition_TaxTables() As ITaxTables Implements ITaxDefinition.TaxTables
        Get
            Return TaxTables
        End Get
    End Property

    Private ReadOnly Property ITaxDefinition_NestedDefinitions() As ITaxDefinitions Implements ITaxDefinition.NestedDefinitions
        Get
            Return NestedDefinitions
        End Get
    End Property
End Class

Public Class alteviaTaxDefinitions
    Implements ITaxDefinitions

    Private mItems As New List(Of alteviaTaxDefinition)

    Public Sub Add(ByVal Def As alteviaTaxDefinition)
        mItems.Add(Def)
    End Sub

    Public ReadOnly Property Count() As Integer Implements ITaxDefinitions.Count
        Get
            Return mItems.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Integer) As alteviaTaxDefinition
        Get
            Return mItems(Index)
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mItems.GetEnumerator
    End Function
End Class

''' <summary>
''' The tables of a definition; a status's pick-list Tag chooses one.
''' </summary>
Public Class alteviaTaxTables
    Implements ITaxTables

    Private mItems As New List(Of alteviaTaxTable)
    ''' <summary>
    ''' RateType is Friend, so code outside the assembly can only change it through
    ''' alteviaTaxDefinition.TaxRateType.
    ''' </summary>
    Friend Property RateType() As pbTaxRateType

    Public Sub Add(ByVal Table As alteviaTaxTable)
        mItems.Add(Table)
    End Sub

    Public ReadOnly Property Count() As Integer Implements ITaxTables.Count
        Get
            Return mItems.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Integer) As alteviaTaxTable
        Get
            Return mItems(Index)
        End Get
    End Property

    Private ReadOnly Property ITaxTables_Item(ByVal Index As Integer) As ITaxTable Implements ITaxTables.Item
        Get
            Return mItems(Index)
        End Get
    End Property

    ''' <summary>
    ''' The rate of the first table's top bracket.
    ''' </summary>
    Public ReadOnly Property RateForTopBracket() As Double Implements ITaxTables.RateForTopBracket
        Get
            ' This reads only the first table and takes its last bracket as the top one. With
            ' brackets (0, 0, .01) and (10000, 100, .02) it returns .02. With no tables, or an
            ' empty first table, the index is out of range and the List throws.
            Return mItems(0).Item(mItems(0).Count - 1).TaxRate
        End Get
    End Property

    Public ReadOnly Property ViewTaxTables() As String() Implements ITaxTables.ViewTaxTables
        Get
            Dim Lines As New List(Of String)
            ' Each table is written as an optional "Name:" heading followed by its own lines, in
            ' list order. For tables named "Single" and "" the result is "Single:", then Single's
            ' lines, then the unnamed table's lines with no heading.
            For Each Table As alteviaTaxTable In mItems
                If Not String.IsNullOrEmpty(Table.Name) Then Lines.Add(Table.Name & ":")
                Lines.AddRange(Table.ViewLines(RateType))
            Next
            Return Lines.ToArray
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mItems.GetEnumerator
    End Function
End Class

''' <summary>
''' Brackets in ascending order of StartingAmt, the first starting at 0.
''' </summary>
Public Class alteviaTaxTable
    Implements ITaxTable

    Private mItems As New List(Of alteviaTaxBracket)

    Public Sub New(ByVal Name As String)
        Me.Name = Name
    End Sub

    Public Property Name() As String

    ''' <summary>
    ''' Add appends without sorting, so the ascending StartingAmt order that TaxBracket and
    ''' ViewLines rely on has to come from the order in which the caller adds the brackets.
    ''' </summary>
    Public Sub Add(ByVal StartingAmt As Double, ByVal BaseTax As Double, ByVal TaxRate As Double)
        mItems.Add(New alteviaTaxBracket(StartingAmt, BaseTax, TaxRate))
    End Sub

    Public ReadOnly Property Count() As Integer Implements ITaxTable.Count
        Get
            Return mItems.Count
        End Get
    End Property

    Default Public ReadOnly Property Item(ByVal Index As Integer) As alteviaTaxBracket
        Get
            Return mItems(Index)
        End Get
    End Property

    Private ReadOnly Property ITaxTable_Item(ByVal Index As Integer) As ITaxBracket Implements ITaxTable.Item
        Get
            Return mItems(Index)
        End Get
    End Property

    ''' <summary>
    ''' The bracket with the largest StartingAmt not above Amt.
    ''' </summary>
    Public Function TaxBracket(ByVal Amt As Double) As alteviaTaxBracket
        ' The search starts from the first bracket, so an Amt below every StartingAmt still gets
        ' that bracket. Scanning the whole list keeps the last bracket whose StartingAmt is at
        ' most Amt. With starts 0, 10000 and 40000, an Amt of 25000 gets the 10000 bracket, and an
        ' Amt of exactly 10000 gets it too. An empty table throws.
        Dim Found As alteviaTaxBracket = mItems(0)
        For Each TB As alteviaTaxBracket In mItems
            If TB.StartingAmt <= Amt Then Found = TB
        Next
        Return Found
    End Function

    ''' <summary>
    ''' A FixedByBracket table's first StartingAmt is the yearly wage base, taxed at the last rate.
    ''' </summary>
    Public Function ViewLines(ByVal RateType As pbTaxRateType) As String()
        ' This case returns a single line built from two different brackets. A last rate of .25
        ' and a first StartingAmt of 100000 give "25% of wages up to $100,000.00 a year" under a
        ' US culture, because {1:C} follows the current culture's currency format.
        If RateType = pbTaxRateType.FixedByBracket Then Return {String.Format("{0}% of wages up to {1:C} a year", mItems(mItems.Count - 1).TaxRate * 100, mItems(0).StartingAmt)}
        Dim Lines As New List(Of String)
        For Each TB As alteviaTaxBracket In mItems
            ' Each bracket becomes one line. The bracket (10000, 100, .25) reads "Over $10,000.00:
            ' $100.00 plus 25%", since the rate is multiplied by 100 for display.
            Lines.Add(String.Format("Over {0:C}: {1:C} plus {2}%", TB.StartingAmt, TB.BaseTax, TB.TaxRate * 100))
        Next
        Return Lines.ToArray
    End Function

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mItems.GetEnumerator
    End Function
End Class

''' <summary>
''' Rates are decimals: .01 is 1%.
''' </summary>
Public Class alteviaTaxBracket
    Implements ITaxBracket

    Public Sub New(ByVal StartingAmt As Double, ByVal BaseTax As Double, ByVal TaxRate As Double)
        Me.StartingAmt = StartingAmt
        Me.BaseTax = BaseTax
        Me.TaxRate = TaxRate
    End Sub

    ''' <summary>
    ''' These read-only auto-properties are set only by the constructor, so a bracket does not
    ''' change once it has been added to a table.
    ''' </summary>
    Public ReadOnly Property StartingAmt() As Double Implements ITaxBracket.StartingAmt
    Public ReadOnly Property BaseTax() As Double Implements ITaxBracket.BaseTax
    Public ReadOnly Property TaxRate() As Double Implements ITaxBracket.TaxRate
End Class
