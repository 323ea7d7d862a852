''' <summary>
''' File header written after Enveloppe, its six children in this order, DteStr first.
''' </summary>
Public Class TEnTetePES
   Public DteStr As Base_Date
   Public IdPost As Base_Texte7
   Public IdColl As Base_Num14
   Public CodCol As Base_Alphanum3
   Public CodBud As Base_Alphanum2
   Public LibelleColBud As Base_Texte38
End Class
