Imports System.Xml.Serialization

''' <summary>
''' The year stays a string in attribute V, e.g. Exer=2026.
''' </summary>
Public Class Base_Annee
   <XmlAttribute()> _
   Public V As String
End Class
