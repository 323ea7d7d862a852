Imports System.Xml.Serialization

''' <summary>
''' Text in V for LibelleColBud; the UTF-8 writer keeps accents like Année.
''' </summary>
Public Class Base_Texte38
   <XmlAttribute()> _
   Public V As String
End Class
