Imports System.Xml.Serialization

''' <summary>
''' Text in V for IdPost; as a string, 0123456 keeps its zero.
''' </summary>
Public Class Base_Texte7
   <XmlAttribute()> _
   Public V As String
End Class
