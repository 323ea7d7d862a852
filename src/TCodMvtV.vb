' Three codes whose members are written to XML as "1", "2" and "3".
Imports System.Xml.Serialization

Public Enum TCodMvtV
   <XmlEnum("1")>   Item1
   <XmlEnum("2")>   Item2
   <XmlEnum("3")>   Item3
End Enum
