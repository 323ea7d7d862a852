''' <summary>
''' Header of one DocumentBudgetaire; its five children are written in this order.
''' </summary>
Public Class TBlocDocBudget
   Public NatDec As TNatDec
   Public RepCredit As TRepCredit
   Public Exer As Base_Annee
   Public CodMvt As TCodMvt
   Public DteDec As Base_Date
End Class
