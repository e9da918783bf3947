' Declares the public class pbPreTaxPlanDesc, with no members in this declaration.
Imports Altevia.TaxEngine.pbInterfaces
Imports Altevia.TaxEngine.Wrapper

Public Class pbPreTaxPlanDesc

End Class
