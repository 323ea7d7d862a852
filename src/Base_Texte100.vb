Imports System.Xml.Serialization

''' <summary>
''' Text in attribute V, used for both LibCpte and NomFic.
''' </summary>
Public Class Base_Texte100
   <XmlAttribute()> _
   Public V As String
End Class
