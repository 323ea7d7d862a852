Imports System.Xml.Serialization

''' <summary>
''' The date is a string, so V carries the given text, e.g. 2026-12-01.
''' </summary>
Public Class Base_Date
   <XmlAttribute()> _
   Public V As String
End Class
