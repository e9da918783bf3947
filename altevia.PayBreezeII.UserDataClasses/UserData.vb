Option Compare Text

Imports System.IO
Imports System.Windows.Forms
Imports Altevia.TaxEngine.pbInterfaces

''' <summary>
''' The user's saved earnings types and deduction descriptions, kept between runs as the
''' UserDataSet's XML in the user's settings folder.
''' </summary>
Public Class UserData
    ''' <summary>
    ''' mData holds both tables; the constructor reads it from DataFile and Save writes it back.
    ''' </summary>
    Private mData As New UserDataSet
    Private mEarningsTypes As EarningsTypes
    Private mDeductions As Deductions

    Public Shared ReadOnly Property DataFile() As String
        Get
            ' This resolves to the user's roaming application-data folder plus
            ' PayBreezeII\UserData.xml, and it is computed again on every read.
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "PayBreezeII", "UserData.xml")
        End Get
    End Property

    Public Sub New()
        Dim ReadOnlyFile As Boolean = False
        ' When the file is missing, both tables stay empty and the lists are writable.
        If File.Exists(DataFile) Then
            mData.ReadXml(DataFile)
            ReadOnlyFile = (File.GetAttributes(DataFile) And FileAttributes.ReadOnly) <> 0
        End If
        ' Both lists get the same read-only flag, taken from the file's attribute.
        mEarningsTypes = New EarningsTypes(mData.EarnTypesDataTable, ReadOnlyFile)
        mDeductions = New Deductions(mData.DedDescDataTable, ReadOnlyFile)
    End Sub

    Public ReadOnly Property EarningsTypes() As EarningsTypes
        Get
            Return mEarningsTypes
        End Get
    End Property

    Public ReadOnly Property Deductions() As Deductions
        Get
            Return mDeductions
        End Get
    End Property

    Public Sub Save()
        ' Checking only the earnings types' flag is enough, because the constructor gave
        ' Deductions the same value.
        If mEarningsTypes.IsReadOnly Then Return
        ' CreateDirectory does nothing if the folder already exists; on the first save it creates
        ' the folder so that WriteXml has somewhere to write.
        Directory.CreateDirectory(Path.GetDirectoryName(DataFile))
        mData.WriteXml(DataFile)
    End Sub
End Class

''' <summary>
''' A saved list of descriptions over one of the UserDataSet's tables, offered to the description
''' boxes as their auto-complete list.
''' </summary>
Public MustInherit Class UserDataList
    Private mTable As DataTable
    Private mReadOnly As Boolean
    Private mList As New AutoCompleteStringCollection

    Friend Sub New(ByVal Table As DataTable, ByVal IsReadOnly As Boolean)
        mTable = Table
        mReadOnly = IsReadOnly
        ' The auto-complete list starts with every saved description in the table's row order, and
        ' later changes go through AddRow, Remove and Clear.
        For Each Row As DataRow In mTable.Rows
            mList.Add(CStr(Row("Description")))
        Next
    End Sub

    Public ReadOnly Property AutoCompleteList() As AutoCompleteStringCollection
        Get
            Return mList
        End Get
    End Property

    Public ReadOnly Property IsReadOnly() As Boolean
        Get
            Return mReadOnly
        End Get
    End Property

    ''' <summary>
    ''' The saved row with this description, else a new detached one with it.
    ''' </summary>
    Protected Function FindRow(ByVal Desc As String) As DataRow
        ' Under Option Compare Text this comparison ignores case, so "Bonus" finds a row saved as
        ' "bonus", and the first match wins.
        For Each Row As DataRow In mTable.Rows
            If CStr(Row("Description")) = Desc Then Return Row
        Next
        ' The new row is only detached: it does not join the table until it is passed to AddRow,
        ' so merely looking up an unknown description saves nothing.
        Dim NewRow As DataRow = mTable.NewRow
        NewRow("Description") = Desc
        Return NewRow
    End Function

    ''' <summary>
    ''' Saves a new row; one already saved or without a description is left alone.
    ''' </summary>
    Protected Sub AddRow(ByVal Row As DataRow)
        ' A row returned by FindRow for an existing description is not Detached, so adding it
        ' again does nothing and no duplicate is created.
        If Row.RowState <> DataRowState.Detached OrElse CStr(Row("Description")) = "" Then Return
        mTable.Rows.Add(Row)
        ' The description goes into the auto-complete list only when its row actually joins the
        ' table, which keeps the two in step.
        mList.Add(CStr(Row("Description")))
    End Sub

    Public Sub Remove(ByVal Desc As String)
        ' For an unknown description, FindRow returns a detached row that is never added, so only
        ' the list removal runs.
        Dim Row As DataRow = FindRow(Desc)
        If Row.RowState <> DataRowState.Detached Then mTable.Rows.Remove(Row)
        mList.Remove(Desc)
    End Sub

    Public Sub Clear()
        ' This empties the table and the list in memory; the file changes only when Save runs.
        mTable.Clear()
        mList.Clear()
    End Sub
End Class

''' <summary>
''' Saved earnings types: each description with its options (imputed, plan and tax exclusions,
''' flat rates).
''' </summary>
Public Class EarningsTypes
    Inherits UserDataList

    Friend Sub New(ByVal Table As UserDataSet.EarnTypesDataTableDataTable, ByVal IsReadOnly As Boolean)
        MyBase.New(Table, IsReadOnly)
    End Sub

    ''' <summary>
    ''' Options can be changed only where they can be kept.
    ''' </summary>
    Public ReadOnly Property AllowTemporaryChanges() As Boolean
        Get
            Return Not IsReadOnly
        End Get
    End Property

    Public Function GetRow(ByVal Desc As String) As UserDataSet.EarnTypesDataTableRow
        ' The cast depends on FindRow taking its rows from the typed table, both the existing rows
        ' and the one made by NewRow.
        Return CType(FindRow(Desc), UserDataSet.EarnTypesDataTableRow)
    End Function

    Public Sub Add(ByVal Row As UserDataSet.EarnTypesDataTableRow)
        AddRow(Row)
    End Sub

    Public Function HasFlags(ByVal Row As UserDataSet.EarnTypesDataTableRow) As Boolean
        With Row
            ' Only the Boolean options count here; a FedFlatRate or StateFlatRate value whose use
            ' flag is off does not make this True.
            Return .IsImputed OrElse .X401K OrElse .X401KCatchUp OrElse .X125 OrElse .XHSA OrElse .XCalcDed1 OrElse .XCalcDed2 _
                OrElse .FedNonTaxable OrElse .FedUseFlatRate OrElse .FedXWH OrElse .FedXSocSec OrElse .FedXMediCare _
                OrElse .StateNonTaxable OrElse .StateUseFlatRate OrElse .StateXWH OrElse .StateXOther1 OrElse .StateXOther2 _
                OrElse .StateXOther3 OrElse .StateXOther4
        End With
    End Function

    ''' <summary>
    ''' Puts the type's options on the engine's earnings line.
    ''' </summary>
    Public Sub MapDataRowToEarnings(ByVal Row As UserDataSet.EarnTypesDataTableRow, ByVal Line As IEarningsLine)
        ' Every exclusion is explicitly set either on or off, so a line reused for another type
        ' keeps none of the previous type's exclusions.
        With Row
            Line.IsImputed = .IsImputed
            SetExclusion(Line, pbExclude.X401K, .X401K)
            SetExclusion(Line, pbExclude.X401KCatchUp, .X401KCatchUp)
            SetExclusion(Line, pbExclude.X125, .X125)
            SetExclusion(Line, pbExclude.XHSA, .XHSA)
            SetExclusion(Line, pbExclude.XCalcDed1, .XCalcDed1)
            SetExclusion(Line, pbExclude.XCalcDed2, .XCalcDed2)
            SetExclusion(Line, pbExclude.FedXWH, .FedXWH)
            SetExclusion(Line, pbExclude.FedXSocSec, .FedXSocSec)
            SetExclusion(Line, pbExclude.FedXMediCare, .FedXMediCare)
            SetExclusion(Line, pbExclude.StateXWH, .StateXWH)
            SetExclusion(Line, pbExclude.StateXOther1, .StateXOther1)
            SetExclusion(Line, pbExclude.StateXOther2, .StateXOther2)
            SetExclusion(Line, pbExclude.StateXOther3, .StateXOther3)
            SetExclusion(Line, pbExclude.StateXOther4, .StateXOther4)
            Line.FedNonTaxable = .FedNonTaxable
            Line.StateNonTaxable = .StateNonTaxable
            ' When the type uses a flat rate, only the rate is assigned; otherwise the line's use
            ' flag is turned off.
            If .FedUseFlatRate Then Line.FedFlatRate = .FedFlatRate Else Line.UseFedFlatRate = False
            If .StateUseFlatRate Then Line.StateFlatRate = .StateFlatRate Else Line.UseStateFlatRate = False
        End With
    End Sub

    Private Shared Sub SetExclusion(ByVal Line As IEarningsLine, ByVal Code As pbExclude, ByVal Excluded As Boolean)
        If Excluded Then Line.ExcludeOne(Code) Else Line.IncludeOne(Code)
    End Sub
End Class

''' <summary>
''' Saved after-tax deduction descriptions.
''' </summary>
Public Class Deductions
    Inherits UserDataList

    Friend Sub New(ByVal Table As UserDataSet.DedDescDataTableDataTable, ByVal IsReadOnly As Boolean)
        MyBase.New(Table, IsReadOnly)
    End Sub

    Public Function GetRow(ByVal Desc As String) As UserDataSet.DedDescDataTableRow
        Return CType(FindRow(Desc), UserDataSet.DedDescDataTableRow)
    End Function

    Public Sub Add(ByVal Row As UserDataSet.DedDescDataTableRow)
        AddRow(Row)
    End Sub
End Class
