Imports System.Xml.Serialization

''' <summary>
''' Being a string, V keeps leading zeros, as in Version=02 and IdVer=01.
''' </summary>
Public Class Base_Num2
   <XmlAttribute()> _
   Public V As String
End Class
