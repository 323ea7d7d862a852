Imports System.Xml.Serialization

''' <summary>
''' Wraps a TRepCreditV in attribute V; the full run expects RepCredit=01.
''' </summary>
Public Class TRepCredit
   <XmlAttribute()> _
   Public V As TRepCreditV
End Class
