' Two codes written as "1" and "2"; ToLigneBudget sets them from matching file text.
Imports System.Xml.Serialization

Public Enum TTypOpBudgV
	<XmlEnum("1")>    Item1
	<XmlEnum("2")>    Item2
End Enum
