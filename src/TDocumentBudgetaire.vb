Imports System.Xml.Serialization

Public Class TDocumentBudgetaire
   Public BlocDocBudget As TBlocDocBudget
   ''' <summary>
   ''' Each item is its own LigneBudget element, with no wrapper element.
   ''' </summary>
   <XmlElement()> _
   Public LigneBudget() As TLigneBudget
End Class
