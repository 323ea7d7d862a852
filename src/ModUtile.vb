Imports System.IO
Imports System.Text
Imports System.Xml.Serialization

Module ModUtile
   ''' <summary>
   ''' Writes obj as UTF-8 XML into the file at Path. A file that is already there is replaced whole.
   ''' </summary>
   Public Sub SerializeObjectUtf8AndReplace(ByVal Path As String, ByVal Obj As Object)
      Dim Serializer As New XmlSerializer(Obj.GetType())
      Using Writer As New StreamWriter(Path, False, New UTF8Encoding(False))
         Serializer.Serialize(Writer, Obj)
      End Using
   End Sub
End Module
