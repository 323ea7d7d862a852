Imports System.Xml.Serialization

''' <summary>
''' Text in attribute V holding Nature, e.g. 6061 or 2313.
''' </summary>
Public Class Base_Texte12
   <XmlAttribute()> _
   Public V As String
End Class
