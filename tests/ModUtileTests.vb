''' <summary>
''' Checks that writing over a 10000-character file leaves no tail: the text starts with the utf-8
''' declaration and parses back to V=Année, which leftover x characters would stop.
''' </summary>
Public Class ModUtileTests
   <Fact()> _
   Public Sub SerializeObjectUtf8AndReplaceRemplaceUnFichierPlusLong()
      Dim Fichier As String = Path.GetTempFileName()
      File.WriteAllText(Fichier, New String("x"c, 10000))
      ModUtile.SerializeObjectUtf8AndReplace(Fichier, New Base_Texte38 With {.V = "Année"})
      Dim Texte As String = File.ReadAllText(Fichier, Text.Encoding.UTF8)
      Assert.StartsWith("<?xml version=""1.0"" encoding=""utf-8""?>", Texte)
      Assert.Equal("Année", XDocument.Parse(Texte).<Base_Texte38>.@V)
   End Sub
End Class
