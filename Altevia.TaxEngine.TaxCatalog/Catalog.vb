Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms

Imports Altevia.TaxEngine.pbInterfaces

''' <summary>
''' Represents the tax engine catalog.
''' </summary>
''' <remarks>
'''There will be multiple Catalog DLLs, one for each year, named with the two last digits of the
'''year at the end of the DLL name.  For example, the Catalog for 2011 is called TaxCatalog11.dll.
'''Any necessary updates to the catalog for subsequent years will be added to this DLL for that year.
'''Each of these DLLs contains a selector class named the same way, such as Selector11.
'''Use the constructor like this:
'''
'''Dim Catalog as New Catalog(New Date(2011, 1, 1))
'''then
'''Catalog.SelectByEffectivityDate(...)
'''
'''The proper catalog for the year indicated must be used. When in doubt, select the one for the
'''current year.
'''</remarks>
Public Class Catalog
    Implements ITaxObjSelecter
    Implements ICloneable

    Private mCatalog As ITaxObjSelecter

    ''' <summary>
    ''' The default constructor uses the current year
    ''' </summary>
    Public Sub New()
        mCatalog = GetCatalog(Now)
    End Sub

    ''' <summary>
    ''' This allows the user to specify the date for which the intended catalog is needed.
    ''' </summary>
    Public Sub New(ByVal d As DateTime)
        mCatalog = GetCatalog(d)
    End Sub

    Friend Sub New(ByVal TheYear As Integer, ByVal TheRegion As Integer, ByVal Demo As Boolean)
        PBStarted = True

        ' The year must be one found by the shared constructor's file scan.
        If mCatalogYears.Contains(TheYear) = False Then
            Dim msg As String
            msg = String.Format("Catalog for the year {0} was not found.", TheYear)
            Throw New Exception(msg)
        End If
        mCatalogYear = TheYear
        mRegion = TheRegion
        mDemo = Demo

        ' Keeps only the last two digits, zero-padded: 2011 gives TaxCatalog11 and Selector11, and
        ' 2008 gives TaxCatalog08.
        Dim DllName As String = "TaxCatalog" + String.Format("{0:00}", TheYear Mod 100)
        Dim ClassName As String = "Selector" + String.Format("{0:00}", TheYear Mod 100)
        Dim CatalogDllName As String
        CatalogDllName = Assembly.GetExecutingAssembly().Location
        ' This relies on this assembly's own file being named exactly TaxCatalog.dll. The match is
        ' case-sensitive, and if it fails LastIndexOf returns -1 and Substring throws.
        CatalogDllName = CatalogDllName.Substring(0, CatalogDllName.LastIndexOf("TaxCatalog.dll"))
        CatalogDllName += DllName + ".dll"

        Dim asm As Reflection.Assembly = Reflection.Assembly.LoadFrom(CatalogDllName)
        ' The order is demo, then region. The selector type must have a constructor taking
        ' (Boolean, Integer) in that order.
        Dim CtorArgs(1) As Object
        CtorArgs(0) = Demo
        CtorArgs(1) = TheRegion

        ' The type name must be the full namespace-qualified name inside the year's DLL.
        ClassName = "Altevia.TaxEngine." + DllName + "." + ClassName
        Dim typTaxCatalog As Type = asm.GetType(ClassName)
        If typTaxCatalog Is Nothing Then
            Throw New Exception("GetType(" + ClassName + ") in Selector13 returned nothing")
        End If

        Dim oSelector As Object
        Try
            oSelector = Activator.CreateInstance(typTaxCatalog, CtorArgs)
            mCatalog = CType(oSelector, ITaxObjSelecter)
        Catch ex As Exception
            Throw New Exception("Activator.CreateInstance threw exception: " + ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the tax catalog assembly in this directory for the year of the given date
    ''' and returns the selector class it contains.
    ''' </summary>
    Private Function GetCatalog(ByVal d As DateTime) As ITaxObjSelecter

        Dim TheYear As Integer = d.Year
        ' The year must be one found by the shared constructor's file scan.
        If mCatalogYears.Contains(TheYear) = False Then
            Dim msg As String
            msg = String.Format("Catalog for the year {0} was not found.", TheYear)
            Throw New Exception(msg)
        End If
        mCatalogYear = TheYear
        Dim DllName As String = "TaxCatalog" + String.Format("{0:00}", TheYear Mod 100)
        Dim ClassName As String = "Selector" + String.Format("{0:00}", TheYear Mod 100)
        Dim CatalogDllName As String
        CatalogDllName = Assembly.GetExecutingAssembly().Location
        CatalogDllName = CatalogDllName.Substring(0, CatalogDllName.LastIndexOf("TaxCatalog.dll"))
        CatalogDllName += DllName + ".dll"

        Dim asm As Reflection.Assembly = Reflection.Assembly.LoadFrom(CatalogDllName)

        ClassName = "Altevia.TaxEngine." + DllName + "." + ClassName
        Dim typTaxCatalog As Type = asm.GetType(ClassName)
        ' Built with the Friend constructor, the selector takes (Boolean, Integer) demo and region
        ' values; otherwise it must have a public parameterless constructor.
        Dim oSelector As Object
        If PBStarted Then
            oSelector = Activator.CreateInstance(typTaxCatalog, New Object() {mDemo, mRegion})
        Else
            oSelector = Activator.CreateInstance(typTaxCatalog)
        End If
        mCatalog = CType(oSelector, ITaxObjSelecter)

        Return mCatalog
    End Function

    ''' <summary>
    ''' The Catalog Versions contained in this catalog.  Tax data is applied to CatalogRevisions.
    ''' A catalog revision may contain data which is applied to more than one calender year.  Users
    ''' may order either a tax data subscription (all data for a calendar year) or clerk-level
    ''' data for a specific catalog revision.
    ''' </summary>
    Public ReadOnly Property CatalogRevisions() As pbInterfaces.ICatalogRevision() Implements pbInterfaces.ITaxObjSelecter.CatalogRevisions
        Get
            Return mCatalog.CatalogRevisions
        End Get
    End Property

    ''' <summary>
    '''The help file for the end user.  look for ionelp.chm or ionelp.exe
    '''When the Tax Engine is shipped, the equivalent help file will be opened in a web browser
    '''in a corresponding virtual directory on the web.
    '''</summary>
    Public ReadOnly Property HelpFileName() As String Implements pbInterfaces.ITaxObjSelecter.HelpFileName
        Get
            Return mCatalog.HelpFileName
        End Get
    End Property

    ''' <summary>
    ''' This property reurns an array of LicensedTaxObject items.  It is used to display
    ''' pbTaxObjs which may be tested because the software has the needed licensing in hand
    ''' so that the data will materialize as needed.  For example, someone may sell the 2010
    ''' version of the Property Tax Engine until January 1, 2011.  For the remainder of 2010,
    ''' software owners would be free to experiment with 2010 Property Tax Engine products
    ''' and thereby gain experience while still using version 12 of the engine for 2010 tax
    ''' data.
    ''' </summary>
    Public ReadOnly Property LicensedObjects() As ILicensedTaxObjects Implements ITaxObjSelecter.LicensedObjects
        Get
            Return mCatalog.LicensedObjects
        End Get
    End Property

    Public Function SelectByEffectivityDate(ByVal Obj As pbInterfaces.pbTaxObjId, ByVal EffDate As Date) As pbInterfaces.ITaxObject Implements pbInterfaces.ITaxObjSelecter.SelectByEffectivityDate

        ' A date in another year replaces the selector and mCatalogYear. After that, TaxYear,
        ' CatalogRevisions, HelpFileName and the other properties report the newly loaded year.
        If EffDate.Year <> mCatalogYear Then
            ' GetCatalog passes on the region and demo values given to the Friend constructor.
            mCatalog = GetCatalog(EffDate)
        End If
        Return mCatalog.SelectByEffectivityDate(Obj, EffDate)
    End Function

    Function SelectByImplementationDate(ByVal Obj As pbInterfaces.pbTaxObjId, ByVal ImpDate As Date) As pbInterfaces.ITaxObject Implements pbInterfaces.ITaxObjSelecter.SelectByImplementationDate
        If ImpDate.Year <> mCatalogYear Then
            mCatalog = GetCatalog(ImpDate)
        End If
        Return mCatalog.SelectByImplementationDate(Obj, ImpDate)
    End Function

    Public ReadOnly Property TaxCatalogRevisionCode() As String Implements pbInterfaces.ITaxObjSelecter.TaxCatalogRevisionCode
        Get
            Return mCatalog.TaxCatalogRevisionCode
        End Get
    End Property

    ''' <summary>
    ''' Indicates which years of tax catalog versions are available.
    ''' </summary>
    Private Shared mCatalogYears As New List(Of Integer)
    Public Shared ReadOnly Property AvailableYears() As Integer()
        Get
            ' Returns a copy, so callers cannot change the shared list.
            Return mCatalogYears.ToArray
        End Get
    End Property
    Private PBStarted As Boolean
    Private mDemo As Boolean
    Private mCatalogYear As Integer
    Private mRegion As Integer
    Shared Sub New()
        Dim preName = "TaxCatalog"
        Dim DllName As String
        Dim CatalogDllName As String
        ' Scans from 2008 through next year, so in 2013 it checks TaxCatalog08.dll to
        ' TaxCatalog14.dll. Insert(0) puts the newest year first. The list is built once when the
        ' type loads, so catalogs added later are not seen.
        For i As Integer = 2008 To Now.Year + 1
            DllName = preName + String.Format("{0:00}", i Mod 100) + ".dll"
            CatalogDllName = Assembly.GetExecutingAssembly().Location
            CatalogDllName = CatalogDllName.Substring(0, CatalogDllName.LastIndexOf("TaxCatalog.dll"))
            CatalogDllName += DllName
            If File.Exists(CatalogDllName) Then
                mCatalogYears.Insert(0, i)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each read loads every available catalog and builds a selector. It returns one revision list
    ''' per year, newest year first.
    ''' </summary>
    Public Shared ReadOnly Property AllCatalogRevisions() As List(Of List(Of ICatalogRevision))
        Get
            Dim preName = "TaxCatalog"
            Dim DllName As String
            Dim CatalogDllName As String
            Dim ClassName As String
            Dim typTaxCatalog As Type
            Dim oSelector As Object
            Dim iSelector As ITaxObjSelecter
            ' Every selector here is built as non-demo with region 1, whatever values the calling
            ' instance uses.
            Dim Args1(1) As Object
            Args1(0) = False
            Args1(1) = 1

            Dim AllRevisions As New List(Of List(Of ICatalogRevision))
            Dim Revisions As List(Of ICatalogRevision)
            For Each y In mCatalogYears
                DllName = preName + String.Format("{0:00}", y Mod 100)
                ClassName = "Selector" + String.Format("{0:00}", y Mod 100)
                ' Like the constructors, this builds the path from this assembly's folder.
                CatalogDllName = Assembly.GetExecutingAssembly().Location
                CatalogDllName = CatalogDllName.Substring(0, CatalogDllName.LastIndexOf("TaxCatalog.dll"))
                CatalogDllName += DllName + ".dll"

                Dim asm As Reflection.Assembly = Reflection.Assembly.LoadFrom(CatalogDllName)

                ClassName = "Altevia.TaxEngine." + DllName + "." + ClassName
                typTaxCatalog = asm.GetType(ClassName)
                oSelector = Activator.CreateInstance(typTaxCatalog, Args1)
                iSelector = CType(oSelector, ITaxObjSelecter)
                Revisions = New List(Of ICatalogRevision)
                Revisions.AddRange(iSelector.CatalogRevisions)
                AllRevisions.Add(Revisions)
            Next
            Return AllRevisions
        End Get
    End Property

    Public ReadOnly Property TaxYear() As Integer Implements ITaxObjSelecter.TaxYear
        Get
            Return mCatalogYear
        End Get
    End Property

    ''' <summary>
    ''' The copy is shallow, so it starts out sharing the same selector object. Each copy can then
    ''' load a different year on its own, because the lookups reassign the field.
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        Return Me.MemberwiseClone
    End Function

    Public ReadOnly Property IsDemo() As Boolean Implements pbInterfaces.ITaxObjSelecter.IsDemo
        Get
            ' Comes from the loaded selector, not from mDemo.
            Return mCatalog.IsDemo
        End Get
    End Property

    Public ReadOnly Property Region() As Integer Implements pbInterfaces.ITaxObjSelecter.Region
        Get
            ' Comes from the loaded selector, not from mRegion.
            Return mCatalog.Region
        End Get
    End Property

End Class

'As is often the style, this engine component is constructed as a thin layer.  Each invocation
'of GetCatalog reads in the classes necessary.
