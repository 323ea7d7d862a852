Imports System.Xml.Serialization

''' <summary>
''' XmlSerializer writes attribute V as lowercase true or false, e.g. ArtSpe=false.
''' </summary>
Public Class Base_Booleen
   <XmlAttribute()> _
   Public V As Boolean
End Class
