' Two codes written as "01" and "02"; PesBudget picks one from the file value minus one.
Imports System.Xml.Serialization

Public Enum TRepCreditV
	<XmlEnum("01")>    Item01
	<XmlEnum("02")>    Item02
End Enum
