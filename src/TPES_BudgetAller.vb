Imports System.Xml.Serialization

Public Class TPES_BudgetAller
   Public EnTeteBudget As TPES_BudgetAllerEnTeteBudget
   ''' <summary>
   ''' Each item is its own DocumentBudgetaire element, with no wrapper element.
   ''' </summary>
   <XmlElement()> _
   Public DocumentBudgetaire() As TDocumentBudgetaire
End Class
