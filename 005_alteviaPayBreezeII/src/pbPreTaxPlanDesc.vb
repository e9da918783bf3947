Imports Altevia.TaxEngine.pbInterfaces2
Imports Altevia.TaxEngine.Wrapper2

''' <summary>
''' Header row labelling the columns of pbPreTaxPlan rows; holds no logic.
''' </summary>
Public Class pbPreTaxPlanDesc

End Class
