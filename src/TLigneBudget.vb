''' <summary>
''' One budget line written in field order; a field left Nothing writes no element, e.g. MtReal.
''' </summary>
Public Class TLigneBudget
   Public Nature As Base_Texte12
   Public LibCpte As Base_Texte100
   Public Fonction As Base_Texte10
   Public Operation As Base_Num10
   Public ArtSpe As Base_Booleen
   Public CodRD As Base_Booleen
   Public MtPrev As Base_Montant
   Public MtReal As Base_Montant
   Public OpBudg As Base_Booleen
   Public TypOpBudg As TTypOpBudg
End Class
