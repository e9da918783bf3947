Imports altevia.PayBreezeII.UserDataClasses
Imports Xunit

Public Class UserDataTests
    <Fact>
    Public Sub DedDescTableRefusesADuplicateDescription()
        Dim ds As New UserDataSet
        ds.DedDescDataTable.AddDedDescDataTableRow("Union dues")
        Assert.Throws(Of System.Data.ConstraintException)(Sub() ds.DedDescDataTable.AddDedDescDataTableRow("Union dues"))
    End Sub
End Class
