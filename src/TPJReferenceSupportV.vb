' Three codes whose members are written to XML as "01", "02" and "03".
Imports System.Xml.Serialization

Public Enum TPJReferenceSupportV
	<XmlEnum("01")>    Item01
	<XmlEnum("02")>    Item02
	<XmlEnum("03")>    Item03
End Enum
