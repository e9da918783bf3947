' A sample tax catalog for 2026: the federal taxes, Arizona and California withholding, and
' California SDI, with the figures set out in the tax objects below. It is not an official table.
Option Compare Text

Imports Altevia.TaxEngine.pbInterfaces

''' <summary>
''' The 2026 catalog that TaxCatalog.Catalog loads from TaxCatalog26.dll.
''' </summary>
Public Class Selector26
    Implements ITaxObjSelecter

    ''' <summary>
    ''' One date serves as both the effective and the implementation date of the single catalog
    ''' revision, and NewTaxObject passes it to every tax object it builds.
    ''' </summary>
    Private Shared ReadOnly mRevisionDate As New Date(2026, 1, 1)
    Private mDemo As Boolean
    Private mRegion As Integer
    ''' <summary>
    ''' The constructor fills this list with Federal, Arizona and California. NewTaxObject can still
    ''' build NoStateTax26 through pbTaxObjId.State without an entry here.
    ''' </summary>
    Private mLicensedObjects As New LicensedTaxObjects26

    Public Sub New()
        ' The parameterless constructor follows the same path as the full one, with demo mode off
        ' and region 1.
        Me.New(False, 1)
    End Sub

    Public Sub New(ByVal Demo As Boolean, ByVal Region As Integer)
        mDemo = Demo
        mRegion = Region
        mLicensedObjects.Add(New TaxObjInfo26("XX", "Federal Tax Only", pbTaxObjId.Federal))
        mLicensedObjects.Add(New TaxObjInfo26("AZ", "Arizona", pbTaxObjId.Arizona))
        mLicensedObjects.Add(New TaxObjInfo26("CA", "California", pbTaxObjId.California))
    End Sub

    ''' <summary>
    ''' Newest first.
    ''' </summary>
    Public ReadOnly Property CatalogRevisions() As ICatalogRevision() Implements ITaxObjSelecter.CatalogRevisions
        Get
            ' Each call returns a new one-element array, so a caller that changes it does not
            ' affect later calls. With one revision, newest-first order holds trivially.
            Return New ICatalogRevision() {New CatalogRevision26("2026-01", mRevisionDate, mRevisionDate)}
        End Get
    End Property

    Public ReadOnly Property HelpFileName() As String Implements ITaxObjSelecter.HelpFileName
        Get
            Return "PBNetHelp\Index.html"
        End Get
    End Property

    Public ReadOnly Property LicensedObjects() As ILicensedTaxObjects Implements ITaxObjSelecter.LicensedObjects
        Get
            ' This returns the live list, not a copy, so anything a caller adds is seen by every
            ' later caller.
            Return mLicensedObjects
        End Get
    End Property

    Public Function SelectByEffectivityDate(ByVal Obj As pbTaxObjId, ByVal EffDate As Date) As ITaxObject Implements ITaxObjSelecter.SelectByEffectivityDate
        ' Both selectors ignore the date, because the catalog has one revision. Each call builds a
        ' new tax object, so separate callers never share calculation state.
        Return NewTaxObject(Obj)
    End Function

    Public Function SelectByImplementationDate(ByVal Obj As pbTaxObjId, ByVal ImpDate As Date) As ITaxObject Implements ITaxObjSelecter.SelectByImplementationDate
        Return NewTaxObject(Obj)
    End Function

    Private Function NewTaxObject(ByVal Obj As pbTaxObjId) As ITaxObject
        ' Only these four ids are handled; any other id falls through to the exception below.
        Select Case Obj
            Case pbTaxObjId.Federal : Return New Federal26(mDemo, mRevisionDate)
            Case pbTaxObjId.State : Return New NoStateTax26(mDemo, mRevisionDate)
            Case pbTaxObjId.Arizona : Return New Arizona26(mDemo, mRevisionDate)
            Case pbTaxObjId.California : Return New California26(mDemo, mRevisionDate)
        End Select
        ' An id outside the four cases, such as another state's id, is rejected with its enum name
        ' in the message.
        Throw New ArgumentException("No tax object in the 2026 catalog for " & Obj.ToString)
    End Function

    Public ReadOnly Property TaxCatalogRevisionCode() As String Implements ITaxObjSelecter.TaxCatalogRevisionCode
        Get
            ' This code must match the one given to CatalogRevision26 in CatalogRevisions, so the
            ' two have to change together.
            Return "2026-01"
        End Get
    End Property

    Public ReadOnly Property TaxYear() As Integer Implements ITaxObjSelecter.TaxYear
        Get
            Return 2026
        End Get
    End Property

    Public ReadOnly Property IsDemo() As Boolean Implements ITaxObjSelecter.IsDemo
        Get
            Return mDemo
        End Get
    End Property

    Public ReadOnly Property Region() As Integer Implements ITaxObjSelecter.Region
        Get
            Return mRegion
        End Get
    End Property
End Class

''' <summary>
''' The constructor sets the three values once, and they cannot change afterwards.
''' </summary>
Public Class CatalogRevision26
    Implements ICatalogRevision

    Public Sub New(ByVal RevisionCode As String, ByVal EffectiveDate As Date, ByVal ImplementationDate As Date)
        Me.RevisionCode = RevisionCode
        Me.EffectiveDate = EffectiveDate
        Me.ImplementationDate = ImplementationDate
    End Sub

    Public ReadOnly Property RevisionCode() As String Implements ICatalogRevision.RevisionCode
    Public ReadOnly Property EffectiveDate() As Date Implements ICatalogRevision.EffectiveDate
    Public ReadOnly Property ImplementationDate() As Date Implements ICatalogRevision.ImplementationDate
End Class

Public Class TaxObjInfo26
    Implements ITaxObjInfo

    Public Sub New(ByVal Abr As String, ByVal Name As String, ByVal Id As pbTaxObjId)
        Me.Abr = Abr
        Me.Name = Name
        Me.Id = Id
    End Sub

    Public ReadOnly Property Abr() As String Implements ITaxObjInfo.Abr
    Public ReadOnly Property Name() As String Implements ITaxObjInfo.Name
    Public ReadOnly Property Id() As Integer Implements ITaxObjInfo.Id
    ''' <summary>
    ''' RoundingApplies is the only settable member here, and the constructor leaves it False.
    ''' </summary>
    Public Property RoundingApplies() As Boolean Implements ITaxObjInfo.RoundingApplies
End Class

''' <summary>
''' The class adds nothing to List(Of ITaxObjInfo). Selector26 fills it through List.Add.
''' </summary>
Public Class LicensedTaxObjects26
    Inherits List(Of ITaxObjInfo)
    Implements ILicensedTaxObjects
End Class
