''' <summary>
''' Root element of the written file; XmlSerializer writes envelope, header, then budget in this
''' order.
''' </summary>
Public Class PES_Aller
   Public Enveloppe As TEnveloppe
   Public EnTetePES As TEnTetePES
   Public PES_BudgetAller As TPES_BudgetAller
End Class
