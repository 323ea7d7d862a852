''' <summary>
''' Runs the whole program against a temporary export folder and checks what it leaves: the PES XML
''' file in the current folder and the text of each message box. A separate test checks the
''' conversion of one budget line. Demarrer is the shared harness, and each run gets its own fresh
''' current folder to count files in.
''' </summary>
Public Class PesBudgetTests
   ''' <summary>
   ''' Bar-separated records: 0003 gives IdVer, 0004 gives NatDec, RepCredit, Exer, CodMvt and
   ''' DteDec, and each 0005 gives one LigneBudget. A blank field or a 0 amount in a 0005 record
   ''' leaves that element out.
   ''' </summary>
   Private Shared ReadOnly Budgetal() As String = {"0001|02|12|2026", "0002|2026-12-01|0123456|COL|12|MA COMMUNE|21000000000000", "0003|01", "0004|02|01|2026|3|2026-11-30", "0005|6061|Fournitures|020| |0|1|1500,50|0|0|0", "0005|2313| |822|12|1|0|0|250|1|2"}

   ''' <summary>
   ''' Starts the program through startBud.main, with M14EXP at a new folder holding Lignes as BUDGETAL
   ''' (none when Nothing) and Courant a new current folder. Each message box is closed as it opens and
   ''' its text kept once (a closed box can stay open for one more tick), and the form is activated again
   ''' as the first one closes; an exception's message is kept too. A form still open after 30 seconds is closed.
   ''' </summary>
   Private Shared Function Demarrer(ByVal Lignes() As String, ByRef Courant As String) As List(Of String)
      ' Ends in a slash so that Export & "BUDGETAL" is a path inside the folder; M14EXP gets the
      ' same prefix.
      Dim Export As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) & "/"
      Directory.CreateDirectory(Export)
      ' With Lignes Nothing the folder stays empty, which the program reports as Erreur ouverture
      ' Fichier BudgetAl.
      If Lignes IsNot Nothing Then File.WriteAllLines(Export & "BUDGETAL", Lignes)
      Environment.SetEnvironmentVariable("M14EXP", Export)
      Courant = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
      Directory.SetCurrentDirectory(Courant)
      Dim Messages As New Dictionary(Of Form, String)
      Dim Fin As DateTime = DateTime.Now.AddSeconds(30)
      ' A WinForms Timer ticks through the message loop, so it keeps firing while a modal box is
      ' open.
      Dim Minuteur As New Timer With {.Interval = 200}
      AddHandler Minuteur.Tick, Sub()
                                   ' ToArray copies the list first, since closing forms inside the
                                   ' loop changes Application.OpenForms.
                                   For Each F As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                      If F IsNot startBud.Budgets Then
                                         ' Read before the text is stored, so only the first box
                                         ' found triggers the reactivation.
                                         Dim Premier As Boolean = Messages.Count = 0
                                         ' Any open form other than Budgets is taken to be a box
                                         ' with a private msgbox_text field, read by reflection.
                                         Messages(F) = F.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(F)
                                         F.Close()
                                         ' Windows activates the form again as the first box closes.
                                         If Premier Then startBud.Budgets.BeginInvoke(New MethodInvoker(Sub() GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(startBud.Budgets, {EventArgs.Empty})))
                                      ElseIf DateTime.Now > Fin Then
                                         ' Closing Budgets ends its message loop, so main returns
                                         ' and the test fails rather than hangs.
                                         F.Close()
                                      End If
                                   Next
                                End Sub
      ' An unhandled UI-thread exception is stored under the main form's key, so it appears in the
      ' returned list; a later one overwrites it.
      Dim Erreur As New Threading.ThreadExceptionEventHandler(Sub(S, E) Messages(startBud.Budgets) = E.Exception.Message)
      AddHandler Application.ThreadException, Erreur
      ' Set before the timer starts, because each tick compares forms against it; a new form per
      ' call keeps runs apart.
      startBud.Budgets = New PesBudget
      Minuteur.Start()
      startBud.main(Nothing)
      ' Stopped and unhooked so a second Demarrer call in the same test has no leftover timer or
      ' handler.
      Minuteur.Dispose()
      RemoveHandler Application.ThreadException, Erreur
      Return Messages.Values.ToList()
   End Function

   ''' <summary>
   ''' Full run: exactly one file is written, one message names it, and its elements carry the
   ''' Budgetal values.
   ''' </summary>
   <Fact()> _
   Public Sub BudgetalDevientUnFichierPes()
      Dim Courant As String = Nothing
      Dim Messages As List(Of String) = Demarrer(Budgetal, Courant)
      Dim Fichier As String = Path.GetFileName(Assert.Single(Directory.GetFiles(Courant)))
      ' The name is expected to start with C:\Helios\ literally, then BUDGET, 12, 2026 and
      ' fourteen digits.
      Assert.Matches("^C:\\Helios\\BUDGET122026\d{14}\.xml$", Fichier)
      ' Substring(10, Length - 14) skips the 10 characters of C:\Helios\ and drops .xml; a
      ' 40-character name yields BUDGET122026 plus the 14 digits.
      Assert.Equal({"Le fichier est mémorisé sur :" & vbCrLf & "c:\helios\" & Fichier.Substring(10, Fichier.Length - 14)}, Messages)
      ' The relative name resolves inside Courant, which is still the current folder.
      Dim X As XDocument = XDocument.Load(Fichier)
      Assert.Equal(2, X.<PES_Aller>.<PES_BudgetAller>.<DocumentBudgetaire>.<LigneBudget>.Count)
      ' Lists every element with a V attribute in document order, so the pattern checks values and
      ' order together; wrappers and left-out fields don't appear.
      Dim Valeurs As String = String.Join(" ", From E In X.Descendants() Where E.@V IsNot Nothing Select E.Name.LocalName & "=" & E.@V)
      ' Gaps show left-out elements: Operation and MtReal on the first line, LibCpte and MtPrev on
      ' the second.
      Assert.Matches("^Version=02 TypFic=BUDGET NomFic=BUDGET0212\d{14} DteStr=2026-12-01 IdPost=0123456 IdColl=21000000000000 CodCol=COL CodBud=12 LibelleColBud=MA COMMUNE IdVer=01 " &
                     "NatDec=02 RepCredit=01 Exer=2026 CodMvt=3 DteDec=2026-11-30 " &
                     "Nature=6061 LibCpte=Fournitures Fonction=020 ArtSpe=false CodRD=true MtPrev=1500.50 OpBudg=false " &
                     "Nature=2313 Fonction=822 Operation=12 ArtSpe=true CodRD=false MtReal=250 OpBudg=true TypOpBudg=2$", Valeurs)
   End Sub

   ''' <summary>
   ''' No BUDGETAL gives one error message and no file; a BUDGETAL holding only 0001 gives neither.
   ''' </summary>
   <Fact()> _
   Public Sub SansBudgetalOuApres0001RienNEstEcrit()
      Dim Courant As String = Nothing
      Assert.Equal({"Erreur ouverture Fichier BudgetAl"}, Demarrer(Nothing, Courant))
      Assert.Empty(Directory.GetFiles(Courant))
      ' Each Demarrer call makes a fresh Courant, so the first run's state can't affect this
      ' check.
      Assert.Empty(Demarrer({Budgetal(0)}, Courant))
      Assert.Empty(Directory.GetFiles(Courant))
   End Sub

   <Fact()> _
   Public Sub ToLigneBudgetLaisseLesVidesEtLitLesCodes()
      Using Forme As New PesBudget
         ' Arguments follow the 0005 field order: Nature, LibCpte, Fonction, Operation, ArtSpe,
         ' CodRD, MtPrev, MtReal, OpBudg, TypOpBudg.
         Dim Ligne As TLigneBudget = Forme.ToLigneBudget("6061", " ", "", " ", "1", "0", "0", "12,5", "1", "1")
         Assert.Null(Ligne.LibCpte)
         Assert.Null(Ligne.Fonction)
         Assert.Null(Ligne.Operation)
         ' An amount of "0" gives Nothing, matching the left-out amounts in the full run.
         Assert.Null(Ligne.MtPrev)
         Assert.Equal(12.5D, Ligne.MtReal.V)
         Assert.Equal({True, False, True}, {Ligne.ArtSpe.V, Ligne.CodRD.V, Ligne.OpBudg.V})
         Assert.Equal(TTypOpBudgV.Item1, Ligne.TypOpBudg.V)
      End Using
   End Sub
End Class
