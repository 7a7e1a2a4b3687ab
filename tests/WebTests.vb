Imports System.Reflection
Imports System.Threading
Imports C1.Win.C1FlexGrid.Classic
Imports MySqlConnector

''' <summary>
''' Réservation en ligne : demandes du site (FrmWebRDV), liens et QR, comptes praticiens,
''' synchronisation du planning et caisse du jour, sur la base web MariaDB (fennedex_web).
''' </summary>
Public Class WebTests
    ''' <summary>
    ''' Clinic id used for every web-base row these tests write or read; the constructor deletes
    ''' this id's rows, so each test starts from empty web tables for it.
    ''' </summary>
    Private Const Clinique As String = "77"
    ''' <summary>
    ''' These flags let Membre, Appel and Clic reach Friend and Private form members as well as
    ''' Control's protected OnMouseMove and OnClick.
    ''' </summary>
    Private Const Drapeaux = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this cleanup runs before every test; IdClinic
    ''' is set first so the forms under test work on the same clinic as the queries.
    ''' </summary>
    Public Sub New()
        Harness.Init()
        PublicVar.IdClinic = Clinique
        For Each T In {"rdvweb", "clinic", "medecin", "caisse"}
            Web("DELETE FROM " & T & " WHERE id_clinic=@p0", Clinique)
        Next
        ' The RDV table keys the clinic as num_clinic rather than id_clinic, so it needs its own
        ' statement.
        Web("DELETE FROM RDV WHERE num_clinic=@p0", Clinique)
    End Sub

#Region "Aides"
    Private Shared Function Web(Sql As String, ParamArray P() As Object) As DataTable
        Using C As New MySqlConnection(PublicVar.MySQLSRC2)
            C.Open()
            Using Cmd As New MySqlCommand(Sql, C)
                For I = 0 To P.Length - 1
                    Cmd.Parameters.AddWithValue("@p" & I, P(I))
                Next
                Dim T As New DataTable
                T.Load(Cmd.ExecuteReader())
                Return T
            End Using
        End Using
    End Function

    ' Membre Friend ou privé d'un formulaire (contrôle, menu, champ)
    Private Shared Function Membre(O As Object, Nom As String) As Object
        ' A property wins over a field of the same name; if neither exists, GetField returns
        ' Nothing and the call fails with NullReferenceException.
        Dim P = O.GetType().GetProperty(Nom, Drapeaux)
        Return If(P IsNot Nothing, P.GetValue(O), O.GetType().GetField(Nom, Drapeaux).GetValue(O))
    End Function

    ' Appelle le gestionnaire d'un formulaire comme son événement
    Private Shared Sub Appel(O As Object, Nom As String)
        ' The sender is Nothing and the args are EventArgs.Empty, so the handler must not read the
        ' sender; an unknown name fails on the Nothing that GetMethod returns.
        O.GetType().GetMethod(Nom, Drapeaux).Invoke(O, {Nothing, EventArgs.Empty})
    End Sub

    ' Clic de souris sur la cellule (R, C) : la souris passe sur la grille jusqu'à la cellule
    Private Shared Sub Clic(G As Control, R As Integer, C As Integer)
        ' Moves the mouse over the grid in 6-pixel steps from (2,2) so the grid updates MouseRow
        ' and MouseCol, then clicks at the first point on (R, C); a cell narrower or shorter than
        ' the step can be passed over.
        Dim Bouge = GetType(Control).GetMethod("OnMouseMove", Drapeaux)
        ' The grid must really be a C1FlexGridClassic, or this implicit cast throws
        ' InvalidCastException.
        Dim Grille As C1FlexGridClassic = G
        For Y = 2 To G.Height Step 6
            For X = 2 To G.Width Step 6
                Bouge.Invoke(G, {New MouseEventArgs(MouseButtons.None, 0, X, Y, 0)})
                If Grille.MouseRow = R AndAlso Grille.MouseCol = C Then
                    GetType(Control).GetMethod("OnClick", Drapeaux).Invoke(G, {EventArgs.Empty})
                    Return
                End If
            Next
        Next
        ' Reached when no sampled point lies on the cell, for example when Demandes returned -1 or
        ' the row is not visible.
        Throw New InvalidOperationException("Cellule introuvable")
    End Sub

    Private Shared Function Patient(Nom As String, Tel As String) As Integer
        ' The insert and MAX(code) run in one batch, so the result is the new patient's code only
        ' while no other insert intervenes; the phone keeps its spaces, unlike the web requests.
        Return CInt(Harness.Scalar("INSERT INTO Patient (patient, tel, adr, ddn) VALUES (@p0, @p1, 'Oran', '1985-03-07'); SELECT MAX(code) FROM Patient", Nom, Tel))
    End Function

    Private Shared Sub Demande(Nom As String, Tel As String, Optional Jours As Integer = 2)
        ' The address and birth date are fixed so the prefill test can compare them; the visit
        ' date is today plus Jours, two by default.
        Web("INSERT INTO rdvweb (id_clinic, patient, adr, tel, ddn, date_rdv, heure_rdv, motif) VALUES (@p0, @p1, 'Rue des Oliviers', @p2, '1990-05-12', @p3, '10:30', 'Détartrage')",
            Clinique, Nom, Tel, Date.Today.AddDays(Jours))
    End Sub

    ' FrmWebRDV ouvert et chargé ; ligne de la demande Nom
    Private Shared Function Demandes(ByRef F As FrmWebRDV, Nom As String) As Integer
        ' F is ByRef so the caller can close the form in Finally; the label test matches both "N
        ' demandes" and "Une demande".
        Dim W As New FrmWebRDV()
        F = W
        Dim G As C1FlexGridClassic = Membre(W, "FlexRDV")
        Harness.Dialogues(Sub()
                              W.Show()
                              Pomper(Function() CStr(Membre(W, "LblInfos0").Text).Contains("demande"))
                          End Sub)
        ' Row 0 is skipped; the first row whose column 0 equals Nom exactly, case included, is
        ' returned, or -1 if none.
        For R = 1 To G.Rows - 1
            If G.GetData(R, 0).ToString() = Nom Then Return R
        Next
        Return -1
    End Function

    Private Shared Function Praticien(Nom As String, Code As String) As Integer
        Return CInt(Harness.Scalar("INSERT INTO Profils (nom, type, mdp, rdvapp, active) VALUES (@p0, 2, '', @p1, 1); SELECT MAX(num) FROM Profils", Nom, Code))
    End Function
#End Region

    <Fact>
    Public Sub DemandeAfficheeEtPatientConnuMarque()
        ' Le nom du dossier est en capitales (FrmInfoPat) : la comparaison ignore la casse
        Patient("BENALI KARIM", "0550 12 34 56")
        ' Only the first of the two requests has a matching patient record.
        Demande("Benali Karim", "0550123456")
        Demande("Haddad Nour", "0661000111")
        Dim F As FrmWebRDV = Nothing
        Dim R = Demandes(F, "Benali Karim")
        Dim G As C1FlexGridClassic = Membre(F, "FlexRDV")
        Try
            Assert.Equal("2 demandes de rendez-vous en ligne.", CStr(Membre(F, "LblInfos0").Text))
            Assert.True(R > 0)
            Assert.Equal("0550123456", G.GetData(R, 2).ToString())
            Assert.Equal(Date.Today.AddDays(2).ToString("dd/MM/yyyy"), G.GetData(R, 4).ToString())
            Assert.Equal(Color.Green, G.Cell(CellPropertySettings.flexcpForeColor, R, 0))
            Assert.Equal(Color.Green, G.Cell(CellPropertySettings.flexcpForeColor, R, 2))
            ' With data rows 1 and 2, 3 - R gives the other row: R = 1 gives 2, and R = 2 gives 1.
            Dim Autre = 3 - R
            Assert.NotEqual(Color.Green, G.Cell(CellPropertySettings.flexcpForeColor, Autre, 0))
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub RefusSupprimeLaDemande()
        Demande("Saidi Amel", "0770222333")
        ' Sa seconde demande, trois jours plus tard, n'est pas celle refusée : elle reste
        Demande("Saidi Amel", "0770222333", 5)
        Dim F As FrmWebRDV = Nothing
        Dim R = Demandes(F, "Saidi Amel")
        Dim G As Control = Membre(F, "FlexRDV")
        Try
            Dim Textes = Harness.Dialogues(Sub()
                                               ' Column 7 of the request's row is clicked; the
                                               ' dialog handler answers Yes, and Pomper gets a
                                               ' condition that the web table holds fewer than two
                                               ' rows, with 10.
                                               Clic(G, R, 7)
                                               Pomper(Function() Web("SELECT id FROM rdvweb WHERE id_clinic=@p0", Clinique).Rows.Count < 2, 10)
                                           End Sub,
                                           Sub(B) B.DialogResult = DialogResult.Yes)
            ' La question Oui/Non est posée une fois (Mono dessine le texte des MsgBox : seuls les boutons se lisent)
            Assert.Single(Textes)
            ' Demandes returned the first matching row; the surviving row being the later request
            ' shows that row was the earlier one.
            Assert.Equal(Date.Today.AddDays(5), CDate(Web("SELECT date_rdv FROM rdvweb WHERE id_clinic=@p0", Clinique).Rows.Cast(Of DataRow).Single()(0)))
            Pomper(Function() CStr(Membre(F, "LblInfos0").Text) = "Une demande de rendez-vous en ligne.", 10)
            ' Two rows means one header row plus the remaining request.
            Assert.Equal(2, CType(G, C1FlexGridClassic).Rows)
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub AcceptationOuvreLePlanningSurLePatient()
        Dim Code = Patient("Mansouri Ali", "0555 44 33 22")
        Demande("Mansouri Ali", "0555443322")
        Dim F As FrmWebRDV = Nothing
        Dim R = Demandes(F, "Mansouri Ali")
        Try
            ' Clicking column 8 must enable MenuValiderRDV and list the known patient as its first
            ' entry.
            Clic(Membre(F, "FlexRDV"), R, 8)
            Dim Menu As ToolStripMenuItem = Membre(F, "MenuValiderRDV")
            Assert.True(Menu.Enabled)
            Assert.Equal("Mansouri Ali", Menu.DropDownItems(0).Text)
            Dim Ouvert As Integer = -1
            Harness.Dialogues(Sub() Menu.DropDownItems(0).PerformClick(),
                              Sub(D) If TypeOf D Is FrmRDV Then Ouvert = DirectCast(D, FrmRDV).RDVNPat)
            Assert.Equal(Code, Ouvert)
        Finally
            ' The context menu is closed explicitly so it does not stay open into later tests.
            CType(Membre(F, "MenuValider"), ContextMenuStrip).Close()
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub NouveauPatientOuvreLaFichePreRemplie()
        Demande("Kaci Yanis", "0699887766")
        Dim F As FrmWebRDV = Nothing
        Dim R = Demandes(F, "Kaci Yanis")
        Try
            ' Here the row is selected by setting Row rather than by clicking.
            CType(Membre(F, "FlexRDV"), C1FlexGridClassic).Row = R
            Dim Champs As String = Nothing
            Harness.Dialogues(Sub() CType(Membre(F, "MenuValiderNewPat"), ToolStripMenuItem).PerformClick(),
                              Sub(D)
                                  If D.GetType().Name = "FrmInfoPat" Then
                                      ' Controls.Find searches nested controls; index 0 throws if
                                      ' a field is missing, so a renamed field fails the test.
                                      Champs = String.Join("|", {"TxtPat", "TxtAdr", "TxtTel", "TxtDDN"}.Select(Function(N) D.Controls.Find(N, True)(0).Text))
                                  End If
                              End Sub)
            ' The birth date stored as year-month-day is expected back in day/month/year form.
            Assert.Equal("Kaci Yanis|Rue des Oliviers|0699887766|12/05/1990", Champs)
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CodeCliniqueAfficheLiensEtQR()
        Dim F As New FrmConfig()
        F.Show()
        Try
            CType(Membre(F, "TxtCfg23"), TextBox).Text = Clinique
            ' Saving with the clinic code must fill both link boxes and both QR images.
            Appel(F, "CmdSaceCFG_Click")
            Dim QR As PictureBox = Membre(F, "QRAVIS")
            Pomper(Function() QR.Image IsNot Nothing AndAlso CStr(Membre(F, "TxtCFG32").Text) <> "")
            ' The trailing slash is trimmed so each expected link has exactly one slash before
            ' "rdv" or "avis".
            Dim Site = INI.ReadINI(PublicVar.LocalINI, "Web", "Site").TrimEnd("/"c)
            Assert.Equal(Site & "/rdv/" & Clinique, CStr(Membre(F, "TxtCFG30").Text))
            Assert.Equal(Site & "/avis/" & Clinique, CStr(Membre(F, "TxtCFG32").Text))
            Dim Lecteur As New ZXing.BarcodeReader()
            ' ZXing decodes each QR image; the decoded text must equal the link shown in the
            ' matching text box.
            Assert.Equal(Site & "/rdv/" & Clinique, Lecteur.Decode(CType(CType(Membre(F, "QRRdv"), PictureBox).Image, Bitmap)).Text)
            Assert.Equal(Site & "/avis/" & Clinique, Lecteur.Decode(CType(QR.Image, Bitmap)).Text)
            ' Saving must also register the clinic in the web base exactly once.
            Assert.Equal(1, Web("SELECT id_clinic FROM clinic WHERE id_clinic=@p0", Clinique).Rows.Count)
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CodeAppCreeLeComptePraticien()
        ' The clinic row is inserted beforehand so only the practitioner account is under test.
        Web("INSERT INTO clinic (id_clinic, nom) VALUES (@p0, 'Cabinet')", Clinique)
        ' The profile starts with an empty rdvapp code, which the handler must fill.
        Dim Num = Praticien("Dr Zerrouki", "")
        Dim F As New FrmConfig()
        F.Show()
        Try
            CType(Membre(F, "lblUserNum"), Label).Text = Num.ToString()
            CType(Membre(F, "TxtU0"), TextBox).Text = "Dr Zerrouki"
            ' Index 1 is expected to give type_acces 2 below, the same type that Praticien writes
            ' to Profils.
            CType(Membre(F, "TxtU2"), ComboBox).SelectedIndex = 1
            CType(Membre(F, "TxtU3"), TextBox).Text = ""
            Dim Textes = Harness.Dialogues(Sub()
                                               Appel(F, "CmdNewCodeApp_Click")
                                               Pomper(Function() CStr(Harness.Scalar("SELECT rdvapp FROM Profils WHERE num=@p0", Num)) <> "")
                                           End Sub)
            ' Exactly one dialog is expected during code generation.
            Assert.Single(Textes)
            Dim Code = CStr(Harness.Scalar("SELECT rdvapp FROM Profils WHERE num=@p0", Num))
            ' Six digits with no leading zero, so CInt(Code) below keeps the same digits when
            ' matching the numeric code_app column.
            Assert.Matches("^[1-9][0-9]{5}$", Code)
            Dim Compte = Web("SELECT nom, type_acces FROM medecin WHERE id_clinic=@p0 AND code_app=@p1", Clinique, CInt(Code))
            Assert.Equal(1, Compte.Rows.Count)
            Assert.Equal("Dr Zerrouki", Compte.Rows(0)("nom"))
            Assert.Equal(2, CInt(Compte.Rows(0)("type_acces")))
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SynchronisationEnvoieLesRDVDuPraticien()
        Praticien("Dr Belkacem", "314159")
        Web("INSERT INTO medecin (code_app, id_clinic, nom, type_acces) VALUES (314159, @p0, 'Dr Belkacem', 2)", Clinique)
        ' A stale row under the same practitioner code; the single row expected later shows that
        ' syncing removes it.
        Web("INSERT INTO RDV (num_clinic, num_med, num_rdv, dater, patient) VALUES (@p0, '314159', 999999, '2020-01-01', 'Ancien')", Clinique)
        Dim Code = Patient("Ferhat Lina", "0540 10 20 30")
        ' Confirmed appointment for tomorrow (cfrm 1); the next insert is an unconfirmed one in
        ' the past, and only this one must reach the web base.
        Harness.Exec("INSERT INTO Planning (codep, patient, rdv, drdv, hrdv, nd, nh, med, dr, cfrm) VALUES (@p0, 'Ferhat Lina', 'Contrôle', @p1, '09:30', 1, 19, 'Dr Belkacem', 1, 1)", Code, Date.Today.AddDays(1).ToString("yyyy-MM-dd"))
        Harness.Exec("INSERT INTO Planning (codep, patient, rdv, drdv, hrdv, nd, nh, med, dr, cfrm) VALUES (@p0, 'Ferhat Lina', 'Ancien', @p1, '10:00', 1, 20, 'Dr Belkacem', 1, 0)", Code, Date.Today.AddDays(-60).ToString("yyyy-MM-dd"))
        ' MIN(num) is the first row inserted, tomorrow's appointment, which becomes num_rdv on the
        ' site.
        Dim Num = CInt(Harness.Scalar("SELECT MIN(num) FROM Planning WHERE med='Dr Belkacem'"))
        PublicVar.MedRDV = "Dr Belkacem"
        ' Global state is changed here and restored in Finally so other tests do not see this
        ' practitioner.
        PublicVar.ListMeds.Add("Dr Belkacem")
        Dim F As New FrmRDV()
        F.Show()
        Try
            Dim Fini = False
            Dim Textes = Harness.Dialogues(Sub()
                                               CType(Membre(F, "CmdCfgRDV"), ToolStripMenuItem).PerformClick()
                                               Pomper(Function() Fini)
                                           End Sub,
                                           Sub(D) Fini = True)
            Assert.Single(Textes)
            Dim L = Web("SELECT num_med, num_rdv, type_med, dater, heurer, patient, tel, rdv, state FROM RDV WHERE num_clinic=@p0", Clinique)
            Assert.Equal(1, L.Rows.Count)
            Dim Ligne = L.Rows(0)
            Assert.Equal("314159", Ligne("num_med"))
            Assert.Equal(Num, CInt(Ligne("num_rdv")))
            Assert.Equal(2, CInt(Ligne("type_med")))
            Assert.Equal(Date.Today.AddDays(1), CDate(Ligne("dater")))
            ' MariaDB TIME columns come back as TimeSpan.
            Assert.Equal(New TimeSpan(9, 30, 0), Ligne("heurer"))
            Assert.Equal("Ferhat Lina|0540 10 20 30|Contrôle|1", String.Join("|", Ligne("patient"), Ligne("tel"), Ligne("rdv"), Ligne("state")))
        Finally
            PublicVar.MedRDV = ""
            PublicVar.ListMeds.Remove("Dr Belkacem")
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub CaisseEnvoieLaCaisseDuJour()
        Dim Code = Patient("Brahimi Sara", "0560 00 11 22")
        Dim Jour = Date.Today.ToString("yyyy-MM-dd")
        ' Today's payments by one desk agent are 1500 + 2500 = 4000, and by the other 4000.
        For Each V In {New Object() {1500, "Dr Amrani", "Accueil1"}, New Object() {2500, "Dr Amrani", "Accueil1"}, New Object() {4000, "Dr Amrani", "Accueil2"}}
            Harness.Exec("INSERT INTO Soins (codep, dates, typess, trt, cout, vers, agent, med, del) VALUES (@p0, @p1, 0, 'Soin', 8000, @p2, @p3, @p4, 0)", Code, Jour, V(0), V(2), V(1))
        Next
        ' Marked deleted (del 1): this 900 must be left out of the total.
        Harness.Exec("INSERT INTO Soins (codep, dates, typess, trt, cout, vers, agent, med, del) VALUES (@p0, @p1, 0, 'Soin', 8000, 900, 'Accueil1', 'Dr Amrani', 1)", Code, Jour)
        ' Yesterday's 700 must be left out of today's cash total.
        Harness.Exec("INSERT INTO Soins (codep, dates, typess, trt, cout, vers, agent, med, del) VALUES (@p0, @p1, 0, 'Soin', 8000, 700, 'Accueil1', 'Dr Amrani', 0)", Code, Date.Today.AddDays(-1).ToString("yyyy-MM-dd"))
        Dim F As New FrmCaisse()
        F.Show()
        Try
            Dim Requete = "SELECT agent, total FROM caisse WHERE id_clinic=@p0 AND date_caisse=@p1 AND med='Dr Amrani' ORDER BY agent"
            Pomper(Function() Web(Requete, Clinique, Date.Today).Rows.Count > 0)
            Dim L = Web(Requete, Clinique, Date.Today)
            ' ORDER BY agent fixes the order, and each total is rounded to whole units before
            ' joining.
            Assert.Equal("Accueil1=4000|Accueil2=4000", String.Join("|", L.Rows.Cast(Of DataRow).Select(Function(X) X("agent") & "=" & CDec(X("total")).ToString("0"))))
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub EnregistrementDuRDVLEnvoieAuSite()
        Praticien("Dr Hamidi", "271828")
        Dim Code = Patient("Rahmani Ines", "0551 99 88 77")
        ' Fields set before Show describe a new appointment three days from now at 10:00.
        Dim F As New FrmAddRDV With {.NumRDV = 0, .NH = 20, .ND = 1}
        CType(Membre(F, "DTRdv"), Label).Text = Date.Today.AddDays(3).ToString(PublicVar.FDT)
        CType(Membre(F, "TxtMed"), Label).Text = "Dr Hamidi"
        CType(Membre(F, "TxtH"), Label).Text = "10:00"
        F.Show()
        Try
            CType(Membre(F, "TxtNumPat"), Label).Text = Code.ToString()
            ' LoadPat reads the patient from TxtNumPat, so the number is set first.
            F.LoadPat()
            Appel(F, "CmdSave_Click")
            Dim Requete = "SELECT num_med, type_med, dater, heurer, patient FROM RDV WHERE num_clinic=@p0"
            Pomper(Function() Web(Requete, Clinique).Rows.Count > 0, 10)
            Dim L = Web(Requete, Clinique)
            Assert.Equal(1, L.Rows.Count)
            ' type_med 2 comes from the profile type, and "10:00" is stored as a TIME that prints
            ' as 10:00:00.
            Assert.Equal("271828|2|Rahmani Ines|10:00:00", String.Join("|", L.Rows(0)("num_med"), L.Rows(0)("type_med"), L.Rows(0)("patient"), L.Rows(0)("heurer")))
            Assert.Equal(Date.Today.AddDays(3), CDate(L.Rows(0)("dater")))
        Finally
            ' ToList copies the open forms first, because closing a form changes
            ' Application.OpenForms during the loop.
            For Each O In Application.OpenForms.Cast(Of Form).Where(Function(X) TypeOf X Is FrmRDV OrElse X Is F).ToList()
                O.Close()
            Next
        End Try
    End Sub

    <Fact>
    Public Sub DeplacementEnvoieLeRDVSousLeCodeDuPraticienAffiche()
        Praticien("Dr Mobile", "314159")
        Dim Code = Patient("Amrani Lina", "0552 11 22 33")
        ' Code laissé par l'enregistrement d'un RDV d'un autre praticien
        PublicVar.IdMed = "999"
        Dim Requete = "SELECT num_med, dater FROM RDV WHERE num_clinic=@p0 AND num_rdv=@p1"
        ' The callback receives the planning form, the appointment number and a reference date
        ' named Samedi.
        SurLePlanning("Dr Mobile", Code, "Amrani Lina",
                      Sub(F, Num, Samedi)
                          ' This move must put the appointment two days after Samedi on the site,
                          ' under the practitioner's code.
                          Deplacer(F, 21, 2, 19, 4)
                          Pomper(Function() Web(Requete, Clinique, Num).Rows.Count > 0, 10)
                          Dim L = Web(Requete, Clinique, Num)
                          Assert.Equal("314159", L.Rows(0)("num_med").ToString())
                          Assert.Equal(Samedi.AddDays(2), CDate(L.Rows(0)("dater")))
                          ' Praticien sans code web : le déplacement n'est pas envoyé
                          Harness.Exec("UPDATE Profils SET rdvapp = '' WHERE nom = 'Dr Mobile'")
                          Deplacer(F, 19, 4, 19, 5)
                          ' The local planning still records the move, three days after Samedi.
                          Assert.Equal(Samedi.AddDays(3), CDate(Harness.Scalar("SELECT drdv FROM Planning WHERE num = @p0", Num)).Date)
                          ' The condition never holds, so this only lets the 2 pass before the web
                          ' date is checked.
                          Pomper(Function() False, 2)
                          ' The site keeps the earlier date, so the second move was not sent.
                          Assert.Equal(Samedi.AddDays(2), CDate(Web(Requete, Clinique, Num).Rows(0)("dater")))
                      End Sub)
    End Sub
End Class
