Option Compare Text

Imports Altevia.TaxEngine.pbInterfaces

''' <summary>
''' The pay period: how many periods make a year, standard or entered as a count of days, weeks
''' or months.
''' </summary>
Public Class alteviaPayPeriod
    Implements IPayPeriod, ICloneable

    Private Shared ReadOnly mNames() As String = {"Weekly", "Bi-Weekly", "Semi-Monthly", "Monthly", "Quarterly", "Semi-Annually", "Annually", "Daily", "Other..."}
    Private Shared ReadOnly mFactors() As Double = {52, 26, 24, 12, 4, 2, 1, 260}
    Private Shared ReadOnly mUnitsPerYear() As Double = {260, 52, 12}
    Private Shared ReadOnly mUnitNames() As String = {"Days", "Weeks", "Months"}

    Private mPeriod As pbPeriodWorked = pbPeriodWorked.Weekly
    Private mOtherUnits As Double = 1
    Private mOtherUnitType As pbOtherPeriodUnits = pbOtherPeriodUnits.Weeks

    Public Sub New()
    End Sub

    ''' <summary>
    ''' A standard period, or Other (and any position after it, where the program lists the entered
    ''' period) for the period set by SetOtherPeriod.
    ''' </summary>
    Public Property Period() As pbPeriodWorked Implements IPayPeriod.Period
        Get
            Return mPeriod
        End Get
        Set(ByVal Value As pbPeriodWorked)
            If Value > pbPeriodWorked.Other Then Value = pbPeriodWorked.Other
            mPeriod = Value
        End Set
    End Property

    Public Sub SetOtherPeriod(ByVal Units As Double, ByVal UnitType As pbOtherPeriodUnits) Implements IPayPeriod.SetOtherPeriod
        mOtherUnits = Units
        mOtherUnitType = UnitType
        mPeriod = pbPeriodWorked.Other
    End Sub

    Public ReadOnly Property OtherPeriodSelected() As pbOtherPeriodUnits Implements IPayPeriod.OtherPeriodSelected
        Get
            Return mOtherUnitType
        End Get
    End Property

    Public ReadOnly Property OtherPeriodUnits() As Double Implements IPayPeriod.OtherPeriodUnits
        Get
            Return mOtherUnits
        End Get
    End Property

    Public ReadOnly Property PeriodNames() As String() Implements IPayPeriod.PeriodNames
        Get
            Return CType(mNames.Clone, String())
        End Get
    End Property

    ''' <summary>
    ''' Periods in a year: 26 for bi-weekly; 3 weeks give 52 / 3.
    ''' </summary>
    Public ReadOnly Property AnnualizationFactor() As Double Implements IPayPeriod.AnnualizationFactor
        Get
            If mPeriod = pbPeriodWorked.Other Then Return mUnitsPerYear(mOtherUnitType) / mOtherUnits
            Return mFactors(mPeriod)
        End Get
    End Property

    Public Function Annualize(ByVal Amt As Double) As Double Implements IPayPeriod.Annualize
        Return Amt * AnnualizationFactor
    End Function

    Public Function DeAnnualize(ByVal Amt As Double) As Double Implements IPayPeriod.DeAnnualize
        Return Amt / AnnualizationFactor
    End Function

    ''' <summary>
    ''' The period's name, or for an entered period its count and unit, such as "3 Weeks".
    ''' </summary>
    Public Overrides Function ToString() As String
        If mPeriod = pbPeriodWorked.Other Then Return mOtherUnits.ToString & " " & mUnitNames(mOtherUnitType)
        Return mNames(mPeriod)
    End Function

    Public Function Clone() As Object Implements ICloneable.Clone
        Return MemberwiseClone()
    End Function
End Class
