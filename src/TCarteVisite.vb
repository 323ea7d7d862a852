' Holds Sigle and Adresse text wrappers, each written as a namespace-unqualified XML element.
Imports System.Xml.Schema
Imports System.Xml.Serialization

Public Class  TCarteVisite
	<XmlElement(Form:=XmlSchemaForm.Unqualified)> _
	Public Sigle As Base_Texte32
	<XmlElement(Form:=XmlSchemaForm.Unqualified)> _
	Public Adresse As Base_Texte38 
End Class
