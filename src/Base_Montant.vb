Imports System.Xml.Serialization

''' <summary>
''' XmlSerializer writes decimal V with a dot, so 1500,50 comes out as 1500.50.
''' </summary>
Public Class Base_Montant
   <XmlAttribute()> _
   Public V As Decimal
End Class
