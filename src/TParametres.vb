''' <summary>
''' Envelope parameters; the full run expects TypFic=BUDGET and NomFic as BUDGET0212 plus fourteen
''' digits.
''' </summary>
Public Class TParametres
   Public Version As Base_Num2
   Public TypFic As Base_Texte32
   Public NomFic As Base_Texte100
End Class
