Imports System.Xml.Serialization

''' <summary>
''' Text in attribute V; Fonction 020 keeps its leading zero.
''' </summary>
Public Class Base_Texte10
   <XmlAttribute()> _
   Public V As String
End Class
