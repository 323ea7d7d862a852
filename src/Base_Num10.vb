Imports System.Xml.Serialization

''' <summary>
''' Digits kept as a string in attribute V, e.g. Operation=12.
''' </summary>
Public Class Base_Num10
   <XmlAttribute()> _
   Public V As String
End Class
