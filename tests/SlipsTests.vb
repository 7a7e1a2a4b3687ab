Imports System.Reflection
Imports System.Threading
Imports C1.Win.C1FlexGrid.Classic

''' <summary>Aides communes : gestionnaires privés, souris sur une grille, choix d'un patient dans FrmListPat.</summary>
Friend Module Fiches
    ''' <summary>
    ''' Instance members are found whatever their visibility, so private handlers can be called.
    ''' </summary>
    Private Const Drapeaux = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance

    ' Appelle le gestionnaire Nom de la fiche comme son événement
    Sub Cliquer(F As Object, Nom As String, Optional E As EventArgs = Nothing)
        ' E defaults to EventArgs.Empty for handlers that ignore their arguments.
        F.GetType().GetMethod(Nom, Drapeaux).Invoke(F, {F, If(E, EventArgs.Empty)})
    End Sub

    ' Patient avec un soin du jour (coût, versé) ; rend son code
    Function PatientAvecSoin(Nom As String, Soin As String, Cout As Integer, Vers As Integer, Optional Med As String = "DR TEST") As Integer
        ' oldnum 0 keeps the row apart from the rows an import creates. num0 is then set to the
        ' row's own num, but only where it is still NULL.
        Dim Code = CInt(Scalar("INSERT INTO Patient (patient, tel, adr, dateeng) VALUES (@p0, '0550 12 34 56', 'Oran', @p1); SELECT CAST(SCOPE_IDENTITY() AS INT)", Nom, Date.Today))
        Exec("INSERT INTO Soins (codep, dates, typess, trt, cout, vers, agent, med, oldnum, del) VALUES (@p0, @p1, 0, @p2, @p3, @p4, 'ADMIN', @p5, 0, 0);
              UPDATE Soins SET num0 = num WHERE num0 IS NULL", Code, Date.Today, Soin, Cout, Vers, Med)
        Return Code
    End Function

    ' Ligne de la grille dont la colonne C vaut V (-1 sinon)
    Function Ligne(G As C1FlexGridClassic, C As Integer, V As String) As Integer
        For R = G.FixedRows To G.Rows - 1
            If G.TextMatrix(R, C).Trim() = V Then Return R
        Next
        Return -1
    End Function

    ''' <summary>
    ''' The search covers every cell, fixed rows included, and matches on substrings.
    ''' </summary>
    Function Contient(G As C1FlexGridClassic, V As String) As Boolean
        For R = 0 To G.Rows - 1
            For C = 0 To G.Cols - 1
                If G.TextMatrix(R, C).Contains(V) Then Return True
            Next
        Next
        Return False
    End Function

    ' Valeur V tapée dans la cellule (R, C) de la grille G, puis son AfterEdit
    Sub Saisir(F As FrmPharm, G As C1FlexGridClassic, Gestionnaire As String, R As Integer, C As Integer, V As String)
        ' Row and Col are set first, so the handler sees the edited cell as the current one.
        G.Row = R : G.Col = C
        G.TextMatrix(R, C) = V
        Cliquer(F, Gestionnaire, New C1.Win.C1FlexGrid.RowColEventArgs(R, C))
    End Sub

    ' Rendez-vous de Patient chez Med le samedi de la semaine affichée à 10:00 (ND 1, colonne 2 ; NH 20, ligne 21),
    ' puis le planning de Med ouvert ; Test reçoit le planning, le numéro du rendez-vous et ce samedi
    Sub SurLePlanning(Med As String, Code As Integer, Patient As String, Test As Action(Of FrmRDV, Integer, Date))
        ' The method steps back to the Saturday of the current week: 0 days on a Saturday,
        ' otherwise DayOfWeek + 1, so 4 days from a Wednesday. The grid row is nh + 1 and the
        ' column is nd + 1, so slot 20 on day 1 sits in cell (21, 2).
        Dim Samedi = Date.Today.AddDays(-If(Date.Today.DayOfWeek = DayOfWeek.Saturday, 0, CInt(Date.Today.DayOfWeek) + 1))
        Dim Num = CInt(Scalar("INSERT INTO Planning (codep, patient, rdv, drdv, hrdv, nd, nh, med, dr, cfrm) VALUES (@p0, @p1, 'Contrôle', @p2, '10:00', 1, 20, @p3, 1, 0); SELECT CAST(SCOPE_IDENTITY() AS INT)",
                              Code, Patient, Samedi, Med))
        ' MedRDV and ListMeds are set before FrmRDV is created so that it loads this doctor.
        ' Finally restores both and disposes the form even when an assertion fails.
        PublicVar.MedRDV = Med
        PublicVar.ListMeds.Add(Med)
        Dim F As New FrmRDV
        Try
            F.Show()
            ' Pending messages are processed before the test reads the grid.
            Application.DoEvents()
            Test(F, Num, Samedi)
        Finally
            PublicVar.MedRDV = ""
            PublicVar.ListMeds.Remove(Med)
            F.Dispose()
        End Try
    End Sub

    ' Clic droit sur le rendez-vous (R1, C1) : "Déplacer ce RDV" ; puis sur la case libre (R2, C2) : "Placer ici"
    Sub Deplacer(F As FrmRDV, R1 As Integer, C1 As Integer, R2 As Integer, C2 As Integer)
        Souris(F.FlexRDV, R1, C1, MouseButtons.Right, "MouseUp")
        Assert.True(F.MenuRDVFrom.Available)
        F.MenuRDVFrom.PerformClick()
        ' The menu is closed after each choice, so the second right-click opens it afresh.
        F.MenuRDV.Close()
        Souris(F.FlexRDV, R2, C2, MouseButtons.Right, "MouseUp")
        Assert.True(F.MenuRDVDTo.Available)
        F.MenuRDVDTo.PerformClick()
        F.MenuRDV.Close()
    End Sub

    ' Souris sur la cellule (R, C) puis l'événement On<Evt> (MouseUp, MouseDown) avec le bouton B
    Sub Souris(G As C1FlexGridClassic, R As Integer, C As Integer, B As MouseButtons, Evt As String)
        ' The grid is swept from (2, 2) in steps of 6 px across and 4 px down, raising OnMouseMove
        ' until MouseRow and MouseCol point at the cell. The event is then raised at that point. A
        ' cell too small for the steps, or out of view, is not found and raises an exception.
        Dim Bouge = GetType(Control).GetMethod("OnMouseMove", Drapeaux)
        For Y = 2 To G.Height Step 4
            For X = 2 To G.Width Step 6
                Bouge.Invoke(G, {New MouseEventArgs(MouseButtons.None, 0, X, Y, 0)})
                If G.MouseRow = R AndAlso G.MouseCol = C Then
                    GetType(Control).GetMethod("On" & Evt, Drapeaux).Invoke(G, {New MouseEventArgs(B, 1, X, Y, 0)})
                    Return
                End If
            Next
        Next
        Throw New InvalidOperationException("Cellule introuvable")
    End Sub

    ' Réponse à FrmListPat : tape le code du patient, attend la recherche, double-clique le patient
    Function ChoisirPatient(Code As Integer) As Action(Of Form)
        ' Boxes other than FrmListPat are ignored. The search waits for BKWorker to go idle before
        ' the code is typed, then waits for a row with that code in column 2 before
        ' double-clicking it.
        Return Sub(D)
                   Dim L = TryCast(D, FrmListPat)
                   If L Is Nothing Then Return
                   Pomper(Function() Not L.BKWorker.IsBusy, 20)
                   L.TxtRech.Text = CStr(Code)
                   Pomper(Function() Ligne(L.ListPat, 2, CStr(Code)) > 0, 20)
                   L.ListPat.Row = Ligne(L.ListPat, 2, CStr(Code))
                   Cliquer(L, "ListPat_DoubleClick")
               End Sub
    End Function

    ' Bouton de la boîte de message dont le texte est T (Oui / Yes...)
    Function Bouton(T As String) As Action(Of Form)
        ' "&" mnemonic markers are removed before comparing, and every button with matching text
        ' is clicked.
        Return Sub(D)
                   For Each B In D.Controls.OfType(Of Button)()
                       If B.Text.Replace("&", "") = T Then B.PerformClick()
                   Next
               End Sub
    End Function
End Module

''' <summary>Issue 9 : parties jamais créées ou jointes et fautes sur le chemin des tâches.</summary>
Public Class SlipsTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own suffix and a fresh
    ''' Init.
    ''' </summary>
    Private ReadOnly U As String = Guid.NewGuid().ToString("N").Substring(0, 6)

    Public Sub New()
        Init()
    End Sub

    <Fact>
    Public Sub FrmFCOuvreSurLeTableauDeBordEtSesOngletsSeRemplissent()
        Dim Med = "DR PERF " & U
        ' The treatment costs 5000 with 2000 paid. The update sets the doctor's share to 800,
        ' which InfosC4 must show.
        Dim Code = PatientAvecSoin("TABLEAU " & U, "Obturation " & U, 5000, 2000, Med)
        Exec("UPDATE Soins SET partm = 800 WHERE codep = @p0", Code)
        Exec("INSERT INTO Charge (datec, charge, benif, cout, obs, fourn) VALUES (@p0, @p1, 'Cabinet', 4500, 'Mars', 'Sonelgaz')", Date.Today, "Électricité " & U)
        Dim F As New FrmFC
        Try
            F.Show()
            ' The loading is done once LblPat no longer shows "...".
            Pomper(Function() F.LblPat.Text <> "...")
            Assert.Contains("Patients enregistrés", F.LblPat.Text)
            Assert.Contains("Caisse de la journée", F.LblFC.Text)
            ' Recettes du praticien, avec sa part
            F.CmdCaisse.PerformClick()
            F.TxtCaisse2.Text = Med
            F.CmdCsFind.PerformClick()
            Assert.True(Contient(F.FlexCaisse, "TABLEAU " & U))
            Assert.Equal("800", F.InfosC4.Text)
            ' Charges
            F.CmdAchat.PerformClick()
            Assert.True(Contient(F.FlexCharge, "Électricité " & U))
            ' La charge cliquée dans l'historique remplit la fiche (coût, observation, fournisseur)
            F.TxtCHH0.Value = Date.Today : F.TxtCHH1.Value = Date.Today
            Cliquer(F, "CmdChrHistoFind_Click")
            ' Clicking column 2 of the charge's row must copy its cost, note and supplier into the
            ' charge fields.
            Souris(F.FlexCharge, Ligne(F.FlexCharge, 2, "Électricité " & U), 2, MouseButtons.Left, "Click")
            Assert.Equal("4500|Mars|Sonelgaz", F.TxtCH1.Text & "|" & F.TxtCH4.Text & "|" & F.TxtCH5.Text)
            ' Performance : la liste des praticiens (menuMed)
            F.CmdMed.PerformClick()
            Cliquer(F, "SMListMed_Click")
            ' menuMed is not public, so it is read by reflection.
            Dim Menu As ContextMenuStrip = F.GetType().GetProperty("menuMed", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(F)
            Dim Item = Menu.Items.Cast(Of ToolStripItem).FirstOrDefault(Function(I) I.Text = Med)
            Assert.NotNull(Item)
            Item.PerformClick()
            ' Picking the doctor shows the 2000 paid in TxtSM1, and 1 in each of TxtSM3 and
            ' TxtSM4.
            Assert.Equal("2000|1|1", ValInt(F.TxtSM1.Text) & "|" & F.TxtSM3.Text & "|" & F.TxtSM4.Text)
            ' The first menu item switches to all doctors. The total then includes this doctor's
            ' 2000, so it is at least that much.
            Menu.Items(0).PerformClick()
            Menu.Close()
            Assert.Equal("Tous les praticiens", F.SMListMed.Text)
            Assert.True(ValInt(F.TxtSM1.Text) >= 2000)
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub RappelDepuisLeDossierPatient()
        Dim Code = PatientAvecSoin("RAPPEL " & U, "Détartrage", 1000, 1000)
        Ecrans.FrmPat.NPAT = Code
        Dialogues(Sub() Cliquer(Ecrans.FrmPat, "CmdRappel_Click"),
                  Sub(D)
                      Dim R = TryCast(D, FrmRappel2)
                      If R Is Nothing Then Return
                      R.TxtRap1.Text = "Contrôle " & U
                      R.TxtRap2.Value = Date.Today.AddMonths(6)
                      R.TxtRap3.Text = "Après détartrage"
                      R.CmdSave.PerformClick()
                  End Sub)
        ' NPAT is cleared so that later tests do not open this patient.
        Ecrans.FrmPat.NPAT = ""
        Dim T = Table("SELECT motif, daterap, agent, notes FROM Rappel WHERE codep = @p0", Code)
        Assert.Equal(1, T.Rows.Count)
        Assert.Equal("Contrôle " & U, T.Rows(0)("motif"))
        ' .Date drops any time part that was stored with daterap.
        Assert.Equal(Date.Today.AddMonths(6), CDate(T.Rows(0)("daterap")).Date)
        Assert.Equal("ADMIN|Après détartrage", T.Rows(0)("agent") & "|" & T.Rows(0)("notes"))
    End Sub

    <Fact>
    Public Sub ChoixDuPatientDeLaFactureDesLePremierChoix()
        Dim Code = PatientAvecSoin("FACTURE " & U, "Couronne " & U, 12000, 6000)
        Dim F = Ecrans.FrmFC
        Try
            F.Show()
            F.CmdFact.PerformClick()
            ' The patient is chosen through FrmListPat. The invoice must take the code and name,
            ' and its history grid must fill, for which the test waits up to 10.
            Dialogues(Sub() Cliquer(F, "CmdOpenPat_Click"), ChoisirPatient(Code))
            Assert.Equal(CStr(Code), F.TxtFact0.Text)
            Assert.Equal("FACTURE " & U, F.TxtFact1.Text)
            Pomper(Function() Contient(F.FlexHistoGLB, "Couronne " & U), 10)
            Assert.True(Contient(F.FlexHistoGLB, "Couronne " & U))
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub FrmFactChargeLHistoriqueDuPatientChoisi()
        Dim Code = PatientAvecSoin("ANCIENNE " & U, "Bridge " & U, 30000, 10000)
        Dim F = Ecrans.FrmFact
        Try
            F.Show()
            Dialogues(Sub() Cliquer(F, "CmdOpenPat_Click"), ChoisirPatient(Code))
            ' The form must be enabled again once a patient is chosen.
            Assert.True(F.Enabled)
            Assert.StartsWith("ANCIENNE " & U, F.TxtInfoPat.Text)
            Assert.True(Contient(F.FlexHistoGLB, "Bridge " & U))
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub AnnulerUnPaiementLeMetAZeroEtLeJournalise()
        Dim Code = PatientAvecSoin("ANNULE " & U, "Pulpotomie " & U, 4000, 1500)
        Dim Num = CInt(Scalar("SELECT num FROM Soins WHERE codep = @p0", Code))
        ' Cancellations are appended to this file, and each line carries the agent between
        ' asterisks and the patient name.
        Dim Journal = "/localhost/Fennedex/deleted/CancelCst.txt"
        Dim F As New FrmCaisse
        Try
            F.Show()
            ' The test waits until FlexCaisse shows the payment, whose Soins num is in column 0.
            Pomper(Function() Ligne(F.FlexCaisse, 0, CStr(Num)) > 0)
            ' Clic droit sur la ligne du paiement (menu de la caisse), puis "Annuler paiement"
            Souris(F.FlexCaisse, Ligne(F.FlexCaisse, 0, CStr(Num)), 2, MouseButtons.Right, "MouseDown")
            F.MenuCaisse.Close()
            Dim Textes = Dialogues(Sub() F.MenuCaisseCancelVers.PerformClick(), Bouton("Yes"))
            Assert.Contains(Textes, Function(T) T.Contains("annuler ce paiement"))
            Assert.Equal(0D, CDec(Scalar("SELECT vers FROM Soins WHERE num = @p0", Num)))
            Assert.Contains(File.ReadAllLines(Journal), Function(L) L.Contains("*ADMIN**") AndAlso L.Contains("ANNULE " & U))
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CliquerLeTelephoneLeCopieEtAppelleParAdb()
        Dim Code = PatientAvecSoin("APPEL " & U, "Contrôle", 0, 0)
        Exec("UPDATE Patient SET tel = '0661 22 33 44' WHERE code = @p0", Code)
        ' ADB_LOG overrides the log path. Counting the lines first means only the lines from this
        ' click are compared.
        Dim Log = If(Environment.GetEnvironmentVariable("ADB_LOG"), Path.Combine(Environment.CurrentDirectory, "adb.log"))
        Dim Avant = If(File.Exists(Log), File.ReadAllLines(Log).Length, 0)
        Ecrans.FrmRDV.RDVNPat = Code
        ' RDVNPat gives the patient whose phone fills TxtInfo0, and slot 20 on day 1 is used.
        Dim F As New FrmAddRDV With {.NumRDV = 0, .NH = 20, .ND = 1}
        Try
            F.DTRdv.Text = Date.Today.ToString(PublicVar.FDT)
            F.TxtMed.Text = "DR TEST"
            F.Show()
            Assert.Equal("0661 22 33 44", F.TxtInfo0.Text)
            ' OnClick is raised directly on the phone box. It must copy the number and log four
            ' adb commands, in order, ending with the call intent.
            F.TxtInfo0.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.TxtInfo0, {EventArgs.Empty})
            Assert.Equal("0661 22 33 44", Clipboard.GetText())
            Assert.Equal({"tcpip 5555", "connect 127.0.0.1:5555", "devices", "shell am start -a android.intent.action.CALL -d 'tel:0661 22 33 44'"},
                         File.ReadAllLines(Log).Skip(Avant).ToArray())
        Finally
            Ecrans.FrmRDV.RDVNPat = 0
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub PlacerIciDeplaceLeRendezVous()
        Dim Code = PatientAvecSoin("DEPLACE " & U, "Contrôle", 0, 0)
        SurLePlanning("DR PLANNING " & U, Code, "DEPLACE " & U,
                      Sub(F, Num, Samedi)
                          ' The appointment's num is held in the UserData of its cell (21, 2).
                          Assert.Equal(CStr(Num), CStr(F.FlexRDV.GetCellRange(21, 2).UserData))
                          ' Vers la case libre du lundi 09:00
                          Deplacer(F, 21, 2, 19, 4)
                          Dim T = Table("SELECT drdv, nd, nh, hrdv FROM Planning WHERE num = @p0", Num)
                          Assert.Equal(Samedi.AddDays(2), CDate(T.Rows(0)("drdv")).Date)
                          Assert.Equal("3|18|09:00", T.Rows(0)("nd") & "|" & T.Rows(0)("nh") & "|" & T.Rows(0)("hrdv"))
                          ' Un clic hors des cases, ou le rendez-vous glissé hors des cases, ne plante pas la fiche
                          Dim Hors = Sub(Evt As String) GetType(Control).GetMethod("On" & Evt, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(F.FlexRDV, {New MouseEventArgs(MouseButtons.Left, 1, -5, -5, 0)})
                          Hors("MouseDown")
                          Souris(F.FlexRDV, 19, 4, MouseButtons.Left, "MouseDown")
                          Hors("MouseMove")
                          ' Le rechargement laisse le presse-papiers de l'utilisateur
                          Clipboard.SetText("copié " & U)
                          ' Reloading the planning must not overwrite text already on the
                          ' clipboard.
                          F.LoadRDV()
                          Assert.Equal("copié " & U, Clipboard.GetText())
                          ' Sans praticien choisi, la grille reste visible et le curseur normal
                          PublicVar.MedRDV = ""
                          F.TxtRdvMed.DataSource = Nothing
                          F.LoadRDV()
                          Assert.True(F.FlexRDV.Visible)
                          Assert.Equal(Cursors.Default, F.Cursor)
                      End Sub)
    End Sub

    <Fact>
    Public Sub PharmacieSansAlerteNiRuptureNOuvrePasLAlerte()
        ' Aucun article en stock limite ou en rupture
        Exec("DELETE FROM ArticlePH WHERE stock = 0 OR (stock <= stocka AND stock > 0)")
        Dim F As New FrmPharm
        Try
            Assert.DoesNotContain(Dialogues(Sub() F.Show()), Function(T) T.StartsWith("Alerte du stock"))
            ' Un article passe en stock limite, puis il est réapprovisionné : la vue globale revient à 0
            Dim Art = "Seringues " & U
            ' Stock 2 against a threshold of 5 counts as a limited-stock alert, so the count
            ' starts with 1. Stock 20 brings it back to 0.
            Exec("INSERT INTO ArticlePH (ref, art, famille, stock, stocka, pu) VALUES ('S1', @p0, 'Consommable', 2, 5, 10)", Art)
            F.CmdOpenGlobal.PerformClick()
            Assert.StartsWith("1 ", F.TxtAlertStockL.Text)
            Exec("UPDATE ArticlePH SET stock = 20 WHERE art = @p0", Art)
            F.CmdOpenGlobal.PerformClick()
            Assert.StartsWith("0 ", F.TxtAlertStockL.Text)
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub NouveauFournisseurEnregistreEtRelu()
        Dim F As New FrmPharm
        Try
            Dialogues(Sub() F.Show())
            F.CmdOpenFour.PerformClick()
            F.FournCmdNew.PerformClick()
            F.TxtFourn0.Text = "FOURN NEUF " & U
            F.FournCmdSave.PerformClick()
            ' After the save, NumFourn must show the num the database gave the new supplier.
            Assert.Equal(CStr(Scalar("SELECT num FROM Fournis WHERE nom = @p0", "FOURN NEUF " & U)), F.NumFourn.Text)
        Finally
            F.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub InventaireEtSuppressionDuFournisseur()
        Dim Art = "Compresses " & U
        Dim NonCompte = "Coton " & U
        Exec("INSERT INTO ArticlePH (ref, art, famille, stock, pu) VALUES ('C1', @p0, 'Consommable', 10, 50), ('C2', @p1, 'Consommable', 4, 30)", Art, NonCompte)
        Dim F As New FrmPharm
        Try
            F.Show()
            ' Inventaire, ouvert par le menu qui ne charge rien : nouveau comptage, saisie du compté, écart enregistré dans InventairePH
            F.CmdOpenInvt.PerformClick()
            F.CmdInvN.PerformClick()
            Dim R = Ligne(F.FlexInv, 1, Art)
            Assert.True(R > 0)
            F.FlexInv.Row = R : F.FlexInv.Col = 4
            F.FlexInv.TextMatrix(R, 4) = "7"
            Cliquer(F, "FlexInv_AfterEdit", New C1.Win.C1FlexGrid.RowColEventArgs(R, 4))
            Dim T = Table("SELECT inv, dif FROM InventairePH WHERE art = @p0", Art)
            Assert.Equal("7|3", T.Rows(0)("inv") & "|" & T.Rows(0)("dif"))
            ' Inventaire rouvert puis validé : le compté devient le stock, l'article non compté garde le sien
            F.CmdOpenInv.PerformClick()
            ' Validation sets the counted article's stock to 7. The article that was never counted
            ' keeps its 4.
            Dialogues(Sub() F.CmdInvVal.PerformClick(), Bouton("Yes"))
            Assert.Equal("7|4", Scalar("SELECT stock FROM ArticlePH WHERE art = @p0", Art) & "|" & Scalar("SELECT stock FROM ArticlePH WHERE art = @p0", NonCompte))
            ' Une famille choisie dans la liste de l'inventaire ne change pas celle de la fiche article
            F.ListFamInv.SelectedIndex = F.ListFamInv.Items.Count - 1
            ' Choosing the last family in the inventory list must leave the article form's family
            ' unselected.
            Assert.Equal(-1, F.TxtArt5.SelectedIndex)
            ' Fournisseurs : la suppression prend la ligne courante, quelle que soit la colonne
            Exec("INSERT INTO Fournis (nom, cat) VALUES (@p0, 'Comptoir'), (@p1, 'Comptoir')", "FOURN A " & U, "FOURN B " & U)
            F.CmdOpenFour.PerformClick()
            Dim NumA = CStr(Scalar("SELECT num FROM Fournis WHERE nom = @p0", "FOURN A " & U))
            ' The row is found by num in column 0. Col is then moved to 1 to show that deletion
            ' uses only the current row.
            Dim L = Ligne(F.FlexFourn, 0, NumA)
            F.FlexFourn.Row = L : F.FlexFourn.Col = 1
            Dialogues(Sub() F.FournCmdDel.PerformClick(), Bouton("Yes"))
            ' In LIKE, "_" matches one character, so both FOURN A and FOURN B match and only B
            ' must remain.
            Assert.Equal("FOURN B " & U, String.Join(",", Table("SELECT nom FROM Fournis WHERE nom LIKE @p0", "FOURN _ " & U).Rows.Cast(Of DataRow).Select(Function(X) X(0))))
        Finally
            F.Dispose()
        End Try
    End Sub
End Class
