Imports System.Xml.Serialization

''' <summary>
''' A string, so a 14-digit IdColl like 21000000000000 is written unchanged.
''' </summary>
Public Class Base_Num14
   <XmlAttribute()> _
   Public V As String
End Class
