Imports System.Xml.Serialization

''' <summary>
''' Holds CodCol as text in attribute V, written as given.
''' </summary>
Public Class Base_Alphanum3
   <XmlAttribute()> _
   Public V As String
End Class
