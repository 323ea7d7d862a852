Imports System.Xml.Serialization

''' <summary>
''' Wraps a TNatDecV in attribute V; the full run expects NatDec=02.
''' </summary>
Public Class TNatDec
   <XmlAttribute()> _
   Public V As TNatDecV
End Class
