Option Compare Text

Imports Altevia.TaxEngine.pbInterfaces

''' <summary>
''' A value the user gives a tax: a status, allowances, an amount, a yes or no.
''' </summary>
Public Class alteviaPrompt
    Implements IPrompt

    Public Sub New(ByVal Type As pbPromptType, ByVal SubType As pbPromptSubType, ByVal ValueType As pbPromptValueType, ByVal Desc As String, ByVal DeftValue As Object)
        Me.Type = Type
        Me.SubType = SubType
        Me.ValueType = ValueType
        Me.Desc = Desc
        Me.DeftValue = DeftValue
    End Sub

    Public Property Type() As pbPromptType Implements IPrompt.Type
    Public Property SubType() As pbPromptSubType Implements IPrompt.SubType
    Public Property ValueType() As pbPromptValueType Implements IPrompt.ValueType
    Public Property Desc() As String Implements IPrompt.Desc
    Public Property Tip() As String Implements IPrompt.Tip
    Public Property DeftValue() As Object Implements IPrompt.DeftValue
    Public Property MyIndex() As Integer Implements IPrompt.MyIndex
    Public Property LowerBound() As Object Implements IPrompt.LowerBound
    Public Property UpperBound() As Object Implements IPrompt.UpperBound
    Public Property PromptWhen() As pbPromptWhen Implements IPrompt.PromptWhen
    Public Property DependentsOnPrompt() As IPrompt Implements IPrompt.DependentsOnPrompt
    Public Property DependentsOnValuesArray() As Object() Implements IPrompt.DependentsOnValuesArray
    ''' <summary>
    ''' Per-allowance amount or credit of an allowance prompt.
    ''' </summary>
    Public Property AssocValue() As Double
    Public Property PickList() As alteviaPickList

    Private ReadOnly Property IPrompt_PickList() As IPickList Implements IPrompt.PickList
        Get
            Return PickList
        End Get
    End Property
End Class

Public Class alteviaPrompts
    Implements IPrompts

    Private mItems As New List(Of alteviaPrompt)

    ''' <summary>
    ''' The prompt's MyIndex is its position here, the index of its value in PromptValues.
    ''' </summary>
    Public Sub Add(ByVal Prompt As alteviaPrompt)
        Prompt.MyIndex = mItems.Count
        mItems.Add(Prompt)
    End Sub

    Public ReadOnly Property Count() As Integer Implements IPrompts.Count
        Get
            Return mItems.Count
        End Get
    End Property

    Public ReadOnly Property Item(ByVal Index As Integer) As alteviaPrompt
        Get
            Return mItems(Index)
        End Get
    End Property

    Private ReadOnly Property IPrompts_Item(ByVal Index As Integer) As IPrompt Implements IPrompts.Item
        Get
            Return mItems(Index)
        End Get
    End Property

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mItems.GetEnumerator
    End Function
End Class

''' <summary>
''' The codes a prompt offers, found by code.
''' </summary>
Public Class alteviaPickList
    Implements IPickList

    Private mItems As New List(Of alteviaCodeDescPair)

    Public Sub Add(ByVal Code As String, ByVal Desc As String, Optional ByVal Value As Double = 0, Optional ByVal Tag As Integer = 0)
        mItems.Add(New alteviaCodeDescPair(Code, Desc, Value, Tag))
    End Sub

    Default Public ReadOnly Property Item(ByVal Code As String) As alteviaCodeDescPair
        Get
            For Each CD As alteviaCodeDescPair In mItems
                If CD.Code = Code Then Return CD
            Next
            Throw New ArgumentException("Code not in the pick list: " & Code)
        End Get
    End Property

    Public Function Contains(ByVal Code As String) As Boolean
        For Each CD As alteviaCodeDescPair In mItems
            If CD.Code = Code Then Return True
        Next
        Return False
    End Function

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return mItems.GetEnumerator
    End Function
End Class

''' <summary>
''' A pick-list entry. For a status, Value is its annual standard exemption and Tag the index of
''' its tax table; the code "X" means exempt and "L" a flat rate.
''' </summary>
Public Class alteviaCodeDescPair
    Implements ICodeDescPair

    Public Sub New(ByVal Code As String, ByVal Desc As String, ByVal Value As Double, ByVal Tag As Integer)
        Me.Code = Code
        Me.Desc = Desc
        Me.Value = Value
        Me.Tag = Tag
    End Sub

    Public ReadOnly Property Code() As String Implements ICodeDescPair.Code
    Public ReadOnly Property Desc() As String Implements ICodeDescPair.Desc
    Public ReadOnly Property Value() As Double
    Public ReadOnly Property Tag() As Integer
End Class

''' <summary>
''' Tells, for each of the six pre-tax plan types, whether a tax takes the plan out of its
''' taxable earnings.
''' </summary>
Public Class alteviaPreTaxRecognizer
    Implements IPreTaxRecognizer

    Private mRecognized(5) As Boolean

    Public Sub New(ByVal All As Boolean)
        For I As Integer = 0 To 5
            mRecognized(I) = All
        Next
    End Sub

    Public Sub New(ByVal ParamArray Plans() As pbPreTaxType)
        For Each Plan As pbPreTaxType In Plans
            mRecognized(Plan) = True
        Next
    End Sub

    Public Function RecognizePreTax(ByVal PlanType As Integer) As Boolean Implements IPreTaxRecognizer.RecognizePreTax
        Return mRecognized(PlanType)
    End Function
End Class
