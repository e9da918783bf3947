Imports altevia.PayBreezeII.UserDataClasses
Imports Xunit

Public Class UserDataTests
    <Fact>
    Public Sub DedDescTableRefusesADuplicateDescription()
        Dim ds As New UserDataSet
        ds.DedDescDataTable.AddDedDescDataTableRow("Union dues")
        ' The table's unique constraint on the description rejects a second row with the same
        ' text.
        Assert.Throws(Of System.Data.ConstraintException)(Sub() ds.DedDescDataTable.AddDedDescDataTableRow("Union dues"))
    End Sub
End Class

Public Class UserDataStoreTests
    <Fact>
    Public Sub SavedEarningsTypesAndDeductionsAreReadBackByANewUserData()
        Dim First As New UserData
        ' GetRow yields a row for the description, and the row is only stored once Add is called
        ' on it.
        Dim Bonus As UserDataSet.EarnTypesDataTableRow = First.EarningsTypes.GetRow("Test bonus")
        Bonus.FedUseFlatRate = True
        Bonus.FedFlatRate = 0.22
        First.EarningsTypes.Add(Bonus)
        First.Deductions.Add(First.Deductions.GetRow("Test dues"))
        ' Save writes the data out, so a second UserData, built afterwards, reads it from the
        ' store and not from memory.
        First.Save()
        Try
            Dim Second As New UserData
            Assert.Contains("Test bonus", Second.EarningsTypes.AutoCompleteList.Cast(Of String))
            Assert.Equal(0.22, Second.EarningsTypes.GetRow("Test bonus").FedFlatRate)
            ' The flat-rate flag set on the first instance must come back as set.
            Assert.True(Second.EarningsTypes.HasFlags(Second.EarningsTypes.GetRow("Test bonus")))
            Assert.Contains("Test dues", Second.Deductions.AutoCompleteList.Cast(Of String))
        Finally
            ' The test rows are removed and saved again, so the shared store is left without them.
            First.EarningsTypes.Remove("Test bonus")
            First.Deductions.Remove("Test dues")
            First.Save()
        End Try
    End Sub
End Class
