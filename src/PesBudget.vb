''' <summary>
''' Converts the pipe-separated BUDGETAL text file into a PES_Aller object tree and writes it as XML
''' under C:\Helios. Trfbudget reads lines in a fixed order through LectBudget: 0001 for the
''' envelope, 0002 for the header, 0003 for the document header, one 0004 for budget information,
''' then consecutive 0005 budget lines. ToBlocDocBudget, ToLigneBudget and ToBase_Date wrap raw
''' field text in the serializable types. The open file number is shared between Trfbudget,
''' LectBudget and the FileClose call in the Activated handler, and form labels echo progress as
''' lines are read.
''' </summary>
Public Class PesBudget

''' <summary>
''' The conversion runs inside Activated, once: the handler is removed first, since closing a message
''' box activates the form again. Then BUDGETAL is closed and the form closes through startBud.Budgets,
''' which is this same instance. Refresh and DoEvents let the window paint before the blocking work.
''' </summary>
Private Sub PesBudget_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
   RemoveHandler MyBase.Activated, AddressOf PesBudget_Activated
   Refresh()
   Application.DoEvents()
   Trfbudget()
   FileClose()
   Application.DoEvents()
   startBud.Budgets.Close()
End Sub
''' <summary>
''' A blank or unreadable line at any of the first four stages ends the sub without writing any XML.
''' </summary>
Private Sub Trfbudget()

   Dim PrBalance As Boolean : PrBalance = True
   Dim Ligne As String
   Dim pes As New PES_Aller
   Dim Chemin As String
   ' The variable is joined directly to "BUDGETAL", so it must end with a path separator; if it is
   ' unset, the name resolves against the current directory.
   Chemin = Environment.GetEnvironmentVariable("M14EXP")

   '==> Ouverture Fichier BudgetAl
   Dim Nofich As Integer = FreeFile()
   Try
      FileOpen(Nofich, Chemin & "BUDGETAL", OpenMode.Input)
   Catch ex As Exception
      MessageBox.Show("Erreur ouverture Fichier BudgetAl")
      Exit Sub
   End Try

   ' ==> Lecture Contenu Budget en Fin de page
   Ligne = LectBudget("0001", Nofich)
   ' LectBudget returns an empty string at end of file or on a read error, so this also covers an
   ' empty file.
   If Trim(Ligne) = "" Then
      Exit Sub
   End If

   ' Field 0 is the record code, so the data fields start at index 1.
   Dim BudAll() As String = Split(Ligne, "|")
   Dim DteJour As DateTime = DateTime.Now
   ' This relies on the current culture turning the date into dd/MM/yyyy HH:mm:ss: characters 7–10
   ' give the year, 4–5 the month, 1–2 the day, and 12–19 the time with colons removed, for 14
   ' digits in yyyyMMddHHmmss order.
   Dim crdate As String = Mid(DteJour, 7, 4) & Mid(DteJour, 4, 2) & Strings.Left(DteJour, 2) & Replace(Mid(DteJour, 12, 8), ":", "")

   ' ==> Enveloppe
   pes.Enveloppe = New TEnveloppe
   pes.Enveloppe.Parametres = New TParametres
   pes.Enveloppe.Parametres.Version = New Base_Num2
   pes.Enveloppe.Parametres.TypFic = New Base_Texte32
   pes.Enveloppe.Parametres.NomFic = New Base_Texte100
   pes.Enveloppe.Parametres.Version.V = BudAll(1)
   pes.Enveloppe.Parametres.TypFic.V = "BUDGET"
   pes.Enveloppe.Parametres.NomFic.V = "BUDGET" & Trim(BudAll(1)) & Trim(BudAll(2)) & crdate
   ' The XML file name uses fields 2 and 3, while NomFic above uses fields 1 and 2.
   Dim Nomfich As String = "BUDGET" & Trim(BudAll(2)) & Trim(BudAll(3)) & crdate

   ' ==> Lecture Contenu Budget
   Ligne = LectBudget("0002", Nofich)
   If Trim(Ligne) = "" Then
      Exit Sub
   End If

   BudAll = Split(Ligne, "|")
   Budget.Text = BudAll(4)
   Refresh()
   ' ==> en Tête PES
   pes.EnTetePES = New TEnTetePES
   pes.EnTetePES.IdPost = New Base_Texte7
   pes.EnTetePES.IdColl = New Base_Num14
   pes.EnTetePES.CodCol = New Base_Alphanum3
   pes.EnTetePES.CodBud = New Base_Alphanum2
   pes.EnTetePES.LibelleColBud = New Base_Texte38
   pes.EnTetePES.DteStr = ToBase_Date(BudAll(1))
   pes.EnTetePES.IdPost.V = BudAll(2)
   pes.EnTetePES.IdColl.V = BudAll(6)
   pes.EnTetePES.CodCol.V = BudAll(3)
   pes.EnTetePES.CodBud.V = BudAll(4)
   pes.EnTetePES.LibelleColBud.V = BudAll(5)

   ' ==> Lecture Contenu Budget
   Ligne = LectBudget("0003", Nofich)
   If Trim(Ligne) = "" Then
      Exit Sub
   End If

   'Entete Document Budgetaire
   BudAll = Split(Ligne, "|")
   pes.PES_BudgetAller = New TPES_BudgetAller
   pes.PES_BudgetAller.EnTeteBudget = New TPES_BudgetAllerEnTeteBudget
   pes.PES_BudgetAller.EnTeteBudget.IdVer = New Base_Num2
   pes.PES_BudgetAller.EnTeteBudget.IdVer.V = BudAll(1)

   Ligne = LectBudget("0004", Nofich)
   If Trim(Ligne) = "" Then
      Exit Sub
   End If
   ' PrBalance is never changed, so both loops end only through Exit While; the Exit at the end
   ' makes the outer loop handle at most one 0004 record.
   While PrBalance
      If Strings.Left(Ligne, 4) = "0004" Then     'Lecture infos budgetaires
         BudAll = Split(Ligne, "|")
         Exercice.Text = BudAll(3)


         ' Only codes 01 to 08 set a label; any other code leaves the previous text in place.
         If BudAll(1) = "01" Then
            TypTra.Text = "Budget primitif"
         End If

         If BudAll(1) = "02" Then
            TypTra.Text = "Décision modificative"
         End If

         If BudAll(1) = "03" Then
            TypTra.Text = "Budget supplémentaire"
         End If
         If BudAll(1) = "04" Then
            TypTra.Text = "Virement de crédit"
         End If
         If BudAll(1) = "05" Then
            TypTra.Text = "Reste à réaliser"
         End If
         If BudAll(1) = "06" Then
            TypTra.Text = "Délibération spéciale"
         End If
         If BudAll(1) = "07" Then
            TypTra.Text = "Budget de référence"
         End If
         If BudAll(1) = "08" Then
            TypTra.Text = "Budget de saisine"
         End If
         Refresh()
         pes.PES_BudgetAller.DocumentBudgetaire = New TDocumentBudgetaire() {New TDocumentBudgetaire}
         ' ==> DocumentBudgetaire Bloc 
         pes.PES_BudgetAller.DocumentBudgetaire(0).BlocDocBudget = ToBlocDocBudget(System.Enum.Parse(GetType(TNatDecV), Str(CInt(BudAll(1)) - 1)), System.Enum.Parse(GetType(TRepCreditV), Str(CInt(BudAll(2)) - 1)), BudAll(3), System.Enum.Parse(GetType(TCodMvtV), Str(CInt(BudAll(4)) - 1)), BudAll(5))
         Dim I As Integer = 0
         Ligne = LectBudget("0005", Nofich)
         While PrBalance
            If Strings.Left(Ligne, 4) = "0005" Then     'Lecture Ligne Budget

               BudAll = Split(Ligne, "|")
               ' The first line creates a one-element array, and each later line grows it by one
               ' while keeping earlier entries; the third 0005 line has I = 2, giving three
               ' elements.
               If I = 0 Then
                  ReDim pes.PES_BudgetAller.DocumentBudgetaire(0).LigneBudget(0)
               Else
                  ReDim Preserve pes.PES_BudgetAller.DocumentBudgetaire(0).LigneBudget(I)
               End If
               pes.PES_BudgetAller.DocumentBudgetaire(0).LigneBudget(I) = ToLigneBudget(Trim(BudAll(1)), Trim(BudAll(2)), Trim(BudAll(3)), Trim(BudAll(4)), BudAll(5), BudAll(6), Trim(BudAll(7)), Trim(BudAll(8)), BudAll(9), BudAll(10))
            Else
               Exit While
            End If
            I = I + 1
            Ligne = LectBudget("0005", Nofich)
         End While
      Else
         Exit While
      End If
      Exit While
   End While
   ModUtile.SerializeObjectUtf8AndReplace("C:\Helios\" & Nomfich & ".xml", pes)
   MessageBox.Show("Le fichier est mémorisé sur :" & vbCrLf & "c:\helios\" & Nomfich, "Hélios", MessageBoxButtons.OK, MessageBoxIcon.Information)

End Sub
''' <summary>
''' The text is stored unchanged, with no date parsing or validation.
''' </summary>
Public Function ToBase_Date(ByVal aDate As String) As Base_Date
   Dim b As New Base_Date
   b.V = aDate
   Return b
End Function
Public Function ToBlocDocBudget(ByVal BNatDec As TNatDecV, ByVal BRepcredit As TRepCreditV, ByVal BExer As String, ByVal BCodMvt As TCodMvtV, ByVal BDteDec As String) As TBlocDocBudget
   Dim pes As New TBlocDocBudget
   pes.NatDec = New TNatDec
   pes.RepCredit = New TRepCredit
   pes.Exer = New Base_Annee
   pes.CodMvt = New TCodMvt
   pes.NatDec.V = BNatDec
   pes.RepCredit.V = BRepcredit
   pes.Exer.V = BExer
   pes.CodMvt.V = BCodMvt
   pes.DteDec = ToBase_Date(BDteDec)
   Return pes
End Function
''' <summary>
''' Optional elements are created only when their text is not blank, so blank columns leave those
''' members as Nothing.
''' </summary>
Public Function ToLigneBudget(ByVal LNature As String, ByVal LLibCpte As String, ByVal LFonction As String, ByVal LOperation As String, ByVal LArtSpe As String, ByVal LCodRD As String, ByVal LMtPrev As String, ByVal LMtReal As String, ByVal LOpBudg As String, ByVal LTypOpBudg As String) As TLigneBudget
   Dim ligne As New TLigneBudget
   ligne.Nature = New Base_Texte12
   ligne.Nature.V = LNature

   If Trim(LLibCpte) <> "" Then
      ligne.LibCpte = New Base_Texte100
      ligne.LibCpte.V = LLibCpte
   End If


   If Trim(LFonction) <> "" Then
      ligne.Fonction = New Base_Texte10
      ligne.Fonction.V = LFonction
   End If

   If Trim(LOperation) <> "" Then
      ligne.Operation = New Base_Num10
      ligne.Operation.V = LOperation
   End If
   ligne.ArtSpe = New Base_Booleen
   ' The text is read as an integer: "0" becomes False, any other integer becomes True, and
   ' non-numeric text throws.
   ligne.ArtSpe.V = CBool(CInt(LArtSpe))
   ligne.CodRD = New Base_Booleen
   ligne.CodRD.V = CBool(CInt(LCodRD))


   ' The string is converted to a number for this comparison, so "0" or "0.00" skips the amount,
   ' and empty or non-numeric text throws.
   If LMtPrev <> 0 Then
      ligne.MtPrev = New Base_Montant
      ligne.MtPrev.V = LMtPrev
   End If

   If LMtReal <> 0 Then
      ligne.MtReal = New Base_Montant
      ligne.MtReal.V = LMtReal
   End If

   ligne.OpBudg = New Base_Booleen
   ligne.OpBudg.V = CBool(CInt(LOpBudg))
   ' "0" means no operation type; a value other than "1" or "2" still creates TTypOpBudg, leaving
   ' V at its default of Item1.
   If LTypOpBudg <> "0" Then
      ligne.TypOpBudg = New TTypOpBudg
      If LTypOpBudg = "1" Then
         ligne.TypOpBudg.V = TTypOpBudgV.Item1
      End If
      If LTypOpBudg = "2" Then
         ligne.TypOpBudg.V = TTypOpBudgV.Item2
      End If
   End If
   Return ligne
End Function
''' <summary>
''' The Type argument is not used: the next line is read whatever it holds, and the raw line is
''' echoed to Contenu with a repaint so progress stays visible.
''' </summary>
Public Function LectBudget(ByVal [Type] As String, ByVal Nofich As Integer) As String
   Dim Bu As String
   Try
      Bu = LineInput(Nofich)
   Catch
      Bu = ""
   End Try
   Contenu.Text = Bu
   Refresh()
   Application.DoEvents()
   Return Bu
End Function

Private Sub PesBudget_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

End Sub
End Class
