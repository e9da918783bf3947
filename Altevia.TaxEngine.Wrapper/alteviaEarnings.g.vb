Option Compare Text

Imports System.Runtime.InteropServices

Imports pb = Altevia.TaxEngine.pbInterfaces
Imports tx = Altevia.TaxEngine.TaxObjects

#Region " alteviaEarningsLine"
#Region " alteviaEarningsLine"
<Runtime.InteropServices.ClassInterface(ClassInterfaceType.None)> _
Friend Class alteviaEarningsLine
   Implements pb.IEarningsLine
   Implements ICloneable

   Friend mEarnLineId As String    'Altevia.TaxObjects.pbType.pbEarnCode
   Friend mAmount As Double
   Friend mIsImputed As Boolean

   'Exceptions
   Friend mFedNonTaxable As Boolean
   Friend mStateNonTaxable As Boolean
   Friend mUseFedFlatRate As Boolean
   Friend mFedFlatRate As Double
   Friend mFedFlatRateTax As Double
   Friend mUseStateFlatRate As Boolean
   Friend mStateFlatRate As Double
   Friend mStateFlatRateTax As Double

   Friend mExcludeFlag As Int32
   Friend Shared Flag As Type = GetType(pb.pbExcludedFlags)
   Friend Shared Flags() As Int32 = CType(System.Enum.GetValues(Flag), Int32())

   Friend Sub New(ByVal Id As String, ByVal Parent As alteviaEarnings, ByVal Amt As Double)
      Init(Id, Parent, Amt)
   End Sub

   Friend Sub New(ByVal Id As String, ByVal Parent As alteviaEarnings, ByVal Amt As Double, ByVal ParamArray ExcludeTypes() As pb.pbExclude)
      Init(Id, Parent, Amt)
      Exclude(ExcludeTypes)
   End Sub

   Friend Sub New(ByVal Id As String, ByVal Parent As alteviaEarnings, ByVal Amt As Double, ByVal FedRate As Double, ByVal StateRate As Double)
      Init(Id, Parent, Amt)
      mFedFlatRate = FedRate
      mUseFedFlatRate = True
      mStateFlatRate = StateRate
      mUseStateFlatRate = True
   End Sub
   Private Sub Init(ByVal Id As String, ByVal Parent As alteviaEarnings, ByVal Amt As Double)
      mEarnLineId = Id
      mAmount = Amt
   End Sub

#Region " IEarningsLine"
   Public Property Amount() As Double Implements pb.IEarningsLine.Amount
      Get
         Return mAmount
      End Get
      Set(ByVal Value As Double)
         mAmount = Value
      End Set
   End Property

   ReadOnly Property Id() As String Implements pb.IEarningsLine.Id
      Get
         Return mEarnLineId
      End Get
   End Property

   Public Property FedFlatRate() As Double Implements pb.IEarningsLine.FedFlatRate
      Get
         Return mFedFlatRate
      End Get
      Set(ByVal value As Double)
         mFedFlatRate = value
         mUseFedFlatRate = True
         mFedNonTaxable = False
      End Set
   End Property

   Public Property UseFedFlatRate() As Boolean Implements pb.IEarningsLine.UseFedFlatRate
      Get
         Return mUseFedFlatRate
      End Get
      Set(ByVal Value As Boolean)
         mUseFedFlatRate = Value
         If Value Then mFedNonTaxable = False
      End Set
   End Property

   Sub Exclude(ByVal ParamArray ExcludeTypes() As pb.pbExclude) Implements pb.IEarningsLine.Exclude
      For Each xt As pb.pbExclude In ExcludeTypes
         ' If not already excluded and its not fed/state non-tax and already excluded by the FedNonTaxable.
         If (mExcludeFlag And Flags(CInt(xt))) = 0 AndAlso Not (CInt(xt) >= 6 AndAlso mFedNonTaxable) Then
            mExcludeFlag = mExcludeFlag Or Flags(CInt(xt))
         End If
      Next
   End Sub
   Sub Include(ByVal ParamArray IncludeTypes() As pb.pbExclude) Implements pb.IEarningsLine.Include
      Dim ExcMask As Int32 = 0
      For Each xt As pb.pbExclude In IncludeTypes
         If (mExcludeFlag And Flags(CInt(xt))) Then
            ExcMask = ExcMask Or Flags(CInt(xt))
         End If
      Next
      ExcMask = Not ExcMask
      mExcludeFlag = mExcludeFlag And ExcMask
   End Sub
   Function IsExcluded(ByVal What As pb.pbExclude) As Boolean Implements pb.IEarningsLine.IsExcluded
      Return If((mExcludeFlag And Flags(CInt(What))), True, False)
   End Function

   Public Property FedNonTaxable() As Boolean Implements pb.IEarningsLine.FedNonTaxable
      Get
         Return mFedNonTaxable
      End Get
      Set(ByVal Value As Boolean)
         If mFedNonTaxable = Value Then Return
         If Value Then
            ' Remove any FedLimits
            If mExcludeFlag Then
               For xt As Int32 = CInt(pb.pbExclude.FedWageLimit) To CInt(pb.pbExclude.WorkmansCompLimit)
                  If (mExcludeFlag And Flags(xt)) Then
                     Include(CType(xt, pb.pbExclude))
                  End If
               Next
            End If
            UseFedFlatRate = False
         End If
         mFedNonTaxable = Value
      End Set
   End Property

   Public Property StateNonTaxable() As Boolean Implements pb.IEarningsLine.StateNonTaxable
      Get
         Return mStateNonTaxable
      End Get
      Set(ByVal Value As Boolean)
         If mStateNonTaxable = Value Then Return
         If Value Then
            ' Remove any state limits.
            If mExcludeFlag Then
               For xt As Int32 = CInt(pb.pbExclude.StateWageLimit) To CInt(pb.pbExclude.NoStateUIExemption)
                  If (mExcludeFlag And Flags(xt)) Then Include(CType(xt, pb.pbExclude))
               Next
            End If
            UseStateFlatRate = False
         End If
         mStateNonTaxable = Value
      End Set
   End Property

   Public Property StateFlatRate() As Double Implements pb.IEarningsLine.StateFlatRate
      Get
         Return mStateFlatRate
      End Get
      Set(ByVal value As Double)
         mStateFlatRate = value
         mUseStateFlatRate = True
         mStateNonTaxable = False
      End Set
   End Property

   Public Property UseStateFlatRate() As Boolean Implements pb.IEarningsLine.UseStateFlatRate
      Get
         Return mUseStateFlatRate
      End Get
      Set(ByVal Value As Boolean)
         mUseStateFlatRate = Value
         If Value Then mStateNonTaxable = False
      End Set
   End Property
   Friend Sub Clear()
      Amount = 0
      ResetFlags()
   End Sub
   Private Sub ExcludeOne(ByVal ExcludeType As pb.pbExclude) Implements pb.IEarningsLine.ExcludeOne
      If (mExcludeFlag And Flags(CInt(ExcludeType))) = 0 Then
         mExcludeFlag = mExcludeFlag Or Flags(CInt(ExcludeType))
      End If

   End Sub
   Private Sub IncludeOne(ByVal IncludeType As pb.pbExclude) Implements pb.IEarningsLine.IncludeOne
      If (mExcludeFlag And Flags(CInt(IncludeType))) Then mExcludeFlag = mExcludeFlag And Not (Flags(CInt(IncludeType)))
   End Sub
   ReadOnly Property HasFlags() As Boolean Implements pb.IEarningsLine.HasFlags
      Get
         Return (mExcludeFlag <> 0 OrElse mUseFedFlatRate OrElse mUseStateFlatRate OrElse mFedNonTaxable OrElse mStateNonTaxable)
      End Get
   End Property
   Function Clone() As Object Implements System.ICloneable.Clone
      Return MemberwiseClone()
   End Function

   Sub ResetFlags() Implements pb.IEarningsLine.ResetFlags
      mFedNonTaxable = False
      mStateNonTaxable = False
      mIsImputed = False

      mExcludeFlag = Nothing
      mUseFedFlatRate = False
      mUseStateFlatRate = False

      mFedFlatRateTax = Nothing
      mStateFlatRateTax = Nothing
      mExcludeFlag = Nothing
   End Sub

   Public Property IsImputed() As Boolean Implements pb.IEarningsLine.IsImputed
      Get
         Return mIsImputed
      End Get
      Set(ByVal value As Boolean)
         mIsImputed = value
      End Set
   End Property


#End Region

End Class
#End Region
#End Region


#Region " alteviaEarningsLines"
<Runtime.InteropServices.ClassInterface(ClassInterfaceType.None)> _
Friend Class alteviaEarningsLines
   Inherits ObjectModel.KeyedCollection(Of String, alteviaEarningsLine)
   Implements pb.IEarningsLines
   Implements ICloneable
   Friend Sub New()
      MyBase.new(Nothing, 5)
      Cnt += 1
      Id = Cnt

   End Sub


   Friend Id As Integer
   Friend Shared Cnt As Int32 = 0

   Friend ReadOnly Property Lines() As Collections.Generic.IList(Of alteviaEarningsLine)
      Get
         Return Items
      End Get
   End Property

   Friend Function BaseRef() As ObjectModel.KeyedCollection(Of String, alteviaEarningsLine)
      Return Me
   End Function

   Function Count() As Integer Implements pb.IEarningsLines.Count
      Return MyBase.Count
   End Function
   Private Function IEarningsLines_GetEnumerator() As System.Collections.IEnumerator Implements pb.IEarningsLines.GetEnumerator
      Return GetEnumerator()
   End Function
   Private ReadOnly Property IEarningsLines_Item(ByVal Index As Object) As pb.IEarningsLine Implements pb.IEarningsLines.Item
      Get
         If TypeOf Index Is Int32 OrElse TypeOf Index Is Int16 Then  'Integer Index.
            Dim iIndex As Int32 = CInt(Index)
            If iIndex < 0 Or iIndex > Count() - 1 Then Throw New ArgumentException("Index out of bounds.")
            Return MyBase.Item(iIndex)

         ElseIf TypeOf Index Is String Then  'String Index
            Dim Key As String = CStr(Index)
            If Contains(Key) Then Return MyBase.Item(Key) Else Throw New Exception("Index not valid: " & Key)
         Else

            Throw New Exception("Index must be either a string or an integer.")
         End If
      End Get
   End Property

   Private Function IEarningsLines_IndexOf(ByVal El As pb.IEarningsLine) As Int32 Implements pb.IEarningsLines.IndexOf
      Return MyBase.IndexOf(CType(El, alteviaEarningsLine))
   End Function


   Protected Overrides Function GetKeyForItem(ByVal item As alteviaEarningsLine) As String
      Return item.Id
   End Function

   Public Function Clone() As Object Implements System.ICloneable.Clone
      Dim retVal As New Wrapper.alteviaEarningsLines()
      For Each el As alteviaEarningsLine In Me.Lines
         retVal.Add(CType(el.Clone, Wrapper.alteviaEarningsLine))
      Next
      Return retVal
   End Function
End Class
#End Region
