Imports System.Xml.Serialization

''' <summary>
''' Wraps a TCodMvtV in attribute V; the full run expects CodMvt=3.
''' </summary>
Public Class TCodMvt
   <XmlAttribute()> _
   Public V As TCodMvtV
End Class
