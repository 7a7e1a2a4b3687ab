Imports System.Reflection
Imports System.Threading
Imports C1.Win.C1FlexGrid

''' <summary>
''' Tâches de base par les fenêtres du programme : recherche et dossier patient, planning, salle
''' d'attente, caisse, statistiques, paramètres, saisie dans une grille et dans une date.
''' </summary>
Public Class CoreTests
    ''' <summary>
    ''' DeclaredOnly makes Appel look one type at a time while it walks up the hierarchy. Static
    ''' lets it reach shared handlers.
    ''' </summary>
    Private Const Drapeaux = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance Or BindingFlags.Static Or BindingFlags.DeclaredOnly
    ' Suffixe des noms propres à cette exécution (la base n'est pas vidée entre deux sessions)
    Private Shared ReadOnly Id As String = (Date.Now.Ticks \ 10000000 Mod 1000000).ToString()

#Region "Aides"
    ' Méthode non publique (entrée simulée : clic, touche, souris) ; les arguments ByRef sont relus dans A
    Private Shared Function Appel(O As Object, Nom As String, ParamArray A() As Object) As Object
        ' The search starts at the runtime type, so a method declared in the most derived type is
        ' found before one in a base type. Within one type, overloads are told apart only by their
        ' argument count.
        Dim T = O.GetType()
        While T IsNot Nothing
            Dim M = T.GetMethods(Drapeaux).FirstOrDefault(Function(X) X.Name = Nom AndAlso X.GetParameters().Length = A.Length)
            If M IsNot Nothing Then Return M.Invoke(O, A)
            T = T.BaseType
        End While
        ' Reached when no type up to Object declares a method with this name and this argument
        ' count.
        Throw New MissingMethodException(Nom)
    End Function

    ' Contrôle non public (WithEvents : propriété) ou champ
    Private Shared Function Membre(O As Object, Nom As String) As Object
        ' Xor clears DeclaredOnly, which Drapeaux sets, so inherited WithEvents properties and
        ' fields are found too.
        Dim P = O.GetType().GetProperty(Nom, Drapeaux Xor BindingFlags.DeclaredOnly)
        Return If(P IsNot Nothing, P.GetValue(O), O.GetType().GetField(Nom, Drapeaux Xor BindingFlags.DeclaredOnly).GetValue(O))
    End Function

    Private Shared Sub Clic(C As Control)
        ' OnClick is protected. Calling it raises Click directly, without PerformClick's check
        ' that the control can be selected.
        Appel(C, "OnClick", EventArgs.Empty)
    End Sub

    ' Double-clic de l'utilisateur sur la cellule (R, C) d'une grille affichée
    Private Shared Sub DoubleClic(G As C1FlexGrid, R As Integer, C As Integer)
        ' ColLeft and RowTop give the cell's pixel position. Adding 3 px puts the point inside the
        ' cell, off its borders.
        Dim X = CInt(Appel(G, "ColLeft", C)) + 3, Y = CInt(Appel(G, "RowTop", R)) + 3
        ' The move, down and up come before the double-click, so the grid has already recorded the
        ' mouse row and column that its handler reads.
        Appel(G, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, X, Y, 0))
        Appel(G, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, X, Y, 0))
        Appel(G, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, X, Y, 0))
        Appel(G, "OnDoubleClick", EventArgs.Empty)
    End Sub

    Private Shared Function Patient(Nom As String) As Integer
        ' The patient is created with today as dateeng, a fixed birth date and a fixed phone
        ' number. The new code is returned.
        Return CInt(Scalar("INSERT INTO Patient (patient, dateeng, ddn, tel) VALUES (@p0, @p1, '1985-04-20', '0550 11 22 33'); SELECT SCOPE_IDENTITY()", Nom, Date.Today))
    End Function

    ' Soin (chaque soin est sa propre première étape : num0 = num)
    Private Shared Sub Soin(Code As Integer, Jour As Date, Trt As String, Cout As Decimal, Vers As Decimal, Agent As String, Med As String, Optional Mode As Integer = 0)
        ' The Mode argument is stored in oldnum: the cash-desk tests show 0 counted as cash, 1 as
        ' CIB and 2 as cheque. The UPDATE fills num0 on every row where it is still NULL.
        Exec("INSERT INTO Soins (codep, dates, typess, trt, cout, vers, agent, med, oldnum, del) VALUES (@p0, @p1, 0, @p2, @p3, @p4, @p5, @p6, @p7, 0);
              UPDATE Soins SET num0 = num WHERE num0 IS NULL", Code, Jour, Trt, Cout, Vers, Agent, Med, Mode)
    End Sub

    Private Shared Function Lignes(G As C1FlexGrid, ParamArray Cols() As Integer) As List(Of String)
        ' Rows run from FixedRows to the end. The chosen columns are joined with "|", and an empty
        ' cell becomes an empty string, for example "Détartrage|1000.00" for columns 1 and 4.
        Return Enumerable.Range(G.FixedRows, G.Rows - G.FixedRows).Select(Function(R) String.Join("|", Cols.Select(Function(C) G(R, C)?.ToString()))).ToList()
    End Function
#End Region

    <Fact>
    Public Sub PatientTrouveOuvertPuisModifie()
        Init()
        Dim Nom = "ZERROUKI Amel " & Id
        Dim Code = Patient(Nom)
        Soin(Code, Date.Today.AddDays(-1), "Extraction 36", 2000, 500, "ADMIN", "ADMIN")
        Soin(Code, Date.Today, "Détartrage", 1000, 1000, "ADMIN", "ADMIN")
        Dim M As New FrmMain()
        M.Show()
        ' The menu panel is made visible so that CmdPat can be selected, which PerformClick
        ' requires.
        M.PanMenu.Visible = True
        ' Patients : recherche (FromFrm = "PAT") puis double-clic sur le patient trouvé
        Dialogues(Sub() M.CmdPat.PerformClick(),
                  Sub(B)
                      ' The handler is called for every dialog that opens, and only the patient
                      ' list is handled.
                      If TypeOf B IsNot FrmListPat Then Exit Sub
                      Dim L = DirectCast(B, FrmListPat)
                      ' The wait is done twice: once for the first load, and again after the name
                      ' is typed, for the search run by the background worker. Row 0 is then the
                      ' first match.
                      Pomper(Function() L.ListPat.Visible AndAlso Not L.BKWorker.IsBusy)
                      L.TxtRech.Text = Nom
                      Pomper(Function() L.ListPat.Visible AndAlso Not L.BKWorker.IsBusy)
                      L.ListPat.Row = 0
                      Appel(L.ListPat, "OnDoubleClick", EventArgs.Empty)
                  End Sub)
        Dim P = Ecrans.FrmPat
        Assert.True(P.Visible)
        Assert.Equal(CStr(Code), P.NPAT)
        Assert.Equal(Nom, P.LblPat.Text)
        Assert.Contains("20/04/1985", P.LblInfos.Text)
        ' The balance is the total cost minus the total paid: 2000 + 1000 − (500 + 1000) = 1500.
        Assert.Equal("Reste : " & Format(1500, "#,##0"), P.LblSolde.Text)
        ' The most recent soin comes first. The decimal part is dropped whether the culture writes
        ' ".00" or ",00".
        Assert.Equal({"Détartrage|1000", "Extraction 36|2000"}, Lignes(P.FlexSoins, 1, 4).Select(Function(S) S.Replace(".00", "").Replace(",00", "")))
        ' Identité modifiée depuis le dossier (CmdInfo)
        Dialogues(Sub() P.CmdInfo.PerformClick(),
                  Sub(B)
                      If TypeOf B IsNot FrmInfoPat Then Exit Sub
                      Dim I = DirectCast(B, FrmInfoPat)
                      I.TxtTel.Text = "0661 44 55 66"
                      I.TxtAdr.Text = "Cité 5 Juillet, Oran"
                      I.TxtSexe.Text = "M"
                      I.CmdSave.PerformClick()
                  End Sub)
        Dim R = Table("SELECT patient, tel, adr, ddn, sexe FROM Patient WHERE code = @p0", Code).Rows(0)
        ' A sex of "M" is stored as 1. The ddn is checked on its own line: saving the identity
        ' must leave it unchanged.
        Assert.Equal(Nom & "|0661 44 55 66|Cité 5 Juillet, Oran|1", String.Join("|", R(0), R(1), R(2), R(4)))
        Assert.Equal(New Date(1985, 4, 20), CDate(R(3)))
        ' Exactly one patient with this name proves the save updated the row instead of inserting
        ' a new one.
        Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Patient WHERE patient = @p0", Nom)))
        Assert.Contains("0661 44 55 66", P.LblInfos.Text)
        P.Hide()
        M.Dispose()
    End Sub

    <Fact>
    Public Sub GaleriesDuDossierPatientAfficheesPuisSupprimees()
        Init()
        Dim Code = Patient("GALERIE Nora " & Id)
        Dim Dossier = "\\" & PublicVar.ServerName & "\fennedex\Documents\" & Code & "\Prt\"
        ' The Prt folder gets a P gallery and an R gallery, each with one image, shown in panels 1
        ' and 2.
        For Each G In {"P", "R"}
            Directory.CreateDirectory(Dossier & G)
            File.Copy(ImageUnie(Color.Teal), Dossier & G & "\" & G & "1.png")
        Next
        Dim P = Ecrans.FrmPat
        P.NPAT = Code
        P.LoadDosPat()
        Dim Vignettes = Function() P.PrtPanelImg1.Controls.OfType(Of PictureBox).Count() & "|" & P.PrtPanelImg2.Controls.OfType(Of PictureBox).Count()
        Assert.Equal("1|1", Vignettes())
        ' "Supprimer" du menu de la vignette, confirmé
        Dim Supprimer As New ToolStripMenuItem("Supprimer") With {.Tag = P.PrtPanelImg1.Controls.OfType(Of PictureBox).First().Tag}
        Dialogues(Sub() GetType(Print).GetMethod("DeleteImageP_Click", Drapeaux).Invoke(Nothing, {Supprimer, EventArgs.Empty}), Sub(B) B.DialogResult = DialogResult.Yes)
        Assert.False(File.Exists(Dossier & "P\P1.png"))
        ' The thumbnails are refreshed after the file is deleted, so the test waits up to 5 for
        ' panel 1 to be empty.
        Pomper(Function() Vignettes() = "0|1", 5)
        Assert.Equal("0|1", Vignettes())
    End Sub

    <Fact>
    Public Sub PlanningAfficheLaSemaineEtLeCalendrierLaChange()
        Init()
        Dim Med = "Dr Planning " & Id, Nom = "HADJ Yacine " & Id
        Dim Code = Patient(Nom)
        ' Colonne du jour : samedi = 2 ... vendredi = 8 ; ND = colonne - 1, ligne = NH + 1
        Dim Col = 2 + (CInt(Date.Today.DayOfWeek) + 1) Mod 7
        Dim Ajout = "INSERT INTO Planning (codep, patient, rdv, drdv, hrdv, nd, nh, med, dr, cfrm) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, 1)"
        ' nh 20 with dr 2 fills rows 21 and 22 and leaves row 23 empty. The 09:00 appointment next
        ' week uses nh 18, which is row 19.
        Exec(Ajout, Code, Nom, "Contrôle", Date.Today, "10:00", Col - 1, 20, Med, 2)
        Exec(Ajout, Code, Nom, "Suivi", Date.Today.AddDays(7), "09:00", Col - 1, 18, Med, 1)
        PublicVar.ListMeds.Add(Med)
        PublicVar.MedRDV = Med
        Dim F = Ecrans.FrmRDV
        Try
            F.Show()
            ' The condition is never true, so this only pumps messages until the limit of 1.
            Pomper(Function() False, 1)
            Clic(F.CmdToday)
            Dim G = F.FlexRDV
            Assert.Equal(Nom & vbCrLf & "Contrôle", G.TextMatrix(21, Col))
            Assert.Equal(Nom & vbCrLf & "Contrôle", G.TextMatrix(22, Col))
            Assert.Equal("", G.TextMatrix(23, Col))
            ' Double-clic sur une case libre de 09:00 : le nouveau rendez-vous reçoit l'heure du créneau
            Dim Heure = ""
            ' Row 17 is scrolled to the top so that row 19, the 09:00 slot, is on screen when its
            ' pixel position is computed.
            G.TopRow = 17
            Dialogues(Sub() DoubleClic(G, 19, 4), Sub(B) If TypeOf B Is FrmAddRDV Then Heure = DirectCast(B, FrmAddRDV).TxtH.Text)
            Assert.Equal("09:00", Heure)
            ' Clic sur le même jour de la semaine suivante dans le calendrier
            Dim Cal = Membre(F, "Cld1"), Jour = Date.Today.AddDays(7)
            Cal.DisplayMonth = Jour
            Dim Zones As Object() = {Rectangle.Empty, Rectangle.Empty, Rectangle.Empty, Rectangle.Empty}
            ' Zones is passed as the whole ParamArray, so Layout2 writes its four ByRef rectangles
            ' back into it. Zones(2) is then used as the day area.
            Appel(Cal, "Layout2", Zones)
            ' The day's index is its distance in days from FirstCell, and Cell returns that day's
            ' rectangle. The click lands in its center.
            Dim Case_ As Rectangle = Appel(Cal, "Cell", Zones(2), (Jour - CDate(Appel(Cal, "FirstCell"))).Days)
            Appel(Cal, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, Case_.X + Case_.Width \ 2, Case_.Y + Case_.Height \ 2, 0))
            ' The date steps back to the Saturday of that week. For a Tuesday, (2 + 1) Mod 7 = 3
            ' days back.
            Dim Samedi = Jour.AddDays(-((CInt(Jour.DayOfWeek) + 1) Mod 7))
            Assert.Equal("Samedi " & Samedi.ToString("dd"), G.TextMatrix(0, 2))
            Assert.Equal("", G.TextMatrix(21, Col))
            Assert.Equal(Nom & vbCrLf & "Suivi", G.TextMatrix(19, Col))
        Finally
            PublicVar.MedRDV = ""
            PublicVar.ListMeds.Remove(Med)
            F.Close()
            Ecrans.FrmPat.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub SalleDAttenteAppelEtEcranDAppel()
        Dim Med = "Dr Attente " & Id
        Init(Med)
        ' Les entrées de cette minute-là sont celles de ce test : un appel resté d'un essai interrompu est levé
        Exec("UPDATE Attente SET inrdv = 0 WHERE hin >= @p0 AND hin < @p1", Date.Today, Date.Today.AddMinutes(1))
        Dim Ajout = "INSERT INTO Attente (codep, pat, rdv, med, hin, inrdv) VALUES (@p0, @p1, @p2, @p3, @p4, 0); SELECT SCOPE_IDENTITY()"
        ' The three entries fall 1, 2 and 3 s into today. Only the first two are for this doctor,
        ' which gives the count of 2.
        Dim Num = CInt(Scalar(Ajout, Patient("BOUDIAF Lina"), "BOUDIAF Lina", "Consultation", Med, Date.Today.AddSeconds(1)))
        Scalar(Ajout, Patient("KACI Omar"), "KACI Omar", "Urgence", Med, Date.Today.AddSeconds(2))
        Scalar(Ajout, Patient("AUTRE Med"), "AUTRE Med", "Urgence", "Dr Ailleurs " & Id, Date.Today.AddSeconds(3))
        Dim A = Ecrans.FrmAtt2
        A.Show()
        Pomper(Function() A.FlexAtt.Visible AndAlso A.FlexAtt.Rows > 0)
        Assert.Equal("File d'attente " & 2.ToString("# ##0") & " trouvés", A.TxtFileAtt.Text)
        Assert.StartsWith("BOUDIAF Lina" & vbCrLf & "Consultation" & vbCrLf & "Sans RDV", A.FlexAtt.TextMatrix(0, 1))
        Assert.StartsWith("KACI Omar", A.FlexAtt.TextMatrix(1, 1))
        ' La première arrivée est sélectionnée ; le bouton l'appelle
        Assert.Equal("BOUDIAF Lina", A.LblP0.Text)
        Clic(A.CmdCallPat)
        ' Calling the patient sets inrdv to 1 on the first arrival's row.
        Assert.Equal(1, CInt(Scalar("SELECT inrdv FROM Attente WHERE num = @p0", Num)))
        A.Close()
        ' Le veilleur de FrmMain (TimerAtt) affiche l'écran d'appel
        Dim M As New FrmMain()
        ' The timer is enabled only while the test waits, up to 15, for the call screen.
        M.TimerAtt.Enabled = True
        Pomper(Function() Ecrans.FrmCallAtt.Visible, 15)
        M.TimerAtt.Enabled = False
        Dim C = Ecrans.FrmCallAtt
        Assert.True(C.Visible)
        Assert.Equal(Num, CInt(C.NumAtt))
        Assert.Equal("BOUDIAF Lina|Consultation|" & Med, C.TxtPat.Text & "|" & C.TxtMot.Text & "|" & C.TxtDoc.Text)
        Clic(C.CmdSendPat)
        ' Sending the patient sets inrdv back to 0 and hides the call screen.
        Assert.Equal(0, CInt(Scalar("SELECT inrdv FROM Attente WHERE num = @p0", Num)))
        Assert.False(C.Visible)
        M.Dispose()
    End Sub

    ' Journée propre à ces tests (la caisse ne remonte pas avant 2020) : trois encaissements (espèces,
    ' CIB, chèque), un soin non encaissé et un soin supprimé
    Private Shared ReadOnly JourCaisse As New Date(2020, 3, 17)

    ''' <summary>
    ''' The day is cleared and refilled, so the expected figures are exact. The three payments sum
    ''' to 8000, Radio is paid 0, and the deleted soin is left out of the count of 4.
    ''' </summary>
    Private Shared Function Caisse() As FrmCaisse
        Init()
        Exec("DELETE FROM Soins WHERE dates = @p0", JourCaisse)
        Dim Code = Patient("MEZIANE Rym")
        Soin(Code, JourCaisse, "Composite", 3000, 1500, "Accueil Nord", "Dr Xa", 0)
        Soin(Code, JourCaisse, "Couronne", 9000, 2500, "Accueil Nord", "Dr Yb", 1)
        Soin(Code, JourCaisse, "Implant", 60000, 4000, "Accueil Sud", "Dr Xa", 2)
        Soin(Code, JourCaisse, "Radio", 800, 0, Nothing, "Dr Xa")
        Soin(Code, JourCaisse, "Annulé", 500, 500, "Accueil Nord", "Dr Xa")
        Exec("UPDATE Soins SET del = 1 WHERE codep = @p0 AND trt = 'Annulé'", Code)
        Dim F = Ecrans.FrmCaisse
        F.Show()
        ' The date field is not public, so it is reached through Membre before MenuV1 refreshes
        ' the list.
        CType(Membre(F, "TxtCaisse1"), DevComponents.Editors.DateTimeAdv.DateTimeInput).Value = JourCaisse
        F.MenuV1.PerformClick()
        Return F
    End Function

    <Fact>
    Public Sub CaisseTotauxEtVuesParAgent()
        Dim F = Caisse()
        Try
            Dim G = F.FlexCaisse
            Assert.Equal("4", F.TxtCaisse5.Text)
            Assert.Equal(8000.ToString("N0"), F.TxtCaisse4.Text)
            Assert.Equal("Espèce : " & 1500.ToString("N0") & vbTab & "     CIB : " & 2500.ToString("N0") & vbTab & "     Chèque : " & 4000.ToString("N0"), F.LblInfosTTL.Text)
            Assert.Equal("1 Soins non encaissés.", F.LblInfosSoin.Text)
            Assert.Contains("MEZIANE Rym|Implant|Dr Xa|Accueil Sud", Lignes(G, 1, 2, 4, 10))
            ' Totaux par agent et praticien
            F.MenuV2.PerformClick()
            Assert.Equal({"Accueil Nord|Dr Xa|1500", "Accueil Nord|Dr Yb|2500", "Accueil Sud|Dr Xa|4000"},
                         Lignes(G, 0, 1, 2).Where(Function(L) Not L.StartsWith("|")).Select(Function(L) L.Split(","c, "."c)(0)))
            Assert.Equal(Format(8000, "#,##"), F.TxtCaisse4.Text)
            ' Tableau croisé : une colonne par agent et le total, une ligne par praticien
            F.MenuV3.PerformClick()
            Assert.Equal({"Médecin", "Accueil Nord", "Accueil Sud", "Total"}, Enumerable.Range(0, G.Cols).Select(Function(C) G.TextMatrix(0, C)))
            ' Dr Xa has 1500 from Accueil Nord and 4000 from Accueil Sud, for 5500. Dr Yb has only
            ' Nord's 2500, so the Sud cell is empty.
            Assert.Equal({"Dr Xa|1500|4000|5500", "Dr Yb|2500||2500"}, Lignes(G, 0, 1, 2, 3).Select(Function(L) String.Join("|", L.Split("|"c).Select(Function(V) V.Split(","c, "."c)(0)))))
            Assert.Equal(Format(8000, "#,##"), F.TxtCaisse4.Text)
        Finally
            ' FrmCaisse is shared, so its view menu is reset to the first view for the next test.
            F.MenuV1.Checked = True : F.MenuV2.Checked = False : F.MenuV3.Checked = False
            F.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub VersementSaisiDansLaGrilleDeCaisse()
        Dim F = Caisse()
        Try
            F.OpsTK.Checked = False
            Dim G = F.FlexCaisse
            Dim R = Enumerable.Range(1, G.Rows - 1).First(Function(I) G.TextMatrix(I, 2) = "Radio")
            Dim Num = CInt(G.TextMatrix(R, 0))
            ' Clic sur la cellule "Vers." puis frappe du montant (centimes après la virgule) et Entrée
            G.Row = R : G.Col = 6
            Clic(G)
            Appel(G, "OnKeyPress", New KeyPressEventArgs("8"c))
            G.Controls.OfType(Of TextBox)().Single().Text = "800,5"
            Appel(G, "ProcessCmdKey", New Message(), Keys.Enter)
            Dim L = Table("SELECT vers, agent FROM Soins WHERE num = @p0", Num).Rows(0)
            Assert.Equal(800.5D, CDec(L(0)))
            ' Radio was inserted with no agent; recording the payment stores ADMIN as its agent.
            Assert.Equal("ADMIN", L(1))
        Finally
            F.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub StatistiquesAnnuellesDuChiffreDAffaire()
        Init()
        Dim F = Ecrans.FrmFC
        F.Show()
        Dim G = F.FlexStatGen
        ' Année choisie dans la liste (l'année en cours et les cinq précédentes)
        Dim Annee = Date.Today.Year - 5
        ' The list holds the current year and the five before it, so index 5 is five years back.
        ' The values are read before inserting, because that year may already hold data.
        F.StatGYears.SelectedIndex = 5
        Dim Avant = {CDec(G.TextMatrix(2, 8)), CDec(G.TextMatrix(3, 8))}
        Dim Code = Patient("STAT Sami")
        Soin(Code, New Date(Annee, 8, 10), "Composite", 3000, 1500, "ADMIN", "Dr Stat")
        Soin(Code, New Date(Annee, 8, 24), "Couronne", 9000, 2500, "ADMIN", "Dr Stat")
        Soin(Code, New Date(Annee, 8, 24), "Supprimé", 900, 900, "ADMIN", "Dr Stat")
        Exec("UPDATE Soins SET del = 1 WHERE codep = @p0 AND trt = 'Supprimé'", Code)
        F.StatGYears.SelectedIndex = 4
        ' Switching to another year and back forces the table to reload with the new soins.
        F.StatGYears.SelectedIndex = 5
        Assert.StartsWith("Nouveaux patients", G.TextMatrix(1, 0))
        Assert.StartsWith("Chiffre d'affaire", G.TextMatrix(3, 0))
        Assert.Equal("Bénéfice net", G.TextMatrix(G.Rows - 1, 0))
        ' The two soins that are not deleted add 2 to row 2. The amounts paid on them, 1500 +
        ' 2500, add 4000 to the turnover; the deleted soin adds nothing.
        Assert.Equal(Avant(0) + 2, CDec(G.TextMatrix(2, 8)))
        Assert.Equal(Avant(1) + 4000, CDec(G.TextMatrix(3, 8)))
        ' The last row must equal the turnover row minus rows 4 and 5, in the same column.
        Assert.Equal(CDec(G.TextMatrix(3, 8)) - CDec(G.TextMatrix(4, 8)) - CDec(G.TextMatrix(5, 8)), CDec(G.TextMatrix(G.Rows - 1, 8)))
        F.Hide()
    End Sub

    <Fact>
    Public Sub ParametresUtilisateursEtListeDesSoins()
        Init()
        ' A profile of type 2 is listed as Praticien in column 10 of the users grid.
        Exec("INSERT INTO Profils (nom, type, mdp, active) VALUES (@p0, 2, 'x', 0)", "Dr Config " & Id)
        Exec("INSERT INTO ListSoin (soin, types, tarif0, flex) VALUES (@p0, 1, 12000, 0)", "Bridge " & Id)
        Dim F As New FrmConfig()
        F.Show()
        Try
            Dim U = F.FlexUsers
            Assert.Contains("Dr Config " & Id & "|Praticien", Lignes(U, 1, 10))
            ' Onglet Prothèses de la liste des soins
            Dim Onglets As TabControl = Membre(F, "TabTypeS")
            Onglets.SelectedIndex = 1
            ' The tab index is changed first, and then the click makes the grid show the Prothèses
            ' soins.
            Clic(Onglets)
            Dim S As C1FlexGrid = Membre(F, "FlexSoins")
            Assert.Contains("Bridge " & Id & "|12000", Lignes(S, 1, 6).Select(Function(L) L.Split(","c, "."c)(0)))
            ' Nouvel utilisateur (Réception), puis le même nom refusé
            Dim Ajouter = Sub()
                              Clic(Membre(F, "CmdUserAdd"))
                              F.TxtU0.Text = "Accueil " & Id
                              F.TxtU1.Text = "pw" & Id
                              F.TxtU2.SelectedIndex = 2
                              Clic(Membre(F, "CmdUserSave"))
                          End Sub
            Ajouter()
            Dim R = Table("SELECT type, mdp, active FROM Profils WHERE nom = @p0", "Accueil " & Id)
            ' The third entry of the type list is stored as type 3 and shown as Réception. The new
            ' user is saved with active 1.
            Assert.Equal("3|pw" & Id & "|1", String.Join("|", R.Rows(0).ItemArray))
            Assert.Contains("Accueil " & Id & "|Réception", Lignes(U, 1, 10))
            ' Adding the same name a second time shows a message containing "existe déjà" and
            ' leaves one row.
            Assert.Contains(Dialogues(Ajouter), Function(T) T.Contains("existe déjà"))
            Assert.Equal(1, CInt(Scalar("SELECT COUNT(*) FROM Profils WHERE nom = @p0", "Accueil " & Id)))
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DateDuBonDeDistributionChangeeParLUtilisateurSeulement()
        Init()
        ' Mod comes before +, so the bon number falls between 900000 and 999998.
        Dim Bon = 900000 + CInt(Id) Mod 99999
        Exec("DELETE FROM DistPH WHERE bon = @p0", Bon)
        Exec("INSERT INTO DistPH (bon, dated, benif, qte, pu, agent) VALUES (@p0, @p1, 'Service C', 2, 50, 'ADMIN')", Bon, Date.Today)
        Dim F = Ecrans.FrmPharm
        F.Show()
        Try
            ' Typing the bon number loads the bon, and its date appears in TxtDist0.
            F.TxtDist1.Text = CStr(Bon)
            Assert.Equal(Date.Today, F.TxtDist0.Value.Date)
            Dim Dated = Function() CDate(Scalar("SELECT dated FROM DistPH WHERE bon = @p0", Bon))
            ' Date posée par le code : le bon ne bouge pas
            F.TxtDist0.Value = Date.Today.AddDays(-3)
            Assert.Equal(Date.Today, Dated())
            ' Date choisie par l'utilisateur dans le calendrier du contrôle
            DirectCast(F.TxtDist0, DateTimePicker).Value = Date.Today.AddDays(-2)
            Assert.Equal(Date.Today.AddDays(-2), Dated())
        Finally
            F.Hide()
        End Try
    End Sub
End Class
