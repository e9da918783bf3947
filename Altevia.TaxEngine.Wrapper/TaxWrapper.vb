' Presents one tax catalog, a federal tax object and one state tax object as a single COM-visible
' calculator with flat properties. The constructors build the catalog and pick both objects
' through GetTaxObj by effective or implementation date. They also wire the shared earnings
' wrapper and pay-period manager into those objects. Changing a date, the catalog or the state
' re-selects the objects and rebuilds the local-tax list. Calculate runs earnings, then federal,
' then state, and while net pay is locked GrossUp adjusts one earnings line until the computed net
' pay meets the target. Most other members read or write fixed EmployeeTaxes entries, and errors
' are stored in mError, raised through ErrorOccured and cleared when GetError is read.
Option Compare Text
Option Strict On
Option Explicit On

Imports Altevia.TaxEngine.pbInterfaces

<ComClass(TaxWrapper.ClassId, TaxWrapper.InterfaceId, TaxWrapper.EventsId)> _
Partial Public Class TaxWrapper
    Implements ICloneable
#Region " COM Guid's "
    ''' <summary>
    ''' These three GUIDs are the class, interface and events identities that the ComClass attribute
    ''' registers, so COM clients bind to these exact values.
    ''' </summary>
    Public Const ClassId As String = "580d8ca7-c428-4f87-b401-078e1f4394dd"
    Public Const InterfaceId As String = "04d4de20-4f02-418d-93db-4f3ea4a7fb2e"
    Public Const EventsId As String = "a7d810c7-b84a-4f0d-a409-8518239510b5"
#End Region

    ''' <summary>
    ''' Source of every federal and state tax object; SelectCatalog replaces it, and GetTaxObj reads
    ''' from whichever catalog is current.
    ''' </summary>
    Private mCatalog As TaxCatalog.Catalog
    ''' <summary>
    ''' Last error code, set by SetError or by the parameterless constructor and reset to 0 each
    ''' time GetError is read.
    ''' </summary>
    Private mError As Integer
    ''' <summary>
    ''' GetTaxObj hands this single pay-period manager to every object it selects, so federal and
    ''' state calculations share one pay-period setting; Clone gives the copy its own.
    ''' </summary>
    Private mPayPeriodMgr As New TaxObjects.alteviaPayPeriod
    Private mFedTaxObj As ITaxObject
    Private mStateTaxObj As ITaxObject
    ''' <summary>
    ''' Holds the earnings lines and pre-tax plans that both tax objects calculate from; its
    ''' FedTaxObj has to be reassigned whenever the federal object is replaced, as the date setters,
    ''' SwitchToDate and Clone do.
    ''' </summary>
    Private mEarningsWrapper As New alteviaEarningsWrapper
    Private mEffectiveDate As Date
    Private mImplementationDate As Date
    ''' <summary>
    ''' Chooses which of the two dates GetTaxObj selects by; the EffectiveDate setter clears it and
    ''' the ImplementationDate setter sets it.
    ''' </summary>
    Private mUseImplementationDate As Boolean = False
    ''' <summary>
    ''' Holds the gross-up target while net pay is locked; otherwise it holds the last value worked
    ''' out by the NetPay or NetPayDesc getter.
    ''' </summary>
    Private mNetPay As Double
    Private mNetPayLocked As Boolean
    Private mDescribeCalc As Boolean
    ''' <summary>
    ''' Stored rounded to cents by its property setter.
    ''' </summary>
    Private mEstimatedAnnualEarnings As Double
    Private mMarginalMode As Boolean
    ''' <summary>
    ''' True when mOtherTaxes has at least one entry; every StLocTax property checks it before
    ''' indexing the list.
    ''' </summary>
    Private mHasOtherTaxes As Boolean
    ''' <summary>
    ''' The state's taxes that are neither withholding nor exemption, in EmployeeTaxes order;
    ''' StLocTax1 to StLocTax4 map to positions 0 to 3. It stays Nothing until SelectState runs.
    ''' </summary>
    Private mOtherTaxes As TaxObjects.alteviaTaxes
    ''' <summary>
    ''' Taken from the state object's HasWHTax in SelectState; it gates the state properties that
    ''' use EmployeeTaxes(0) as withholding.
    ''' </summary>
    Private mHasWithholding As Boolean
    ''' <summary>
    ''' Allowance prompt slots found by SelectState in the state withholding tax: Allow1 is the
    ''' first QtyPerYear prompt and Allow2 a later one. An index stays -1 when its prompt is absent,
    ''' and IsQty turns False when the prompt's subtype is DollarsPerYear.
    ''' </summary>
    Private mHasAllow1 As Boolean
    Private mAllow1IsQty As Boolean
    Private mHasAllow2 As Boolean
    Private mAllow2IsQty As Boolean
    Private mAllow1Index As Integer
    Private mAllow2Index As Integer
    ''' <summary>
    ''' Set while GrossUp runs so that the Calculate calls it makes neither start another gross-up
    ''' nor raise CalcCompleted on each pass.
    ''' </summary>
    Private mDoingGrossup As Boolean = False
    ''' <summary>
    ''' While True, Calculate and CalculateStateOnly return at once, so callers can set many inputs
    ''' without triggering a recalculation after each one.
    ''' </summary>
    Private mLoading As Boolean
    ''' <summary>
    ''' Positions of Social Security, Medicare and the Medicare surtax in the federal EmployeeTaxes,
    ''' filled in by GetTaxObj when it selects a federal object; -1 means not found.
    ''' </summary>
    Private mSSIndex As Integer = -1
    Private mMCIndex As Integer = -1
    Private mMCSurTaxIndex As Integer = -1
    ''' <summary>
    ''' Smallest nonzero starting amount of a zero-rate state bracket, worked out by GetTaxObj;
    ''' Double.MaxValue when the state has no such bracket.
    ''' </summary>
    Private MStateMax As Double = Double.MaxValue
    ''' <summary>
    ''' When True, the Max401 properties return the federal object's contribution limits; when
    ''' False, they return Double.MaxValue.
    ''' </summary>
    Private mApply401kLimits As Boolean = True


#Region " TaxObj compatablity handler stuff "
#Region " Events "
    ''' <summary>
    ''' ErrorOccured carries the code stored by SetError. CalcCompleted marks the end of a whole
    ''' calculation, a gross-up or a reset. GrossUpLineAssigned fires when GrossUp claims an
    ''' earnings line. NetPayUnlocked passes the gross-up line index as it was just before it is
    ''' cleared.
    ''' </summary>
    Public Event ErrorOccured(ByVal ErrorCode As Integer)
    Public Event CalcCompleted()
    Public Event GrossUpLineAssigned()
    Public Event NetPayUnlocked(ByVal OldLine As Integer)
#End Region
#Region " Constructors "

    ''' <summary>
    ''' Parameterless constructor for COM clients. A catalog failure is shown in a message box
    ''' rather than thrown, and the license-file message is recorded as error code 10001 for
    ''' GetError. The federal object must be selected before the earnings wrapper is wired, because
    ''' the wrapper takes both its tax object and its pre-tax recognizer from it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Try
            mCatalog = New TaxCatalog.Catalog
        Catch ex As Exception
            MsgBox(ex.Message)
            If ex.Message = "Missing or Invalid License File" Then mError = 10001
        End Try
        If mCatalog.IsDemo Then MsgBox("Demo!")
        ' Both dates start at the current time with effective-date mode active, so GetTaxObj
        ' selects by effectivity date.
        mEffectiveDate = Now
        mImplementationDate = Now
        mFedTaxObj = GetTaxObj(pbTaxObjId.Federal)
        ' The casts require the federal object to implement IFedTaxObj and be a alteviaTaxObject;
        ' otherwise InvalidCastException is thrown here.
        mEarningsWrapper.FedTaxObj = DirectCast(mFedTaxObj, IFedTaxObj)
        ' The earnings wrapper receives the federal withholding recognizer, while the earnings get
        ' a fresh recognizer built with False until SelectState substitutes the state's
        ' recognizer.
        mEarningsWrapper.FedPreTaxRecognizer = DirectCast(mFedTaxObj, TaxObjects.alteviaTaxObject).PreTaxRecognizerWh
        mEarningsWrapper.mEarnings.PreTaxRecognizer = New TaxObjects.alteviaPreTaxRecognizer(False)
        mEarningsWrapper.mParentWrapper = Me
        ' Selected by the generic State id; this call also recomputes MStateMax. mOtherTaxes is
        ' still Nothing, so RelinkStateTaxes does nothing until SelectState runs.
        mStateTaxObj = GetTaxObj(pbTaxObjId.State)
    End Sub

    ''' <summary>
    ''' Builds the wrapper for a given tax year, region and demo flag, and rethrows a catalog
    ''' failure as an ApplicationException that names the year.
    ''' </summary>
    Friend Sub New(ByVal TheYear As Integer, ByVal Region As Integer, ByVal demo As Boolean)
        MyBase.New()
        Try
            mCatalog = New TaxCatalog.Catalog(TheYear, Region, demo)
        Catch ex As Exception
            Throw New ApplicationException("Catalog could not be created for " & TheYear.ToString & ": " & ex.Message)
        End Try
        ' For a year earlier than the current one, both dates become 31 December of that year, so
        ' selection picks that year's last version. With current year Y and TheYear Y-1, both
        ' dates are 31 December of Y-1; with TheYear Y or later, both are Now.
        If Now.Year > TheYear Then
            Dim NewDate As Date = New Date(TheYear, 12, 31)
            mEffectiveDate = NewDate
            mImplementationDate = NewDate
        Else
            mEffectiveDate = Now
            mImplementationDate = Now
        End If
        ' Same wiring as the parameterless constructor: federal object first, then the earnings
        ' wrapper links, then the generic state object.
        mFedTaxObj = GetTaxObj(pbTaxObjId.Federal)
        mEarningsWrapper.FedTaxObj = DirectCast(mFedTaxObj, IFedTaxObj)
        mEarningsWrapper.FedPreTaxRecognizer = DirectCast(mFedTaxObj, TaxObjects.alteviaTaxObject).PreTaxRecognizerWh
        mEarningsWrapper.mEarnings.PreTaxRecognizer = New TaxObjects.alteviaPreTaxRecognizer(False)
        mEarningsWrapper.mParentWrapper = Me
        mStateTaxObj = GetTaxObj(pbTaxObjId.State)
    End Sub
#End Region
#Region " Catalog, etc. stuff "
    ''' <summary>
    ''' Replaces the catalog with the one for TheDate's year, then goes through a date property
    ''' setter so both tax objects are re-selected from the new catalog. The catalog must be
    ''' replaced first, or the setter would select from the old one.
    ''' </summary>
    Friend Sub SelectCatalog(ByVal TheDate As Date, ByVal Region As Integer, ByVal Demo As Boolean, ByVal UseImpDate As Boolean)
        Try
            mCatalog = New TaxCatalog.Catalog(TheDate.Year, Region, Demo)
        Catch ex As Exception
            Throw New Exception("Catalog could not be created for " & TheDate.Year.ToString & ": " & ex.Message)
        End Try
        ' Either setter also switches the selection mode, so UseImpDate decides which date governs
        ' from now on.
        If UseImpDate Then
            ImplementationDate = TheDate
        Else
            EffectiveDate = TheDate
        End If
    End Sub

    Public Property Loading() As Boolean
        Get
            Return mLoading
        End Get
        Set(ByVal value As Boolean)
            mLoading = value
        End Set
    End Property

    ''' <summary>
    ''' Asks the catalog each time, so it follows any catalog SelectCatalog installs.
    ''' </summary>
    Public ReadOnly Property IsDemo() As Boolean
        Get
            Return mCatalog.IsDemo
        End Get
    End Property

    Public ReadOnly Property FedTaxObj() As ITaxObject
        Get
            Return mFedTaxObj
        End Get
    End Property
    Public ReadOnly Property StateTaxObj() As ITaxObject
        Get
            Return mStateTaxObj
        End Get
    End Property
    ''' <summary>
    ''' Hands out the earnings wrapper's own plan and earnings collections rather than copies, so
    ''' changes made through them feed the next Calculate.
    ''' </summary>
    Public ReadOnly Property PreTaxPlans() As IPreTaxPlans
        Get
            Return mEarningsWrapper.mPreTaxPlans
        End Get
    End Property
    Public ReadOnly Property Earnings() As IEarnings
        Get
            Return mEarningsWrapper.mEarnings
        End Get
    End Property
    ''' <summary>
    ''' Fetches the object for ObjId from the catalog by the date of the active mode and attaches
    ''' the shared pay-period manager. As a side effect, a federal result resets the SS and Medicare
    ''' indices and a state result recomputes MStateMax.
    ''' </summary>
    Private Function GetTaxObj(ByVal ObjId As pbTaxObjId) As ITaxObject
        Dim TheTaxObj As ITaxObject
        If mUseImplementationDate Then
            TheTaxObj = mCatalog.SelectByImplementationDate(ObjId, mImplementationDate)
        Else
            TheTaxObj = mCatalog.SelectByEffectivityDate(ObjId, mEffectiveDate)
        End If
        TheTaxObj.PayPeriodMgr = mPayPeriodMgr
        If TheTaxObj.TaxObjId = pbTaxObjId.Federal Then
            Dim I As Integer
            ' Starts at 1 because entry 0 is federal withholding. Medicare is taken to be the
            ' entry right after SS, and the surtax the one after that only if one exists. With 5
            ' entries and SS at 2, Medicare is 3 and the surtax 4; with 4 entries, the surtax
            ' index becomes -1. If no SS entry is found, the indices keep their earlier values.
            For I = 1 To TheTaxObj.EmployeeTaxes.Count - 1
                If TheTaxObj.EmployeeTaxes.Item(I).TaxDescription.ShortName = "SS" Then
                    mSSIndex = I
                    mMCIndex = I + 1
                    If mMCIndex < TheTaxObj.EmployeeTaxes.Count - 1 Then mMCSurTaxIndex = I + 2 Else mMCSurTaxIndex = -1
                    Exit For
                End If
            Next
            ' A federal object carries no state maximum, so the value is reset to unlimited.
            MStateMax = Double.MaxValue
        Else 'state, we need to calculate the max deduction from w4
            ' For each table-rate definition of every state tax, each table yields its first
            ' zero-rate bracket that has a nonzero start, and the smallest of these becomes
            ' MStateMax. With brackets (0, 0%), (5000, 2%), (12000, 0%), the bracket starting at 0
            ' is passed over and 12000 is the table's candidate.
            MStateMax = Double.MaxValue
            Dim J As Integer
            For J = 0 To TheTaxObj.EmployeeTaxes.Count - 1
                With TheTaxObj.EmployeeTaxes.Item(J).TaxDescription
                    For Each TheTaxDef As ITaxDefinition In .TaxDefinitions
                        If TheTaxDef.TaxRateType = pbTaxRateType.Table Then
                            For Each TheTable As ITaxTable In TheTaxDef.TaxTables
                                For Each TheBracket As ITaxBracket In TheTable
                                    If TheBracket.TaxRate = 0 Then
                                        If TheBracket.StartingAmt <> 0 Then
                                            If TheBracket.StartingAmt < MStateMax Then MStateMax = TheBracket.StartingAmt
                                            ' Leaves only the bracket loop of the current table,
                                            ' so later tables are still checked for a lower start.
                                            Exit For
                                        End If
                                    End If
                                Next
                            Next
                        End If
                    Next
                End With
            Next

        End If
        Return TheTaxObj
    End Function
    Public ReadOnly Property ValidStates() As ILicensedTaxObjects
        Get
            Return mCatalog.LicensedObjects
        End Get
    End Property
    Public ReadOnly Property Region() As Integer
        Get
            Return mCatalog.Region
        End Get
    End Property
    Public ReadOnly Property TaxCatalogRevision() As String
        Get
            Return mCatalog.TaxCatalogRevisionCode
        End Get
    End Property
    ''' <summary>
    ''' Shared, so the available years can be read before any instance or catalog exists.
    ''' </summary>
    Public Shared ReadOnly Property AvailableYears() As Integer()
        Get
            Return TaxCatalog.Catalog.AvailableYears()
        End Get
    End Property
    Public ReadOnly Property CatalogYear() As Integer
        Get
            Return mCatalog.TaxYear
        End Get
    End Property
    Public ReadOnly Property CatalogRevisions() As ICatalogRevision()
        Get
            Return mCatalog.CatalogRevisions
        End Get
    End Property
    ''' <summary>
    ''' Although this is an instance property, it reads a shared catalog member, so it does not
    ''' depend on the catalog this instance holds.
    ''' </summary>
    Public ReadOnly Property AllCatalogRevisions() As List(Of List(Of ICatalogRevision))
        Get
            Return TaxCatalog.Catalog.AllCatalogRevisions
        End Get
    End Property
    Public ReadOnly Property PayPeriodMgr() As IPayPeriod
        Get
            Return mPayPeriodMgr
        End Get
    End Property
    ''' <summary>
    ''' Setting the date switches to effective-date mode and re-selects the federal object. The
    ''' earnings wrapper's federal link comes from its own GetTaxObj call rather than from
    ''' mFedTaxObj.
    ''' </summary>
    Public Property EffectiveDate() As Date
        Get
            Return mEffectiveDate
        End Get
        Set(ByVal Value As Date)
            mEffectiveDate = Value
            mUseImplementationDate = False
            mFedTaxObj = GetTaxObj(pbTaxObjId.Federal)
            mEarningsWrapper.FedTaxObj = DirectCast(GetTaxObj(pbTaxObjId.Federal), IFedTaxObj)
            ' The state is re-selected under its current id, so the chosen state survives a date
            ' change. Only the recognizer and local-tax list are refreshed; withholding and
            ' allowance fields keep the values SelectState gave them.
            If mStateTaxObj IsNot Nothing Then
                mStateTaxObj = GetTaxObj(mStateTaxObj.TaxObjId)
                RelinkStateTaxes()
            End If
        End Set
    End Property
    ''' <summary>
    ''' Mirror of EffectiveDate, but it switches to implementation-date mode.
    ''' </summary>
    Public Property ImplementationDate() As Date
        Get
            Return mImplementationDate
        End Get
        Set(ByVal Value As Date)
            mImplementationDate = Value
            mUseImplementationDate = True
            mFedTaxObj = GetTaxObj(pbTaxObjId.Federal)
            mEarningsWrapper.FedTaxObj = DirectCast(GetTaxObj(pbTaxObjId.Federal), IFedTaxObj)
            If mStateTaxObj IsNot Nothing Then
                mStateTaxObj = GetTaxObj(mStateTaxObj.TaxObjId)
                RelinkStateTaxes()
            End If
        End Set
    End Property
    Public ReadOnly Property UseingImpDate() As Boolean
        Get
            Return mUseImplementationDate
        End Get
    End Property
    ''' <summary>
    ''' Writes the date of the inactive mode straight to its field, then assigns the active one
    ''' through its setter. This does one re-selection and leaves the mode flag matching UseImp.
    ''' </summary>
    Public Sub ResetDates(ByVal Eff As Date, ByVal Imp As Date, ByVal UseImp As Boolean)
        If UseImp Then
            mEffectiveDate = Eff 'get this set even tho we are going to use imp
            ImplementationDate = Imp
        Else
            mImplementationDate = Imp
            EffectiveDate = Eff
        End If
    End Sub
    ''' <summary>
    ''' Maps the abbreviation to a catalog id through the licensed-object list. If no entry matches,
    ''' the generic State id stays, and "XX" forces it. The loop does not stop at a match, so the
    ''' last matching entry wins.
    ''' </summary>
    Public Sub SelectState(ByVal StAbr As String)
        Const StateType As pbTaxObjId = pbTaxObjId.State
        Dim StateId As pbTaxObjId = StateType
        StAbr = StAbr.ToUpper
        Dim I As Integer
        For Each ObjInfo As ITaxObjInfo In mCatalog.LicensedObjects()
            If ObjInfo.Abr = StAbr Then
                StateId = CType(ObjInfo.Id, pbTaxObjId)
            End If
        Next
        If StAbr = "XX" Then StateId = pbTaxObjId.State
        mStateTaxObj = GetTaxObj(StateId)
        ' Makes the earnings use the state object's withholding recognizer; the cast requires the
        ' state object to be the concrete TaxObjects class.
        mEarningsWrapper.mEarnings.PreTaxRecognizer = DirectCast(mStateTaxObj, TaxObjects.alteviaTaxObject).PreTaxRecognizerWh
        ' Every state-derived field is reset before the scan below, so nothing carries over from
        ' the previously selected state.
        mOtherTaxes = New TaxObjects.alteviaTaxes
        mHasOtherTaxes = False
        mHasWithholding = mStateTaxObj.HasWHTax
        mHasAllow1 = False
        mAllow1IsQty = True
        mAllow1Index = -1
        mHasAllow2 = False
        mAllow2IsQty = True
        mAllow2Index = -1
        ' Each state tax is sorted by type. Withholding taxes are searched for QtyPerYear prompts:
        ' the first fills Allow1 and each later one overwrites Allow2. Exemption taxes are
        ' skipped, and any other type is appended to mOtherTaxes, which gives the StLocTax
        ' numbering. The allowance indices are prompt positions, and the St properties read them
        ' from EmployeeTaxes(0).
        With mStateTaxObj.EmployeeTaxes()
            For I = 0 To .Count - 1
                Select Case .Item(I).TaxDescription.TaxType
                    Case pbTaxType.Withholding
                        Dim J As Integer
                        For J = 0 To .Item(I).TaxDescription.UIPrompts.Count - 1
                            Dim UIPrompt As IPrompt = .Item(I).TaxDescription.UIPrompts.Item(J)
                            If UIPrompt.Type = pbPromptType.QtyPerYear Then
                                If Not mHasAllow1 Then
                                    mHasAllow1 = True
                                    mAllow1Index = J
                                    If UIPrompt.SubType = pbPromptSubType.DollarsPerYear Then mAllow1IsQty = False
                                Else
                                    mHasAllow2 = True
                                    mAllow2Index = J
                                    If UIPrompt.SubType = pbPromptSubType.DollarsPerYear Then mAllow2IsQty = False
                                End If
                            End If
                        Next
                    Case pbTaxType.Exemption
                    Case Else 'other
                        mHasOtherTaxes = True
                        mOtherTaxes.Add(CType(.Item(I), TaxObjects.alteviaTax))
                End Select
            Next
        End With
    End Sub
    ''' <summary>
    ''' After SelectState has run, points the earnings recognizer and the local-tax list at the
    ''' current state object.
    ''' </summary>
    Private Sub RelinkStateTaxes()
        ' Returns early until SelectState has built mOtherTaxes, so a date change made before a
        ' state is chosen leaves the constructor's recognizer in place. Unlike SelectState, it
        ' leaves withholding and allowance fields unchanged.
        If mOtherTaxes Is Nothing OrElse mStateTaxObj Is Nothing Then Exit Sub
        mEarningsWrapper.mEarnings.PreTaxRecognizer = DirectCast(mStateTaxObj, TaxObjects.alteviaTaxObject).PreTaxRecognizerWh
        mOtherTaxes = New TaxObjects.alteviaTaxes
        mHasOtherTaxes = False
        For Each TheTax As ITax In mStateTaxObj.EmployeeTaxes
            Select Case TheTax.TaxDescription.TaxType
                Case pbTaxType.Withholding, pbTaxType.Exemption
                Case Else
                    mHasOtherTaxes = True
                    mOtherTaxes.Add(CType(TheTax, TaxObjects.alteviaTax))
            End Select
        Next
    End Sub
#End Region
#Region " NetPay "
    ''' <summary>
    ''' While locked, returns the stored target. Otherwise it starts from total earnings, adds
    ''' exemption-type taxes and subtracts all other taxes of both objects, then subtracts pre-tax
    ''' plans, after-tax deductions and imputed earnings. With 1000 earned, federal 150 plus a 20
    ''' exemption, state 40, plans 50 and after-tax 30: 1000-150+20-40-50-30 = 750. The result is
    ''' also stored in mNetPay.
    ''' </summary>
    Public Property NetPay() As Double
        Get
            If NetPayLocked Then Return mNetPay
            mNetPay = mEarningsWrapper.TotalEarnings
            For Each TheTax As ITax In mFedTaxObj.EmployeeTaxes
                If TheTax.TaxDescription.TaxType = pbTaxType.Exemption Then
                    mNetPay += TheTax.Tax
                Else
                    mNetPay -= TheTax.Tax
                End If
            Next
            For Each TheTax As ITax In mStateTaxObj.EmployeeTaxes
                If TheTax.TaxDescription.TaxType = pbTaxType.Exemption Then
                    mNetPay += TheTax.Tax
                Else
                    mNetPay -= TheTax.Tax
                End If
            Next
            Dim I As Integer
            For I = 0 To mEarningsWrapper.mPreTaxPlans.Count - 1
                mNetPay -= mEarningsWrapper.mPreTaxPlans(I).Amount
            Next
            mNetPay -= TotalAfterTaxDeds
            mNetPay -= mEarningsWrapper.ImputedAmount
            Return mNetPay
        End Get
        Set(ByVal Value As Double)
            mNetPay = Value
            mNetPayLocked = True
        End Set
    End Property
    ''' <summary>
    ''' Lists the same deductions as NetPay, one line per nonzero step, in this order: pre-tax
    ''' plans, federal, state, imputed, voluntary. Exemption taxes lower each tax total, so a total
    ''' can come out negative. It ignores the lock and overwrites mNetPay, including while net pay
    ''' is locked.
    ''' </summary>
    Public ReadOnly Property NetPayDesc() As String()
        Get
            Dim Descs As New List(Of String)
            Dim LastAmt As Double
            Dim Amt As Double
            Dim Desc As String = ""
            'the Total Earnings amount (A positive starting point)
            mNetPay = mEarningsWrapper.TotalEarnings
            LastAmt = mNetPay
            Amt = 0

            Desc = String.Format("Total Earnings is: {0:C}", mNetPay)
            Descs.Add(Desc)
            Dim I As Integer
            For I = 0 To mEarningsWrapper.mPreTaxPlans.Count - 1
                Amt += mEarningsWrapper.mPreTaxPlans(I).Amount
            Next
            ' A step is listed only when its amount is nonzero; LastAmt carries the running figure
            ' into the next line's starting value.
            If Amt <> 0 Then
                mNetPay -= Amt
                Desc = String.Format("{0:C} less Pre-Tax contributions of {1:C} is {2:C}", LastAmt, Amt, mNetPay)
                Descs.Add(Desc)
                LastAmt = mNetPay
                Amt = 0
            End If
            For Each TheTax As ITax In mFedTaxObj.EmployeeTaxes
                If TheTax.TaxDescription.TaxType = pbTaxType.Exemption Then
                    Amt -= TheTax.Tax
                Else
                    Amt += TheTax.Tax
                End If
            Next
            If Amt <> 0 Then
                mNetPay -= Amt
                Desc = String.Format("{0:C} less Federal Taxes of {1:C} is {2:C}", LastAmt, Amt, mNetPay)
                Descs.Add(Desc)
                LastAmt = mNetPay
                Amt = 0
            End If
            For Each TheTax As ITax In mStateTaxObj.EmployeeTaxes
                If TheTax.TaxDescription.TaxType = pbTaxType.Exemption Then
                    Amt -= TheTax.Tax
                Else
                    Amt += TheTax.Tax
                End If
            Next
            If Amt <> 0 Then
                mNetPay -= Amt
                Desc = String.Format("{0:C} less State Taxes of {1:C} is {2:C}", LastAmt, Amt, mNetPay)
                Descs.Add(Desc)
                LastAmt = mNetPay
                Amt = 0
            End If
            Amt = mEarningsWrapper.ImputedAmount
            If Amt <> 0 Then
                mNetPay -= Amt
                Desc = String.Format("{0:C} less Imputed Earnings of {1:C} is {2:C}", LastAmt, Amt, mNetPay)
                Descs.Add(Desc)
                LastAmt = mNetPay
                Amt = 0
            End If
            ' TotalAfterTaxDeds recomputes CalcDed1Amt and CalcDed2Amt on every read, so the
            ' condition, the subtraction and the text each work it out again.
            If TotalAfterTaxDeds <> 0 Then
                mNetPay -= TotalAfterTaxDeds
                Desc = String.Format("{0:C} less Voluntary Contributions of {1:C} is {2:C}", LastAmt, TotalAfterTaxDeds, mNetPay)
                Descs.Add(Desc)
                LastAmt = mNetPay
                Amt = 0
            End If
            If Descs.Count = 0 Then Descs.Add("No Net Pay descriptions available")
            Return Descs.ToArray
        End Get
    End Property
    ''' <summary>
    ''' Unlocking raises NetPayUnlocked with the current gross-up line and then sets it to -1, so
    ''' the next gross-up claims a line afresh. Locking only sets the flag, and the target is
    ''' whatever mNetPay holds at that moment.
    ''' </summary>
    Public Property NetPayLocked() As Boolean
        Get
            Return mNetPayLocked
        End Get
        Set(ByVal value As Boolean)
            mNetPayLocked = value
            If Not value Then
                RaiseEvent NetPayUnlocked(Earnings.GrossUpLine)
                Earnings.GrossUpLine = -1
            End If
        End Set
    End Property
#End Region
#Region " Calc functions "
    ''' <summary>
    ''' Calculates the earnings, then the federal and the state object, and grosses up while net
    ''' pay is locked. Does nothing while Loading is set.
    ''' </summary>
    Public Sub Calculate()
        If Loading Then Exit Sub
        ' The order matters: earnings first, then the federal object, because the state object may
        ' need federal results passed to it below.
        mEarningsWrapper.Calculate()
        mFedTaxObj.EarningsWrapper = mEarningsWrapper
        mFedTaxObj.DescribeCalc = mDescribeCalc
        mFedTaxObj.Calculate()
        ' The state object receives the federal object only when it declares that it needs federal
        ' amounts; both casts require the concrete TaxObjects class.
        If mStateTaxObj.FedTaxAmtsNeeded Then
            DirectCast(mStateTaxObj, TaxObjects.alteviaTaxObject).FedTaxObj = DirectCast(mFedTaxObj, TaxObjects.alteviaTaxObject)
        End If
        CalculateStateOnly()
        ' A locked net pay starts a gross-up unless one is already running. GrossUp calls back
        ' into Calculate with mDoingGrossup set, so those inner calls neither recurse nor raise
        ' CalcCompleted.
        If mNetPayLocked AndAlso Not mDoingGrossup Then
            GrossUp()
        ElseIf Not mDoingGrossup Then
            RaiseEvent CalcCompleted()
        End If
    End Sub

    ''' <summary>
    ''' Recalculates only the state object against the current earnings wrapper, using the earnings
    ''' and federal results from the last full Calculate; it does nothing when no state object is
    ''' selected.
    ''' </summary>
    Public Sub CalculateStateOnly()
        If Loading Then Exit Sub
        If mStateTaxObj IsNot Nothing Then
            mStateTaxObj.EarningsWrapper = mEarningsWrapper
            mStateTaxObj.DescribeCalc = mDescribeCalc
            mStateTaxObj.Calculate()
        End If
    End Sub

    ''' <summary>
    ''' Adjusts one earnings line until the computed net pay comes within 0.002 of the locked
    ''' target. Each pass adds 1.25 times the remaining shortfall to the gross amount. For example,
    ''' with target 800, no other earnings and taxes at 20 percent, the first pass sets the gross to
    ''' 1000, net pay comes out at 800 and the loop ends.
    ''' </summary>
    Private Sub GrossUp()
        Static Amts(3) As Double
        Dim NewLine As IEarningsLine = Nothing
        Dim Amt As Double
        Dim Cycle As Integer
        ' Read while still locked, so this is the target value; Diff starts equal to it, which
        ' makes the first gross amount 1.25 times the target.
        Dim PrevNetPay As Double = NetPay
        Dim Diff As Double = PrevNetPay
        ' Unlocked so that the NetPay reads below compute from the tax objects instead of
        ' returning the target.
        mNetPayLocked = False 'need to make sure we get the total from the taxobj's
        Dim PrevDesc As Boolean = mDescribeCalc
        ' Descriptions are turned off during the passes and restored at the end, with one more
        ' Calculate when they were on, so that only the final amounts are described.
        mDescribeCalc = False

        mDoingGrossup = True
        ' Total is the earnings outside the gross-up line, so Amt - Total puts the remainder of
        ' the gross amount on that line. A newly claimed line holds 0, and an existing line's
        ' amount is subtracted here.
        Dim Total As Double = mEarningsWrapper.TotalEarnings
        With mEarningsWrapper.mEarnings
            ' With no line assigned yet, the first zero-amount earnings line is claimed, or a new
            ' one is added, and its index is saved so later gross-ups reuse it. DoEvents lets
            ' handlers of GrossUpLineAssigned run before the passes start.
            If .GrossUpLine = -1 Then
                Dim I As Integer
                For I = 0 To .EarningLines.Count - 1
                    If .EarningLines.Item(I).Amount = 0 Then
                        NewLine = .EarningLines(I)
                        .GrossUpLine = I
                        Exit For
                    End If
                Next
                If NewLine Is Nothing Then
                    NewLine = .Add(0)
                    .GrossUpLine = .EarningLines.Count - 1
                End If
                RaiseEvent GrossUpLineAssigned()
                System.Windows.Forms.Application.DoEvents()
            Else
                NewLine = .EarningLines(.GrossUpLine)
                Total -= NewLine.Amount
            End If
        End With
        Do
            Amt = Amt + 1.25 * Diff
            Amt = RoundIt(Amt)
            NewLine.Amount = Amt - Total
            Calculate()
            ' Diff is the shortfall from the target: positive when net pay is still too low,
            ' negative when it has passed the target.
            Diff = PrevNetPay - NetPay
            Amts(0) = Amts(1)
            Amts(1) = Amts(2)
            Amts(2) = Amts(3)
            Amts(3) = Diff
            Cycle += 1
            ' After more than 60 passes the method stops: flags are restored, net pay stays
            ' unlocked and CalcCompleted is raised, and the line keeps its last amount.
            If Cycle > 60 Then
                mDescribeCalc = PrevDesc
                mDoingGrossup = False
                mNetPayLocked = False
                RaiseEvent CalcCompleted()
                Exit Sub
            End If
        Loop Until System.Math.Abs(Diff) < 0.002
        mDescribeCalc = PrevDesc
        If PrevDesc Then Calculate()
        mDoingGrossup = False
        ' Relocked, so NetPay now returns the last computed value, which is within 0.002 of the
        ' target.
        mNetPayLocked = True
        RaiseEvent CalcCompleted()
    End Sub
#End Region
#Region " Properties "
    Public Property DescribeCalc() As Boolean
        Get
            Return mDescribeCalc
        End Get
        Set(ByVal Value As Boolean)
            mDescribeCalc = Value
        End Set
    End Property

    Public Property EstimatedAnnualEarnings() As Double
        Get
            Return mEstimatedAnnualEarnings
        End Get
        Set(ByVal Value As Double)
            ' Stored rounded to cents.
            mEstimatedAnnualEarnings = RoundIt(Value)
        End Set
    End Property
    Public Property MarginalMode() As Boolean
        Get
            Return mMarginalMode
        End Get
        Set(ByVal Value As Boolean)
            mMarginalMode = Value
        End Set
    End Property
    Private mUse401Limit As Boolean 'obsolete, not used in pb mode
    Public Property Use401Limit() As Boolean
        Get
            Return mUse401Limit
        End Get
        Set(ByVal Value As Boolean)
            mUse401Limit = Value
        End Set
    End Property
    Private mCalcDed1Rate As Double
    ''' <summary>
    ''' Accepted only as a fraction with absolute value up to 1, as checked by CkRate; 0.05 is
    ''' accepted, while 5 is rejected with RateNonPct and the old rate is kept.
    ''' </summary>
    Public Property CalcDed1Rate() As Double
        Get
            Return mCalcDed1Rate
        End Get
        Set(ByVal Value As Double)
            If CkRate(Value) Then
                mCalcDed1Rate = Value
            Else
                SetError(pbError.RateNonPct)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Worked out on every read as the rate times total earnings less the EE401KPlan earnings,
    ''' rounded to cents. With rate 0.1, earnings 2000 and 200 in that type, the result is 180.00.
    ''' </summary>
    Public ReadOnly Property CalcDed1Amt() As Double
        Get
            Return RoundIt(mCalcDed1Rate * (mEarningsWrapper.TotalEarnings - mEarningsWrapper(pbEarningTypeId.EE401KPlan))) 'all 401 plans are retirement plans
        End Get
    End Property
    Private mCalcDed2Rate As Double
    Public Property CalcDed2Rate() As Double
        Get
            Return mCalcDed2Rate
        End Get
        Set(ByVal Value As Double)
            If CkRate(Value) Then
                mCalcDed2Rate = Value
            Else
                SetError(pbError.RateNonPct)
            End If
        End Set
    End Property
    Public ReadOnly Property CalcDed2Amt() As Double
        Get
            ' Same calculation as CalcDed1Amt, but it excludes the EE401KMatching earnings type.
            Return RoundIt(mCalcDed2Rate * (mEarningsWrapper.TotalEarnings - mEarningsWrapper(pbEarningTypeId.EE401KMatching))) 'HACK! the 2nd calc is always the match from a 401 plan (it amounts to 2 plans)
        End Get
    End Property
    Private mOtherAfterTaxDeds As Double
    Public Property OtherAfterTaxDeds() As Double
        Get
            Return mOtherAfterTaxDeds
        End Get
        Set(ByVal Value As Double)
            mOtherAfterTaxDeds = RoundIt(Value)
        End Set
    End Property
    ''' <summary>
    ''' The after-tax total that NetPay subtracts, built from the two calculated deductions and the
    ''' fixed amount.
    ''' </summary>
    Public ReadOnly Property TotalAfterTaxDeds() As Double
        Get
            Return mOtherAfterTaxDeds + CalcDed1Amt + CalcDed2Amt
        End Get
    End Property
    Public ReadOnly Property ImputedAmount() As Double
        Get
            Return mEarningsWrapper.ImputedAmount
        End Get
    End Property

    Public ReadOnly Property PreTaxRetirementTotal() As Double
        Get
            Return mEarningsWrapper.mPreTaxPlans.PreTaxRetirement
        End Get
    End Property
    ''' <summary>
    ''' Sums four pre-tax plan totals from the earnings wrapper: medical, second medical, dental and
    ''' dependent.
    ''' </summary>
    Public ReadOnly Property PreTaxMedicalTotal() As Double
        Get
            Dim Amt As Double = 0
            With mEarningsWrapper.mPreTaxPlans
                Amt = .PreTaxMedical + .PreTaxMed2 + .PreTaxDental + .PreTaxDep
            End With
            Return Amt
        End Get
    End Property
#End Region
#Region " Federal Properties "
    ''' <summary>
    ''' Sends one year-to-date figure to every federal tax and every state tax.
    ''' </summary>
    Public WriteOnly Property YrToDateEarnings() As Double 'set-only for compatability
        Set(ByVal value As Double)
            FedYrToDateEarn = value
            StYearToDateEarn = value
        End Set
    End Property
    ''' <summary>
    ''' The same rounded value goes to every federal tax entry, including SS and Medicare.
    ''' </summary>
    Public WriteOnly Property FedYrToDateEarn() As Double 'set-only for compatability
        Set(ByVal Value As Double)
            Value = RoundIt(Value)
            Dim cnt, tot As Integer
            With mFedTaxObj.EmployeeTaxes
                tot = .Count - 1
                For cnt = 0 To tot
                    mFedTaxObj.EmployeeTaxes(cnt).YearToDateEarnings = Value
                Next
            End With
        End Set
    End Property
    ''' <summary>
    ''' Marital status is prompt 0 of federal withholding. Values are upper-cased, and one the tax
    ''' object refuses is reported as IllegalPromptValue instead of being thrown.
    ''' </summary>
    Public Property FedMaritalStatus() As String
        Get
            Return CStr(mFedTaxObj.EmployeeTaxes(0).PromptValues(0))
        End Get
        Set(ByVal Value As String)
            Try
                mFedTaxObj.EmployeeTaxes(0).PromptValues(0) = UCase(Value)
            Catch ex As Exception
                SetError(pbError.IllegalPromptValue)
            End Try
        End Set
    End Property
    ''' <summary>
    ''' Prompt 1 of federal withholding is the allowance prompt that FedAllowances reads and writes.
    ''' </summary>
    Public ReadOnly Property FedAllowName() As String
        Get
            Return mFedTaxObj.EmployeeTaxes(0).TaxDescription.UIPrompts.Item(1).Desc
        End Get
    End Property
    Public Property FedAllowances() As Integer
        Get
            Return CInt(mFedTaxObj.EmployeeTaxes(0).PromptValues(1))
        End Get
        Set(ByVal Value As Integer)
            ' Accepts 0 to 999 inclusive; 1000 or -1 raise IllegalPromptValue and leave the prompt
            ' unchanged.
            If Value < 0 Or Value > 999 Then
                SetError(pbError.IllegalPromptValue)
                Exit Property
            End If
            Dim Tax As ITax = mFedTaxObj.EmployeeTaxes(0)
            Tax.PromptValues(1) = Value
        End Set
    End Property
    Public Property FedAddedWH() As Double
        Get
            Return mFedTaxObj.EmployeeTaxes(0).AddedTax
        End Get
        Set(ByVal Value As Double)
            mFedTaxObj.EmployeeTaxes(0).AddedTax = RoundIt(Value)
        End Set
    End Property
    Public ReadOnly Property FedDeftSupRate() As Double
        Get
            Return mFedTaxObj.DeftSupRate
        End Get
    End Property
    ''' <summary>
    ''' Override rate of federal withholding. ResetEngine puts it back to -1, and the setter only
    ''' accepts values that pass CkRate.
    ''' </summary>
    Public Property FedFlatRate() As Double
        Get
            Return mFedTaxObj.EmployeeTaxes(0).OverRideRate
        End Get
        Set(ByVal Value As Double)
            If CkRate(Value) Then
                mFedTaxObj.EmployeeTaxes(0).OverRideRate = Value
            Else
                SetError(pbError.RateNonPct)
            End If
        End Set
    End Property
    Public ReadOnly Property FedWHTaxableEarn() As Double
        Get
            Return mFedTaxObj.EmployeeTaxes(0).TaxableEarnings
        End Get
    End Property
    ''' <summary>
    ''' Setting the amount also sets Locked on the same entry. The SS, Medicare, surtax, AEIC, state
    ''' and local tax setters follow the same pattern to pin a manual figure.
    ''' </summary>
    Public Property FedWH() As Double
        Get
            Return mFedTaxObj.EmployeeTaxes(0).Tax
        End Get
        Set(ByVal Value As Double)
            mFedTaxObj.EmployeeTaxes(0).Tax = RoundIt(Value)
            mFedTaxObj.EmployeeTaxes(0).Locked = True
        End Set
    End Property
    Public Property FedWHLocked() As Boolean
        Get
            Return mFedTaxObj.EmployeeTaxes(0).Locked
        End Get
        Set(ByVal Value As Boolean)
            mFedTaxObj.EmployeeTaxes(0).Locked = Value
        End Set
    End Property
    ''' <summary>
    ''' AEIC is read from federal entry 1, right after withholding.
    ''' </summary>
    Public Property FedAEIC() As Double
        Get
            Return mFedTaxObj.EmployeeTaxes(1).Tax
        End Get
        Set(ByVal Value As Double)
            mFedTaxObj.EmployeeTaxes(1).Tax = RoundIt(Value)
            mFedTaxObj.EmployeeTaxes(1).Locked = True
        End Set
    End Property
    Public Property FedAeicLocked() As Boolean
        Get
            Return mFedTaxObj.EmployeeTaxes(1).Locked
        End Get
        Set(ByVal Value As Boolean)
            mFedTaxObj.EmployeeTaxes(1).Locked = Value
        End Set
    End Property
    'IE not "preTax SS", see 'PreTaxSS'
    Public ReadOnly Property FedSSTotalEarn() As Double
        Get
            Return mEarningsWrapper.TotalEarnings - mEarningsWrapper(pbEarningTypeId.EEPreTaxSolidarity)
        End Get
    End Property
    ''' <summary>
    ''' Uses the index found by GetTaxObj; if no SS entry was found, the index is -1 and the lookup
    ''' fails.
    ''' </summary>
    Public WriteOnly Property FedSSYrToDateEarn() As Double
        Set(ByVal Value As Double)
            Value = RoundIt(Value)
            mFedTaxObj.EmployeeTaxes(mSSIndex).YearToDateEarnings = Value
        End Set
    End Property
    Public ReadOnly Property FedSSTaxableEarn() As Double
        Get
            Return mFedTaxObj.EmployeeTaxes(mSSIndex).TaxableEarnings
        End Get
    End Property
    Public Property FedSSTax() As Double
        Get
            Return mFedTaxObj.EmployeeTaxes(mSSIndex).Tax
        End Get
        Set(ByVal Value As Double)
            mFedTaxObj.EmployeeTaxes(mSSIndex).Tax = RoundIt(Value)
            mFedTaxObj.EmployeeTaxes(mSSIndex).Locked = True
        End Set
    End Property
    Public Property FedSSLocked() As Boolean
        Get
            Return mFedTaxObj.EmployeeTaxes(mSSIndex).Locked
        End Get
        Set(ByVal Value As Boolean)
            mFedTaxObj.EmployeeTaxes(mSSIndex).Locked = Value
        End Set
    End Property

    'IE not Pre-Tax Medicare, see 'PreTaxMC'
    Public ReadOnly Property FedMediCareTotalEarn() As Double
        Get
            ' Total earnings less the EEPreTaxMedicare earning type.
            Return mEarningsWrapper.TotalEarnings - mEarningsWrapper(pbEarningTypeId.EEPreTaxMedicare)
        End Get
    End Property
    Public ReadOnly Property FedMediCareTaxablelEarn() As Double
        Get
            Return mFedTaxObj.EmployeeTaxes(mMCIndex).TaxableEarnings
        End Get
    End Property
    Public WriteOnly Property FedMediCareYrToDateEarn() As Double
        Set(ByVal Value As Double)
            Value = RoundIt(Value)
            mFedTaxObj.EmployeeTaxes(mMCIndex).YearToDateEarnings = Value
        End Set
    End Property
    Public Property FedMediCareTax() As Double
        Get
            Return mFedTaxObj.EmployeeTaxes(mMCIndex).Tax
        End Get
        Set(ByVal Value As Double)
            mFedTaxObj.EmployeeTaxes(mMCIndex).Tax = RoundIt(Value)
            mFedTaxObj.EmployeeTaxes(mMCIndex).Locked = True
        End Set
    End Property
    Public Property FedMediCareLocked() As Boolean
        Get
            Return mFedTaxObj.EmployeeTaxes(mMCIndex).Locked
        End Get
        Set(ByVal Value As Boolean)
            mFedTaxObj.EmployeeTaxes(mMCIndex).Locked = Value
        End Set
    End Property
    Public ReadOnly Property FedMedicareTotalTax() As Double
        Get
            ' The surtax term is 0 when the federal object has no surtax entry.
            Return FedMediCareTax + FedMediCareSurTax
        End Get
    End Property
    Public Property FedMediCareSurTax() As Double
        Get
            ' Every surtax accessor checks the index first, because GetTaxObj leaves it at -1 when
            ' Medicare is the last federal entry.
            If mMCSurTaxIndex <> -1 Then
                Return mFedTaxObj.EmployeeTaxes(mMCSurTaxIndex).Tax
            Else
                Return 0
            End If
        End Get
        Set(ByVal Value As Double)
            If mMCSurTaxIndex <> -1 Then
                mFedTaxObj.EmployeeTaxes(mMCSurTaxIndex).Tax = RoundIt(Value)
                mFedTaxObj.EmployeeTaxes(mMCSurTaxIndex).Locked = True
            End If
        End Set
    End Property
    Public Property FedMediCareSurLocked() As Boolean
        Get
            If mMCSurTaxIndex <> -1 Then
                Return mFedTaxObj.EmployeeTaxes(mMCSurTaxIndex).Locked
            Else
                Return False
            End If
        End Get
        Set(ByVal Value As Boolean)
            If mMCSurTaxIndex <> -1 Then
                mFedTaxObj.EmployeeTaxes(mMCSurTaxIndex).Locked = Value
            End If
        End Set
    End Property
    Public ReadOnly Property FedRequestsWholeDollarRounding() As Boolean
        Get
            Return mFedTaxObj.ReqWholeDollarRounding
        End Get
    End Property
    ''' <summary>
    ''' Besides the withholding flag, this updates RoundingApplies on the first licensed-object
    ''' entry whose Id is 0.
    ''' </summary>
    Public Property FedUseWholeDollarRounding() As Boolean
        Get
            Return mFedTaxObj.EmployeeTaxes(0).WholeDollarRound
        End Get
        Set(ByVal Value As Boolean)
            mFedTaxObj.EmployeeTaxes(0).WholeDollarRound = Value
            For Each TaxObj As ITaxObjInfo In mCatalog.LicensedObjects
                If TaxObj.Id = 0 Then
                    TaxObj.RoundingApplies = Value
                    Exit For
                End If
            Next
        End Set
    End Property
#End Region
#Region " State Properties "
    ''' <summary>
    ''' The rounded value goes to every state tax, local ones included; with no state object it does
    ''' nothing.
    ''' </summary>
    Public WriteOnly Property StYearToDateEarn() As Double
        Set(ByVal Value As Double)
            If Not mStateTaxObj Is Nothing Then
                For Each Tax As ITax In mStateTaxObj.EmployeeTaxes
                    Tax.YearToDateEarnings = RoundIt(Value)
                Next
            End If
        End Set
    End Property
    ''' <summary>
    ''' Returns the pick list of withholding prompt 0, or Nothing when the state has no withholding
    ''' tax.
    ''' </summary>
    Public ReadOnly Property StMarStatusDescs() As IPickList
        Get
            If mHasWithholding Then
                Return mStateTaxObj.EmployeeTaxes(0).TaxDescription.UIPrompts.Item(0).PickList
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Not gated by mHasWithholding: it always uses state entry 0, and a refused value is reported
    ''' as IllegalPromptValue.
    ''' </summary>
    Public Property StMaritalStatus() As String
        Get
            Return CStr(mStateTaxObj.EmployeeTaxes(0).PromptValues(0))
        End Get
        Set(ByVal Value As String)
            Try
                mStateTaxObj.EmployeeTaxes(0).PromptValues(0) = UCase(Value)
            Catch ex As Exception
                SetError(pbError.IllegalPromptValue)
            End Try
        End Set
    End Property
    'IE Doesn't the state have some threshold (or %age (WI)) below which it just uses a set amount
    Public ReadOnly Property StHasLowIncomeExemption() As Boolean
        Get
            Return mStateTaxObj.HasLowIncomeExemption
        End Get
    End Property
    Public ReadOnly Property StHasWHTax() As Boolean
        Get
            Return mHasWithholding
        End Get
    End Property
    ''' <summary>
    ''' Passed straight to the state object, which applies it on the next calculation.
    ''' </summary>
    Public WriteOnly Property StApplyLowIncomeExemption() As Boolean
        Set(ByVal value As Boolean)
            mStateTaxObj.ApplyLowIncomeExemption = value
        End Set
    End Property
    Public ReadOnly Property StLowIncomeExemptionAmt() As Double
        Get
            Return mStateTaxObj.LowIncomeExemptionAmt
        End Get
    End Property
    Public ReadOnly Property StCurCalcBelowExemption() As Boolean
        Get
            Return mStateTaxObj.AmtBelowExemption
        End Get
    End Property
    ''' <summary>
    ''' Returns an empty string when the state has no withholding or no first allowance prompt.
    ''' </summary>
    Public ReadOnly Property StAllow1Name() As String
        Get
            If mHasWithholding Then
                With mStateTaxObj.EmployeeTaxes(0).TaxDescription
                    If mHasAllow1 Then
                        Return .UIPrompts.Item(mAllow1Index).Desc
                    End If
                End With
            End If
            Return ""
        End Get
    End Property
    ''' <summary>
    ''' Reads and writes the prompt slot SelectState recorded. Negative values raise
    ''' IllegalPromptValue, there is no upper limit, and when the prompt is absent a set is ignored
    ''' and a read returns 0.
    ''' </summary>
    Public Property StAllow1() As Double
        Get
            If mHasWithholding Then
                If mHasAllow1 Then
                    Return CDbl(mStateTaxObj.EmployeeTaxes(0).PromptValues(mAllow1Index))
                End If
            End If
            Return 0
        End Get
        Set(ByVal Value As Double)
            If mHasWithholding Then
                If mHasAllow1 Then
                    If Value < 0 Then
                        SetError(pbError.IllegalPromptValue)
                    Else
                        mStateTaxObj.EmployeeTaxes(0).PromptValues(mAllow1Index) = Value
                    End If
                End If
            End If
        End Set
    End Property
    Public ReadOnly Property StAllow2Name() As String
        Get
            If mHasWithholding Then
                With mStateTaxObj.EmployeeTaxes(0).TaxDescription
                    If mHasAllow2 Then
                        Return .UIPrompts.Item(mAllow2Index).Desc
                    End If
                End With
            End If
            Return ""
        End Get
    End Property
    Public Property StAllow2() As Double
        Get
            If mHasWithholding Then
                If mHasAllow2 Then
                    Return CDbl(mStateTaxObj.EmployeeTaxes(0).PromptValues(mAllow2Index))
                End If
            End If
            Return 0
        End Get
        Set(ByVal Value As Double)
            If mHasWithholding Then
                If mHasAllow2 Then
                    If Value < 0 Then
                        SetError(pbError.IllegalPromptValue)
                    Else
                        mStateTaxObj.EmployeeTaxes(0).PromptValues(mAllow2Index) = Value
                    End If
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Without withholding, the getter reaches its end without a Return and so yields 0, the Double
    ''' default.
    ''' </summary>
    Public Property StAddedWH() As Double
        Get
            If mHasWithholding Then
                Return mStateTaxObj.EmployeeTaxes(0).AddedTax
            End If
        End Get
        Set(ByVal Value As Double)
            If mHasWithholding Then
                mStateTaxObj.EmployeeTaxes(0).AddedTax = RoundIt(Value)
            End If
        End Set
    End Property
    Public ReadOnly Property StDeftSupRate() As Double
        Get
            Return mStateTaxObj.DeftSupRate
        End Get
    End Property
    ''' <summary>
    ''' The getter is gated by mHasWithholding, but the setter writes state entry 0 whenever the
    ''' rate passes CkRate.
    ''' </summary>
    Public Property StFlatRate() As Double
        Get
            If mHasWithholding Then
                Return mStateTaxObj.EmployeeTaxes(0).OverRideRate
            End If
        End Get
        Set(ByVal Value As Double)
            If CkRate(Value) Then
                mStateTaxObj.EmployeeTaxes(0).OverRideRate = Value
            Else
                SetError(pbError.RateNonPct)
            End If
        End Set
    End Property
    Public ReadOnly Property StWHTaxableEarn() As Double
        Get
            If mHasWithholding Then
                Return mStateTaxObj.EmployeeTaxes(0).TaxableEarnings
            Else
                Return 0
            End If
        End Get
    End Property
    Public Property StWH() As Double
        Get
            If mHasWithholding Then
                Return mStateTaxObj.EmployeeTaxes(0).Tax
            Else
                Return 0
            End If
        End Get
        Set(ByVal Value As Double)
            If mHasWithholding Then
                mStateTaxObj.EmployeeTaxes(0).Tax = RoundIt(Value)
                mStateTaxObj.EmployeeTaxes(0).Locked = True
            End If
        End Set
    End Property
    Public Property StWHLocked() As Boolean
        Get
            If mHasWithholding Then
                Return mStateTaxObj.EmployeeTaxes(0).Locked
            Else
                Return False
            End If
        End Get
        Set(ByVal Value As Boolean)
            If mHasWithholding Then
                mStateTaxObj.EmployeeTaxes(0).Locked = Value
            End If
        End Set
    End Property
    ''' <summary>
    ''' State AEIC exists only with withholding, at least two state taxes and entry 1 of Exemption
    ''' type; otherwise reads give 0 and sets are ignored.
    ''' </summary>
    Public Property StAEIC() As Double
        Get
            With mStateTaxObj.EmployeeTaxes
                If mHasWithholding AndAlso _
                    .Count > 1 AndAlso _
                    .Item(1).TaxDescription.TaxType = pbTaxType.Exemption Then _
                    Return .Item(1).Tax
            End With
            Return 0
        End Get
        Set(ByVal Value As Double)
            With mStateTaxObj.EmployeeTaxes
                If mHasWithholding AndAlso _
                    .Count > 1 AndAlso _
                    .Item(1).TaxDescription.TaxType = pbTaxType.Exemption Then
                    .Item(1).Tax = RoundIt(Value)
                    .Item(1).Locked = True
                End If
            End With
        End Set
    End Property
    Public Property StAeicLocked() As Boolean
        Get
            With mStateTaxObj.EmployeeTaxes
                If mHasWithholding AndAlso _
                    .Count > 1 AndAlso _
                    .Item(1).TaxDescription.TaxType = pbTaxType.Exemption Then _
                    Return .Item(1).Locked
            End With
            Return False
        End Get
        Set(ByVal Value As Boolean)
            With mStateTaxObj.EmployeeTaxes
                If mHasWithholding AndAlso _
                    .Count > 1 AndAlso _
                    .Item(1).TaxDescription.TaxType = pbTaxType.Exemption Then
                    .Item(1).Locked = Value
                End If
            End With
        End Set
    End Property
    ''' <summary>
    ''' The same list the StLocTax properties index into; it is Nothing before SelectState has run.
    ''' </summary>
    Public ReadOnly Property StLocalTaxes() As ITaxes
        Get
            Return mOtherTaxes
        End Get
    End Property
    Public ReadOnly Property StLocTax1ShortName() As String
        Get
            ' Local tax 1 is mOtherTaxes(0); each StLocTaxN accessor first checks that there are
            ' at least N local taxes.
            If mHasOtherTaxes Then Return mOtherTaxes(0).TaxDescription.ShortName
            Return ""
        End Get
    End Property
    Public ReadOnly Property StLocTax1LongName() As String
        Get
            If mHasOtherTaxes Then Return mOtherTaxes(0).TaxDescription.LongName
            Return ""
        End Get
    End Property
    Public WriteOnly Property StLocTax1Rate() As Double
        Set(ByVal Value As Double)
            If mHasOtherTaxes Then
                If CkRate(Value) Then
                    mOtherTaxes(0).OverRideRate = Value
                Else
                    SetError(pbError.RateNonPct)
                End If
            End If
        End Set
    End Property
    Public ReadOnly Property StLocTax1TaxableEarn() As Double
        Get
            If mHasOtherTaxes Then Return mOtherTaxes(0).TaxableEarnings
            Return 0
        End Get
    End Property
    Public Property StLocTax1Tax() As Double
        Get
            If mHasOtherTaxes Then Return mOtherTaxes(0).Tax
            Return 0
        End Get
        Set(ByVal Value As Double)
            If mHasOtherTaxes Then
                mOtherTaxes(0).Tax = RoundIt(Value)
                mOtherTaxes(0).Locked = True
            End If
        End Set
    End Property
    Public WriteOnly Property StLocTax1YrToDateEarn() As Double
        Set(ByVal Value As Double)
            If mHasOtherTaxes Then
                mOtherTaxes(0).YearToDateEarnings = RoundIt(Value)
            End If
        End Set
    End Property
    Public Property StLocTax1Locked() As Boolean
        Get
            If mHasOtherTaxes Then Return mOtherTaxes(0).Locked
            Return False
        End Get
        Set(ByVal Value As Boolean)
            If mHasOtherTaxes Then
                mOtherTaxes(0).Locked = Value
            End If
        End Set
    End Property
    'OTax2
    Public WriteOnly Property StLocTax2Rate() As Double
        Set(ByVal Value As Double)
            ' Local tax 2 needs at least two entries, tax 3 needs three and tax 4 needs four.
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 1 Then
                If CkRate(Value) Then
                    mOtherTaxes(1).OverRideRate = Value
                Else
                    SetError(pbError.RateNonPct)
                End If
            End If
        End Set
    End Property
    Public ReadOnly Property StLocTax2TaxablelEarn() As Double
        Get
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 1 Then Return mOtherTaxes(1).TaxableEarnings
            Return 0
        End Get
    End Property
    Public WriteOnly Property StLocTax2YrToDateEarn() As Double
        Set(ByVal Value As Double)
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 1 Then mOtherTaxes(1).YearToDateEarnings = RoundIt(Value)
        End Set
    End Property
    Public Property StLocTax2Tax() As Double
        Get
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 1 Then Return mOtherTaxes(1).Tax
            Return 0
        End Get
        Set(ByVal Value As Double)
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 1 Then
                mOtherTaxes(1).Tax = RoundIt(Value)
                mOtherTaxes(1).Locked = True
            End If
        End Set
    End Property
    Public Property StLocTax2Locked() As Boolean
        Get
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 1 Then Return mOtherTaxes(1).Locked
            Return False
        End Get
        Set(ByVal Value As Boolean)
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 1 Then mOtherTaxes(1).Locked = Value
        End Set
    End Property
    'OTax3
    Public WriteOnly Property StLocTax3Rate() As Double
        Set(ByVal Value As Double)
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 2 Then
                If CkRate(Value) Then
                    mOtherTaxes(2).OverRideRate = Value
                Else
                    SetError(pbError.RateNonPct)
                End If
            End If
        End Set
    End Property
    Public ReadOnly Property StLocTax3TaxablelEarn() As Double
        Get
            ' With fewer than three local taxes, the getter ends without a Return and yields 0;
            ' the tax 3 and tax 4 getters that follow behave the same way.
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 2 Then Return mOtherTaxes(2).TaxableEarnings
        End Get
    End Property
    Public WriteOnly Property StLocTax3YrToDateEarn() As Double
        Set(ByVal Value As Double)
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 2 Then mOtherTaxes(2).YearToDateEarnings = RoundIt(Value)
        End Set
    End Property
    Public Property StLocTax3Tax() As Double
        Get
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 2 Then Return mOtherTaxes(2).Tax
        End Get
        Set(ByVal Value As Double)
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 2 Then
                mOtherTaxes(2).Tax = RoundIt(Value)
                mOtherTaxes(2).Locked = True
            End If
        End Set
    End Property
    Public Property StLocTax3Locked() As Boolean
        Get
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 2 Then Return mOtherTaxes(2).Locked
            Return False
        End Get
        Set(ByVal Value As Boolean)
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 2 Then mOtherTaxes(2).Locked = Value
        End Set
    End Property
    'OTax4
    Public WriteOnly Property StLocTax4Rate() As Double
        Set(ByVal Value As Double)
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 3 Then
                If CkRate(Value) Then
                    mOtherTaxes(3).OverRideRate = Value
                Else
                    SetError(pbError.RateNonPct)
                End If
            End If
        End Set
    End Property
    Public ReadOnly Property StLocTax4TaxablelEarn() As Double
        Get
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 3 Then Return mOtherTaxes(3).TaxableEarnings
        End Get
    End Property
    Public WriteOnly Property StLocTax4YrToDateEarn() As Double
        Set(ByVal Value As Double)
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 3 Then mOtherTaxes(3).YearToDateEarnings = RoundIt(Value)
        End Set
    End Property
    Public Property StLocTax4Tax() As Double
        Get
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 3 Then Return mOtherTaxes(3).Tax
        End Get
        Set(ByVal Value As Double)
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 3 Then
                mOtherTaxes(3).Tax = RoundIt(Value)
                mOtherTaxes(3).Locked = True
            End If
        End Set
    End Property
    Public Property StLocTax4Locked() As Boolean
        Get
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 3 Then Return mOtherTaxes(3).Locked
            Return False
        End Get
        Set(ByVal Value As Boolean)
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 3 Then mOtherTaxes(3).Locked = Value
        End Set
    End Property
    Public ReadOnly Property StRequestsWholeDollarRounding() As Boolean
        Get
            Return mStateTaxObj.ReqWholeDollarRounding
        End Get
    End Property
    ''' <summary>
    ''' Like the federal version, it also updates RoundingApplies on the licensed entry whose Id
    ''' matches the current state object's id.
    ''' </summary>
    Public Property StUseWholeDollarRounding() As Boolean
        Get
            If mHasWithholding Then
                Return mStateTaxObj.EmployeeTaxes(0).WholeDollarRound
            Else
                Return False
            End If
        End Get
        Set(ByVal Value As Boolean)
            If mHasWithholding Then
                mStateTaxObj.EmployeeTaxes(0).WholeDollarRound = Value
                For Each TaxObj As ITaxObjInfo In mCatalog.LicensedObjects
                    If TaxObj.Id = CInt(mStateTaxObj.TaxObjId) Then
                        TaxObj.RoundingApplies = Value
                        Exit For
                    End If
                Next
            End If
        End Set
    End Property

    ''' <summary>
    ''' Reading returns the stored code and clears it, so a second read returns 0 unless SetError
    ''' has run in between.
    ''' </summary>
    Public ReadOnly Property GetError() As Integer
        Get
            Dim ErrCode As Integer = mError
            mError = 0
            Return ErrCode
        End Get
    End Property
    ''' <summary>
    ''' Lists the definitions a local tax offers; StLocTaxNSelectDefinition picks one of them.
    ''' </summary>
    Public ReadOnly Property StLocTax1Selections() As ITaxDefinitions
        Get
            If mHasOtherTaxes Then Return mOtherTaxes(0).TaxDescription.TaxDefinitions()
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property StLocTax2Selections() As ITaxDefinitions
        Get
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 1 Then Return mOtherTaxes(1).TaxDescription.TaxDefinitions()
            Return Nothing
        End Get
    End Property
    Public ReadOnly Property StLocTax3Selections() As ITaxDefinitions
        Get
            If mHasOtherTaxes AndAlso mOtherTaxes.Count > 2 Then Return mOtherTaxes(2).TaxDescription.TaxDefinitions()
            Return Nothing
        End Get
    End Property
    ''' <summary>
    ''' Returns 0, 1 or 2. SelectState fills Allow2 only once Allow1 is taken, so the checks match
    ''' the slots actually filled.
    ''' </summary>
    Public Function StAllowFieldCount() As Integer
        If Not mHasAllow1 Then Return 0
        If Not mHasAllow2 Then Return 1
        Return 2
    End Function
    ''' <summary>
    ''' Stores the code for GetError and raises ErrorOccured with it; the value being set is left
    ''' unchanged by every caller.
    ''' </summary>
    Private Sub SetError(ByVal ErrCode As pbError)
        mError = ErrCode
        RaiseEvent ErrorOccured(mError)
    End Sub

#End Region
    ''' <summary>
    ''' Delegates to the shared pay-period manager, which does the annualizing.
    ''' </summary>
    Public Function Annual(ByRef Amt As Double) As Double
        Return mPayPeriodMgr.Annualize(Amt)
    End Function

    ''' <summary>
    ''' Returns the pay-period manager's DeAnnualize of Amt; Weeks takes no part in the result.
    ''' </summary>
    Public Function Deannual(ByRef Amt As Double, ByRef Weeks As Double) As Double
        Return mPayPeriodMgr.DeAnnualize(Amt)
    End Function
    ''' <summary>
    ''' Moves the date of the current mode without switching mode, and replaces an object only when
    ''' the newly selected one has a different effective or implementation date. Prompt values,
    ''' locks and amounts set on the current objects therefore survive a date change within the same
    ''' version.
    ''' </summary>
    Public Sub SwitchToDate(ByVal TheDate As Date)
        If mUseImplementationDate Then
            mImplementationDate = TheDate
        Else
            mEffectiveDate = TheDate
        End If
        Dim NewFedTaxObj As ITaxObject = GetTaxObj(pbTaxObjId.Federal)
        If NewFedTaxObj.EffectiveDate <> mFedTaxObj.EffectiveDate Or NewFedTaxObj.ImplementationDate <> mFedTaxObj.ImplementationDate Then
            mFedTaxObj = NewFedTaxObj
            mEarningsWrapper.FedTaxObj = DirectCast(NewFedTaxObj, IFedTaxObj)
        End If
        If Not mStateTaxObj Is Nothing Then
            Dim NewStateTaxObj As ITaxObject = GetTaxObj(mStateTaxObj.TaxObjId)
            If NewStateTaxObj.EffectiveDate <> mStateTaxObj.EffectiveDate Or NewStateTaxObj.ImplementationDate <> mStateTaxObj.ImplementationDate Then
                mStateTaxObj = NewStateTaxObj
                ' Only the recognizer and the local-tax list are rebuilt; withholding and
                ' allowance fields keep the values SelectState gave them.
                RelinkStateTaxes()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Expects at least one local tax and passes the index string straight to that tax; the tax 2
    ''' and tax 3 versions below expect two and three.
    ''' </summary>
    Public Sub StLocTax1SelectDefinition(ByVal Index As String)
        mOtherTaxes(0).SelectDefinition(Index)
    End Sub
    Public Sub StLocTax2SelectDefinition(ByVal Index As String)
        mOtherTaxes(1).SelectDefinition(Index)
    End Sub
    Public Sub StLocTax3SelectDefinition(ByVal Index As String)
        mOtherTaxes(2).SelectDefinition(Index)
    End Sub
    ''' <summary>
    ''' Returns the engine to a blank state: earnings, plans and deduction rates become zero, and
    ''' totals are recalculated. Federal and state withholding, the other federal entries and all
    ''' local taxes are reset, with prompts back to their defaults. Net pay is then zeroed and
    ''' unlocked, and CalcCompleted is raised.
    ''' </summary>
    Public Sub ResetEngine()
        mEarningsWrapper.mEarnings.ZeroAll()
        mEarningsWrapper.mPreTaxPlans.ZeroPlans()
        mCalcDed1Rate = 0
        mCalcDed2Rate = 0
        mOtherAfterTaxDeds = 0

        ' Totals are recomputed here so NetPay and the tax objects see the zeroed earnings and
        ' plans before any new calculation.
        mEarningsWrapper.mEarnings.SumEarnings()
        mEarningsWrapper.mPreTaxPlans.Calculate()
        Dim CntrOuter, CntrInner As Integer
        With mFedTaxObj.EmployeeTaxes.Item(0) 'First Fed is always the W/H
            .AddedTax = 0
            .AddedFlatTax = 0
            .DescribeCalc = False
            .FlatRateExcludedEarnings = 0
            .Locked = False
            ' An override rate of -1 is the reset value for withholding, for both federal and
            ' state.
            .OverRideRate = -1
            .Tax = 0
            .TaxableEarnings = 0
            .YearToDateEarnings = 0
            For CntrInner = 0 To .TaxDescription.UIPrompts.Count - 1 'whole dollar round reset to deft in the object
                .PromptValues(CntrInner) = .TaxDescription.UIPrompts.Item(CntrInner).DeftValue
            Next
        End With
        ' Federal entries 1 to 3, and the Medicare surtax entry when present, get a shorter reset
        ' than withholding, so the federal object is expected to hold at least four taxes.
        For CntrOuter = 1 To System.Math.Max(3, mMCSurTaxIndex) 'skip over the w/h
            ' The upper bound includes the surtax entry when there is one: a surtax index of 4
            ' resets entries 1 to 4, and -1 resets entries 1 to 3.
            With mFedTaxObj.EmployeeTaxes.Item(CntrOuter)
                .Tax = 0
                .TaxableEarnings = 0
                .Locked = False
                .YearToDateEarnings = 0
                .TaxableEarnings = 0
                For CntrInner = 0 To .TaxDescription.UIPrompts.Count - 1 'whole dollar round reset to deft in the object
                    .PromptValues(CntrInner) = .TaxDescription.UIPrompts.Item(CntrInner).DeftValue
                Next
            End With
        Next
        ' State withholding is reset only when the state has it, and local taxes only when
        ' mOtherTaxes has entries.
        With mStateTaxObj
            If mHasWithholding Then
                With .EmployeeTaxes.Item(0)
                    .AddedTax = 0
                    .AddedFlatTax = 0
                    .DescribeCalc = False
                    .FlatRateExcludedEarnings = 0
                    .Locked = False
                    .OverRideRate = -1
                    .Tax = 0
                    .TaxableEarnings = 0
                    .YearToDateEarnings = 0
                    For CntrInner = 0 To .TaxDescription.UIPrompts.Count - 1 'whole dollar round reset to deft in the object
                        .PromptValues(CntrInner) = .TaxDescription.UIPrompts.Item(CntrInner).DeftValue
                    Next
                End With
            End If
            If mHasOtherTaxes Then
                For CntrOuter = 0 To mOtherTaxes.Count - 1
                    With mOtherTaxes.Item(CntrOuter)
                        .Tax = 0
                        .TaxableEarnings = 0
                        .Locked = False
                        .YearToDateEarnings = 0
                        .TaxableEarnings = 0
                        For CntrInner = 0 To .TaxDescription.UIPrompts.Count - 1 'whole dollar round reset to deft in the object
                            .PromptValues(CntrInner) = .TaxDescription.UIPrompts.Item(CntrInner).DeftValue
                        Next
                    End With
                Next
            End If
        End With
        ' Setting NetPay locks it, so the unlock has to come after; the unlock also raises
        ' NetPayUnlocked and clears the gross-up line.
        NetPay = 0
        NetPayLocked = False
        RaiseEvent CalcCompleted()
    End Sub
    ''' <summary>
    ''' Spells out an error code by naming its pbError member and putting a space before each
    ''' capital: RateNonPct becomes " Rate Non Pct", with a leading space. A code with no member
    ''' gives its digits, for example "10001".
    ''' </summary>
    Public Function GetErrorDesc(ByVal ErrCode As Integer) As String
        Dim Src As String = CType(ErrCode, pbError).ToString
        Dim SB As New System.Text.StringBuilder
        For Each C As Char In Src
            If Char.IsUpper(C) Then SB.Append(" ")
            SB.Append(C)
        Next
        Return SB.ToString
    End Function
    Public Function GetCatalogRevision() As String
        Return mCatalog.TaxCatalogRevisionCode
    End Function
    ''' <summary>
    ''' Rounds to cents with halves going away from zero: 0.125 becomes 0.13 and -0.125 becomes
    ''' -0.13.
    ''' </summary>
    Private Function RoundIt(ByVal Amt As Double) As Double
        Return System.Math.Round(Amt, 2, MidpointRounding.AwayFromZero)
    End Function
    ''' <summary>
    ''' Rates are fractions: 1.0 and -1.0 pass, while 1.01 and 5 fail.
    ''' </summary>
    Public Function CkRate(ByVal Rate As Double) As Boolean
        If System.Math.Abs(Rate) > 1.0 Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Applies only when the Arizona object is selected. If prompt 1 of withholding is "O", prompt
    ''' 2 holds the fraction; otherwise prompt 1 is read as a whole percent, so "27" gives 0.27.
    ''' Setting the value stores marital status "N", "O" in prompt 1 and the value in prompt 2; for
    ''' any other state, reads give 0 and sets are ignored.
    ''' </summary>
    Public Property AzPerCentOfFed() As Double 'AZ Hack!
        Get
            If mStateTaxObj.TaxObjId = pbTaxObjId.Arizona Then
                Dim StrVal As String = CStr(mStateTaxObj.EmployeeTaxes(0).PromptValues(1))
                If StrVal = "O" Then
                    Return CDbl(mStateTaxObj.EmployeeTaxes(0).PromptValues(2))
                Else
                    Return Convert.ToDouble(StrVal) / 100
                End If
            End If
            Return 0
        End Get
        Set(ByVal Value As Double)
            If mStateTaxObj.TaxObjId = pbTaxObjId.Arizona Then
                StMaritalStatus = "N"
                mStateTaxObj.EmployeeTaxes(0).PromptValues(1) = "O"
                mStateTaxObj.EmployeeTaxes(0).PromptValues(2) = Value
            End If
        End Set
    End Property

#End Region
#Region " Tax class addtions "
    ''' <summary>
    ''' Typed access to any prompt of any tax, converted with CStr, CBool or CDbl; conversion errors
    ''' reach the caller, and nothing is routed through SetError.
    ''' </summary>
    Public Property PromptValStr(ByVal TheTax As TaxObjects.alteviaTax, ByVal ThePromptIndex As Integer) As String
        Get
            Return CStr(TheTax.PromptValues(ThePromptIndex))
        End Get
        Set(ByVal value As String)
            TheTax.PromptValues(ThePromptIndex) = value
        End Set
    End Property

    Public Property PromptValBol(ByVal TheTax As TaxObjects.alteviaTax, ByVal ThePromptIndex As Integer) As Boolean
        Get
            Return CBool(TheTax.PromptValues(ThePromptIndex))
        End Get
        Set(ByVal value As Boolean)
            TheTax.PromptValues(ThePromptIndex) = value
        End Set
    End Property

    Public Property PromptValNum(ByVal TheTax As TaxObjects.alteviaTax, ByVal ThePromptIndex As Integer) As Double
        Get
            Return CDbl(TheTax.PromptValues(ThePromptIndex))
        End Get
        Set(ByVal value As Double)
            TheTax.PromptValues(ThePromptIndex) = value
        End Set
    End Property
#End Region
    Public Property Apply401kLimits() As Boolean
        Get
            Return mApply401kLimits
        End Get
        Set(ByVal value As Boolean)
            mApply401kLimits = value
        End Set
    End Property

    ''' <summary>
    ''' Double.MaxValue stands for no limit when Apply401kLimits is off; otherwise the federal
    ''' object, which must implement IFedTaxObj, supplies the limit.
    ''' </summary>
    Public ReadOnly Property Max401RegularContribution() As Double
        Get
            If mApply401kLimits Then
                Return DirectCast(mFedTaxObj, IFedTaxObj).Plan401kContributionLimit
            Else
                Return Double.MaxValue
            End If
        End Get
    End Property

    Public ReadOnly Property Max401CatchupContribution() As Double
        Get
            If mApply401kLimits Then
                Return DirectCast(mFedTaxObj, IFedTaxObj).Plan401kCatchUpContributionLimit
            Else
                Return Double.MaxValue
            End If
        End Get
    End Property

    Public ReadOnly Property FedTaxGuide() As String
        Get
            Return mFedTaxObj.TaxGuideName
        End Get
    End Property

    Public ReadOnly Property FedTaxGuideLink() As String
        Get
            Return mFedTaxObj.TaxGuideLink
        End Get
    End Property

    Public ReadOnly Property FedW4Name() As String
        Get
            Return mFedTaxObj.W4Name
        End Get
    End Property

    Public ReadOnly Property FedW4Link() As String
        Get
            Return mFedTaxObj.W4Link
        End Get
    End Property

    Public ReadOnly Property StateTaxGuide() As String
        Get
            Return mStateTaxObj.TaxGuideName
        End Get
    End Property

    Public ReadOnly Property StateTaxGuideLink() As String
        Get
            Return mStateTaxObj.TaxGuideLink
        End Get
    End Property
    Public ReadOnly Property StateUsesFedW4() As Boolean
        Get
            Return mStateTaxObj.UsesFedW4
        End Get
    End Property

    ''' <summary>
    ''' States flagged UsesFedW4 report the federal form's name and link instead of their own.
    ''' </summary>
    Public ReadOnly Property StateW4Name() As String
        Get
            If StateUsesFedW4 Then
                Return mFedTaxObj.W4Name
            Else
                Return mStateTaxObj.W4Name
            End If
        End Get
    End Property

    Public ReadOnly Property StateW4Link() As String
        Get
            If StateUsesFedW4 Then
                Return mFedTaxObj.W4Link
            Else
                Return mStateTaxObj.W4Link
            End If
        End Get
    End Property
    ''' <summary>
    ''' The bound GetTaxObj worked out from the state's zero-rate brackets, or Double.MaxValue.
    ''' </summary>
    Public ReadOnly Property StateMax() As Double
        Get
            Return MStateMax
        End Get
    End Property

    ''' <summary>
    ''' MemberwiseClone copies every field first, then the catalog, earnings wrapper, both tax
    ''' objects and the pay-period manager are replaced with their own clones. The cloned objects
    ''' are linked to the cloned pay-period manager, and the cloned federal object to the cloned
    ''' wrapper. RelinkStateTaxes then rebuilds mOtherTaxes from the cloned state object, so the
    ''' clone's local-tax accessors act on its own taxes.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Dim RVal As TaxWrapper = DirectCast(Me.MemberwiseClone, TaxWrapper)
        RVal.mEarningsWrapper = DirectCast(mEarningsWrapper.Clone, alteviaEarningsWrapper)
        RVal.mCatalog = DirectCast(mCatalog.Clone, TaxCatalog.Catalog)
        RVal.mFedTaxObj = DirectCast(DirectCast(FedTaxObj, TaxObjects.alteviaTaxObject).Clone, pbInterfaces.ITaxObject)
        RVal.mStateTaxObj = DirectCast(DirectCast(StateTaxObj, TaxObjects.alteviaTaxObject).Clone, pbInterfaces.ITaxObject)
        RVal.mPayPeriodMgr = DirectCast(mPayPeriodMgr.Clone, TaxObjects.alteviaPayPeriod)
        RVal.FedTaxObj.PayPeriodMgr = RVal.PayPeriodMgr
        RVal.StateTaxObj.PayPeriodMgr = RVal.PayPeriodMgr
        RVal.mEarningsWrapper.FedTaxObj = CType(RVal.FedTaxObj, IFedTaxObj)
        RVal.RelinkStateTaxes()
        Return RVal
    End Function

End Class
