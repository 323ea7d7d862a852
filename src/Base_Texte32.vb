' Wraps one string, written to XML as an attribute named V.
Imports System.Xml.Serialization

Public Class Base_Texte32
   <XmlAttribute()> _
   Public V As String
End Class
