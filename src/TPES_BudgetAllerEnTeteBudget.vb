''' <summary>
''' Budget header holding only IdVer, written before the DocumentBudgetaire elements.
''' </summary>
Public Class TPES_BudgetAllerEnTeteBudget
   Public IdVer As Base_Num2
End Class
