' Works out federal taxable earnings and federal flat-rate tax from an earnings collection and a
' set of pre-tax plans, and passes state queries on to the earnings collection. Calculate must run
' first. It resets the totals, sums the earnings, computes the plans, allocates the earnings, and
' then spreads recognized plan amounts over the federal flat-rate lines. The allocated amounts in
' mFedPreTaxPlansAllocated are read later by the withholding path and the flat-tax description.
' Overloads that take a string list also build a step-by-step explanation. Pre-tax plans make
' their parent collection recalculate when an amount-affecting setting changes.
#Region "Imports"
Imports Altevia.TaxEngine.pbInterfaces
#End Region
#Region "alteviaEarningsWrapper - pbInterfaces.IEarningsWrapper"
<System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)> _
Partial Friend Class alteviaEarningsWrapper
	Implements Altevia.TaxEngine.pbInterfaces.IEarningsWrapper
	Implements System.ICloneable

#Region " Interface Variables and Properties"
	''' <summary>
	''' Names starts as the pbPreTaxType member names and is relabelled in the constructor. It is
	''' indexed by plan number 0 to 5 when building description text, so its order must match those
	''' plan indexes.
	''' </summary>
	Friend Plans As System.Type = GetType(pbPreTaxType)
	Friend Names() As String = [System].Enum.GetNames(Plans)
	''' <summary>
	''' The earnings collection answers every state query and is pointed back at this wrapper in the
	''' constructor and in Clone.
	''' </summary>
	Friend mEarnings As New alteviaEarnings
	'Used in calulating the amount of pre-tax plans to withold when calculating secondardy
	'taxes like city tax, state tax etc.
	Friend mExcludedAmts(10) As Double
	''' <summary>
	''' Has one slot per plan type 0 to 5, holding how much of each plan was spread over federal
	''' flat-rate lines. It is zeroed in Allocate and only ever added to by GetFedAllocation.
	''' </summary>
	Friend mFedPreTaxPlansAllocated(5) As Double
	''' <summary>
	''' Only the length of this array is read, by CalcDedAmt, to bound its index.
	''' </summary>
	Friend mCalcDedRates(1) As Double
	Friend mParentWrapper As TaxWrapper
	''' <summary>
	''' Decides which plan types reduce federal withholding wages. GetFedAllocation and
	''' FedTaxableEarningsWH read it, so it must be set before Calculate.
	''' </summary>
	Private mFedPreTaxRecognizer As Altevia.TaxEngine.pbInterfaces.IPreTaxRecognizer
	Private mFedTaxObj As Altevia.TaxEngine.pbInterfaces.IFedTaxObj
	Friend mTotalEarnings As Double
	Friend mFedNonTaxableEarnings As Double
	Friend mStateNonTaxableEarnings As Double
	''' <summary>
	''' These private totals are cleared in Calculate and exposed through the interface properties.
	''' mFedFlatRateTax is also adjusted line by line in Allocate.
	''' </summary>
	Private mFedFlatRateExcluded As Double
	Private mImputedAmt As Double
	Private mFedFlatRateTax As Double
#End Region

#Region "Constructor"
	''' <summary>
	''' Field initializers have already created mEarnings and Names by the time this runs. Both
	''' child objects are pointed back at this instance, and the earnings collection is tagged as
	''' federal.
	''' </summary>
	Public Sub New()
		mPreTaxPlans = New alteviaPreTaxPlans()
		mEarnings.mAssociatedTaxObj = pbTaxObjId.Fed
		mEarnings.mParent = Me
		mPreTaxPlans.mParent = Me
		' Change the names of these plans to the names in out database.
		Names(pbPreTaxType.Plan125) = "125 Plan"
		Names(pbPreTaxType.Plan401k) = "401(k) Plan"
		Names(pbPreTaxType.PlanHSA) = "HSA Plan"
		Names(pbPreTaxType.DP_HSA) = "DP - HSA Plan"
		Names(pbPreTaxType.DP_CaftPlan) = "DP - 125 Plan"

	End Sub
#End Region

#Region " Methods "
	''' <summary>
	''' The order matters. Totals are cleared first, and the earnings are summed and the plans
	''' computed before the earnings allocate. The federal Allocate runs last because it reads plan
	''' amounts and mTotalEarnings and rewrites line taxes.
	''' </summary>
	Friend Sub Calculate()
		Dim x As Integer
		System.Diagnostics.Debug.Print("EarningsWrapper Calc")
		For x = 0 To mExcludedAmts.Length - 1
			mExcludedAmts(x) = 0
		Next
		mFedFlatRateTax = 0
		mFedFlatRateExcluded = 0
		mFedNonTaxableEarnings = 0
		mStateNonTaxableEarnings = 0
		mImputedAmt = 0
		mTotalEarnings = 0
		mEarnings.SumEarnings()
		mPreTaxPlans.Calculate()
		mEarnings.Allocate()
		Allocate()
	End Sub
	''' <summary>
	''' For each federal flat-rate line with a nonzero pre-tax share, the old line tax is swapped
	''' out of the running total for a tax recomputed on the amount less the share. Example: a line
	''' of 500 out of total earnings of 2000, with a recognized 401(k) of 100, gets a share of
	''' 25.00. At a rate of 0.22 the new line tax is 475 * 0.22 = 104.50. Lines with no share keep
	''' their existing tax.
	''' </summary>
	Private Sub Allocate()
		Dim el As alteviaEarningsLine
		Dim x As Integer
		' Cleared here because GetFedAllocation only adds to these slots.
		For x = 0 To mFedPreTaxPlansAllocated.Length - 1
			mFedPreTaxPlansAllocated(x) = 0
		Next
		For Each el In mEarnings.mFedFlatRateLines
			Dim d As Double = GetFedAllocation(el)
			If d = 0 Then
				Continue For
			End If
			mFedFlatRateTax = mFedFlatRateTax - el.mFedFlatRateTax
			d = el.Amount - d
			el.mFedFlatRateTax = [System].Math.Round(d * el.FedFlatRate, 2, MidpointRounding.AwayFromZero)
			mFedFlatRateTax = mFedFlatRateTax + el.mFedFlatRateTax
		Next

	End Sub
	''' <summary>
	''' Returns a line's share of every recognized plan: each plan amount times the line's fraction
	''' of total earnings, rounded to cents with midpoints away from zero. Plans flagged in the
	''' line's exclude flag, or rejected by the federal recognizer, add nothing. Each share is also
	''' added into mFedPreTaxPlansAllocated, so a second call for the same line counts it twice
	''' unless the array is cleared or restored, as Allocate and GetFlatTax do.
	''' </summary>
	Friend Function GetFedAllocation(ByVal el As alteviaEarningsLine) As Double
		Dim Percent As Double = el.Amount / mTotalEarnings
		Dim Allocate As Double
		GetFedAllocation = 0
		For x As Integer = 0 To 5
			' The And yields a nonzero mask when the line excludes plan x, and VB treats that as
			' True.
			If (el.mExcludeFlag And alteviaEarningsLine.Flags(x)) Then
				Continue For
			End If
			If Not mFedPreTaxRecognizer.RecognizePreTax(x) Then
				Continue For
			End If

			Allocate = mPreTaxPlans.PlanAmount(x) * Percent
			Allocate = [Math].Round(Allocate, 2, MidpointRounding.AwayFromZero)
			mFedPreTaxPlansAllocated(x) += Allocate
			GetFedAllocation += Allocate
		Next
	End Function
#End Region

#Region " Properties"
	''' <summary>
	''' Assigns the Fed Tax Obj defining Fed pre tax.  State objects will need to assign
	''' the State Tax Obj to define state pre tax deductions
	''' </summary>
	Friend Property FedTaxObj() As Altevia.TaxEngine.pbInterfaces.IFedTaxObj
		Get
			FedTaxObj = mFedTaxObj
		End Get
		Set(ByVal Value As Altevia.TaxEngine.pbInterfaces.IFedTaxObj)
			mFedTaxObj = Value
		End Set
	End Property
	Friend Property TotalEarnings() As Double
		Get
			TotalEarnings = mTotalEarnings
		End Get
		Set(ByVal Value As Double)
			mTotalEarnings = Value
		End Set
	End Property
	Friend Property FedNonTaxableEarnings() As Double
		Get
			FedNonTaxableEarnings = mFedNonTaxableEarnings
		End Get
		Set(ByVal Value As Double)
			mFedNonTaxableEarnings = Value
		End Set
	End Property
	Friend Property StateNonTaxableEarnings() As Double
		Get
			StateNonTaxableEarnings = mStateNonTaxableEarnings
		End Get
		Set(ByVal Value As Double)
			mStateNonTaxableEarnings = Value
		End Set
	End Property

#End Region

#Region "Interface Properties"
	''' <summary>
	''' The value of the earnings excluded from the taxes calculation because they were
	''' flat rate earnings.
	''' </summary>
	Public Property FedFlatRateExcluded() As Double
		Get
            ' Reads are public through the interface, while the setter is Friend and so limited to
            ' this assembly.
            Return mFedFlatRateExcluded

        End Get
        Friend Set(ByVal Value As Double)
            mFedFlatRateExcluded = Value
        End Set
	End Property
	''' <summary>
	''' The value of the Imputed Amt for the life insurance.
	''' </summary>
	Public Property ImputedAmount() As Double
		Get
            Return mImputedAmt
        End Get
        Friend Set(ByVal Value As Double)
            mImputedAmt = Value
        End Set
	End Property
	''' <summary>
	''' The value of the tax calculated on the earnings that were taxed at a flat rate.
	''' </summary>
	Public Property FedFlatRateTax() As Double
		Get
            Return mFedFlatRateTax

		End Get
        Friend Set(ByVal Value As Double)
            mFedFlatRateTax = Value
        End Set
	End Property
#End Region

#Region "Interface Methods"
	''' <remarks>
	''' Does not appear to be used by Transaction 22 or 42
	''' </remarks>
	Friend Default ReadOnly Property ExcludedAmts(ByVal Index As Integer) As Double
		Get
			' Indexes 0 to 10 are the federal exclusion slots. Higher indexes go to the earnings
			' collection's default indexer, and a negative index fails on the array.
			If Index < 11 Then
				Return mExcludedAmts(Index)
			End If
			Return mEarnings(Index)
		End Get
	End Property
	''' <summary>
	''' Gets the total amount of earnings excluded.
	''' </summary>
	''' <param name="ObjId">Fed or state</param>
	''' <param name="ExcludeCode">What is being excluded</param>
	''' <remarks>
	''' 4/11/07 Referencing wrong list resulting in an error trying to process Transaction 42
	''' </remarks>
	Public Function GetExcludedAmt(ByVal ObjId As pbTaxObjId, ByVal ExcludeCode _
	  As pbExclude) As Double Implements pbInterfaces.IEarningsWrapper.GetExcludedAmt
		' Federal amounts come from this wrapper's array, and any other id reads the earnings
		' collection's default indexer.
		If ObjId = pbTaxObjId.Fed Then
			Return mExcludedAmts(ExcludeCode)
		Else
			Return mEarnings(ExcludeCode)
		End If
	End Function
	''' <summary>
	''' Valid for plan indexes 0 to 5 only. The values are those left by the last Allocate, or
	''' restored after a GetFlatTax description pass.
	''' </summary>
	Friend Function FedPreTaxPlanAllocated(ByVal Index As pbPreTaxType) As Double
		Return mFedPreTaxPlansAllocated(Index)
	End Function
	''' <summary>
	''' Returns the earnings amount
	''' </summary>
	''' <param name="ObjId">Determines whether thus function is returning federal or state
	''' taxable wages</param>
	''' <remarks>
	'''	Transaction 42 uses this to obtain the state wages, in the process however the Fed
	'''	automatically gets calculated
	'''	
	'''	Transaction 22 uses the function with the fed object to return the Fed Taxable 
	'''	income.  Transaction 22 also uses this function to obtain total state wages
	''' </remarks>
	Public Function TaxableEarnings(ByVal ObjId As pbTaxObjId, ByVal Excluded _
	  As pbExclude, ByVal PreTaxRecognizer As pbInterfaces.IPreTaxRecognizer) As Double _
		Implements pbInterfaces.IEarningsWrapper.TaxableEarnings

		' Federal withholding uses the stored federal recognizer and the flat-rate allocations,
		' and ignores the PreTaxRecognizer argument; other federal exclusions use the argument.
		' For other ids, pbTaxTypeFed rather than pbWithHoldingStatus selects the withholding
		' path, and the earnings collection does the work.
		If ObjId = pbTaxObjId.Fed Then
			If Excluded = pbExclude.pbWithHoldingStatus Then
				Return FedTaxableEarningsWH()
			Else
				Return FedTaxableEarningsOther(Excluded, PreTaxRecognizer)
			End If
		Else
			If Excluded = pbExclude.pbTaxTypeFed Then
				Return mEarnings.TaxableEarningsWH()
			Else
				Return mEarnings.TaxableEarningsOther(Excluded, PreTaxRecognizer)
			End If
		End If
	End Function
	''' <summary>
	''' Routes exactly like the overload above, and the chosen path appends its explanation lines to
	''' Desc. The returned amount matches the plain overload.
	''' </summary>
	Public Function TaxableEarnings(ByVal ObjId As pbTaxObjId, ByVal Excluded As pbExclude, ByVal PreTaxRecognizer As pbInterfaces.IPreTaxRecognizer, ByVal Desc As List(Of String)) As Double Implements pbInterfaces.IEarningsWrapper.TaxableEarnings

		If ObjId = pbTaxObjId.Fed Then
			If Excluded = pbExclude.pbWithHoldingStatus Then
				Return FedTaxableEarningsWH(Desc)
			Else
				Return FedTaxableEarningsOther(Excluded, PreTaxRecognizer, Desc)
			End If
		Else
			If Excluded = pbExclude.pbTaxTypeFed Then
				Return mEarnings.TaxableEarningsWH(Desc)
			Else
				Return mEarnings.TaxableEarningsOther(Excluded, PreTaxRecognizer, Desc)
			End If
		End If
	End Function

	''' <summary>
	''' Starts from total earnings and subtracts federal non-taxable, the withholding exclusion, and
	''' the flat-rate earnings. For each recognized plan it then subtracts only the part not already
	''' allocated to flat-rate lines, so that part is not removed twice. Example: total 2000,
	''' flat-rate excluded 500, and a 401(k) of 100 with 25 allocated gives 2000 - 500 - 75 = 1425.
	''' </summary>
	Private Function FedTaxableEarningsWH() As Double
		Dim ExcludedAmount As Double = mTotalEarnings
		ExcludedAmount -= mFedNonTaxableEarnings
		ExcludedAmount -= mExcludedAmts(pbExclude.pbWithHoldingStatus)
		ExcludedAmount -= mFedFlatRateExcluded
		For x As Integer = 0 To 5
			If mFedPreTaxRecognizer.RecognizePreTax(x) Then
				ExcludedAmount -= mPreTaxPlans.PlanAmount(x) - mFedPreTaxPlansAllocated(x)
			End If
		Next
		Return ExcludedAmount

	End Function
	''' <summary>
	''' Unlike the withholding path, flat-rate earnings stay in, and every plan the caller's
	''' recognizer accepts is subtracted in full.
	''' </summary>
	Private Function FedTaxableEarningsOther(ByVal Excluded As pbExclude, ByVal PreTaxRecognizer As pbInterfaces.IPreTaxRecognizer) As Double
		Dim ExcludedAmount As Double = mTotalEarnings
		ExcludedAmount -= mFedNonTaxableEarnings
		ExcludedAmount -= mExcludedAmts(Excluded)
		For x As Integer = 0 To 5
			If PreTaxRecognizer.RecognizePreTax(x) Then
				ExcludedAmount -= mPreTaxPlans.PlanAmount(x)
			End If
		Next
		Return ExcludedAmount

	End Function
	''' <summary>
	''' Follows the plain withholding calculation step for step and returns the same figure. A step
	''' is described only when its amount is nonzero, and PreTaxAmt holds the running value before
	''' each step for the message.
	''' </summary>
	Private Function FedTaxableEarningsWH(ByVal Desc As List(Of String)) As Double
		Dim ExcludedAmount As Double = 0
		Dim PreTaxAmt As Double = 0
		Dim PlanAmt As Double = 0
		Dim Typ As Integer
		Dim s As String = ""
		ExcludedAmount = mTotalEarnings
		If mFedNonTaxableEarnings <> 0 Then
			ExcludedAmount -= mFedNonTaxableEarnings
			s = String.Format("{0:C} less Federal non-taxable of {1:C} is {2:C}", mTotalEarnings, _
			   mFedNonTaxableEarnings, ExcludedAmount)
			Desc.Add(s)
		End If
		If mExcludedAmts(pbExclude.pbWithHoldingStatus) <> 0 Then
			PreTaxAmt = ExcludedAmount
			ExcludedAmount -= mExcludedAmts(pbExclude.pbWithHoldingStatus)
			s = String.Format("{0:C} less excluded of {1:C} is {2:C}", PreTaxAmt, _
			  mExcludedAmts(pbExclude.pbWithHoldingStatus), ExcludedAmount)
			Desc.Add(s)
		End If
		If mFedFlatRateExcluded <> 0 Then
			PreTaxAmt = ExcludedAmount
			ExcludedAmount -= mFedFlatRateExcluded
			s = String.Format("{0:C} less earnings of {1:C}, taxed at flat rate is {2:C}", PreTaxAmt, _
			  mFedFlatRateExcluded, ExcludedAmount)
			Desc.Add(s)

		End If
		For Typ = 0 To 5
			If mFedPreTaxRecognizer.RecognizePreTax(Typ) Then
				If mPreTaxPlans.PlanAmount(Typ) <> 0 Then
					PreTaxAmt = ExcludedAmount
					PlanAmt = mPreTaxPlans.PlanAmount(Typ)
					' When part of the plan went to flat-rate lines, an extra line explains the
					' reduction, and the subtraction line that follows shows the reduced amount.
					If mFedPreTaxPlansAllocated(Typ) <> 0 Then
						PlanAmt = PlanAmt - mFedPreTaxPlansAllocated(Typ)
						s = "{0} of {1:C} less amount allocated to flat rate calculations of {2:C} is {3:C}"
						s = String.Format(s, Names(Typ), mPreTaxPlans.PlanAmount(Typ), mFedPreTaxPlansAllocated(Typ), PlanAmt)
						Desc.Add(s)
					End If
					ExcludedAmount = ExcludedAmount - PlanAmt
					s = "{0:C} less {1:C}({2}) is {3:C}"
					s = String.Format(s, PreTaxAmt, PlanAmt, Names(Typ), ExcludedAmount)
					Desc.Add(s)
				End If
			End If
		Next
		Return ExcludedAmount
	End Function
	''' <summary>
	''' Returns the same result as the plain non-withholding version, adding one description line
	''' per nonzero step.
	''' </summary>
	Private Function FedTaxableEarningsOther(ByVal Excluded As pbExclude, ByVal PreTaxRecognizer As pbInterfaces.IPreTaxRecognizer, ByVal Desc As List(Of String)) As Double
		Dim ExcludedAmount As Double = 0
		Dim PreTaxAmt As Double = 0
		Dim PlanAmt As Double = 0
		Dim Typ As Integer
		Dim s As String = ""
		ExcludedAmount = mTotalEarnings
		If mFedNonTaxableEarnings <> 0 Then
			ExcludedAmount -= mFedNonTaxableEarnings
			s = String.Format("{0:C} less Fedaral non-taxable of {1:C} is {2:C}", mTotalEarnings, _
			   mFedNonTaxableEarnings, ExcludedAmount)
			Desc.Add(s)
		End If
		If mExcludedAmts(Excluded) <> 0 Then
			PreTaxAmt = ExcludedAmount
			ExcludedAmount -= mExcludedAmts(Excluded)
            s = String.Format("{0:C} less excluded of {1:C} is {2:C}", PreTaxAmt, mExcludedAmts(Excluded), ExcludedAmount)
            Desc.Add(s)
		End If
		For Typ = 0 To 5
			If PreTaxRecognizer.RecognizePreTax(Typ) Then
                If mPreTaxPlans.PlanAmount(Typ) <> 0 Then
                    PreTaxAmt = ExcludedAmount
                    ExcludedAmount -= mPreTaxPlans.PlanAmount(Typ)
                    s = String.Format("{0:C} less {1:C}({2}) is {3:C}", PreTaxAmt, mPreTaxPlans.PlanAmount(Typ), Names(Typ), ExcludedAmount)
                    Desc.Add(s)
                End If
			End If
		Next
		Return ExcludedAmount
	End Function
	''' <summary>
	''' Gives each flat-rate line its own stored rate back. The value does not change, but it passes
	''' through the FedFlatRate and StateFlatRate setters so the lines redo their rate-based work.
	''' </summary>
	Friend Sub ReAllocatePreTax()
		Dim el As alteviaEarningsLine
		For Each el In mEarnings.mFedFlatRateLines
			el.FedFlatRate = el.mFedFlatRate
		Next
		For Each el In mEarnings.mStateFlatRateLines
			el.StateFlatRate = el.mStateFlatRate
		Next
	End Sub
	''' <summary>
	''' Returns the total earnings 
	''' </summary>
	''' <remarks>
	''' Called by Transaction 22
	''' </remarks>
	Public Function GetTotalEarnings(ByVal ObjId As pbTaxObjId) As Double Implements pbInterfaces.IEarningsWrapper.GetTotalEarnings
		' The federal total is this wrapper's own, and any other id reads the earnings
		' collection's total.
		If ObjId = pbTaxObjId.Fed Then
			Return TotalEarnings
		Else
			Return mEarnings.TotalEarnings
		End If

	End Function
	''' <summary>
	'''	Called by transaction 22 and 42.  
	''' </summary>
	Public Function GetFlatTax(ByVal ObjId As pbTaxObjId) As Double Implements pbInterfaces.IEarningsWrapper.GetFlatTax
		' Returns stored totals without recalculating, so Calculate must have run first.
		If ObjId = pbTaxObjId.Fed Then
			Return mFedFlatRateTax
		Else
			Return mEarnings.StateFlatRateTax
		End If
	End Function
	Public Function GetFlatTax(ByVal ObjId As pbTaxObjId, ByVal Desc As List(Of String)) As Double Implements pbInterfaces.IEarningsWrapper.GetFlatTax
		Dim el As alteviaEarningsLine
		Dim Tot As Double
		Dim s As String
		Dim Count As Integer
		Dim PreTaxAmt As Double

		If ObjId = pbTaxObjId.Fed Then
			Tot = 0
			Count = 0
			' GetFedAllocation is rerun below only to show each line's share, and it adds into
			' mFedPreTaxPlansAllocated. The array is therefore copied here and restored after the
			' loop, leaving the Calculate allocations unchanged.
			Dim SavedAllocated() As Double = CType(mFedPreTaxPlansAllocated.Clone(), Double())
			For Each el In mEarnings.mFedFlatRateLines
				s = ""
				' The share is taken before the zero-tax check, so skipped lines also add to the
				' array until it is restored.
				PreTaxAmt = GetFedAllocation(el)
				If el.mFedFlatRateTax = 0 Then
					Continue For
				End If
				Count += 1
				Tot += el.mFedFlatRateTax
				If PreTaxAmt = 0 Then
					' Rates are stored as fractions and multiplied by 100 for display, so 0.22
					' shows as 22 percent.
					s = [String].Format("{0:C} taxed at a fixed rate of {1:F}% is {2:C}", el.mAmount, _
					   el.mFedFlatRate * 100, el.mFedFlatRateTax)
				Else
					s = [String].Format("{0:C} less allocated pre-tax of {1:C} taxed at a fixed rate of {2:F}% is {3:C}", el.mAmount, _
					   PreTaxAmt, el.mFedFlatRate * 100, el.mFedFlatRateTax)
				End If
				Desc.Add(s)
			Next
			Array.Copy(SavedAllocated, mFedPreTaxPlansAllocated, SavedAllocated.Length)
			' A total line is added only when more than one line carried tax. The value returned
			' is the stored federal total, not Tot.
			If Count > 1 Then
				s = String.Format("Total Flat Rate Tax is {0:C}", Tot)
				Desc.Add(s)
			End If
			Return mFedFlatRateTax
		Else
			Tot = 0
			Count = 0
			' The state branch repeats the same copy-and-restore, protecting the earnings
			' collection's state allocation array around GetStateAllocation.
			Dim SavedAllocated() As Double = CType(mEarnings.mStatePreTaxPlansAllocated.Clone(), Double())
			For Each el In mEarnings.mStateFlatRateLines
				s = ""
				PreTaxAmt = mEarnings.GetStateAllocation(el)
				If el.mStateFlatRateTax = 0 Then
					Continue For
				End If
				Count += 1
				Tot += el.mStateFlatRateTax
				If PreTaxAmt = 0 Then
					s = "{0:C} at fixed rate of {1:F}% is {2:C}"
					s = String.Format(s, el.mAmount, el.mStateFlatRate * 100, el.mStateFlatRateTax)
				Else
					s = "{0:C} less allocated pre-tax of {1:C} at fixed rate of {2:F}% is {3:C}"
					s = String.Format("{0:C} less allocated pre-tax of {1:C} at fixed rate of {2:F}% is {3:C}", _
					   el.mAmount, PreTaxAmt, el.mStateFlatRate * 100, el.mStateFlatRateTax)
				End If
				Desc.Add(s)
			Next
			Array.Copy(SavedAllocated, mEarnings.mStatePreTaxPlansAllocated, SavedAllocated.Length)
			If Count > 1 Then
				s = String.Format("Total Flat Rate Tax is {0:C}", Tot)
				Desc.Add(s)
			End If
			Return mEarnings.StateFlatRateTax
		End If
	End Function
	''' <summary>
	'''	Called by transaction 22 and 42
	''' </summary>
	''' <remarks>
	'''	When called by Transaction 22 testing was only done to ensure a value was returned.
	'''	The only earnings that seem to be excluded to the best of my knowledge is for tips.
	'''	A value of zero was always returned for federal.  Not sure if this should be the case
	'''	or not.
	''' </remarks>
	Public Function GetNonTaxableEarnings(ByVal ObjId As pbTaxObjId) As Double Implements pbInterfaces.IEarningsWrapper.GetNonTaxableEarnings
		' The state figure comes from the earnings collection, not from this wrapper's own
		' StateNonTaxableEarnings property.
		If ObjId = pbTaxObjId.Fed Then
			Return FedNonTaxableEarnings
		Else
			Return mEarnings.StateNonTaxableEarnings
		End If
	End Function
#End Region


#Region " Temporary members for testing purposes"
	''' <summary>
	''' Index 0 gives total earnings less the child-support exclusion. Any other index that passes
	''' the bound check, including a negative one, gives the total less the SUI employer exclusion,
	''' rounded to cents. Example: a total of 2000 with 150 excluded for child support gives
	''' 1850.00. Indexes above 1 throw ArgumentException.
	''' </summary>
	Friend ReadOnly Property CalcDedAmt(ByVal Index As Integer) As Double
		Get
			Dim Dbl As Double

			If Index > mCalcDedRates.Length - 1 Then
				Throw New ArgumentException("Index out of Range.")
			End If
			If Index = 0 Then
				Dbl = mExcludedAmts(pbExclude.pbCourtOrderedChildSupport)
			Else
				Dbl = mExcludedAmts(pbExclude.pbSUIER)
			End If
			Dbl = TotalEarnings - Dbl
			Return [Math].Round(Dbl, 2, MidpointRounding.AwayFromZero)
		End Get
	End Property
#End Region

	''' <summary>
	''' Both 401(k) limits come from the parent TaxWrapper, so mParentWrapper must be assigned
	''' before either is read.
	''' </summary>
	Friend ReadOnly Property Plan401kCatchUpContributionLimit() As Double
		Get
			Return mParentWrapper.Max401CatchupContribution
		End Get
	End Property
	Friend ReadOnly Property Plan401kContributionLimit() As Double
		Get
			Return mParentWrapper.Max401RegularContribution
		End Get
	End Property

	Friend Property FedPreTaxRecognizer() As Altevia.TaxEngine.pbInterfaces.IPreTaxRecognizer
		Get
			Return mFedPreTaxRecognizer
		End Get
		Set(ByVal Value As Altevia.TaxEngine.pbInterfaces.IPreTaxRecognizer)
			Dim el As alteviaEarningsLine
			' Stored before the loop so any work the line setters trigger already sees the new
			' recognizer.
			mFedPreTaxRecognizer = Value
			For Each el In mEarnings.mFedFlatRateLines
				'Reassign the flat rate, recalculates the flate rate adding in the new
				'pre-tax plans allocated amounts
				el.FedFlatRate = el.mFedFlatRate
			Next

		End Set
	End Property

	''' <summary>
	''' MemberwiseClone copies references, so the arrays and both child objects are cloned
	''' separately and the children's parent pointers moved to the copy. Without that, the copy's
	''' children would still report to the original. Names, the recognizer, the tax object and
	''' mParentWrapper stay shared.
	''' </summary>
	Public Function Clone() As Object Implements System.ICloneable.Clone
		Dim c As alteviaEarningsWrapper = CType(MyBase.MemberwiseClone(), alteviaEarningsWrapper)
		'We could, if need be implement cloneable for the elements
		'within this class before setting them.
		c.mCalcDedRates = mCalcDedRates.Clone
		c.mEarnings = mEarnings.Clone
		c.mExcludedAmts = mExcludedAmts.Clone
		c.mFedPreTaxPlansAllocated = mFedPreTaxPlansAllocated.Clone
		c.mPreTaxPlans = mPreTaxPlans.Clone
		c.mEarnings.mParent = c
		c.mPreTaxPlans.mParent = c
		Return c
	End Function
End Class
#End Region

#Region "balPreTaxPlan"
<System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)> _
Partial Friend Class alteviaPreTaxPlan
	Implements Altevia.TaxEngine.pbInterfaces.IPreTaxPlan
	Implements System.ICloneable
	''' <summary>
	''' These fields hold the settings of one pre-tax plan: its description, rate, fixed amount and
	''' plan type.
	''' </summary>
	Friend mDesc As String
	Friend mRate As Double
	Friend mFixedAmt As Double
	Friend mType As pbPreTaxType

	''' <summary>
	''' The computed amount in mAmt is only read here, through Amount, and the year-to-date amount
	''' is stored exactly as given.
	''' </summary>
	Friend mAmt As Double
	Friend mYTDAmt As Double
	''' <summary>
	''' Assigns fields directly, so creating a plan does not trigger the parent recalculation that
	''' the setters cause.
	''' </summary>
	Friend Sub New(ByVal Parent As alteviaPreTaxPlans, ByVal Type As pbPreTaxType)
		mParent = Parent
		mType = Type

	End Sub
	Public ReadOnly Property Amount() As Double Implements pbInterfaces.IPreTaxPlan.Amount
		Get
			Return mAmt

		End Get
	End Property

	Public Property Description() As String Implements pbInterfaces.IPreTaxPlan.Description
		Get
			Return mDesc
		End Get
		Set(ByVal Value As String)
			mDesc = Value
		End Set
	End Property

	Public Property FixedAmt() As Double Implements pbInterfaces.IPreTaxPlan.FixedAmt
		Get
			Return mFixedAmt
		End Get
		Set(ByVal Value As Double)
			' Rounded to cents with midpoints away from zero before the parent collection
			' recalculates.
			mFixedAmt = [Math].Round(Value, 2, MidpointRounding.AwayFromZero)
            mParent.Calculate()
		End Set
	End Property

	''' <summary>
	''' Rate, FixedAmt and Type each make the parent collection recalculate on every set;
	''' Description and YTDAmt do not.
	''' </summary>
	Public Property Rate() As Double Implements pbInterfaces.IPreTaxPlan.Rate
		Get
			Return mRate
		End Get
		Set(ByVal Value As Double)
			mRate = Value
            mParent.Calculate()
		End Set
	End Property

	Public Property Type() As pbPreTaxType Implements pbInterfaces.IPreTaxPlan.Type
		Get
			Return mType
		End Get
		Set(ByVal Value As pbPreTaxType)
			mType = Value
            mParent.Calculate()
		End Set
	End Property

	Public Property YTDAmt() As Double Implements pbInterfaces.IPreTaxPlan.YTDAmt
		Get
			Return mYTDAmt
		End Get
		Set(ByVal Value As Double)
			mYTDAmt = Value
		End Set
	End Property
	''' <summary>
	''' Makes a shallow copy, so the clone shares mParent with the original until the caller
	''' repoints it.
	''' </summary>
	Public Function Clone() As Object Implements System.ICloneable.Clone
		Return MemberwiseClone()
	End Function

End Class
#End Region
