''' <summary>
''' Envelope whose only child, Parametres, holds Version, TypFic and NomFic.
''' </summary>
Public Class TEnveloppe
   Public Parametres As TParametres
End Class
