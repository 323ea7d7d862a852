Imports System.Xml.Serialization

''' <summary>
''' Enum in attribute V; code 1 reads as Item1, and code 2 is written as 2.
''' </summary>
Public Class TTypOpBudg
   <XmlAttribute()> _
   Public V As TTypOpBudgV
End Class
