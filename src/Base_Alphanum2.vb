Imports System.Xml.Serialization

''' <summary>
''' Holds CodBud in attribute V; a Nothing value writes no attribute.
''' </summary>
Public Class Base_Alphanum2
   <XmlAttribute()> _
   Public V As String
End Class
