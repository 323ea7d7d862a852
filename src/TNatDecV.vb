' Nine codes written as "01" to "09"; PesBudget maps file value n to member n−1, so "02" gives
' Item02.
Imports System.Xml.Serialization

Public Enum TNatDecV
	<XmlEnum("01")>    Item01
	<XmlEnum("02")>    Item02
	<XmlEnum("03")>    Item03
	<XmlEnum("04")>    Item04
	<XmlEnum("05")>    Item05
	<XmlEnum("06")>    Item06
	<XmlEnum("07")>    Item07
	<XmlEnum("08")>    Item08
	<XmlEnum("09")>    Item09
End Enum
